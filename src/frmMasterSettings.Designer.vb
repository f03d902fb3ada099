<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmMasterSettings
    Inherits System.Windows.Forms.Form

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

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.tlpMain = New DCSCustomControls.TableLayoutPanelDCS()
        Me.lblMaster = New DCSCustomControls.LabelDCS()
        Me.clstSettings = New DCSCustomControls.CheckedListBoxDCS()
        Me.tlpButtons = New DCSCustomControls.TableLayoutPanelDCS()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.tlpMain.SuspendLayout()
        Me.tlpButtons.SuspendLayout()
        Me.SuspendLayout()
        '
        'tlpMain
        '
        Me.tlpMain.ColumnCount = 1
        Me.tlpMain.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpMain.Controls.Add(Me.lblMaster, 0, 0)
        Me.tlpMain.Controls.Add(Me.clstSettings, 0, 1)
        Me.tlpMain.Controls.Add(Me.tlpButtons, 0, 2)
        Me.tlpMain.RowCount = 3
        Me.tlpMain.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 34.0!))
        Me.tlpMain.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpMain.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.tlpMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tlpMain.Name = "tlpMain"
        Me.tlpMain.TabIndex = 0
        '
        'lblMaster
        '
        Me.lblMaster.AutoSize = True
        Me.lblMaster.DisableRightButtonSwap = False
        Me.lblMaster.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblMaster.Name = "lblMaster"
        Me.lblMaster.SecondaryText = Nothing
        Me.lblMaster.Text = "Settings"
        Me.lblMaster.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblMaster.TabIndex = 1
        '
        'clstSettings
        '
        Me.clstSettings.CheckOnClick = True
        Me.clstSettings.Dock = System.Windows.Forms.DockStyle.Fill
        Me.clstSettings.FocusBackColor = System.Drawing.Color.White
        Me.clstSettings.FocusForeColor = System.Drawing.Color.Black
        Me.clstSettings.FormattingEnabled = True
        Me.clstSettings.Name = "clstSettings"
        Me.clstSettings.StrictItemSelect = False
        Me.clstSettings.TabIndex = 2
        '
        'tlpButtons
        '
        Me.tlpButtons.ColumnCount = 3
        Me.tlpButtons.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 60.0!))
        Me.tlpButtons.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.tlpButtons.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.tlpButtons.Controls.Add(Me.btnSave, 1, 0)
        Me.tlpButtons.Controls.Add(Me.btnClose, 2, 0)
        Me.tlpButtons.RowCount = 1
        Me.tlpButtons.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpButtons.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tlpButtons.Name = "tlpButtons"
        Me.tlpButtons.TabIndex = 3
        '
        'btnSave
        '
        Me.btnSave.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Text = "&Save"
        Me.btnSave.UseVisualStyleBackColor = True
        Me.btnSave.TabIndex = 4
        '
        'btnClose
        '
        Me.btnClose.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Text = "&Close"
        Me.btnClose.UseVisualStyleBackColor = True
        Me.btnClose.TabIndex = 5
        '
        'frmMasterSettings
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(460, 520)
        Me.Controls.Add(Me.tlpMain)
        Me.Name = "frmMasterSettings"
        Me.Text = "Master Settings"
        Me.tlpMain.ResumeLayout(False)
        Me.tlpMain.PerformLayout()
        Me.tlpButtons.ResumeLayout(False)
        Me.tlpButtons.PerformLayout()
        Me.ResumeLayout(False)
    End Sub

    Friend WithEvents tlpMain As DCSCustomControls.TableLayoutPanelDCS
    Friend WithEvents lblMaster As DCSCustomControls.LabelDCS
    Friend WithEvents clstSettings As DCSCustomControls.CheckedListBoxDCS
    Friend WithEvents tlpButtons As DCSCustomControls.TableLayoutPanelDCS
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
End Class
