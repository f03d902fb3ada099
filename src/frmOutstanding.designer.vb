<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmOutstanding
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
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmOutstanding))
        Me.DGVItem = New System.Windows.Forms.DataGridView()
        Me.btnrefresh = New System.Windows.Forms.Button()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.lblStatus = New DCSCustomControls.LabelDCS()
        Me.btnPayment = New System.Windows.Forms.Button()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.lblBalance = New DCSCustomControls.LabelDCS()
        Me.cmbCDKeys = New DCSCustomControls.ComboBoxDCS()
        Me.btnStatusUpdate = New System.Windows.Forms.Button()
        CType(Me.DGVItem, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'DGVItem
        '
        Me.DGVItem.AllowUserToAddRows = False
        Me.DGVItem.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DGVItem.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.DisplayedCells
        Me.DGVItem.BackgroundColor = System.Drawing.Color.White
        Me.DGVItem.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        Me.DGVItem.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGVItem.DefaultCellStyle = DataGridViewCellStyle1
        Me.DGVItem.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnKeystroke
        Me.DGVItem.Location = New System.Drawing.Point(3, 51)
        Me.DGVItem.Name = "DGVItem"
        Me.DGVItem.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        Me.DGVItem.ShowEditingIcon = False
        Me.DGVItem.Size = New System.Drawing.Size(796, 308)
        Me.DGVItem.TabIndex = 53
        Me.DGVItem.TabStop = False
        '
        'btnrefresh
        '
        Me.btnrefresh.BackColor = System.Drawing.Color.Transparent
        Me.btnrefresh.FlatAppearance.BorderSize = 0
        Me.btnrefresh.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(2, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(153, Byte), Integer))
        Me.btnrefresh.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnrefresh.Image = CType(resources.GetObject("btnrefresh.Image"), System.Drawing.Image)
        Me.btnrefresh.Location = New System.Drawing.Point(388, -3)
        Me.btnrefresh.Name = "btnrefresh"
        Me.btnrefresh.Size = New System.Drawing.Size(98, 40)
        Me.btnrefresh.TabIndex = 56
        Me.btnrefresh.UseVisualStyleBackColor = False
        '
        'Timer1
        '
        Me.Timer1.Interval = 2000
        '
        'lblStatus
        '
        Me.lblStatus.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblStatus.DisableRightButtonSwap = False
        Me.lblStatus.Font = New System.Drawing.Font("Square721 BT", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStatus.Location = New System.Drawing.Point(3, 362)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.SecondaryText = Nothing
        Me.lblStatus.Size = New System.Drawing.Size(795, 26)
        Me.lblStatus.TabIndex = 57
        Me.lblStatus.Text = "Fetching bills and payment status. Please wait."
        Me.lblStatus.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnPayment
        '
        Me.btnPayment.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPayment.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPayment.Location = New System.Drawing.Point(336, 391)
        Me.btnPayment.Name = "btnPayment"
        Me.btnPayment.Size = New System.Drawing.Size(150, 41)
        Me.btnPayment.TabIndex = 58
        Me.btnPayment.Text = "Pay Bills"
        Me.btnPayment.UseVisualStyleBackColor = True
        '
        'btnClose
        '
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnClose.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClose.Location = New System.Drawing.Point(648, 391)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(150, 41)
        Me.btnClose.TabIndex = 59
        Me.btnClose.Text = "Close"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'lblBalance
        '
        Me.lblBalance.BackColor = System.Drawing.Color.Black
        Me.lblBalance.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblBalance.DisableRightButtonSwap = False
        Me.lblBalance.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblBalance.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBalance.ForeColor = System.Drawing.Color.White
        Me.lblBalance.Location = New System.Drawing.Point(12, 391)
        Me.lblBalance.Name = "lblBalance"
        Me.lblBalance.SecondaryText = Nothing
        Me.lblBalance.Size = New System.Drawing.Size(275, 41)
        Me.lblBalance.TabIndex = 60
        Me.lblBalance.Text = "00.00"
        Me.lblBalance.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmbCDKeys
        '
        Me.cmbCDKeys.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCDKeys.FocusBackColor = System.Drawing.Color.White
        Me.cmbCDKeys.FocusForeColor = System.Drawing.Color.Black
        Me.cmbCDKeys.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbCDKeys.FormattingEnabled = True
        Me.cmbCDKeys.Location = New System.Drawing.Point(3, 13)
        Me.cmbCDKeys.Margin = New System.Windows.Forms.Padding(0)
        Me.cmbCDKeys.Name = "cmbCDKeys"
        Me.cmbCDKeys.Size = New System.Drawing.Size(266, 24)
        Me.cmbCDKeys.StrictItemSelect = False
        Me.cmbCDKeys.SuppressNavigation = False
        Me.cmbCDKeys.TabIndex = 61
        '
        'btnStatusUpdate
        '
        Me.btnStatusUpdate.Enabled = False
        Me.btnStatusUpdate.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnStatusUpdate.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnStatusUpdate.Location = New System.Drawing.Point(492, 391)
        Me.btnStatusUpdate.Name = "btnStatusUpdate"
        Me.btnStatusUpdate.Size = New System.Drawing.Size(150, 41)
        Me.btnStatusUpdate.TabIndex = 62
        Me.btnStatusUpdate.Text = "Update Status"
        Me.btnStatusUpdate.UseVisualStyleBackColor = True
        '
        'frmOutstanding
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(800, 433)
        Me.ControlBox = False
        Me.Controls.Add(Me.btnStatusUpdate)
        Me.Controls.Add(Me.cmbCDKeys)
        Me.Controls.Add(Me.lblBalance)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnPayment)
        Me.Controls.Add(Me.lblStatus)
        Me.Controls.Add(Me.btnrefresh)
        Me.Controls.Add(Me.DGVItem)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmOutstanding"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Outstanding Bills"
        CType(Me.DGVItem, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents DGVItem As System.Windows.Forms.DataGridView
    Friend WithEvents btnrefresh As System.Windows.Forms.Button
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents lblStatus As DCSCustomControls.LabelDCS
    Friend WithEvents btnPayment As Button
    Friend WithEvents btnClose As Button
    Friend WithEvents lblBalance As DCSCustomControls.LabelDCS
    Friend WithEvents cmbCDKeys As DCSCustomControls.ComboBoxDCS
    Friend WithEvents btnStatusUpdate As System.Windows.Forms.Button
End Class
