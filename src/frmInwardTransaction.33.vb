' Prints the current inward voucher through the print scheme selected in cmbPrintScheme1, after a
' permission check. The scheme's ItemDataString picks the route: 1 opens a barcode window, 2 uses
' the shared PD designer, 3 builds a new frmWindowsPrintDesigner, and any other value awaits
' ShowWindowsPrint. Routes 2 and 3 call FillPrintDetails before SetformType. The mytrans flags
' decide whether a preview stays visible, whether the user is asked before printing, and whether
' the window closes or hides afterwards.
Imports BSDateLibrary
Imports System.Data.SqlClient
Imports System.Math
Imports Microsoft.Reporting.WinForms
Imports System.Drawing
Imports System.Windows.Forms.DataVisualization.Charting
Imports Newtonsoft.Json
Imports System.Net.Http
Imports System.Net.Http.Headers
Imports System.Web.Script.Serialization
Imports System.Web
Partial Public Class frmInwardtransaction
    Inherits System.Windows.Forms.Form
#Region "Print Events"

    Private Async Function btnPrint_Click(sender As Object, e As EventArgs) As Task Handles btnPrint.Click


        Try

            ' Leaves before any print window is touched when the check fails; the key is
            ' MVchTypeID with "Key" appended.
            If CheckUserPermission(UserActivity.Printinvoice, MVchTypeID & "Key", False, "") = False Then
                Exit Function
            End If
            Try
                ' A negative index means no scheme is selected, and the ItemDataString lookups
                ' below need a valid index.
                If cmbPrintScheme1.SelectedIndex < 0 Then
                    MsgBox("Print Schemes not loaded", vbCritical)
                    Exit Function
                End If
                If cmbPrintScheme1.ItemDataString(cmbPrintScheme1.SelectedIndex) = 1 Then
                    ' Routes 1 to 3 do nothing unless immediate printing or preview is enabled,
                    ' yet the log entry below is still written.
                    If mytrans.BLNPRINTIMMEDIATELY Or mytrans.BLNSHOWPREVIEW Then
                        Dim SchemeName As String = cmbPrintScheme1.Text
                        Dim frmBC As New frmBarCode
                        frmBC.MdiParent = My.Forms.frmMDIParent
                        DockChildForm(frmBC, "")
                        frmBC.Show()
                        ' The display number joins the prefix to the numeric value, so prefix "IN"
                        ' with "0042" gives "IN42"; the Tag holds the numeric id.
                        frmBC.loadwindow(mytrans.MVchTypeID, Val(txtVchNo.Tag), txtvchnoPrefix.Text & Val(txtVchNo.Text), SchemeName)
                        frmBC.Focus()
                    End If
                ElseIf cmbPrintScheme1.ItemDataString(cmbPrintScheme1.SelectedIndex) = 2 Then
                    If mytrans.BLNPRINTIMMEDIATELY Or mytrans.BLNSHOWPREVIEW Then
                        FillPrintDetails(False)
                        ' ItemData at the same index supplies the scheme id passed as the second
                        ' argument.
                        PD.SetformType(mytrans.MParentVchTypeID, Val(cmbPrintScheme1.ItemData(cmbPrintScheme1.SelectedIndex)), mytrans.MVchTypeID, cmbPrintScheme1.Text, True, False)
                        PD.Show()
                        PD.Focus()
                        If mytrans.BLNPRINTCONFIRMATION = True Then

                            If MsgBox("Do you want to print now", vbYesNo) = vbYes Then
                                PD.btnprint_Click(sender, e)
                                ' PD stays open only when preview is enabled.
                                If mytrans.BLNSHOWPREVIEW = False Then PD.Close()

                            End If

                        Else
                            PD.btnprint_Click(sender, e)
                            If mytrans.BLNSHOWPREVIEW = False Then PD.Close()

                        End If
                    End If
                ElseIf cmbPrintScheme1.ItemDataString(cmbPrintScheme1.SelectedIndex) = 3 Then ' For Windows Print 

                    If mytrans.BLNPRINTIMMEDIATELY Or mytrans.BLNSHOWPREVIEW Then
                        FillPrintDetails(False)
                        ' A new designer is created for each print and kept hidden until the
                        ' preview flag is known.
                        Wp = New frmWindowsPrintDesigner
                        Wp.Visible = False
                        Wp.SetformType(mytrans.MParentVchTypeID, Val(cmbPrintScheme1.ItemData(cmbPrintScheme1.SelectedIndex)), mytrans.MVchTypeID, cmbPrintScheme1.Text, True, False)
                        If mytrans.BLNSHOWPREVIEW = True Then
                            Wp.Show()
                            Wp.Visible = True
                            Wp.Focus()
                            Wp.BringToFront()
                        Else
                            ' Without preview it is shown behind other windows, DoEvents lets
                            ' pending window messages run, and then it is hidden before printing.
                            Wp.Show()
                            Wp.SendToBack()
                            System.Windows.Forms.Application.DoEvents()
                            Wp.Visible = False
                        End If

                        If mytrans.BLNPRINTCONFIRMATION = True Then
                            If MsgBox("Do you want to print now", vbYesNo) = vbYes Then
                                Wp.btnprint_Click(sender, e)
                            End If
                            ' Whether or not the user confirmed, the window is hidden without
                            ' preview or brought forward with preview.
                            If mytrans.BLNSHOWPREVIEW = False Then
                                Wp.Hide()
                            Else
                                Wp.Show()
                                Wp.Visible = True
                                Wp.Focus()
                                Wp.BringToFront()
                            End If
                        Else
                            Wp.btnprint_Click(sender, e)
                            If mytrans.BLNSHOWPREVIEW = False Then
                                Wp.Hide()
                            End If
                        End If
                    End If
                Else
                    ' Any scheme type other than 1, 2 or 3 falls back to the Windows print path.
                    Await ShowWindowsPrint(False)
                End If
                writeuserlog(mdlMain.UserActivity.Printinvoice, "PrintSales", "", " " & txtvchnoPrefix.Text.ToString & txtVchNo.Text.ToString & " has been printed", mytrans.MVchTypeID, mytrans.MParentVchTypeID, txtpartySearch.Text, Val(txtVchNo.Tag), "Sales")
            Catch ex As Exception
                ' Errors while printing show an exclamation box and skip the log entry.
                MsgBox(ex.Message, MsgBoxStyle.Exclamation)
            End Try
        Catch ex As Exception
            ' Errors from the permission check show an information box.
            MsgBox(ex.Message, MsgBoxStyle.Information)

        End Try
    End Function

#End Region


End Class
