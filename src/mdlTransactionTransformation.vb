''' <summary>
''' Holds a source connection and a destination connection to the DCSStartup catalog on the
''' configured server, plus a read-only key/value pair class.
''' </summary>
Module mdlTransactionTransformation

    Private cnSource As New sqlControl
    Private cnDest As New sqlControl("Data Source=" & My.Settings.SQLServerName & ";Initial Catalog=DCSStartup;User ID=sa;Password=YOUR_DB_PASSWORD", True)

    Public Class clsSettings
        Public ReadOnly KeyName As String
        Public ReadOnly ValueName As String

        ''' <summary>
        ''' The read-only fields can be set only in a constructor, so this constructor leaves both
        ''' Nothing.
        ''' </summary>
        Public Sub New()
        End Sub

        Public Sub New(ByVal KeyName As String, ByVal ValueName As String)
            Me.KeyName = KeyName
            Me.ValueName = ValueName
        End Sub
    End Class

End Module
