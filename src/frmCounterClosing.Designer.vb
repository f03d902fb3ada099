<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCounterClosing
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
        Me.lblVchTypeCaption = New DCSCustomControls.LabelDCS()
        Me.lblVchType = New DCSCustomControls.LabelDCS()
        Me.lblDateCaption = New DCSCustomControls.LabelDCS()
        Me.dtpDate = New DCSCustomControls.DateTimePickerDCS()
        Me.DGVSummary = New System.Windows.Forms.DataGridView()
        Me.txtSummary = New DCSCustomControls.TextBoxDCS()
        Me.TableLayoutPanel1 = New DCSCustomControls.TableLayoutPanelDCS()
        Me.btnRefresh = New System.Windows.Forms.Button()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.TableLayoutPanelDCS1.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        CType(Me.DGVSummary, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TableLayoutPanelDCS1
        '
        Me.TableLayoutPanelDCS1.ColumnCount = 2
        Me.TableLayoutPanelDCS1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 150.0!))
        Me.TableLayoutPanelDCS1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanelDCS1.RowCount = 5
        Me.TableLayoutPanelDCS1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 34.0!))
        Me.TableLayoutPanelDCS1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 34.0!))
        Me.TableLayoutPanelDCS1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanelDCS1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 120.0!))
        Me.TableLayoutPanelDCS1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.TableLayoutPanelDCS1.Controls.Add(Me.lblVchTypeCaption, 0, 0)
        Me.TableLayoutPanelDCS1.Controls.Add(Me.lblVchType, 1, 0)
        Me.TableLayoutPanelDCS1.Controls.Add(Me.lblDateCaption, 0, 1)
        Me.TableLayoutPanelDCS1.Controls.Add(Me.dtpDate, 1, 1)
        Me.TableLayoutPanelDCS1.Controls.Add(Me.DGVSummary, 0, 2)
        Me.TableLayoutPanelDCS1.Controls.Add(Me.txtSummary, 0, 3)
        Me.TableLayoutPanelDCS1.Controls.Add(Me.TableLayoutPanel1, 0, 4)
        Me.TableLayoutPanelDCS1.SetColumnSpan(Me.DGVSummary, 2)
        Me.TableLayoutPanelDCS1.SetColumnSpan(Me.txtSummary, 2)
        Me.TableLayoutPanelDCS1.SetColumnSpan(Me.TableLayoutPanel1, 2)
        Me.TableLayoutPanelDCS1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanelDCS1.Name = "TableLayoutPanelDCS1"
        Me.TableLayoutPanelDCS1.TabIndex = 0
        '
        'lblVchTypeCaption
        '
        Me.lblVchTypeCaption.AutoSize = False
        Me.lblVchTypeCaption.DisableRightButtonSwap = False
        Me.lblVchTypeCaption.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblVchTypeCaption.SecondaryText = Nothing
        Me.lblVchTypeCaption.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblVchTypeCaption.Text = "Voucher Type"
        Me.lblVchTypeCaption.Name = "lblVchTypeCaption"
        '
        'lblVchType
        '
        Me.lblVchType.AutoSize = False
        Me.lblVchType.DisableRightButtonSwap = False
        Me.lblVchType.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblVchType.SecondaryText = Nothing
        Me.lblVchType.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblVchType.Text = ""
        Me.lblVchType.Name = "lblVchType"
        '
        'lblDateCaption
        '
        Me.lblDateCaption.AutoSize = False
        Me.lblDateCaption.DisableRightButtonSwap = False
        Me.lblDateCaption.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblDateCaption.SecondaryText = Nothing
        Me.lblDateCaption.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblDateCaption.Text = "Date"
        Me.lblDateCaption.Name = "lblDateCaption"
        '
        'dtpDate
        '
        Me.dtpDate.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dtpDate.FocusBackColor = System.Drawing.Color.White
        Me.dtpDate.FocusForeColor = System.Drawing.Color.Black
        Me.dtpDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpDate.CustomFormat = "dd/MMM/yyyy"
        Me.dtpDate.Name = "dtpDate"
        Me.dtpDate.TabIndex = 1
        '
        'DGVSummary
        '
        Me.DGVSummary.AllowUserToAddRows = False
        Me.DGVSummary.AllowUserToDeleteRows = False
        Me.DGVSummary.BackgroundColor = System.Drawing.Color.White
        Me.DGVSummary.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVSummary.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DGVSummary.RowHeadersVisible = False
        Me.DGVSummary.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGVSummary.ReadOnly = True
        Me.DGVSummary.Name = "DGVSummary"
        Me.DGVSummary.TabIndex = 2
        '
        'txtSummary
        '
        Me.txtSummary.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Varchar
        Me.txtSummary.DecimalPlaces = 0
        Me.txtSummary.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtSummary.FocusBackColor = System.Drawing.Color.White
        Me.txtSummary.FocusForeColor = System.Drawing.Color.Black
        Me.txtSummary.InlineText = ""
        Me.txtSummary.IsNegativeAllowed = False
        Me.txtSummary.MaxLength = 32000
        Me.txtSummary.MaxLines = 0.0R
        Me.txtSummary.MaxValue = 0.0R
        Me.txtSummary.MinValue = 0.0R
        Me.txtSummary.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtSummary.ShowSearchButton = False
        Me.txtSummary.SuppressNavigation = False
        Me.txtSummary.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.None
        Me.txtSummary.Multiline = True
        Me.txtSummary.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtSummary.ReadOnly = True
        Me.txtSummary.Name = "txtSummary"
        Me.txtSummary.TabIndex = 3
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.btnRefresh, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.btnClose, 1, 0)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.TabIndex = 4
        '
        'btnRefresh
        '
        Me.btnRefresh.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnRefresh.FlatAppearance.BorderSize = 0
        Me.btnRefresh.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRefresh.Text = "&Refresh"
        Me.btnRefresh.UseVisualStyleBackColor = False
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.TabIndex = 5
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
        Me.btnClose.TabIndex = 6
        '
        'frmCounterClosing
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 17.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(620, 480)
        Me.Controls.Add(Me.TableLayoutPanelDCS1)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.Name = "frmCounterClosing"
        Me.Text = "Counter Closing"
        Me.CancelButton = Me.btnClose
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        CType(Me.DGVSummary, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanelDCS1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableLayoutPanelDCS1 As DCSCustomControls.TableLayoutPanelDCS
    Friend WithEvents lblVchTypeCaption As DCSCustomControls.LabelDCS
    Friend WithEvents lblVchType As DCSCustomControls.LabelDCS
    Friend WithEvents lblDateCaption As DCSCustomControls.LabelDCS
    Friend WithEvents dtpDate As DCSCustomControls.DateTimePickerDCS
    Friend WithEvents DGVSummary As System.Windows.Forms.DataGridView
    Friend WithEvents txtSummary As DCSCustomControls.TextBoxDCS
    Friend WithEvents TableLayoutPanel1 As DCSCustomControls.TableLayoutPanelDCS
    Friend WithEvents btnRefresh As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
End Class
