' Decides which product features are enabled for the current software tier held in
' DCSApp.SoftwareType, using two independent routes. CheckFeatureAvailable builds a
' comma-delimited, upper-cased list of enabled feature names on first use. It builds the list from
' the features table that MyFeatures fills, caches it in DCSApp.featuresList and answers name
' lookups against that string. SetFeatures instead writes one boolean per feature onto
' SoftwareFEatures from values written out per tier, without reading the table. Both map the tier
' text to a number from 1 to 4, fall back to 1 for unrecognised text, and store "Free" in
' DCSApp.SoftwareType when it is Nothing.
Imports InventoryBiz.mdlMain
Public Class clsfeaturecontrol

    ''' <summary>
    ''' Array bounds are inclusive, so this is 101 rows by 5 columns. Column 0 holds the feature
    ''' name and columns 1 to 4 hold "Y" or "N" for tier numbers 1 to 4 as chosen in GetFeatureList.
    ''' Only rows 0 to 20 are filled.
    ''' </summary>
    Public features(100, 4) As String
    ''' <summary>
    ''' Case-insensitive membership test against the cached list. The commas wrapped around Feature
    ''' stop partial matches, so "Area" cannot match inside a longer name. Names must be passed
    ''' exactly as stored, spaces included, for example "Unit Conversion".
    ''' </summary>
    Public Function CheckFeatureAvailable(ByVal Feature As String) As Boolean
        ' The list is built only once: while featuresList is non-empty, later changes to
        ' SoftwareType or to the table are not seen.
        If DCSApp.featuresList = "" Then GetFeatureList()
        ' For Premium the cache begins ",COSTCENTRE,EXTRA VOUCHER CREATION,", so
        ' CheckFeatureAvailable("barcode") searches for ",BARCODE," and finds it. For Free that
        ' row is "N", so the name is absent, InStr returns 0 and the result is False.
        If InStr(DCSApp.featuresList.ToUpper, "," & Feature.ToUpper & ",") > 0 Then
            Return True
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' Builds and caches the list and returns it. If any step throws, it returns an empty string
    ''' and the cache keeps its previous value, so the next check tries again.
    ''' </summary>
    Private Function GetFeatureList() As String
        Try
            Dim software As Integer = 0
            software = 1
            ' The default is written back into shared DCSApp state, so after this call the tier
            ' reads as "Free" elsewhere too.
            If DCSApp.SoftwareType Is Nothing Then DCSApp.SoftwareType = "Free"
            ' The tier text selects the table column. Text matching none of the cases keeps
            ' software at 1, so the Free column is read.
            Select Case DCSApp.SoftwareType.ToUpper
                Case "Free".ToUpper
                    software = 1
                Case "Basic".ToUpper
                    software = 2
                Case "STD".ToUpper
                    software = 3
                Case "Premium".ToUpper
                    software = 4
            End Select
            Dim tmpList As String = ""
            ' Refills the table on every build so that the columns read below are populated.
            MyFeatures()
            ' The upper bound must equal the last row filled in MyFeatures. Unfilled rows are
            ' Nothing, and calling ToUpper on them would throw, sending control to the Catch and
            ' leaving no list. Adding a feature row means raising this bound.
            For cnt As Integer = 0 To 20
                If features(cnt, software).ToUpper = "Y" Then
                    tmpList = tmpList & features(cnt, 0).ToUpper & ","
                End If
            Next
            ' Each name already carries a trailing comma, so wrapping adds a leading comma and a
            ' second trailing one. With only CostCentre and BarCode enabled, the result is
            ' ",COSTCENTRE,BARCODE,,". The leading comma lets the first name match the ",NAME,"
            ' search.
            tmpList = "," & tmpList & ","
            DCSApp.featuresList = tmpList
            GetFeatureList = DCSApp.featuresList
        Catch ex As Exception
            GetFeatureList = ""
        End Try
    End Function
    ''' <summary>
    ''' Rows are identified by position and GetFeatureList reads them by tier number. A new row
    ''' therefore needs a name in column 0 and "Y" or "N" in all four tier columns, because an empty
    ''' cell stays Nothing.
    ''' </summary>
    Private Sub MyFeatures()
        '$$$ add features list
        features(0, 0) = "CostCentre"
        features(0, 1) = "N"
        features(0, 2) = "N"
        features(0, 3) = "N"
        features(0, 4) = "Y"

        features(1, 0) = "Extra Voucher Creation"
        features(1, 1) = "N"
        features(1, 2) = "N"
        features(1, 3) = "Y"
        features(1, 4) = "Y"

        features(2, 0) = "Unit Conversion"
        features(2, 1) = "N"
        features(2, 2) = "N"
        features(2, 3) = "Y"
        features(2, 4) = "Y"

        features(3, 0) = "CustomerOffer"
        features(3, 1) = "N"
        features(3, 2) = "N"
        features(3, 3) = "Y"
        features(3, 4) = "Y"

        features(4, 0) = "WhatsappEmailSMS"
        features(4, 1) = "N"
        features(4, 2) = "N"
        features(4, 3) = "Y"
        features(4, 4) = "Y"

        features(5, 0) = "Multilanguage"
        features(5, 1) = "Y"
        features(5, 2) = "Y"
        features(5, 3) = "Y"
        features(5, 4) = "Y"

        features(6, 0) = "BarCode"
        features(6, 1) = "N"
        features(6, 2) = "N"
        features(6, 3) = "Y"
        features(6, 4) = "Y"

        features(7, 0) = "FinancialAccounts"
        features(7, 1) = "N"
        features(7, 2) = "Y"
        features(7, 3) = "Y"
        features(7, 4) = "Y"

        features(8, 0) = "CustomerSupplierBalance"
        features(8, 1) = "Y"
        features(8, 2) = "Y"
        features(8, 3) = "Y"
        features(8, 4) = "Y"

        features(9, 0) = "TeamViewerSupport"
        features(9, 1) = "N"
        features(9, 2) = "Y"
        features(9, 3) = "Y"
        features(9, 4) = "Y"

        features(10, 0) = "Repacking&GroupItem"
        features(10, 1) = "N"
        features(10, 2) = "N"
        features(10, 3) = "Y"
        features(10, 4) = "Y"

        features(11, 0) = "cashCounter"
        features(11, 1) = "N"
        features(11, 2) = "N"
        features(11, 3) = "Y"
        features(11, 4) = "Y"

        features(12, 0) = "Order&DeliveryNoteprocessing"
        features(12, 1) = "N"
        features(12, 2) = "Y"
        features(12, 3) = "Y"
        features(12, 4) = "Y"

        features(13, 0) = "BoardRateUpdator"
        features(13, 1) = "N"
        features(13, 2) = "N"
        features(13, 3) = "Y"
        features(13, 4) = "Y"

        features(14, 0) = "WeighingMachine&DeviceIntegration"
        features(14, 1) = "N"
        features(14, 2) = "N"
        features(14, 3) = "Y"
        features(14, 4) = "Y"

        features(15, 0) = "MobileAppNexeraConnect"
        features(15, 1) = "N"
        features(15, 2) = "N"
        features(15, 3) = "Y"
        features(15, 4) = "Y"

        features(16, 0) = "Agent"
        features(16, 1) = "N"
        features(16, 2) = "N"
        features(16, 3) = "Y"
        features(16, 4) = "Y"

        features(17, 0) = "Area"
        features(17, 1) = "N"
        features(17, 2) = "N"
        features(17, 3) = "Y"
        features(17, 4) = "Y"

        features(18, 0) = "pricelist"
        features(18, 1) = "N"
        features(18, 2) = "N"
        features(18, 3) = "Y"
        features(18, 4) = "Y"

        features(19, 0) = "CurrencyExchange"
        features(19, 1) = "N"
        features(19, 2) = "N"
        features(19, 3) = "Y"
        features(19, 4) = "Y"

        features(20, 0) = "MultiUser"
        features(20, 1) = "N"
        features(20, 2) = "N"
        features(20, 3) = "Y"
        features(20, 4) = "Y"
    End Sub

    ''' <summary>
    ''' Sets one flag per feature on SoftwareFEatures for the current tier, using the values written
    ''' out below rather than the features table. Editing MyFeatures therefore does not change these
    ''' flags, and editing these flags does not change the table. Returns True from both the normal
    ''' path and the exception path.
    ''' </summary>
    Public Function SetFeatures() As Boolean
        Try
            Dim software As Integer = 1

            If DCSApp.SoftwareType Is Nothing Then DCSApp.SoftwareType = "Free"
            ' Unmatched tier text keeps software at 1, so the lowest tier's flags below apply.
            Select Case DCSApp.SoftwareType.ToUpper
                Case "Free".ToUpper
                    software = 1
                Case "Basic".ToUpper
                    software = 2
                Case "STANDARD".ToUpper
                    software = 3
                Case "Premium".ToUpper
                    software = 4
            End Select

            ' Every case assigns all 22 flags, so no flag keeps a value from an earlier call.
            ' Because software starts at 1 and is only ever set to 1 through 4, one of the cases
            ' always runs.
            Select Case software
                ' The lowest tier enables only Multilanguage and CustomerSupplierBalance.
                Case 1
                    SoftwareFEatures.BlnCostCentre = False
                    SoftwareFEatures.ExtraVoucherCreation = False
                    SoftwareFEatures.UnitConversion = False
                    SoftwareFEatures.CustomerOffer = False
                    SoftwareFEatures.WhatsappEmailSMS = False
                    SoftwareFEatures.Multilanguage = True
                    SoftwareFEatures.BarCode = False
                    SoftwareFEatures.FinancialAccounts = False
                    SoftwareFEatures.CustomerSupplierBalance = True
                    SoftwareFEatures.TeamViewerSupport = False
                    SoftwareFEatures.RepackingGroupItem = False
                    SoftwareFEatures.cashCounter = False
                    SoftwareFEatures.OrderDeliveryNoteproces = False
                    SoftwareFEatures.BoardRateUpdator = False
                    SoftwareFEatures.WeighingMachineDeviceIn = False
                    SoftwareFEatures.MobileAppNexeraConnect = False
                    SoftwareFEatures.Agent = False
                    SoftwareFEatures.Area = False
                    SoftwareFEatures.pricelist = False
                    SoftwareFEatures.CurrencyExchange = False
                    SoftwareFEatures.MultiUser = False
                    SoftwareFEatures.Estorebiz = False


                ' The second tier adds FinancialAccounts, TeamViewerSupport and
                ' OrderDeliveryNoteproces to the lowest tier's two flags.
                Case 2
                    SoftwareFEatures.BlnCostCentre = False
                    SoftwareFEatures.ExtraVoucherCreation = False
                    SoftwareFEatures.UnitConversion = False
                    SoftwareFEatures.CustomerOffer = False
                    SoftwareFEatures.WhatsappEmailSMS = False
                    SoftwareFEatures.Multilanguage = True
                    SoftwareFEatures.BarCode = False
                    SoftwareFEatures.FinancialAccounts = True
                    SoftwareFEatures.CustomerSupplierBalance = True
                    SoftwareFEatures.TeamViewerSupport = True
                    SoftwareFEatures.RepackingGroupItem = False
                    SoftwareFEatures.cashCounter = False
                    SoftwareFEatures.OrderDeliveryNoteproces = True
                    SoftwareFEatures.BoardRateUpdator = False
                    SoftwareFEatures.WeighingMachineDeviceIn = False
                    SoftwareFEatures.MobileAppNexeraConnect = False
                    SoftwareFEatures.Agent = False
                    SoftwareFEatures.Area = False
                    SoftwareFEatures.pricelist = False
                    SoftwareFEatures.CurrencyExchange = False
                    SoftwareFEatures.MultiUser = False
                    SoftwareFEatures.Estorebiz = False

                ' The third tier enables every flag except BlnCostCentre, WeighingMachineDeviceIn
                ' and Estorebiz.
                Case 3
                    SoftwareFEatures.BlnCostCentre = False
                    SoftwareFEatures.ExtraVoucherCreation = True
                    SoftwareFEatures.UnitConversion = True
                    SoftwareFEatures.CustomerOffer = True
                    SoftwareFEatures.WhatsappEmailSMS = True
                    SoftwareFEatures.Multilanguage = True
                    SoftwareFEatures.BarCode = True
                    SoftwareFEatures.FinancialAccounts = True
                    SoftwareFEatures.CustomerSupplierBalance = True
                    SoftwareFEatures.TeamViewerSupport = True
                    SoftwareFEatures.RepackingGroupItem = True
                    SoftwareFEatures.cashCounter = True
                    SoftwareFEatures.OrderDeliveryNoteproces = True
                    SoftwareFEatures.BoardRateUpdator = True
                    SoftwareFEatures.WeighingMachineDeviceIn = False
                    SoftwareFEatures.MobileAppNexeraConnect = True
                    SoftwareFEatures.Agent = True
                    SoftwareFEatures.Area = True
                    SoftwareFEatures.pricelist = True
                    SoftwareFEatures.CurrencyExchange = True
                    SoftwareFEatures.MultiUser = True
                    SoftwareFEatures.Estorebiz = False
                ' The top tier enables every flag.
                Case 4
                    SoftwareFEatures.BlnCostCentre = True
                    SoftwareFEatures.ExtraVoucherCreation = True
                    SoftwareFEatures.UnitConversion = True
                    SoftwareFEatures.CustomerOffer = True
                    SoftwareFEatures.WhatsappEmailSMS = True
                    SoftwareFEatures.Multilanguage = True
                    SoftwareFEatures.BarCode = True
                    SoftwareFEatures.FinancialAccounts = True
                    SoftwareFEatures.CustomerSupplierBalance = True
                    SoftwareFEatures.TeamViewerSupport = True
                    SoftwareFEatures.RepackingGroupItem = True
                    SoftwareFEatures.cashCounter = True
                    SoftwareFEatures.OrderDeliveryNoteproces = True
                    SoftwareFEatures.BoardRateUpdator = True
                    SoftwareFEatures.WeighingMachineDeviceIn = True
                    SoftwareFEatures.MobileAppNexeraConnect = True
                    SoftwareFEatures.Agent = True
                    SoftwareFEatures.Area = True
                    SoftwareFEatures.pricelist = True
                    SoftwareFEatures.CurrencyExchange = True
                    SoftwareFEatures.MultiUser = True
                    SoftwareFEatures.Estorebiz = True
            End Select
            SetFeatures = True
        Catch ex As Exception
            SetFeatures = True
        End Try
    End Function

End Class
