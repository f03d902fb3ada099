' Rounds amounts in one of several modes and reruns CALCTOTAL when the state code or GST number
' changes. RoundOffAmount scales the fractional part by DecPlc, then picks a rule by mode: plain
' formatting, half rounding, rounding up to a multiple of MinRndLimit, or rounding down to one. It
' returns text, and some branches build that text by joining the integer part and the fraction
' directly. The two event handlers share no state with the rounding code; each hands off to
' CALCTOTAL, one only for user-driven combo changes and one only when the GST box is not empty.
Partial Public Class frmInwardtransaction
    Inherits System.Windows.Forms.Form

    Private Const cStrOfferDetails As Integer = 50

    ''' <summary>
    ''' Mode defaults to 4, which becomes mode 1 with two decimals and a 0.5 limit, and a
    ''' MinRndLimit of 0 also becomes 0.5. Because of On Error Resume Next, a failing step is
    ''' skipped, and if no branch assigns the result the function returns Nothing.
    ''' </summary>
    Public Function RoundOffAmount(ByVal Amount As Double, Optional ByVal NoneNormalUpDown0123 As Integer = 4, Optional ByVal MinRndLimit As Double = 0, Optional ByVal DecPlc As Integer = 2) As String
        'NoneNormalUpDown0123
        '0: Not any below
        '1: Normal (.5 OR .50 till .49 OR .99 leave decimal)
        '2: .5 OR .25 or .75
        '3: .5 & Less than .5 Ignore .5+, .5+ Up, if <5th then leave decimal

        On Error Resume Next

        Dim Rnd_Value As String


        ' DecPlc 2 gives "#0.00" and DecPlc 0 gives "#0".
        Dim StrFormatString As String = "#0" & IIf(DecPlc > 0, ".", "") & Replace(Space(DecPlc), " ", "0")
        '.30 .35, .40  .45, .50, .55    mod .25
        Dim FracRnd As String
        Dim dblOrgVal As Double
        Dim FullPart As String
        Dim dblCurFrc As Double
        Dim CurFrc As Long
        Dim CurAmt As Long
        Dim AdditiveAmount As Integer
        Dim OrgMinRndLimit As Double = MinRndLimit
        If MinRndLimit = 0.0# Then MinRndLimit = 0.5
        If NoneNormalUpDown0123 = 4 Then
            NoneNormalUpDown0123 = 1
            StrFormatString = "#0.00"
            MinRndLimit = "0.50"

        End If
        ' A zero amount returns "0" without formatting.
        If Amount = 0 Then
            RoundOffAmount = 0
            Exit Function
        End If
        ' Rnd_Value holds the fraction scaled to DecPlc digits, so 12.75 with two places gives 75.
        ' Whole amounts return unchanged unless the limit is 5 or more, which lets modes 2 and 3
        ' still snap them to a multiple.
        Rnd_Value = (Val(Amount) - Int(Val(Amount))) * 10 ^ DecPlc
        If MinRndLimit < 5 And Rnd_Value = 0 Then
            RoundOffAmount = Amount
            Exit Function
        End If

        Select Case NoneNormalUpDown0123
            Case 0
                'default
                RoundOffAmount = Format(Amount, StrFormatString)
            Case 1
                'NORMAL
                Rnd_Value = (Val(Amount) - Int(Val(Amount))) * 10 ^ DecPlc
                ' The integer part is read as the text before the decimal point.
                dblCurFrc = Strings.Left(Amount, InStr(1, CStr(Amount), ".") - 1)

                If Rnd_Value = 0 Then
                    RoundOffAmount = Amount
                Else

                    If Not DCSApp.BlnMiddleEastCurrency Then

                        ' Limits below 1 and exactly 1 round up only above half, so 12.75 becomes
                        ' 13.00 and 12.50 becomes 12.00. Limit 2 also rounds exactly half up. Any
                        ' other limit only formats the amount.
                        If MinRndLimit < 1 Then
                            If Rnd_Value > 50 Then CurAmt = 1 Else If Rnd_Value <= 50 Then CurAmt = 0 Else If Rnd_Value = 50 Then CurAmt = 0
                            RoundOffAmount = Format(dblCurFrc + CurAmt, StrFormatString)
                        ElseIf MinRndLimit = 1 Then
                            If Rnd_Value > 50 Then CurAmt = 1 Else If Rnd_Value <= 50 Then CurAmt = 0
                            RoundOffAmount = Format(dblCurFrc + CurAmt, StrFormatString)
                        ElseIf MinRndLimit = 2 Then
                            If Rnd_Value >= 50 Then CurAmt = 1 Else If Rnd_Value < 50 Then CurAmt = 0
                            RoundOffAmount = Format(dblCurFrc + CurAmt, StrFormatString)
                        Else
                            RoundOffAmount = Format(Amount, StrFormatString)
                        End If
                    Else
                        ' Fractions not already on a quarter are snapped: .30 to .45 go to .50,
                        ' below .25 go to .00, above .50 go to .00, and above .75 also add one to
                        ' the integer part. The text is joined directly, so 12.40 gives "12.50"
                        ' and 12.80 gives "13.0".
                        If Rnd_Value Mod 25 > 0 Then
                            CurFrc = Rnd_Value Mod 100
                            CurAmt = Rnd_Value - CurFrc

                            If CurFrc > 25 And CurFrc < 50 Then
                                ''.30 - .45
                                AdditiveAmount = 50
                            ElseIf CurFrc < 25 Then
                                '.05 - .20
                                AdditiveAmount = 0
                            ElseIf CurFrc > 50 Then
                                AdditiveAmount = 0
                            ElseIf CurFrc < 75 Then
                                AdditiveAmount = 75
                            ElseIf CurFrc > 75 Then
                                AdditiveAmount = 0
                            End If
                            RoundOffAmount = Format(0 + AdditiveAmount, "0#")
                            If CurFrc > 75 Then dblCurFrc = dblCurFrc + 1
                            RoundOffAmount = CStr(dblCurFrc) & "." & CStr(CurAmt + CDbl(RoundOffAmount))
                        Else
                            RoundOffAmount = Amount
                        End If

                    End If
                End If
            Case 2
                '==============.5
                ''====samples=====27.25...15
                ''33.50
                Rnd_Value = CInt((Val(Amount) - Int(Val(Amount))) * 10 ^ DecPlc)  'This line will give 75 from 42.75
                ' A tiny fraction is appended to a whole amount so the decimal point search below
                ' finds a point.
                If Rnd_Value = 0 Then Amount = Amount & ".0000000001"
                dblCurFrc = Strings.Left(Amount, InStr(1, CStr(Amount), ".") - 1)
                ' Limits above 1 round up to the next multiple. 27.25 with limit 5 has remainder
                ' 2.25, so it becomes 30.00. 25.40 has remainder 0.40, under 1, so the quotient
                ' 5.08 is raised to 6 and also gives 30.00.
                If MinRndLimit > 1 Then
                    FracRnd = Format(Amount / MinRndLimit, StrFormatString)
                    dblOrgVal = IIf(Format((Amount - (Int(FracRnd) * MinRndLimit)), StrFormatString) >= 1, 1, 0)
                    If dblOrgVal Then
                        RoundOffAmount = Format(Amount + (MinRndLimit - (Amount - (Int(FracRnd) * MinRndLimit))), StrFormatString)
                    Else
                        If InStr(1, FracRnd, ".", CompareMethod.Text) > 0 Then
                            RoundOffAmount = Format(MinRndLimit * (Int(FracRnd) + IIf(FracRnd - Int(FracRnd) > 0, 1, 0)), StrFormatString)
                        Else
                            RoundOffAmount = Format(dblCurFrc, StrFormatString)
                        End If
                    End If
                Else

                    ' Limits of 1 or less add the limit or twice it to the integer part, so with
                    ' 0.5, 12.30 becomes 12.50 and 12.70 becomes 13.00.
                    FracRnd = Format(Amount / MinRndLimit, StrFormatString)
                    dblOrgVal = "0." & Mid(Val(FracRnd), InStr(Val(FracRnd), ".") + 1, Len(FracRnd) - InStr(Val(FracRnd), "."))
                    If InStr(1, FracRnd, ".", CompareMethod.Text) > 0 Then RoundOffAmount = Format(dblCurFrc + IIf(("0." & Rnd_Value) < MinRndLimit, MinRndLimit, MinRndLimit * 2), StrFormatString)
                End If
            Case 3
                ''Rnd_Value = Amount - Int(Amount)
                Rnd_Value = CInt((Val(Amount) - Int(Val(Amount))) * 10 ^ DecPlc)
                ' The same tiny fraction as in mode 2 is added here and removed again once the
                ' integer part has been read.
                If Rnd_Value = 0 Then Amount = Amount & ".0000000001"
                dblCurFrc = Strings.Left(Amount, InStr(1, CStr(Amount), ".") - 1)
                If Rnd_Value = 0 Then Amount = Amount - 0.0000000001
                ' Limits above 1 round down to a multiple: 27.25 with limit 5 drops the 2.25
                ' remainder and gives 25.00.
                If MinRndLimit > 1 Then
                    FullPart = Format(Amount / MinRndLimit, IIf(Rnd_Value = 0, "00.00", StrFormatString))
                    dblOrgVal = IIf(Format((Amount - (Int(FullPart) * MinRndLimit)), StrFormatString) >= 1, 1, 0)
                    If dblOrgVal Then
                        RoundOffAmount = Format(Math.Round(Amount - (Amount Mod MinRndLimit)), StrFormatString)
                    Else
                        If InStr(1, FullPart, ".", CompareMethod.Text) > 0 Then
                            'Modified On 18MAY2011, now 30 is considered and round off value
                            RoundOffAmount = Format(MinRndLimit * (Int(FullPart) + IIf(FullPart - Int(FullPart) > 0, 0, 1)), StrFormatString)

                        Else
                            RoundOffAmount = Format(dblCurFrc, StrFormatString)
                        End If
                    End If

                    ' An amount already on a multiple returns its integer part.
                    If Format(Amount - (Int(FullPart) * MinRndLimit), StrFormatString) = 0 Then RoundOffAmount = Format(dblCurFrc, StrFormatString)
                Else
                    ' With limit 0.5, 12.30 drops to 12.00 and 12.70 drops to 12.50.
                    FullPart = Format(Amount / MinRndLimit, StrFormatString)
                    dblOrgVal = "0." & Mid(Val(FullPart), InStr(Val(FullPart), ".") + 1, Len(FullPart) - InStr(Val(FullPart), "."))
                    If InStr(1, FullPart, ".", CompareMethod.Text) > 0 Then RoundOffAmount = Format(dblCurFrc - IIf(Val("0." & Rnd_Value) <= MinRndLimit, 0, -1 * MinRndLimit), StrFormatString)
                End If
            ' Mode 4 is turned into mode 1 at the start, so this branch is not reached.
            Case 4
        End Select

    End Function

    Private Sub cmbStateCode_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbStateCode.SelectedIndexChanged
        On Error Resume Next
        ' Recalculates only when the user changed the combo, so index changes made in code while
        ' the combo lacks focus do not call CALCTOTAL.
        If Me.ActiveControl.Name <> cmbStateCode.Name Then Exit Sub
        CALCTOTAL()
    End Sub

    Private Sub txtGSTNo_LostFocus(sender As Object, e As EventArgs) Handles txtGSTNo.LostFocus
        Try
            ' An empty GST number skips recalculation. Any error from CALCTOTAL is shown in a
            ' message box instead of being raised.
            If txtGSTNo.Text = "" Then
            Else
                CALCTOTAL()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
    End Sub

End Class
