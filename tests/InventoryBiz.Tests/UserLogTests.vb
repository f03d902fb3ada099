' The activity log (mdlMain.writeuserlog, called at login and on voucher and master changes) that the
' activity monitor reads from tblUserLog.
Public Class UserLogTests

    <Fact>
    Public Sub AnActivityIsLoggedWithItsUserAndWindow()
        Dim session As MyApplication = DCSApp
        ' A fresh company gets the log procedure from the program's update routine, as at the start.
        If GetTableValue("sys.views", "name", " where name='vwstockqty'") = "" Then
            Dialogs.Watch(Sub() Call New frmCommandWindow().CreateDatabaseObjects())
        End If
        Try
            DCSApp.strUserID = 1
            DCSApp.StrComputerName = "TESTPC"
            Dim boxes = Dialogs.Watch(Sub() writeuserlog(UserActivity.Delete_Entry, "Bill 5 of O'Neil", "", "Deleted", 1, 1, "5", 424242, "Sales"))
            Assert.Empty(boxes)
            Assert.Equal("Delete", GetTableValue("tblUserLog", "Action", " where RefId=424242 and WindowName='Sales' and SystemName='TESTPC' and NewData='Bill 5 of O''Neil'"))
        Finally
            DCSApp = session
            Dim rs As New sqlControl
            rs.Execute("delete from tblUserLog where RefId=424242")
        End Try
    End Sub

End Class
