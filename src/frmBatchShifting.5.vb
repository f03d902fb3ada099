' Rounds amounts into formatted strings under four modes, and handles events for the batch entry
' controls. These cover batch code keys and validation, item lookup, subwindow refresh, grid and
' panel visibility, and barcode printing for the selected stock row. The handlers work only
' through the form's controls and the barcode form. Batch code validation depends on
' CheckBatchDuplicate. It rolls back to txtOldBarcode's text before cancelling the focus change.
Imports System.ComponentModel
Partial Public Class frmBatchShifting
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns a string, or Nothing for a mode outside 0 to 3. On Error Resume Next skips any
    ''' failing statement, so a bad conversion leaves the result as set so far instead of throwing.
    ''' </summary>
    Function RoundOffAmount(ByVal Amount As Double, Optional ByVal NoneNormalUpDown0123 As Integer = 4, Optional ByVal MinRndLimit As Double = 0, Optional ByVal DecPlc As Integer = 2) As String
        On Error Resume Next
        Dim FmtRe As String
        Dim rem2 As String
        Dim aqty As Double
        Dim aRem As Double
        Dim aRemInt As Long
        Dim Rx As Integer
        Dim aRemAct As Long
        Dim MinRndLimitOld As Double = MinRndLimit
        If MinRndLimit = 0 Then MinRndLimit = 0.5
        ' DecPlc 2 gives "#0.00" and DecPlc 0 gives "#0".
        FmtRe = "#0" & IIf(DecPlc > 0, ".", "") & Replace(Space(DecPlc), " ", "0")
        ' The default mode 4 becomes mode 1 (Up) with a 0.50 limit and a fixed two-decimal format,
        ' whatever DecPlc was passed.
        If NoneNormalUpDown0123 = 4 Then
            NoneNormalUpDown0123 = 1
            FmtRe = "#0.00"
            MinRndLimit = "0.50"
        End If
        If Amount = 0 Then Return 0
        ' rem2 is the fractional part scaled to DecPlc digits, for example 12.75 with DecPlc 2
        ' gives 75. A zero here means a whole number, which returns unchanged when the limit is
        ' below 5.
        rem2 = (Val(Amount) - Int(Val(Amount))) * 10 ^ DecPlc
        If MinRndLimit < 5 And (rem2) = 0 Then Return Amount
        'NoneNormalUpDown0123=0`None 1`Up 2`Normal 3`Down
        Select Case NoneNormalUpDown0123
            Case 0
                RoundOffAmount = Format(Amount, FmtRe)
            Case 1
                rem2 = (Val(Amount) - Int(Val(Amount))) * 10 ^ DecPlc
                ' Takes the integer part as the text before the decimal point. This works because
                ' rem2 is nonzero, so the number's text contains a point.
                aqty = Strings.Left(Amount, InStr(1, CStr(Amount), ".") - 1)
                If rem2 = 0 Then Return Amount
                If Not mdlMain.DCSApp.BlnMiddleEastCurrency Then
                    If MinRndLimit < 1 Then
                        ' A fraction above 50 goes to the next whole number and anything else
                        ' drops it: 12.75 gives "13.00" and 12.50 gives "12.00".
                        If rem2 > 50 Then aRemInt = 1 Else If rem2 <= 50 Then aRemInt = 0 Else If rem2 = 50 Then aRemInt = 0 'Round UP
                        RoundOffAmount = Format(aqty + aRemInt, FmtRe)
                    ElseIf MinRndLimit = 1 Then
                        If rem2 > 50 Then aRemInt = 1 Else If rem2 <= 50 Then aRemInt = 0
                        RoundOffAmount = Format(aqty + aRemInt, FmtRe)
                    ElseIf MinRndLimit = 2 Then
                        ' With limit 2, exactly 50 also rounds up, so 12.50 gives "13.00".
                        If rem2 >= 50 Then aRemInt = 1 Else If rem2 < 50 Then aRemInt = 0
                        RoundOffAmount = Format(aqty + aRemInt, FmtRe)
                    Else
                        RoundOffAmount = Format(Amount, FmtRe)
                    End If
                Else
                    ' Fractions that are a multiple of 25 hundredths return unchanged. Other
                    ' fractions are rebuilt as text from the integer part, aRemAct and a two-digit
                    ' Rx.
                    If (rem2 Mod 25) > 0 Then
                        aRem = rem2 Mod 100 : aRemAct = rem2 - aRem : Rx = 0
                        If aRem > 25 And aRem < 50 Then Rx = 50
                        If aRem < 25 Then Rx = 0
                        If aRem > 50 Then Rx = 0
                        If aRem < 75 Then Rx = 75
                        If aRem > 75 Then Rx = 0
                        RoundOffAmount = Format(0 + Rx, "0#")
                        If aRem > 75 Then aRemAct = aRemAct + 100
                        RoundOffAmount = aqty & "." & aRemAct + RoundOffAmount
                    Else
                        RoundOffAmount = Amount
                    End If
                End If
            Case 2
                rem2 = ((Val(Amount) - Int(Val(Amount))) * 10 ^ DecPlc)
                ' Appending a tiny fraction makes sure a decimal point exists for the integer-part
                ' extraction on the next line.
                If rem2 = 0 Then Amount = Amount & ".0000000001"
                aqty = Strings.Left(Amount, InStr(1, CStr(Amount), ".") - 1)
                Dim aqtydivR As String
                ' Limits above 1 round up to the next multiple of the limit. For 23.4 with limit
                ' 5, the remainder is 23.4 - 20 = 3.4, which is at least 1, so the result is 23.4
                ' + (5 - 3.4) = "25.00".
                If MinRndLimit > 1 Then
                    aqtydivR = Format((Amount / MinRndLimit), FmtRe)
                    aRemInt = IIf(Val(Format((Amount - (Int(aqtydivR) * MinRndLimit)), FmtRe)) >= 1, 1, 0) 'Ther should no round off
                    If aRemInt Then 'For NotNormal Rom off'
                        RoundOffAmount = Format(Amount + (MinRndLimit - (Amount - (Int(aqtydivR) * MinRndLimit))), FmtRe)
                    Else 'For No Decimeal points
                        ' When the remainder is below 1, a quotient with a fractional part is
                        ' pushed to the next whole multiple. An exact multiple keeps the integer
                        ' part.
                        If InStr(1, aqtydivR, ".") > 0 Then
                            RoundOffAmount = Format((MinRndLimit * (Int(aqtydivR) + (IIf((aqtydivR - Int(aqtydivR)) > 0, 1, 0)))), FmtRe)
                        Else
                            RoundOffAmount = Format(aqty, FmtRe)
                        End If
                    End If
                Else
                    aqtydivR = Format((Amount / MinRndLimit), FmtRe)
                    aRemInt = "0." & Mid(Val(aqtydivR), InStr(Val(aqtydivR), ".") + 1, Len(aqtydivR) - InStr(Val(aqtydivR), "."))
                    ' Limits of 1 or less add one or two limit steps to the integer part. For
                    ' 12.25 with limit 0.5, 0.25 < 0.5 gives 12 + 0.5 = "12.50".
                    If InStr(1, aqtydivR, ".") > 0 Then RoundOffAmount = Format(aqty + IIf(Val("0." & rem2) < MinRndLimit, MinRndLimit, (MinRndLimit * 2)), FmtRe)
                End If
            Case 3
                rem2 = (Val(Amount) - Int(Val(Amount))) * 10 ^ DecPlc
                If rem2 = 0 Then Amount = Amount & ".0000000001"
                aqty = Strings.Left(Amount, InStr(1, CStr(Amount), ".") - 1)
                ' Takes back the tiny fraction added above, so the arithmetic below works on the
                ' original whole amount.
                If rem2 = 0 Then Amount = Amount - (1 / 10 ^ 10)
                Dim aqtydiv As String
                If MinRndLimit > 1 Then
                    aqtydiv = Format(Amount / MinRndLimit, IIf(rem2 = 0, "00.00", FmtRe))
                    aRemInt = IIf(Val(Format((Amount - (Int(aqtydiv) * MinRndLimit)), FmtRe)) >= 1, 1, 0)  'Ther should no round off
                    If aRemInt Then
                        ' Rounds down to a multiple of the limit: 23.4 with limit 5 gives 23.4 -
                        ' 3.4 = "20.00".
                        RoundOffAmount = Format(System.Math.Round(Amount - (Amount Mod MinRndLimit), 0), FmtRe)
                    Else 'For No Decimeal points
                        If InStr(1, aqtydiv, ".") > 0 Then
                            RoundOffAmount = Format((MinRndLimit * (Int(aqtydiv) + (IIf((aqtydiv - Int(aqtydiv)) > 0, 0, 1)))), FmtRe)
                        Else
                            RoundOffAmount = Format(aqty, FmtRe)
                        End If
                    End If
                    ' A remainder that formats to zero means the amount already sits on a
                    ' multiple, so the integer part is returned instead.
                    If Format(Amount - (Int(aqtydiv) * MinRndLimit), FmtRe) = 0 Then
                        RoundOffAmount = Format(aqty, FmtRe)
                    End If
                Else
                    aqtydiv = Format(Amount / MinRndLimit, FmtRe)
                    aRemInt = "0." & Mid(Val(aqtydiv), InStr(Val(aqtydiv), ".") + 1, Len(aqtydiv) - InStr(Val(aqtydiv), "."))
                    ' The integer part is kept when the fraction is at or below the limit, and one
                    ' limit step is added otherwise. With limit 0.5, 12.75 gives "12.50" and 12.25
                    ' gives "12.00".
                    If InStr(1, aqtydiv, ".") > 0 Then RoundOffAmount = Format(aqty - (IIf(Val("0." & rem2) <= MinRndLimit, 0, -MinRndLimit)), FmtRe)
                End If
            Case Else

        End Select
    End Function
    Private Sub hideallpanels()
        panelsearch.Visible = False
    End Sub

    Private Sub DGVBillSearch_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs)

    End Sub
    ''' <summary>
    ''' The first carriage-return segment goes to address1 and the second goes to address2 with line
    ''' feeds removed. All later segments are joined into address3, each followed by a space.
    ''' </summary>
    Private Sub splitStrToThree(ByVal StringVal As String, ByVal address1 As String, ByVal address2 As String, ByVal address3 As String)
        Dim i As Long
        Dim astring() As String
        astring = Split(StringVal, vbCr)
        For i = 0 To UBound(astring)
            If i = 0 Then address1 = astring(i) : GoTo Nexti
            If i = 1 Then address2 = Replace(astring(i), vbLf, "") : GoTo Nexti
            If i >= 2 Then address3 = address3 & Replace(astring(i), vbLf, "") & " "
