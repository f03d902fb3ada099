' Applies the colors, font and button styling stored in My.Settings to a Windows Forms form and
' the controls nested inside it. changewindowColor is the entry point. It paints the form, hands
' each container on the form to a routine for that container type, and then styles a separate
' contrast panel and its direct children with the contrast color. Each container routine loops
' over its own direct children, calls the matching routine for nested containers so the walk
' follows the nesting depth, and styles other controls by type. Every value is read from
' My.Settings at call time, so the settings must already hold the wanted theme.
Imports DCSCustomControls
Imports System.Data.SqlClient

Imports QRCoder
Imports Gma.QrCodeNet.Encoding
Imports PdfSharp
Imports PdfSharp.Drawing
Imports PdfSharp.Pdf

Imports Newtonsoft.Json
Imports Google.Apis.Auth.OAuth2
Imports Google.Apis.Drive.v3
Imports Google.Apis.Util.Store
Imports Google.Apis.Services

Partial Module mdlMain

    Partial Public Class WindowStyles
        ''' <summary>
        ''' Styles the direct children of a plain TableLayoutPanel and hands nested containers to
        ''' their own routines.
        ''' </summary>
        Private Sub ManagetableLayOutPanelWindows(TLP As TableLayoutPanel)
            ' Any runtime error, such as a FontSize setting that Convert.ToSingle cannot convert,
            ' jumps to Err_ and ends the sub, so the remaining children of this panel keep their
            ' old look.
            On Error GoTo Err_

            For Each Ctl As Control In TLP.Controls
                ' The branches are tested from the top, and only the first matching one runs, so
                ' the order of the TypeOf tests decides which styling a control gets.
                If TypeOf Ctl Is TableLayoutPanelDCS Or TypeOf Ctl Is TableLayoutPanelDCS Then
                    Call ManagetableLayOutPanel(Ctl)
                ElseIf TypeOf Ctl Is FlowLayoutPanel Then
                    Call ManageFlowtableLayOutPanel(Ctl)
                ElseIf TypeOf Ctl Is TabControl Then
                    Call Managetab(Ctl)
                ElseIf TypeOf Ctl Is DataGridView Then
                    Dim GridView1 As DataGridView = Ctl
                    ' GridDefaultsIndia runs before the font assignment, so the font set on the
                    ' next line replaces any font it applies.
                    GridDefaultsIndia(GridView1)
                    GridView1.Font = New Font(My.Settings.FontName, Convert.ToSingle(My.Settings.FontSize), FontStyle.Regular)
                ElseIf TypeOf Ctl Is TabControl Then

                ElseIf TypeOf Ctl Is JCS.ToggleSwitch Then
                    Dim Toggle As JCS.ToggleSwitch = Ctl
                    ' GrayWhenDisabled is set to False. The on and off fonts are then set
                    ' separately, because the font of a ToggleSwitch is applied through its two
                    ' state properties.
                    Toggle.GrayWhenDisabled = False
                    Toggle.OnFont = New Font(My.Settings.FontName, Convert.ToSingle(My.Settings.FontSize), FontStyle.Regular)
                    Toggle.OffFont = New Font(My.Settings.FontName, Convert.ToSingle(My.Settings.FontSize), FontStyle.Regular)
                ElseIf TypeOf Ctl Is Label Then
                    Ctl.Font = New Font(My.Settings.FontName, Convert.ToSingle(My.Settings.FontSize), FontStyle.Regular)
                ElseIf TypeOf Ctl Is LabelDCS Then

                    Dim LblDCS As LabelDCS = Ctl
                    LblDCS.DisableRightButtonSwap = True
                    LblDCS.Font = New Font(My.Settings.FontName, Convert.ToSingle(My.Settings.FontSize), FontStyle.Regular)
                ElseIf TypeOf Ctl Is Button Then
                    Dim Btn As Button = Ctl
                    Btn.Font = New Font(My.Settings.FontName, Convert.ToSingle(My.Settings.FontSize), FontStyle.Regular)
                    ' FlatAppearance colors and border size only take effect when FlatStyle is
                    ' Flat or Popup, so the style is set before them.
                    Btn.FlatStyle = FlatStyle.Flat
                    Btn.FlatAppearance.BorderSize = 0
                    Btn.FlatAppearance.MouseDownBackColor = My.Settings.MyButtonColor
                    Btn.FlatAppearance.MouseOverBackColor = My.Settings.MyButtonHOverColor
                    Btn.BackColor = My.Settings.MyBgColorDark
                ElseIf TypeOf Ctl Is ComboBoxDCS Then
                    Ctl.Font = New Font(My.Settings.FontName, Convert.ToSingle(My.Settings.FontSize), FontStyle.Regular)
                ElseIf TypeOf Ctl Is TextBoxDCS Then
                    Dim TxtBox As TextBoxDCS = Ctl
                    ' textFormat is called first, so the color and font assignments that follow
                    ' win for any property it also sets.
                    textFormat(TxtBox)
                    TxtBox.ForeColor = My.Settings.MyContrastFontColor
                    TxtBox.FocusBackColor = My.Settings.MyFocusColor
                    TxtBox.FocusForeColor = My.Settings.MyFocusForeColor
                    ' Both MyFont and Font are assigned the same settings font, each as a separate
                    ' Font instance.
                    TxtBox.MyFont = New Font(My.Settings.FontName, Convert.ToSingle(My.Settings.FontSize), FontStyle.Regular)

                    TxtBox.Font = New Font(My.Settings.FontName, Convert.ToSingle(My.Settings.FontSize), FontStyle.Regular)

                Else
                    ' Fallback for any other control type: it gets the normal background, the
                    ' contrast text color and the settings font, with no recursion into its
                    ' children.
                    Ctl.BackColor = My.Settings.MyBGColor

                    Ctl.ForeColor = My.Settings.MyContrastFontColor
                    Ctl.Font = New Font(My.Settings.FontName, Convert.ToSingle(My.Settings.FontSize), FontStyle.Regular)

                End If

            Next
            ' Exit Sub keeps the normal path from falling through into the error handler below.
            Exit Sub
