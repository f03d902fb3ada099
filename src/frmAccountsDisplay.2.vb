' Builds SQL filter fragments of voucher type IDs, one per voucher category, by reading tblvchtype
' grouped on parentid. InitVchtypes first gives every fragment the same opening text. It then runs
' one query per category through a single sqlControl, appending each returned vchtypeid with a
' comma and closing the list with -1. The resulting strings are form fields shaped to be appended
' after an existing WHERE condition.
Partial Public Class frmAccountsDisplay
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each field ends up as " and vchtypeid in (a,b,...,-1)". For example, if parentid 7 returns
    ''' vchtypeids 12 and 15, TrtypeIDReceipt becomes " and vchtypeid in (12,15,-1)".
    ''' </summary>
    Private Sub InitVchtypes()
        ' Any failure jumps to L0, which shows the error and leaves. Fields not yet reached keep
        ' only the open " and vchtypeid in (" text or a partial list without its closing
        ' parenthesis.
        On Error GoTo L0
        Dim SqlCon As New sqlControl
        ' All twelve fields start from this shared prefix, so each query loop below only has to
        ' append IDs.
        VchtypeIDSales = " and vchtypeid in ("
        VchtypeIDPurchase = VchtypeIDSales
        VchtypeIDSalesReturn = VchtypeIDSales
        VchtypeIDPurchaseReturn = VchtypeIDSales
        VchtypeIDDeliveryNote = VchtypeIDSales
        VchtypeIDReceiptNote = VchtypeIDSales
        VchtypeIDOthers = VchtypeIDSales
        VchtypeIDOpening = VchtypeIDSales
        TrtypeIDJournal = VchtypeIDSales
        TrtypeIDReceipt = VchtypeIDSales
        TrtypeIDPayment = VchtypeIDSales
        VchtypeIDAll = VchtypeIDSales
        ' Closing first resets the connection object before its first Open.
        SqlCon.Close()
        SqlCon.Open("Select vchtypeid from tblvchtype where parentid in (1,2,3,4,5,6,7,8,9,10,12,13,16,17,20,41,44,65,88,41)")
        While Not SqlCon.eof()
            ' Every ID is followed by a comma; the -1 appended after the loop follows the last
            ' comma, so the list stays well formed.
            VchtypeIDAll = VchtypeIDAll & SqlCon("VchtypeID") & ","
            SqlCon.MoveNext()
        End While
        ' Closing with -1 means the list is never empty: with no matching rows the fragment is "
        ' and vchtypeid in (-1)".
        VchtypeIDAll = VchtypeIDAll & "-1)"
        SqlCon.Close()
        SqlCon.Open("Select vchtypeid from tblvchtype where parentid in (7)")
        While Not SqlCon.eof()
            TrtypeIDReceipt = TrtypeIDReceipt & SqlCon("VchtypeID") & ","
            SqlCon.MoveNext()
        End While
        TrtypeIDReceipt = TrtypeIDReceipt & "-1)"
        SqlCon.Close()
        SqlCon.Open("Select vchtypeid from tblvchtype where parentid in (8)")
        While Not SqlCon.eof()
            TrtypeIDPayment = TrtypeIDPayment & SqlCon("VchtypeID") & ","
            SqlCon.MoveNext()
        End While
        TrtypeIDPayment = TrtypeIDPayment & "-1)"
        SqlCon.Close()
        SqlCon.Open("Select vchtypeid from tblvchtype where parentid in (10)")
        While Not SqlCon.eof()
            TrtypeIDJournal = TrtypeIDJournal & SqlCon("VchtypeID") & ","
            SqlCon.MoveNext()
        End While
        TrtypeIDJournal = TrtypeIDJournal & "-1)"
        SqlCon.Close()
        ' Sales combines the children of parents 1 and 44 into one list.
        SqlCon.Open("Select vchtypeid from tblvchtype where parentid in (1,44)")
        While Not SqlCon.eof()
            VchtypeIDSales = VchtypeIDSales & SqlCon("VchtypeID") & ","
            SqlCon.MoveNext()
        End While
        VchtypeIDSales = VchtypeIDSales & "-1)"
        SqlCon.Close()
        SqlCon.Open("Select vchtypeid from tblvchtype where parentid in (2)")
        While Not SqlCon.eof()
            VchtypeIDPurchase = VchtypeIDPurchase & SqlCon("VchtypeID") & ","
            SqlCon.MoveNext()
        End While
        VchtypeIDPurchase = VchtypeIDPurchase & "-1)"
        SqlCon.Close()
        SqlCon.Open("Select vchtypeid from tblvchtype where parentid=3")
        While Not SqlCon.eof()
            VchtypeIDSalesReturn = VchtypeIDSalesReturn & SqlCon("VchtypeID") & ","
            SqlCon.MoveNext()
        End While
        VchtypeIDSalesReturn = VchtypeIDSalesReturn & "-1)"
        SqlCon.Close()
        SqlCon.Open("Select vchtypeid from tblvchtype where parentid=4")
        While Not SqlCon.eof()
            VchtypeIDPurchaseReturn = VchtypeIDPurchaseReturn & SqlCon("VchtypeID") & ","
            SqlCon.MoveNext()
        End While
        VchtypeIDPurchaseReturn = VchtypeIDPurchaseReturn & "-1)"
        SqlCon.Close()
        SqlCon.Open("Select vchtypeid from tblvchtype where parentid=5")
        While Not SqlCon.eof()
            VchtypeIDDeliveryNote = VchtypeIDDeliveryNote & SqlCon("VchtypeID") & ","
            SqlCon.MoveNext()
        End While
        VchtypeIDDeliveryNote = VchtypeIDDeliveryNote & "-1)"
        SqlCon.Close()
        SqlCon.Open("Select vchtypeid from tblvchtype where parentid=6")
        While Not SqlCon.eof()
            VchtypeIDReceiptNote = VchtypeIDReceiptNote & SqlCon("VchtypeID") & ","
            SqlCon.MoveNext()
        End While
        VchtypeIDReceiptNote = VchtypeIDReceiptNote & "-1)"
        SqlCon.Close()
        ' The "Others" fragment gathers the children of parents 16, 17, 20 and 41.
        SqlCon.Open("Select vchtypeid from tblvchtype where parentid in (16,17,20,41)")
        While Not SqlCon.eof()
            VchtypeIDOthers = VchtypeIDOthers & SqlCon("VchtypeID") & ","
            SqlCon.MoveNext()
        End While
        VchtypeIDOthers = VchtypeIDOthers & "-1)"
        SqlCon.Close()
        SqlCon.Open("Select vchtypeid from tblvchtype where parentid in (1005)")
        While Not SqlCon.eof()
            VchtypeIDOpening = VchtypeIDOpening & SqlCon("VchtypeID") & ","
            SqlCon.MoveNext()
        End While
        VchtypeIDOpening = VchtypeIDOpening & "-1)"
        ' Exit Sub keeps normal flow from falling into the error handler.
        Exit Sub
L0:
        MsgBox(Err.Description, MsgBoxStyle.Information)
        Exit Sub
        Resume
    End Sub

End Class
