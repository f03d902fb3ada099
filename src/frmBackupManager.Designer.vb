<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmBackupManager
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
        Me.lblCompany = New DCSCustomControls.LabelDCS()
        Me.tlpModes = New DCSCustomControls.TableLayoutPanelDCS()
        Me.btnBackup = New System.Windows.Forms.Button()
        Me.btnRestore = New System.Windows.Forms.Button()
        Me.btnSettings = New System.Windows.Forms.Button()
        Me.pnlBody = New System.Windows.Forms.Panel()
        Me.tlpBackup = New DCSCustomControls.TableLayoutPanelDCS()
        Me.lblBackupFolder = New DCSCustomControls.LabelDCS()
        Me.txtBackupFolder = New DCSCustomControls.TextBoxDCS()
        Me.btnBrowseFolder = New System.Windows.Forms.Button()
        Me.btnTakeBackup = New System.Windows.Forms.Button()
        Me.tlpRestore = New DCSCustomControls.TableLayoutPanelDCS()
        Me.lblBackupFiles = New DCSCustomControls.LabelDCS()
        Me.btnBrowseFile = New System.Windows.Forms.Button()
        Me.lstBackups = New DCSCustomControls.ListBoxDCS()
        Me.lblRestoreCompany = New DCSCustomControls.LabelDCS()
        Me.cmbRestoreCompany = New DCSCustomControls.ComboBoxDCS()
        Me.btnDoRestore = New System.Windows.Forms.Button()
        Me.tlpSettings = New DCSCustomControls.TableLayoutPanelDCS()
        Me.lblDeleteCompany = New DCSCustomControls.LabelDCS()
        Me.cmbDeleteCompany = New DCSCustomControls.ComboBoxDCS()
        Me.btnDeleteCompany = New System.Windows.Forms.Button()
        Me.tlpBottom = New DCSCustomControls.TableLayoutPanelDCS()
        Me.lblStatus = New DCSCustomControls.LabelDCS()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.tlpMain.SuspendLayout()
        Me.tlpModes.SuspendLayout()
        Me.pnlBody.SuspendLayout()
        Me.tlpBackup.SuspendLayout()
        Me.tlpRestore.SuspendLayout()
        Me.tlpSettings.SuspendLayout()
        Me.tlpBottom.SuspendLayout()
        Me.SuspendLayout()
        '
        'tlpMain
        '
        Me.tlpMain.ColumnCount = 1
        Me.tlpMain.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpMain.Controls.Add(Me.lblCompany, 0, 0)
        Me.tlpMain.Controls.Add(Me.tlpModes, 0, 1)
        Me.tlpMain.Controls.Add(Me.pnlBody, 0, 2)
        Me.tlpMain.Controls.Add(Me.tlpBottom, 0, 3)
        Me.tlpMain.RowCount = 4
        Me.tlpMain.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.tlpMain.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 44.0!))
        Me.tlpMain.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpMain.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.tlpMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tlpMain.Name = "tlpMain"
        Me.tlpMain.TabIndex = 0
        '
        'lblCompany
        '
        Me.lblCompany.AutoSize = True
        Me.lblCompany.DisableRightButtonSwap = False
        Me.lblCompany.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblCompany.Name = "lblCompany"
        Me.lblCompany.SecondaryText = Nothing
        Me.lblCompany.Text = "Company"
        Me.lblCompany.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblCompany.TabIndex = 1
        '
        'tlpModes
        '
        Me.tlpModes.ColumnCount = 3
        Me.tlpModes.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33!))
        Me.tlpModes.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33!))
        Me.tlpModes.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.34!))
        Me.tlpModes.Controls.Add(Me.btnBackup, 0, 0)
        Me.tlpModes.Controls.Add(Me.btnRestore, 1, 0)
        Me.tlpModes.Controls.Add(Me.btnSettings, 2, 0)
        Me.tlpModes.RowCount = 1
        Me.tlpModes.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpModes.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tlpModes.Name = "tlpModes"
        Me.tlpModes.TabIndex = 2
        '
        'btnBackup
        '
        Me.btnBackup.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnBackup.Name = "btnBackup"
        Me.btnBackup.Text = "&Backup"
        Me.btnBackup.UseVisualStyleBackColor = True
        Me.btnBackup.TabIndex = 3
        '
        'btnRestore
        '
        Me.btnRestore.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnRestore.Name = "btnRestore"
        Me.btnRestore.Text = "&Restore"
        Me.btnRestore.UseVisualStyleBackColor = True
        Me.btnRestore.TabIndex = 4
        '
        'btnSettings
        '
        Me.btnSettings.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnSettings.Name = "btnSettings"
        Me.btnSettings.Text = "&Settings"
        Me.btnSettings.UseVisualStyleBackColor = True
        Me.btnSettings.TabIndex = 5
        '
        'pnlBody
        '
        Me.pnlBody.Controls.Add(Me.tlpBackup)
        Me.pnlBody.Controls.Add(Me.tlpRestore)
        Me.pnlBody.Controls.Add(Me.tlpSettings)
        Me.pnlBody.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlBody.Name = "pnlBody"
        Me.pnlBody.TabIndex = 6
        '
        'tlpBackup
        '
        Me.tlpBackup.ColumnCount = 3
        Me.tlpBackup.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 30.0!))
        Me.tlpBackup.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tlpBackup.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.tlpBackup.Controls.Add(Me.lblBackupFolder, 0, 0)
        Me.tlpBackup.Controls.Add(Me.txtBackupFolder, 1, 0)
        Me.tlpBackup.Controls.Add(Me.btnBrowseFolder, 2, 0)
        Me.tlpBackup.Controls.Add(Me.btnTakeBackup, 1, 1)
        Me.tlpBackup.RowCount = 3
        Me.tlpBackup.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.tlpBackup.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.tlpBackup.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpBackup.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tlpBackup.Name = "tlpBackup"
        Me.tlpBackup.TabIndex = 7
        '
        'lblBackupFolder
        '
        Me.lblBackupFolder.AutoSize = True
        Me.lblBackupFolder.DisableRightButtonSwap = False
        Me.lblBackupFolder.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblBackupFolder.Name = "lblBackupFolder"
        Me.lblBackupFolder.SecondaryText = Nothing
        Me.lblBackupFolder.Text = "Backup Folder"
        Me.lblBackupFolder.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblBackupFolder.TabIndex = 8
        '
        'txtBackupFolder
        '
        Me.txtBackupFolder.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtBackupFolder.FocusBackColor = System.Drawing.Color.White
        Me.txtBackupFolder.FocusForeColor = System.Drawing.Color.Black
        Me.txtBackupFolder.Name = "txtBackupFolder"
        Me.txtBackupFolder.TabIndex = 9
        '
        'btnBrowseFolder
        '
        Me.btnBrowseFolder.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnBrowseFolder.Name = "btnBrowseFolder"
        Me.btnBrowseFolder.Text = "..."
        Me.btnBrowseFolder.UseVisualStyleBackColor = True
        Me.btnBrowseFolder.TabIndex = 10
        '
        'btnTakeBackup
        '
        Me.btnTakeBackup.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnTakeBackup.Name = "btnTakeBackup"
        Me.btnTakeBackup.Text = "Take Backup"
        Me.btnTakeBackup.UseVisualStyleBackColor = True
        Me.btnTakeBackup.TabIndex = 11
        '
        'tlpRestore
        '
        Me.tlpRestore.ColumnCount = 3
        Me.tlpRestore.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 30.0!))
        Me.tlpRestore.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tlpRestore.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.tlpRestore.Controls.Add(Me.lblBackupFiles, 0, 0)
        Me.tlpRestore.SetColumnSpan(Me.lblBackupFiles, 2)
        Me.tlpRestore.Controls.Add(Me.btnBrowseFile, 2, 0)
        Me.tlpRestore.Controls.Add(Me.lstBackups, 0, 1)
        Me.tlpRestore.SetColumnSpan(Me.lstBackups, 3)
        Me.tlpRestore.Controls.Add(Me.lblRestoreCompany, 0, 2)
        Me.tlpRestore.Controls.Add(Me.cmbRestoreCompany, 1, 2)
        Me.tlpRestore.Controls.Add(Me.btnDoRestore, 1, 3)
        Me.tlpRestore.RowCount = 4
        Me.tlpRestore.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.tlpRestore.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpRestore.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.tlpRestore.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.tlpRestore.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tlpRestore.Name = "tlpRestore"
        Me.tlpRestore.TabIndex = 12
        '
        'lblBackupFiles
        '
        Me.lblBackupFiles.AutoSize = True
        Me.lblBackupFiles.DisableRightButtonSwap = False
        Me.lblBackupFiles.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblBackupFiles.Name = "lblBackupFiles"
        Me.lblBackupFiles.SecondaryText = Nothing
        Me.lblBackupFiles.Text = "Backup Files"
        Me.lblBackupFiles.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblBackupFiles.TabIndex = 13
        '
        'btnBrowseFile
        '
        Me.btnBrowseFile.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnBrowseFile.Name = "btnBrowseFile"
        Me.btnBrowseFile.Text = "Browse..."
        Me.btnBrowseFile.UseVisualStyleBackColor = True
        Me.btnBrowseFile.TabIndex = 14
        '
        'lstBackups
        '
        Me.lstBackups.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lstBackups.FocusBackColor = System.Drawing.Color.White
        Me.lstBackups.FocusForeColor = System.Drawing.Color.Black
        Me.lstBackups.FormattingEnabled = True
        Me.lstBackups.Name = "lstBackups"
        Me.lstBackups.StrictItemSelect = False
        Me.lstBackups.TabIndex = 15
        '
        'lblRestoreCompany
        '
        Me.lblRestoreCompany.AutoSize = True
        Me.lblRestoreCompany.DisableRightButtonSwap = False
        Me.lblRestoreCompany.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblRestoreCompany.Name = "lblRestoreCompany"
        Me.lblRestoreCompany.SecondaryText = Nothing
        Me.lblRestoreCompany.Text = "Restore Into Company"
        Me.lblRestoreCompany.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblRestoreCompany.TabIndex = 16
        '
        'cmbRestoreCompany
        '
        Me.cmbRestoreCompany.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmbRestoreCompany.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbRestoreCompany.FocusBackColor = System.Drawing.Color.White
        Me.cmbRestoreCompany.FocusForeColor = System.Drawing.Color.Black
        Me.cmbRestoreCompany.FormattingEnabled = True
        Me.cmbRestoreCompany.Name = "cmbRestoreCompany"
        Me.cmbRestoreCompany.StrictItemSelect = False
        Me.cmbRestoreCompany.SuppressNavigation = False
        Me.cmbRestoreCompany.TabIndex = 17
        '
        'btnDoRestore
        '
        Me.btnDoRestore.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnDoRestore.Name = "btnDoRestore"
        Me.btnDoRestore.Text = "Restore Backup"
        Me.btnDoRestore.UseVisualStyleBackColor = True
        Me.btnDoRestore.TabIndex = 18
        '
        'tlpSettings
        '
        Me.tlpSettings.ColumnCount = 3
        Me.tlpSettings.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 30.0!))
        Me.tlpSettings.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tlpSettings.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.tlpSettings.Controls.Add(Me.lblDeleteCompany, 0, 0)
        Me.tlpSettings.Controls.Add(Me.cmbDeleteCompany, 1, 0)
        Me.tlpSettings.Controls.Add(Me.btnDeleteCompany, 1, 1)
        Me.tlpSettings.RowCount = 3
        Me.tlpSettings.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.tlpSettings.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.tlpSettings.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpSettings.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tlpSettings.Name = "tlpSettings"
        Me.tlpSettings.TabIndex = 19
        '
        'lblDeleteCompany
        '
        Me.lblDeleteCompany.AutoSize = True
        Me.lblDeleteCompany.DisableRightButtonSwap = False
        Me.lblDeleteCompany.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblDeleteCompany.Name = "lblDeleteCompany"
        Me.lblDeleteCompany.SecondaryText = Nothing
        Me.lblDeleteCompany.Text = "Delete Company"
        Me.lblDeleteCompany.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblDeleteCompany.TabIndex = 20
        '
        'cmbDeleteCompany
        '
        Me.cmbDeleteCompany.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmbDeleteCompany.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDeleteCompany.FocusBackColor = System.Drawing.Color.White
        Me.cmbDeleteCompany.FocusForeColor = System.Drawing.Color.Black
        Me.cmbDeleteCompany.FormattingEnabled = True
        Me.cmbDeleteCompany.Name = "cmbDeleteCompany"
        Me.cmbDeleteCompany.StrictItemSelect = False
        Me.cmbDeleteCompany.SuppressNavigation = False
        Me.cmbDeleteCompany.TabIndex = 21
        '
        'btnDeleteCompany
        '
        Me.btnDeleteCompany.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnDeleteCompany.Name = "btnDeleteCompany"
        Me.btnDeleteCompany.Text = "Delete Company"
        Me.btnDeleteCompany.UseVisualStyleBackColor = True
        Me.btnDeleteCompany.TabIndex = 22
        '
        'tlpBottom
        '
        Me.tlpBottom.ColumnCount = 2
        Me.tlpBottom.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 80.0!))
        Me.tlpBottom.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.tlpBottom.Controls.Add(Me.lblStatus, 0, 0)
        Me.tlpBottom.Controls.Add(Me.btnClose, 1, 0)
        Me.tlpBottom.RowCount = 1
        Me.tlpBottom.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpBottom.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tlpBottom.Name = "tlpBottom"
        Me.tlpBottom.TabIndex = 23
        '
        'lblStatus
        '
        Me.lblStatus.AutoSize = True
        Me.lblStatus.DisableRightButtonSwap = False
        Me.lblStatus.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.SecondaryText = Nothing
        Me.lblStatus.Text = ""
        Me.lblStatus.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblStatus.TabIndex = 24
        '
        'btnClose
        '
        Me.btnClose.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Text = "&Close"
        Me.btnClose.UseVisualStyleBackColor = True
        Me.btnClose.TabIndex = 25
        '
        'frmBackupManager
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(600, 380)
        Me.Controls.Add(Me.tlpMain)
        Me.Name = "frmBackupManager"
        Me.Text = "Backup Manager"
        Me.tlpMain.ResumeLayout(False)
        Me.tlpMain.PerformLayout()
        Me.tlpModes.ResumeLayout(False)
        Me.tlpModes.PerformLayout()
        Me.pnlBody.ResumeLayout(False)
        Me.pnlBody.PerformLayout()
        Me.tlpBackup.ResumeLayout(False)
        Me.tlpBackup.PerformLayout()
        Me.tlpRestore.ResumeLayout(False)
        Me.tlpRestore.PerformLayout()
        Me.tlpSettings.ResumeLayout(False)
        Me.tlpSettings.PerformLayout()
        Me.tlpBottom.ResumeLayout(False)
        Me.tlpBottom.PerformLayout()
        Me.ResumeLayout(False)
    End Sub

    Friend WithEvents tlpMain As DCSCustomControls.TableLayoutPanelDCS
    Friend WithEvents lblCompany As DCSCustomControls.LabelDCS
    Friend WithEvents tlpModes As DCSCustomControls.TableLayoutPanelDCS
    Friend WithEvents btnBackup As System.Windows.Forms.Button
    Friend WithEvents btnRestore As System.Windows.Forms.Button
    Friend WithEvents btnSettings As System.Windows.Forms.Button
    Friend WithEvents pnlBody As System.Windows.Forms.Panel
    Friend WithEvents tlpBackup As DCSCustomControls.TableLayoutPanelDCS
    Friend WithEvents lblBackupFolder As DCSCustomControls.LabelDCS
    Friend WithEvents txtBackupFolder As DCSCustomControls.TextBoxDCS
    Friend WithEvents btnBrowseFolder As System.Windows.Forms.Button
    Friend WithEvents btnTakeBackup As System.Windows.Forms.Button
    Friend WithEvents tlpRestore As DCSCustomControls.TableLayoutPanelDCS
    Friend WithEvents lblBackupFiles As DCSCustomControls.LabelDCS
    Friend WithEvents btnBrowseFile As System.Windows.Forms.Button
    Friend WithEvents lstBackups As DCSCustomControls.ListBoxDCS
    Friend WithEvents lblRestoreCompany As DCSCustomControls.LabelDCS
    Friend WithEvents cmbRestoreCompany As DCSCustomControls.ComboBoxDCS
    Friend WithEvents btnDoRestore As System.Windows.Forms.Button
    Friend WithEvents tlpSettings As DCSCustomControls.TableLayoutPanelDCS
    Friend WithEvents lblDeleteCompany As DCSCustomControls.LabelDCS
    Friend WithEvents cmbDeleteCompany As DCSCustomControls.ComboBoxDCS
    Friend WithEvents btnDeleteCompany As System.Windows.Forms.Button
    Friend WithEvents tlpBottom As DCSCustomControls.TableLayoutPanelDCS
    Friend WithEvents lblStatus As DCSCustomControls.LabelDCS
    Friend WithEvents btnClose As System.Windows.Forms.Button
End Class
