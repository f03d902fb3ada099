' Declares the designer half of a wizard-style data migration form: a tab control with pages for
' welcome, connection, Excel file, import and migrate steps, plus Previous, Next and Finish
' buttons, progress bars, grids and log controls. The constructor calls InitializeComponent, and
' Dispose releases the designer's component container. The class also holds the connection,
' log-writer and migration-type fields that the form's other methods share. Each of these fields
' starts as Nothing until that other code assigns it.
Imports BarcodeFree
Imports System.IO
Imports System.Drawing.Printing
Imports System.ComponentModel
Imports System.Web.Script.Serialization
Imports System.Math
Imports BSDateLibrary
Imports System.Net.Http
Imports System.Net.Http.Headers

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmDataMigration
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Try/Finally makes the base Form dispose its window handle and child controls even if
        ' releasing the component container throws.
        Try
            ' When disposing is False the call comes from finalization, so other managed objects
            ' are left alone. A form with no container-hosted components leaves components as
            ' Nothing, which is why it is checked.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses in this class bind to these controls, and assigning a new
    ''' instance to a field moves those handlers to it. Every field is Nothing until
    ''' InitializeComponent assigns it, so no handler or method should touch them before the
    ''' constructor has run.
    ''' </summary>
    Friend WithEvents tabMigration As System.Windows.Forms.TabControl
    Friend WithEvents tpgExcel As System.Windows.Forms.TabPage
    Friend WithEvents tpgConnection As System.Windows.Forms.TabPage
    Friend WithEvents btnPrevious As System.Windows.Forms.Button
    Friend WithEvents btnNext As System.Windows.Forms.Button
    Friend WithEvents btnFinish As System.Windows.Forms.Button
    Friend WithEvents txtClientID As DCSCustomControls.TextBoxDCS
    Friend WithEvents btnConnect As System.Windows.Forms.Button
    Friend WithEvents cmbCompany As DCSCustomControls.ComboBoxDCS
    Friend WithEvents cmbServer As DCSCustomControls.ComboBoxDCS
    Friend WithEvents LabelDCS1 As DCSCustomControls.LabelDCS
    Friend WithEvents txtExcelFile As DCSCustomControls.TextBoxDCS
    Friend WithEvents btnExceltemplate As System.Windows.Forms.Button
    Friend WithEvents LabelDCS2 As DCSCustomControls.LabelDCS
    Friend WithEvents btnBrowseExcelFile As System.Windows.Forms.Button
    Friend WithEvents tpgImportData As System.Windows.Forms.TabPage
    Friend WithEvents btnImportData As System.Windows.Forms.Button
    Friend WithEvents tpgMigrate As System.Windows.Forms.TabPage
    Friend WithEvents btnMigrate As System.Windows.Forms.Button
    Friend WithEvents dgvExcel As System.Windows.Forms.DataGridView
    ''' <summary>
    ''' This control's type comes from the JCS library rather than WinForms or DCSCustomControls, so
    ''' its events and properties are whatever that library defines.
    ''' </summary>
    Friend WithEvents tgsAmendData As JCS.ToggleSwitch
    Friend WithEvents tpgWelcome As System.Windows.Forms.TabPage
    Friend WithEvents dgvMigrationType As System.Windows.Forms.DataGridView
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents TableLayoutPanelDCS1 As DCSCustomControls.TableLayoutPanelDCS
    Friend WithEvents TableLayoutPanelDCS2 As DCSCustomControls.TableLayoutPanelDCS
    Friend WithEvents TableLayoutPanelDCS4 As DCSCustomControls.TableLayoutPanelDCS
    Friend WithEvents TableLayoutPanelDCS3 As DCSCustomControls.TableLayoutPanelDCS
    Friend WithEvents TableLayoutPanelDCS5 As DCSCustomControls.TableLayoutPanelDCS
    Friend WithEvents dgvMigrationTable As System.Windows.Forms.DataGridView
    Friend WithEvents pbMigrate As System.Windows.Forms.ProgressBar
    Friend WithEvents pbTemp As System.Windows.Forms.ProgressBar
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents btnImportToTempTable As System.Windows.Forms.Button
    Friend WithEvents pbSubMigration As System.Windows.Forms.ProgressBar
    Friend WithEvents dgvLog As System.Windows.Forms.DataGridView
    Friend WithEvents DateTime As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ActivityLog As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents tlpWelcome As DCSCustomControls.TableLayoutPanelDCS
    Friend WithEvents lblTempMigration As DCSCustomControls.LabelDCS
    Friend WithEvents Label3 As DCSCustomControls.LabelDCS
    Friend WithEvents lblConnectionStatus As DCSCustomControls.LabelDCS
    Friend WithEvents Label2 As DCSCustomControls.LabelDCS
    Friend WithEvents Label1 As DCSCustomControls.LabelDCS
    Friend WithEvents lblServerConnectionStatus As DCSCustomControls.LabelDCS
    Friend WithEvents lblMigrateStatus As DCSCustomControls.LabelDCS
    Friend WithEvents lblImportStatus As DCSCustomControls.LabelDCS
    Friend WithEvents btnOpenMigration As System.Windows.Forms.Button
    Friend WithEvents TableLayoutPanelDCS7 As DCSCustomControls.TableLayoutPanelDCS
    Friend WithEvents picServerConnect As System.Windows.Forms.PictureBox
    Friend WithEvents picCompanyConnect As System.Windows.Forms.PictureBox
    Friend WithEvents pnlLog As System.Windows.Forms.Panel
    Friend WithEvents txtLOG As DCSCustomControls.TextBoxDCS
    Friend WithEvents btnHideLog As System.Windows.Forms.Button
    Friend WithEvents lblbanner1 As DCSCustomControls.LabelDCS
    Friend WithEvents lblbanner0 As DCSCustomControls.LabelDCS
    Friend WithEvents ComboBoxDCS1 As DCSCustomControls.ComboBoxDCS
    Friend WithEvents DgvStockItm As System.Windows.Forms.DataGridView
    Friend WithEvents ChkAddExcel As System.Windows.Forms.CheckBox
    Friend WithEvents btnMultipleExcel As System.Windows.Forms.Button

    ''' <summary>
    ''' These class-level Dim fields are Private to the form and shared by all of its methods. They
    ''' start as Nothing, so any code that reads them before they are set must allow for that.
    ''' </summary>
    Dim cn As sqlControl
    Dim cn1 As sqlControl
    Dim OldCn As sqlControl
    Dim OldConnectionString As String
    ''' <summary>
    ''' The StreamWriter stays open across calls because it is held at class level rather than in a
    ''' local. Whatever code opens it is responsible for flushing and closing it.
    ''' </summary>
    Dim objStreamWriter As StreamWriter
    Dim LogFileName As String
    Dim LedgerXlType As String
    Dim mMigrationType As String

    ''' <summary>
    ''' InitializeComponent must be the first statement, because every control field above stays
    ''' Nothing until it runs.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

End Class
