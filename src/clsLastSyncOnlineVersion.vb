Public Class clsLastSyncOnlineVersion
    Public ReadOnly Property VersionID As Long
    Public ReadOnly Property VersionNo As String
    Public ReadOnly Property MajorVersion As Integer
    Public ReadOnly Property MinorVersion As Integer
    Public ReadOnly Property Patch As Long
    Public ReadOnly Property ReleaseDate As Date
    Public ReadOnly Property DownloadLink As String

    ''' <summary>
    ''' Every step runs inside one Try whose Catch discards any exception, so a failed connection or
    ''' query leaves construction to finish quietly.
    ''' </summary>
    Public Sub New()
        Try
            Dim _con As New sqlControl
            _con.Open("Select * from ")

            ' The online connection's server name comes from the OnlineServerName application
            ' setting, so it can change without rebuilding.
            Dim _conOnline As New sqlControl("Data Source=" & My.Settings.OnlineServerName & ";Initial Catalog=DCSONLINE;User ID=sa;password=<PASSWORD>", True)
            Dim _conOnlineFound As New sqlControl

            ' The version query runs only when this connection reports an open state.
            If _conOnline.connection.State = ConnectionState.Open Then
                _conOnline.Open("Select VersionID, VersionNo, MajorVersion, MinorVersion, Patch, ReleaseDate, DownloadLink Where ApplicationID = 101 ")
                ' The body repeats until eof on the online connection returns True.
                Do While Not _conOnline.eof()
                    _conOnlineFound.Execute("")
                Loop
            End If
        Catch ex As Exception

        End Try
    End Sub

End Class
