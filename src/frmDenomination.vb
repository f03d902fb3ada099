''' <summary>
''' A cash-counting dialog that shows up to ten rows, each with a face-value label, a count box and
''' minus and plus buttons. LoadDenomimation hides and clears every row first. It then either fills
''' the face values from the comma-separated DCSApp.Denomination list or restores faces and counts
''' from a saved "faceXcount+faceXcount" string. Any change to a count, whether typed or made by a
''' button, runs fnCalcDenomination. That method recomputes lblTotal as the sum of face times count
''' and writes the total and a rebuilt faceXcount string to Denomination. Accept copies the
''' formatted total into the caller's ctlpassed box, and Close leaves that box untouched.
''' </summary>
Public Class frmDenomination
    ''' <summary>
    ''' The caller sets this to the text box that should receive the total; if it stays Nothing,
    ''' Accept only closes the form.
    ''' </summary>
    Public ctlpassed As TextBox
    ''' <summary>
    ''' Closes without writing to ctlpassed, but Denomination.DenominationString and TotalAmount
    ''' already hold whatever fnCalcDenomination last wrote while counts were edited, so closing
    ''' does not undo them.
    ''' </summary>
    Private Sub Button19_Click(sender As System.Object, e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub


    Private Sub btnAccept_Click(sender As Object, e As EventArgs) Handles BtnAccept.Click

        If ctlpassed IsNot Nothing Then
            ' Val reads the numeric part of the label text, and Format applies the DCSApp.GBizAmt
            ' format string, so a total of 1700 is written as Format(1700, GBizAmt).
            ctlpassed.Text = Format(Val(lblTotal.Text), DCSApp.GBizAmt)
        End If

        Me.Close()

    End Sub
    Private Sub frmDenomination_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The Try block is empty, so loading the form changes nothing; rows only appear after
        ' LoadDenomimation is called.
        Try

        Catch ex As Exception
            Me.Cursor = Cursors.Default
            MessageBox.Show(ex.Message)
        End Try
    End Sub
#Region "Calculate Denomination"
    ''' <summary>
    ''' Public entry point that sets up the rows. An empty argument means "start fresh from the
    ''' configured face values", and anything else is read as a saved faceXcount string. It has no
    ''' declared return type and returns nothing useful.
    ''' </summary>
    Public Function LoadDenomimation(ByVal strDenomination As String)
        Try
            ' Resetting first hides rows left over from an earlier load. Clearing the count boxes
            ' fires TextChanged, so lblTotal falls back to 0 before any row is filled.
            FnDisableControls()
            Dim denominationsplit() As String

            If strDenomination = "" Then
                FnDisableControls()
                If DCSApp.Denomination <> "" Then
                    ' The configured list is used only when it contains a comma, so a single value
                    ' with no comma leaves every row hidden.
                    If InStr(1, DCSApp.Denomination, ",") > 0 Then
                        denominationsplit = Split(DCSApp.Denomination, ",")
                        ' UBound is the index of the last piece, not the count of pieces, so
                        ' "10,20,30" gives UBound 2 and fills only rows 1 and 2 with 10 and 20.
                        FnFilllblDenomination(UBound(denominationsplit), denominationsplit)
                    End If
                End If
            Else
                ' Each "+"-separated piece is expected to look like "500X3", which means face
                ' value 500 and count 3, the layout fnCalcDenomination writes.
                denominationsplit = Split(strDenomination, "+")
                Try

                    ' The loop runs from 1 to UBound and reads piece i-1. With the ten-piece
                    ' string fnCalcDenomination builds, UBound is 9, so rows 1 to 9 are restored.
                    For i = 1 To UBound(denominationsplit)
                        Select Case i
                            Case 1
                                lblDenomination1.Visible = True
                                btnMinus1.Visible = True
                                btnPlus1.Visible = True
                                txtDenomination1.Visible = True
                                ' The text before "X" becomes the face label and the text after it
                                ' becomes the count. Setting the count fires TextChanged, so the
                                ' total is refreshed row by row. A piece without "X" makes index
                                ' (1) throw, and the rows after it stay hidden.
                                lblDenomination1.Text = denominationsplit(0).Split("X"c)(0)
                                txtDenomination1.Text = denominationsplit(0).Split("X"c)(1)
                            Case 2
                                lblDenomination2.Visible = True
                                btnMinus2.Visible = True
                                btnPlus2.Visible = True
                                txtDenomination2.Visible = True
                                lblDenomination2.Text = denominationsplit(1).Split("X"c)(0)
                                txtDenomination2.Text = denominationsplit(1).Split("X"c)(1)
                            Case 3
                                lblDenomination3.Visible = True
                                btnMinus3.Visible = True
                                btnPlus3.Visible = True
                                txtDenomination3.Visible = True
                                lblDenomination3.Text = denominationsplit(2).Split("X"c)(0)
                                txtDenomination3.Text = denominationsplit(2).Split("X"c)(1)
                            Case 4
                                lblDenomination4.Visible = True
                                btnMinus4.Visible = True
                                btnPlus4.Visible = True
                                txtDenomination4.Visible = True
                                lblDenomination4.Text = denominationsplit(3).Split("X"c)(0)
                                txtDenomination4.Text = denominationsplit(3).Split("X"c)(1)
                            Case 5
                                lblDenomination5.Visible = True
                                btnMinus5.Visible = True
                                btnPlus5.Visible = True
                                txtDenomination5.Visible = True
                                lblDenomination5.Text = denominationsplit(4).Split("X"c)(0)
                                txtDenomination5.Text = denominationsplit(4).Split("X"c)(1)
                            Case 6
                                lblDenomination6.Visible = True
                                btnMinus6.Visible = True
                                btnPlus6.Visible = True
                                txtDenomination6.Visible = True
                                lblDenomination6.Text = denominationsplit(5).Split("X"c)(0)
                                txtDenomination6.Text = denominationsplit(5).Split("X"c)(1)
                            Case 7
                                lblDenomination7.Visible = True
                                btnMinus7.Visible = True
                                btnPlus7.Visible = True
                                txtDenomination7.Visible = True
                                lblDenomination7.Text = denominationsplit(6).Split("X"c)(0)
                                txtDenomination7.Text = denominationsplit(6).Split("X"c)(1)
                            Case 8
                                lblDenomination8.Visible = True
                                btnMinus8.Visible = True
                                btnPlus8.Visible = True
                                txtDenomination8.Visible = True
                                lblDenomination8.Text = denominationsplit(7).Split("X"c)(0)
                                txtDenomination8.Text = denominationsplit(7).Split("X"c)(1)
                            Case 9
                                lblDenomination9.Visible = True
                                btnMinus9.Visible = True
                                btnPlus9.Visible = True
                                txtDenomination9.Visible = True
                                lblDenomination9.Text = denominationsplit(8).Split("X"c)(0)
                                txtDenomination9.Text = denominationsplit(8).Split("X"c)(1)
                            Case 10
                                lblDenomination10.Visible = True
                                btnMinus10.Visible = True
                                btnPlus10.Visible = True
                                txtDenomination10.Visible = True
                                lblDenomination10.Text = denominationsplit(9).Split("X"c)(0)
                                txtDenomination10.Text = denominationsplit(9).Split("X"c)(1)
                        End Select


                    Next
                Catch ex As Exception
                    ' Rows filled before the failing piece stay visible with their counts; only
                    ' the rest of the loop is skipped.
                    MessageBox.Show(ex.Message)
                End Try
            End If
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            MessageBox.Show(ex.Message)
        End Try
    End Function
    ''' <summary>
    ''' Hides all forty row controls and empties all ten count boxes; the face labels keep their
    ''' text.
    ''' </summary>
    Private Function FnDisableControls()
        Try
            lblDenomination1.Visible = False
            lblDenomination2.Visible = False
            lblDenomination3.Visible = False
            lblDenomination4.Visible = False
            lblDenomination5.Visible = False
            lblDenomination6.Visible = False
            lblDenomination7.Visible = False
            lblDenomination8.Visible = False
            lblDenomination9.Visible = False
            lblDenomination10.Visible = False

            btnMinus1.Visible = False
            btnMinus2.Visible = False
            btnMinus3.Visible = False
            btnMinus4.Visible = False
            btnMinus5.Visible = False
            btnMinus6.Visible = False
            btnMinus7.Visible = False
            btnMinus8.Visible = False
            btnMinus9.Visible = False
            btnMinus10.Visible = False

            btnPlus1.Visible = False
            btnPlus2.Visible = False
            btnPlus3.Visible = False
            btnPlus4.Visible = False
            btnPlus5.Visible = False
            btnPlus6.Visible = False
            btnPlus7.Visible = False
            btnPlus8.Visible = False
            btnPlus9.Visible = False
            btnPlus10.Visible = False


            txtDenomination1.Visible = False
            txtDenomination2.Visible = False
            txtDenomination3.Visible = False
            txtDenomination4.Visible = False
            txtDenomination5.Visible = False
            txtDenomination6.Visible = False
            txtDenomination7.Visible = False
            txtDenomination8.Visible = False
            txtDenomination9.Visible = False
            txtDenomination10.Visible = False

            ' Empty counts give Val("") = 0, so hidden rows add nothing to the total even though
            ' their face labels may still hold old values.
            txtDenomination1.Text = ""
            txtDenomination2.Text = ""
            txtDenomination3.Text = ""
            txtDenomination4.Text = ""
            txtDenomination5.Text = ""
            txtDenomination6.Text = ""
            txtDenomination7.Text = ""
            txtDenomination8.Text = ""
            txtDenomination9.Text = ""
            txtDenomination10.Text = ""

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Function
    ''' <summary>
    ''' Shows rows 1 to IntCount and puts strDeno(0) to strDeno(IntCount-1) into their face labels,
    ''' leaving the counts empty. Any IntCount above 10 matches no Case, so only ten rows can ever
    ''' be shown. strDeno is only read here.
    ''' </summary>
    Private Function FnFilllblDenomination(ByVal IntCount As Integer, ByRef strDeno() As String)
        Try

            ' With IntCount 0 or less the loop body never runs and every row stays hidden.
            For intLoop = 1 To IntCount
                Select Case intLoop
                    Case 1
                        lblDenomination1.Visible = True
                        btnMinus1.Visible = True
                        btnPlus1.Visible = True
                        txtDenomination1.Visible = True
                        lblDenomination1.Text = strDeno(0)
                    Case 2
                        lblDenomination2.Visible = True
                        btnMinus2.Visible = True
                        btnPlus2.Visible = True
                        txtDenomination2.Visible = True
                        lblDenomination2.Text = strDeno(1)
                    Case 3
                        lblDenomination3.Visible = True
                        btnMinus3.Visible = True
                        btnPlus3.Visible = True
                        txtDenomination3.Visible = True
                        lblDenomination3.Text = strDeno(2)
                    Case 4
                        lblDenomination4.Visible = True
                        btnMinus4.Visible = True
                        btnPlus4.Visible = True
                        txtDenomination4.Visible = True
                        lblDenomination4.Text = strDeno(3)
                    Case 5
                        lblDenomination5.Visible = True
                        btnMinus5.Visible = True
                        btnPlus5.Visible = True
                        txtDenomination5.Visible = True
                        lblDenomination5.Text = strDeno(4)
                    Case 6
                        lblDenomination6.Visible = True
                        btnMinus6.Visible = True
                        btnPlus6.Visible = True
                        txtDenomination6.Visible = True
                        lblDenomination6.Text = strDeno(5)
                    Case 7
                        lblDenomination7.Visible = True
                        btnMinus7.Visible = True
                        btnPlus7.Visible = True
                        txtDenomination7.Visible = True
                        lblDenomination7.Text = strDeno(6)
                    Case 8
                        lblDenomination8.Visible = True
                        btnMinus8.Visible = True
                        btnPlus8.Visible = True
                        txtDenomination8.Visible = True
                        lblDenomination8.Text = strDeno(7)
                    Case 9
                        lblDenomination9.Visible = True
                        btnMinus9.Visible = True
                        btnPlus9.Visible = True
                        txtDenomination9.Visible = True
                        lblDenomination9.Text = strDeno(8)
                    Case 10
                        lblDenomination10.Visible = True
                        btnMinus10.Visible = True
                        btnPlus10.Visible = True
                        txtDenomination10.Visible = True
                        lblDenomination10.Text = strDeno(9)

                End Select


            Next
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Function
    ''' <summary>
    ''' Recomputes the total from all ten rows whether they are visible or not, then publishes the
    ''' result to Denomination. It runs after every count change.
    ''' </summary>
    Private Function fnCalcDenomination()
        Try

            lblTotal.Text = 0
            ' Each row adds Val(face) * Val(count). For faces 500 and 100 with counts 3 and 2, and
            ' the other counts empty, this gives 1500 + 200 = 1700. Text that is not numeric
            ' counts as 0.
            lblTotal.Text = Val(lblDenomination1.Text) * Val(txtDenomination1.Text) + Val(lblDenomination2.Text) * Val(txtDenomination2.Text) + Val(lblDenomination3.Text) * Val(txtDenomination3.Text) + Val(lblDenomination4.Text) * Val(txtDenomination4.Text) + Val(lblDenomination5.Text) * Val(txtDenomination5.Text) + Val(lblDenomination6.Text) * Val(txtDenomination6.Text) + Val(lblDenomination7.Text) * Val(txtDenomination7.Text) + Val(lblDenomination8.Text) * Val(txtDenomination8.Text) + Val(lblDenomination9.Text) * Val(txtDenomination9.Text) + Val(lblDenomination10.Text) * Val(txtDenomination10.Text)

            ' Always builds ten faceXcount pieces, hidden rows included. Some separators are "+ "
            ' with a trailing space, which leaves a leading space on the face text when
            ' LoadDenomimation splits it; Val ignores that space when totalling.
            Denomination.DenominationString = Val(lblDenomination1.Text) & "X" & Val(txtDenomination1.Text) & "+" & Val(lblDenomination2.Text) & "X" & Val(txtDenomination2.Text) & "+ " & Val(lblDenomination3.Text) & "X" & Val(txtDenomination3.Text) & "+ " & Val(lblDenomination4.Text) & "X" & Val(txtDenomination4.Text) & "+" & Val(lblDenomination5.Text) & "X" & Val(txtDenomination5.Text) & "+" & Val(lblDenomination6.Text) & "X" & Val(txtDenomination6.Text) & "+" & Val(lblDenomination7.Text) & "X" & Val(txtDenomination7.Text) & "+" & Val(lblDenomination8.Text) & "X" & Val(txtDenomination8.Text) & "+" & Val(lblDenomination9.Text) & "X" & Val(txtDenomination9.Text) & "+" & Val(lblDenomination10.Text) & "X" & Val(txtDenomination10.Text)
            ' TotalAmount is read back from the label text, so it matches what the user sees in
            ' lblTotal.
            Denomination.TotalAmount = Val(lblTotal.Text)
        Catch ex As Exception

        End Try
    End Function
    ''' <summary>
    ''' One handler serves all ten count boxes. It runs for typing, for the plus and minus buttons,
    ''' and for the text assignments in LoadDenomimation and FnDisableControls.
    ''' </summary>
    Private Sub txtDenomination1_TextChanged(sender As Object, e As EventArgs) Handles txtDenomination2.TextChanged, txtDenomination3.TextChanged, txtDenomination4.TextChanged, txtDenomination5.TextChanged, txtDenomination6.TextChanged, txtDenomination7.TextChanged, txtDenomination8.TextChanged, txtDenomination9.TextChanged, txtDenomination10.TextChanged, txtDenomination1.TextChanged
        Try
            fnCalcDenomination()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    Private Sub btnMinus1_Click(sender As Object, e As EventArgs) Handles btnMinus1.Click
        Try

            ' The count is lowered only when it is nonzero, so counting down from a positive
            ' number stops at 0. Empty or non-numeric text reads as 0 and is left as it is.
            If Val(txtDenomination1.Text) <> 0 Then

                ' Assigning the new text fires TextChanged, which already recalculates. The
                ' explicit call below also covers the case where the count did not change.
                txtDenomination1.Text = Val(txtDenomination1.Text) - 1

            End If
            fnCalcDenomination()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Rows 2 to 10 repeat btnMinus1_Click, each working on its own count box.
    ''' </summary>
    Private Sub btnMinus2_Click(sender As Object, e As EventArgs) Handles btnMinus2.Click
        Try

            If Val(txtDenomination2.Text) <> 0 Then

                ' A count of 1 becomes "0" rather than an empty box, and that row then adds 0 to
                ' the total.
                txtDenomination2.Text = Val(txtDenomination2.Text) - 1

            End If
            fnCalcDenomination()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub btnMinus3_Click(sender As Object, e As EventArgs) Handles btnMinus3.Click
        Try

            If Val(txtDenomination3.Text) <> 0 Then

                ' Both the row-3 guard and the decrement read txtDenomination3, so the other rows'
                ' counts are left alone.
                txtDenomination3.Text = Val(txtDenomination3.Text) - 1

            End If
            fnCalcDenomination()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub btnMinus4_Click(sender As Object, e As EventArgs) Handles btnMinus4.Click
        Try

            If Val(txtDenomination4.Text) <> 0 Then

                txtDenomination4.Text = Val(txtDenomination4.Text) - 1

            End If
            fnCalcDenomination()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub btnMinus5_Click(sender As Object, e As EventArgs) Handles btnMinus5.Click
        Try

            If Val(txtDenomination5.Text) <> 0 Then

                ' As in the other rows, Val on a count like "2.5" gives 1.5 after the decrement,
                ' because no rounding is applied.
                txtDenomination5.Text = Val(txtDenomination5.Text) - 1

            End If
            fnCalcDenomination()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub btnMinus6_Click(sender As Object, e As EventArgs) Handles btnMinus6.Click
        Try

            If Val(txtDenomination6.Text) <> 0 Then

                txtDenomination6.Text = Val(txtDenomination6.Text) - 1

            End If
            fnCalcDenomination()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub btnMinus7_Click(sender As Object, e As EventArgs) Handles btnMinus7.Click
        Try

            If Val(txtDenomination7.Text) <> 0 Then

                txtDenomination7.Text = Val(txtDenomination7.Text) - 1

            End If
            fnCalcDenomination()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub btnMinus8_Click(sender As Object, e As EventArgs) Handles btnMinus8.Click
        Try

            If Val(txtDenomination8.Text) <> 0 Then

                txtDenomination8.Text = Val(txtDenomination8.Text) - 1

            End If
            fnCalcDenomination()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub btnMinus9_Click(sender As Object, e As EventArgs) Handles btnMinus9.Click
        Try

            If Val(txtDenomination9.Text) <> 0 Then

                txtDenomination9.Text = Val(txtDenomination9.Text) - 1

            End If
            fnCalcDenomination()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub btnMinus10_Click(sender As Object, e As EventArgs) Handles btnMinus10.Click
        Try

            If Val(txtDenomination10.Text) <> 0 Then

                ' Row 10 is the last count that fnCalcDenomination adds and the last piece it
                ' writes to DenominationString.
                txtDenomination10.Text = Val(txtDenomination10.Text) - 1

            End If
            fnCalcDenomination()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' The plus buttons have no upper limit; each click adds one to that row's count.
    ''' </summary>
    Private Sub btnPlus1_Click(sender As Object, e As EventArgs) Handles btnPlus1.Click
        Try

            ' An empty box reads as Val("") = 0 and becomes "1", so the first click on a fresh row
            ' starts counting at one.
            txtDenomination1.Text = Val(txtDenomination1.Text) + 1

            fnCalcDenomination()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Declared out of order but behaves the same as the other plus handlers, using row 10's count
    ''' box.
    ''' </summary>
    Private Sub btnPlus10_Click(sender As Object, e As EventArgs) Handles btnPlus10.Click
        Try

            txtDenomination10.Text = Val(txtDenomination10.Text) + 1

            fnCalcDenomination()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub btnPlus2_Click(sender As Object, e As EventArgs) Handles btnPlus2.Click
        Try

            ' With face 200 and count 4, one click makes the count 5 and raises that row's share
            ' of the total from 800 to 1000.
            txtDenomination2.Text = Val(txtDenomination2.Text) + 1

            fnCalcDenomination()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub btnPlus3_Click(sender As Object, e As EventArgs) Handles btnPlus3.Click
        Try

            txtDenomination3.Text = Val(txtDenomination3.Text) + 1

            fnCalcDenomination()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub btnPlus4_Click(sender As Object, e As EventArgs) Handles btnPlus4.Click
        Try

            txtDenomination4.Text = Val(txtDenomination4.Text) + 1

            fnCalcDenomination()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub btnPlus5_Click(sender As Object, e As EventArgs) Handles btnPlus5.Click
        Try

            ' Non-numeric text such as "abc" reads as 0, so a click replaces it with "1".
            txtDenomination5.Text = Val(txtDenomination5.Text) + 1

            fnCalcDenomination()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub btnPlus6_Click(sender As Object, e As EventArgs) Handles btnPlus6.Click
        Try

            txtDenomination6.Text = Val(txtDenomination6.Text) + 1

            fnCalcDenomination()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub btnPlus7_Click(sender As Object, e As EventArgs) Handles btnPlus7.Click
        Try

            txtDenomination7.Text = Val(txtDenomination7.Text) + 1

            fnCalcDenomination()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub btnPlus8_Click(sender As Object, e As EventArgs) Handles btnPlus8.Click
        Try

            txtDenomination8.Text = Val(txtDenomination8.Text) + 1

            fnCalcDenomination()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub btnPlus9_Click(sender As Object, e As EventArgs) Handles btnPlus9.Click
        Try

            ' From a count of 4 this sets "5"; TextChanged recomputes lblTotal, and the call below
            ' computes it again with the same result.
            txtDenomination9.Text = Val(txtDenomination9.Text) + 1

            fnCalcDenomination()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
#End Region

End Class
