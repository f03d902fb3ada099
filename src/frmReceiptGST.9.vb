' Part of the receipt form: a rounding routine, plus handlers that rerun CALCTOTAL and a helper
' that hides panels. RoundOffAmount takes an amount, a mode from 0 to 3, a rounding limit and a
' number of decimals, and returns the rounded amount as formatted text. Changing the state code
' combo, or leaving a filled GST number box, recomputes the totals through CALCTOTAL, which is
' defined elsewhere in the class.
Partial Public Class frmReceiptGST
    Inherits System.Windows.Forms.Form

#Region "Functions & Subs"
#Region "Round Of THREE 0 - Normal Rounding, 1 - Round off to Nearest Decimal Limit, 2 - Round Down, 3 - Round up first."
    ''' <summary>
    ''' With no mode given, the default of 4 is turned into mode 1 with two decimals and a limit of
    ''' 0.5. Mode 1 looks only at the fractional digits, so 12.75 gives "13.00" and 12.50 gives
    ''' "12.00".
    ''' </summary>
    Public Function RoundOffAmount(ByVal Amount As Double, Optional ByVal NoneNormalUpDown0123 As Integer = 4, Optional ByVal MinRndLimit As Double = 0, Optional ByVal DecPlc As Integer = 2) As String
        ' Any runtime error in a step is skipped, and the function returns whatever value was
        ' assigned last.
        On Error Resume Next
        Dim Flg25 As Long, Flg75 As Long, FlgAA As Long
        Dim FlgMid As Integer, FlgX1 As Double
        Dim FmtStr As String, FlgX As String
        Dim FlgX0 As Double
        Dim TMPAMT As Double = MinRndLimit

        If MinRndLimit = 0 Then MinRndLimit = 0.5

        ' The pattern has DecPlc zeros after the point, so 2 gives "#0.00" and 0 gives "#0" with
        ' no point.
        FmtStr = "#0" & IIf(DecPlc > 0, ".", "") & Replace(Space(DecPlc), " ", "0")

        ' Only the pattern and the limit are reset here. DecPlc still scales FlgX below.
        If NoneNormalUpDown0123 = 4 Then NoneNormalUpDown0123 = 1 : FmtStr = "#0.00" : MinRndLimit = "0.50"

        If Amount = 0 Then
            RoundOffAmount = 0 : Exit Function
        End If

        ' Scales the fractional part to whole units of the last decimal, so 12.5 with DecPlc 2
        ' gives 50.
        FlgX = (Val(Amount) - Int(Val(Amount))) * (10 ^ DecPlc)
        ' Whole amounts are returned unchanged when the limit is below 5, so 12 gives "12".
        If MinRndLimit < 5 And FlgX = 0 Then
            RoundOffAmount = Amount
            Exit Function
        End If

        Select Case NoneNormalUpDown0123

            Case 0 'Normal Rounding
                RoundOffAmount = Format(Amount, FmtStr)

            Case 1 'Round Off To Nearest Decimal Limit
                FlgX = (Val(Amount) - Int(Val(Amount))) * (10 ^ DecPlc)
                ' Keeps the integer part, taken as the text before the decimal point: 12.5 gives
                ' 12.
                FlgX0 = Strings.Left(Amount, InStr(1, CStr(Amount), ".") - 1)
                If FlgX = 0 Then RoundOffAmount = Amount : Exit Function

                If Not DCSApp.BlnMiddleEastCurrency Then

                    ' The fraction is compared with 50 whatever DecPlc is. Below limit 2, a
                    ' fraction of exactly 50 rounds down.
                    If MinRndLimit < 1 Then
                        If FlgX > 50 Then 'MODI REPLACED BY 50
                            FlgAA = 1
                        ElseIf FlgX <= 50 Then
                            FlgAA = 0
                        ElseIf FlgX = 50 Then 'MODI REPLACED BY 50
                            FlgAA = 0
                        End If
                        RoundOffAmount = Format(FlgX0 + FlgAA, FmtStr)

                    ElseIf MinRndLimit = 1 Then
                        If FlgX > 50 Then 'MODI REPLACED BY 50
                            FlgAA = 1
                        ElseIf FlgX <= 50 Then
                            FlgAA = 0
                        End If
                        RoundOffAmount = Format(FlgX0 + FlgAA, FmtStr)

                    ElseIf MinRndLimit = 2 Then
                        ' With a limit of 2, a fraction of 50 rounds up, so 12.50 gives "13.00".
                        If FlgX >= 50 Then 'MODI REPLACED BY 50
                            FlgAA = 1
                        ElseIf FlgX < 50 Then
                            FlgAA = 0
                        End If
                        RoundOffAmount = Format(FlgX0 + FlgAA, FmtStr)
                    Else
                        RoundOffAmount = Format(Amount, FmtStr)
                    End If
                Else
                    ' Fractions are moved to quarter steps. With DecPlc 3, 12.130 gives FlgX 130,
                    ' Flg25 30 and Flg75 100. 30 falls between 25 and 50, so FlgMid is 50, and 100
                    ' + "50" adds as numbers to give "12.150".
                    If FlgX Mod 25 > 0 Then

                        Flg25 = FlgX Mod 100
                        Flg75 = FlgX - Flg25

                        If Flg25 > 25 And Flg25 < 50 Then 'MODI REPLACED BY 50
                            FlgMid = 50 'MODI REPLACED BY 50
                        ElseIf Flg25 < 25 Then
                            FlgMid = 0
                        ElseIf Flg25 > 50 Then
                            FlgMid = 0
                        ElseIf Flg25 < 75 Then
                            FlgMid = 75
                        ElseIf Flg25 > 75 Then

                            FlgMid = 0
                        End If

                        RoundOffAmount = Format(0.0 + FlgMid, "0#")

                        ' A remainder above 75 carries a whole hundred into Flg75.
                        If Flg25 > 75 Then Flg75 = Flg75 + 100
                        RoundOffAmount = FlgX0 & "." & (Flg75 + RoundOffAmount)
                    Else
                        ' Fractions already on a multiple of 25 are left as they are.
                        RoundOffAmount = Amount
                    End If
                End If

            Case 2 'Down
                FlgX = CInt((Val(Amount) - Int(Val(Amount))) * (10 ^ DecPlc))

                ' Whole amounts get a tiny fraction so that a decimal point exists for the split
                ' on the next line.
                If FlgX = 0 Then Amount = Amount & ".0000000001"
                FlgX0 = Strings.Left(Amount, InStr(1, CStr(Amount), ".") - 1)
                'Check Decimal Places

                Dim TDV As String
                ' Example: 47.3 with limit 5 gives TDV "9.46" and a remainder of 2.30. Since that
                ' is at least 1, the limit minus the remainder is added, giving "50.00".
                If MinRndLimit > 1 Then
                    TDV = Format(Amount / MinRndLimit, FmtStr)
                    FlgX1 = IIf(Format(Amount - (Int(TDV) * MinRndLimit), FmtStr) >= 1, 1, 0)

                    If FlgX1 <> 0 Then
                        RoundOffAmount = Format(Amount + (MinRndLimit - (Amount - (Int(TDV) * MinRndLimit))), FmtStr)
                    Else
                        ' A remainder below 1 goes up to the next multiple: 45.5 with limit 5
                        ' gives "50.00". A pattern without decimals yields no point, so the
                        ' integer part is used.
                        If InStr(1, TDV, ".", CompareMethod.Text) > 0 Then
                            RoundOffAmount = Format((MinRndLimit * (Int(TDV) + IIf((TDV - Int(TDV)) > 0, 1, 0))), FmtStr)
                        Else
                            RoundOffAmount = Format(FlgX0, FmtStr)
                        End If
                    End If ' FlgX1 <> 0 Then

                Else ' MinRndLimit <= 1
                    TDV = Format(Amount / MinRndLimit, FmtStr)
                    FlgX1 = "0." & Mid(Val(TDV), InStr(Val(TDV), ".") + 1, Len(TDV) - InStr(Val(TDV), "."))
                    If InStr(1, TDV, ".", CompareMethod.Text) > 0 Then
                        ' Example with limit 0.5: 12.3 has "0.30" below the limit, so it gives
                        ' "12.50". 12.7 adds twice the limit and gives "13.00".
                        RoundOffAmount = Format(FlgX0 + IIf(("0." & FlgX) < MinRndLimit, MinRndLimit, MinRndLimit * 2), FmtStr)
                    End If

                End If 'MinRndLimit > 1

            Case 3 'Up
                FlgX = CInt((Val(Amount) - Int(Val(Amount))) * (10 ^ DecPlc))

                If FlgX = 0 Then Amount = Amount & ".0000000001"
                ' The tiny fraction exists only for this split. It is taken off again right after.
                FlgX0 = Strings.Left(Amount, InStr(1, CStr(Amount), ".") - 1)

                'Check Decimal Places
                If FlgX = 0 Then Amount = Amount - 0.0000000001

                Dim TDV As String
                If MinRndLimit > 1 Then
                    TDV = Format(Amount / MinRndLimit, IIf(FlgX = 0, "00.00", FmtStr))
                    FlgX1 = IIf(Format(Amount - (Int(TDV) * MinRndLimit), FmtStr) >= 1, 1, 0)

                    If FlgX1 <> 0 Then
                        ' Drops the amount to the lower multiple of the limit: 47.3 Mod 5 is 2.3,
                        ' so the result is "45.00".
                        RoundOffAmount = Format(Math.Round((Amount - (Amount Mod MinRndLimit)), 0), FmtStr)
                    Else
                        If InStr(1, TDV, ".", CompareMethod.Text) > 0 Then
                            ' Example: 45.5 with limit 5 has TDV "9.10", and since the fraction is
                            ' above zero the result is 5 × 9, "45.00".
                            RoundOffAmount = Format(MinRndLimit * (Int(TDV) + IIf((TDV - Int(TDV)) > 0, 0, 1)), FmtStr)
                        Else
                            RoundOffAmount = Format(FlgX0, FmtStr)
                        End If
                    End If ' FlgX1 <> 0 Then

                    ' An amount already on a multiple of the limit keeps only its integer part, so
                    ' 45 gives "45.00".
                    If Format(Amount - (Int(TDV) * MinRndLimit), FmtStr) = 0 Then
                        RoundOffAmount = Format(FlgX0, FmtStr)
                    End If

                Else ' MinRndLimit <= 1
                    TDV = Format(Amount / MinRndLimit, FmtStr)
                    FlgX1 = "0." & Mid(Val(TDV), InStr(Val(TDV), ".") + 1, Len(TDV) - InStr(Val(TDV), "."))
                    If InStr(1, TDV, ".", CompareMethod.Text) > 0 Then
                        ' A fraction at or below the limit gives the integer part; above it, the
                        ' limit is added. With limit 0.5, 12.3 gives "12.00" and 12.7 gives
                        ' "12.50".
                        RoundOffAmount = Format(FlgX0 - IIf((Val("0." & FlgX) <= MinRndLimit), 0, -MinRndLimit), FmtStr)
                    End If

                End If 'MinRndLimit > 1

            Case 4

        End Select

    End Function
#End Region

#Region "GST created on 19-April-2017"

#Region "State code"
    Private Sub cmbStateCode_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbStateCode.SelectedIndexChanged
        On Error Resume Next
        ' Totals are recalculated only when the combo itself has focus, so changes made from code
        ' do not trigger CALCTOTAL.
        If Me.ActiveControl.Name <> cmbStateCode.Name Then Exit Sub
        CALCTOTAL()
    End Sub
#End Region

#Region "GST No"
    ''' <summary>
    ''' An empty GST number leaves the totals as they are.
    ''' </summary>
    Private Sub txtGSTNo_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtGSTNo.LostFocus
        If txtGSTNo.Text <> "" Then
            CALCTOTAL()
        End If
    End Sub

#End Region

#End Region

    Private Sub txtSearchVchNo_TextChanged(sender As Object, e As EventArgs)

    End Sub

    Private Sub hideallpanels()
        panelsearch.Visible = False : panelPrintSettings.Visible = False
    End Sub

    Private Sub DGVBillSearch_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs)

    End Sub

    Private Sub DGVBillSearch_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs)

    End Sub


#End Region

#Region "Added hold functionality to receipt"

    Private Sub btnOKHold_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub BtnAllShow_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub btnCancelledShow_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub BtnHoldShow_Click(sender As Object, e As EventArgs)

    End Sub

#End Region

End Class
