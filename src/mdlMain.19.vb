' Applies the application's visual theme to WinForms controls, colouring and sizing DataGridViews
' and walking tab pages, split containers and table layout panels to restyle each child by its
' type. Colours and fonts come from My.Settings, and every font set here is a new regular Font
' built from FontName and FontSize. The walkers call one another: tab pages pass table layout
' panels to ManagetableLayOutPanel, which recurses into nested panels and passes tab controls back
' to Managetab, while ManageSplitControl passes tab controls to Managetab. Grids go to
' GridDefaults from tab pages and split containers, and to GridDefaultsIndia from table layout
' panels. Each grid routine catches and discards its exceptions, ManagetableLayOutPanel reports
' them in a message box, and Managetab and ManageSplitControl let them reach the caller.
Imports Google
Imports Google.Apis.Auth.OAuth2
Imports Google.Apis.Drive.v3
Imports System.Data.SqlClient
Imports System.Drawing.Printing
Imports System.Security.Cryptography
Imports Microsoft.Reporting.WinForms
Imports System.Reflection
Imports MessagingToolkit.Barcode
Imports System.Drawing.Imaging
Imports System.Runtime.InteropServices
Imports DCSCustomControls
Imports System.Drawing.Drawing2D
Imports System.Security.Policy
Imports Newtonsoft.Json
Imports System.Web.Script.Serialization
Partial Module mdlMain

