<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmWidgetSettings
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.ToggleSwitch1 = New JCS.ToggleSwitch()
        Me.LabelDCS1 = New System.Windows.Forms.Label()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.ToggleSwitch9 = New JCS.ToggleSwitch()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.ToggleSwitch8 = New JCS.ToggleSwitch()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.ToggleSwitch7 = New JCS.ToggleSwitch()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.ToggleSwitch6 = New JCS.ToggleSwitch()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.ToggleSwitch5 = New JCS.ToggleSwitch()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.ToggleSwitch4 = New JCS.ToggleSwitch()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ToggleSwitch3 = New JCS.ToggleSwitch()
        Me.ToggleSwitch2 = New JCS.ToggleSwitch()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToggleSwitch1
        '
        Me.ToggleSwitch1.Location = New System.Drawing.Point(303, 4)
        Me.ToggleSwitch1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.ToggleSwitch1.Name = "ToggleSwitch1"
        Me.ToggleSwitch1.OffFont = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToggleSwitch1.OffText = "Disabled"
        Me.ToggleSwitch1.OnFont = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToggleSwitch1.OnText = "Enabled"
        Me.ToggleSwitch1.Size = New System.Drawing.Size(186, 22)
        Me.ToggleSwitch1.Style = JCS.ToggleSwitch.ToggleSwitchStyle.OSX
        Me.ToggleSwitch1.TabIndex = 0
        '
        'LabelDCS1
        '
        Me.LabelDCS1.Location = New System.Drawing.Point(3, 0)
        Me.LabelDCS1.Name = "LabelDCS1"
        Me.LabelDCS1.Size = New System.Drawing.Size(265, 21)
        Me.LabelDCS1.TabIndex = 1
        Me.LabelDCS1.Text = "Show Cash & Bank Ledger Balance"
        Me.LabelDCS1.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.AutoScroll = True
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 60.32064!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 39.67936!))
        Me.TableLayoutPanel1.Controls.Add(Me.Label8, 0, 8)
        Me.TableLayoutPanel1.Controls.Add(Me.ToggleSwitch9, 1, 8)
        Me.TableLayoutPanel1.Controls.Add(Me.Label7, 0, 7)
        Me.TableLayoutPanel1.Controls.Add(Me.ToggleSwitch8, 1, 7)
        Me.TableLayoutPanel1.Controls.Add(Me.Label6, 0, 6)
        Me.TableLayoutPanel1.Controls.Add(Me.ToggleSwitch7, 1, 6)
        Me.TableLayoutPanel1.Controls.Add(Me.Label5, 0, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.ToggleSwitch6, 1, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.Label4, 0, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.ToggleSwitch5, 1, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.Label3, 0, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.ToggleSwitch4, 1, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.Label2, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.ToggleSwitch3, 1, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.ToggleSwitch2, 1, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.LabelDCS1, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Label1, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.ToggleSwitch1, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.TableLayoutPanel2, 0, 9)
        Me.TableLayoutPanel1.Controls.Add(Me.Button1, 1, 10)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 11
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 118.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 12.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(499, 426)
        Me.TableLayoutPanel1.TabIndex = 2
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(3, 240)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(265, 21)
        Me.Label8.TabIndex = 17
        Me.Label8.Text = "Number of Items below ROL"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'ToggleSwitch9
        '
        Me.ToggleSwitch9.Location = New System.Drawing.Point(303, 244)
        Me.ToggleSwitch9.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.ToggleSwitch9.Name = "ToggleSwitch9"
        Me.ToggleSwitch9.OffFont = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToggleSwitch9.OffText = "Disabled"
        Me.ToggleSwitch9.OnFont = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToggleSwitch9.OnText = "Enabled"
        Me.ToggleSwitch9.Size = New System.Drawing.Size(186, 22)
        Me.ToggleSwitch9.Style = JCS.ToggleSwitch.ToggleSwitchStyle.OSX
        Me.ToggleSwitch9.TabIndex = 16
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(3, 210)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(265, 21)
        Me.Label7.TabIndex = 15
        Me.Label7.Text = "Show Pending Delivery Notes"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'ToggleSwitch8
        '
        Me.ToggleSwitch8.Location = New System.Drawing.Point(303, 214)
        Me.ToggleSwitch8.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.ToggleSwitch8.Name = "ToggleSwitch8"
        Me.ToggleSwitch8.OffFont = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToggleSwitch8.OffText = "Disabled"
        Me.ToggleSwitch8.OnFont = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToggleSwitch8.OnText = "Enabled"
        Me.ToggleSwitch8.Size = New System.Drawing.Size(186, 22)
        Me.ToggleSwitch8.Style = JCS.ToggleSwitch.ToggleSwitchStyle.OSX
        Me.ToggleSwitch8.TabIndex = 14
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(3, 180)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(265, 21)
        Me.Label6.TabIndex = 13
        Me.Label6.Text = "Show Todays Pending Orders"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'ToggleSwitch7
        '
        Me.ToggleSwitch7.Location = New System.Drawing.Point(303, 184)
        Me.ToggleSwitch7.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.ToggleSwitch7.Name = "ToggleSwitch7"
        Me.ToggleSwitch7.OffFont = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToggleSwitch7.OffText = "Disabled"
        Me.ToggleSwitch7.OnFont = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToggleSwitch7.OnText = "Enabled"
        Me.ToggleSwitch7.Size = New System.Drawing.Size(186, 22)
        Me.ToggleSwitch7.Style = JCS.ToggleSwitch.ToggleSwitchStyle.OSX
        Me.ToggleSwitch7.TabIndex = 12
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(3, 150)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(265, 21)
        Me.Label5.TabIndex = 11
        Me.Label5.Text = "Show Pending Stock Requests"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'ToggleSwitch6
        '
        Me.ToggleSwitch6.Location = New System.Drawing.Point(303, 154)
        Me.ToggleSwitch6.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.ToggleSwitch6.Name = "ToggleSwitch6"
        Me.ToggleSwitch6.OffFont = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToggleSwitch6.OffText = "Disabled"
        Me.ToggleSwitch6.OnFont = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToggleSwitch6.OnText = "Enabled"
        Me.ToggleSwitch6.Size = New System.Drawing.Size(186, 22)
        Me.ToggleSwitch6.Style = JCS.ToggleSwitch.ToggleSwitchStyle.OSX
        Me.ToggleSwitch6.TabIndex = 10
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(3, 120)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(265, 21)
        Me.Label4.TabIndex = 9
        Me.Label4.Text = "Show Cash & Bank Ledger Balance"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'ToggleSwitch5
        '
        Me.ToggleSwitch5.Location = New System.Drawing.Point(303, 124)
        Me.ToggleSwitch5.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.ToggleSwitch5.Name = "ToggleSwitch5"
        Me.ToggleSwitch5.OffFont = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToggleSwitch5.OffText = "Disabled"
        Me.ToggleSwitch5.OnFont = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToggleSwitch5.OnText = "Enabled"
        Me.ToggleSwitch5.Size = New System.Drawing.Size(186, 22)
        Me.ToggleSwitch5.Style = JCS.ToggleSwitch.ToggleSwitchStyle.OSX
        Me.ToggleSwitch5.TabIndex = 8
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(3, 90)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(265, 21)
        Me.Label3.TabIndex = 7
        Me.Label3.Text = "Show Waiting for Authorisation Entries"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'ToggleSwitch4
        '
        Me.ToggleSwitch4.Location = New System.Drawing.Point(303, 94)
        Me.ToggleSwitch4.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.ToggleSwitch4.Name = "ToggleSwitch4"
        Me.ToggleSwitch4.OffFont = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToggleSwitch4.OffText = "Disabled"
        Me.ToggleSwitch4.OnFont = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToggleSwitch4.OnText = "Enabled"
        Me.ToggleSwitch4.Size = New System.Drawing.Size(186, 22)
        Me.ToggleSwitch4.Style = JCS.ToggleSwitch.ToggleSwitchStyle.OSX
        Me.ToggleSwitch4.TabIndex = 6
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(3, 60)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(265, 21)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "Show Sales / Purchase Values"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'ToggleSwitch3
        '
        Me.ToggleSwitch3.Location = New System.Drawing.Point(303, 64)
        Me.ToggleSwitch3.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.ToggleSwitch3.Name = "ToggleSwitch3"
        Me.ToggleSwitch3.OffFont = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToggleSwitch3.OffText = "Disabled"
        Me.ToggleSwitch3.OnFont = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToggleSwitch3.OnText = "Enabled"
        Me.ToggleSwitch3.Size = New System.Drawing.Size(186, 22)
        Me.ToggleSwitch3.Style = JCS.ToggleSwitch.ToggleSwitchStyle.OSX
        Me.ToggleSwitch3.TabIndex = 4
        '
        'ToggleSwitch2
        '
        Me.ToggleSwitch2.Location = New System.Drawing.Point(303, 34)
        Me.ToggleSwitch2.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.ToggleSwitch2.Name = "ToggleSwitch2"
        Me.ToggleSwitch2.OffFont = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToggleSwitch2.OffText = "Disabled"
        Me.ToggleSwitch2.OnFont = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToggleSwitch2.OnText = "Enabled"
        Me.ToggleSwitch2.Size = New System.Drawing.Size(186, 22)
        Me.ToggleSwitch2.Style = JCS.ToggleSwitch.ToggleSwitchStyle.OSX
        Me.ToggleSwitch2.TabIndex = 2
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(3, 30)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(265, 21)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "Show Cheque Register"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.ColumnCount = 2
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel2.Controls.Add(Me.Label9, 0, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.Label10, 1, 0)
        Me.TableLayoutPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(3, 273)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 2
        Me.TableLayoutPanel1.SetRowSpan(Me.TableLayoutPanel2, 2)
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 13.33333!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 86.66666!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(294, 150)
        Me.TableLayoutPanel2.TabIndex = 18
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label9.Location = New System.Drawing.Point(3, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(141, 19)
        Me.Label9.TabIndex = 0
        Me.Label9.Text = "CostCentre"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label10.Location = New System.Drawing.Point(150, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(141, 19)
        Me.Label10.TabIndex = 1
        Me.Label10.Text = "User"
        '
        'Button1
        '
        Me.Button1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Button1.FlatAppearance.BorderSize = 0
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Location = New System.Drawing.Point(303, 391)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(193, 32)
        Me.Button1.TabIndex = 19
        Me.Button1.Text = "Save Settings"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'frmWidgetSettings
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 17.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(499, 426)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Name = "frmWidgetSettings"
        Me.Text = "WidgetSettings"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.TableLayoutPanel2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents ToggleSwitch1 As JCS.ToggleSwitch
    Friend WithEvents LabelDCS1 As Label
    Friend WithEvents TableLayoutPanel1 As TableLayoutPanel
    Friend WithEvents Label8 As Label
    Friend WithEvents ToggleSwitch9 As JCS.ToggleSwitch
    Friend WithEvents Label7 As Label
    Friend WithEvents ToggleSwitch8 As JCS.ToggleSwitch
    Friend WithEvents Label6 As Label
    Friend WithEvents ToggleSwitch7 As JCS.ToggleSwitch
    Friend WithEvents Label5 As Label
    Friend WithEvents ToggleSwitch6 As JCS.ToggleSwitch
    Friend WithEvents Label4 As Label
    Friend WithEvents ToggleSwitch5 As JCS.ToggleSwitch
    Friend WithEvents Label3 As Label
    Friend WithEvents ToggleSwitch4 As JCS.ToggleSwitch
    Friend WithEvents Label2 As Label
    Friend WithEvents ToggleSwitch3 As JCS.ToggleSwitch
    Friend WithEvents ToggleSwitch2 As JCS.ToggleSwitch
    Friend WithEvents Label1 As Label
    Friend WithEvents TableLayoutPanel2 As TableLayoutPanel
    Friend WithEvents Label9 As Label
    Friend WithEvents Label10 As Label
    Friend WithEvents Button1 As Button
End Class
