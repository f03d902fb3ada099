' Declares the controls and a few working fields of a Windows Forms settings form. The
' DesignerGenerated attribute marks the class for the Windows Forms designer. Because the class is
' Partial, other declarations of frmsettings can supply its layout code and event handlers. The
' controls are grouped into tab pages, and each tab pairs a phone-number box and add button with a
' device grid, a registration-check button, a toggle switch and a message label.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class frmsettings
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Each Friend WithEvents field can be reached from elsewhere in the assembly. A Sub in this
    ''' class that names the field in a Handles clause stays attached to whichever control the field
    ''' currently holds, even after the field is reassigned.
    ''' </summary>
    Friend WithEvents txteinvoicepassword As DCSCustomControls.TextBoxDCS
    Friend WithEvents LabelDCS41 As DCSCustomControls.LabelDCS
    Friend WithEvents Button1 As Button
    Friend WithEvents LabelDCS42 As DCSCustomControls.LabelDCS
    Friend WithEvents MobileApp As TabPage
    ''' <summary>
    ''' TabPage fields such as MobileApp appear as tabs only after they are added to this control's
    ''' TabPages collection, not merely by being declared here.
    ''' </summary>
    Friend WithEvents TabControl1 As TabControl
    Friend WithEvents TabPage12 As TabPage
    Friend WithEvents tlpMobileApp As DCSCustomControls.TableLayoutPanelDCS
    Friend WithEvents TableLayoutPanelDCS11 As DCSCustomControls.TableLayoutPanelDCS
    Friend WithEvents LabelDCS36 As DCSCustomControls.LabelDCS
    Friend WithEvents TxtPhnoRptApp As TextBox
    Friend WithEvents BtnAddRptApp As Button
    ''' <summary>
    ''' The three grids, dgvDevices, dgvDevicesApp and dgvDevicesGlApp, are separate controls, so
    ''' rows added to one never show in the others.
    ''' </summary>
    Friend WithEvents dgvDevices As DataGridView
    Friend WithEvents lblStep2 As DCSCustomControls.LabelDCS
    Friend WithEvents lblStep1 As DCSCustomControls.LabelDCS
    Friend WithEvents TableLayoutPanelDCS3 As DCSCustomControls.TableLayoutPanelDCS
    Friend WithEvents buttonCheckMObileRegistration As Button
    Friend WithEvents LabelDCS7 As DCSCustomControls.LabelDCS
    Friend WithEvents tgsCloudSettings As JCS.ToggleSwitch
    Friend WithEvents LabelDCS10 As DCSCustomControls.LabelDCS
    Friend WithEvents lblReportingMessage As DCSCustomControls.LabelDCS
    Friend WithEvents TabPage2 As TabPage
    Friend WithEvents TabPage3 As TabPage
    Friend WithEvents pbQrCodeImgRpt As PictureBox
    Friend WithEvents pbQrCodeImg As PictureBox
    Friend WithEvents TableLayoutPanelDCS5 As DCSCustomControls.TableLayoutPanelDCS
    Friend WithEvents TableLayoutPanelDCS9 As DCSCustomControls.TableLayoutPanelDCS
    Friend WithEvents LabelDCS23 As DCSCustomControls.LabelDCS
    Friend WithEvents txtphnoLocal As TextBox
    Friend WithEvents BtnAddLocal As Button
    Friend WithEvents dgvDevicesApp As DataGridView
    Friend WithEvents LabelDCS21 As DCSCustomControls.LabelDCS
    Friend WithEvents LabelDCS22 As DCSCustomControls.LabelDCS
    Friend WithEvents TableLayoutPanelDCS6 As DCSCustomControls.TableLayoutPanelDCS
    Friend WithEvents buttonCheckAppRegistration As Button
    Friend WithEvents LabelDCS24 As DCSCustomControls.LabelDCS
    Friend WithEvents tgsCloudSettingsApp As JCS.ToggleSwitch
    Friend WithEvents LabelDCS27 As DCSCustomControls.LabelDCS
    Friend WithEvents FlowLayoutPanel2 As FlowLayoutPanel
    Friend WithEvents btnBillAppInstallService As Button
    Friend WithEvents btnUninstallBillappService As Button
    Friend WithEvents btnBillAppStartService As Button
    Friend WithEvents BtnEnableIIS As Button
    Friend WithEvents BtnIISSettings As Button
    Friend WithEvents btnSaveBillAppSettings As Button
    Friend WithEvents lblLocalAppMessage As DCSCustomControls.LabelDCS
    Friend WithEvents pbQrCodeImgGlobal As PictureBox
    Friend WithEvents TableLayoutPanelDCS7 As DCSCustomControls.TableLayoutPanelDCS
    Friend WithEvents TableLayoutPanelDCS10 As DCSCustomControls.TableLayoutPanelDCS
    Friend WithEvents BtnAddGlobal As Button
    Friend WithEvents LabelDCS31 As DCSCustomControls.LabelDCS
    Friend WithEvents txtphnoGlobal As TextBox
    Friend WithEvents dgvDevicesGlApp As DataGridView
    Friend WithEvents LabelDCS29 As DCSCustomControls.LabelDCS
    Friend WithEvents LabelDCS30 As DCSCustomControls.LabelDCS
    Friend WithEvents TableLayoutPanelDCS8 As DCSCustomControls.TableLayoutPanelDCS
    Friend WithEvents buttonCheckGlbAppRegistration As Button
    Friend WithEvents LabelDCS32 As DCSCustomControls.LabelDCS
    Friend WithEvents tgbGlobal As JCS.ToggleSwitch
    Friend WithEvents LabelDCS35 As DCSCustomControls.LabelDCS
    Friend WithEvents FlowLayoutPanel3 As FlowLayoutPanel
    Friend WithEvents Button2 As Button
    Friend WithEvents Button4 As Button
    Friend WithEvents Button5 As Button
    Friend WithEvents Button3 As Button
    Friend WithEvents Button7 As Button
    Friend WithEvents lblGlobalMessage As DCSCustomControls.LabelDCS
    Friend WithEvents LabelDCS20 As DCSCustomControls.LabelDCS
    ''' <summary>
    ''' Four country-code combo boxes and four country-code text boxes are declared as distinct
    ''' fields, so each tab keeps its own selection and text.
    ''' </summary>
    Friend WithEvents cmbRptContrycode As ComboBox
    Friend WithEvents ComboBox2 As ComboBox
    Friend WithEvents CmbCCodeGlobal As ComboBox
    Friend WithEvents cmbCCodeLocal As ComboBox
    Friend WithEvents btnSaveAppSettings As Button
    Friend WithEvents txtRpCCode As TextBox
    Friend WithEvents TextBox1 As TextBox
    Friend WithEvents txtLanCCode As TextBox
    Friend WithEvents txtWanCCode As TextBox
    Friend WithEvents chkStock As CheckBox
    Friend WithEvents LabelDCS8 As DCSCustomControls.LabelDCS

    ''' <summary>
    ''' Dim at class level makes these fields Private to frmsettings. Each InputLanguage field holds
    ''' Nothing until it is assigned, so any code reading one must allow for Nothing.
    ''' </summary>
    Dim ArabicInput As InputLanguage
    Dim EnglishInput As InputLanguage
    Dim Malayalaminput As InputLanguage
    ''' <summary>
    ''' An Integer field starts at 0 until it is first assigned.
    ''' </summary>
    Dim bindstatus As Integer
    ''' <summary>
    ''' String fields start as Nothing rather than holding text, so calling a member such as Length
    ''' on one before assignment throws a NullReferenceException.
    ''' </summary>
    Dim filepath As String
    Dim OTP As String
    Dim ExeMobileno As String

    ''' <summary>
    ''' DateTime is a value type, so both dates start at DateTime.MinValue rather than Nothing.
    ''' Before they are assigned, comparing them finds them equal.
    ''' </summary>
    Dim LocalAppStartDate As DateTime
    Dim LocalAppEndDate As DateTime


End Class
