' The licence gate (mdlMain.ProcessRegistration) on the company registry row 101 of dcsStartup, which
' holds no key or lock that validates: whatever path the start or the registration window takes, the
' program stays unregistered and row 101 keeps its lock.
Public Class LicenceTests
    Implements IDisposable

    Private Const Registry As String = "dcsstartup.dbo.tblCompany"
    Private ReadOnly mSoftwareType As Object = Stored("SoftwareType")
    Private ReadOnly mClientID As Object = Stored("ClientID")

    Private Shared Function Stored(ByVal column As String) As Object
        Dim rs As New sqlControl
        rs.Open("select " & column & " from " & Registry & " where CompanyID=101")
        Return rs(column)
    End Function

    ' A server session as frmServerName sets it up before the check.
    Private Shared Sub ServerSession(ByVal edition As String)
        RALNEZOApp = New MyApplication
        RALNEZOApp.blnServer = True
        RALNEZOApp.MyWorkingRole = WorkingRoles.SERVER_WITH_LIMITEDCLIENTS
        RALNEZOApp.SoftwareType = edition
        RALNEZOApp.ClientID = "TESTCLIENT"
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Dim rs As New sqlControl
        rs.AddParam("@SoftwareType", mSoftwareType)
        rs.AddParam("@ClientID", mClientID)
        rs.Execute("update " & Registry & " set SoftwareType=@SoftwareType, ClientID=@ClientID where CompanyID=101")
        RALNEZOApp = New MyApplication
    End Sub

    <Fact>
    Public Sub StartUpCheck_OnTheSeededRow_LeavesTheProgramUnregistered()
        ServerSession("PREMIUM")
        Dim boxes = Dialogs.Watch(Sub() ProcessRegistration())
        Assert.Empty(boxes)
        Assert.False(RALNEZOApp.BlnRegistered)
        Assert.Equal("Trial Version", InventoryBiz.My.MyProject.Forms.frmExplorer.lblCDKey.Text)
        Assert.Equal("0", GetTableValue(Registry, "Lock", " where CompanyID=101"))
        ' The server stamps its edition on the row for its clients.
        Assert.Equal("PREMIUM", GetTableValue(Registry, "SoftwareType", " where CompanyID=101"))
    End Sub

    <Fact>
    Public Sub RegisteringAKeyWithAnAuthCodeNotIssuedForIt_IsRefused()
        ServerSession("PREMIUM")
        Dim boxes = Dialogs.Watch(Sub() ProcessRegistration("NOLIC-11111-22222-33333-44444-55555", False, "panserv-1234-5678"))
        Assert.Empty(boxes)
        Assert.False(RALNEZOApp.BlnRegistered)
        Assert.Equal("PANSERV-1234-5678", RALNEZOApp.CDKEY)
        Assert.Equal("0", GetTableValue(Registry, "Lock", " where CompanyID=101"))
        Assert.NotEqual("FULL", GetTableValue(Registry, "AuthCode", " where CompanyID=101"))
    End Sub

    <Fact>
    Public Sub AClientKeyOnTheServer_AbortsRegistration()
        ServerSession("PREMIUM")
        RALNEZOApp.BlnRegistered = True
        Dim boxes = Dialogs.Watch(Sub() ProcessRegistration("0", False, "AANCLNT-1234-5678"))
        Assert.Contains(boxes, Function(b) b.Contains("client CD key"))
        Assert.False(RALNEZOApp.BlnRegistered)
    End Sub

End Class
