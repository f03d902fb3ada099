<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmQuickSearch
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
        Me.txtSearch = New DCSCustomControls.TextBoxDCS()
        Me.DGVResult = New System.Windows.Forms.DataGridView()
        Me.lblCount = New DCSCustomControls.LabelDCS()
        Me.TableLayoutPanelDCS1.SuspendLayout()
        CType(Me.DGVResult, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TableLayoutPanelDCS1
        '
        Me.TableLayoutPanelDCS1.ColumnCount = 1
        Me.TableLayoutPanelDCS1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanelDCS1.RowCount = 3
        Me.TableLayoutPanelDCS1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 36.0!))
        Me.TableLayoutPanelDCS1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanelDCS1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.TableLayoutPanelDCS1.Controls.Add(Me.txtSearch, 0, 0)
        Me.TableLayoutPanelDCS1.Controls.Add(Me.DGVResult, 0, 1)
        Me.TableLayoutPanelDCS1.Controls.Add(Me.lblCount, 0, 2)
        Me.TableLayoutPanelDCS1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanelDCS1.Name = "TableLayoutPanelDCS1"
        Me.TableLayoutPanelDCS1.TabIndex = 0
        '
        'txtSearch
        '
        Me.txtSearch.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Varchar
        Me.txtSearch.DecimalPlaces = 0
        Me.txtSearch.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtSearch.FocusBackColor = System.Drawing.Color.White
        Me.txtSearch.FocusForeColor = System.Drawing.Color.Black
        Me.txtSearch.InlineText = "Type a voucher number or party and press Enter"
        Me.txtSearch.IsNegativeAllowed = False
        Me.txtSearch.MaxLength = 100
        Me.txtSearch.MaxLines = 0.0R
        Me.txtSearch.MaxValue = 0.0R
        Me.txtSearch.MinValue = 0.0R
        Me.txtSearch.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtSearch.ShowSearchButton = False
        Me.txtSearch.SuppressNavigation = False
        Me.txtSearch.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.None
        Me.txtSearch.Name = "txtSearch"
        Me.txtSearch.TabIndex = 1
        '
        'DGVResult
        '
        Me.DGVResult.AllowUserToAddRows = False
        Me.DGVResult.AllowUserToDeleteRows = False
        Me.DGVResult.BackgroundColor = System.Drawing.Color.White
        Me.DGVResult.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVResult.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DGVResult.RowHeadersVisible = False
        Me.DGVResult.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGVResult.ReadOnly = True
        Me.DGVResult.Name = "DGVResult"
        Me.DGVResult.TabIndex = 2
        '
        'lblCount
        '
        Me.lblCount.AutoSize = False
        Me.lblCount.DisableRightButtonSwap = False
        Me.lblCount.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblCount.SecondaryText = Nothing
        Me.lblCount.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblCount.Text = ""
        Me.lblCount.Name = "lblCount"
        '
        'frmQuickSearch
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 17.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(600, 420)
        Me.Controls.Add(Me.TableLayoutPanelDCS1)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.SizableToolWindow
        Me.KeyPreview = True
        Me.Name = "frmQuickSearch"
        Me.Text = "Quick Search"
        CType(Me.DGVResult, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanelDCS1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableLayoutPanelDCS1 As DCSCustomControls.TableLayoutPanelDCS
    Friend WithEvents txtSearch As DCSCustomControls.TextBoxDCS
    Friend WithEvents DGVResult As System.Windows.Forms.DataGridView
    Friend WithEvents lblCount As DCSCustomControls.LabelDCS
End Class
