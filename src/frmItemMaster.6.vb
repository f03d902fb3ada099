' Computes and displays an item's purchase and sales rates, with and without tax, on the item
' master form. calculateRate reads the purchase rate, the MRP and the per-price-list percentages
' from text boxes. It derives sales rates from the basis chosen in cmbPrate, then works out
' exclusive and inclusive figures from MPaxper and the global tax mode before rebuilding
' dgvRateWithTax. Edits to txtMRP and txtSRate1, focus leaving cmbPrate and clicks on cmbHSN all
' rerun that calculation from scratch, so it keeps no state between calls beyond the controls
' themselves. The online price is derived separately from the online MRP, and activation relabels
' two captions.
#Region "Imports"
Imports System.Data.SqlClient
Imports Google.Apis.Drive.v3
Imports Google.Apis.Drive.v3.Data
Imports Google.Apis.Services
Imports Google.Apis.Upload
Imports Newtonsoft.Json.Linq
Imports BarcodeFree
Imports System.Net
Imports System.IO
#End Region

Partial Public Class frmItemMaster
    Inherits System.Windows.Forms.Form

#Region "Variables"
#End Region

#Region "Calculate Rate"
    ''' <summary>
    ''' Recalculates everything from the current control values on each call. Val turns empty or
    ''' non-numeric text into 0, so blank fields produce zero rates rather than errors.
    ''' </summary>
    Private Sub calculateRate()
        Dim GRateExclusive As Double = 0
        Dim RateIncl As Double = 0
        Dim GRate As Double = 0
        Dim SRate1Excl As Double = 0
        Dim SRate1Incl As Double = 0
        Dim SRate2Excl As Double = 0
        Dim SRate2Incl As Double = 0
        Dim SRate3Excl As Double = 0
        Dim SRate3Incl As Double = 0
        Dim SRate4Excl As Double = 0
        Dim SRate4Incl As Double = 0
        Dim SRate5Excl As Double = 0
        Dim SRate5Incl As Double = 0
        Dim SRateMRPExcl As Double = 0
        Dim SRateMRPIncl As Double = 0


        ' Tax mode 0 treats every rate as already final, so the exclusive and inclusive figures
        ' are equal. Modes 1 and 2 apply MPaxper. Any other mode leaves all purchase locals at 0.
        Try
            If DCSApp.IntTaxmodeNONEVATGST = 0 Then ''Caluculating Non GST Rate
                GRateExclusive = Val(txtPrate.Text)
                RateIncl = Val(txtPrate.Text)
                GRate = Val(txtPrate.Text)
            ElseIf DCSApp.IntTaxmodeNONEVATGST = 2 Or DCSApp.IntTaxmodeNONEVATGST = 1 Then ''Calulating GST Rate
                ' When the purchase rate is entered tax-inclusive, GetRateExclusive is called with
                ' the rate, MPaxper and four zeros, and its result, formatted with DCSApp.GBizAmt,
                ' becomes the exclusive figure. Otherwise the tax is added on top: a rate of 100
                ' with MPaxper 18 gives RateIncl = 100 + 1800/100 = 118.
                If mblnPurchaseInclusive = True Then
                    GRateExclusive = Format(Val(GetRateExclusive(Val(txtPrate.Text), MPaxper, 0, 0, 0, 0)), DCSApp.GBizAmt)
                    GRate = Format(Val(GetRateExclusive(Val(txtPrate.Text), MPaxper, 0, 0, 0, 0)), DCSApp.GBizAmt)
                    RateIncl = Val(txtPrate.Text)
                Else
                    GRateExclusive = Val(txtPrate.Text)
                    GRate = Val(txtPrate.Text)
                    RateIncl = Val(txtPrate.Text) + (Val(txtPrate.Text) * MPaxper) / 100
                End If
            End If

            ' The basis index picks what each percentage is applied to: 0 marks up the raw
            ' purchase text, 3 the exclusive purchase rate, 1 the inclusive purchase rate, and 2
            ' discounts down from MRP. A percentage of zero or less leaves that sales rate box
            ' untouched.
            Select Case cmbPrate.SelectedIndex
                Case 0
                    ' Example: purchase rate 100 and txtSRate1Per 20 give 100 + 2000/100, shown as
                    ' 120.00. Writing txtSRate1 raises txtSRate1_TextChanged, which calls this
                    ' method again. That nested pass writes the same text, so no further change
                    ' event follows.
                    If Val(txtSRate1Per.Text) > 0 Then txtSRate1.Text = Format(Val(txtPrate.Text) + ((Val(txtPrate.Text) * Val(txtSRate1Per.Text)) / 100), "#0.00")
                    If Val(txtSRate2Per.Text) > 0 Then txtSRate2.Text = Format(Val(txtPrate.Text) + ((Val(txtPrate.Text) * Val(txtSRate2Per.Text)) / 100), "#0.00")
                    If Val(txtSRate3Per.Text) > 0 Then txtSRate3.Text = Format(Val(txtPrate.Text) + ((Val(txtPrate.Text) * Val(txtSRate3Per.Text)) / 100), "#0.00")
                    If Val(txtSRate4Per.Text) > 0 Then txtSRate4.Text = Format(Val(txtPrate.Text) + ((Val(txtPrate.Text) * Val(txtSRate4Per.Text)) / 100), "#0.00")
                    If Val(txtSRate5Per.Text) > 0 Then txtSRate5.Text = Format(Val(txtPrate.Text) + ((Val(txtPrate.Text) * Val(txtSRate5Per.Text)) / 100), "#0.00")
                Case 3
                    If Val(txtSRate1Per.Text) > 0 Then txtSRate1.Text = Format(Val(GRateExclusive) + ((Val(GRateExclusive) * Val(txtSRate1Per.Text)) / 100), "#0.00")
                    If Val(txtSRate2Per.Text) > 0 Then txtSRate2.Text = Format(Val(GRateExclusive) + ((Val(GRateExclusive) * Val(txtSRate2Per.Text)) / 100), "#0.00")
                    If Val(txtSRate3Per.Text) > 0 Then txtSRate3.Text = Format(Val(GRateExclusive) + ((Val(GRateExclusive) * Val(txtSRate3Per.Text)) / 100), "#0.00")
                    If Val(txtSRate4Per.Text) > 0 Then txtSRate4.Text = Format(Val(GRateExclusive) + ((Val(GRateExclusive) * Val(txtSRate4Per.Text)) / 100), "#0.00")
                    If Val(txtSRate5Per.Text) > 0 Then txtSRate5.Text = Format(Val(GRateExclusive) + ((Val(GRateExclusive) * Val(txtSRate5Per.Text)) / 100), "#0.00")
                Case 2
                    ' MRP basis subtracts instead: MRP 200 with 10 percent gives 200 - 20, shown
                    ' as 180.00.
                    If Val(txtSRate1Per.Text) > 0 Then txtSRate1.Text = Format(Val(txtMRP.Text) - ((Val(txtMRP.Text) * Val(txtSRate1Per.Text)) / 100), "#0.00")
                    If Val(txtSRate2Per.Text) > 0 Then txtSRate2.Text = Format(Val(txtMRP.Text) - ((Val(txtMRP.Text) * Val(txtSRate2Per.Text)) / 100), "#0.00")
                    If Val(txtSRate3Per.Text) > 0 Then txtSRate3.Text = Format(Val(txtMRP.Text) - ((Val(txtMRP.Text) * Val(txtSRate3Per.Text)) / 100), "#0.00")
                    If Val(txtSRate4Per.Text) > 0 Then txtSRate4.Text = Format(Val(txtMRP.Text) - ((Val(txtMRP.Text) * Val(txtSRate4Per.Text)) / 100), "#0.00")
                    If Val(txtSRate5Per.Text) > 0 Then txtSRate5.Text = Format(Val(txtMRP.Text) - ((Val(txtMRP.Text) * Val(txtSRate5Per.Text)) / 100), "#0.00")
                Case 1
                    If Val(txtSRate1Per.Text) > 0 Then txtSRate1.Text = Format(Val(RateIncl) + ((Val(RateIncl) * Val(txtSRate1Per.Text)) / 100), "#0.00")
                    If Val(txtSRate2Per.Text) > 0 Then txtSRate2.Text = Format(Val(RateIncl) + ((Val(RateIncl) * Val(txtSRate2Per.Text)) / 100), "#0.00")
                    If Val(txtSRate3Per.Text) > 0 Then txtSRate3.Text = Format(Val(RateIncl) + ((Val(RateIncl) * Val(txtSRate3Per.Text)) / 100), "#0.00")
                    If Val(txtSRate4Per.Text) > 0 Then txtSRate4.Text = Format(Val(RateIncl) + ((Val(RateIncl) * Val(txtSRate4Per.Text)) / 100), "#0.00")
                    If Val(txtSRate5Per.Text) > 0 Then txtSRate5.Text = Format(Val(RateIncl) + ((Val(RateIncl) * Val(txtSRate5Per.Text)) / 100), "#0.00")
            End Select

            ' The sales rates, whether just computed or typed by hand, are split into exclusive
            ' and inclusive figures in the same way as the purchase rate, using mblnSalesInclusive
            ' instead of mblnPurchaseInclusive.
            If DCSApp.IntTaxmodeNONEVATGST = 0 Then ''Caluculating Non GST Rate
                SRate1Excl = Val(txtSRate1.Text)
                SRate1Incl = Val(txtSRate1.Text)

                SRate2Excl = Val(txtSRate2.Text)
                SRate2Incl = Val(txtSRate2.Text)

                SRate3Excl = Val(txtSRate3.Text)
                SRate3Incl = Val(txtSRate3.Text)

                SRate4Excl = Val(txtSRate4.Text)
                SRate4Incl = Val(txtSRate4.Text)

                SRate5Excl = Val(txtSRate5.Text)
                SRate5Incl = Val(txtSRate5.Text)

                SRateMRPExcl = Val(txtMRP.Text)
                SRateMRPIncl = Val(txtMRP.Text)
            ElseIf DCSApp.IntTaxmodeNONEVATGST = 2 Or DCSApp.IntTaxmodeNONEVATGST = 1 Then ''Calulating GST Rate
                ' Inclusive sales entry keeps the typed value as the inclusive figure and takes
                ' the exclusive one from GetRateExclusive. The MRP follows the same rule as the
                ' five price lists.
                If mblnSalesInclusive = True Then
                    SRate1Excl = Format(Val(GetRateExclusive(Val(Val(txtSRate1.Text)), MPaxper, 0, 0, 0, 0)), DCSApp.GBizAmt)
                    SRate1Incl = Val(txtSRate1.Text)

                    SRate2Excl = Format(Val(GetRateExclusive(Val(Val(txtSRate2.Text)), MPaxper, 0, 0, 0, 0)), DCSApp.GBizAmt)
                    SRate2Incl = Val(txtSRate2.Text)

                    SRate3Excl = Format(Val(GetRateExclusive(Val(Val(txtSRate3.Text)), MPaxper, 0, 0, 0, 0)), DCSApp.GBizAmt)
                    SRate3Incl = Val(txtSRate3.Text)

                    SRate4Excl = Format(Val(GetRateExclusive(Val(Val(txtSRate4.Text)), MPaxper, 0, 0, 0, 0)), DCSApp.GBizAmt)
                    SRate4Incl = Val(txtSRate4.Text)

                    SRate5Excl = Format(Val(GetRateExclusive(Val(Val(txtSRate5.Text)), MPaxper, 0, 0, 0, 0)), DCSApp.GBizAmt)
                    SRate5Incl = Val(txtSRate5.Text)

                    SRateMRPExcl = Format(Val(GetRateExclusive(Val(Val(txtMRP.Text)), MPaxper, 0, 0, 0, 0)), DCSApp.GBizAmt)
                    SRateMRPIncl = Val(txtMRP.Text)
                Else
                    SRate1Excl = Val(txtSRate1.Text)
                    SRate1Incl = Val(txtSRate1.Text) + (Val(txtSRate1.Text) * MPaxper) / 100

                    SRate2Excl = Val(txtSRate2.Text)
                    SRate2Incl = Val(txtSRate2.Text) + (Val(txtSRate2.Text) * MPaxper) / 100

                    SRate3Excl = Val(txtSRate3.Text)
                    SRate3Incl = Val(txtSRate3.Text) + (Val(txtSRate3.Text) * MPaxper) / 100

                    SRate4Excl = Val(txtSRate4.Text)
                    SRate4Incl = Val(txtSRate4.Text) + (Val(txtSRate4.Text) * MPaxper) / 100

                    SRate5Excl = Val(txtSRate5.Text)
                    SRate5Incl = Val(txtSRate5.Text) + (Val(txtSRate5.Text) * MPaxper) / 100


                    SRateMRPExcl = Val(txtMRP.Text)
                    SRateMRPIncl = Val(txtMRP.Text) + (Val(txtMRP.Text) * MPaxper) / 100
                End If

            End If

            ' Columns are cleared and re-added on every call so that repeated recalculations do
            ' not stack duplicate columns.
            dgvRateWithTax.Rows.Clear()
            dgvRateWithTax.Columns.Clear()
            dgvRateWithTax.Columns.Add("Rate", "Rate")
            dgvRateWithTax.Columns.Add("ExclRate", "ExclRate")
            dgvRateWithTax.Columns.Add("InclRate", "InclRate")

            dgvRateWithTax.Rows.Clear()

            dgvRateWithTax.Columns("Rate").Width = 50
            dgvRateWithTax.Columns("ExclRate").Width = 75
            dgvRateWithTax.Columns("InclRate").Width = 75

            ' The purchase row is always shown, using GRate as the exclusive figure and RateIncl
            ' as the inclusive one.
            dgvRateWithTax.Rows.Add("PRate", Format(GRate, DCSApp.GBizAmt), Format(RateIncl, DCSApp.GBizAmt))

            ' A price-list row appears only when column 2 of its DCSApp.Pricelist entry equals 1.
            ' Column 0 supplies the row label, and entries 0 to 4 map in order to sales rates 1 to
            ' 5.
            If Val(DCSApp.Pricelist(0, 2)) = 1 Then dgvRateWithTax.Rows.Add(DCSApp.Pricelist(0, 0).ToString, Format(SRate1Excl, DCSApp.GBizAmt), Format(SRate1Incl, DCSApp.GBizAmt))
            If Val(DCSApp.Pricelist(1, 2)) = 1 Then dgvRateWithTax.Rows.Add(DCSApp.Pricelist(1, 0).ToString, Format(SRate2Excl, DCSApp.GBizAmt), Format(SRate2Incl, DCSApp.GBizAmt))
            If Val(DCSApp.Pricelist(2, 2)) = 1 Then dgvRateWithTax.Rows.Add(DCSApp.Pricelist(2, 0).ToString, Format(SRate3Excl, DCSApp.GBizAmt), Format(SRate3Incl, DCSApp.GBizAmt))
            If Val(DCSApp.Pricelist(3, 2)) = 1 Then dgvRateWithTax.Rows.Add(DCSApp.Pricelist(3, 0).ToString, Format(SRate4Excl, DCSApp.GBizAmt), Format(SRate4Incl, DCSApp.GBizAmt))
            If Val(DCSApp.Pricelist(4, 2)) = 1 Then dgvRateWithTax.Rows.Add(DCSApp.Pricelist(4, 0).ToString, Format(SRate5Excl, DCSApp.GBizAmt), Format(SRate5Incl, DCSApp.GBizAmt))
            ' The MRP row, labelled from Pricelist entry 5, is added regardless of any flag.
            dgvRateWithTax.Rows.Add(DCSApp.Pricelist(5, 0).ToString, Format(SRateMRPExcl, DCSApp.GBizAmt), Format(SRateMRPIncl, DCSApp.GBizAmt))

            ' The doubles are assigned straight to Text, so these boxes show unformatted values,
            ' unlike the grid, which uses DCSApp.GBizAmt.
            txtPrateIncl.Text = RateIncl
            txtPrateExcl.Text = GRate
        Catch ex As Exception
            ' Any failure while computing or filling the grid is reported in a message box. Rows
            ' added before the failure stay in the grid.
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    Private Sub txtMRP_TextChanged(sender As Object, e As EventArgs) Handles txtMRP.TextChanged
        ' Every MRP edit recomputes, which matters mainly for the MRP basis and the MRP row.
        calculateRate()
    End Sub

    ''' <summary>
    ''' The basis combo is applied when focus leaves it, and when the user picks another basis.
    ''' </summary>
    Private Sub cmbPrate_LostFocus(sender As Object, e As EventArgs) Handles cmbPrate.LostFocus
        calculateRate()
    End Sub
    ''' <summary>
    ''' A click on the HSN combo reruns the full calculation, rebuilding the grid from the current
    ''' MPaxper and field values.
    ''' </summary>
    Private Sub cmbHSN_Click(sender As Object, e As EventArgs) Handles cmbHSN.Click
        calculateRate()
    End Sub

#End Region

    Private Sub cboMeasurement_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboMeasurement.SelectedIndexChanged

    End Sub

    Private Sub frmItemMaster_Click(sender As Object, e As EventArgs) Handles Me.Click

    End Sub

    Private Sub UploadImage()
        Dim request As FtpWebRequest = WebRequest.Create(New Uri("ftp://ftp.drivehq.com/file.txt"))
        request.Credentials = New NetworkCredential("user", "password")
        request.Method = WebRequestMethods.Ftp.UploadFile

        Dim bytes() As Byte = System.IO.File.ReadAllBytes("c:\file.txt")
        Dim req As Stream = request.GetRequestStream()

        req.Write(bytes, 0, bytes.Length)
        req.Close()
        req.Dispose()
    End Sub


    Private Sub txtOnlineMRP_TextChanged(sender As Object, e As EventArgs) Handles txtOnlineMRP.TextChanged
        Try

            ' Strips tax out of the online MRP by scaling with 100/(100 + MPaxper): an MRP of 118
            ' with MPaxper 18 gives 118 × 100/118 = 100. The double is assigned unformatted, and
            ' the empty catch leaves txtOnlinePrice unchanged if anything throws.
            txtOnlinePrice.Text = Val(txtOnlineMRP.Text) * (100 / (100 + MPaxper))

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Runs on every activation, not just on first load, so a change to DCSApp.blnManuUnit is
    ''' reflected the next time the form gains focus.
    ''' </summary>
    Private Sub frmItemMaster_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        If (DCSApp.blnManuUnit) Then
            lblItemMasterManufacture.Text = "Machine Name"
            lblProductGroup.Text = "Line No:"
        Else
            lblItemMasterManufacture.Text = "Manufacturer"
            lblProductGroup.Text = "Product Group"
        End If
    End Sub

    ''' <summary>
    ''' Typing a first sales rate hides the duplicate-items panel. The rate-with-tax panel is shown
    ''' only in tax modes above 0, and then the figures are recalculated.
    ''' </summary>
    Private Sub txtSRate1_TextChanged(sender As Object, e As EventArgs) Handles txtSRate1.TextChanged
        tlpDuplicateItems.Visible = False
        If DCSApp.IntTaxmodeNONEVATGST > 0 Then tlpRatewithTax.Visible = True
        calculateRate()
    End Sub

    Private Sub txtItemCodeUniCode_TextChanged(sender As Object, e As EventArgs) Handles txtItemCodeUniCode.TextChanged

    End Sub

End Class
