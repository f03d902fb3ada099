' Checks that no two of the form's four value slabs share a tax class, and runs when one of the
' selection combos changes. The handler does nothing until all four tax-class combos have a
' selection. It then compares each pair of slabs whose start and end values are both filled in,
' using the tax class stored in each combo's ItemData. It warns about the first pair it finds with
' the same tax class and stops there.
Imports BL.CoreFunction
Imports System.Drawing.Printing
Imports BL.ReportNames
Imports BL.SettingSchemaNames
Imports BL.DatabaseNames
Imports BL.ProductNames
Imports BL.MainScheduleNames
Imports BL.DALFactory
Imports BL.ReportPrint

Partial Public Class frmHsnCode
    Inherits System.Windows.Forms.Form

    Private Sub cboTaxClass1_SelectedValueChanged(sender As Object, e As EventArgs)
        ' A combo with no selection has index -1, and that ends the check silently, so ItemData is
        ' only read at a valid index.
        If cboTaxClass1.SelectedIndex = -1 Then

        ElseIf cboTaxClass2.SelectedIndex = -1 Then

        ElseIf cboTaxClass3.SelectedIndex = -1 Then

        ElseIf cboTaxClass4.SelectedIndex = -1 Then


        Else


            Try
                ' Val turns blank or non-numeric text into 0, so a slab counts only when its start
                ' and end are both nonzero numbers. For example, slab 1 as 1 to 500 and slab 2 as
                ' 501 to 1000, both with ItemData 5, leads to this message. And does not
                ' short-circuit, so every operand is evaluated.
                If Val(txtValueStartSB1.Text) <> 0 And Val(txtValueEndSB1.Text) <> 0 And Val(txtValueStartSB2.Text) <> 0 And Val(txtValueEndSB2.Text) <> 0 And Val(cboTaxClass1.ItemData(cboTaxClass1.SelectedIndex)) = Val(cboTaxClass2.ItemData(cboTaxClass2.SelectedIndex)) Then
                    MessageBox.Show("Taxclass is assigned on another slab range , Please check", My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    ' Only the first clashing pair is reported, checked in the order 1-2, 1-3,
                    ' 1-4, 2-3, 2-4, 3-4.
                    Exit Sub
                ElseIf Val(txtValueStartSB1.Text) <> 0 And Val(txtValueEndSB1.Text) <> 0 And Val(txtValueStartSB3.Text) <> 0 And Val(txtValueEndSB3.Text) <> 0 And Val(cboTaxClass1.ItemData(cboTaxClass1.SelectedIndex)) = Val(cboTaxClass3.ItemData(cboTaxClass3.SelectedIndex)) Then
                    MessageBox.Show("Taxclass is assigned on another slab range , Please check", My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Exit Sub
                ElseIf Val(txtValueStartSB1.Text) <> 0 And Val(txtValueEndSB1.Text) <> 0 And Val(txtValueStartSB4.Text) <> 0 And Val(txtValueEndSB4.Text) <> 0 And Val(cboTaxClass1.ItemData(cboTaxClass1.SelectedIndex)) = Val(cboTaxClass4.ItemData(cboTaxClass4.SelectedIndex)) Then
                    MessageBox.Show("Taxclass is assigned on another slab range , Please check", My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Exit Sub
                ElseIf Val(txtValueStartSB2.Text) <> 0 And Val(txtValueEndSB2.Text) <> 0 And Val(txtValueStartSB3.Text) <> 0 And Val(txtValueEndSB3.Text) <> 0 And Val(cboTaxClass2.ItemData(cboTaxClass2.SelectedIndex)) = Val(cboTaxClass3.ItemData(cboTaxClass3.SelectedIndex)) Then
                    MessageBox.Show("Taxclass is assigned on another slab range , Please check", My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Exit Sub
                ElseIf Val(txtValueStartSB2.Text) <> 0 And Val(txtValueEndSB2.Text) <> 0 And Val(txtValueStartSB4.Text) <> 0 And Val(txtValueEndSB4.Text) <> 0 And Val(cboTaxClass2.ItemData(cboTaxClass2.SelectedIndex)) = Val(cboTaxClass4.ItemData(cboTaxClass4.SelectedIndex)) Then
                    MessageBox.Show("Taxclass is assigned on another slab range , Please check", My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Exit Sub
                ElseIf Val(txtValueStartSB3.Text) <> 0 And Val(txtValueEndSB3.Text) <> 0 And Val(txtValueStartSB4.Text) <> 0 And Val(txtValueEndSB4.Text) <> 0 And Val(cboTaxClass3.ItemData(cboTaxClass3.SelectedIndex)) = Val(cboTaxClass4.ItemData(cboTaxClass4.SelectedIndex)) Then
                    MessageBox.Show("Taxclass is assigned on another slab range , Please check", My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Exit Sub
                End If
            Catch ex1 As Exception
                ' An exception from parsing or from an ItemData lookup is shown to the user
                ' instead of propagating.
                MsgBox(ex1.Message)
            End Try

        End If
    End Sub

    Private Sub cboTaxClass_SelectedIndexChanged(sender As Object, e As EventArgs)

    End Sub
End Class
