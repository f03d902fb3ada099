' Decodes scanned barcodes by a comma-separated pattern whose parts each carry a length after "=",
' then either adds the weighing-machine bill lines logged for that barcode to the form, or splits
' a scale barcode into code, weight and rate. A third helper picks a tax class from price slabs
' and reads its IGST percentage. The bill path fills the quantity, rate and name boxes and then
' calls btnFill_Click for each row, so those boxes must hold the row's values first.
Imports System.Data.SqlClient
Imports System.Net.WebRequestMethods
Imports System.Runtime.Remoting.Messaging
Imports BarcodeFree
Imports DCSCustomControls
Partial Public Class frmTouchEntry
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Pattern parts give, in order, prefix, machine, bill and date lengths; for example
    ''' "B=2,P=3,R=4,D=6" with "XXM010012150324" gives machine "M01", bill 12 and date
    ''' "15/Mar/2024".
    ''' </summary>
    Function FillItemsFromSQLInjection(ByVal barCode As String, PatternString As String) As Boolean
        On Error GoTo L0
        Dim b As Boolean = True
        Dim s() As String
        Dim beginlen As Long
        Dim retLen As Long
        Dim pluLen As Long
        Dim dateLen As Long
        Dim beginIdentifier As String

        s = Split(PatternString, ",")
        ' Fewer than four parts leaves the result False.
        If UBound(s) < 3 Then
            b = False
            Exit Function
        End If
        Dim t() As String
        t = Split(s(0), "=")
        beginIdentifier = Val(t(1))

        t = Split(s(1), "=")
        pluLen = Val(t(1))
        If UBound(s) > 1 Then
            t = Split(s(2), "=")
            retLen = Val(t(1))
        End If

        If UBound(s) > 2 Then
            t = Split(s(3), "=")
            dateLen = Val(t(1))
        End If
        ' A barcode shorter than all four lengths combined returns False.
        If Len(barCode) < Val(beginIdentifier + pluLen + retLen + dateLen) Then
            b = False
            Exit Function
        End If
        Dim machineCode As String
        Dim custId As String
        Dim salesbillno As String
        machineCode = Mid(barCode, beginIdentifier + 1, pluLen)
        custId = Mid(barCode, beginIdentifier + pluLen + 1, retLen)
        salesbillno = Mid(barCode, beginIdentifier + pluLen + retLen + 1, dateLen)
        ' The date segment is read as DDMMYY and rebuilt as DD/Mon/20YY so CDate can parse it; a
        ' month outside 1 to 12 raises an error and goes to L0.
        salesbillno = Mid(salesbillno, 1, 2) & "/" & myleft(MonthName(CInt(Mid(salesbillno, 3, 2))), 3) & "/20" & Mid(salesbillno, 5, 2)
        Dim rs As New sqlControl
        ' The join maps the log's PLU number, cast to text, to the item master and every stock row
        ' of that item, so one log line can yield several rows.
        rs.Open("SELECT        dbo.JHMA_Logs.ID, dbo.JHMA_Logs.MachineNo, dbo.JHMA_Logs.BillNo, dbo.JHMA_Logs.BillDate, dbo.JHMA_Logs.BarCodeInLabel, dbo.JHMA_Logs.Itemcode, dbo.JHMA_Logs.BarCode, dbo.JHMA_Logs.PluNo, 
                        dbo.JHMA_Logs.Qty, dbo.JHMA_Logs.Price, dbo.JHMA_Logs.Total, dbo.JHMA_Logs.InvNo, dbo.tblItemStock.ItemStockID, dbo.tblItemMaster.ItemID, dbo.tblItemMaster.ItemCode , dbo.tblItemMaster.ItemName, dbo.tblItemMaster.ItemID,tblItemStock.BatchUnique
FROM            dbo.JHMA_Logs INNER JOIN
                        dbo.tblItemMaster ON CAST(dbo.JHMA_Logs.PluNo AS varchar(50)) = dbo.tblItemMaster.PLUNo INNER JOIN
                        dbo.tblItemStock ON dbo.tblItemMaster.ItemID = dbo.tblItemStock.ItemID where MachineNo='" _
                            & Replace(machineCode, "'", "''") & "' AND BillNo=" & Val(custId) & " AND day(BillDate)='" & CDate(salesbillno).Day & "' and Month(BillDate)='" & Month(CDate(salesbillno)) & "' and Year(BillDate)='" & Year(CDate(salesbillno)) & "'  ")

        ' btnFill_Click is called with no arguments and adds the line from the form's current
        ' fields, so quantity, item, rate and name are set before it on each row.
        Do While Not rs.eof
            TXTqTY.Text = Format(Val(rs("Qty")), DCSApp.GBizQty)
            fillItemSub(rs("ItemCode"), Val(rs("ItemID")), Val(rs("ItemStockID")), rs("BatchUnique"), True, rs("BatchUnique"))
            txtRate.Text = Format(Val(rs("price")), DCSApp.GBizAmt)
            txtItemName.Text = Me.rs("ItemName")
            btnFill_Click(Nothing, Nothing)
            rs.MoveNext()
        Loop
        FillItemsFromSQLInjection = True
        Exit Function
L0:
        Return False
        MsgBox(Err.Description, MsgBoxStyle.Exclamation)
        Resume Next
    End Function

    ''' <summary>
    ''' The first pattern part holds two prefixes split by "/"; parts two to four are lengths of the
    ''' returned code, the weight and the rate. Weight and rate come back through the ByRef
    ''' arguments.
    ''' </summary>
    Function getBatchCodeFromWeighingMachine(ByVal batchcode As String, ByRef retWeight As Double, ByRef retrate As Double, mStrbarCodePattern As String, MDBlFactor As Double) As String
        On Error GoTo L0
        Dim s() As String
        Dim beginlen As Long
        Dim retLen As Long
        s = Split(mStrbarCodePattern, ",")
        ' Too few parts returns the text "0".
        If UBound(s) < 3 Then
            Return 0
        End If
        Dim t() As String
        Dim BeginLength As String
        Dim b() As String
        ' MWM_IdentifierLen keeps the prefix length for the new format and 0 for the old one.
        If InStr(1, s(0), "/", CompareMethod.Text) > 0 Then
            b = Split(s(0), "/")
            BeginLength = Len(b(0))
            MWM_IdentifierLen = BeginLength
        Else
            MsgBox("Old Weighing machine format detected. please change to new with qty Field also", MsgBoxStyle.Critical)
            BeginLength = Len(s(0))
            MWM_IdentifierLen = 0
        End If

        t = Split(s(1), "=")
        Dim WeightLen As Long = Val(t(1))

        If UBound(s) > 1 Then
            t = Split(s(2), "=")
            retLen = Val(t(1))
        End If

        If UBound(s) > 2 Then
            t = Split(s(3), "=")
            beginlen = Val(t(1))
        End If

        ' A barcode starting with neither prefix, compared case-insensitively, is returned
        ' unchanged.
        If UCase(b(0)) <> UCase(myleft(batchcode, BeginLength)) And UCase(b(1)) <> UCase(myleft(batchcode, BeginLength)) Then
            Return batchcode
        End If
        Dim tmp As String
        Dim Ttmp As String
        tmp = UCase(myleft(batchcode, BeginLength))
        Ttmp = Mid(batchcode, BeginLength + 1, WeightLen)

        Dim rateTtmp As String
        Dim isWeightAsInGrams As Boolean = False
        ' The first prefix keeps the weight as read; the second divides it by the factor, so
        ' "01250" with factor 0 (set to 1000) gives 1.25.
        If tmp = b(0) Then
            isWeightAsInGrams = True
        End If
        If MDBlFactor = 0 Then MDBlFactor = 1000
        rateTtmp = Mid(batchcode, BeginLength + WeightLen + 1, retLen)
        If isWeightAsInGrams Then
            rateTtmp = Val(rateTtmp)
        Else
            rateTtmp = Val(rateTtmp) / MDBlFactor
        End If
        Dim tmpRate As String
        tmpRate = Mid(batchcode, BeginLength + WeightLen + retLen + 1, beginlen)
        getBatchCodeFromWeighingMachine = Ttmp
        retWeight = Val(rateTtmp)
        retrate = Val(tmpRate)
        Exit Function