Nexti:
        Next i
    End Sub

    Private Sub btnNotesProcessing_CheckedChanged(sender As Object, e As EventArgs)
        ' Processing cannot go on until note voucher types are set up in the voucher type
        ' settings.
        If mytrans.strNoteVchTypeIDS = "" Then MsgBox("Please goto vchtype Settings and select concerned delivery note/receipt Note Voucher types ro proceed") : Exit Sub

    End Sub

    Private Sub txtItemName_Click(sender As Object, e As EventArgs) Handles txtItemName.Click
        LoadForm("ITEMMASTER", True, Val(txtItemName.Tag))
    End Sub

    Private Sub BTNrEFRESHsUBWINDOW_Click(sender As Object, e As EventArgs) Handles BTNrEFRESHsUBWINDOW.Click
        BindSubwindow()
        Dim alerts As New notifier
        alerts.shownotification("ItemSubwindow", "Please enter username. Admin is default user name admin is default password")

    End Sub

    Private Sub btnPrintbarCode_Click(sender As Object, e As EventArgs) Handles btnPrintbarCode.Click
        If dgvSubMenu.CurrentCell Is Nothing Then Exit Sub
        ' The barcode form is shown before the lookup, so it stays open even if a step inside the
        ' Try fails. Those failures are swallowed silently.
        My.Forms.frmBarCode.Show()
        Try
            ' The stock row id comes from the first cell of the first selected row. It is used to
            ' read that row's BatchCode from tblItemStock.
            Dim ItemStockID As Integer = Val(dgvSubMenu.SelectedRows(0).Cells.Item(0).Value.ToString)
            My.Forms.frmBarCode.loadwindow(2, 0, 0, "")
            Dim sbatchcode As String = GetTableValue("tblItemStock", "BatchCode", "where ItemStockID=" & ItemStockID)
            Dim rowindex As Integer = dgvSubMenu.CurrentCell.RowIndex
            ' The last grid row is skipped. For any other row, the batch code is put into the
            ' barcode search and the search is run.
            If rowindex < dgvSubMenu.Rows.Count - 1 Then
                My.Forms.frmBarCode.rdbSearchBarcode.Checked = True
                My.Forms.frmBarCode.txtSearchBarcode.Text = sbatchcode
                My.Forms.frmBarCode.Focus()
                My.Forms.frmBarCode.txtSearchBarcode_TButtonClick(sender, e)
            End If
        Catch ex As Exception

        End Try

    End Sub

    Private Sub DGVBatch_MouseDown(sender As Object, e As MouseEventArgs) Handles DGVBatch.MouseDown
        ' Only a left click hides the batch display. Other buttons leave it open.
        If e.Button = MouseButtons.Left Then batchDisplay.Visible = False
    End Sub

    Private Sub txtBatchCode_KeyDown(sender As Object, e As KeyEventArgs) Handles txtBatchCode.KeyDown
        Try

            If e.KeyCode = Keys.Enter Then

                ' Enter moves focus to txtPrate only when that box can take focus.
                If txtPrate.Enabled And txtPrate.Visible Then txtPrate.Focus()

            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub tlpmaintable_Paint(sender As Object, e As PaintEventArgs) Handles tlpmaintable.Paint

    End Sub

    Private Sub txtBatchCode_TextChanged(sender As Object, e As EventArgs) Handles txtBatchCode.TextChanged


    End Sub

    Private Sub txtBatchCode_Validating(sender As Object, e As CancelEventArgs) Handles txtBatchCode.Validating
        ' A duplicate code is replaced by the earlier value from txtOldBarcode and a balloon shows
        ' the help text. The focus change is cancelled so the user stays in the box.
        If CheckBatchDuplicate() Then
            Me.txtBatchCode.Text = Me.txtOldBarcode.Text

            NotifyasBaloon("Batch Duplicated", lblNewBatchHelp.Text)
            e.Cancel = True
        End If
    End Sub
End Class
