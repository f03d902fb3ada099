' Amount formatting and the password cipher of mdlMain.
Public Class FormatTests

    <Fact>
    Public Sub FormatAmt_UsesTheCompanyDecimalPlaces()
        DCSApp.Gdecimal = 2
        Assert.Equal("1234.50", FormatAmt(1234.5))
        DCSApp.Gdecimal = 3
        Assert.Equal("0.125", FormatAmt(0.125))
        DCSApp.Gdecimal = 2
    End Sub

    <Fact>
    Public Sub PasswordsRoundTripAndAnEmptyOneIsTheFactoryValue()
        Dim stored As String = EncryptData("s3cret")
        Assert.NotEqual("s3cret", stored)
        Assert.Equal("s3cret", DecryptData(stored))
        Assert.Equal("admin", EncryptData(""))
    End Sub

End Class
