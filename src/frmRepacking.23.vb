' Adds to frmRepacking a table of numeric total identifiers and two print handlers. The test-print
' handler reads the selected print scheme's ItemDataString and picks one route: the print
' designer, the barcode form, or the default Windows print. The Word export passes a fixed report
' and a voucher-based file name to PrintBill.
Imports System.Data.SqlClient
Imports System.Security.Cryptography

Imports BarcodeFree
Imports System.Drawing.Font
Imports System.Drawing.Text
Imports QRCoder
Imports Tulpep.NotificationWindow


Partial Public Class frmRepacking
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each measure takes three consecutive values, with the plain form first, then Raw, then
    ''' Scrap; for example Coolie is 4, CoolieRaw is 5 and CoolieScrap is 6.
    ''' </summary>
    Public Enum LinkIDs As Integer
        QtyTotal = 1
        QtyTotalRaw = 2
        QtyTotalScrap = 3
        Coolie = 4
        CoolieRaw = 5
        CoolieScrap = 6
        GrossAmt = 7
        GrossAmtRaw = 8
        GrossAmtScrap = 9
        TaxableAmount = 10
        TaxableAmountRaw = 11
        TaxableAmountScrap = 12
        NonTaxableAmount = 13
        NonTaxableAmountRaw = 14
        NonTaxableAmountScrap = 15
        TaxAmount = 16
        TaxAmountRaw = 17
        TaxAmountScrap = 18
        GST = 19
        GSTRaw = 20
        GSTScrap = 21
        VatTotal = 22
        VatTotalRaw = 23
        VatTotalScrap = 24
        CessAmount = 25
        CessAmountRaw = 26
        CessAmountScrap = 27
        QtyCompCessAmount = 28
        QtyCompCessAmountRaw = 29
        QtyCompCessAmountScrap = 30
        NetAmount = 31
        NetAmountRaw = 32
        NetAmountScrap = 33
    End Enum

    Private Async Sub btnTestPrint1_Click(sender As Object, e As EventArgs) Handles btnTestPrint1.Click

        Try

            ' The scheme type is compared as a number, so type 2 goes to the designer, type 1 to
            ' the barcode form, and any other type falls through to Windows print.
            If cmbPrintScheme1.ItemDataString(cmbPrintScheme1.SelectedIndex) = 2 Then
                ' Print details are filled before the designer is created and given the voucher
                ' type and scheme.
                FillPrintDetails(False)
                Dim frmPrintDesigner As New frmPrintDesigner

                frmPrintDesigner.SetformType(mytrans.MParentVchTypeID, Val(cmbPrintScheme1.ItemData(cmbPrintScheme1.SelectedIndex)), mytrans.MVchTypeID, cmbPrintScheme1.Text, True, False)
                frmPrintDesigner.Show()
                frmPrintDesigner.Focus()

            ElseIf cmbPrintScheme1.ItemDataString(cmbPrintScheme1.SelectedIndex) = 1 Then
                Dim SchName = cmbPrintScheme1.Text
                Dim frmBarCode As New frmBarCode
                frmBarCode.MdiParent = frmMDIParent
                DockChildForm(frmBarCode, "")
                frmBarCode.Show()
                ' Val drops leading zeros, so prefix "RP" with number "0012" becomes "RP12".
                frmBarCode.loadwindow(mytrans.MVchTypeID, Val(txtVchNo.Tag), txtvchnoPrefix.Text & Val(txtVchNo.Text), SchName)

                frmBarCode.Focus()
            Else
                Await ShowWindowsPrint(True)
            End If

        Catch ex As Exception
        End Try

    End Sub

    Private Async Sub btnExcel_Click(sender As Object, e As EventArgs)

        Dim PrintReportPath As String = "C:\DCSData\Report1.rdlc"

        Dim PrintSchemeName As String = cmbPrintScheme1.Text

        ' The raw text keeps zeros, giving C:\DCSData\invRP0012.doc.
        Await PrintBill(False, PrintReportPath, PrintSchemeName, False, "Word", "C:\DCSData\inv" & txtvchnoPrefix.Text & txtVchNo.Text & ".doc")

    End Sub

End Class