#Region "Form Style and Print "

    Partial Public Class WindowStyles
        ''' <summary>
        ''' Gives a grid the blue-header theme and spreads its width evenly over columns 1 onward.
        ''' Every exception inside is caught and discarded, so a failure leaves the grid partly
        ''' styled and the caller is not told.
        ''' </summary>
        Public Sub GridDefaults(ByVal dvg As DataGridView)
            Try
                Dim Cwidth As Integer
                ' A header cell's own Style takes precedence over ColumnHeadersDefaultCellStyle.
                ' Columns that exist now therefore get the blue header, and the black default set
                ' below shows only on columns added after this call.
                For Each c In dvg.Columns
                    c.HeaderCell.Style.BackColor = Color.FromArgb(43, 125, 178)
                    c.HeaderCell.Style.ForeColor = Color.WhiteSmoke
                Next

                dvg.DefaultCellStyle.SelectionBackColor = Color.FromArgb(244, 252, 152)
                dvg.DefaultCellStyle.SelectionForeColor = Color.Black

                ' Rows alternate between light grey and white, and the area behind the rows is
                ' white too.
                dvg.RowsDefaultCellStyle.BackColor = Color.FromArgb(240, 240, 240)
                dvg.AlternatingRowsDefaultCellStyle.BackColor = Color.FromArgb(255, 255, 255)
                dvg.BackgroundColor = Color.FromArgb(255, 255, 255)

                ' Header visual styles must be off for the header BackColor values to be drawn;
                ' with them on, Windows paints its own header theme.
                dvg.EnableHeadersVisualStyles = False
                dvg.ColumnHeadersDefaultCellStyle.ForeColor = Color.White
                dvg.ColumnHeadersDefaultCellStyle.BackColor = Color.Black
                Try
                    ' With no visible columns, Cwidth keeps its default of 0.
                    If dvg.Columns.GetColumnCount(DataGridViewElementStates.Visible) > 0 Then
                        ' Width minus 20 is shared equally among the visible columns. A 620-pixel
                        ' grid with 4 visible columns gives Int(600 / 4) = 150. The / is floating
                        ' division and Int truncates, so 610 pixels over 4 columns gives
                        ' Int(147.5) = 147.
                        Cwidth = Int(Val(dvg.Width - 20) / dvg.Columns.GetColumnCount(DataGridViewElementStates.Visible))
                    End If
                Catch ex As Exception
                    ' Falls back to 30 pixels if the width calculation throws.
                    Cwidth = 30
                End Try
                Try
                    If dvg.ColumnCount > 1 Then
                        ' Starts at index 1, so the first column keeps its width. Columns after it
                        ' are resized whether visible or not, although Cwidth was computed from
                        ' the visible count.
                        For index As Integer = 1 To dvg.ColumnCount - 1 Step 1
                            dvg.Columns(index).Width = Cwidth
                        Next
                    End If
                Catch ex As Exception
                End Try
            Catch ex As Exception
            End Try

        End Sub

        ''' <summary>
        ''' Same colouring and width split as GridDefaults, but with a green selection, hidden row
        ''' headers and no column-header default style. The width loop has no inner Try, so a
        ''' failing width assignment ends the method at the outer Catch. Later columns then keep
        ''' their old widths, while all colouring is already done.
        ''' </summary>
        Public Sub GridDefaultsIndia(ByVal dvg As DataGridView)
            Try
                dvg.EnableHeadersVisualStyles = False
                dvg.RowHeadersVisible = False
                For Each c In dvg.Columns
                    c.HeaderCell.Style.BackColor = Color.FromArgb(43, 125, 178)
                    c.HeaderCell.Style.ForeColor = Color.WhiteSmoke
                Next
                dvg.DefaultCellStyle.SelectionBackColor = Color.FromArgb(190, 230, 183)
                dvg.DefaultCellStyle.SelectionForeColor = Color.Black

                dvg.RowsDefaultCellStyle.BackColor = Color.FromArgb(240, 240, 240)
                dvg.AlternatingRowsDefaultCellStyle.BackColor = Color.FromArgb(255, 255, 255)
                dvg.BackgroundColor = Color.FromArgb(255, 255, 255)
                Dim Cwidth As Integer
                Try
                    If dvg.Columns.GetColumnCount(DataGridViewElementStates.Visible) > 0 Then
                        ' Same share as GridDefaults: an 820-pixel grid over 8 visible columns
                        ' gives Int(800 / 8) = 100.
                        Cwidth = Int(Val(dvg.Width - 20) / dvg.Columns.GetColumnCount(DataGridViewElementStates.Visible))
                    End If
                Catch ex As Exception
                    Cwidth = 30
                End Try
                If dvg.ColumnCount > 1 Then
                    For index As Integer = 1 To dvg.ColumnCount - 1 Step 1
                        dvg.Columns(index).Width = Cwidth
                    Next
                End If

            Catch ex As Exception
            End Try

        End Sub

        ''' <summary>
        ''' Flat dashboard look with white headers and dark grey header text, and white in both row
        ''' alternation slots and behind the rows. Gridlines are 254,254,254, so they barely show
        ''' against the white cells. Exceptions are caught and discarded.
        ''' </summary>
        Public Sub GridDashBOard(ByVal dvg As DataGridView)
            Try
                dvg.EnableHeadersVisualStyles = False
                dvg.RowHeadersVisible = False
                For Each c In dvg.Columns
                    c.HeaderCell.Style.BackColor = Color.FromArgb(255, 255, 255)
                    c.HeaderCell.Style.ForeColor = Color.DarkGray
                Next
                dvg.DefaultCellStyle.SelectionBackColor = Color.FromArgb(165, 205, 147)
                dvg.DefaultCellStyle.SelectionForeColor = Color.Black

                dvg.RowsDefaultCellStyle.BackColor = Color.FromArgb(255, 255, 255)
                dvg.AlternatingRowsDefaultCellStyle.BackColor = Color.FromArgb(255, 255, 255)
                dvg.BackgroundColor = Color.FromArgb(255, 255, 255)
                dvg.GridColor = Color.FromArgb(254, 254, 254)
                Dim Cwidth As Integer
                Try
                Catch ex As Exception
                    Cwidth = 30
                End Try
                If dvg.ColumnCount > 1 Then
                    For index As Integer = 1 To dvg.ColumnCount - 1 Step 1
                        dvg.Columns(index).Width = Cwidth
                    Next
                End If

            Catch ex As Exception
            End Try
        End Sub

        ''' <summary>
        ''' Restyles every page of a tab control and each direct child of each page from
        ''' My.Settings. This method has no error handling. When it is called from
        ''' ManagetableLayOutPanel, its exceptions end up in that method's message box.
        ''' </summary>
        Private Sub Managetab(ByVal tab As TabControl)
            Dim tp As Control
            ' Each page takes the settings background before its children are styled.
            For Each tp In tab.TabPages
                tp.BackColor = My.Settings.MyBGColor
                Dim ctl As Control
                For Each ctl In tp.Controls
                    ' Branches are tested from top to bottom and only the first match runs, so a
                    ' control that passes several TypeOf tests is styled by the earliest one.
                    If TypeOf (ctl) Is TableLayoutPanel Then
                        Me.ManagetableLayOutPanel(ctl)
                    ElseIf TypeOf (ctl) Is FlowLayoutPanel Then
                        Me.ManageFlowtableLayOutPanel(ctl)
                    ElseIf TypeOf (ctl) Is LabelDCS Then
                        Dim lb As LabelDCS = ctl
                        lb.Font = New Font(My.Settings.FontName, Convert.ToSingle(My.Settings.FontSize), FontStyle.Regular)
                        lb.DisableRightButtonSwap = True
                    ElseIf TypeOf (ctl) Is Label Then
                        Dim lb As Label = ctl
                        lb.Font = New Font(My.Settings.FontName, Convert.ToSingle(My.Settings.FontSize), FontStyle.Regular)
                    ElseIf TypeOf (ctl) Is Button Then
                        Dim btn As Button = ctl
                        btn.Font = New Font(My.Settings.FontName, Convert.ToSingle(My.Settings.FontSize), FontStyle.Regular)
                        ' A flat style with no border lets the settings' press and hover colours
                        ' replace the system button look.
                        btn.FlatStyle = FlatStyle.Flat
                        btn.FlatAppearance.BorderSize = 0
                        btn.FlatAppearance.MouseDownBackColor = My.Settings.MyButtonColor
                        btn.FlatAppearance.MouseOverBackColor = My.Settings.MyButtonHOverColor
                        btn.BackColor = My.Settings.MyBgColorDark
                    ElseIf TypeOf (ctl) Is Label Then
                        ctl.Font = New Font(My.Settings.FontName, Convert.ToSingle(My.Settings.FontSize), FontStyle.Regular)
                    ElseIf TypeOf (ctl) Is ComboBoxDCS Then
                        ctl.Font = New Font(My.Settings.FontName, Convert.ToSingle(My.Settings.FontSize), FontStyle.Regular)
                    ElseIf TypeOf (ctl) Is DataGridView Then
                        ' GridDefaults runs first, and the theme BackColor, ForeColor and Font are
                        ' then applied on top of it.
                        GridDefaults(ctl)
                        ctl.BackColor = My.Settings.MyBGColor
                        ctl.ForeColor = My.Settings.MyContrastFontColor
                        ctl.Font = New Font(My.Settings.FontName, Convert.ToSingle(My.Settings.FontSize), FontStyle.Regular)
                    ElseIf TypeOf (ctl) Is JCS.ToggleSwitch Then
                        Dim A As JCS.ToggleSwitch = ctl
                        A.GrayWhenDisabled = False
                        A.OnFont = New Font(My.Settings.FontName, Convert.ToSingle(My.Settings.FontSize), FontStyle.Regular)
                        A.OffFont = New Font(My.Settings.FontName, Convert.ToSingle(My.Settings.FontSize), FontStyle.Regular)
                    ElseIf TypeOf (ctl) Is Button Then
                        Dim btn As Button = ctl
                        btn.Font = New Font(My.Settings.FontName, Convert.ToSingle(My.Settings.FontSize), FontStyle.Regular)
                        btn.FlatStyle = FlatStyle.Flat
                        btn.FlatAppearance.BorderSize = 0
                        btn.FlatAppearance.MouseDownBackColor = My.Settings.MyButtonColor
                        btn.FlatAppearance.MouseOverBackColor = My.Settings.MyButtonHOverColor
                        btn.BackColor = My.Settings.MyBgColorDark
                    ElseIf TypeOf (ctl) Is LabelDCS Then
                        Dim l As LabelDCS = ctl
                        l.Font = New Font(My.Settings.FontName, Convert.ToSingle(My.Settings.FontSize), FontStyle.Regular)
                        l.DisableRightButtonSwap = True
                    ElseIf TypeOf (ctl) Is Label Then
                        ctl.Font = New Font(My.Settings.FontName, Convert.ToSingle(My.Settings.FontSize), FontStyle.Regular)
                    ElseIf TypeOf (ctl) Is TabControl Then
                        ' A nested tab control only gets the font here; its pages are not walked
                        ' from this method.
                        ctl.Font = New Font(My.Settings.FontName, Convert.ToSingle(My.Settings.FontSize), FontStyle.Regular)
                    ElseIf TypeOf (ctl) Is ComboBoxDCS Then
                        ctl.Font = New Font(My.Settings.FontName, Convert.ToSingle(My.Settings.FontSize), FontStyle.Regular)
                        ctl.BackColor = My.Settings.MyBGColor
                        ctl.ForeColor = My.Settings.MyContrastFontColor
                    ElseIf TypeOf (ctl) Is TextBoxDCS Then
                        Dim t As TextBoxDCS = ctl
                        ' textFormat runs before the colour and font assignments, so for any
                        ' property both touch, the values set here are the ones that remain.
                        textFormat(t)
                        t.ForeColor = My.Settings.MyContrastFontColor
                        t.FocusBackColor = My.Settings.MyFocusColor
                        t.FocusForeColor = My.Settings.MyFocusForeColor
                        t.MyFont = New Font(My.Settings.FontName, Convert.ToSingle(My.Settings.FontSize), FontStyle.Regular)
                        t.Font = New Font(My.Settings.FontName, Convert.ToSingle(My.Settings.FontSize), FontStyle.Regular)

                    Else
                        ' Fallback for every unmatched type, plain TextBox and other containers
                        ' included. Their own children are not visited.
                        ctl.BackColor = My.Settings.MyBGColor
                        ctl.ForeColor = My.Settings.MyContrastFontColor
                        ctl.Font = New Font(My.Settings.FontName, Convert.ToSingle(My.Settings.FontSize), FontStyle.Regular)


                    End If
                Next

            Next

        End Sub

        ''' <summary>
        ''' Styles the direct children of a split container. Only the FlowLayoutPanel and TabControl
        ''' branches pass a child on to another walker, so other children's contents are not
        ''' visited.
        ''' </summary>
        Private Sub ManageSplitControl(ByVal SPLITctl As SplitContainer)
            Dim ctl As Control
            For Each ctl In SPLITctl.Controls
                ' TreeView children match first and are left exactly as they are.
                If TypeOf (ctl) Is TreeView Then

                ElseIf TypeOf (ctl) Is FlowLayoutPanel Then
                    ' BackColor is set after ManageFlowtableLayOutPanel returns, so the settings
                    ' background wins over anything that call assigns to the panel itself.
                    ManageFlowtableLayOutPanel(ctl)
                    ctl.BackColor = My.Settings.MyBGColor

                ElseIf TypeOf (ctl) Is Label Then
                    Dim lb As Label = ctl
                    lb.Font = New Font(My.Settings.FontName, Convert.ToSingle(My.Settings.FontSize), FontStyle.Regular)
                ElseIf TypeOf (ctl) Is LabelDCS Then
                    Dim lb As LabelDCS = ctl
                    lb.Font = New Font(My.Settings.FontName, Convert.ToSingle(My.Settings.FontSize), FontStyle.Regular)
                    lb.DisableRightButtonSwap = True
                ElseIf TypeOf (ctl) Is Label Then
                    ctl.Font = New Font(My.Settings.FontName, Convert.ToSingle(My.Settings.FontSize), FontStyle.Regular)
                ElseIf TypeOf (ctl) Is ComboBoxDCS Then
                    ctl.Font = New Font(My.Settings.FontName, Convert.ToSingle(My.Settings.FontSize), FontStyle.Regular)
                ElseIf TypeOf (ctl) Is ComboBoxDCS Then
                    ctl.Font = New Font(My.Settings.FontName, Convert.ToSingle(My.Settings.FontSize), FontStyle.Regular)
                ElseIf TypeOf (ctl) Is DataGridView Then
                    ' Unlike table layout panels, which use GridDefaultsIndia, grids here get
                    ' GridDefaults, with theme colours and font applied afterwards.
                    GridDefaults(ctl)
                    ctl.ForeColor = My.Settings.MyContrastFontColor
                    ctl.BackColor = My.Settings.MyBGColor
                    ctl.Font = New Font(My.Settings.FontName, Convert.ToSingle(My.Settings.FontSize), FontStyle.Regular)
                ElseIf TypeOf (ctl) Is TextBoxDCS Or TypeOf (ctl) Is TextBox Then
                    ctl.Font = New Font(My.Settings.FontName, Convert.ToSingle(My.Settings.FontSize), FontStyle.Regular)
                ElseIf TypeOf (ctl) Is TabControl Then
                    ' Nested tab controls are walked fully through Managetab.
                    Managetab(ctl)
                Else
                    ' Every other direct child gets the contrast fore colour, the background and
                    ' the font.
                    ctl.ForeColor = My.Settings.MyContrastFontColor
                    ctl.BackColor = My.Settings.MyBGColor
                    ctl.Font = New Font(My.Settings.FontName, Convert.ToSingle(My.Settings.FontSize), FontStyle.Regular)

                End If
            Next

        End Sub

        ''' <summary>
        ''' Recursively restyles a TableLayoutPanelDCS. Nested panels recurse, flow panels and tab
        ''' controls go to their own walkers, grids get GridDefaultsIndia plus the font, and the
        ''' rest are styled by type from My.Settings.
        ''' </summary>
        Private Sub ManagetableLayOutPanel(ByVal TLP As TableLayoutPanelDCS)
            ' Any run-time error jumps to err1, which reports it and leaves the method, so
            ' controls after the failing one in this panel stay unstyled. Each recursive call has
            ' its own handler, so an error inside a nested panel is reported there and this loop
            ' carries on with the next control.
            On Error GoTo err1
            For Each ctl1 As Control In TLP.Controls
                If TypeOf (ctl1) Is TableLayoutPanelDCS Or TypeOf (ctl1) Is TableLayoutPanelDCS Then
                    ManagetableLayOutPanel(ctl1)
                ElseIf TypeOf (ctl1) Is FlowLayoutPanel Then
                    Me.ManageFlowtableLayOutPanel(ctl1)
                ElseIf TypeOf (ctl1) Is TabControl Then
                    ' Managetab has no handler of its own, so errors raised while it styles a tab
                    ' control land at err1 of this call.
                    Me.Managetab(ctl1)
                ElseIf TypeOf (ctl1) Is DataGridView Then
                    Dim DVG As DataGridView = ctl1
                    ' Grids inside table layout panels use the India variant, with hidden row
                    ' headers and a green selection, and then get the settings font.
                    GridDefaultsIndia(DVG)
                    DVG.Font = New Font(My.Settings.FontName, Convert.ToSingle(My.Settings.FontSize), FontStyle.Regular)
                ElseIf TypeOf (ctl1) Is TabControl Then
                ElseIf TypeOf (ctl1) Is JCS.ToggleSwitch Then
                    Dim A As JCS.ToggleSwitch = ctl1
                    A.GrayWhenDisabled = False
                    A.OnFont = New Font(My.Settings.FontName, Convert.ToSingle(My.Settings.FontSize), FontStyle.Regular)
                    A.OffFont = New Font(My.Settings.FontName, Convert.ToSingle(My.Settings.FontSize), FontStyle.Regular)
                ElseIf TypeOf (ctl1) Is Label Then
                    ctl1.Font = New Font(My.Settings.FontName, Convert.ToSingle(My.Settings.FontSize), FontStyle.Regular)
                ElseIf TypeOf (ctl1) Is Label Then
                    Dim lb As Label = ctl1
                    lb.Font = New Font(My.Settings.FontName, Convert.ToSingle(My.Settings.FontSize), FontStyle.Regular)
                ElseIf TypeOf (ctl1) Is LabelDCS Then
                    Dim lb As LabelDCS = ctl1
                    lb.Font = New Font(My.Settings.FontName, Convert.ToSingle(My.Settings.FontSize), FontStyle.Regular)
                    lb.DisableRightButtonSwap = True
                ElseIf TypeOf (ctl1) Is Button Then
                    Dim btn As Button = ctl1
                    btn.Font = New Font(My.Settings.FontName, Convert.ToSingle(My.Settings.FontSize), FontStyle.Regular)
                    btn.FlatStyle = FlatStyle.Flat
                    btn.FlatAppearance.BorderSize = 0
                    btn.FlatAppearance.MouseDownBackColor = My.Settings.MyButtonColor
                    btn.FlatAppearance.MouseOverBackColor = My.Settings.MyButtonHOverColor
                    btn.BackColor = My.Settings.MyBgColorDark
                ElseIf TypeOf (ctl1) Is ComboBoxDCS Then
                    ctl1.Font = New Font(My.Settings.FontName, Convert.ToSingle(My.Settings.FontSize), FontStyle.Regular)
                ElseIf TypeOf (ctl1) Is TextBoxDCS Then
                    Dim t As TextBoxDCS = ctl1
                    ' As in Managetab, the colours and fonts set after textFormat remain for any
                    ' property both touch.
                    textFormat(t)
                    t.ForeColor = My.Settings.MyContrastFontColor
                    t.FocusBackColor = My.Settings.MyFocusColor
                    t.FocusForeColor = My.Settings.MyFocusForeColor
                    t.MyFont = New Font(My.Settings.FontName, Convert.ToSingle(My.Settings.FontSize), FontStyle.Regular)
                    t.Font = New Font(My.Settings.FontName, Convert.ToSingle(My.Settings.FontSize), FontStyle.Regular)
                Else
                    ' Any unmatched control gets background, contrast colour and font, and its
                    ' children are not visited.
                    ctl1.BackColor = My.Settings.MyBGColor
                    ctl1.ForeColor = My.Settings.MyContrastFontColor
                    ctl1.Font = New Font(My.Settings.FontName, Convert.ToSingle(My.Settings.FontSize), FontStyle.Regular)
                End If
            Next
            ' Exit Sub keeps the normal path from falling through into the error handler.
            Exit Sub
err1:
            ' The error description is followed directly by the method label in a single
            ' exclamation box. The method then ends without resuming, and the caller carries on
            ' normally.
            MsgBox(Err.Description & "Manage table layoutpanel", MsgBoxStyle.Exclamation)
        End Sub


    End Class

#End Region

End Module
