<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmColorPallete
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
        Me.TabControl1 = New TabControlWithoutHeader.Dotnetrix.Samples.VB.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.ColorPanel1 = New PJLControls.ColorPanel()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.ColorPanel2 = New PJLControls.ColorPanel()
        Me.CmdClose = New System.Windows.Forms.Button()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.MYColor = New System.Windows.Forms.PictureBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TXTr = New DCSCustomControls.TextBoxDCS()
        Me.TXTg = New DCSCustomControls.TextBoxDCS()
        Me.TXTB = New DCSCustomControls.TextBoxDCS()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        CType(Me.MYColor, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Location = New System.Drawing.Point(178, 9)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(425, 258)
        Me.TabControl1.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.ColorPanel1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 23)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(417, 231)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "System Colors"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'ColorPanel1
        '
        Me.ColorPanel1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.ColorPanel1.Color = System.Drawing.SystemColors.ActiveCaptionText
        Me.ColorPanel1.ColorSet = PJLControls.ColorSet.SystemColors
        Me.ColorPanel1.ColorWellSize = New System.Drawing.Size(25, 25)
        Me.ColorPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ColorPanel1.Location = New System.Drawing.Point(3, 3)
        Me.ColorPanel1.Name = "ColorPanel1"
        Me.ColorPanel1.Size = New System.Drawing.Size(402, 77)
        Me.ColorPanel1.TabIndex = 0
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.ColorPanel2)
        Me.TabPage2.Location = New System.Drawing.Point(4, 23)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(417, 231)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Web Colors"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'ColorPanel2
        '
        Me.ColorPanel2.ColorWellSize = New System.Drawing.Size(25, 25)
        Me.ColorPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ColorPanel2.Location = New System.Drawing.Point(3, 3)
        Me.ColorPanel2.Name = "ColorPanel2"
        Me.ColorPanel2.Size = New System.Drawing.Size(404, 229)
        Me.ColorPanel2.TabIndex = 0
        '
        'CmdClose
        '
        Me.CmdClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CmdClose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdClose.Image = My.Resources.Resources.close21
        Me.CmdClose.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CmdClose.Location = New System.Drawing.Point(390, 273)
        Me.CmdClose.Name = "CmdClose"
        Me.CmdClose.Size = New System.Drawing.Size(118, 35)
        Me.CmdClose.TabIndex = 29
        Me.CmdClose.Text = "Close"
        Me.CmdClose.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CmdClose.UseVisualStyleBackColor = True
        '
        'btnSave
        '
        Me.btnSave.BackColor = System.Drawing.Color.Transparent
        Me.btnSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSave.Image = My.Resources.Resources.save211
        Me.btnSave.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSave.Location = New System.Drawing.Point(266, 273)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(118, 35)
        Me.btnSave.TabIndex = 28
        Me.btnSave.Text = "Save Settings"
        Me.btnSave.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnSave.UseVisualStyleBackColor = False
        '
        'MYColor
        '
        Me.MYColor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.MYColor.Location = New System.Drawing.Point(12, 29)
        Me.MYColor.Name = "MYColor"
        Me.MYColor.Size = New System.Drawing.Size(160, 174)
        Me.MYColor.TabIndex = 30
        Me.MYColor.TabStop = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(9, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(76, 13)
        Me.Label1.TabIndex = 31
        Me.Label1.Text = "Selected Color"
        '
        'TXTr
        '
        Me.TXTr.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Number
        Me.TXTr.DecimalPlaces = 0
        Me.TXTr.FocusBackColor = System.Drawing.Color.White
        Me.TXTr.FocusForeColor = System.Drawing.Color.Black
        Me.TXTr.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic)
        Me.TXTr.ForeColor = System.Drawing.Color.Silver
        Me.TXTr.InlineText = Nothing
        Me.TXTr.IsNegativeAllowed = False
        Me.TXTr.Location = New System.Drawing.Point(96, 219)
        Me.TXTr.MaxLines = 0R
        Me.TXTr.MaxValue = 0R
        Me.TXTr.MinValue = 0R
        Me.TXTr.MyFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TXTr.Name = "TXTr"
        Me.TXTr.ShowSearchButton = False
        Me.TXTr.Size = New System.Drawing.Size(75, 20)
        Me.TXTr.SuppressNavigation = False
        Me.TXTr.TabIndex = 32
        Me.TXTr.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.LeftAlign
        '
        'TXTg
        '
        Me.TXTg.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Number
        Me.TXTg.DecimalPlaces = 0
        Me.TXTg.FocusBackColor = System.Drawing.Color.White
        Me.TXTg.FocusForeColor = System.Drawing.Color.Black
        Me.TXTg.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic)
        Me.TXTg.ForeColor = System.Drawing.Color.Silver
        Me.TXTg.InlineText = Nothing
        Me.TXTg.IsNegativeAllowed = False
        Me.TXTg.Location = New System.Drawing.Point(96, 247)
        Me.TXTg.MaxLines = 0R
        Me.TXTg.MaxValue = 0R
        Me.TXTg.MinValue = 0R
        Me.TXTg.MyFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TXTg.Name = "TXTg"
        Me.TXTg.ShowSearchButton = False
        Me.TXTg.Size = New System.Drawing.Size(75, 20)
        Me.TXTg.SuppressNavigation = False
        Me.TXTg.TabIndex = 33
        Me.TXTg.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.LeftAlign
        '
        'TXTB
        '
        Me.TXTB.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Number
        Me.TXTB.DecimalPlaces = 0
        Me.TXTB.FocusBackColor = System.Drawing.Color.White
        Me.TXTB.FocusForeColor = System.Drawing.Color.Black
        Me.TXTB.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic)
        Me.TXTB.ForeColor = System.Drawing.Color.Silver
        Me.TXTB.InlineText = Nothing
        Me.TXTB.IsNegativeAllowed = False
        Me.TXTB.Location = New System.Drawing.Point(96, 273)
        Me.TXTB.MaxLines = 0R
        Me.TXTB.MaxValue = 0R
        Me.TXTB.MinValue = 0R
        Me.TXTB.MyFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TXTB.Name = "TXTB"
        Me.TXTB.ShowSearchButton = False
        Me.TXTB.Size = New System.Drawing.Size(75, 20)
        Me.TXTB.SuppressNavigation = False
        Me.TXTB.TabIndex = 34
        Me.TXTB.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.LeftAlign
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(58, 222)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(27, 13)
        Me.Label2.TabIndex = 35
        Me.Label2.Text = "Red"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(49, 250)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(36, 13)
        Me.Label3.TabIndex = 36
        Me.Label3.Text = "Green"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(58, 276)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(28, 13)
        Me.Label4.TabIndex = 37
        Me.Label4.Text = "Blue"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'frmColorPallete
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(606, 320)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.TXTB)
        Me.Controls.Add(Me.TXTg)
        Me.Controls.Add(Me.TXTr)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.MYColor)
        Me.Controls.Add(Me.CmdClose)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.TabControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "frmColorPallete"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Color Selector DCS Ixrilia"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        CType(Me.MYColor, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TabControl1 As TabControlWithoutHeader.Dotnetrix.Samples.VB.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents CmdClose As System.Windows.Forms.Button
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents ColorPanel1 As PJLControls.ColorPanel
    Friend WithEvents MYColor As System.Windows.Forms.PictureBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ColorPanel2 As PJLControls.ColorPanel
    Friend WithEvents TXTr As DCSCustomControls.TextBoxDCS
    Friend WithEvents TXTg As DCSCustomControls.TextBoxDCS
    Friend WithEvents TXTB As DCSCustomControls.TextBoxDCS
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
End Class
