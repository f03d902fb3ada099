<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmImportExportJson
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()

        Me.TableLayoutPanelDCS1 = New DCSCustomControls.TableLayoutPanelDCS()
        Me.lblVoucherCaption = New DCSCustomControls.LabelDCS()
        Me.lblVoucher = New DCSCustomControls.LabelDCS()
        Me.lblFileCaption = New DCSCustomControls.LabelDCS()
        Me.txtFileName = New DCSCustomControls.TextBoxDCS()
        Me.btnBrowse = New System.Windows.Forms.Button()
        Me.lblStatus = New DCSCustomControls.LabelDCS()
        Me.TableLayoutPanel1 = New DCSCustomControls.TableLayoutPanelDCS()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.TableLayoutPanelDCS1.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanelDCS1
        '
        Me.TableLayoutPanelDCS1.ColumnCount = 3
        Me.TableLayoutPanelDCS1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 110.0!))
        Me.TableLayoutPanelDCS1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanelDCS1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 44.0!))
        Me.TableLayoutPanelDCS1.RowCount = 4
        Me.TableLayoutPanelDCS1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 34.0!))
        Me.TableLayoutPanelDCS1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 34.0!))
        Me.TableLayoutPanelDCS1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanelDCS1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.TableLayoutPanelDCS1.Controls.Add(Me.lblVoucherCaption, 0, 0)
        Me.TableLayoutPanelDCS1.Controls.Add(Me.lblVoucher, 1, 0)
        Me.TableLayoutPanelDCS1.Controls.Add(Me.lblFileCaption, 0, 1)
        Me.TableLayoutPanelDCS1.Controls.Add(Me.txtFileName, 1, 1)
        Me.TableLayoutPanelDCS1.Controls.Add(Me.btnBrowse, 2, 1)
        Me.TableLayoutPanelDCS1.Controls.Add(Me.lblStatus, 0, 2)
        Me.TableLayoutPanelDCS1.Controls.Add(Me.TableLayoutPanel1, 0, 3)
        Me.TableLayoutPanelDCS1.SetColumnSpan(Me.lblVoucher, 2)
        Me.TableLayoutPanelDCS1.SetColumnSpan(Me.lblStatus, 3)
        Me.TableLayoutPanelDCS1.SetColumnSpan(Me.TableLayoutPanel1, 3)
        Me.TableLayoutPanelDCS1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanelDCS1.Name = "TableLayoutPanelDCS1"
        Me.TableLayoutPanelDCS1.TabIndex = 0
        '
        'lblVoucherCaption
        '
        Me.lblVoucherCaption.AutoSize = False
        Me.lblVoucherCaption.DisableRightButtonSwap = False
        Me.lblVoucherCaption.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblVoucherCaption.SecondaryText = Nothing
        Me.lblVoucherCaption.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblVoucherCaption.Text = "Voucher"
        Me.lblVoucherCaption.Name = "lblVoucherCaption"
        '
        'lblVoucher
        '
        Me.lblVoucher.AutoSize = False
        Me.lblVoucher.DisableRightButtonSwap = False
        Me.lblVoucher.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblVoucher.SecondaryText = Nothing
        Me.lblVoucher.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblVoucher.Text = ""
        Me.lblVoucher.Name = "lblVoucher"
        '
        'lblFileCaption
        '
        Me.lblFileCaption.AutoSize = False
        Me.lblFileCaption.DisableRightButtonSwap = False
        Me.lblFileCaption.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblFileCaption.SecondaryText = Nothing
        Me.lblFileCaption.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblFileCaption.Text = "File"
        Me.lblFileCaption.Name = "lblFileCaption"
        '
        'txtFileName
        '
        Me.txtFileName.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Varchar
        Me.txtFileName.DecimalPlaces = 0
        Me.txtFileName.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtFileName.FocusBackColor = System.Drawing.Color.White
        Me.txtFileName.FocusForeColor = System.Drawing.Color.Black
        Me.txtFileName.InlineText = ""
        Me.txtFileName.IsNegativeAllowed = False
        Me.txtFileName.MaxLength = 260
        Me.txtFileName.MaxLines = 0.0R
        Me.txtFileName.MaxValue = 0.0R
        Me.txtFileName.MinValue = 0.0R
        Me.txtFileName.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtFileName.ShowSearchButton = False
        Me.txtFileName.SuppressNavigation = False
        Me.txtFileName.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.None
        Me.txtFileName.Name = "txtFileName"
        Me.txtFileName.TabIndex = 1
        '
        'btnBrowse
        '
        Me.btnBrowse.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnBrowse.FlatAppearance.BorderSize = 0
        Me.btnBrowse.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnBrowse.Text = "..."
        Me.btnBrowse.UseVisualStyleBackColor = False
        Me.btnBrowse.Name = "btnBrowse"
        Me.btnBrowse.TabIndex = 2
        '
        'lblStatus
        '
        Me.lblStatus.AutoSize = False
        Me.lblStatus.DisableRightButtonSwap = False
        Me.lblStatus.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblStatus.SecondaryText = Nothing
        Me.lblStatus.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblStatus.Text = ""
        Me.lblStatus.Name = "lblStatus"
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.btnOK, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.btnClose, 1, 0)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.TabIndex = 3
        '
        'btnOK
        '
        Me.btnOK.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnOK.FlatAppearance.BorderSize = 0
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnOK.Text = "&OK"
        Me.btnOK.UseVisualStyleBackColor = False
        Me.btnOK.Name = "btnOK"
        Me.btnOK.TabIndex = 4
        '
        'btnClose
        '
        Me.btnClose.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnClose.FlatAppearance.BorderSize = 0
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnClose.Text = "Close"
        Me.btnClose.UseVisualStyleBackColor = False
        Me.btnClose.Image = My.Resources.Resources.close21
        Me.btnClose.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnClose.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnClose.Name = "btnClose"
        Me.btnClose.TabIndex = 5
        '
        'frmImportExportJson
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 17.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(520, 180)
        Me.Controls.Add(Me.TableLayoutPanelDCS1)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.Name = "frmImportExportJson"
        Me.Text = "Voucher JSON"
        Me.CancelButton = Me.btnClose
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanelDCS1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableLayoutPanelDCS1 As DCSCustomControls.TableLayoutPanelDCS
    Friend WithEvents lblVoucherCaption As DCSCustomControls.LabelDCS
    Friend WithEvents lblVoucher As DCSCustomControls.LabelDCS
    Friend WithEvents lblFileCaption As DCSCustomControls.LabelDCS
    Friend WithEvents txtFileName As DCSCustomControls.TextBoxDCS
    Friend WithEvents btnBrowse As System.Windows.Forms.Button
    Friend WithEvents lblStatus As DCSCustomControls.LabelDCS
    Friend WithEvents TableLayoutPanel1 As DCSCustomControls.TableLayoutPanelDCS
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
End Class
