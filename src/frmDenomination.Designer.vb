<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDenomination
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDenomination))
        Me.TableLayoutPanelDCS1 = New DCSCustomControls.TableLayoutPanelDCS()
        Me.TableLayoutPanelDCS2 = New DCSCustomControls.TableLayoutPanelDCS()
        Me.btnMinus3 = New System.Windows.Forms.Button()
        Me.btnPlus3 = New System.Windows.Forms.Button()
        Me.txtDenomination5 = New DCSCustomControls.TextBoxDCS()
        Me.txtDenomination4 = New DCSCustomControls.TextBoxDCS()
        Me.btnPlus1 = New System.Windows.Forms.Button()
        Me.btnMinus1 = New System.Windows.Forms.Button()
        Me.lblDenomination1 = New DCSCustomControls.LabelDCS()
        Me.lblDenomination2 = New DCSCustomControls.LabelDCS()
        Me.lblDenomination3 = New DCSCustomControls.LabelDCS()
        Me.lblDenomination4 = New DCSCustomControls.LabelDCS()
        Me.lblDenomination5 = New DCSCustomControls.LabelDCS()
        Me.lblDenomination6 = New DCSCustomControls.LabelDCS()
        Me.lblDenomination7 = New DCSCustomControls.LabelDCS()
        Me.lblDenomination8 = New DCSCustomControls.LabelDCS()
        Me.txtDenomination1 = New DCSCustomControls.TextBoxDCS()
        Me.lblDenomination9 = New DCSCustomControls.LabelDCS()
        Me.lblDenomination10 = New DCSCustomControls.LabelDCS()
        Me.txtDenomination2 = New DCSCustomControls.TextBoxDCS()
        Me.btnPlus2 = New System.Windows.Forms.Button()
        Me.btnMinus2 = New System.Windows.Forms.Button()
        Me.btnMinus4 = New System.Windows.Forms.Button()
        Me.btnPlus4 = New System.Windows.Forms.Button()
        Me.txtDenomination3 = New DCSCustomControls.TextBoxDCS()
        Me.btnPlus5 = New System.Windows.Forms.Button()
        Me.btnMinus5 = New System.Windows.Forms.Button()
        Me.btnMinus6 = New System.Windows.Forms.Button()
        Me.txtDenomination6 = New DCSCustomControls.TextBoxDCS()
        Me.btnPlus6 = New System.Windows.Forms.Button()
        Me.btnMinus7 = New System.Windows.Forms.Button()
        Me.txtDenomination7 = New DCSCustomControls.TextBoxDCS()
        Me.btnPlus7 = New System.Windows.Forms.Button()
        Me.btnMinus8 = New System.Windows.Forms.Button()
        Me.txtDenomination8 = New DCSCustomControls.TextBoxDCS()
        Me.btnPlus8 = New System.Windows.Forms.Button()
        Me.btnMinus9 = New System.Windows.Forms.Button()
        Me.txtDenomination9 = New DCSCustomControls.TextBoxDCS()
        Me.btnPlus9 = New System.Windows.Forms.Button()
        Me.btnMinus10 = New System.Windows.Forms.Button()
        Me.txtDenomination10 = New DCSCustomControls.TextBoxDCS()
        Me.btnPlus10 = New System.Windows.Forms.Button()
        Me.lblTotal = New DCSCustomControls.LabelDCS()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.BtnAccept = New System.Windows.Forms.Button()
        Me.LabelDCS12 = New DCSCustomControls.LabelDCS()
        Me.TableLayoutPanelDCS1.SuspendLayout()
        Me.TableLayoutPanelDCS2.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanelDCS1
        '
        Me.TableLayoutPanelDCS1.ColumnCount = 2
        Me.TableLayoutPanelDCS1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 46.35514!))
        Me.TableLayoutPanelDCS1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 53.64486!))
        Me.TableLayoutPanelDCS1.Controls.Add(Me.TableLayoutPanelDCS2, 0, 1)
        Me.TableLayoutPanelDCS1.Controls.Add(Me.btnClose, 0, 2)
        Me.TableLayoutPanelDCS1.Controls.Add(Me.BtnAccept, 1, 2)
        Me.TableLayoutPanelDCS1.Controls.Add(Me.LabelDCS12, 0, 0)
        Me.TableLayoutPanelDCS1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanelDCS1.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TableLayoutPanelDCS1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanelDCS1.Name = "TableLayoutPanelDCS1"
        Me.TableLayoutPanelDCS1.RowCount = 3
        Me.TableLayoutPanelDCS1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 28.0!))
        Me.TableLayoutPanelDCS1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 87.59494!))
        Me.TableLayoutPanelDCS1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 12.40506!))
        Me.TableLayoutPanelDCS1.Size = New System.Drawing.Size(535, 395)
        Me.TableLayoutPanelDCS1.TabIndex = 0
        '
        'TableLayoutPanelDCS2
        '
        Me.TableLayoutPanelDCS2.ColumnCount = 4
        Me.TableLayoutPanelDCS1.SetColumnSpan(Me.TableLayoutPanelDCS2, 2)
        Me.TableLayoutPanelDCS2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 44.44444!))
        Me.TableLayoutPanelDCS2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 16.16916!))
        Me.TableLayoutPanelDCS2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 39.30348!))
        Me.TableLayoutPanelDCS2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 104.0!))
        Me.TableLayoutPanelDCS2.Controls.Add(Me.btnMinus3, 1, 2)
        Me.TableLayoutPanelDCS2.Controls.Add(Me.btnPlus3, 3, 2)
        Me.TableLayoutPanelDCS2.Controls.Add(Me.txtDenomination5, 2, 4)
        Me.TableLayoutPanelDCS2.Controls.Add(Me.txtDenomination4, 2, 3)
        Me.TableLayoutPanelDCS2.Controls.Add(Me.btnPlus1, 3, 0)
        Me.TableLayoutPanelDCS2.Controls.Add(Me.btnMinus1, 1, 0)
        Me.TableLayoutPanelDCS2.Controls.Add(Me.lblDenomination1, 0, 0)
        Me.TableLayoutPanelDCS2.Controls.Add(Me.lblDenomination2, 0, 1)
        Me.TableLayoutPanelDCS2.Controls.Add(Me.lblDenomination3, 0, 2)
        Me.TableLayoutPanelDCS2.Controls.Add(Me.lblDenomination4, 0, 3)
        Me.TableLayoutPanelDCS2.Controls.Add(Me.lblDenomination5, 0, 4)
        Me.TableLayoutPanelDCS2.Controls.Add(Me.lblDenomination6, 0, 5)
        Me.TableLayoutPanelDCS2.Controls.Add(Me.lblDenomination7, 0, 6)
        Me.TableLayoutPanelDCS2.Controls.Add(Me.lblDenomination8, 0, 7)
        Me.TableLayoutPanelDCS2.Controls.Add(Me.txtDenomination1, 2, 0)
        Me.TableLayoutPanelDCS2.Controls.Add(Me.lblDenomination9, 0, 8)
        Me.TableLayoutPanelDCS2.Controls.Add(Me.lblDenomination10, 0, 9)
        Me.TableLayoutPanelDCS2.Controls.Add(Me.txtDenomination2, 2, 1)
        Me.TableLayoutPanelDCS2.Controls.Add(Me.btnPlus2, 3, 1)
        Me.TableLayoutPanelDCS2.Controls.Add(Me.btnMinus2, 1, 1)
        Me.TableLayoutPanelDCS2.Controls.Add(Me.btnMinus4, 1, 3)
        Me.TableLayoutPanelDCS2.Controls.Add(Me.btnPlus4, 3, 3)
        Me.TableLayoutPanelDCS2.Controls.Add(Me.txtDenomination3, 2, 2)
        Me.TableLayoutPanelDCS2.Controls.Add(Me.btnPlus5, 3, 4)
        Me.TableLayoutPanelDCS2.Controls.Add(Me.btnMinus5, 1, 4)
        Me.TableLayoutPanelDCS2.Controls.Add(Me.btnMinus6, 1, 5)
        Me.TableLayoutPanelDCS2.Controls.Add(Me.txtDenomination6, 2, 5)
        Me.TableLayoutPanelDCS2.Controls.Add(Me.btnPlus6, 3, 5)
        Me.TableLayoutPanelDCS2.Controls.Add(Me.btnMinus7, 1, 6)
        Me.TableLayoutPanelDCS2.Controls.Add(Me.txtDenomination7, 2, 6)
        Me.TableLayoutPanelDCS2.Controls.Add(Me.btnPlus7, 3, 6)
        Me.TableLayoutPanelDCS2.Controls.Add(Me.btnMinus8, 1, 7)
        Me.TableLayoutPanelDCS2.Controls.Add(Me.txtDenomination8, 2, 7)
        Me.TableLayoutPanelDCS2.Controls.Add(Me.btnPlus8, 3, 7)
        Me.TableLayoutPanelDCS2.Controls.Add(Me.btnMinus9, 1, 8)
        Me.TableLayoutPanelDCS2.Controls.Add(Me.txtDenomination9, 2, 8)
        Me.TableLayoutPanelDCS2.Controls.Add(Me.btnPlus9, 3, 8)
        Me.TableLayoutPanelDCS2.Controls.Add(Me.btnMinus10, 1, 9)
        Me.TableLayoutPanelDCS2.Controls.Add(Me.txtDenomination10, 2, 9)
        Me.TableLayoutPanelDCS2.Controls.Add(Me.btnPlus10, 3, 9)
        Me.TableLayoutPanelDCS2.Controls.Add(Me.lblTotal, 2, 10)
        Me.TableLayoutPanelDCS2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanelDCS2.Location = New System.Drawing.Point(3, 31)
        Me.TableLayoutPanelDCS2.Name = "TableLayoutPanelDCS2"
        Me.TableLayoutPanelDCS2.RowCount = 11
        Me.TableLayoutPanelDCS2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TableLayoutPanelDCS2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TableLayoutPanelDCS2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TableLayoutPanelDCS2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TableLayoutPanelDCS2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TableLayoutPanelDCS2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TableLayoutPanelDCS2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TableLayoutPanelDCS2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TableLayoutPanelDCS2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TableLayoutPanelDCS2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TableLayoutPanelDCS2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 29.0!))
        Me.TableLayoutPanelDCS2.Size = New System.Drawing.Size(529, 315)
        Me.TableLayoutPanelDCS2.TabIndex = 0
        '
        'btnMinus3
        '
        Me.btnMinus3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnMinus3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnMinus3.Image = CType(resources.GetObject("btnMinus3.Image"), System.Drawing.Image)
        Me.btnMinus3.Location = New System.Drawing.Point(192, 60)
        Me.btnMinus3.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnMinus3.Name = "btnMinus3"
        Me.btnMinus3.Size = New System.Drawing.Size(62, 20)
        Me.btnMinus3.TabIndex = 59
        Me.btnMinus3.TabStop = False
        Me.btnMinus3.UseVisualStyleBackColor = True
        '
        'btnPlus3
        '
        Me.btnPlus3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnPlus3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPlus3.Image = CType(resources.GetObject("btnPlus3.Image"), System.Drawing.Image)
        Me.btnPlus3.Location = New System.Drawing.Point(427, 60)
        Me.btnPlus3.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnPlus3.Name = "btnPlus3"
        Me.btnPlus3.Size = New System.Drawing.Size(99, 20)
        Me.btnPlus3.TabIndex = 58
        Me.btnPlus3.TabStop = False
        Me.btnPlus3.UseVisualStyleBackColor = True
        '
        'txtDenomination5
        '
        Me.txtDenomination5.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Numeric1
        Me.txtDenomination5.DecimalPlaces = 0
        Me.txtDenomination5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtDenomination5.FocusBackColor = System.Drawing.Color.White
        Me.txtDenomination5.FocusForeColor = System.Drawing.Color.Black
        Me.txtDenomination5.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtDenomination5.ForeColor = System.Drawing.Color.Silver
        Me.txtDenomination5.InlineText = Nothing
        Me.txtDenomination5.IsNegativeAllowed = False
        Me.txtDenomination5.Location = New System.Drawing.Point(260, 115)
        Me.txtDenomination5.MaxLines = 0.0R
        Me.txtDenomination5.MaxValue = 0.0R
        Me.txtDenomination5.MinValue = 0.0R
        Me.txtDenomination5.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtDenomination5.Name = "txtDenomination5"
        Me.txtDenomination5.ShowSearchButton = False
        Me.txtDenomination5.Size = New System.Drawing.Size(161, 25)
        Me.txtDenomination5.SuppressNavigation = False
        Me.txtDenomination5.TabIndex = 60
        Me.txtDenomination5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtDenomination5.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.Numeric
        '
        'txtDenomination4
        '
        Me.txtDenomination4.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Numeric1
        Me.txtDenomination4.DecimalPlaces = 0
        Me.txtDenomination4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtDenomination4.FocusBackColor = System.Drawing.Color.White
        Me.txtDenomination4.FocusForeColor = System.Drawing.Color.Black
        Me.txtDenomination4.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtDenomination4.ForeColor = System.Drawing.Color.Silver
        Me.txtDenomination4.InlineText = Nothing
        Me.txtDenomination4.IsNegativeAllowed = False
        Me.txtDenomination4.Location = New System.Drawing.Point(260, 87)
        Me.txtDenomination4.MaxLines = 0.0R
        Me.txtDenomination4.MaxValue = 0.0R
        Me.txtDenomination4.MinValue = 0.0R
        Me.txtDenomination4.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtDenomination4.Name = "txtDenomination4"
        Me.txtDenomination4.ShowSearchButton = False
        Me.txtDenomination4.Size = New System.Drawing.Size(161, 25)
        Me.txtDenomination4.SuppressNavigation = False
        Me.txtDenomination4.TabIndex = 57
        Me.txtDenomination4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtDenomination4.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.Numeric
        '
        'btnPlus1
        '
        Me.btnPlus1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnPlus1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPlus1.Image = My.Resources.Resources.PLus
        Me.btnPlus1.Location = New System.Drawing.Point(427, 4)
        Me.btnPlus1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnPlus1.Name = "btnPlus1"
        Me.btnPlus1.Size = New System.Drawing.Size(99, 20)
        Me.btnPlus1.TabIndex = 45
        Me.btnPlus1.TabStop = False
        Me.btnPlus1.UseVisualStyleBackColor = True
        '
        'btnMinus1
        '
        Me.btnMinus1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnMinus1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnMinus1.Image = My.Resources.Resources.MInus
        Me.btnMinus1.Location = New System.Drawing.Point(192, 4)
        Me.btnMinus1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnMinus1.Name = "btnMinus1"
        Me.btnMinus1.Size = New System.Drawing.Size(62, 20)
        Me.btnMinus1.TabIndex = 44
        Me.btnMinus1.TabStop = False
        Me.btnMinus1.UseVisualStyleBackColor = True
        '
        'lblDenomination1
        '
        Me.lblDenomination1.AutoSize = True
        Me.lblDenomination1.DisableRightButtonSwap = False
        Me.lblDenomination1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblDenomination1.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDenomination1.Location = New System.Drawing.Point(3, 0)
        Me.lblDenomination1.Name = "lblDenomination1"
        Me.lblDenomination1.SecondaryText = Nothing
        Me.lblDenomination1.Size = New System.Drawing.Size(183, 28)
        Me.lblDenomination1.TabIndex = 0
        Me.lblDenomination1.Text = "2000"
        Me.lblDenomination1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblDenomination2
        '
        Me.lblDenomination2.AutoSize = True
        Me.lblDenomination2.DisableRightButtonSwap = False
        Me.lblDenomination2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblDenomination2.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDenomination2.Location = New System.Drawing.Point(3, 28)
        Me.lblDenomination2.Name = "lblDenomination2"
        Me.lblDenomination2.SecondaryText = Nothing
        Me.lblDenomination2.Size = New System.Drawing.Size(183, 28)
        Me.lblDenomination2.TabIndex = 1
        Me.lblDenomination2.Text = "500"
        Me.lblDenomination2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblDenomination3
        '
        Me.lblDenomination3.AutoSize = True
        Me.lblDenomination3.DisableRightButtonSwap = False
        Me.lblDenomination3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblDenomination3.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDenomination3.Location = New System.Drawing.Point(3, 56)
        Me.lblDenomination3.Name = "lblDenomination3"
        Me.lblDenomination3.SecondaryText = Nothing
        Me.lblDenomination3.Size = New System.Drawing.Size(183, 28)
        Me.lblDenomination3.TabIndex = 2
        Me.lblDenomination3.Text = "200"
        Me.lblDenomination3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblDenomination4
        '
        Me.lblDenomination4.AutoSize = True
        Me.lblDenomination4.DisableRightButtonSwap = False
        Me.lblDenomination4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblDenomination4.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDenomination4.Location = New System.Drawing.Point(3, 84)
        Me.lblDenomination4.Name = "lblDenomination4"
        Me.lblDenomination4.SecondaryText = Nothing
        Me.lblDenomination4.Size = New System.Drawing.Size(183, 28)
        Me.lblDenomination4.TabIndex = 3
        Me.lblDenomination4.Text = "100"
        Me.lblDenomination4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblDenomination5
        '
        Me.lblDenomination5.AutoSize = True
        Me.lblDenomination5.DisableRightButtonSwap = False
        Me.lblDenomination5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblDenomination5.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDenomination5.Location = New System.Drawing.Point(3, 112)
        Me.lblDenomination5.Name = "lblDenomination5"
        Me.lblDenomination5.SecondaryText = Nothing
        Me.lblDenomination5.Size = New System.Drawing.Size(183, 28)
        Me.lblDenomination5.TabIndex = 4
        Me.lblDenomination5.Text = "50"
        Me.lblDenomination5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblDenomination6
        '
        Me.lblDenomination6.AutoSize = True
        Me.lblDenomination6.DisableRightButtonSwap = False
        Me.lblDenomination6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblDenomination6.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDenomination6.Location = New System.Drawing.Point(3, 140)
        Me.lblDenomination6.Name = "lblDenomination6"
        Me.lblDenomination6.SecondaryText = Nothing
        Me.lblDenomination6.Size = New System.Drawing.Size(183, 28)
        Me.lblDenomination6.TabIndex = 5
        Me.lblDenomination6.Text = "20"
        Me.lblDenomination6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblDenomination7
        '
        Me.lblDenomination7.AutoSize = True
        Me.lblDenomination7.DisableRightButtonSwap = False
        Me.lblDenomination7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblDenomination7.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDenomination7.Location = New System.Drawing.Point(3, 168)
        Me.lblDenomination7.Name = "lblDenomination7"
        Me.lblDenomination7.SecondaryText = Nothing
        Me.lblDenomination7.Size = New System.Drawing.Size(183, 28)
        Me.lblDenomination7.TabIndex = 6
        Me.lblDenomination7.Text = "10"
        Me.lblDenomination7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblDenomination8
        '
        Me.lblDenomination8.AutoSize = True
        Me.lblDenomination8.DisableRightButtonSwap = False
        Me.lblDenomination8.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblDenomination8.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDenomination8.Location = New System.Drawing.Point(3, 196)
        Me.lblDenomination8.Name = "lblDenomination8"
        Me.lblDenomination8.SecondaryText = Nothing
        Me.lblDenomination8.Size = New System.Drawing.Size(183, 28)
        Me.lblDenomination8.TabIndex = 7
        Me.lblDenomination8.Text = "5"
        Me.lblDenomination8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtDenomination1
        '
        Me.txtDenomination1.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Numeric1
        Me.txtDenomination1.DecimalPlaces = 0
        Me.txtDenomination1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtDenomination1.FocusBackColor = System.Drawing.Color.White
        Me.txtDenomination1.FocusForeColor = System.Drawing.Color.Black
        Me.txtDenomination1.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtDenomination1.ForeColor = System.Drawing.Color.Silver
        Me.txtDenomination1.InlineText = Nothing
        Me.txtDenomination1.IsNegativeAllowed = False
        Me.txtDenomination1.Location = New System.Drawing.Point(260, 3)
        Me.txtDenomination1.MaxLines = 0.0R
        Me.txtDenomination1.MaxValue = 0.0R
        Me.txtDenomination1.MinValue = 0.0R
        Me.txtDenomination1.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtDenomination1.Name = "txtDenomination1"
        Me.txtDenomination1.ShowSearchButton = False
        Me.txtDenomination1.Size = New System.Drawing.Size(161, 25)
        Me.txtDenomination1.SuppressNavigation = False
        Me.txtDenomination1.TabIndex = 46
        Me.txtDenomination1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtDenomination1.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.Numeric
        '
        'lblDenomination9
        '
        Me.lblDenomination9.AutoSize = True
        Me.lblDenomination9.DisableRightButtonSwap = False
        Me.lblDenomination9.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblDenomination9.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDenomination9.Location = New System.Drawing.Point(3, 224)
        Me.lblDenomination9.Name = "lblDenomination9"
        Me.lblDenomination9.SecondaryText = Nothing
        Me.lblDenomination9.Size = New System.Drawing.Size(183, 28)
        Me.lblDenomination9.TabIndex = 47
        Me.lblDenomination9.Text = "1"
        Me.lblDenomination9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblDenomination10
        '
        Me.lblDenomination10.AutoSize = True
        Me.lblDenomination10.DisableRightButtonSwap = False
        Me.lblDenomination10.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblDenomination10.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDenomination10.Location = New System.Drawing.Point(3, 252)
        Me.lblDenomination10.Name = "lblDenomination10"
        Me.lblDenomination10.SecondaryText = Nothing
        Me.lblDenomination10.Size = New System.Drawing.Size(183, 28)
        Me.lblDenomination10.TabIndex = 48
        Me.lblDenomination10.Text = ".5"
        Me.lblDenomination10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtDenomination2
        '
        Me.txtDenomination2.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Numeric1
        Me.txtDenomination2.DecimalPlaces = 0
        Me.txtDenomination2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtDenomination2.FocusBackColor = System.Drawing.Color.White
        Me.txtDenomination2.FocusForeColor = System.Drawing.Color.Black
        Me.txtDenomination2.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtDenomination2.ForeColor = System.Drawing.Color.Silver
        Me.txtDenomination2.InlineText = Nothing
        Me.txtDenomination2.IsNegativeAllowed = False
        Me.txtDenomination2.Location = New System.Drawing.Point(260, 31)
        Me.txtDenomination2.MaxLines = 0.0R
        Me.txtDenomination2.MaxValue = 0.0R
        Me.txtDenomination2.MinValue = 0.0R
        Me.txtDenomination2.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtDenomination2.Name = "txtDenomination2"
        Me.txtDenomination2.ShowSearchButton = False
        Me.txtDenomination2.Size = New System.Drawing.Size(161, 25)
        Me.txtDenomination2.SuppressNavigation = False
        Me.txtDenomination2.TabIndex = 51
        Me.txtDenomination2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtDenomination2.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.Numeric
        '
        'btnPlus2
        '
        Me.btnPlus2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnPlus2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPlus2.Image = CType(resources.GetObject("btnPlus2.Image"), System.Drawing.Image)
        Me.btnPlus2.Location = New System.Drawing.Point(427, 32)
        Me.btnPlus2.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnPlus2.Name = "btnPlus2"
        Me.btnPlus2.Size = New System.Drawing.Size(99, 20)
        Me.btnPlus2.TabIndex = 50
        Me.btnPlus2.TabStop = False
        Me.btnPlus2.UseVisualStyleBackColor = True
        '
        'btnMinus2
        '
        Me.btnMinus2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnMinus2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnMinus2.Image = CType(resources.GetObject("btnMinus2.Image"), System.Drawing.Image)
        Me.btnMinus2.Location = New System.Drawing.Point(192, 32)
        Me.btnMinus2.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnMinus2.Name = "btnMinus2"
        Me.btnMinus2.Size = New System.Drawing.Size(62, 20)
        Me.btnMinus2.TabIndex = 49
        Me.btnMinus2.TabStop = False
        Me.btnMinus2.UseVisualStyleBackColor = True
        '
        'btnMinus4
        '
        Me.btnMinus4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnMinus4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnMinus4.Image = CType(resources.GetObject("btnMinus4.Image"), System.Drawing.Image)
        Me.btnMinus4.Location = New System.Drawing.Point(192, 88)
        Me.btnMinus4.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnMinus4.Name = "btnMinus4"
        Me.btnMinus4.Size = New System.Drawing.Size(62, 20)
        Me.btnMinus4.TabIndex = 52
        Me.btnMinus4.TabStop = False
        Me.btnMinus4.UseVisualStyleBackColor = True
        '
        'btnPlus4
        '
        Me.btnPlus4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnPlus4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPlus4.Image = CType(resources.GetObject("btnPlus4.Image"), System.Drawing.Image)
        Me.btnPlus4.Location = New System.Drawing.Point(427, 88)
        Me.btnPlus4.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnPlus4.Name = "btnPlus4"
        Me.btnPlus4.Size = New System.Drawing.Size(99, 20)
        Me.btnPlus4.TabIndex = 53
        Me.btnPlus4.TabStop = False
        Me.btnPlus4.UseVisualStyleBackColor = True
        '
        'txtDenomination3
        '
        Me.txtDenomination3.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Numeric1
        Me.txtDenomination3.DecimalPlaces = 0
        Me.txtDenomination3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtDenomination3.FocusBackColor = System.Drawing.Color.White
        Me.txtDenomination3.FocusForeColor = System.Drawing.Color.Black
        Me.txtDenomination3.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtDenomination3.ForeColor = System.Drawing.Color.Silver
        Me.txtDenomination3.InlineText = Nothing
        Me.txtDenomination3.IsNegativeAllowed = False
        Me.txtDenomination3.Location = New System.Drawing.Point(260, 59)
        Me.txtDenomination3.MaxLines = 0.0R
        Me.txtDenomination3.MaxValue = 0.0R
        Me.txtDenomination3.MinValue = 0.0R
        Me.txtDenomination3.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtDenomination3.Name = "txtDenomination3"
        Me.txtDenomination3.ShowSearchButton = False
        Me.txtDenomination3.Size = New System.Drawing.Size(161, 25)
        Me.txtDenomination3.SuppressNavigation = False
        Me.txtDenomination3.TabIndex = 54
        Me.txtDenomination3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtDenomination3.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.Numeric
        '
        'btnPlus5
        '
        Me.btnPlus5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnPlus5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPlus5.Image = CType(resources.GetObject("btnPlus5.Image"), System.Drawing.Image)
        Me.btnPlus5.Location = New System.Drawing.Point(427, 116)
        Me.btnPlus5.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnPlus5.Name = "btnPlus5"
        Me.btnPlus5.Size = New System.Drawing.Size(99, 20)
        Me.btnPlus5.TabIndex = 56
        Me.btnPlus5.TabStop = False
        Me.btnPlus5.UseVisualStyleBackColor = True
        '
        'btnMinus5
        '
        Me.btnMinus5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnMinus5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnMinus5.Image = CType(resources.GetObject("btnMinus5.Image"), System.Drawing.Image)
        Me.btnMinus5.Location = New System.Drawing.Point(192, 116)
        Me.btnMinus5.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnMinus5.Name = "btnMinus5"
        Me.btnMinus5.Size = New System.Drawing.Size(62, 20)
        Me.btnMinus5.TabIndex = 55
        Me.btnMinus5.TabStop = False
        Me.btnMinus5.UseVisualStyleBackColor = True
        '
        'btnMinus6
        '
        Me.btnMinus6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnMinus6.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnMinus6.Image = CType(resources.GetObject("btnMinus6.Image"), System.Drawing.Image)
        Me.btnMinus6.Location = New System.Drawing.Point(192, 144)
        Me.btnMinus6.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnMinus6.Name = "btnMinus6"
        Me.btnMinus6.Size = New System.Drawing.Size(62, 20)
        Me.btnMinus6.TabIndex = 61
        Me.btnMinus6.TabStop = False
        Me.btnMinus6.UseVisualStyleBackColor = True
        '
        'txtDenomination6
        '
        Me.txtDenomination6.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Numeric1
        Me.txtDenomination6.DecimalPlaces = 0
        Me.txtDenomination6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtDenomination6.FocusBackColor = System.Drawing.Color.White
        Me.txtDenomination6.FocusForeColor = System.Drawing.Color.Black
        Me.txtDenomination6.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtDenomination6.ForeColor = System.Drawing.Color.Silver
        Me.txtDenomination6.InlineText = Nothing
        Me.txtDenomination6.IsNegativeAllowed = False
        Me.txtDenomination6.Location = New System.Drawing.Point(260, 143)
        Me.txtDenomination6.MaxLines = 0.0R
        Me.txtDenomination6.MaxValue = 0.0R
        Me.txtDenomination6.MinValue = 0.0R
        Me.txtDenomination6.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtDenomination6.Name = "txtDenomination6"
        Me.txtDenomination6.ShowSearchButton = False
        Me.txtDenomination6.Size = New System.Drawing.Size(161, 25)
        Me.txtDenomination6.SuppressNavigation = False
        Me.txtDenomination6.TabIndex = 63
        Me.txtDenomination6.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtDenomination6.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.Numeric
        '
        'btnPlus6
        '
        Me.btnPlus6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnPlus6.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPlus6.Image = CType(resources.GetObject("btnPlus6.Image"), System.Drawing.Image)
        Me.btnPlus6.Location = New System.Drawing.Point(427, 144)
        Me.btnPlus6.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnPlus6.Name = "btnPlus6"
        Me.btnPlus6.Size = New System.Drawing.Size(99, 20)
        Me.btnPlus6.TabIndex = 65
        Me.btnPlus6.TabStop = False
        Me.btnPlus6.UseVisualStyleBackColor = True
        '
        'btnMinus7
        '
        Me.btnMinus7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnMinus7.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnMinus7.Image = CType(resources.GetObject("btnMinus7.Image"), System.Drawing.Image)
        Me.btnMinus7.Location = New System.Drawing.Point(192, 172)
        Me.btnMinus7.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnMinus7.Name = "btnMinus7"
        Me.btnMinus7.Size = New System.Drawing.Size(62, 20)
        Me.btnMinus7.TabIndex = 64
        Me.btnMinus7.TabStop = False
        Me.btnMinus7.UseVisualStyleBackColor = True
        '
        'txtDenomination7
        '
        Me.txtDenomination7.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Numeric1
        Me.txtDenomination7.DecimalPlaces = 0
        Me.txtDenomination7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtDenomination7.FocusBackColor = System.Drawing.Color.White
        Me.txtDenomination7.FocusForeColor = System.Drawing.Color.Black
        Me.txtDenomination7.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtDenomination7.ForeColor = System.Drawing.Color.Silver
        Me.txtDenomination7.InlineText = Nothing
        Me.txtDenomination7.IsNegativeAllowed = False
        Me.txtDenomination7.Location = New System.Drawing.Point(260, 171)
        Me.txtDenomination7.MaxLines = 0.0R
        Me.txtDenomination7.MaxValue = 0.0R
        Me.txtDenomination7.MinValue = 0.0R
        Me.txtDenomination7.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtDenomination7.Name = "txtDenomination7"
        Me.txtDenomination7.ShowSearchButton = False
        Me.txtDenomination7.Size = New System.Drawing.Size(161, 25)
        Me.txtDenomination7.SuppressNavigation = False
        Me.txtDenomination7.TabIndex = 66
        Me.txtDenomination7.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtDenomination7.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.Numeric
        '
        'btnPlus7
        '
        Me.btnPlus7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnPlus7.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPlus7.Image = CType(resources.GetObject("btnPlus7.Image"), System.Drawing.Image)
        Me.btnPlus7.Location = New System.Drawing.Point(427, 172)
        Me.btnPlus7.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnPlus7.Name = "btnPlus7"
        Me.btnPlus7.Size = New System.Drawing.Size(99, 20)
        Me.btnPlus7.TabIndex = 68
        Me.btnPlus7.TabStop = False
        Me.btnPlus7.UseVisualStyleBackColor = True
        '
        'btnMinus8
        '
        Me.btnMinus8.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnMinus8.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnMinus8.Image = CType(resources.GetObject("btnMinus8.Image"), System.Drawing.Image)
        Me.btnMinus8.Location = New System.Drawing.Point(192, 200)
        Me.btnMinus8.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnMinus8.Name = "btnMinus8"
        Me.btnMinus8.Size = New System.Drawing.Size(62, 20)
        Me.btnMinus8.TabIndex = 67
        Me.btnMinus8.TabStop = False
        Me.btnMinus8.UseVisualStyleBackColor = True
        '
        'txtDenomination8
        '
        Me.txtDenomination8.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Numeric1
        Me.txtDenomination8.DecimalPlaces = 0
        Me.txtDenomination8.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtDenomination8.FocusBackColor = System.Drawing.Color.White
        Me.txtDenomination8.FocusForeColor = System.Drawing.Color.Black
        Me.txtDenomination8.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtDenomination8.ForeColor = System.Drawing.Color.Silver
        Me.txtDenomination8.InlineText = Nothing
        Me.txtDenomination8.IsNegativeAllowed = False
        Me.txtDenomination8.Location = New System.Drawing.Point(260, 199)
        Me.txtDenomination8.MaxLines = 0.0R
        Me.txtDenomination8.MaxValue = 0.0R
        Me.txtDenomination8.MinValue = 0.0R
        Me.txtDenomination8.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtDenomination8.Name = "txtDenomination8"
        Me.txtDenomination8.ShowSearchButton = False
        Me.txtDenomination8.Size = New System.Drawing.Size(161, 25)
        Me.txtDenomination8.SuppressNavigation = False
        Me.txtDenomination8.TabIndex = 69
        Me.txtDenomination8.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtDenomination8.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.Numeric
        '
        'btnPlus8
        '
        Me.btnPlus8.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnPlus8.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPlus8.Image = CType(resources.GetObject("btnPlus8.Image"), System.Drawing.Image)
        Me.btnPlus8.Location = New System.Drawing.Point(427, 200)
        Me.btnPlus8.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnPlus8.Name = "btnPlus8"
        Me.btnPlus8.Size = New System.Drawing.Size(99, 20)
        Me.btnPlus8.TabIndex = 71
        Me.btnPlus8.TabStop = False
        Me.btnPlus8.UseVisualStyleBackColor = True
        '
        'btnMinus9
        '
        Me.btnMinus9.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnMinus9.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnMinus9.Image = CType(resources.GetObject("btnMinus9.Image"), System.Drawing.Image)
        Me.btnMinus9.Location = New System.Drawing.Point(192, 228)
        Me.btnMinus9.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnMinus9.Name = "btnMinus9"
        Me.btnMinus9.Size = New System.Drawing.Size(62, 20)
        Me.btnMinus9.TabIndex = 70
        Me.btnMinus9.TabStop = False
        Me.btnMinus9.UseVisualStyleBackColor = True
        '
        'txtDenomination9
        '
        Me.txtDenomination9.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Numeric1
        Me.txtDenomination9.DecimalPlaces = 0
        Me.txtDenomination9.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtDenomination9.FocusBackColor = System.Drawing.Color.White
        Me.txtDenomination9.FocusForeColor = System.Drawing.Color.Black
        Me.txtDenomination9.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtDenomination9.ForeColor = System.Drawing.Color.Silver
        Me.txtDenomination9.InlineText = Nothing
        Me.txtDenomination9.IsNegativeAllowed = False
        Me.txtDenomination9.Location = New System.Drawing.Point(260, 227)
        Me.txtDenomination9.MaxLines = 0.0R
        Me.txtDenomination9.MaxValue = 0.0R
        Me.txtDenomination9.MinValue = 0.0R
        Me.txtDenomination9.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtDenomination9.Name = "txtDenomination9"
        Me.txtDenomination9.ShowSearchButton = False
        Me.txtDenomination9.Size = New System.Drawing.Size(161, 25)
        Me.txtDenomination9.SuppressNavigation = False
        Me.txtDenomination9.TabIndex = 72
        Me.txtDenomination9.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtDenomination9.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.Numeric
        '
        'btnPlus9
        '
        Me.btnPlus9.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnPlus9.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPlus9.Image = CType(resources.GetObject("btnPlus9.Image"), System.Drawing.Image)
        Me.btnPlus9.Location = New System.Drawing.Point(427, 228)
        Me.btnPlus9.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnPlus9.Name = "btnPlus9"
        Me.btnPlus9.Size = New System.Drawing.Size(99, 20)
        Me.btnPlus9.TabIndex = 74
        Me.btnPlus9.TabStop = False
        Me.btnPlus9.UseVisualStyleBackColor = True
        '
        'btnMinus10
        '
        Me.btnMinus10.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnMinus10.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnMinus10.Image = CType(resources.GetObject("btnMinus10.Image"), System.Drawing.Image)
        Me.btnMinus10.Location = New System.Drawing.Point(192, 256)
        Me.btnMinus10.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnMinus10.Name = "btnMinus10"
        Me.btnMinus10.Size = New System.Drawing.Size(62, 20)
        Me.btnMinus10.TabIndex = 73
        Me.btnMinus10.TabStop = False
        Me.btnMinus10.UseVisualStyleBackColor = True
        '
        'txtDenomination10
        '
        Me.txtDenomination10.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Numeric1
        Me.txtDenomination10.DecimalPlaces = 0
        Me.txtDenomination10.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtDenomination10.FocusBackColor = System.Drawing.Color.White
        Me.txtDenomination10.FocusForeColor = System.Drawing.Color.Black
        Me.txtDenomination10.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtDenomination10.ForeColor = System.Drawing.Color.Silver
        Me.txtDenomination10.InlineText = Nothing
        Me.txtDenomination10.IsNegativeAllowed = False
        Me.txtDenomination10.Location = New System.Drawing.Point(260, 255)
        Me.txtDenomination10.MaxLines = 0.0R
        Me.txtDenomination10.MaxValue = 0.0R
        Me.txtDenomination10.MinValue = 0.0R
        Me.txtDenomination10.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtDenomination10.Name = "txtDenomination10"
        Me.txtDenomination10.ShowSearchButton = False
        Me.txtDenomination10.Size = New System.Drawing.Size(161, 25)
        Me.txtDenomination10.SuppressNavigation = False
        Me.txtDenomination10.TabIndex = 75
        Me.txtDenomination10.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtDenomination10.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.Numeric
        '
        'btnPlus10
        '
        Me.btnPlus10.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnPlus10.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPlus10.Image = CType(resources.GetObject("btnPlus10.Image"), System.Drawing.Image)
        Me.btnPlus10.Location = New System.Drawing.Point(427, 256)
        Me.btnPlus10.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnPlus10.Name = "btnPlus10"
        Me.btnPlus10.Size = New System.Drawing.Size(99, 20)
        Me.btnPlus10.TabIndex = 62
        Me.btnPlus10.TabStop = False
        Me.btnPlus10.UseVisualStyleBackColor = True
        '
        'lblTotal
        '
        Me.lblTotal.AutoSize = True
        Me.lblTotal.BackColor = System.Drawing.Color.Black
        Me.lblTotal.DisableRightButtonSwap = False
        Me.lblTotal.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblTotal.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotal.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblTotal.Location = New System.Drawing.Point(260, 280)
        Me.lblTotal.Name = "lblTotal"
        Me.lblTotal.SecondaryText = Nothing
        Me.lblTotal.Size = New System.Drawing.Size(161, 35)
        Me.lblTotal.TabIndex = 76
        Me.lblTotal.Text = "00000"
        Me.lblTotal.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnClose
        '
        Me.btnClose.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnClose.Image = My.Resources.Resources.close_NW
        Me.btnClose.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnClose.Location = New System.Drawing.Point(3, 352)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(242, 40)
        Me.btnClose.TabIndex = 2
        Me.btnClose.Text = "Close"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'BtnAccept
        '
        Me.BtnAccept.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BtnAccept.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnAccept.Image = My.Resources.Resources.save_Small
        Me.BtnAccept.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnAccept.Location = New System.Drawing.Point(251, 352)
        Me.BtnAccept.Name = "BtnAccept"
        Me.BtnAccept.Size = New System.Drawing.Size(281, 40)
        Me.BtnAccept.TabIndex = 1
        Me.BtnAccept.Text = "Accept"
        Me.BtnAccept.UseVisualStyleBackColor = True
        '
        'LabelDCS12
        '
        Me.LabelDCS12.AutoSize = True
        Me.LabelDCS12.BackColor = System.Drawing.Color.Teal
        Me.TableLayoutPanelDCS1.SetColumnSpan(Me.LabelDCS12, 2)
        Me.LabelDCS12.DisableRightButtonSwap = False
        Me.LabelDCS12.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LabelDCS12.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelDCS12.Location = New System.Drawing.Point(3, 0)
        Me.LabelDCS12.Name = "LabelDCS12"
        Me.LabelDCS12.SecondaryText = Nothing
        Me.LabelDCS12.Size = New System.Drawing.Size(529, 28)
        Me.LabelDCS12.TabIndex = 3
        Me.LabelDCS12.Text = "Enter Currency Denoinations"
        Me.LabelDCS12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'frmDenomination
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(535, 395)
        Me.Controls.Add(Me.TableLayoutPanelDCS1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.KeyPreview = True
        Me.Name = "frmDenomination"
        Me.Text = "frmDenomination"
        Me.TableLayoutPanelDCS1.ResumeLayout(False)
        Me.TableLayoutPanelDCS1.PerformLayout()
        Me.TableLayoutPanelDCS2.ResumeLayout(False)
        Me.TableLayoutPanelDCS2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableLayoutPanelDCS1 As DCSCustomControls.TableLayoutPanelDCS
    Friend WithEvents TableLayoutPanelDCS2 As DCSCustomControls.TableLayoutPanelDCS
    Friend WithEvents lblDenomination1 As DCSCustomControls.LabelDCS
    Friend WithEvents lblDenomination2 As DCSCustomControls.LabelDCS
    Friend WithEvents lblDenomination3 As DCSCustomControls.LabelDCS
    Friend WithEvents lblDenomination4 As DCSCustomControls.LabelDCS
    Friend WithEvents lblDenomination5 As DCSCustomControls.LabelDCS
    Friend WithEvents lblDenomination6 As DCSCustomControls.LabelDCS
    Friend WithEvents lblDenomination7 As DCSCustomControls.LabelDCS
    Friend WithEvents lblDenomination8 As DCSCustomControls.LabelDCS
    Friend WithEvents btnMinus1 As System.Windows.Forms.Button
    Friend WithEvents btnMinus3 As System.Windows.Forms.Button
    Friend WithEvents btnPlus3 As System.Windows.Forms.Button
    Friend WithEvents txtDenomination5 As DCSCustomControls.TextBoxDCS
    Friend WithEvents txtDenomination4 As DCSCustomControls.TextBoxDCS
    Friend WithEvents btnPlus1 As System.Windows.Forms.Button
    Friend WithEvents txtDenomination1 As DCSCustomControls.TextBoxDCS
    Friend WithEvents lblDenomination9 As DCSCustomControls.LabelDCS
    Friend WithEvents lblDenomination10 As DCSCustomControls.LabelDCS
    Friend WithEvents txtDenomination2 As DCSCustomControls.TextBoxDCS
    Friend WithEvents btnPlus2 As System.Windows.Forms.Button
    Friend WithEvents btnMinus2 As System.Windows.Forms.Button
    Friend WithEvents btnMinus4 As System.Windows.Forms.Button
    Friend WithEvents btnPlus4 As System.Windows.Forms.Button
    Friend WithEvents txtDenomination3 As DCSCustomControls.TextBoxDCS
    Friend WithEvents btnPlus5 As System.Windows.Forms.Button
    Friend WithEvents btnMinus5 As System.Windows.Forms.Button
    Friend WithEvents btnMinus6 As System.Windows.Forms.Button
    Friend WithEvents txtDenomination6 As DCSCustomControls.TextBoxDCS
    Friend WithEvents btnPlus6 As System.Windows.Forms.Button
    Friend WithEvents btnMinus7 As System.Windows.Forms.Button
    Friend WithEvents txtDenomination7 As DCSCustomControls.TextBoxDCS
    Friend WithEvents btnPlus7 As System.Windows.Forms.Button
    Friend WithEvents btnMinus8 As System.Windows.Forms.Button
    Friend WithEvents txtDenomination8 As DCSCustomControls.TextBoxDCS
    Friend WithEvents btnPlus8 As System.Windows.Forms.Button
    Friend WithEvents btnMinus9 As System.Windows.Forms.Button
    Friend WithEvents txtDenomination9 As DCSCustomControls.TextBoxDCS
    Friend WithEvents btnPlus9 As System.Windows.Forms.Button
    Friend WithEvents btnMinus10 As System.Windows.Forms.Button
    Friend WithEvents txtDenomination10 As DCSCustomControls.TextBoxDCS
    Friend WithEvents btnPlus10 As System.Windows.Forms.Button
    Friend WithEvents lblTotal As DCSCustomControls.LabelDCS
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents BtnAccept As System.Windows.Forms.Button
    Friend WithEvents LabelDCS12 As DCSCustomControls.LabelDCS
End Class