Err_:
            ' Shows the error text followed by a fixed label, then leaves the sub without
            ' resuming.
            MsgBox(Err.Description & "Manage table layoutpanel", MsgBoxStyle.Exclamation)
        End Sub
        ''' <summary>
        ''' Same type-by-type styling as the TableLayoutPanel routine, applied to the direct
        ''' children of a FlowLayoutPanel.
        ''' </summary>
        Private Sub ManageFlowtableLayOutPanel(TLP As FlowLayoutPanel)
            On Error GoTo Err_

            For Each Ctl As Control In TLP.Controls
                If TypeOf Ctl Is TableLayoutPanelDCS Or TypeOf Ctl Is TableLayoutPanelDCS Then
                    Call ManagetableLayOutPanel(Ctl)
                ElseIf TypeOf Ctl Is FlowLayoutPanel Then
                    ' A nested FlowLayoutPanel calls this same routine, so any depth of flow
                    ' panels is styled.
                    Call ManageFlowtableLayOutPanel(Ctl)
                ElseIf TypeOf Ctl Is FlowLayoutPanel Then
                    Call ManageFlowtableLayOutPanel(Ctl)
                ElseIf TypeOf Ctl Is TabControl Then
                    Call Managetab(Ctl)
                ElseIf TypeOf Ctl Is DataGridView Then
                    Dim GridView1 As DataGridView = Ctl
                    ' The grid gets GridDefaultsIndia and then the settings font, as in the table
                    ' layout routine.
                    GridDefaultsIndia(GridView1)
                    GridView1.Font = New Font(My.Settings.FontName, Convert.ToSingle(My.Settings.FontSize), FontStyle.Regular)
                ElseIf TypeOf Ctl Is TabControl Then

                ElseIf TypeOf Ctl Is JCS.ToggleSwitch Then
                    Dim Toggle As JCS.ToggleSwitch = Ctl
                    Toggle.GrayWhenDisabled = False
                    Toggle.OnFont = New Font(My.Settings.FontName, Convert.ToSingle(My.Settings.FontSize), FontStyle.Regular)
                    Toggle.OffFont = New Font(My.Settings.FontName, Convert.ToSingle(My.Settings.FontSize), FontStyle.Regular)
                ElseIf TypeOf Ctl Is Label Then
                    Ctl.Font = New Font(My.Settings.FontName, Convert.ToSingle(My.Settings.FontSize), FontStyle.Regular)
                ElseIf TypeOf Ctl Is LabelDCS Then

                    Dim LblDCS As LabelDCS = Ctl
                    LblDCS.DisableRightButtonSwap = True
                    LblDCS.Font = New Font(My.Settings.FontName, Convert.ToSingle(My.Settings.FontSize), FontStyle.Regular)
                ElseIf TypeOf Ctl Is Button Then
                    Dim Btn As Button = Ctl
                    Btn.Font = New Font(My.Settings.FontName, Convert.ToSingle(My.Settings.FontSize), FontStyle.Regular)
                    Btn.FlatStyle = FlatStyle.Flat
                    Btn.FlatAppearance.BorderSize = 0
                    Btn.FlatAppearance.MouseDownBackColor = My.Settings.MyButtonColor
                    Btn.FlatAppearance.MouseOverBackColor = My.Settings.MyButtonHOverColor
                    Btn.BackColor = My.Settings.MyBgColorDark
                ElseIf TypeOf Ctl Is ComboBoxDCS Then
                    Ctl.Font = New Font(My.Settings.FontName, Convert.ToSingle(My.Settings.FontSize), FontStyle.Regular)
                ElseIf TypeOf Ctl Is TextBoxDCS Then
                    Dim TxtBox As TextBoxDCS = Ctl
                    ' textFormat again runs before the theme colors and fonts, so the later
                    ' assignments take precedence.
                    textFormat(TxtBox)
                    TxtBox.ForeColor = My.Settings.MyContrastFontColor
                    TxtBox.FocusBackColor = My.Settings.MyFocusColor
                    TxtBox.FocusForeColor = My.Settings.MyFocusForeColor
                    TxtBox.MyFont = New Font(My.Settings.FontName, Convert.ToSingle(My.Settings.FontSize), FontStyle.Regular)

                    TxtBox.Font = New Font(My.Settings.FontName, Convert.ToSingle(My.Settings.FontSize), FontStyle.Regular)

                Else
                    ' Unmatched controls get the normal background and contrast text color.
                    Ctl.BackColor = My.Settings.MyBGColor

                    Ctl.ForeColor = My.Settings.MyContrastFontColor
                    Ctl.Font = New Font(My.Settings.FontName, Convert.ToSingle(My.Settings.FontSize), FontStyle.Regular)

                End If


            Next
            ' Exit Sub separates the normal path from the Err_ handler.
            Exit Sub
