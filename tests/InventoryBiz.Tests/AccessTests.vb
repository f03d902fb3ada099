' Who may do what: the user-group access string read by mdlMain.CheckUserPermission (as frmUserGroup
' stores it: "|><" then "Caption|flags|><" per window, a flag marking a right NOT given), and the
' edition features clsfeaturecontrol.SetFeatures switches on at login.
Public Class AccessTests
    Implements IDisposable

    ''' <summary>
    ''' Holds the objects DCSApp and SoftwareFEatures refer to when the test starts, so Dispose can
    ''' assign them back after LogIn and SetFeatures have changed the globals.
    ''' </summary>
    Private ReadOnly mSession As MyApplication = DCSApp
    Private ReadOnly mFeatures As MySoftwareFeatures = SoftwareFEatures

    Public Sub Dispose() Implements IDisposable.Dispose
        DCSApp = mSession
        SoftwareFEatures = mFeatures
    End Sub

    ''' <summary>
    ''' Sets the session fields CheckUserPermission reads in these tests: a non-admin user whose
    ''' trial has not expired, with the given ID, group, name and access string.
    ''' </summary>
    Private Shared Sub LogIn(ByVal userID As Integer, ByVal groupID As Integer, ByVal userName As String, ByVal access As String)
        DCSApp.strUserID = userID
        DCSApp.strusergroupid = groupID
        DCSApp.UserName = userName
        DCSApp.blnIsAdmin = False
        DCSApp.blnTrialExpired = False
        DCSApp.MstrAccessString = access
    End Sub

    <Fact>
    Public Sub AdminsPassEveryCheck_ButACustomStringStillBindsTheAdminName()
        ' Every one of these three users has the bare "|><" string that lists no window, yet each
        ' passes, so user ID 1, group 1 and the name "ADMIN" each grant full rights.
        LogIn(1, 5, "ANYONE", "|><")
        Assert.True(CheckUserPermission(UserActivity.Delete_Entry, "1Key", True))
        LogIn(9, 1, "ANYONE", "|><")
        Assert.True(CheckUserPermission(UserActivity.Delete_Entry, "1Key", True))
        LogIn(9, 5, "ADMIN", "|><")
        Assert.True(CheckUserPermission(UserActivity.Delete_Entry, "1Key", True))
        ' The fourth argument supplies an access string that withholds D for 1Key, and the ADMIN
        ' name is then refused the delete.
        Assert.False(CheckUserPermission(UserActivity.Delete_Entry, "1Key", True, "|><1Key|D|><"))
    End Sub

    <Fact>
    Public Sub ARestrictedUserGetsOnlyTheRightsHisGroupGives()
        ' The flags mark withheld rights: on Item, E and D are withheld, and on 1Key, C and P are.
        ' A right with no flag, such as delete on 1Key, is allowed.
        LogIn(9, 5, "CLERK", "|><Item|E|D|><1Key|C|P|><")
        Assert.True(CheckUserPermission(UserActivity.new_Entry, "Item", True))
        ' The caption "item" still matches the listed "Item".
        Assert.True(CheckUserPermission(UserActivity.DisplayWindow, "item", True))
        Assert.False(CheckUserPermission(UserActivity.Delete_Entry, "Item", True))
        Assert.True(CheckUserPermission(UserActivity.Delete_Entry, "1Key", True))
        Assert.False(CheckUserPermission(UserActivity.CancelEntry, "1Key", True))
        Assert.False(CheckUserPermission(UserActivity.Printinvoice, "1Key", True))
        ' A window the group does not list is closed to him altogether.
        Assert.False(CheckUserPermission(UserActivity.DisplayWindow, "2Key", True))
    End Sub

    <Fact>
    Public Sub AnExpiredTrialRefusesNewEntries()
        LogIn(9, 5, "CLERK", "|><1Key|><")
        DCSApp.blnTrialExpired = True
        Dim allowed As Boolean = True
        ' Dialogs.Watch runs the check and returns the message texts shown during the call, so the
        ' refusal's message can be checked.
        Dim boxes = Dialogs.Watch(Sub() allowed = CheckUserPermission(UserActivity.new_Entry, "1Key", True))
        Assert.False(allowed)
        Assert.Contains(boxes, Function(b) b.Contains("Trial Period Expired"))
        ' The expired trial refuses new entries but still lets the window open.
        Assert.True(CheckUserPermission(UserActivity.DisplayWindow, "1Key", True))
    End Sub

    <Fact>
    Public Sub EachEditionSwitchesOnItsOwnFeatures()
        ' One instance is reused, and each SetFeatures call sets the flags again from the current
        ' SoftwareType.
        Dim feat As New clsfeaturecontrol
        DCSApp.SoftwareType = "FREE"
        feat.SetFeatures()
        Assert.False(SoftwareFEatures.FinancialAccounts)
        Assert.False(SoftwareFEatures.MultiUser)
        Assert.True(SoftwareFEatures.Multilanguage)
        DCSApp.SoftwareType = "BASIC"
        feat.SetFeatures()
        Assert.True(SoftwareFEatures.FinancialAccounts)
        Assert.False(SoftwareFEatures.BarCode)
        DCSApp.SoftwareType = "STANDARD"
        feat.SetFeatures()
        Assert.True(SoftwareFEatures.MultiUser)
        Assert.False(SoftwareFEatures.BlnCostCentre)
        ' The lower-case "premium" is still recognised as an edition.
        DCSApp.SoftwareType = "premium"
        feat.SetFeatures()
        Assert.True(SoftwareFEatures.BlnCostCentre)
        Assert.True(SoftwareFEatures.WeighingMachineDeviceIn)
        ' An edition it does not know gets the free set.
        DCSApp.SoftwareType = "GOLD"
        feat.SetFeatures()
        ' These flags were true after "premium", so for an unknown edition SetFeatures switches
        ' them back off.
        Assert.False(SoftwareFEatures.FinancialAccounts)
        Assert.False(SoftwareFEatures.BlnCostCentre)
    End Sub

End Class
