<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmStates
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

        Me.TableLayoutPanelCust1 = New DCSCustomControls.TableLayoutPanelDCS()
        Me.lblState = New DCSCustomControls.LabelDCS()
        Me.txtState = New DCSCustomControls.TextBoxDCS()
        Me.btnSearch = New System.Windows.Forms.Button()
        Me.lblStateCode = New DCSCustomControls.LabelDCS()
        Me.txtStateCode = New DCSCustomControls.TextBoxDCS()
        Me.lblCountry = New DCSCustomControls.LabelDCS()
        Me.txtCountry = New DCSCustomControls.TextBoxDCS()
        Me.TableLayoutPanel1 = New DCSCustomControls.TableLayoutPanelDCS()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.btnclose = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.TableLayoutPanelCust1.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanelCust1
        '
        Me.TableLayoutPanelCust1.ColumnCount = 3
        Me.TableLayoutPanelCust1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 150.0!))
        Me.TableLayoutPanelCust1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanelCust1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 44.0!))
        Me.TableLayoutPanelCust1.RowCount = 4
        Me.TableLayoutPanelCust1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 34.0!))
        Me.TableLayoutPanelCust1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 34.0!))
        Me.TableLayoutPanelCust1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 34.0!))
        Me.TableLayoutPanelCust1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanelCust1.Controls.Add(Me.lblState, 0, 0)
        Me.TableLayoutPanelCust1.Controls.Add(Me.txtState, 1, 0)
        Me.TableLayoutPanelCust1.Controls.Add(Me.btnSearch, 2, 0)
        Me.TableLayoutPanelCust1.Controls.Add(Me.lblStateCode, 0, 1)
        Me.TableLayoutPanelCust1.Controls.Add(Me.txtStateCode, 1, 1)
        Me.TableLayoutPanelCust1.Controls.Add(Me.lblCountry, 0, 2)
        Me.TableLayoutPanelCust1.Controls.Add(Me.txtCountry, 1, 2)
        Me.TableLayoutPanelCust1.Controls.Add(Me.TableLayoutPanel1, 0, 3)
        Me.TableLayoutPanelCust1.SetColumnSpan(Me.txtStateCode, 2)
        Me.TableLayoutPanelCust1.SetColumnSpan(Me.txtCountry, 2)
        Me.TableLayoutPanelCust1.SetColumnSpan(Me.TableLayoutPanel1, 3)
        Me.TableLayoutPanelCust1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanelCust1.Name = "TableLayoutPanelCust1"
        Me.TableLayoutPanelCust1.TabIndex = 0
        '
        'lblState
        '
        Me.lblState.AutoSize = False
        Me.lblState.DisableRightButtonSwap = False
        Me.lblState.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblState.SecondaryText = Nothing
        Me.lblState.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblState.Text = "State Name"
        Me.lblState.Name = "lblState"
        '
        'txtState
        '
        Me.txtState.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Varchar
        Me.txtState.DecimalPlaces = 0
        Me.txtState.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtState.FocusBackColor = System.Drawing.Color.White
        Me.txtState.FocusForeColor = System.Drawing.Color.Black
        Me.txtState.InlineText = "Enter State Name"
        Me.txtState.IsNegativeAllowed = False
        Me.txtState.MaxLength = 50
        Me.txtState.MaxLines = 0.0R
        Me.txtState.MaxValue = 0.0R
        Me.txtState.MinValue = 0.0R
        Me.txtState.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtState.ShowSearchButton = False
        Me.txtState.SuppressNavigation = False
        Me.txtState.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.UpperCase
        Me.txtState.Name = "txtState"
        Me.txtState.TabIndex = 1
        '
        'btnSearch
        '
        Me.btnSearch.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnSearch.FlatAppearance.BorderSize = 0
        Me.btnSearch.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSearch.Text = ""
        Me.btnSearch.UseVisualStyleBackColor = False
        Me.btnSearch.Image = My.Resources.Resources.search21
        Me.btnSearch.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSearch.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnSearch.TabStop = False
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.TabIndex = 90
        '
        'lblStateCode
        '
        Me.lblStateCode.AutoSize = False
        Me.lblStateCode.DisableRightButtonSwap = False
        Me.lblStateCode.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblStateCode.SecondaryText = Nothing
        Me.lblStateCode.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblStateCode.Text = "State Code"
        Me.lblStateCode.Name = "lblStateCode"
        '
        'txtStateCode
        '
        Me.txtStateCode.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Varchar
        Me.txtStateCode.DecimalPlaces = 0
        Me.txtStateCode.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtStateCode.FocusBackColor = System.Drawing.Color.White
        Me.txtStateCode.FocusForeColor = System.Drawing.Color.Black
        Me.txtStateCode.InlineText = ""
        Me.txtStateCode.IsNegativeAllowed = False
        Me.txtStateCode.MaxLength = 10
        Me.txtStateCode.MaxLines = 0.0R
        Me.txtStateCode.MaxValue = 0.0R
        Me.txtStateCode.MinValue = 0.0R
        Me.txtStateCode.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtStateCode.ShowSearchButton = False
        Me.txtStateCode.SuppressNavigation = False
        Me.txtStateCode.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.UpperCase
        Me.txtStateCode.Name = "txtStateCode"
        Me.txtStateCode.TabIndex = 2
        '
        'lblCountry
        '
        Me.lblCountry.AutoSize = False
        Me.lblCountry.DisableRightButtonSwap = False
        Me.lblCountry.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblCountry.SecondaryText = Nothing
        Me.lblCountry.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblCountry.Text = "Country"
        Me.lblCountry.Name = "lblCountry"
        '
        'txtCountry
        '
        Me.txtCountry.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Varchar
        Me.txtCountry.DecimalPlaces = 0
        Me.txtCountry.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtCountry.FocusBackColor = System.Drawing.Color.White
        Me.txtCountry.FocusForeColor = System.Drawing.Color.Black
        Me.txtCountry.InlineText = ""
        Me.txtCountry.IsNegativeAllowed = False
        Me.txtCountry.MaxLength = 50
        Me.txtCountry.MaxLines = 0.0R
        Me.txtCountry.MaxValue = 0.0R
        Me.txtCountry.MinValue = 0.0R
        Me.txtCountry.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtCountry.ShowSearchButton = False
        Me.txtCountry.SuppressNavigation = False
        Me.txtCountry.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.UpperCase
        Me.txtCountry.Name = "txtCountry"
        Me.txtCountry.TabIndex = 3
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 34.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.btnSave, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.btnclose, 1, 0)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.TabIndex = 80
        '
        'btnSave
        '
        Me.btnSave.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnSave.FlatAppearance.BorderSize = 0
        Me.btnSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSave.Text = "&Save [F5]"
        Me.btnSave.UseVisualStyleBackColor = False
        Me.btnSave.Image = My.Resources.Resources.save211
        Me.btnSave.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSave.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnSave.Name = "btnSave"
        Me.btnSave.TabIndex = 81
        '
        'btnclose
        '
        Me.btnclose.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnclose.FlatAppearance.BorderSize = 0
        Me.btnclose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnclose.Text = "Close"
        Me.btnclose.UseVisualStyleBackColor = False
        Me.btnclose.Image = My.Resources.Resources.close21
        Me.btnclose.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnclose.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnclose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnclose.Name = "btnclose"
        Me.btnclose.TabIndex = 82
        '
        'ToolTip1
        '
        '
        'frmStates
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 17.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(520, 154)
        Me.Controls.Add(Me.TableLayoutPanelCust1)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.KeyPreview = True
        Me.Name = "frmStates"
        Me.Text = "State"
        Me.CancelButton = Me.btnclose
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanelCust1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableLayoutPanelCust1 As DCSCustomControls.TableLayoutPanelDCS
    Friend WithEvents lblState As DCSCustomControls.LabelDCS
    Friend WithEvents txtState As DCSCustomControls.TextBoxDCS
    Friend WithEvents btnSearch As System.Windows.Forms.Button
    Friend WithEvents lblStateCode As DCSCustomControls.LabelDCS
    Friend WithEvents txtStateCode As DCSCustomControls.TextBoxDCS
    Friend WithEvents lblCountry As DCSCustomControls.LabelDCS
    Friend WithEvents txtCountry As DCSCustomControls.TextBoxDCS
    Friend WithEvents TableLayoutPanel1 As DCSCustomControls.TableLayoutPanelDCS
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnclose As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
End Class
