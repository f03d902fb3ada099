''' <summary>
''' Holds report values in public fields without logic; unset strings stay Nothing, integers 0, and
''' newsignup False.
''' </summary>
Public Class clsReportData

    Public reporttype As String

    Public companycode As String

    Public status As String

    Public desktopsynctime As String

    Public mobilesynctime As String

    Public requeststatus As Integer

    Public newsignup As Boolean

    Public loginDetails As Integer

End Class
