' The program's settings stores: tblAppSettings of the company (mdlMain.AppSettingsManage, used for
' the language, Drive and e-invoice settings) and the session's settings table (SaveSettings /
' GetSettings, read for the edition at company selection).
Public Class SettingsTests

    <Fact>
    Public Sub CompanySettingsAreSavedOnceAndReadBack_WithTheDefaultWhenUnset()
        Const Key As String = "TestSetting'Key"
        Try
            Assert.Equal("fallback", AppSettingsManage(Key, False, "fallback"))
            AppSettingsManage(Key, True, "first")
            AppSettingsManage(Key, True, "it's second")
            Assert.Equal("it's second", AppSettingsManage(Key, False, "fallback"))
            Assert.Equal("1", GetTableValue("tblAppSettings", "count(*)", " where KeyName='TestSetting''Key'"))
        Finally
            Dim rs As New sqlControl
            rs.Execute("delete from tblAppSettings where KeyName='TestSetting''Key'")
        End Try
    End Sub

    <Fact>
    Public Sub SessionSettingsAreKeptByNameWhateverTheCase()
        SaveSettings("TestEdition", "BASIC")
        SaveSettings("TESTEDITION", "PREMIUM")
        Assert.Equal("PREMIUM", GetSettings("testedition"))
        Assert.Equal("", GetSettings("NoSuchSettingHere"))
    End Sub

End Class