Err_:
            MsgBox(Err.Description & "Manage table layoutpanel", MsgBoxStyle.Exclamation)
        End Sub
        ''' <summary>
        ''' Styles the children of a Panel. Grids are colored here, and there is no Button or
        ''' FlowLayoutPanel branch, so buttons and flow panels fall to the generic branch without
        ''' flat styling or recursion.
        ''' </summary>
        Private Sub ManagePanel(TLP As Panel)
            On Error GoTo Err_

            For Each Ctl As Control In TLP.Controls
                If TypeOf Ctl Is TableLayoutPanelDCS Or TypeOf Ctl Is TableLayoutPanelDCS Then
                    Call ManagetableLayOutPanel(Ctl)
                ElseIf TypeOf Ctl Is TabControl Then
                    Call Managetab(Ctl)
                ElseIf TypeOf Ctl Is DataGridView Then
                    Dim GridView1 As DataGridView = Ctl
                    ' GridDefaults is used here instead of GridDefaultsIndia, and the grid's back,
                    ' background and fore colors are then set explicitly from settings.
                    GridDefaults(GridView1)
                    GridView1.BackColor = My.Settings.MyBGColor
                    GridView1.BackgroundColor = My.Settings.MyBGColor
                    ' Removing the border lets the grid blend into the panel's background color.
                    GridView1.BorderStyle = BorderStyle.None
                    GridView1.ForeColor = My.Settings.MyContrastFontColor
                    GridView1.Font = New Font(My.Settings.FontName, Convert.ToSingle(My.Settings.FontSize), FontStyle.Regular)
                ElseIf TypeOf Ctl Is TabControl Then

                ElseIf TypeOf Ctl Is JCS.ToggleSwitch Then
                    Dim Toggle As JCS.ToggleSwitch = Ctl
                    Toggle.GrayWhenDisabled = False
                    Toggle.OnFont = New Font(My.Settings.FontName, Convert.ToSingle(My.Settings.FontSize), FontStyle.Regular)
                    Toggle.OffFont = New Font(My.Settings.FontName, Convert.ToSingle(My.Settings.FontSize), FontStyle.Regular)
                ElseIf TypeOf Ctl Is Label Then
                    Ctl.Font = New Font(My.Settings.FontName, Convert.ToSingle(My.Settings.FontSize), FontStyle.Regular)
                ElseIf TypeOf Ctl Is LabelDCS Then

                    Dim LblDCS As LabelDCS = Ctl
                    LblDCS.DisableRightButtonSwap = True
                    LblDCS.Font = New Font(My.Settings.FontName, Convert.ToSingle(My.Settings.FontSize), FontStyle.Regular)
                ElseIf TypeOf Ctl Is ComboBoxDCS Then
                    Ctl.Font = New Font(My.Settings.FontName, Convert.ToSingle(My.Settings.FontSize), FontStyle.Regular)
                ElseIf TypeOf Ctl Is TextBoxDCS Then
                    Dim TxtBox As TextBoxDCS = Ctl
                    textFormat(TxtBox)
                    TxtBox.ForeColor = My.Settings.MyContrastFontColor
                    TxtBox.FocusBackColor = My.Settings.MyFocusColor
                    TxtBox.FocusForeColor = My.Settings.MyFocusForeColor
                    TxtBox.MyFont = New Font(My.Settings.FontName, Convert.ToSingle(My.Settings.FontSize), FontStyle.Regular)

                    TxtBox.Font = New Font(My.Settings.FontName, Convert.ToSingle(My.Settings.FontSize), FontStyle.Regular)

                Else
                    ' Buttons and flow panels inside a Panel land here and only get the normal
                    ' background, text color and font.
                    Ctl.BackColor = My.Settings.MyBGColor

                    Ctl.ForeColor = My.Settings.MyContrastFontColor
                    Ctl.Font = New Font(My.Settings.FontName, Convert.ToSingle(My.Settings.FontSize), FontStyle.Regular)
                End If

            Next
            Exit Sub
Err_:
            MsgBox(Err.Description & "Manage table layoutpanel", MsgBoxStyle.Exclamation)
        End Sub
        ''' <summary>
        ''' Entry point. The form's own controls get the normal theme through the container
        ''' routines, and the controls directly inside ContrastTLP get the contrast theme. There is
        ''' no error handler here, so errors raised in this body go to the caller, while errors
        ''' inside the called container routines are reported and handled there.
        ''' </summary>
        Public Sub changewindowColor(ByVal MyForm As Form, ByVal ContrastTLP As TableLayoutPanelDCS)
            MyForm.BackColor = My.Settings.MyBGColor
            ' Only container controls placed directly on the form are handed on. Other controls
            ' sitting directly on the form are left unchanged; only the form's BackColor is set.
            For Each ctl As Control In MyForm.Controls


                ' TableLayoutPanelDCS is tested before TableLayoutPanel, so a DCS panel goes to
                ' ManagetableLayOutPanel and any other table layout panel goes to
                ' ManagetableLayOutPanelWindows.
                If TypeOf ctl Is TableLayoutPanelDCS Then
                    Call ManagetableLayOutPanel(ctl)
                ElseIf TypeOf ctl Is TableLayoutPanel Then
                    Call ManagetableLayOutPanelWindows(ctl)
                ElseIf TypeOf ctl Is TabControl Then
                    Call Managetab(ctl)
                ElseIf TypeOf ctl Is SplitContainer Then
                    Call ManageSplitControl(ctl)
                ElseIf TypeOf ctl Is FlowLayoutPanel Then
                    Call ManageFlowtableLayOutPanel(ctl)
                End If

            Next
            ' The contrast panel gets MyContrastColor, and its children below default to that
            ' color instead of MyBGColor.
            ContrastTLP.BackColor = My.Settings.MyContrastColor
            For Each ctl As Control In ContrastTLP.Controls
                ' Nested containers inside the contrast panel go to the same routines as on the
                ' form, so their contents get the normal theme, not the contrast one.
                If TypeOf ctl Is TableLayoutPanelDCS Then

                    Call ManagetableLayOutPanel(ctl)
                ElseIf TypeOf ctl Is TableLayoutPanel Then
                    Call ManagetableLayOutPanelWindows(ctl)
                ElseIf TypeOf ctl Is TabControl Then
                    Call Managetab(ctl)
                ElseIf TypeOf ctl Is Button Then
                    ' Buttons get the same flat styling here as elsewhere, including the
                    ' MyBgColorDark background.
                    Dim Btn As Button = ctl
                    Btn.Font = New Font(My.Settings.FontName, Convert.ToSingle(My.Settings.FontSize), FontStyle.Regular)
                    Btn.FlatStyle = FlatStyle.Flat
                    Btn.FlatAppearance.BorderSize = 0
                    Btn.FlatAppearance.MouseDownBackColor = My.Settings.MyButtonColor
                    Btn.FlatAppearance.MouseOverBackColor = My.Settings.MyButtonHOverColor
                    Btn.BackColor = My.Settings.MyBgColorDark
                ElseIf TypeOf ctl Is DataGridView Then
                    ' Grids in the contrast panel are colored directly with the contrast color,
                    ' and no grid defaults routine is called.
                    ctl.BackColor = My.Settings.MyContrastColor
                    ctl.ForeColor = My.Settings.MyContrastFontColor
                    ctl.Font = New Font(My.Settings.FontName, Convert.ToSingle(My.Settings.FontSize), FontStyle.Regular)
                ElseIf TypeOf ctl Is TabControl Then

                ElseIf TypeOf ctl Is Label Then
                    ctl.Font = New Font(My.Settings.FontName, Convert.ToSingle(My.Settings.FontSize), FontStyle.Regular)
                ElseIf TypeOf ctl Is LabelDCS Then

                    Dim LblDCS As LabelDCS = ctl
                    LblDCS.Font = New Font(My.Settings.FontName, Convert.ToSingle(My.Settings.FontSize), FontStyle.Regular)
                    LblDCS.DisableRightButtonSwap = True
                ElseIf TypeOf ctl Is Label Then
                    Dim Lbl As Label = ctl

                    Lbl.Font = New Font(My.Settings.FontName, Convert.ToSingle(My.Settings.FontSize), FontStyle.Regular)

                ElseIf TypeOf ctl Is ComboBoxDCS Or TypeOf ctl Is LabelDCS Then
                    ctl.Font = New Font(My.Settings.FontName, Convert.ToSingle(My.Settings.FontSize), FontStyle.Regular)

                ElseIf TypeOf ctl Is TextBoxDCS Then
                    Dim TxtBox As TextBoxDCS = ctl
                    ' textFormat runs first, and unlike the other routines, the text box BackColor
                    ' is then set to the contrast color.
                    textFormat(TxtBox)
                    TxtBox.ForeColor = My.Settings.MyContrastFontColor
                    TxtBox.BackColor = My.Settings.MyContrastColor
                    TxtBox.FocusBackColor = My.Settings.MyFocusColor
                    TxtBox.FocusForeColor = My.Settings.MyFocusForeColor
                    TxtBox.MyFont = New Font(My.Settings.FontName, Convert.ToSingle(My.Settings.FontSize), FontStyle.Regular)

                    TxtBox.Font = New Font(My.Settings.FontName, Convert.ToSingle(My.Settings.FontSize), FontStyle.Regular)
                Else
                    ' Unmatched children of the contrast panel get the contrast background and
                    ' text color.
                    ctl.BackColor = My.Settings.MyContrastColor

                    ctl.ForeColor = My.Settings.MyContrastFontColor
                    ctl.Font = New Font(My.Settings.FontName, Convert.ToSingle(My.Settings.FontSize), FontStyle.Regular)
                End If

            Next
            ' Refresh repaints the form and its children at once, so the new colors and fonts
            ' appear without waiting for the next paint.
            MyForm.Refresh()
        End Sub
    End Class

End Module
