<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBarCode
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
        Me.rdbSearchBarcode = New System.Windows.Forms.RadioButton()
        Me.rdbSearchItem = New System.Windows.Forms.RadioButton()
        Me.txtSearchBarcode = New DCSCustomControls.TextBoxDCS()
        Me.lblVoucher = New DCSCustomControls.LabelDCS()
        Me.lblScheme = New DCSCustomControls.LabelDCS()
        Me.cboScheme = New DCSCustomControls.ComboBoxDCS()
        Me.lblTotalLabels = New DCSCustomControls.LabelDCS()
        Me.DGVBarcode = New System.Windows.Forms.DataGridView()
        Me.TableLayoutPanel1 = New DCSCustomControls.TableLayoutPanelDCS()
        Me.btnPrint = New System.Windows.Forms.Button()
        Me.btnClear = New System.Windows.Forms.Button()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.TableLayoutPanelDCS1.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        CType(Me.DGVBarcode, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TableLayoutPanelDCS1
        '
        Me.TableLayoutPanelDCS1.ColumnCount = 4
        Me.TableLayoutPanelDCS1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 150.0!))
        Me.TableLayoutPanelDCS1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 150.0!))
        Me.TableLayoutPanelDCS1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanelDCS1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 200.0!))
        Me.TableLayoutPanelDCS1.RowCount = 4
        Me.TableLayoutPanelDCS1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 34.0!))
        Me.TableLayoutPanelDCS1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 34.0!))
        Me.TableLayoutPanelDCS1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanelDCS1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.TableLayoutPanelDCS1.Controls.Add(Me.rdbSearchBarcode, 0, 0)
        Me.TableLayoutPanelDCS1.Controls.Add(Me.rdbSearchItem, 1, 0)
        Me.TableLayoutPanelDCS1.Controls.Add(Me.txtSearchBarcode, 2, 0)
        Me.TableLayoutPanelDCS1.Controls.Add(Me.lblVoucher, 3, 0)
        Me.TableLayoutPanelDCS1.Controls.Add(Me.lblScheme, 0, 1)
        Me.TableLayoutPanelDCS1.Controls.Add(Me.cboScheme, 1, 1)
        Me.TableLayoutPanelDCS1.Controls.Add(Me.lblTotalLabels, 3, 1)
        Me.TableLayoutPanelDCS1.Controls.Add(Me.DGVBarcode, 0, 2)
        Me.TableLayoutPanelDCS1.Controls.Add(Me.TableLayoutPanel1, 0, 3)
        Me.TableLayoutPanelDCS1.SetColumnSpan(Me.cboScheme, 2)
        Me.TableLayoutPanelDCS1.SetColumnSpan(Me.DGVBarcode, 4)
        Me.TableLayoutPanelDCS1.SetColumnSpan(Me.TableLayoutPanel1, 4)
        Me.TableLayoutPanelDCS1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanelDCS1.Name = "TableLayoutPanelDCS1"
        Me.TableLayoutPanelDCS1.TabIndex = 0
        '
        'rdbSearchBarcode
        '
        Me.rdbSearchBarcode.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rdbSearchBarcode.Text = "Barcode"
        Me.rdbSearchBarcode.UseVisualStyleBackColor = True
        Me.rdbSearchBarcode.Checked = True
        Me.rdbSearchBarcode.Name = "rdbSearchBarcode"
        Me.rdbSearchBarcode.TabIndex = 1
        '
        'rdbSearchItem
        '
        Me.rdbSearchItem.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rdbSearchItem.Text = "Item Code / Name"
        Me.rdbSearchItem.UseVisualStyleBackColor = True
        Me.rdbSearchItem.Name = "rdbSearchItem"
        Me.rdbSearchItem.TabIndex = 2
        '
        'txtSearchBarcode
        '
        Me.txtSearchBarcode.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Varchar
        Me.txtSearchBarcode.DecimalPlaces = 0
        Me.txtSearchBarcode.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtSearchBarcode.FocusBackColor = System.Drawing.Color.White
        Me.txtSearchBarcode.FocusForeColor = System.Drawing.Color.Black
        Me.txtSearchBarcode.InlineText = "Search and press Enter"
        Me.txtSearchBarcode.IsNegativeAllowed = False
        Me.txtSearchBarcode.MaxLength = 100
        Me.txtSearchBarcode.MaxLines = 0.0R
        Me.txtSearchBarcode.MaxValue = 0.0R
        Me.txtSearchBarcode.MinValue = 0.0R
        Me.txtSearchBarcode.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtSearchBarcode.ShowSearchButton = True
        Me.txtSearchBarcode.SuppressNavigation = False
        Me.txtSearchBarcode.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.None
        Me.txtSearchBarcode.Name = "txtSearchBarcode"
        Me.txtSearchBarcode.TabIndex = 3
        '
        'lblVoucher
        '
        Me.lblVoucher.AutoSize = False
        Me.lblVoucher.DisableRightButtonSwap = False
        Me.lblVoucher.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblVoucher.SecondaryText = Nothing
        Me.lblVoucher.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblVoucher.Text = ""
        Me.lblVoucher.Name = "lblVoucher"
        '
        'lblScheme
        '
        Me.lblScheme.AutoSize = False
        Me.lblScheme.DisableRightButtonSwap = False
        Me.lblScheme.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblScheme.SecondaryText = Nothing
        Me.lblScheme.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblScheme.Text = "Label Design"
        Me.lblScheme.Name = "lblScheme"
        '
        'cboScheme
        '
        Me.cboScheme.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cboScheme.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboScheme.FocusBackColor = System.Drawing.Color.White
        Me.cboScheme.FocusForeColor = System.Drawing.Color.Black
        Me.cboScheme.FormattingEnabled = True
        Me.cboScheme.StrictItemSelect = False
        Me.cboScheme.SuppressNavigation = False
        Me.cboScheme.Name = "cboScheme"
        Me.cboScheme.TabIndex = 4
        '
        'lblTotalLabels
        '
        Me.lblTotalLabels.AutoSize = False
        Me.lblTotalLabels.DisableRightButtonSwap = False
        Me.lblTotalLabels.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblTotalLabels.SecondaryText = Nothing
        Me.lblTotalLabels.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblTotalLabels.Text = ""
        Me.lblTotalLabels.Name = "lblTotalLabels"
        '
        'DGVBarcode
        '
        Me.DGVBarcode.AllowUserToAddRows = False
        Me.DGVBarcode.AllowUserToDeleteRows = False
        Me.DGVBarcode.BackgroundColor = System.Drawing.Color.White
        Me.DGVBarcode.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVBarcode.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DGVBarcode.RowHeadersVisible = False
        Me.DGVBarcode.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.DGVBarcode.Name = "DGVBarcode"
        Me.DGVBarcode.TabIndex = 5
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 3
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.34!))
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.btnPrint, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.btnClear, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.btnClose, 2, 0)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.TabIndex = 6
        '
        'btnPrint
        '
        Me.btnPrint.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnPrint.FlatAppearance.BorderSize = 0
        Me.btnPrint.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPrint.Text = "&Print [F5]"
        Me.btnPrint.UseVisualStyleBackColor = False
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.TabIndex = 7
        '
        'btnClear
        '
        Me.btnClear.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnClear.FlatAppearance.BorderSize = 0
        Me.btnClear.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnClear.Text = "C&lear"
        Me.btnClear.UseVisualStyleBackColor = False
        Me.btnClear.Name = "btnClear"
        Me.btnClear.TabIndex = 8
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
        Me.btnClose.TabIndex = 9
        '
        'frmBarCode
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 17.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(860, 520)
        Me.Controls.Add(Me.TableLayoutPanelDCS1)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Sizable
        Me.KeyPreview = True
        Me.Name = "frmBarCode"
        Me.Text = "Barcode Manager"
        CType(Me.DGVBarcode, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanelDCS1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableLayoutPanelDCS1 As DCSCustomControls.TableLayoutPanelDCS
    Friend WithEvents rdbSearchBarcode As System.Windows.Forms.RadioButton
    Friend WithEvents rdbSearchItem As System.Windows.Forms.RadioButton
    Friend WithEvents txtSearchBarcode As DCSCustomControls.TextBoxDCS
    Friend WithEvents lblVoucher As DCSCustomControls.LabelDCS
    Friend WithEvents lblScheme As DCSCustomControls.LabelDCS
    Friend WithEvents cboScheme As DCSCustomControls.ComboBoxDCS
    Friend WithEvents lblTotalLabels As DCSCustomControls.LabelDCS
    Friend WithEvents DGVBarcode As System.Windows.Forms.DataGridView
    Friend WithEvents TableLayoutPanel1 As DCSCustomControls.TableLayoutPanelDCS
    Friend WithEvents btnPrint As System.Windows.Forms.Button
    Friend WithEvents btnClear As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
End Class