L0:
        MsgBox(Err.Description, MsgBoxStyle.Exclamation)
        Exit Function
        Resume
    End Function

    ''' <summary>
    ''' Four "//" slabs of "low&lt;-&gt;high&lt;-&gt;classID"; the first whose inclusive range holds
    ''' the rate wins, so with "0&lt;-&gt;999&lt;-&gt;1//1000&lt;-&gt;4999&lt;-&gt;2//…" a rate of
    ''' 500 picks class 1. If no slab matches, the class stays 0 and is still queried.
    ''' </summary>
    Private Function getSlabbasedTaxRate(slabtaxString As String, rate As Double) As Double
        Dim i As Long
        Dim s() As String
        Dim j As Integer
        Dim TaxClassID As Long
        Dim tmpTaxClassID(4) As String
        Dim tmppData(4) As String
        Dim TaxPer As Double
        Dim taxperRate As Double
        Try
            s = Split(slabtaxString, "//")
            tmpTaxClassID(0) = s(0)
            tmpTaxClassID(1) = s(1)
            tmpTaxClassID(2) = s(2)
            tmpTaxClassID(3) = s(3)

            Dim tmp() As String
            Dim tmp1() As String
            Dim ind As Integer
            Dim mPrice As Double = rate
            For i = 0 To 3
                tmp = Split(s(i), "<->")
                If mPrice >= Val(tmp(0)) And mPrice <= Val(tmp(1)) Then
                    ind = i
                    TaxClassID = Val(tmp(2))
                    Exit For
                End If
            Next
            Dim rsT As New sqlControl
            ' Returns that class's IGSTTaxPer, or 0 when no row is found or any step throws, such
            ' as fewer than four slabs.
            rsT.Open("select  * from tbltaxclass where TaxClassID=" & Val(TaxClassID))
            If Not rsT.eof Then
                TaxPer = Val(rsT("IGSTTaxPer"))
                taxperRate = Val(rsT("IGSTTaxPer"))
                Return taxperRate
            Else
                Return 0
            End If
        Catch
            Return 0
        End Try

    End Function

End Class
