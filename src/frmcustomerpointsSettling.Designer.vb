<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmcustomerpointsSettling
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
        Me.lblCaption1 = New DCSCustomControls.LabelDCS()
        Me.lblValue1 = New DCSCustomControls.LabelDCS()
        Me.lblCaption2 = New DCSCustomControls.LabelDCS()
        Me.lblValue2 = New DCSCustomControls.LabelDCS()
        Me.lblCaption3 = New DCSCustomControls.LabelDCS()
        Me.lblValue3 = New DCSCustomControls.LabelDCS()
        Me.lblPointsToSettle = New DCSCustomControls.LabelDCS()
        Me.txtPointsToSettle = New DCSCustomControls.TextBoxDCS()
        Me.lblCashDiscount = New DCSCustomControls.LabelDCS()
        Me.txtCashDiscount = New DCSCustomControls.TextBoxDCS()
        Me.lblStartDate = New DCSCustomControls.LabelDCS()
        Me.dtpStartDate = New DCSCustomControls.DateTimePickerDCS()
        Me.lblEndDate = New DCSCustomControls.LabelDCS()
        Me.dtpEndDate = New DCSCustomControls.DateTimePickerDCS()
        Me.lblConditions = New DCSCustomControls.LabelDCS()
        Me.TableLayoutPanel1 = New DCSCustomControls.TableLayoutPanelDCS()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnSkip = New System.Windows.Forms.Button()
        Me.TableLayoutPanelDCS1.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanelDCS1
        '
        Me.TableLayoutPanelDCS1.ColumnCount = 2
        Me.TableLayoutPanelDCS1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 180.0!))
        Me.TableLayoutPanelDCS1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanelDCS1.RowCount = 9
        Me.TableLayoutPanelDCS1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 34.0!))
        Me.TableLayoutPanelDCS1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 34.0!))
        Me.TableLayoutPanelDCS1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 34.0!))
        Me.TableLayoutPanelDCS1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 34.0!))
        Me.TableLayoutPanelDCS1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 34.0!))
        Me.TableLayoutPanelDCS1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 34.0!))
        Me.TableLayoutPanelDCS1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 34.0!))
        Me.TableLayoutPanelDCS1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanelDCS1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.TableLayoutPanelDCS1.Controls.Add(Me.lblCaption1, 0, 0)
        Me.TableLayoutPanelDCS1.Controls.Add(Me.lblValue1, 1, 0)
        Me.TableLayoutPanelDCS1.Controls.Add(Me.lblCaption2, 0, 1)
        Me.TableLayoutPanelDCS1.Controls.Add(Me.lblValue2, 1, 1)
        Me.TableLayoutPanelDCS1.Controls.Add(Me.lblCaption3, 0, 2)
        Me.TableLayoutPanelDCS1.Controls.Add(Me.lblValue3, 1, 2)
        Me.TableLayoutPanelDCS1.Controls.Add(Me.lblPointsToSettle, 0, 3)
        Me.TableLayoutPanelDCS1.Controls.Add(Me.txtPointsToSettle, 1, 3)
        Me.TableLayoutPanelDCS1.Controls.Add(Me.lblCashDiscount, 0, 4)
        Me.TableLayoutPanelDCS1.Controls.Add(Me.txtCashDiscount, 1, 4)
        Me.TableLayoutPanelDCS1.Controls.Add(Me.lblStartDate, 0, 5)
        Me.TableLayoutPanelDCS1.Controls.Add(Me.dtpStartDate, 1, 5)
        Me.TableLayoutPanelDCS1.Controls.Add(Me.lblEndDate, 0, 6)
        Me.TableLayoutPanelDCS1.Controls.Add(Me.dtpEndDate, 1, 6)
        Me.TableLayoutPanelDCS1.Controls.Add(Me.lblConditions, 0, 7)
        Me.TableLayoutPanelDCS1.Controls.Add(Me.TableLayoutPanel1, 0, 8)
        Me.TableLayoutPanelDCS1.SetColumnSpan(Me.lblConditions, 2)
        Me.TableLayoutPanelDCS1.SetColumnSpan(Me.TableLayoutPanel1, 2)
        Me.TableLayoutPanelDCS1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanelDCS1.Name = "TableLayoutPanelDCS1"
        Me.TableLayoutPanelDCS1.TabIndex = 0
        '
        'lblCaption1
        '
        Me.lblCaption1.AutoSize = False
        Me.lblCaption1.DisableRightButtonSwap = False
        Me.lblCaption1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblCaption1.SecondaryText = Nothing
        Me.lblCaption1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblCaption1.Text = ""
        Me.lblCaption1.Name = "lblCaption1"
        '
        'lblValue1
        '
        Me.lblValue1.AutoSize = False
        Me.lblValue1.DisableRightButtonSwap = False
        Me.lblValue1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblValue1.SecondaryText = Nothing
        Me.lblValue1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblValue1.Text = ""
        Me.lblValue1.Name = "lblValue1"
        '
        'lblCaption2
        '
        Me.lblCaption2.AutoSize = False
        Me.lblCaption2.DisableRightButtonSwap = False
        Me.lblCaption2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblCaption2.SecondaryText = Nothing
        Me.lblCaption2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblCaption2.Text = ""
        Me.lblCaption2.Name = "lblCaption2"
        '
        'lblValue2
        '
        Me.lblValue2.AutoSize = False
        Me.lblValue2.DisableRightButtonSwap = False
        Me.lblValue2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblValue2.SecondaryText = Nothing
        Me.lblValue2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblValue2.Text = ""
        Me.lblValue2.Name = "lblValue2"
        '
        'lblCaption3
        '
        Me.lblCaption3.AutoSize = False
        Me.lblCaption3.DisableRightButtonSwap = False
        Me.lblCaption3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblCaption3.SecondaryText = Nothing
        Me.lblCaption3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblCaption3.Text = ""
        Me.lblCaption3.Name = "lblCaption3"
        '
        'lblValue3
        '
        Me.lblValue3.AutoSize = False
        Me.lblValue3.DisableRightButtonSwap = False
        Me.lblValue3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblValue3.SecondaryText = Nothing
        Me.lblValue3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblValue3.Text = ""
        Me.lblValue3.Name = "lblValue3"
        '
        'lblPointsToSettle
        '
        Me.lblPointsToSettle.AutoSize = False
        Me.lblPointsToSettle.DisableRightButtonSwap = False
        Me.lblPointsToSettle.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblPointsToSettle.SecondaryText = Nothing
        Me.lblPointsToSettle.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblPointsToSettle.Text = ""
        Me.lblPointsToSettle.Name = "lblPointsToSettle"
        '
        'txtPointsToSettle
        '
        Me.txtPointsToSettle.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Numeric
        Me.txtPointsToSettle.DecimalPlaces = 2
        Me.txtPointsToSettle.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtPointsToSettle.FocusBackColor = System.Drawing.Color.White
        Me.txtPointsToSettle.FocusForeColor = System.Drawing.Color.Black
        Me.txtPointsToSettle.InlineText = ""
        Me.txtPointsToSettle.IsNegativeAllowed = False
        Me.txtPointsToSettle.MaxLength = 50
        Me.txtPointsToSettle.MaxLines = 0.0R
        Me.txtPointsToSettle.MaxValue = 0.0R
        Me.txtPointsToSettle.MinValue = 0.0R
        Me.txtPointsToSettle.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtPointsToSettle.ShowSearchButton = False
        Me.txtPointsToSettle.SuppressNavigation = False
        Me.txtPointsToSettle.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.None
        Me.txtPointsToSettle.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtPointsToSettle.Name = "txtPointsToSettle"
        Me.txtPointsToSettle.TabIndex = 1
        '
        'lblCashDiscount
        '
        Me.lblCashDiscount.AutoSize = False
        Me.lblCashDiscount.DisableRightButtonSwap = False
        Me.lblCashDiscount.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblCashDiscount.SecondaryText = Nothing
        Me.lblCashDiscount.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblCashDiscount.Text = ""
        Me.lblCashDiscount.Name = "lblCashDiscount"
        '
        'txtCashDiscount
        '
        Me.txtCashDiscount.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Numeric
        Me.txtCashDiscount.DecimalPlaces = 2
        Me.txtCashDiscount.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtCashDiscount.FocusBackColor = System.Drawing.Color.White
        Me.txtCashDiscount.FocusForeColor = System.Drawing.Color.Black
        Me.txtCashDiscount.InlineText = ""
        Me.txtCashDiscount.IsNegativeAllowed = False
        Me.txtCashDiscount.MaxLength = 50
        Me.txtCashDiscount.MaxLines = 0.0R
        Me.txtCashDiscount.MaxValue = 0.0R
        Me.txtCashDiscount.MinValue = 0.0R
        Me.txtCashDiscount.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtCashDiscount.ShowSearchButton = False
        Me.txtCashDiscount.SuppressNavigation = False
        Me.txtCashDiscount.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.None
        Me.txtCashDiscount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtCashDiscount.ReadOnly = True
        Me.txtCashDiscount.Name = "txtCashDiscount"
        Me.txtCashDiscount.TabIndex = 2
        '
        'lblStartDate
        '
        Me.lblStartDate.AutoSize = False
        Me.lblStartDate.DisableRightButtonSwap = False
        Me.lblStartDate.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblStartDate.SecondaryText = Nothing
        Me.lblStartDate.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblStartDate.Text = "Valid From"
        Me.lblStartDate.Name = "lblStartDate"
        '
        'dtpStartDate
        '
        Me.dtpStartDate.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dtpStartDate.FocusBackColor = System.Drawing.Color.White
        Me.dtpStartDate.FocusForeColor = System.Drawing.Color.Black
        Me.dtpStartDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpStartDate.CustomFormat = "dd/MMM/yyyy"
        Me.dtpStartDate.Name = "dtpStartDate"
        Me.dtpStartDate.TabIndex = 3
        '
        'lblEndDate
        '
        Me.lblEndDate.AutoSize = False
        Me.lblEndDate.DisableRightButtonSwap = False
        Me.lblEndDate.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblEndDate.SecondaryText = Nothing
        Me.lblEndDate.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblEndDate.Text = "Valid Till"
        Me.lblEndDate.Name = "lblEndDate"
        '
        'dtpEndDate
        '
        Me.dtpEndDate.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dtpEndDate.FocusBackColor = System.Drawing.Color.White
        Me.dtpEndDate.FocusForeColor = System.Drawing.Color.Black
        Me.dtpEndDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpEndDate.CustomFormat = "dd/MMM/yyyy"
        Me.dtpEndDate.Name = "dtpEndDate"
        Me.dtpEndDate.TabIndex = 4
        '
        'lblConditions
        '
        Me.lblConditions.AutoSize = False
        Me.lblConditions.DisableRightButtonSwap = False
        Me.lblConditions.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblConditions.SecondaryText = Nothing
        Me.lblConditions.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblConditions.Text = ""
        Me.lblConditions.Name = "lblConditions"
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.btnOK, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.btnSkip, 1, 0)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.TabIndex = 5
        '
        'btnOK
        '
        Me.btnOK.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnOK.FlatAppearance.BorderSize = 0
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnOK.Text = "&OK"
        Me.btnOK.UseVisualStyleBackColor = False
        Me.btnOK.Name = "btnOK"
        Me.btnOK.TabIndex = 6
        '
        'btnSkip
        '
        Me.btnSkip.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnSkip.FlatAppearance.BorderSize = 0
        Me.btnSkip.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSkip.Text = "&Skip"
        Me.btnSkip.UseVisualStyleBackColor = False
        Me.btnSkip.Name = "btnSkip"
        Me.btnSkip.TabIndex = 7
        '
        'frmcustomerpointsSettling
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 17.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(480, 330)
        Me.Controls.Add(Me.TableLayoutPanelDCS1)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.Name = "frmcustomerpointsSettling"
        Me.Text = "Customer Points"
        Me.CancelButton = Me.btnSkip
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanelDCS1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableLayoutPanelDCS1 As DCSCustomControls.TableLayoutPanelDCS
    Friend WithEvents lblCaption1 As DCSCustomControls.LabelDCS
    Friend WithEvents lblValue1 As DCSCustomControls.LabelDCS
    Friend WithEvents lblCaption2 As DCSCustomControls.LabelDCS
    Friend WithEvents lblValue2 As DCSCustomControls.LabelDCS
    Friend WithEvents lblCaption3 As DCSCustomControls.LabelDCS
    Friend WithEvents lblValue3 As DCSCustomControls.LabelDCS
    Friend WithEvents lblPointsToSettle As DCSCustomControls.LabelDCS
    Friend WithEvents txtPointsToSettle As DCSCustomControls.TextBoxDCS
    Friend WithEvents lblCashDiscount As DCSCustomControls.LabelDCS
    Friend WithEvents txtCashDiscount As DCSCustomControls.TextBoxDCS
    Friend WithEvents lblStartDate As DCSCustomControls.LabelDCS
    Friend WithEvents dtpStartDate As DCSCustomControls.DateTimePickerDCS
    Friend WithEvents lblEndDate As DCSCustomControls.LabelDCS
    Friend WithEvents dtpEndDate As DCSCustomControls.DateTimePickerDCS
    Friend WithEvents lblConditions As DCSCustomControls.LabelDCS
    Friend WithEvents TableLayoutPanel1 As DCSCustomControls.TableLayoutPanelDCS
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnSkip As System.Windows.Forms.Button
End Class
