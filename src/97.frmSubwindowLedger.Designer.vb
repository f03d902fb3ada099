<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmsubWindowLedger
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
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblItemCode = New DCSCustomControls.LabelDCS()
        Me.cboSearchType = New DCSCustomControls.ComboBoxDCS()
        Me.Label1 = New DCSCustomControls.LabelDCS()
        Me.lblcaption = New DCSCustomControls.LabelDCS()
        Me.DGVsearch = New System.Windows.Forms.DataGridView()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.btnEdit = New System.Windows.Forms.Button()
        Me.btnNew = New System.Windows.Forms.Button()
        Me.txtSearch = New DCSCustomControls.TextBoxDCS()
        Me.lblSearchCriteria = New DCSCustomControls.LabelDCS()
        Me.lblItemName = New DCSCustomControls.LabelDCS()
        Me.BTNaNALYSIS = New System.Windows.Forms.Button()
        Me.btnledger = New System.Windows.Forms.Button()
        Me.LabelDCS1 = New DCSCustomControls.LabelDCS()
        Me.optCustomer = New System.Windows.Forms.RadioButton()
        Me.optSupplier = New System.Windows.Forms.RadioButton()
        Me.panelSettings = New System.Windows.Forms.Panel()
        Me.cmdClose = New System.Windows.Forms.Button()
        Me.btnapply = New System.Windows.Forms.Button()
        Me.LabelDCS2 = New DCSCustomControls.LabelDCS()
        Me.LSTSettings = New DCSCustomControls.CheckedListBoxDCS()
        Me.btnSettings = New System.Windows.Forms.Button()
        CType(Me.DGVsearch, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panelSettings.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblItemCode
        '
        Me.lblItemCode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblItemCode.DisableRightButtonSwap = False
        Me.lblItemCode.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblItemCode.Location = New System.Drawing.Point(487, 28)
        Me.lblItemCode.Name = "lblItemCode"
        Me.lblItemCode.SecondaryText = Nothing
        Me.lblItemCode.Size = New System.Drawing.Size(230, 21)
        Me.lblItemCode.TabIndex = 28
        Me.lblItemCode.Text = "Party Code"
        Me.lblItemCode.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cboSearchType
        '
        Me.cboSearchType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSearchType.FocusBackColor = System.Drawing.Color.White
        Me.cboSearchType.FocusForeColor = System.Drawing.Color.Black
        Me.cboSearchType.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboSearchType.FormattingEnabled = True
        Me.cboSearchType.Items.AddRange(New Object() {"Anywhere"})
        Me.cboSearchType.Location = New System.Drawing.Point(3, 28)
        Me.cboSearchType.Margin = New System.Windows.Forms.Padding(3, 7, 3, 7)
        Me.cboSearchType.Name = "cboSearchType"
        Me.cboSearchType.Size = New System.Drawing.Size(136, 25)
        Me.cboSearchType.StrictItemSelect = False
        Me.cboSearchType.SuppressNavigation = False
        Me.cboSearchType.TabIndex = 2
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.DisableRightButtonSwap = False
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(-281, -44)
        Me.Label1.Name = "Label1"
        Me.Label1.SecondaryText = Nothing
        Me.Label1.Size = New System.Drawing.Size(93, 17)
        Me.Label1.TabIndex = 25
        Me.Label1.Text = "Search Criteria"
        '
        'lblcaption
        '
        Me.lblcaption.AutoSize = True
        Me.lblcaption.DisableRightButtonSwap = False
        Me.lblcaption.Location = New System.Drawing.Point(-126, -44)
        Me.lblcaption.Name = "lblcaption"
        Me.lblcaption.SecondaryText = Nothing
        Me.lblcaption.Size = New System.Drawing.Size(72, 17)
        Me.lblcaption.TabIndex = 26
        Me.lblcaption.Text = "Item Name"
        '
        'DGVsearch
        '
        Me.DGVsearch.BackgroundColor = System.Drawing.Color.PaleTurquoise
        Me.DGVsearch.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.DGVsearch.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        Me.DGVsearch.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVsearch.Location = New System.Drawing.Point(3, 58)
        Me.DGVsearch.Margin = New System.Windows.Forms.Padding(3, 9, 3, 9)
        Me.DGVsearch.MinimumSize = New System.Drawing.Size(19, 0)
        Me.DGVsearch.Name = "DGVsearch"
        Me.DGVsearch.ReadOnly = True
        Me.DGVsearch.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        Me.DGVsearch.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGVsearch.Size = New System.Drawing.Size(814, 320)
        Me.DGVsearch.TabIndex = 9
        '
        'btnClose
        '
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.FlatAppearance.BorderSize = 0
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnClose.Image = My.Resources.Resources.close_NW
        Me.btnClose.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnClose.Location = New System.Drawing.Point(823, 65)
        Me.btnClose.Margin = New System.Windows.Forms.Padding(3, 7, 3, 7)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(85, 52)
        Me.btnClose.TabIndex = 8
        Me.btnClose.Text = "Close[ESC]"
        Me.btnClose.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'btnEdit
        '
        Me.btnEdit.FlatAppearance.BorderSize = 0
        Me.btnEdit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnEdit.Image = My.Resources.Resources.edit21
        Me.btnEdit.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnEdit.Location = New System.Drawing.Point(823, 193)
        Me.btnEdit.Margin = New System.Windows.Forms.Padding(3, 7, 3, 7)
        Me.btnEdit.Name = "btnEdit"
        Me.btnEdit.Size = New System.Drawing.Size(85, 52)
        Me.btnEdit.TabIndex = 7
        Me.btnEdit.Text = "Edit [F4]"
        Me.btnEdit.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnEdit.UseVisualStyleBackColor = True
        '
        'btnNew
        '
        Me.btnNew.FlatAppearance.BorderSize = 0
        Me.btnNew.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnNew.Image = My.Resources.Resources.new1
        Me.btnNew.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnNew.Location = New System.Drawing.Point(823, 129)
        Me.btnNew.Margin = New System.Windows.Forms.Padding(3, 7, 3, 7)
        Me.btnNew.Name = "btnNew"
        Me.btnNew.Size = New System.Drawing.Size(85, 52)
        Me.btnNew.TabIndex = 6
        Me.btnNew.Text = "New [F3]"
        Me.btnNew.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnNew.UseVisualStyleBackColor = True
        '
        'txtSearch
        '
        Me.txtSearch.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.All
        Me.txtSearch.DecimalPlaces = 0
        Me.txtSearch.FocusBackColor = System.Drawing.Color.White
        Me.txtSearch.FocusForeColor = System.Drawing.Color.Black
        Me.txtSearch.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtSearch.ForeColor = System.Drawing.Color.Silver
        Me.txtSearch.InlineText = Nothing
        Me.txtSearch.IsNegativeAllowed = False
        Me.txtSearch.Location = New System.Drawing.Point(150, 28)
        Me.txtSearch.Margin = New System.Windows.Forms.Padding(3, 7, 3, 7)
        Me.txtSearch.MaxLines = 0R
        Me.txtSearch.MaxValue = 0R
        Me.txtSearch.MinValue = 0R
        Me.txtSearch.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtSearch.Name = "txtSearch"
        Me.txtSearch.ShowSearchButton = False
        Me.txtSearch.Size = New System.Drawing.Size(326, 25)
        Me.txtSearch.SuppressNavigation = False
        Me.txtSearch.TabIndex = 1
        Me.txtSearch.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtSearch.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.None
        '
        'lblSearchCriteria
        '
        Me.lblSearchCriteria.AutoSize = True
        Me.lblSearchCriteria.DisableRightButtonSwap = False
        Me.lblSearchCriteria.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSearchCriteria.Location = New System.Drawing.Point(0, 4)
        Me.lblSearchCriteria.Name = "lblSearchCriteria"
        Me.lblSearchCriteria.SecondaryText = Nothing
        Me.lblSearchCriteria.Size = New System.Drawing.Size(93, 17)
        Me.lblSearchCriteria.TabIndex = 1
        Me.lblSearchCriteria.Text = "Search Criteria"
        '
        'lblItemName
        '
        Me.lblItemName.DisableRightButtonSwap = False
        Me.lblItemName.Location = New System.Drawing.Point(250, 4)
        Me.lblItemName.Name = "lblItemName"
        Me.lblItemName.SecondaryText = Nothing
        Me.lblItemName.Size = New System.Drawing.Size(467, 22)
        Me.lblItemName.TabIndex = 3
        Me.lblItemName.Text = "Party Name"
        Me.lblItemName.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'BTNaNALYSIS
        '
        Me.BTNaNALYSIS.FlatAppearance.BorderSize = 0
        Me.BTNaNALYSIS.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BTNaNALYSIS.Image = My.Resources.Resources.bugjet
        Me.BTNaNALYSIS.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BTNaNALYSIS.Location = New System.Drawing.Point(823, 257)
        Me.BTNaNALYSIS.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.BTNaNALYSIS.Name = "BTNaNALYSIS"
        Me.BTNaNALYSIS.Size = New System.Drawing.Size(85, 52)
        Me.BTNaNALYSIS.TabIndex = 29
        Me.BTNaNALYSIS.Text = "AnalysisF6"
        Me.BTNaNALYSIS.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BTNaNALYSIS.UseVisualStyleBackColor = True
        '
        'btnledger
        '
        Me.btnledger.FlatAppearance.BorderSize = 0
        Me.btnledger.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnledger.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnledger.Location = New System.Drawing.Point(823, 321)
        Me.btnledger.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnledger.Name = "btnledger"
        Me.btnledger.Size = New System.Drawing.Size(85, 52)
        Me.btnledger.TabIndex = 30
        Me.btnledger.Text = "Ledger [F7]"
        Me.btnledger.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnledger.UseVisualStyleBackColor = True
        '
        'LabelDCS1
        '
        Me.LabelDCS1.AutoSize = True
        Me.LabelDCS1.DisableRightButtonSwap = False
        Me.LabelDCS1.Location = New System.Drawing.Point(153, 9)
        Me.LabelDCS1.Name = "LabelDCS1"
        Me.LabelDCS1.SecondaryText = Nothing
        Me.LabelDCS1.Size = New System.Drawing.Size(226, 17)
        Me.LabelDCS1.TabIndex = 31
        Me.LabelDCS1.Text = "Party Details   [F8 to refresh window ]"
        Me.LabelDCS1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'optCustomer
        '
        Me.optCustomer.AutoSize = True
        Me.optCustomer.Location = New System.Drawing.Point(781, 8)
        Me.optCustomer.Name = "optCustomer"
        Me.optCustomer.Size = New System.Drawing.Size(110, 21)
        Me.optCustomer.TabIndex = 32
        Me.optCustomer.TabStop = True
        Me.optCustomer.Text = "Customer[F12]"
        Me.optCustomer.UseVisualStyleBackColor = True
        '
        'optSupplier
        '
        Me.optSupplier.AutoSize = True
        Me.optSupplier.Location = New System.Drawing.Point(781, 32)
        Me.optSupplier.Name = "optSupplier"
        Me.optSupplier.Size = New System.Drawing.Size(102, 21)
        Me.optSupplier.TabIndex = 33
        Me.optSupplier.TabStop = True
        Me.optSupplier.Text = "Supplier[F12]"
        Me.optSupplier.UseVisualStyleBackColor = True
        '
        'panelSettings
        '
        Me.panelSettings.AutoScroll = True
        Me.panelSettings.Controls.Add(Me.cmdClose)
        Me.panelSettings.Controls.Add(Me.btnapply)
        Me.panelSettings.Controls.Add(Me.LabelDCS2)
        Me.panelSettings.Controls.Add(Me.LSTSettings)
        Me.panelSettings.Location = New System.Drawing.Point(530, 65)
        Me.panelSettings.MinimumSize = New System.Drawing.Size(130, 300)
        Me.panelSettings.Name = "panelSettings"
        Me.panelSettings.Size = New System.Drawing.Size(278, 300)
        Me.panelSettings.TabIndex = 34
        Me.panelSettings.Visible = False
        '
        'cmdClose
        '
        Me.cmdClose.Image = My.Resources.Resources.close_NW
        Me.cmdClose.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdClose.Location = New System.Drawing.Point(133, 263)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(116, 27)
        Me.cmdClose.TabIndex = 5
        Me.cmdClose.Text = "Close"
        Me.cmdClose.UseVisualStyleBackColor = True
        '
        'btnapply
        '
        Me.btnapply.Image = My.Resources.Resources.ok3030
        Me.btnapply.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnapply.Location = New System.Drawing.Point(11, 263)
        Me.btnapply.Name = "btnapply"
        Me.btnapply.Size = New System.Drawing.Size(116, 27)
        Me.btnapply.TabIndex = 4
        Me.btnapply.Text = "Apply"
        Me.btnapply.UseVisualStyleBackColor = True
        '
        'LabelDCS2
        '
        Me.LabelDCS2.AutoSize = True
        Me.LabelDCS2.DisableRightButtonSwap = False
        Me.LabelDCS2.Location = New System.Drawing.Point(8, 7)
        Me.LabelDCS2.Name = "LabelDCS2"
        Me.LabelDCS2.SecondaryText = Nothing
        Me.LabelDCS2.Size = New System.Drawing.Size(85, 17)
        Me.LabelDCS2.TabIndex = 3
        Me.LabelDCS2.Text = "FieldsToshow"
        '
        'LSTSettings
        '
        Me.LSTSettings.CheckOnClick = True
        Me.LSTSettings.FocusBackColor = System.Drawing.Color.White
        Me.LSTSettings.FocusForeColor = System.Drawing.Color.Black
        Me.LSTSettings.FormattingEnabled = True
        Me.LSTSettings.Location = New System.Drawing.Point(3, 33)
        Me.LSTSettings.Name = "LSTSettings"
        Me.LSTSettings.Size = New System.Drawing.Size(269, 224)
        Me.LSTSettings.StrictItemSelect = False
        Me.LSTSettings.TabIndex = 2
        '
        'btnSettings
        '
        Me.btnSettings.FlatAppearance.BorderSize = 0
        Me.btnSettings.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSettings.Image = My.Resources.Resources.setting3030
        Me.btnSettings.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnSettings.Location = New System.Drawing.Point(739, 7)
        Me.btnSettings.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.btnSettings.Name = "btnSettings"
        Me.btnSettings.Size = New System.Drawing.Size(36, 46)
        Me.btnSettings.TabIndex = 35
        Me.btnSettings.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnSettings.UseVisualStyleBackColor = True
        '
        'frmsubWindowLedger
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 17.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(911, 378)
        Me.Controls.Add(Me.btnSettings)
        Me.Controls.Add(Me.panelSettings)
        Me.Controls.Add(Me.optSupplier)
        Me.Controls.Add(Me.optCustomer)
        Me.Controls.Add(Me.LabelDCS1)
        Me.Controls.Add(Me.btnledger)
        Me.Controls.Add(Me.BTNaNALYSIS)
        Me.Controls.Add(Me.DGVsearch)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnEdit)
        Me.Controls.Add(Me.btnNew)
        Me.Controls.Add(Me.txtSearch)
        Me.Controls.Add(Me.lblSearchCriteria)
        Me.Controls.Add(Me.lblItemName)
        Me.Controls.Add(Me.lblItemCode)
        Me.Controls.Add(Me.cboSearchType)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lblcaption)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Name = "frmsubWindowLedger"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Ledger/Customer/ Party View"
        Me.TopMost = True
        CType(Me.DGVsearch, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panelSettings.ResumeLayout(False)
        Me.panelSettings.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents cboSearchType As DCSCustomControls.ComboBoxDCS
    Friend WithEvents DGVsearch As System.Windows.Forms.DataGridView
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents btnEdit As System.Windows.Forms.Button
    Friend WithEvents btnNew As System.Windows.Forms.Button
    Friend WithEvents txtSearch As DCSCustomControls.TextBoxDCS
    Friend WithEvents lblItemCode As DCSCustomControls.LabelDCS
    Friend WithEvents Label1 As DCSCustomControls.LabelDCS
    Friend WithEvents lblcaption As DCSCustomControls.LabelDCS
    Friend WithEvents lblSearchCriteria As DCSCustomControls.LabelDCS
    Friend WithEvents lblItemName As DCSCustomControls.LabelDCS
    Friend WithEvents BTNaNALYSIS As System.Windows.Forms.Button
    Friend WithEvents btnledger As System.Windows.Forms.Button
    Friend WithEvents LabelDCS1 As DCSCustomControls.LabelDCS
    Friend WithEvents optCustomer As System.Windows.Forms.RadioButton
    Friend WithEvents optSupplier As System.Windows.Forms.RadioButton
    Friend WithEvents panelSettings As System.Windows.Forms.Panel
    Friend WithEvents cmdClose As System.Windows.Forms.Button
    Friend WithEvents btnapply As System.Windows.Forms.Button
    Friend WithEvents LabelDCS2 As DCSCustomControls.LabelDCS
    Friend WithEvents LSTSettings As DCSCustomControls.CheckedListBoxDCS
    Friend WithEvents btnSettings As System.Windows.Forms.Button
End Class
