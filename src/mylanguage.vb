''' <summary>
''' Translates Windows Forms screens from caption tables in an Access database, one table per form
''' named after the form, and builds those tables from the designer texts. There are two matching
''' walks over the control tree. For reading, SetLanguageinForm hands each container to a
''' SetLanguage* walker, and every leaf control goes to SetLanguageOfControl, which reads that
''' control's row and applies it. For writing, CreateLanguageFile creates and empties the table,
''' then the Manage* walkers pass each control to ControlInsertQuery, which writes its rows. The
''' writing side shares AccessCN and tableName, so tableName must be set before ControlInsertQuery
''' runs.
''' </summary>
Public Class mylanguage
    ''' <summary>
    ''' Connection used for every CREATE, DELETE, UPDATE and INSERT on the writing side; the reading
    ''' side opens a separate AccessControl for each control it looks up.
    ''' </summary>
    Public AccessCN As New AccessControl
    ''' <summary>
    ''' Form name that the writing statements are built on; it is set at the start of
    ''' SetLanguageinForm and CreateLanguageFile, and ControlInsertQuery concatenates it into each
    ''' statement, so a stale value would write into another form's table.
    ''' </summary>
    Dim tableName As String
    ''' <summary>
    ''' Walks the form's top-level controls, passing containers to the walker for their type and
    ''' leaf controls to SetLanguageOfControl with a type string that picks the Case used there. Any
    ''' exception ends the whole walk with one message box.
    ''' </summary>
    Public Sub SetLanguageinForm(MyForm As Form)
        Try

            ' English returns before any lookup, so designer texts stay as they are and no
            ' language file is needed for it.
            If (mdlMain.DCSApp.Strlanguage = "English") Then
                Exit Sub
            End If
            ' The file name comes from the language name; for example, "Arabic" gives
            ' StartupPath\Resources\Language\Arabic.mdb. If the file is absent, the form stays
            ' untranslated after one critical message.
            If My.Computer.FileSystem.FileExists(Application.StartupPath & "\Resources\Language\" & mdlMain.DCSApp.Strlanguage & ".mdb") = False Then
                MsgBox("Language file not exists", MsgBoxStyle.Critical)
                Exit Sub
            End If
            tableName = MyForm.Name
            ' TableLayoutPanel and FlowLayoutPanel derive from Panel, so they must be tested
            ' before the Panel branch; if they were moved below it, they would be sent to
            ' SetLanguagePanel instead of their own walkers.
            For Each Ctrl As Control In MyForm.Controls
                If (TypeOf Ctrl Is TableLayoutPanel) Then
                    ' Table layout panels are walked recursively by SetLanguageLayOutPanel, which
                    ' most containers route to.
                    SetLanguageLayOutPanel(MyForm, Ctrl)
                ElseIf (TypeOf Ctrl Is FlowLayoutPanel) Then
                    SetLanguageINFLOWLAYOUTPANEL(MyForm, Ctrl)
                ElseIf (TypeOf Ctrl Is Panel) Then
                    SetLanguagePanel(MyForm, Ctrl)
                ElseIf (TypeOf Ctrl Is DCSCustomControls.TableLayoutPanelDCS) Then
                    ' TableLayoutPanelDCS has its own walker, which handles DCS and plain table
                    ' layouts nested inside it.
                    SetLanguageLayOutPanelDCS(MyForm, Ctrl)

                ElseIf ((TypeOf Ctrl Is TabControl)) Then
                    ' Tab controls are walked page by page; the page titles themselves are not
                    ' looked up.
                    SetLanguagetab(MyForm, Ctrl)
                ElseIf ((TypeOf Ctrl Is SplitContainer)) Then
                    SetLanguageSplitControl(MyForm, Ctrl)
                ElseIf ((TypeOf Ctrl Is Panel)) Then
                    SetLanguagepanelControl(MyForm, Ctrl)
                ElseIf (TypeOf Ctrl Is DataGridView) Then
                    ' The "DataGridView" type string makes SetLanguageOfControl translate column
                    ' headers rather than the grid's Text.
                    SetLanguageOfControl(MyForm, Ctrl, "DataGridView")
                ElseIf ((TypeOf Ctrl Is Label) Or (TypeOf Ctrl Is DCSCustomControls.LabelDCS)) Then
                    SetLanguageOfControl(MyForm, Ctrl, "Label")
                ElseIf (TypeOf Ctrl Is TabControl) Then
                    Ctrl.Font = New Font(My.Settings.FontName, Convert.ToSingle(My.Settings.FontSize), FontStyle.Regular)
                ElseIf (TypeOf Ctrl Is DCSCustomControls.ComboBoxDCS) Then
                    ' ComboBoxDCS gets no caption lookup; only its font is reset to the family in
                    ' My.Settings.FontName, with FontSize converted to Single, so a setting of
                    ' "10" gives a 10-point regular font.
                    Ctrl.Font = New Font(My.Settings.FontName, Convert.ToSingle(My.Settings.FontSize), FontStyle.Regular)
                ElseIf (TypeOf Ctrl Is Button) Then
                    ' CheckBox and RadioButton derive from ButtonBase, not Button, so they do not
                    ' match here and reach their own branches below.
                    SetLanguageOfControl(MyForm, Ctrl, "Button")
                ElseIf (TypeOf Ctrl Is DCSCustomControls.CheckedListBoxDCS) Then
                    SetLanguageOfControl(MyForm, Ctrl, "CheckedListBoxDCS")
                ElseIf (TypeOf Ctrl Is RadioButton) Then
                    SetLanguageOfControl(MyForm, Ctrl, "RadioButton")
                ElseIf (TypeOf Ctrl Is CheckBox) Then
                    SetLanguageOfControl(MyForm, Ctrl, "CheckBox")
                ElseIf (TypeOf Ctrl Is DCSCustomControls.TextBoxDCS) Then
                    Dim tx As DCSCustomControls.TextBoxDCS = Ctrl
                    SetLanguageOfControl(MyForm, Ctrl, "TextBoxDCS")
                ElseIf (TypeOf Ctrl Is JCS.ToggleSwitch) Then
                    SetLanguageOfControl(MyForm, Ctrl, "ToggleSwitch")
                Else
                    ' Any type not listed shows its Name in its own message box, one per such
                    ' control, which points to controls this walker does not cover.
                    MsgBox(Ctrl.Name, MsgBoxStyle.OkOnly)
                End If

            Next
            ' Refresh repaints the form so the texts and alignments set during the walk show at
            ' once.
            MyForm.Refresh()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation)
            Exit Sub
        End Try

    End Sub
    ''' <summary>
    ''' Looks up the rows of the form's table whose ControlName equals the control's Name and copies
    ''' the stored translation into the control. The Case is chosen by Controltype, not by the
    ''' runtime type. When no row matches, the control is left untouched.
    ''' </summary>
    Private Sub SetLanguageOfControl(Formname As Form, ControlName As Control, Controltype As String)

        Try
            Dim Acc As New AccessControl
            ' The form name and control name go straight into the SQL text, so the table must be
            ' named exactly as the form and ControlName must equal the control's Name, as
            ' CreateLanguageFile writes it.
            Acc.Open("Select * from " & Formname.Name & " where ControlName='" & ControlName.Name.ToString & "'")
            ' An immediate eof means no row exists for this control, and nothing is changed.
            If (Not Acc.eof) Then
                Select Case Controltype
                    Case "LabelDCS"
                        ' A blank LCaption keeps the designer text. The writing side fills only
                        ' ControlCaption, so LCaption stays empty until it is filled outside this
                        ' class.
                        If Not (Acc("Lcaption").ToString = "") Then

                            Dim lbl As DCSCustomControls.LabelDCS = ControlName
                            lbl.Text = Acc("Lcaption")
                            ' Text receives the translation, while SecondaryText receives
                            ' CONTROLCAPTION, the source text that ControlInsertQuery stored from
                            ' the designer.
                            lbl.SecondaryText = Acc("CONTROLCAPTION")
                            ' When the language is marked right-to-left the label is
                            ' right-aligned, otherwise left-aligned; the alignment is overwritten
                            ' only when a non-blank caption was found.
                            If (mdlMain.DCSApp.blnlanguagerightToLeft) Then

                                lbl.TextAlign = ContentAlignment.MiddleRight
                            Else
                                lbl.TextAlign = ContentAlignment.MiddleLeft
                            End If
                        End If
                    Case "Label"
                        If Not (Acc("Lcaption").ToString = "") Then

                            Dim lbl As Label = ControlName

                            lbl.Text = Acc("Lcaption")
                            If (mdlMain.DCSApp.blnlanguagerightToLeft) Then

                                lbl.TextAlign = ContentAlignment.MiddleRight
                            Else
                                lbl.TextAlign = ContentAlignment.MiddleLeft
                            End If
                        End If
                    Case "RadioButton"
                        If Not (Acc("Lcaption").ToString = "") Then
                            ' RadioButton, CheckBox and Button share the same rule: a non-blank
                            ' LCaption replaces Text, and nothing else is changed.
                            ControlName.Text = Acc("Lcaption")
                        End If
                    Case "CheckBox"
                        If Not (Acc("Lcaption").ToString = "") Then
                            ControlName.Text = Acc("Lcaption")
                        End If
                    Case "Button"
                        If Not (Acc("Lcaption").ToString = "") Then
                            ControlName.Text = Acc("Lcaption")
                        End If
                    Case "ToggleSwitch"
                        ' A toggle switch takes three translated texts from one row. LEnabledText
                        ' and LDisabledText sit beside ControlEnabledText and ControlDisabledText,
                        ' which the writing side fills from OnText and OffText.
                        Dim tgl As JCS.ToggleSwitch = ControlName
                        tgl.Text = Acc("Lcaption")
                        tgl.OnText = Acc("LEnabledText")
                        tgl.OffText = Acc("LDisabledText")
                    Case "CheckedListBoxDCS"

                        Dim chkboxdcs As DCSCustomControls.CheckedListBoxDCS = ControlName

                    ' A grid has one row per column, all carrying the grid's name, so this loop
                    ' consumes every matching row instead of stopping at the first.
                    Case "DataGridView"
                        Dim grd As DataGridView = ControlName

                        While Not (Acc.eof)
                            ' ControlToolTip holds the column index that ControlInsertQuery wrote.
                            ' Val turns "2" into 2, and a blank or non-numeric value into 0, so
                            ' such a row lands on the first column.
                            Dim index As Integer = Val(Acc("controlTooltip"))
                            ' An index outside the grid's columns throws here and is swallowed, so
                            ' one stale row does not stop the remaining headers from being
                            ' applied.
                            Try
                                grd.Columns(index).HeaderText = Acc("Lcaption")
                            Catch ex As Exception

                            End Try
                            ' MoveNext advances to the next column row; the loop ends at eof.
                            Acc.MoveNext()
                        End While

                End Select
            End If
        Catch ex As Exception
            ' A failed query or cast shows a message and ends only this control; the calling
            ' walker goes on with its next control.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation)

        End Try


    End Sub
    ''' <summary>
    ''' Visits the direct children of each tab page. Panel is tested first, so TableLayoutPanel and
    ''' FlowLayoutPanel children on a page also take the SetLanguagePanel path rather than their own
    ''' walkers.
    ''' </summary>
    Private Sub SetLanguagetab(myform As Form, tab As TabControl)
        Try

            ' The TabPages items are typed as Control here; each one is a TabPage whose Controls
            ' collection holds the page content.
            For Each CtrlTab As Control In tab.TabPages
                For Each Ctrl As Control In CtrlTab.Controls

                    If (TypeOf Ctrl Is Panel) Then

                        SetLanguagePanel(myform, Ctrl)

                    ElseIf (TypeOf Ctrl Is TableLayoutPanel) Then
                        SetLanguageLayOutPanel(myform, Ctrl)
                    ElseIf (TypeOf Ctrl Is DataGridView) Then
                        SetLanguageOfControl(myform, Ctrl, "DataGridView")
                    ElseIf (TypeOf Ctrl Is Label) Or (TypeOf Ctrl Is DCSCustomControls.LabelDCS) Then
                        ' As at top level, LabelDCS is mapped to the "Label" case, so its
                        ' SecondaryText is not set from tab pages.
                        SetLanguageOfControl(myform, Ctrl, "Label")
                    ElseIf (TypeOf Ctrl Is TabControl) Then
                        ' A TabControl nested directly on a page only has its font reset from
                        ' My.Settings; its pages are not walked.
                        Ctrl.Font = New Font(My.Settings.FontName, Convert.ToSingle(My.Settings.FontSize), FontStyle.Regular)
                    ElseIf (TypeOf Ctrl Is DCSCustomControls.ComboBoxDCS) Then
                        Ctrl.Font = New Font(My.Settings.FontName, Convert.ToSingle(My.Settings.FontSize), FontStyle.Regular)
                    ElseIf (TypeOf Ctrl Is Button) Then
                        SetLanguageOfControl(myform, Ctrl, "Button")
                    ElseIf (TypeOf Ctrl Is DCSCustomControls.CheckedListBoxDCS) Then
                        SetLanguageOfControl(myform, Ctrl, "CheckedListBoxDCS")
                    ElseIf (TypeOf Ctrl Is RadioButton) Then
                        SetLanguageOfControl(myform, Ctrl, "RadioButton")
                    ElseIf (TypeOf Ctrl Is CheckBox) Then
                        SetLanguageOfControl(myform, Ctrl, "CheckBox")
                    ElseIf (TypeOf Ctrl Is DCSCustomControls.TextBoxDCS) Then
                        Dim tx As DCSCustomControls.TextBoxDCS = Ctrl
                        SetLanguageOfControl(myform, Ctrl, "TextBoxDCS")
                    ElseIf (TypeOf Ctrl Is JCS.ToggleSwitch) Then
                        SetLanguageOfControl(myform, Ctrl, "ToggleSwitch")

                    Else

                    End If

                Next
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation)

        End Try


    End Sub
    ''' <summary>
    ''' Repeats the top-level dispatch for the children of a flow panel and calls itself for nested
    ''' flow panels, so it goes as deep as the form's nesting.
    ''' </summary>
    Private Sub SetLanguageINFLOWLAYOUTPANEL(myform As Form, Flp As FlowLayoutPanel)
        Try

            For Each Ctrl As Control In Flp.Controls

                If (TypeOf Ctrl Is TableLayoutPanel) Then
                    SetLanguageLayOutPanel(myform, Ctrl)
                ElseIf (TypeOf Ctrl Is FlowLayoutPanel) Then
                    ' A nested flow panel recurses into this same method before the Panel test
                    ' below can catch it.
                    SetLanguageINFLOWLAYOUTPANEL(myform, Ctrl)
                ElseIf (TypeOf Ctrl Is Panel) Then
                    SetLanguagePanel(myform, Ctrl)

                ElseIf (TypeOf Ctrl Is DCSCustomControls.TableLayoutPanelDCS) Then
                    SetLanguageLayOutPanelDCS(myform, Ctrl)

                ElseIf TypeOf Ctrl Is TabControl Then
                    ' Tab controls inside a flow panel are walked page by page through
                    ' SetLanguagetab.
                    SetLanguagetab(myform, Ctrl)
                ElseIf (TypeOf Ctrl Is SplitContainer) Then
                    SetLanguageSplitControl(myform, Ctrl)
                ElseIf (TypeOf Ctrl Is Panel) Then
                    SetLanguagepanelControl(myform, Ctrl)
                ElseIf TypeOf Ctrl Is DataGridView Then
                    SetLanguageOfControl(myform, Ctrl, "DataGridView")
                ElseIf (TypeOf Ctrl Is Label) Or (TypeOf Ctrl Is DCSCustomControls.LabelDCS) Then
                    SetLanguageOfControl(myform, Ctrl, "Label")
                ElseIf (TypeOf Ctrl Is TabControl) Then
                    Ctrl.Font = New Font(My.Settings.FontName, Convert.ToSingle(My.Settings.FontSize), FontStyle.Regular)
                ElseIf (TypeOf Ctrl Is DCSCustomControls.ComboBoxDCS) Then
                    Ctrl.Font = New Font(My.Settings.FontName, Convert.ToSingle(My.Settings.FontSize), FontStyle.Regular)
                ElseIf (TypeOf Ctrl Is Button) Then
                    SetLanguageOfControl(myform, Ctrl, "Button")
                ElseIf (TypeOf Ctrl Is DCSCustomControls.CheckedListBoxDCS) Then
                    SetLanguageOfControl(myform, Ctrl, "CheckedListBoxDCS")
                ElseIf (TypeOf Ctrl Is RadioButton) Then
                    SetLanguageOfControl(myform, Ctrl, "RadioButton")
                ElseIf (TypeOf Ctrl Is CheckBox) Then
                    SetLanguageOfControl(myform, Ctrl, "CheckBox")
                ElseIf (TypeOf Ctrl Is DCSCustomControls.TextBoxDCS) Then
                    Dim tx As DCSCustomControls.TextBoxDCS = Ctrl
                    SetLanguageOfControl(myform, Ctrl, "TextBoxDCS")
                ElseIf (TypeOf Ctrl Is JCS.ToggleSwitch) Then
                    SetLanguageOfControl(myform, Ctrl, "ToggleSwitch")

                Else
                    ' Unknown types show their Name without a style or title, as the top-level
                    ' walk does.
                    MsgBox(Ctrl.Name)

                End If

            Next
        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Exclamation)
        End Try


    End Sub
    ''' <summary>
    ''' Checks only the split container's own Controls collection. LabelDCS is tested before Label
    ''' here, so it reaches the "LabelDCS" case, while TreeView, ComboBoxDCS and TextBoxDCS children
    ''' are passed over.
    ''' </summary>
    Private Sub SetLanguageSplitControl(myform As Form, SPLITctl As SplitContainer)
        Try

            For Each Ctrl As Control In SPLITctl.Controls

                If (TypeOf Ctrl Is TreeView) Then
                ElseIf (TypeOf Ctrl Is DCSCustomControls.ComboBoxDCS) Then
                ElseIf (TypeOf Ctrl Is DataGridView) Then
                    ' Grids found here have their column headers translated from their index rows.
                    SetLanguageOfControl(myform, Ctrl, "DataGridView")
                ElseIf (TypeOf Ctrl Is DCSCustomControls.TextBoxDCS) Then
                    Dim tx As DCSCustomControls.TextBoxDCS = Ctrl
                ElseIf (TypeOf Ctrl Is DCSCustomControls.LabelDCS) Then
                    SetLanguageOfControl(myform, Ctrl, "LabelDCS")
                ElseIf (TypeOf Ctrl Is Label) Then
                    SetLanguageOfControl(myform, Ctrl, "Label")
                ElseIf (TypeOf Ctrl Is TabControl) Then
                    ' A TabControl child is walked page by page through SetLanguagetab.
                    SetLanguagetab(myform, Ctrl)

                ElseIf (TypeOf Ctrl Is Button) Then
                    SetLanguageOfControl(myform, Ctrl, "Button")
                ElseIf (TypeOf Ctrl Is JCS.ToggleSwitch) Then
                    SetLanguageOfControl(myform, Ctrl, "ToggleSwitch")
                ElseIf (TypeOf Ctrl Is DCSCustomControls.CheckedListBoxDCS) Then
                    SetLanguageOfControl(myform, Ctrl, "CheckedListBoxDCS")
                Else

                End If

            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation)

        End Try

    End Sub
    ''' <summary>
    ''' Uses the same mapping as the split-container walker, except that a TableLayoutPanelDCS child
    ''' is sent to SetLanguageLayOutPanel and each unlisted type is reported.
    ''' </summary>
    Private Sub SetLanguagepanelControl(myform As Form, SPLITctl As Panel)
        Try
            For Each Ctrl As Control In SPLITctl.Controls

                If (TypeOf Ctrl Is TreeView) Then
                ElseIf TypeOf Ctrl Is DCSCustomControls.TableLayoutPanelDCS Then
                    ' The DCS table layout child is sent to the plain table-layout walker, which
                    ' calls itself again for TableLayoutPanelDCS children.
                    SetLanguageLayOutPanel(myform, Ctrl)

                ElseIf (TypeOf Ctrl Is DCSCustomControls.ComboBoxDCS) Then
                ElseIf (TypeOf Ctrl Is DataGridView) Then
                    SetLanguageOfControl(myform, Ctrl, "DataGridView")
                ElseIf (TypeOf Ctrl Is DCSCustomControls.TextBoxDCS) Then
                    Dim tx As DCSCustomControls.TextBoxDCS = Ctrl
                ElseIf (TypeOf Ctrl Is DCSCustomControls.LabelDCS) Then
                    SetLanguageOfControl(myform, Ctrl, "LabelDCS")
                ElseIf (TypeOf Ctrl Is Label) Then
                    SetLanguageOfControl(myform, Ctrl, "Label")
                ElseIf (TypeOf Ctrl Is TabControl) Then
                    SetLanguagetab(myform, Ctrl)

                ElseIf (TypeOf Ctrl Is Button) Then
                    SetLanguageOfControl(myform, Ctrl, "Button")
                ElseIf (TypeOf Ctrl Is JCS.ToggleSwitch) Then
                    SetLanguageOfControl(myform, Ctrl, "ToggleSwitch")
                ElseIf (TypeOf Ctrl Is DCSCustomControls.CheckedListBoxDCS) Then
                    SetLanguageOfControl(myform, Ctrl, "CheckedListBoxDCS")
                Else
                    ' TypeName gives the runtime class name, for example "PictureBox", so the
                    ' message names the kind of control that was not handled rather than the
                    ' control itself.
                    MsgBox(TypeName(Ctrl))
                End If

            Next
        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Exclamation)
        End Try



    End Sub

    ''' <summary>
    ''' Calls itself for nested TableLayoutPanelDCS children and uses SetLanguageLayOutPanel for
    ''' plain table layouts. Every Label goes through the "Label" case, and ComboBoxDCS and
    ''' TextBoxDCS children are left as they are.
    ''' </summary>
    Private Sub SetLanguageLayOutPanelDCS(myform As Form, TLP As DCSCustomControls.TableLayoutPanelDCS)
        Try
            For Each Ctrl As Control In TLP.Controls

                If (TypeOf Ctrl Is DCSCustomControls.TableLayoutPanelDCS) Then
                    SetLanguageLayOutPanelDCS(myform, Ctrl)
                ElseIf (TypeOf Ctrl Is TableLayoutPanel) Then
                    ' Because the DCS test comes first, only plain TableLayoutPanel children reach
                    ' the plain walker from here.
                    SetLanguageLayOutPanel(myform, Ctrl)
                ElseIf TypeOf Ctrl Is TabControl Then
                    SetLanguagetab(myform, Ctrl)
                ElseIf (TypeOf Ctrl Is DataGridView) Then
                    SetLanguageOfControl(myform, Ctrl, "DataGridView")
                ElseIf (TypeOf Ctrl Is TabControl) Then
                ElseIf (TypeOf Ctrl Is Label) Then
                    SetLanguageOfControl(myform, Ctrl, "Label")
                ElseIf (TypeOf Ctrl Is CheckBox) Then
                    SetLanguageOfControl(myform, Ctrl, "CheckBox")

                ElseIf (TypeOf Ctrl Is RadioButton) Then
                    SetLanguageOfControl(myform, Ctrl, "RadioButton")
                ElseIf (TypeOf Ctrl Is Button) Then
                    SetLanguageOfControl(myform, Ctrl, "Button")
                ElseIf (TypeOf Ctrl Is DCSCustomControls.ComboBoxDCS) Then
                ElseIf (TypeOf Ctrl Is DCSCustomControls.CheckedListBoxDCS) Then
                    SetLanguageOfControl(myform, Ctrl, "CheckedListBoxDCS")
                ElseIf (TypeOf Ctrl Is JCS.ToggleSwitch) Then
                    SetLanguageOfControl(myform, Ctrl, "ToggleSwitch")

                ElseIf (TypeOf Ctrl Is DCSCustomControls.TextBoxDCS) Then
                    Dim lbl As DCSCustomControls.TextBoxDCS = Ctrl

                Else
                End If

            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation)

        End Try
    End Sub

    ''' <summary>
    ''' Translates a panel's children. LabelDCS is tested before Label, so DCS labels get both the
    ''' translation and the stored source text. The panel has no branch of its own for
    ''' FlowLayoutPanel or nested Panel children, so those are not walked from here.
    ''' </summary>
    Private Sub SetLanguagePanel(myform As Form, TLP As Panel)
        Try
            For Each Ctrl As Control In TLP.Controls

                If (TypeOf Ctrl Is DCSCustomControls.TableLayoutPanelDCS Or (TypeOf Ctrl Is DCSCustomControls.TableLayoutPanelDCS)) Then
                    ' Both DCS and plain table layouts inside a panel go to the same plain walker.
                    SetLanguageLayOutPanel(myform, Ctrl)
                ElseIf (TypeOf Ctrl Is TableLayoutPanel) Then
                    SetLanguageLayOutPanel(myform, Ctrl)
                ElseIf TypeOf Ctrl Is TabControl Then
                    SetLanguagetab(myform, Ctrl)
                ElseIf (TypeOf Ctrl Is DataGridView) Then
                    SetLanguageOfControl(myform, Ctrl, "DataGridView")
                ElseIf (TypeOf Ctrl Is TabControl) Then
                    SetLanguagetab(myform, Ctrl)
                ElseIf (TypeOf Ctrl Is DCSCustomControls.LabelDCS) Then
                    SetLanguageOfControl(myform, Ctrl, "LabelDCS")
                ElseIf (TypeOf Ctrl Is Label) Then
                    SetLanguageOfControl(myform, Ctrl, "Label")
                ElseIf (TypeOf Ctrl Is CheckBox) Then
                    SetLanguageOfControl(myform, Ctrl, "CheckBox")

                ElseIf (TypeOf Ctrl Is RadioButton) Then
                    SetLanguageOfControl(myform, Ctrl, "RadioButton")
                ElseIf (TypeOf Ctrl Is Button) Then
                    SetLanguageOfControl(myform, Ctrl, "Button")
                ElseIf (TypeOf Ctrl Is DCSCustomControls.ComboBoxDCS) Then
                ElseIf (TypeOf Ctrl Is DCSCustomControls.CheckedListBoxDCS) Then
                    SetLanguageOfControl(myform, Ctrl, "CheckedListBoxDCS")
                ElseIf (TypeOf Ctrl Is JCS.ToggleSwitch) Then
                    SetLanguageOfControl(myform, Ctrl, "ToggleSwitch")

                ElseIf (TypeOf Ctrl Is DCSCustomControls.TextBoxDCS) Then
                    Dim lbl As DCSCustomControls.TextBoxDCS = Ctrl

                Else
                End If

            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation)

        End Try
    End Sub
    ''' <summary>
    ''' The table-layout walker that most other walkers route to. It covers nested table layouts,
    ''' flow panels, tab controls and every leaf type, and its TableLayoutPanelDCS branch leads back
    ''' into itself.
    ''' </summary>
    Private Sub SetLanguageLayOutPanel(myform As Form, TLP As TableLayoutPanel)
        Try
            For Each Ctrl As Control In TLP.Controls

                If (TypeOf Ctrl Is DCSCustomControls.TableLayoutPanelDCS Or (TypeOf Ctrl Is DCSCustomControls.TableLayoutPanelDCS)) Then
                    SetLanguageLayOutPanel(myform, Ctrl)
                ElseIf (TypeOf Ctrl Is FlowLayoutPanel) Then
                    ' Flow panels are sent to their own walker, which can lead back here when a
                    ' table layout sits inside a flow panel.
                    SetLanguageINFLOWLAYOUTPANEL(myform, Ctrl)

                ElseIf (TypeOf Ctrl Is TableLayoutPanel) Then
                    SetLanguageLayOutPanel(myform, Ctrl)
                ElseIf TypeOf Ctrl Is TabControl Then
                    SetLanguagetab(myform, Ctrl)

                ElseIf (TypeOf Ctrl Is DataGridView) Then
                    SetLanguageOfControl(myform, Ctrl, "DataGridView")
                ElseIf (TypeOf Ctrl Is TabControl) Then
                    SetLanguagetab(myform, Ctrl)
                ElseIf (TypeOf Ctrl Is DCSCustomControls.LabelDCS) Then
                    ' LabelDCS precedes Label so DCS labels get the "LabelDCS" case with
                    ' SecondaryText and alignment.
                    SetLanguageOfControl(myform, Ctrl, "LabelDCS")
                ElseIf (TypeOf Ctrl Is Label) Then
                    SetLanguageOfControl(myform, Ctrl, "Label")
                ElseIf (TypeOf Ctrl Is CheckBox) Then
                    SetLanguageOfControl(myform, Ctrl, "CheckBox")

                ElseIf (TypeOf Ctrl Is RadioButton) Then
                    SetLanguageOfControl(myform, Ctrl, "RadioButton")
                ElseIf (TypeOf Ctrl Is Button) Then
                    SetLanguageOfControl(myform, Ctrl, "Button")
                ElseIf (TypeOf Ctrl Is DCSCustomControls.ComboBoxDCS) Then
                ElseIf (TypeOf Ctrl Is DCSCustomControls.CheckedListBoxDCS) Then
                    SetLanguageOfControl(myform, Ctrl, "CheckedListBoxDCS")
                ElseIf (TypeOf Ctrl Is JCS.ToggleSwitch) Then
                    SetLanguageOfControl(myform, Ctrl, "ToggleSwitch")

                ElseIf (TypeOf Ctrl Is DCSCustomControls.TextBoxDCS) Then
                    Dim lbl As DCSCustomControls.TextBoxDCS = Ctrl

                Else
                End If

            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation)

        End Try
    End Sub
    ''' <summary>
    ''' Rebuilds the form's caption table on the connection that AccessCN holds. It creates the
    ''' table if it does not exist, empties it, and then walks the controls so that
    ''' ControlInsertQuery writes a row for each captioned control. It does not check the language
    ''' setting.
    ''' </summary>
    Public Sub CreateLanguageFile(MyForm As Form)
        tableName = MyForm.Name
        mdlMain.NotifyIcon("File Creation", tableName, 5000)
        Dim ExcErr As Exception
        Try
            ' Control* columns hold what this class captures from the designer. The L* columns
            ' hold the translations that SetLanguageOfControl reads and are never written here. ID
            ' autoincrements, and every text column is text(250).
            AccessCN.Execute(" CREATE TABLE " & tableName & "(	ID AUTOINCREMENT ," _
            & "	ControlName text(250) NULL," _
                     & "	ControlCaption text(250) NULL," _
                     & "	ControlToolTip text(250) NULL, ControlEnabledText text(250) NULL, " _
                               & "	ControlDisabledText text(250) NULL, " _
                               & "	ControlInlineText text(250) NULL," _
                               & "	Maxlength LONG NULL,   LCaption text(250) NULL," _
                               & "	LinlineText text(250) NULL," _
                               & "	LTooltiptext text(250) NULL, " _
                               & "	LEnabledText text(250) NULL," _
                               & "	LdisabledText text(250) NULL ) ")

        Catch ex As Exception
            ' CREATE TABLE fails when the table already exists; the error is kept in ExcErr and
            ' not shown, so an existing table is reused.
            ExcErr = ex

        End Try


        Try

            If (InStr(tableName, "Settings") > 0) Then
            End If
            ' Emptying the table means each run replaces every row, and any translations already
            ' stored in the L* columns are deleted with them; the table then lists only the
            ' controls present now.
            AccessCN.Execute(" Delete from " & tableName & " ")
            For Each Ctrl As Control In MyForm.Controls
                ' FlowLayoutPanel has no branch here, so a top-level flow panel falls into the
                ' Panel branch and is walked by ManagetablePanel.
                If (TypeOf Ctrl Is TableLayoutPanel) Then
                    ManagetableLayOutPanel(Ctrl)
                ElseIf (TypeOf Ctrl Is Panel) Then
                    ManagetablePanel(Ctrl)
                ElseIf (TypeOf Ctrl Is DCSCustomControls.TableLayoutPanelDCS) Then
                    ManagetableLayOutPaneldcs(Ctrl)
                ElseIf (TypeOf Ctrl Is TabControl) Then
                    ' Tab pages are captured by Managetab, which is the only walker that writes
                    ' rows for TextBoxDCS.
                    Managetab(Ctrl)
                ElseIf (TypeOf Ctrl Is SplitContainer) Then
                    ManageSplitControl(Ctrl)

                ElseIf (TypeOf Ctrl Is Button) Then
                    ' Leaf controls pass their Text as the caption, blank tooltip, enabled,
                    ' disabled and inline texts, and a maximum length of 100; only toggle switches
                    ' add OnText and OffText.
                    ControlInsertQuery(Ctrl, Ctrl.Name, Ctrl.Text, "", "", "", "", 100)
                ElseIf (TypeOf Ctrl Is DataGridView) Then
                    ' A grid is passed like a plain control, but ControlInsertQuery recognises it
                    ' by type and writes its column headers instead.
                    ControlInsertQuery(Ctrl, Ctrl.Name, Ctrl.Text, "", "", "", "", 100)

                ElseIf (TypeOf Ctrl Is DCSCustomControls.TextBoxDCS) Then
                    ' A top-level TextBoxDCS gets no row.
                    Dim text As DCSCustomControls.TextBoxDCS = Ctrl

                ElseIf (TypeOf Ctrl Is JCS.ToggleSwitch) Then
                    Dim text As JCS.ToggleSwitch = Ctrl
                    ControlInsertQuery(text, text.Name, text.Text, "", text.OnText, text.OffText, "", 100)
                ElseIf (TypeOf Ctrl Is Label) Then
                    ControlInsertQuery(Ctrl, Ctrl.Name, Ctrl.Text, "", "", "", "", 100)
                ElseIf (TypeOf Ctrl Is CheckBox) Then
                    ControlInsertQuery(Ctrl, Ctrl.Name, Ctrl.Text, "", "", "", "", 100)
                ElseIf (TypeOf Ctrl Is RadioButton) Then
                    ControlInsertQuery(Ctrl, Ctrl.Name, Ctrl.Text, "", "", "", "", 100)
                ElseIf (TypeOf Ctrl Is DCSCustomControls.ListBoxDCS) Then
                    ' The list box's items are appended to its caption by ControlInsertQuery, so
                    ' the whole list is stored in one row.
                    ControlInsertQuery(Ctrl, Ctrl.Name, Ctrl.Text, "", "", "", "", 100)
                ElseIf (TypeOf Ctrl Is DCSCustomControls.CheckedListBoxDCS) Then
                    ControlInsertQuery(Ctrl, Ctrl.Name, Ctrl.Text, "", "", "", "", 100)
                Else

                End If

            Next
        Catch ex As Exception
            ' An error anywhere in the walk stops it; rows already written stay in the table.
            MsgBox(ex.Message, , "CREate Language file 2 ")
        End Try
        MyForm.Refresh()

    End Sub

    ''' <summary>
    ''' Writes one control's captured texts into tableName. Grids and checked list boxes get one
    ''' INSERT per column or item, with its position in ControlToolTip. Every other control goes
    ''' through an update-or-insert keyed on ControlName. Texts are quoted for Access by doubling
    ''' apostrophes, and the caption also loses every "&amp;".
    ''' </summary>
    Private Sub ControlInsertQuery(ctl As Control, ControlName As String, Controlcaption As String, ControlToolTip As String, ControlEnabledText As String, ControlDisabledText As String, ControlInlineText As String, Maxlength As Integer)
        Try
            ' Controls with no caption and no toggle texts write nothing. The test uses the
            ' control's own Text, so grids and list boxes reach their branches below only when
            ' their Text is non-empty.
            If (Controlcaption + ControlEnabledText + ControlDisabledText = "") Then
                Exit Sub
            End If
            If TypeOf ctl Is DataGridView Then
                Dim grd As DataGridView = ctl
                Dim q As String
                Dim i As Integer = 0
                ' For example, a grid with the headers "Code" and "Item's name" writes two rows
                ' with ControlToolTip "0" and "1" and the captions Code and Item''s name in the
                ' SQL. SetLanguageOfControl uses those indexes to find the columns again.
                For i = 0 To grd.ColumnCount - 1
                    Controlcaption = grd.Columns(i).HeaderText

                    q = " INSERT INTO " & tableName & "  (ControlName ,ControlCaption,ControlToolTip ,ControlEnabledText ,ControlDisabledText,ControlInlineText,Maxlength ) " _
                               & " VALUES('" & ControlName & "','" & Replace(Replace(Controlcaption, "'", "''"), "&", "") & "','" & i & "','" & Replace(ControlEnabledText, "'", "''") & "','" _
                               & Replace(ControlDisabledText, "'", "''") & "','" & Replace(ControlInlineText, "'", "''") & "'," & Val(Maxlength) & ")"
                    AccessCN.Execute(q)
                Next
                ' Exiting here keeps the grid from also getting a row through the update-or-insert
                ' below.
                Exit Sub
            End If

            If TypeOf ctl Is DCSCustomControls.ListBoxDCS Then
                Dim lst As DCSCustomControls.ListBoxDCS = ctl
                Dim i As Integer = 0

                For i = 0 To lst.Items.Count - 1
                    ' The items are joined onto the caption; for example, the caption "Units" with
                    ' the items "kg" and "m" gives "Units//kg//m", which is then stored as one row
                    ' by the update-or-insert below.
                    Controlcaption = Controlcaption & "//" & lst.Items(i).ToString
                Next
            ElseIf TypeOf ctl Is DCSCustomControls.CheckedListBoxDCS Then
                Dim lst As DCSCustomControls.CheckedListBoxDCS = ctl
                Dim i As Integer = 0

                For i = 0 To lst.Items.Count - 1
                    ' Each checked-list item becomes its own row, with its position in
                    ' ControlToolTip, the same layout used for grid columns.
                    Controlcaption = lst.Items(i).ToString

                    Dim q = " INSERT INTO " & tableName & "  (ControlName ,ControlCaption,ControlToolTip ,ControlEnabledText ,ControlDisabledText,ControlInlineText,Maxlength ) " _
                               & " VALUES('" & ControlName & "','" & Replace(Replace(Controlcaption, "'", "''"), "&", "") & "','" & i & "','" & Replace(ControlEnabledText, "'", "''") & "','" _
                               & Replace(ControlDisabledText, "'", "''") & "','" & Replace(ControlInlineText, "'", "''") & "'," & Val(Maxlength) & ")"
                    AccessCN.Execute(q)
                Next
                ' Exiting here skips the update-or-insert, because each item already has its own
                ' row.
                Exit Sub
            End If
        Catch ex As Exception
            ' An error in the grid or list writes shows a message, and execution then goes on to
            ' the update-or-insert below with the caption last assigned.
            MsgBox(ex.Message)

        End Try

        If TypeOf ctl Is TabControl Then
            Dim tabcon As TabControl = ctl
            Dim i As Integer = 0

            For i = 0 To tabcon.TabCount

            Next
        End If
        ' Doubling apostrophes keeps a caption such as "Don't save" valid inside the quoted SQL
        ' string, and removing "&" drops mnemonic markers, so "&Save" is stored as "Save".
        Dim str As String = " UPDATE " & tableName & "  " _
                           & " SET ControlCaption='" & Replace(Replace(Controlcaption, "'", "''"), "&", "") & "',ControlToolTip='" & Replace(ControlToolTip, "'", "''") & "' ,ControlEnabledText='" _
                           & Replace(ControlEnabledText, "'", "''") & "',ControlDisabledText='" _
                           & Replace(ControlDisabledText, "'", "''") & "',ControlInlineText='" _
                           & Replace(ControlInlineText, "'", "''") & "' WHERE ControlName='" & ControlName & "'"

        AccessCN.Execute(str)
        ' Whether a row already exists is judged from AccessCN.RecordCount after the UPDATE.
        ' Because the table was emptied first, a match only happens when the same control name was
        ' already written earlier in this run.
        If AccessCN.RecordCount = 0 Then
            ' The insert also stores Maxlength, which the UPDATE leaves unchanged.
            Dim q = " INSERT INTO " & tableName & "  (ControlName ,ControlCaption,ControlToolTip ,ControlEnabledText ,ControlDisabledText,ControlInlineText,Maxlength ) " _
                           & " VALUES('" & ControlName & "','" & Replace(Replace(Controlcaption, "'", "''"), "&", "") & "','" & Replace(ControlToolTip, "'", "''") & "','" _
                           & Replace(ControlEnabledText, "'", "''") & "','" & Replace(ControlDisabledText, "'", "''") & "','" _
                           & Replace(ControlInlineText, "'", "''") & "'," & Val(Maxlength) & ")"
            AccessCN.Execute(q)
        End If
        Try
            ' The same UPDATE runs again after a possible insert, and a failure here is reported
            ' under the title "ControlInsertQuery".
            AccessCN.Execute(str)

        Catch ex As Exception
            MsgBox(ex.Message, , "ControlInsertQuery")

        End Try
    End Sub

    ''' <summary>
    ''' Captures the direct children of each tab page; the page titles are not stored. A TextBoxDCS
    ''' writes its InlineText into ControlInlineText, but only when its Text is non-empty, because
    ''' of the early return in ControlInsertQuery.
    ''' </summary>
    Private Sub Managetab(tab As TabControl)
        For Each CtrlTab As Control In tab.TabPages
            For Each Ctrl As Control In CtrlTab.Controls


                If (TypeOf Ctrl Is TableLayoutPanel) Then
                    ' Table layouts are tested before Panel so they reach ManagetableLayOutPanel,
                    ' which also handles flow panels nested inside them.
                    ManagetableLayOutPanel(Ctrl)
                ElseIf (TypeOf Ctrl Is Panel) Then
                    ManagetablePanel(Ctrl)

                ElseIf (TypeOf Ctrl Is DataGridView) Then
                    ControlInsertQuery(Ctrl, Ctrl.Name, Ctrl.Text, "", "", "", "", 100)
                ElseIf (TypeOf Ctrl Is Label) Or (TypeOf Ctrl Is DCSCustomControls.LabelDCS) Then
                    ControlInsertQuery(Ctrl, Ctrl.Name, Ctrl.Text, "", "", "", "", 100)
                ElseIf (TypeOf Ctrl Is Button) Then
                    ControlInsertQuery(Ctrl, Ctrl.Name, Ctrl.Text, "", "", "", "", 100)
                ElseIf (TypeOf Ctrl Is RadioButton) Then
                    ControlInsertQuery(Ctrl, Ctrl.Name, Ctrl.Text, "", "", "", "", 100)
                ElseIf (TypeOf Ctrl Is CheckBox) Then
                    ControlInsertQuery(Ctrl, Ctrl.Name, Ctrl.Text, "", "", "", "", 100)
                ElseIf (TypeOf Ctrl Is JCS.ToggleSwitch) Then
                    Dim text As JCS.ToggleSwitch = Ctrl
                    ' A toggle switch passes OnText and OffText, so it gets a row even when its
                    ' Text is blank.
                    ControlInsertQuery(text, text.Name, text.Text, "", text.OnText, text.OffText, "", 100)
                ElseIf (TypeOf Ctrl Is CheckBox) Then
                    ControlInsertQuery(Ctrl, Ctrl.Name, Ctrl.Text, "", "", "", "", 100)
                ElseIf (TypeOf Ctrl Is DCSCustomControls.TextBoxDCS) Then
                    Dim tx As DCSCustomControls.TextBoxDCS = Ctrl
                    ControlInsertQuery(Ctrl, Ctrl.Name, Ctrl.Text, "", "", "", tx.InlineText, 100)

                Else

                End If

            Next
        Next
    End Sub
    ''' <summary>
    ''' Checks only the split container's own Controls collection. A nested TabControl goes to
    ''' Managetab, and TreeView and TextBoxDCS children get no row.
    ''' </summary>
    Private Sub ManageSplitControl(SPLITctl As SplitContainer)

        For Each Ctrl As Control In SPLITctl.Controls

            If (TypeOf Ctrl Is TreeView) Then

            ElseIf (TypeOf Ctrl Is Button) Then
                ControlInsertQuery(Ctrl, Ctrl.Name, Ctrl.Text, "", "", "", "", 100)
            ElseIf (TypeOf Ctrl Is DataGridView) Then
                ControlInsertQuery(Ctrl, Ctrl.Name, Ctrl.Text, "", "", "", "", 100)
            ElseIf (TypeOf Ctrl Is DCSCustomControls.TextBoxDCS) Then
                Dim text As DCSCustomControls.TextBoxDCS = Ctrl
            ElseIf (TypeOf Ctrl Is JCS.ToggleSwitch) Then
                Dim text As JCS.ToggleSwitch = Ctrl
                ControlInsertQuery(text, text.Name, text.Text, "", text.OnText, text.OffText, "", 100)
            ElseIf (TypeOf Ctrl Is Label) Or (TypeOf Ctrl Is DCSCustomControls.LabelDCS) Then
                ControlInsertQuery(Ctrl, Ctrl.Name, Ctrl.Text, "", "", "", "", 100)
            ElseIf (TypeOf Ctrl Is CheckBox) Then
                ControlInsertQuery(Ctrl, Ctrl.Name, Ctrl.Text, "", "", "", "", 100)
            ElseIf (TypeOf Ctrl Is RadioButton) Then
                ControlInsertQuery(Ctrl, Ctrl.Name, Ctrl.Text, "", "", "", "", 100)
            ElseIf (TypeOf Ctrl Is DCSCustomControls.ListBoxDCS) Then
                ControlInsertQuery(Ctrl, Ctrl.Name, Ctrl.Text, "", "", "", "", 100)
            ElseIf (TypeOf Ctrl Is DCSCustomControls.CheckedListBoxDCS) Then
                ControlInsertQuery(Ctrl, Ctrl.Name, Ctrl.Text, "", "", "", "", 100)
            ElseIf (TypeOf Ctrl Is TabControl) Then
                Managetab(Ctrl)

            Else

            End If

        Next

    End Sub
    ''' <summary>
    ''' Captures the children of a table layout. Both TableLayoutPanelDCS and plain TableLayoutPanel
    ''' children recurse into this method, and flow panels go to ManageflowLayOutPanel.
    ''' </summary>
    Private Sub ManagetableLayOutPanel(TLP As TableLayoutPanel)

        For Each Ctrl As Control In TLP.Controls

            If (TypeOf Ctrl Is DCSCustomControls.TableLayoutPanelDCS Or (TypeOf Ctrl Is DCSCustomControls.TableLayoutPanelDCS)) Then
                ManagetableLayOutPanel(Ctrl)
            ElseIf (TypeOf Ctrl Is TableLayoutPanel) Then
                ManagetableLayOutPanel(Ctrl)
            ElseIf (TypeOf Ctrl Is FlowLayoutPanel) Then
                ' A flow panel is captured by its own walker, which can lead back here when a
                ' table layout sits inside it.
                ManageflowLayOutPanel(Ctrl)
            ElseIf TypeOf Ctrl Is TabControl Then
                Managetab(Ctrl)
            ElseIf (TypeOf Ctrl Is DataGridView) Then
                ControlInsertQuery(Ctrl, Ctrl.Name, Ctrl.Text, "", "", "", "", 100)
            ElseIf (TypeOf Ctrl Is TabControl) Then
            ElseIf (TypeOf Ctrl Is DCSCustomControls.ListBoxDCS) Then
                ControlInsertQuery(Ctrl, Ctrl.Name, Ctrl.Text, "", "", "", "", 100)
            ElseIf (TypeOf Ctrl Is DCSCustomControls.CheckedListBoxDCS) Then
                ControlInsertQuery(Ctrl, Ctrl.Name, Ctrl.Text, "", "", "", "", 100)
            ElseIf (TypeOf Ctrl Is Label) Then
                ControlInsertQuery(Ctrl, Ctrl.Name, Ctrl.Text, "", "", "", "", 100)
            ElseIf (TypeOf Ctrl Is DCSCustomControls.LabelDCS) Then
                ControlInsertQuery(Ctrl, Ctrl.Name, Ctrl.Text, "", "", "", "", 100)
            ElseIf (TypeOf Ctrl Is Button) Then
                ControlInsertQuery(Ctrl, Ctrl.Name, Ctrl.Text, "", "", "", "", 100)
            ElseIf (TypeOf Ctrl Is RadioButton) Then
                ControlInsertQuery(Ctrl, Ctrl.Name, Ctrl.Text, "", "", "", "", 100)
            ElseIf (TypeOf Ctrl Is CheckBox) Then
                ControlInsertQuery(Ctrl, Ctrl.Name, Ctrl.Text, "", "", "", "", 100)
            ElseIf (TypeOf Ctrl Is DCSCustomControls.TextBoxDCS) Then
                Dim text As DCSCustomControls.TextBoxDCS = Ctrl
            ElseIf (TypeOf Ctrl Is JCS.ToggleSwitch) Then
                Dim text As JCS.ToggleSwitch = Ctrl
                ControlInsertQuery(text, text.Name, text.Text, "", text.OnText, text.OffText, "", 100)
            Else

            End If

        Next

    End Sub
    ''' <summary>
    ''' Uses the same dispatch as ManagetableLayOutPanel for the children of a flow panel, and calls
    ''' itself again for nested flow panels.
    ''' </summary>
    Private Sub ManageflowLayOutPanel(TLP As FlowLayoutPanel)

        For Each Ctrl As Control In TLP.Controls

            If (TypeOf Ctrl Is DCSCustomControls.TableLayoutPanelDCS Or (TypeOf Ctrl Is DCSCustomControls.TableLayoutPanelDCS)) Then
                ManagetableLayOutPanel(Ctrl)
            ElseIf (TypeOf Ctrl Is TableLayoutPanel) Then
                ManagetableLayOutPanel(Ctrl)
            ElseIf (TypeOf Ctrl Is FlowLayoutPanel) Then
                ManageflowLayOutPanel(Ctrl)
            ElseIf TypeOf Ctrl Is TabControl Then
                Managetab(Ctrl)
            ElseIf (TypeOf Ctrl Is DataGridView) Then
                ControlInsertQuery(Ctrl, Ctrl.Name, Ctrl.Text, "", "", "", "", 100)
            ElseIf (TypeOf Ctrl Is TabControl) Then
            ElseIf (TypeOf Ctrl Is DCSCustomControls.ListBoxDCS) Then
                ControlInsertQuery(Ctrl, Ctrl.Name, Ctrl.Text, "", "", "", "", 100)
            ElseIf (TypeOf Ctrl Is DCSCustomControls.CheckedListBoxDCS) Then
                ControlInsertQuery(Ctrl, Ctrl.Name, Ctrl.Text, "", "", "", "", 100)
            ElseIf (TypeOf Ctrl Is Label) Then
                ControlInsertQuery(Ctrl, Ctrl.Name, Ctrl.Text, "", "", "", "", 100)
            ElseIf (TypeOf Ctrl Is DCSCustomControls.LabelDCS) Then
                ControlInsertQuery(Ctrl, Ctrl.Name, Ctrl.Text, "", "", "", "", 100)
            ElseIf (TypeOf Ctrl Is Button) Then
                ControlInsertQuery(Ctrl, Ctrl.Name, Ctrl.Text, "", "", "", "", 100)
            ElseIf (TypeOf Ctrl Is RadioButton) Then
                ControlInsertQuery(Ctrl, Ctrl.Name, Ctrl.Text, "", "", "", "", 100)
            ElseIf (TypeOf Ctrl Is CheckBox) Then
                ControlInsertQuery(Ctrl, Ctrl.Name, Ctrl.Text, "", "", "", "", 100)
            ElseIf (TypeOf Ctrl Is DCSCustomControls.TextBoxDCS) Then
                Dim text As DCSCustomControls.TextBoxDCS = Ctrl
            ElseIf (TypeOf Ctrl Is JCS.ToggleSwitch) Then
                Dim text As JCS.ToggleSwitch = Ctrl
                ControlInsertQuery(text, text.Name, text.Text, "", text.OnText, text.OffText, "", 100)
            Else

            End If

        Next

    End Sub
    ''' <summary>
    ''' Captures a panel's children. TableLayoutPanel and FlowLayoutPanel derive from Panel, so
    ''' children of those types fall into the Panel branch and recurse here rather than going to
    ''' their own walkers.
    ''' </summary>
    Private Sub ManagetablePanel(TLP As Panel)

        For Each Ctrl As Control In TLP.Controls

            If (TypeOf Ctrl Is DCSCustomControls.TableLayoutPanelDCS Or (TypeOf Ctrl Is DCSCustomControls.TableLayoutPanelDCS)) Then
                ' Only TableLayoutPanelDCS children are sent to the table-layout walker from a
                ' panel.
                ManagetableLayOutPanel(Ctrl)
            ElseIf (TypeOf Ctrl Is Panel) Then
                ManagetablePanel(Ctrl)
            ElseIf TypeOf Ctrl Is TabControl Then
                Managetab(Ctrl)
            ElseIf (TypeOf Ctrl Is DataGridView) Then
                ControlInsertQuery(Ctrl, Ctrl.Name, Ctrl.Text, "", "", "", "", 100)
            ElseIf (TypeOf Ctrl Is TabControl) Then
            ElseIf (TypeOf Ctrl Is DCSCustomControls.ListBoxDCS) Then
                ControlInsertQuery(Ctrl, Ctrl.Name, Ctrl.Text, "", "", "", "", 100)
            ElseIf (TypeOf Ctrl Is DCSCustomControls.CheckedListBoxDCS) Then
                ControlInsertQuery(Ctrl, Ctrl.Name, Ctrl.Text, "", "", "", "", 100)
            ElseIf (TypeOf Ctrl Is Label) Then
                ControlInsertQuery(Ctrl, Ctrl.Name, Ctrl.Text, "", "", "", "", 100)
            ElseIf (TypeOf Ctrl Is DCSCustomControls.LabelDCS) Then
                ControlInsertQuery(Ctrl, Ctrl.Name, Ctrl.Text, "", "", "", "", 100)
            ElseIf (TypeOf Ctrl Is Button) Then
                ControlInsertQuery(Ctrl, Ctrl.Name, Ctrl.Text, "", "", "", "", 100)
            ElseIf (TypeOf Ctrl Is RadioButton) Then
                ControlInsertQuery(Ctrl, Ctrl.Name, Ctrl.Text, "", "", "", "", 100)
            ElseIf (TypeOf Ctrl Is CheckBox) Then
                ControlInsertQuery(Ctrl, Ctrl.Name, Ctrl.Text, "", "", "", "", 100)
            ElseIf (TypeOf Ctrl Is DCSCustomControls.TextBoxDCS) Then
                Dim text As DCSCustomControls.TextBoxDCS = Ctrl
            ElseIf (TypeOf Ctrl Is JCS.ToggleSwitch) Then
                Dim text As JCS.ToggleSwitch = Ctrl
                ControlInsertQuery(text, text.Name, text.Text, "", text.OnText, text.OffText, "", 100)
            Else

            End If

        Next

    End Sub

    ''' <summary>
    ''' Captures the children of a DCS table layout. A nested TableLayoutPanelDCS is sent to
    ''' ManagetableLayOutPanel, and there is no branch for plain TableLayoutPanel or FlowLayoutPanel
    ''' children, so those write no rows.
    ''' </summary>
    Private Sub ManagetableLayOutPaneldcs(TLP As DCSCustomControls.TableLayoutPanelDCS)

        For Each Ctrl As Control In TLP.Controls

            If (TypeOf Ctrl Is DCSCustomControls.TableLayoutPanelDCS) Then
                ManagetableLayOutPanel(Ctrl)
            ElseIf (TypeOf Ctrl Is DCSCustomControls.TableLayoutPanelDCS) Then
                ManagetableLayOutPaneldcs(Ctrl)
            ElseIf TypeOf Ctrl Is TabControl Then
                Managetab(Ctrl)
            ElseIf (TypeOf Ctrl Is DataGridView) Then
                ControlInsertQuery(Ctrl, Ctrl.Name, Ctrl.Text, "", "", "", "", 100)
            ElseIf (TypeOf Ctrl Is TabControl) Then
            ElseIf (TypeOf Ctrl Is DCSCustomControls.ListBoxDCS) Then
                ControlInsertQuery(Ctrl, Ctrl.Name, Ctrl.Text, "", "", "", "", 100)
            ElseIf (TypeOf Ctrl Is DCSCustomControls.CheckedListBoxDCS) Then
                ControlInsertQuery(Ctrl, Ctrl.Name, Ctrl.Text, "", "", "", "", 100)
            ElseIf (TypeOf Ctrl Is Label) Then
                ControlInsertQuery(Ctrl, Ctrl.Name, Ctrl.Text, "", "", "", "", 100)
            ElseIf (TypeOf Ctrl Is DCSCustomControls.LabelDCS) Then
                ControlInsertQuery(Ctrl, Ctrl.Name, Ctrl.Text, "", "", "", "", 100)
            ElseIf (TypeOf Ctrl Is Button) Then
                ControlInsertQuery(Ctrl, Ctrl.Name, Ctrl.Text, "", "", "", "", 100)
            ElseIf (TypeOf Ctrl Is CheckBox) Then
                ControlInsertQuery(Ctrl, Ctrl.Name, Ctrl.Text, "", "", "", "", 100)

            ElseIf (TypeOf Ctrl Is RadioButton) Then
                ControlInsertQuery(Ctrl, Ctrl.Name, Ctrl.Text, "", "", "", "", 100)
            ElseIf (TypeOf Ctrl Is DCSCustomControls.TextBoxDCS) Then
                Dim text As DCSCustomControls.TextBoxDCS = Ctrl
            ElseIf (TypeOf Ctrl Is JCS.ToggleSwitch) Then
                Dim text As JCS.ToggleSwitch = Ctrl
                ' As in the other walkers, a toggle switch stores its Text together with OnText
                ' and OffText in a single row.
                ControlInsertQuery(text, text.Name, text.Text, "", text.OnText, text.OffText, "", 100)
            Else

            End If

        Next

    End Sub

End Class
