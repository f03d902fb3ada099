Imports System.Reflection

''' <summary>
''' Voucher type settings. FillVchTypeClass reads what frmVouchertype saves for a voucher type:
''' its tblVchType row, the general settings of the user's group in tblvchtypeGenSettings, and the
''' device settings of this computer in tblDeviceConfig (frmDeviceIntegration).
''' </summary>
Public Module mdlVouchertype

    ''' <summary>Parent voucher types (tblVchType.ParentID).</summary>
    Public Enum vchtype
        Payments = 8
    End Enum

    ''' <summary>
    ''' Parent voucher types (tblVchType.ParentID) by the table they are kept in: tblSales 1, 3, 44,
    ''' 18; tblPurchase 2, 4; accounts vouchers 7 to 10; orders 14, 15.
    ''' </summary>
    Public Enum AcVouchertype
        sale = 1
        purchase = 2
        CreditNote = 3
        DebitNote = 4
        Receipt = 7
        Payment = 8
        Contra = 9
        Journal = 10
        ServiceProvider = 11
        IncomeReceipt = 12
        SalesOrder = 14
        PurchaseOrder = 15
        ProFormaInvoice = 18
        ExpencePayment = 21
        SubscriptionOrder = 22
        PointofSale = 44
    End Enum

    Public Structure transSettings
        ''' <summary>What Enter does in a voucher (tblVchType.intEnterKeyBehavourMode).</summary>
        Public Enum PressingEnterKey
            ItemDiscount = 8
        End Enum

        ' The window's own state, not settings.
        Public BlnEditMode As Boolean
        Public ForceClose As Boolean
        Public BLNImportOnly As Boolean
        Public BLNHOLDBILL As Boolean
        Public BLNCANCELBILL As Boolean

        ' tblVchType
        Public MVchTypeID As Integer
        Public MParentVchTypeID As Integer
        Public MVchType As String
        Public Prefix As String
        Public Numberingmode As Integer
        Public DebitGroupIDs As String
        Public CreditGroupIDs As String
        Public BlnBillWiseDisc As Boolean
        Public BlnItemWisePerDisc As Boolean
        Public BlnItemWiseAmtDisc As Boolean
        Public intnegativeAWB As Integer
        Public intBillOnLossAWB As Integer
        Public DBLRoundOffBlock As Double
        Public IntRoundOffMode As Integer
        Public strPrimaryCCIDS As String
        Public strSecondaryCCIDS As String
        Public intDEFMOPID As Integer
        Public defcardledgerid As Integer
        Public BLNLOCKMOP As Boolean
        Public intDEFTAXMODEID As Integer
        Public BLNLOCKTAXMODE As Boolean
        Public intDEFAGENTID As Integer
        Public BLNLOCKAGENT As Boolean
        Public intDEFPRICELISTID As Integer
        Public BLNLOCKPRICELIST As Boolean
        Public DEFSALESMANID As Integer
        Public BLNLOCKSALESMAN As Boolean
        Public IntPRINTSCHID As Integer
        Public IntPRINTSCHID2 As Integer
        Public BLNLOCKPRINT As Boolean
        Public BLNLOCKPRINT2 As Boolean
        ''' <summary>Item grid column widths by column index (ColwidthStr, ";"-separated).</summary>
        Public StrColWidth() As String
        Public StrgridColor As String
        Public GridColor As String
        Public GridHeaderColor As String
        Public GridselectedRow As String
        Public GridHeaderFont As String
        Public GridBackColor As String
        Public GridAlternatCellColor As String
        Public GridCellColor As String
        Public GridFontColor As String
        Public WindowBackColor As String
        Public ContrastBackColor As String
        Public BlnEnableCustomFormColor As Boolean
        Public defaultcriteria As String
        Public strsmartsearchQuery As String
        Public IntSmartSearchBehavourMode As Integer
        Public BlnBillDiscAmtEntry As Boolean
        Public intEnterKeyBehavourMode As Integer
        Public BLNENABLERATEDISCOUNT As Boolean
        Public IntdefaultFocusColumnID As Integer
        Public IntFillItemDiscountNonePMC As Integer
        Public IntFillBillDiscountNoneCA As Integer
        Public strOrderVchTypeIDS As String
        Public strNoteVchTypeIDS As String
        Public strQuotationVchTypeIDS As String
        Public IntPrintCopies As Integer
        Public returnvchtypeID As Integer
        Public blnMobileVoucher As Boolean
        Public BlnHideZeroQtyFromVirtuaSearch As Boolean
        Public CounterOpen As String
        Public CounterClosed As String
        Public CounterBilling As String
        Public blnDateFormatter As Boolean
        Public intDEFTAXINCLU As Integer
        Public blnMRPRATE As Boolean

        ' tblVchType.StrCalculationFields (checked items of frmVouchertype's calculation list)
        Public blnCalcQtyTotal As Boolean
        Public blnCalcGrossAmt As Boolean
        Public blnCalcGrossAfterRateDiscount As Boolean
        Public blnCalcRateDiscountTotal As Boolean
        Public blnCalcGrossAfterBillDiscount As Boolean
        Public blnCalcGrossAfterItemDiscount As Boolean
        Public blnCalcItemDiscountTotal As Boolean
        Public blnCalcTaxableAmount As Boolean
        Public blnCalcNonTaxableAmount As Boolean
        Public blnCalcTaxAmount As Boolean
        Public blnCalcVatTotal As Boolean
        Public BLNCALCINTERSTATE As Boolean
        Public blnCalcCGST As Boolean
        Public blnCalcSGST As Boolean
        Public blnCalcIGST As Boolean
        Public blnCalcCessAmount As Boolean
        Public blnfloodCessTot As Boolean
        Public blnCalcQtyCompCessAmount As Boolean
        Public blnCalcNetAmount As Boolean
        Public blnCalcAgentCommission As Boolean
        Public blnCalcCoolie As Boolean
        Public BlnShowSavings As Boolean

        ' tblvchtypeGenSettings (SettingsName = field name), touch settings for touch-screen types
        Public BLNCASHDESK As Boolean
        Public BLNEDITSALERATE As Boolean
        Public blnShowItemCalcGrid As Boolean
        Public BLNSHOWPREVIEW As Boolean
        Public BLNPRINTIMMEDIATELY As Boolean
        Public BLNPRINTCONFIRMATION As Boolean
        Public blnshowscrap As Boolean
        Public blnShowEfectiveDate As Boolean
        Public BLNPARTYDETAILS As Boolean
        Public blnShowSecondScreen As Boolean
        Public BLNSHOWBILLNARRATION As Boolean
        Public BLNAPPLYOFFER As Boolean
        Public BLNENABLECASHDISCOUNT As Boolean
        Public BLNSHOWOTHEREXPENSE As Boolean
        Public blnDontCloseSalesWithItems As Boolean
        Public BLNAPPLYGIFTVOUCHER As Boolean
        Public BLNSHOWFREEQUANTITY As Boolean
        Public blnSearchButtonDisplayTodaysEntryOnly As Boolean
        Public blnEditTaxPer As Boolean
        Public BlnEnableTracking As Boolean
        Public BLNSQFTFORQTY As Boolean
        Public blnSummariseDuplicateItemsInPrint As Boolean
        Public blnshowQty As Boolean
        Public BLNSHOWPRICELIST As Boolean
        Public blnShowRateFixer As Boolean
        Public blnShowReferenceNo As Boolean
        Public BLNSHOWCUSTOMERPOINTS As Boolean
        Public BlnEnableEInvoice As Boolean
        Public blnAutoReferenceNo As Boolean
        Public blnRejectZeroValueBill As Boolean
        Public blnButtonDeleteColumn As Boolean
        Public blnKFCEExclusiveOfTax As Boolean
        Public blnSummariseItemsWhileEntering As Boolean
        Public BLNRECALCULATESalesRatesOnPercentage As Boolean
        Public blnShowItemProfitPer As Boolean
        Public BLNAUTOCHANGERATEONPRICELIST As Boolean
        Public blnShowOfferinPopup As Boolean
        Public BlnDisablePrateCheck As Boolean
        Public blnAutoSendSMS As Boolean
        Public BLNPOSTONEFFECTIVEDATE As Boolean
        Public blnAutoFillRawMaterial As Boolean
        Public BlnDisableMRPCheck As Boolean
        Public BlnDisableMinMaxCheck As Boolean
        Public blnRejectZeroValueItem As Boolean
        Public blnNameandMObilenoMandatory As Boolean
        Public blnWarnDuplicateItem As Boolean
        Public BlnPrateAsRate As Boolean
        Public BlnAllowExpiredStock As Boolean
        Public BlnPreserveOriginalInvNo As Boolean

        ' tblDeviceConfig (this computer)
        Public BLNEnableBarCodeWeighingMachine As Boolean
        Public StrBarCodeWeighingMachineValue As String
        Public BCString As String
        Public QRCodeSplitChar As String
        Public QRCodeString As String
        Public InvSqlInjectionSplitChar As String
        Public InvSqlInjectionCodeString As String
        Public WM_BlnWeighingMachineEnabled As Boolean
        Public WM_Port As String
        Public WM_DataBit As Integer
        Public WM_BitStop As Integer
        Public PD_BlnPoleDisplayEnabled As Boolean
        Public PD_Port As String
        Public PD_BitPerSecond As Integer
        Public PD_DataBit As Integer
        Public PD_Parity As String
        Public PD_BitStop As Integer
        Public PD_CharacterWidth As Integer
        Public PD_TestMessage As String
        Public LED8_BlnPoleDisplayEnabled As Boolean
        Public LED8_Port As String
        Public LED8_BitPerSecond As Integer
    End Structure

    ''' <summary>The settings read from tblvchtypeGenSettings, by SettingsName.</summary>
    Private ReadOnly GeneralSettingNames() As String = {
        "BLNCASHDESK", "BLNEDITSALERATE", "blnShowItemCalcGrid", "BLNSHOWPREVIEW", "BLNPRINTIMMEDIATELY",
        "BLNPRINTCONFIRMATION", "blnshowscrap", "blnShowEfectiveDate", "BLNPARTYDETAILS", "blnShowSecondScreen",
        "BLNSHOWBILLNARRATION", "BLNAPPLYOFFER", "BLNENABLECASHDISCOUNT", "BLNSHOWOTHEREXPENSE",
        "blnDontCloseSalesWithItems", "BLNAPPLYGIFTVOUCHER", "BLNSHOWFREEQUANTITY",
        "blnSearchButtonDisplayTodaysEntryOnly", "blnEditTaxPer", "BlnEnableTracking", "BLNSQFTFORQTY",
        "blnSummariseDuplicateItemsInPrint", "blnshowQty", "BLNSHOWPRICELIST", "blnShowRateFixer",
        "blnShowReferenceNo", "BLNSHOWCUSTOMERPOINTS", "BlnEnableEInvoice", "blnAutoReferenceNo",
        "blnRejectZeroValueBill", "blnButtonDeleteColumn", "blnKFCEExclusiveOfTax", "blnSummariseItemsWhileEntering",
        "BLNRECALCULATESalesRatesOnPercentage", "blnShowItemProfitPer", "BLNAUTOCHANGERATEONPRICELIST",
        "blnShowOfferinPopup", "BlnDisablePrateCheck", "blnAutoSendSMS", "BLNPOSTONEFFECTIVEDATE",
        "blnAutoFillRawMaterial", "BlnDisableMRPCheck", "BlnDisableMinMaxCheck", "blnRejectZeroValueItem",
        "blnNameandMObilenoMandatory", "blnWarnDuplicateItem", "BlnPrateAsRate", "BlnAllowExpiredStock",
        "BlnPreserveOriginalInvNo"}

    ''' <summary>
    ''' Fills mytrans with the settings of voucher type VchTypeID: its tblVchType row, the general
    ''' settings of the logged-in user's group and this computer's devices.
    ''' </summary>
    Public Sub FillVchTypeClass(ByVal VchTypeID As Long, ByRef mytrans As transSettings)
        With mytrans
            .StrgridColor = "0"
            .WM_DataBit = 8
            .WM_BitStop = 1
            .PD_BitPerSecond = 9600
            .PD_DataBit = 8
            .PD_Parity = "None"
            .PD_BitStop = 1
            .PD_CharacterWidth = 20
            .LED8_BitPerSecond = 2400
        End With
        mytrans.MVchTypeID = CInt(VchTypeID)
        Dim rs As New sqlControl
        Dim blnTouchScreen As Boolean
        Dim strTouch As String = ""

        rs.AddParam("@VchTypeID", VchTypeID)
        rs.Open("select * from tblVchType where VchTypeID=@VchTypeID")
        If Not rs.eof Then
            With mytrans
                .MVchType = ColText(rs, "VchType")
                .MParentVchTypeID = CInt(ColNum(rs, "ParentID"))
                .Prefix = ColText(rs, "Prefix")
                .Numberingmode = CInt(ColNum(rs, "numberingCode"))
                .DebitGroupIDs = ColText(rs, "DebitGroupIDs")
                .CreditGroupIDs = ColText(rs, "CreditGroupIDs")
                .BlnBillWiseDisc = ColBln(rs, "BlnBillWiseDisc")
                .BlnItemWisePerDisc = ColBln(rs, "BlnItemWisePerDisc")
                .BlnItemWiseAmtDisc = ColBln(rs, "BlnItemWiseAmtDisc")
                .intnegativeAWB = CInt(ColNum(rs, "NegativeBalance"))
                .intBillOnLossAWB = CInt(ColNum(rs, "BillOnLoss"))
                .DBLRoundOffBlock = ColNum(rs, "RoundOffBlock")
                .IntRoundOffMode = CInt(ColNum(rs, "RoundOffMode"))
                .strPrimaryCCIDS = CostCentreCondition(ColText(rs, "PrimaryCCIDS"))
                .strSecondaryCCIDS = CostCentreCondition(ColText(rs, "SecondaryCCIDS"))
                .intDEFMOPID = CInt(ColNum(rs, "DEFMOPID"))
                .defcardledgerid = CInt(ColNum(rs, "DEFCARDBANKID"))
                .BLNLOCKMOP = ColBln(rs, "BLNLOCKMOP")
                .intDEFTAXMODEID = CInt(ColNum(rs, "DEFTAXMODEID"))
                .BLNLOCKTAXMODE = ColBln(rs, "BLNLOCKTAXMODE")
                .intDEFAGENTID = CInt(ColNum(rs, "DEFAGENTID"))
                .BLNLOCKAGENT = ColBln(rs, "BLNLOCKAGENT")
                .intDEFPRICELISTID = CInt(ColNum(rs, "DEFPRICELISTID"))
                .BLNLOCKPRICELIST = ColBln(rs, "BLNLOCKPRICELIST")
                .DEFSALESMANID = CInt(ColNum(rs, "DEFSALESMANID"))
                .BLNLOCKSALESMAN = ColBln(rs, "BLNLOCKSALESMAN")
                .IntPRINTSCHID = CInt(ColNum(rs, "DEFPRINTID"))
                .IntPRINTSCHID2 = CInt(ColNum(rs, "DEFPRINTID2"))
                .BLNLOCKPRINT = ColBln(rs, "BLNLOCKPRINT")
                .BLNLOCKPRINT2 = ColBln(rs, "BLNLOCKPRINT2")
                .StrColWidth = Split(ColText(rs, "ColwidthStr"), ";")
                .GridColor = ColText(rs, "gridColor")
                .StrgridColor = CStr(Color.FromName(.GridColor).ToArgb())
                .GridHeaderColor = ColText(rs, "gridHeaderColor")
                .GridselectedRow = ColText(rs, "gridselectedRow")
                .GridHeaderFont = ColText(rs, "GridHeaderFont")
                .GridBackColor = ColText(rs, "GridBackColor")
                .GridAlternatCellColor = ColText(rs, "GridAlternatCellColor")
                .GridCellColor = ColText(rs, "GridCellColor")
                .GridFontColor = ColText(rs, "GridFontColor")
                .WindowBackColor = ColText(rs, "Windowbackcolor")
                .ContrastBackColor = ColText(rs, "contrastbackcolor")
                .BlnEnableCustomFormColor = ColBln(rs, "BlnEnableCustomFormColor")
                .defaultcriteria = ColText(rs, "DefaultCriteria")
                .strsmartsearchQuery = ColText(rs, "SearchSql")
                .IntSmartSearchBehavourMode = CInt(ColNum(rs, "SmartSearchBehavourMode"))
                .BlnBillDiscAmtEntry = ColBln(rs, "BlnBillDiscAmtEntry")
                .intEnterKeyBehavourMode = CInt(ColNum(rs, "intEnterKeyBehavourMode"))
                .BLNENABLERATEDISCOUNT = ColBln(rs, "blnRateDiscount")
                .IntdefaultFocusColumnID = CInt(ColNum(rs, "intDefaultFocusColumnID"))
                .IntFillItemDiscountNonePMC = CInt(ColNum(rs, "ItemDiscountFrom"))
                .IntFillBillDiscountNoneCA = CInt(ColNum(rs, "BillDiscountFrom"))
                .strOrderVchTypeIDS = ColText(rs, "OrderVchTypeIds")
                .strNoteVchTypeIDS = ColText(rs, "NoteVchTypeIds")
                .strQuotationVchTypeIDS = ColText(rs, "QuotationVchTypeIds")
                .IntPrintCopies = CInt(ColNum(rs, "printcopies"))
                .returnvchtypeID = CInt(ColNum(rs, "ReturnVchtypeID"))
                .blnMobileVoucher = ColBln(rs, "blnMobileVoucher")
                .BlnHideZeroQtyFromVirtuaSearch = ColBln(rs, "BlnHideZeroQtyFromVirtuaSearch")
                .CounterOpen = ColText(rs, "CounterOpen")
                .CounterClosed = ColText(rs, "CounterClosed")
                .CounterBilling = ColText(rs, "CounterBilling")
                .blnDateFormatter = ColBln(rs, "blndateformatter")
                .intDEFTAXINCLU = CInt(ColNum(rs, "DEFTAXINCLU"))
                .blnMRPRATE = ColBln(rs, "blnMRPRATE")

                ' frmVouchertype shows an empty list as every item checked.
                Dim calc As String = ColText(rs, "StrCalculationFields")
                .blnCalcQtyTotal = ListHas(calc, 0)
                .blnCalcGrossAmt = ListHas(calc, 1)
                .blnCalcGrossAfterRateDiscount = ListHas(calc, 2)
                .blnCalcRateDiscountTotal = ListHas(calc, 3)
                .blnCalcGrossAfterBillDiscount = ListHas(calc, 4)
                .blnCalcGrossAfterItemDiscount = ListHas(calc, 5)
                .blnCalcItemDiscountTotal = ListHas(calc, 6)
                .blnCalcTaxableAmount = ListHas(calc, 7)
                .blnCalcNonTaxableAmount = ListHas(calc, 8)
                .blnCalcTaxAmount = ListHas(calc, 9)
                .blnCalcVatTotal = ListHas(calc, 10)
                .BLNCALCINTERSTATE = ListHas(calc, 11)
                .blnCalcCGST = ListHas(calc, 12)
                .blnCalcSGST = ListHas(calc, 13)
                .blnCalcIGST = ListHas(calc, 14)
                .blnCalcCessAmount = ListHas(calc, 15)
                .blnfloodCessTot = ListHas(calc, 16)
                .blnCalcQtyCompCessAmount = ListHas(calc, 17)
                .blnCalcNetAmount = ListHas(calc, 18)
                .blnCalcAgentCommission = ListHas(calc, 19)
                .blnCalcCoolie = ListHas(calc, 20)
                .BlnShowSavings = ListHas(calc, 21)
            End With
            blnTouchScreen = ColBln(rs, "BlnTouchScreen")
            strTouch = ColText(rs, "StrTouchSetting")
        End If

        ' General settings of the user's group.
        Dim enabled As New Dictionary(Of String, Boolean)(StringComparer.OrdinalIgnoreCase)
        rs.AddParam("@VchTypeID", VchTypeID)
        rs.AddParam("@UserID", DCSApp.strusergroupid)
        rs.Open("select SettingsName, BlnEnabled from tblvchtypeGenSettings where VchTypeID=@VchTypeID and UserID=@UserID")
        Do While Not rs.eof
            enabled(rs("SettingsName") & "") = ColBln(rs, "BlnEnabled")
            rs.MoveNext()
        Loop
        Dim boxed As Object = mytrans
        For Each name As String In GeneralSettingNames
            Dim value As Boolean = False
            enabled.TryGetValue(name, value)
            GetType(transSettings).GetField(name, BindingFlags.Public Or BindingFlags.Instance Or BindingFlags.IgnoreCase).SetValue(boxed, value)
        Next
        mytrans = CType(boxed, transSettings)
        ' A touch-screen type takes these from its touch settings (empty = all checked).
        If blnTouchScreen Then
            mytrans.BLNCASHDESK = ListHas(strTouch, 0)
            mytrans.BLNEDITSALERATE = ListHas(strTouch, 5)
            mytrans.blnShowItemCalcGrid = ListHas(strTouch, 8)
        End If

        ' Devices set up for this voucher type on this computer.
        rs.AddParam("@VchTypeID", VchTypeID)
        rs.AddParam("@ComputerName", DCSApp.StrComputerName & "")
        rs.Open("select * from tblDeviceConfig where VchTypeID=@VchTypeID and ComputerName=@ComputerName")
        Dim dev As Boolean = Not rs.eof
        With mytrans
            .BLNEnableBarCodeWeighingMachine = dev AndAlso ColBln(rs, "BlnBarcode")
            .BCString = If(dev, ColText(rs, "BCString"), "")
            .StrBarCodeWeighingMachineValue = If(.BLNEnableBarCodeWeighingMachine, .BCString, "")
            .QRCodeSplitChar = If(dev, ColText(rs, "QRCodeIdentify"), "")
            .QRCodeString = If(dev AndAlso ColBln(rs, "BlnQRcode"), ColText(rs, "QRCODEString"), "")
            Dim blnInvoice As Boolean = dev AndAlso ColBln(rs, "blnInvoice")
            .InvSqlInjectionSplitChar = If(blnInvoice, ColText(rs, "INcheckDigit"), "")
            .InvSqlInjectionCodeString = If(blnInvoice, ColText(rs, "InString"), "")
            .WM_BlnWeighingMachineEnabled = dev AndAlso ColBln(rs, "blnWM")
            .PD_BlnPoleDisplayEnabled = dev AndAlso ColBln(rs, "blnPoleDisplay")
            .LED8_BlnPoleDisplayEnabled = dev AndAlso ColBln(rs, "blnled8")
            If dev Then
                .WM_Port = ColText(rs, "WMPort")
                .WM_DataBit = CInt(ColNum(rs, "WMDataBits", .WM_DataBit))
                .WM_BitStop = CInt(ColNum(rs, "WMStopBits", .WM_BitStop))
                .PD_Port = ColText(rs, "PolePort")
                .PD_BitPerSecond = CInt(ColNum(rs, "PoleBPS", .PD_BitPerSecond))
                .PD_DataBit = CInt(ColNum(rs, "PoleDataBits", .PD_DataBit))
                .PD_Parity = If(ColText(rs, "PoleParity") = "", .PD_Parity, ColText(rs, "PoleParity"))
                .PD_BitStop = CInt(ColNum(rs, "PoleStopBits", .PD_BitStop))
                .PD_CharacterWidth = CInt(ColNum(rs, "PoleCharacterWidth", .PD_CharacterWidth))
                .PD_TestMessage = ColText(rs, "PoleTestMessage")
                .LED8_Port = ColText(rs, "LED8PORT")
                .LED8_BitPerSecond = CInt(ColNum(rs, "LED8BPS", .LED8_BitPerSecond))
            End If
        End With
        rs.Close()
    End Sub

    ''' <summary>A column of the current row as text; "" when null, absent or past the last row.</summary>
    Private Function ColText(ByVal rs As sqlControl, ByVal column As String) As String
        If rs.eof OrElse Not rs.sqlDT.Columns.Contains(column) Then Return ""
        Return rs(column) & ""
    End Function

    ''' <summary>A column as a number; ifEmpty when null, absent or blank.</summary>
    Private Function ColNum(ByVal rs As sqlControl, ByVal column As String, Optional ByVal ifEmpty As Double = 0) As Double
        If rs.eof OrElse Not rs.sqlDT.Columns.Contains(column) Then Return ifEmpty
        Dim v As Object = rs(column)
        If IsDBNull(v) OrElse v Is Nothing Then Return ifEmpty
        If TypeOf v Is Boolean Then Return If(CBool(v), 1, 0)
        If TypeOf v Is String Then Return If(CStr(v).Trim = "", ifEmpty, Val(v))
        Return Convert.ToDouble(v)
    End Function

    ''' <summary>A flag column (bit or number): any non-zero value is True.</summary>
    Private Function ColBln(ByVal rs As sqlControl, ByVal column As String) As Boolean
        Return ColNum(rs, column) <> 0
    End Function

    ''' <summary>Whether id is in a comma list of checked item data; an empty list has every id.</summary>
    Private Function ListHas(ByVal list As String, ByVal id As Integer) As Boolean
        If list.Trim = "" Then Return True
        For Each s As String In list.Split(","c)
            If s.Trim <> "" AndAlso Val(s) = id Then Return True
        Next
        Return False
    End Function

    ''' <summary>The condition appended after "where 1=1" for the chosen cost centres ("" for all).</summary>
    Private Function CostCentreCondition(ByVal ids As String) As String
        ids = ids.Trim.Trim(","c)
        If ids = "" Then Return ""
        Return " and CCID in (" & ids & ")"
    End Function
End Module
