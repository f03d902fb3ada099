' Stand-in for Microsoft.Reporting.WinForms (Microsoft Report Viewer): the data source, parameter,
' status and event types that the program's report code builds and reads.
Imports System.Collections.ObjectModel
Imports System.Collections.Specialized

Namespace Microsoft.Reporting.WinForms

    Public Enum ProcessingMode
        Local = 0
        Remote = 1
    End Enum

    Public Enum DisplayMode
        Normal = 0
        PrintLayout = 1
    End Enum

    Public Enum ZoomMode
        FullPage = 0
        PageWidth = 1
        Percent = 2
    End Enum

    ''' <summary>A named data set for the report: a DataTable, DataView, BindingSource or any list.</summary>
    Public Class ReportDataSource
        Public Property Name As String = ""
        Public Property Value As Object

        Public Sub New()
        End Sub

        Public Sub New(ByVal name As String, ByVal value As Object)
            Me.Name = name
            Me.Value = value
        End Sub
    End Class

    Public Class ReportDataSourceCollection
        Inherits Collection(Of ReportDataSource)

        Default Public Overloads ReadOnly Property Item(ByVal name As String) As ReportDataSource
            Get
                Return Me.FirstOrDefault(Function(d) String.Equals(d.Name, name, StringComparison.OrdinalIgnoreCase))
            End Get
        End Property
    End Class

    Public Class ReportParameter
        Public Property Name As String
        Public ReadOnly Property Values As New StringCollection
        Public Property Visible As Boolean = True

        Public Sub New()
        End Sub

        Public Sub New(ByVal name As String, ByVal value As String)
            Me.Name = name
            Values.Add(value)
        End Sub
    End Class

    ''' <summary>What the viewer can do with the report it shows.</summary>
    Public Class ReportViewerStatus
        Friend Sub New(ByVal rendered As Boolean)
            CanPrint = rendered
            CanExport = rendered
        End Sub
        Public ReadOnly Property CanPrint As Boolean
        Public ReadOnly Property CanExport As Boolean
    End Class

    Public Class RenderingCompleteEventArgs
        Inherits EventArgs
        Friend Sub New(ByVal ex As Exception)
            Exception = ex
        End Sub
        ''' <summary>The error that stopped the rendering, or Nothing.</summary>
        Public ReadOnly Property Exception As Exception
    End Class

    Public Delegate Sub RenderingCompleteEventHandler(ByVal sender As Object, ByVal e As RenderingCompleteEventArgs)

    ''' <summary>A remark about a rendering; this stand-in gives one when the report file cannot be read.</summary>
    Public Class Warning
        Friend Sub New(ByVal message As String)
            Me.Message = message
        End Sub
        Public ReadOnly Property Message As String
    End Class

    Public Delegate Function CreateStreamCallback(ByVal name As String, ByVal extension As String, ByVal encoding As System.Text.Encoding, ByVal mimeType As String, ByVal willSeek As Boolean) As System.IO.Stream

End Namespace
