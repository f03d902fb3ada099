' The company's settings as frmsettings saves them (AppSettingsManage, tblPriceList) come back
' into DCSApp through mdlMain.LoadCompanySettings.
Public Class CompanySettingsTests

    <Fact>
    Public Sub SavedSettingsAndPriceListsAreLoadedIntoDCSApp()
        ' This one list drives the snapshot before the writes and the restore in Finally, so any
        ' key the test writes must also appear here.
        Dim keys() As String = {"CurrencyDecimals", "QtyDecimalFormat", "BatchcodePrefix", "BLNBATCHCODE", "blnCostcentre", "blnPriceList", "BlnExpiry", "TaxAndDutiesSettings", "BLNUnit", "BlnArea", "ImplimentingStateCode", "MajorCurrency", "MinorCurrency", "MultiCurrency", "FormatText", "Denominations"}
        Dim saved As New Dictionary(Of String, String)
        Dim rs As New sqlControl
        For Each k As String In keys
            rs.AddParam("@Key", k)
            rs.Open("select ValueName from tblAppSettings where KeyName=@Key")
            ' Only keys that already had a row are remembered. The rest are deleted afterwards, so
            ' the table ends as it began.
            If Not rs.eof Then saved(k) = rs("ValueName").ToString
        Next
        ' The test renames and deactivates price list PLID 2, so its name and active status are
        ' read first so they can be put back.
        Dim oldName As String = GetTableValue("tblPriceList", "PriceListName", " where PLID=2")
        Dim oldActive As String = GetTableValue("tblPriceList", "ActiveStatus", " where PLID=2")
        Try
            ' AppSettingsManage is called with True to store a value, as the restore loop also
            ' does. Flags are written as 1 or 0.
            AppSettingsManage("CurrencyDecimals", True, "3")
            AppSettingsManage("QtyDecimalFormat", True, "2")
            AppSettingsManage("BatchcodePrefix", True, "BX")
            AppSettingsManage("BLNBATCHCODE", True, 1)
            AppSettingsManage("blnCostcentre", True, 1)
            AppSettingsManage("blnPriceList", True, 1)
            AppSettingsManage("BlnExpiry", True, 0)
            ' The text "GST" is expected to come back as tax mode 2 in IntTaxmodeNONEVATGST.
            AppSettingsManage("TaxAndDutiesSettings", True, "GST")
            AppSettingsManage("BLNUnit", True, 1)
            AppSettingsManage("BlnArea", True, 0)
            AppSettingsManage("ImplimentingStateCode", True, 32)
            AppSettingsManage("MajorCurrency", True, "Rupees")
            AppSettingsManage("MinorCurrency", True, "Paise")
            AppSettingsManage("MultiCurrency", True, 1)
            AppSettingsManage("FormatText", True, "UPPERCASE")
            AppSettingsManage("Denominations", True, "10,20")
            rs.AddParam("@Name", "Wholesale")
            rs.Execute("update tblPriceList set PriceListName=@Name, ActiveStatus=0 where PLID=2")

            LoadCompanySettings()

            Assert.Equal("3", DCSApp.Gdecimal)
            ' Each decimal count also becomes a format mask with one zero per decimal place: 3
            ' gives "0.000", and the quantity count of 2 gives "0.00".
            Assert.Equal("0.000", DCSApp.GBizAmt)
            Assert.Equal("2", DCSApp.GQtydecimal)
            Assert.Equal("0.00", DCSApp.GBizQty)
            Assert.Equal("BX", DCSApp.StrbatchcodePrefix)
            Assert.True(DCSApp.blnBatchCode)
            Assert.True(DCSApp.BlnCostCentre)
            Assert.True(DCSApp.BlnPriceList)
            Assert.False(DCSApp.BlnExpiry)
            Assert.Equal(2, DCSApp.IntTaxmodeNONEVATGST)
            Assert.True(DCSApp.blnunit)
            Assert.False(DCSApp.Blnarea)
            Assert.Equal(32, DCSApp.stateID)
            Assert.Equal("Rupees", DCSApp.MajorCurrency)
            Assert.Equal("Paise", DCSApp.MinorCurrency)
            Assert.True(DCSApp.blnCurrency)
            Assert.Equal("UPPERCASE", DCSApp.FormatText)
            Assert.Equal("10,20", DCSApp.Denomination)
            ' Pricelist must have upper bounds 5 and 2, which is six rows by three columns. Row 0
            ' holds PLID 1 and row 1 holds PLID 2, with the name in column 0 and the active status
            ' in column 2.
            Assert.Equal(5, DCSApp.Pricelist.GetUpperBound(0))
            Assert.Equal(2, DCSApp.Pricelist.GetUpperBound(1))
            Assert.Equal(GetTableValue("tblPriceList", "PriceListName", " where PLID=1"), DCSApp.Pricelist(0, 0))
            Assert.Equal("1", DCSApp.Pricelist(0, 2))
            Assert.Equal("Wholesale", DCSApp.Pricelist(1, 0))
            ' ActiveStatus=0 written above is read back as the text "0", and the active PLID 1
            ' reads "1".
            Assert.Equal("0", DCSApp.Pricelist(1, 2))
            Assert.Equal("MRP", DCSApp.Pricelist(5, 0))
        Finally
            ' The restore runs in Finally, so the settings are put back even when an assertion
            ' fails.
            For Each k As String In keys
                If saved.ContainsKey(k) Then
                    AppSettingsManage(k, True, saved(k))
                Else
                    rs.AddParam("@Key", k)
                    rs.Execute("delete from tblAppSettings where KeyName=@Key")
                End If
            Next
            rs.AddParam("@Name", oldName)
            ' Val turns the saved status text back into a number for the parameter.
            rs.AddParam("@Active", Val(oldActive))
            rs.Execute("update tblPriceList set PriceListName=@Name, ActiveStatus=@Active where PLID=2")
        End Try
    End Sub

End Class
