' Supplies shared WinForms styling, an account-group tree builder, several record structures and
' the saving of application settings to disk. WindowStyles visits the direct child controls of a
' form and applies the colours and fonts from My.Settings according to each control's type,
' handing container controls to their own helpers. It also formats DataGridViews with headers
' hidden or with row colours that cycle. Treeviewdatafil reads one query result three times to
' build up to three tree levels from "ID*Name" fields. SaveAllAppSettingsToFile writes
' SettingsTable to Resources\AppSettings.ini as KEY^^^value lines and keeps a backup copy it can
' restore.
Imports System.Data.SqlClient
Imports System.IO
Imports BarcodeFree
Imports Tulpep.NotificationWindow
Imports DCSCustomControls
Imports PdfSharp
Imports PdfSharp.Pdf
Imports PdfSharp.Drawing


Partial Module mdlMain

    ''' <summary>
    ''' Only the array variables are declared here, so each array stays Nothing until a caller
    ''' creates it with a size.
    ''' </summary>
    Public Structure CurrencyExchange

        Dim CurrencyID() As Integer
        Dim CurrencyName() As String
        Dim ExchangeRate() As String

    End Structure

    ''' <summary>
    ''' The IDs are numeric, but the rates, MRP and quantity are kept as strings, so callers must
    ''' convert them before doing any arithmetic.
    ''' </summary>
    Public Structure ItemDetails
        Dim ItemStockID As Long
        Dim ItemID As Long
        Dim UnitID As Long
        Dim BatchUnique As String
        Dim Status As String
        Dim Prate As String
        Dim MRP As String
        Dim Qty As String
    End Structure


    Partial Public Class WindowStyles

        ''' <summary>
        ''' Only the form's direct children are checked, and the first matching branch wins.
        ''' FlowLayoutPanel and TableLayoutPanel derive from Panel, so their branches have to come
        ''' before the Panel test or the Panel branch would take them.
        ''' </summary>
        Sub changewindowColor(ByVal MyForm As System.Windows.Forms.Form)


            MyForm.BackColor = My.Settings.MyBGColor
            MyForm.Icon = frmMDIParent.Icon

            ' This assigns the setting itself and not a local value, so the PowderBlue fallback
            ' stays in place for every later reader of MyContrastColor.
            If My.Settings.MyContrastColor.Name.ToString = "0" Then My.Settings.MyContrastColor = Color.PowderBlue
            For Each MyContol As Control In MyForm.Controls
                If TypeOf MyContol Is TableLayoutPanelDCS Then
                    'one normal approach find out Tablelayout panel and Change color of 
                    ManagetableLayOutPanel(CType(MyContol, TableLayoutPanelDCS))
                ElseIf TypeOf MyContol Is FlowLayoutPanel Then
                    ManageFlowtableLayOutPanel(CType(MyContol, FlowLayoutPanel))

                ElseIf TypeOf MyContol Is Panel Then
                    ManagePanel(CType(MyContol, Panel))
                ElseIf TypeOf MyContol Is TabControl Then
                    Managetab(CType(MyContol, TabControl))

                ElseIf TypeOf MyContol Is SplitContainer Then
                    ManageSplitControl(CType(MyContol, SplitContainer))
                ElseIf TypeOf MyContol Is DataGridView Then
                    Dim Mygrid As DataGridView = CType(MyContol, DataGridView)
                    ' The assignments that follow run after the grid defaults, so their colour,
                    ' border and font are the values the grid ends up with.
                    GridDefaultsIndia(Mygrid)

                    Mygrid.BackColor = My.Settings.MyBGColor
                    Mygrid.BackgroundColor = My.Settings.MyBGColor
                    Mygrid.BorderStyle = BorderStyle.None
                    Mygrid.ForeColor = My.Settings.MyContrastFontColor
                    Mygrid.Font = New Font(My.Settings.FontName, Convert.ToSingle(My.Settings.FontSize), FontStyle.Regular)
                ElseIf TypeOf MyContol Is TabControl Then
                    MyContol.Font = New Font(My.Settings.FontName, Convert.ToSingle(My.Settings.FontSize), FontStyle.Regular)

                ElseIf TypeOf MyContol Is LabelDCS Then
                    Dim lbl As LabelDCS = CType(MyContol, LabelDCS)
                    lbl.Font = New Font(My.Settings.FontName, Convert.ToSingle(My.Settings.FontSize), FontStyle.Regular)
                    lbl.DisableRightButtonSwap = True

                ElseIf TypeOf MyContol Is System.Windows.Forms.Label Then
                    Dim lbl As Label = CType(MyContol, Label)
                    lbl.Font = New Font(My.Settings.FontName, Convert.ToSingle(My.Settings.FontSize), FontStyle.Regular)
                ElseIf TypeOf MyContol Is System.Windows.Forms.Button Then

                    Dim bt As Button = CType(MyContol, Button)

                    bt.Font = New Font(My.Settings.FontName, Convert.ToSingle(My.Settings.FontSize), FontStyle.Regular)
                    bt.FlatStyle = FlatStyle.Flat
                    bt.FlatAppearance.BorderSize = 0
                    bt.FlatAppearance.MouseDownBackColor = My.Settings.MyButtonColor
                    bt.FlatAppearance.MouseOverBackColor = My.Settings.MyButtonHOverColor
                    'set button color by BG color
                    bt.BackColor = My.Settings.MyBgColorDark
                ElseIf TypeOf (MyContol) Is System.Windows.Forms.Label Then
                    MyContol.Font = New Font(My.Settings.FontName, Convert.ToSingle(My.Settings.FontSize), FontStyle.Regular)
                ElseIf TypeOf MyContol Is ComboBoxDCS Then
                    MyContol.Font = New Font(My.Settings.FontName, Convert.ToSingle(My.Settings.FontSize), FontStyle.Regular)
                ElseIf TypeOf MyContol Is JCS.ToggleSwitch Then
                    Dim TG As JCS.ToggleSwitch = CType(MyContol, JCS.ToggleSwitch)
                    TG.GrayWhenDisabled = False
                    TG.OnFont = New Font(My.Settings.FontName, Convert.ToSingle(My.Settings.FontSize), FontStyle.Regular)
                    TG.OffFont = New Font(My.Settings.FontName, Convert.ToSingle(My.Settings.FontSize), FontStyle.Regular)

                ElseIf TypeOf MyContol Is TextBoxDCS Then

                    Dim TB = CType(MyContol, TextBoxDCS)
                    ' The text case format comes from DCSApp.FormatText and is set before the
                    ' colours and fonts.
                    textFormat(TB)
                    TB.ForeColor = My.Settings.MyContrastFontColor
                    '*****************************************************************************************************************************
                    '   Change font name and size
                    '*****************************************************************************************************************************
                    TB.FocusBackColor = My.Settings.MyFocusColor
                    TB.FocusForeColor = My.Settings.MyFocusForeColor
                    ' MyFont and Font are both assigned, so the control's own font property and
                    ' the standard one stay the same.
                    TB.MyFont = New Font(My.Settings.FontName, Convert.ToSingle(My.Settings.FontSize), FontStyle.Regular)

                    TB.Font = New Font(My.Settings.FontName, Convert.ToSingle(My.Settings.FontSize), FontStyle.Regular)


                Else

                    ' Any control type not matched above gets the plain background, the contrast
                    ' text colour and the standard font.
                    MyContol.BackColor = My.Settings.MyBGColor
                    MyContol.ForeColor = My.Settings.MyContrastFontColor
                    MyContol.Font = New Font(My.Settings.FontName, Convert.ToSingle(My.Settings.FontSize), FontStyle.Regular)

                End If

            Next

            MyForm.Refresh()
        End Sub
        ''' <summary>
        ''' This maps the exact strings Sentencecase, UPPERCASE, lowercase and ProperCase to the
        ''' control's formats. Any other value, including an empty one, selects mTextFormat.no.
        ''' </summary>
        Private Sub textFormat(ByVal textboxcontrol As TextBoxDCS)
            Dim stringer As String

            stringer = DCSApp.FormatText
            Select Case stringer
                Case "Sentencecase"
                    textboxcontrol.TextFormat = TextBoxDCS.mTextFormat.Sentence
                Case "UPPERCASE"
                    textboxcontrol.TextFormat = TextBoxDCS.mTextFormat.UpperCase
                Case "lowercase"
                    textboxcontrol.TextFormat = TextBoxDCS.mTextFormat.LowerCase
                Case "ProperCase"
                    textboxcontrol.TextFormat = TextBoxDCS.mTextFormat.PropCase
                Case Else
                    textboxcontrol.TextFormat = TextBoxDCS.mTextFormat.no
            End Select

        End Sub

        ''' <summary>
        ''' Both header kinds are hidden, yet their colours are still set so they apply if a caller
        ''' shows the headers later. The selection colours are fixed as orange on white and do not
        ''' come from the settings.
        ''' </summary>
        Public Sub stylegridstyle1(DGVExplorer As DataGridView)

            Try
                'HAving DatagridView Property  Handle the header Visible to false
                DGVExplorer.Refresh()
                DGVExplorer.BackgroundColor = My.Settings.MyBGColor
                DGVExplorer.ForeColor = My.Settings.MyContrastFontColor

                DGVExplorer.EnableHeadersVisualStyles = False
                DGVExplorer.ColumnHeadersVisible = False

                DGVExplorer.RowHeadersVisible = False
                DGVExplorer.RowHeadersDefaultCellStyle.BackColor = My.Settings.MyContrastColor
                DGVExplorer.ColumnHeadersDefaultCellStyle.BackColor = My.Settings.MyContrastColor
                DGVExplorer.DefaultCellStyle.SelectionBackColor = Color.Orange
                DGVExplorer.DefaultCellStyle.SelectionForeColor = Color.White
                DGVExplorer.Font = New Font(My.Settings.FontName, Convert.ToSingle(My.Settings.FontSize), FontStyle.Bold)
                DGVExplorer.ColumnHeadersDefaultCellStyle.ForeColor = Color.Black
                ' On touch screens the font becomes regular at size 16 in place of the bold font.
                ' RowTemplate only affects rows added after this point.
                If DCSApp.blnTouchScreen = True Then
                    DGVExplorer.Font = New Font(My.Settings.FontName, Convert.ToSingle(16), FontStyle.Regular)
                    DGVExplorer.RowTemplate.MinimumHeight = 50
                End If
            Catch mEx As Exception
                MsgBox(mEx.Message & "Manage table layoutpanel", MsgBoxStyle.Exclamation)

            End Try
        End Sub
        ''' <summary>
        ''' The header colours are set before the empty check, so a grid with no rows still gets
        ''' them, but then it skips the row colours, the column widths and the touch settings.
        ''' </summary>
        Public Sub Stylegrid(DGv As DataGridView, Optional ByVal RowMinHeight As Integer = 45)

            Try
                'Having Datagridview Property Handle the header Visible to true
                Dim RowCounter As Integer = 0
                Dim DGVColWidth As Integer

                DGv.BackgroundColor = My.Settings.MyBGColor

                DGv.EnableHeadersVisualStyles = True
                DGv.RowHeadersDefaultCellStyle.BackColor = My.Settings.MyBGColor
                DGv.ColumnHeadersDefaultCellStyle.BackColor = My.Settings.MyBGColor
                DGv.ColumnHeadersVisible = True
                If DGv.Rows.Count = 0 Then Exit Sub
                DGv.Rows(0).MinimumHeight = RowMinHeight

                For IntII As Integer = 0 To DGv.Rows.Count - 1

                    DGv.Rows(IntII).MinimumHeight = RowMinHeight
                    ' RowCounter cycles from 0 to 3, so rows 0, 4, 8 get (243,89,89), rows 1, 5, 9
                    ' get (116,95,136), and so on, whatever the number of rows.
                    Select Case RowCounter
                        Case 0
                            DGv.Rows(IntII).DefaultCellStyle.BackColor = Color.FromArgb(243, 89, 89)
                            RowCounter = RowCounter + 1
                        Case 1
                            DGv.Rows(IntII).DefaultCellStyle.BackColor = Color.FromArgb(116, 95, 136)
                            RowCounter = RowCounter + 1
                        Case 2
                            DGv.Rows(IntII).DefaultCellStyle.BackColor = Color.FromArgb(10, 166, 153)
                            RowCounter = RowCounter + 1
                        Case 3
                            DGv.Rows(IntII).DefaultCellStyle.BackColor = Color.FromArgb(40, 160, 221)
                            RowCounter = 0
                    End Select
                Next
                ' Each width is the grid width minus 20, divided by the number of visible columns
                ' and truncated. For example, a width of 620 with 4 visible columns gives 150.
                ' With no visible columns the Double division gives Infinity, and assigning that
                ' to an Integer throws, which lands in the Catch below.
                DGVColWidth = (Int((Val(DGv.Width - 20) / DGv.Columns.GetColumnCount(DataGridViewElementStates.Visible))))

                ' The loop starts at 1, so column 0 keeps its existing width.
                For IntII As Integer = 1 To DGv.ColumnCount - 1
                    DGv.Columns(IntII).Width = DGVColWidth
                Next

                If DCSApp.blnTouchScreen = True Then
                    DGv.Font = New Font(My.Settings.FontName, Convert.ToSingle(16), FontStyle.Regular)
                    DGv.RowTemplate.MinimumHeight = 50
                End If
            Catch mEx As Exception
                MsgBox(mEx.Message & "Stylegrid", MsgBoxStyle.Exclamation)

            End Try

        End Sub
    End Class
    Public Class Treeviewdatafil
        ''' <summary>
        ''' This splits on "*", so "12*Assets" yields ID 12 and name "Assets". When there is no "*",
        ''' both ByRef arguments keep the values the caller already held. Segments after the second
        ''' are ignored, and a non-numeric ID becomes 0 through Val.
        ''' </summary>
        Private Sub SeperateIDNAmeofAccgroup(MyString As String, ByRef ID As Integer, ByRef groupName As String)
            Dim mval() As String
            mval = Split(MyString, "*")
            If UBound(mval) > 0 Then
                ID = CInt(Val(mval(0).ToString))
                groupName = mval(1).ToString
            End If

        End Sub
        ''' <summary>
        ''' There are three passes over the same rows: CH1 gives roots, CH2 gives children of roots
        ''' and CH3 gives grandchildren. Every node key has the form "&lt;id&gt;KEY" at all levels,
        ''' so an ID already present anywhere in the tree is not added again. For example, a CH2 ID
        ''' equal to a root ID is skipped.
        ''' </summary>
        Public Sub FillTree(ByVal trvAccountGroup As System.Windows.Forms.TreeView, Query As String)


            Dim trnode, trnodeLevel2 As Object
            Dim C1 As sqlControl = New sqlControl()
            C1.Open(Query)
            Dim node1 As System.Windows.Forms.TreeNode = Nothing
            Dim topid As Integer = 0
            Dim GrpName As String = ""
            trvAccountGroup.Nodes.Clear()

            'Create Parents
            Dim NodeColl() As TreeNode
            Do While Not C1.eof
                SeperateIDNAmeofAccgroup(C1.Item("CH1"), topid, GrpName)
                ' The first row always creates a root. For later rows the search also covers child
                ' nodes, so a repeated CH1 ID is added only once.
                If node1 Is Nothing Then
                    node1 = trvAccountGroup.Nodes.Add(topid & "KEY", GrpName)
                Else
                    NodeColl = trvAccountGroup.Nodes.Find(topid & "KEY", True)

                    If NodeColl.Length = 0 Then
                        node1 = (trvAccountGroup.Nodes.Add(topid & "KEY", GrpName))
                    End If

                End If

                C1.MoveNext()
            Loop
            'Create First Level Nodes.
            Dim FLNode As TreeNode
            ' Each later pass starts again from position 0 of the same result, so it sees every
            ' row again.
            C1.Move(0)
            Do While Not C1.eof
                ' Rows with an empty CH2 have already added their root and need nothing more here.
                If C1.Item("CH2").ToString() = "" Then
                Else
                    'CH1
                    SeperateIDNAmeofAccgroup(C1.Item("CH1"), topid, GrpName)
                    ' The parent is found by key in the top-level collection only, so it must be
                    ' one of the roots created in the first pass.
                    node1 = trvAccountGroup.Nodes(topid & "KEY")
                    SeperateIDNAmeofAccgroup(C1.Item("CH2"), topid, GrpName)
                    NodeColl = trvAccountGroup.Nodes.Find(topid & "KEY", True)
                    If NodeColl.Length = 0 Then

                        FLNode = node1.Nodes.Add(topid & "KEY", GrpName)


                    End If

                End If
                C1.MoveNext()
            Loop
            'Create Second Level nodes
            Dim SLNode As TreeNode
            C1.Move(0)
            Do While Not C1.eof
                If C1.Item("CH3").ToString() = "" Then
                Else
                    ' The level-2 parent is matched by display name, not by ID. Exit For leaves
                    ' only the inner loop, so a match under a later root replaces one found under
                    ' an earlier root. If nothing matches, node1 keeps its earlier value.
                    For Each trnode In trvAccountGroup.Nodes
                        For Each trnodeLevel2 In trnode.nodes
                            SeperateIDNAmeofAccgroup(C1.Item("CH2"), topid, GrpName)
                            If trnodeLevel2.text = GrpName Then
                                node1 = trnodeLevel2
                                Exit For
                            End If

                        Next
                    Next
                    SeperateIDNAmeofAccgroup(C1.Item("CH3"), topid, GrpName)
                    ' Unlike the second pass, this duplicate check searches only below the chosen
                    ' parent, so the same CH3 ID can appear under different parents.
                    NodeColl = node1.Nodes.Find(topid & "KEY", True)
                    If NodeColl.Length = 0 Then

                        SLNode = node1.Nodes.Add(topid & "KEY", GrpName)

                    End If

                End If
                C1.MoveNext()
            Loop

            trvAccountGroup.ExpandAll()
        End Sub

    End Class
    Public Structure MIgrationdata
        Dim SalesReturnVchID As Long
        Dim OriginalSalesVchID As Long
        Dim OriginalSalesNo As String
        Dim OriginalSalesDate As String
        Dim SalesReturnVchNo As String
        Dim SalesReturnAmount As String
    End Structure
    ''' <summary>
    ''' As an Async Sub it gives control back to the caller at its first incomplete Await, and
    ''' callers cannot await it. Unless blnFailOver is set, the existing file is first copied to
    ''' AppSettings_BKP.ini. A newly created file gets no backup.
    ''' </summary>
    Public Async Sub SaveAllAppSettingsToFile(Optional blnFailOver As Boolean = False)
        Dim ApppSettingFile As String = ""
        Dim blnWriteStarted As Boolean = False
        Try
            Dim MyStrSetting As String = ""
            Dim AllSetUpAvailable As Boolean = False
            Dim MyLineCounter As Long = 0
            If My.Computer.FileSystem.DirectoryExists(Application.StartupPath & "\Resources") = False Then My.Computer.FileSystem.CreateDirectory(Application.StartupPath & "\Resources")
            'Save some GridFontsettings
            'First create File 
            ApppSettingFile = Application.StartupPath & "\Resources\AppSettings.ini"
            Dim ApppSettingFile_BKP As String = Application.StartupPath & "\Resources\AppSettings_BKP.ini"
            If System.IO.File.Exists(ApppSettingFile) = False Then
                System.IO.File.Create(ApppSettingFile).Dispose()
                Application.DoEvents()
            Else
                If blnFailOver = False Then
                    System.IO.File.Copy(ApppSettingFile, ApppSettingFile_BKP, True)
                    Application.DoEvents()
                End If
            End If
            '*******************************************************************************************************************
            ' Now Read line by line in Array till 5 blank lines
            '*******************************************************************************************************************
            MyStrSetting = ""
            MyLineCounter = 0
            Do
                ' VB treats Nothing and "" as equal here, so a row whose key is empty counts as
                ' blank. Blank rows up to index 5 are skipped, and the first blank row after that
                ' ends the scan. The counter limit of 10000 ends it in any case.
                If SettingsTable(MyLineCounter, 0) <> vbNullString Then
                    ' A Nothing value becomes "" so that ToString below cannot fail. Rows whose
                    ' value is empty are then left out of the file.
                    If SettingsTable(MyLineCounter, 1) Is Nothing Then SettingsTable(MyLineCounter, 1) = ""
                    If SettingsTable(MyLineCounter, 0) <> "" And SettingsTable(MyLineCounter, 1) <> "" Then
                        ' For example, a key "fontsize" with the value " 10 " is written as
                        ' "FONTSIZE^^^10" followed by a line break.
                        MyStrSetting = MyStrSetting & (SettingsTable(MyLineCounter, 0).ToString.ToUpper & "^^^" & (SettingsTable(MyLineCounter, 1).ToString.Trim & vbCrLf))
                    End If
                Else
                    If MyLineCounter > 5 Then Exit Do
                End If
                MyLineCounter = MyLineCounter + 1
                If MyLineCounter > 10000 Then Exit Do
            Loop
            Application.DoEvents()
            '*******************************************************************************************************************
            ' Now write array in file 
            '*******************************************************************************************************************
            Try
                Dim Ex1 As Exception
                Dim Ex2 As Exception
                ' With append set to False the file is truncated. All settings go out in one
                ' WriteLineAsync, so the file ends with an extra blank line.
                Using writer As New StreamWriter(ApppSettingFile, False)

                    Try
                        blnWriteStarted = True
                        Await writer.WriteLineAsync(MyStrSetting)
                        Application.DoEvents()
                    Catch ex As Exception
                        Ex1 = ex
                        ' The writer must release the file before the retry opens it again or the
                        ' backup is copied over it.
                        writer.Close() : writer.Dispose()
                        Application.DoEvents()
                        ' Yes starts the whole save again with blnFailOver False and ends this
                        ' call. No copies the backup over the settings file.
                        If MsgBox("Some error occured while writing settings." & Ex1.Message & vbCrLf & vbCrLf & "Do you like too try again", MsgBoxStyle.Critical + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                            SaveAllAppSettingsToFile()
                            Exit Sub
                        Else
                            NotifyIcon("Copy Backup Settings", "Copy backup settings to original settings file.", 5000)
                            System.IO.File.Copy(ApppSettingFile_BKP, ApppSettingFile, True)
                        End If
                    End Try
                    writer.Close() : writer.Dispose()
                    Application.DoEvents()
                End Using

                Try
                    Application.DoEvents()
                Catch ex As Exception
                    Ex2 = ex
                End Try

            Catch ex As Exception
                ' This catch covers failures in opening and writing the file. The outer catch
                ' covers the directory, backup and table steps.
                MsgBox("Some problems occured on saving settings. " & ex.Message, MsgBoxStyle.Critical)
            End Try
        Catch ex As Exception
            MsgBox("Some problems occured on saving settings. " & ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub
End Module
