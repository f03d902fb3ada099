' Styles a form's item grids and produces and checks batch codes for stock rows. CreateHandleFor
' applies either named colors from mytrans or a fixed palette to the grid passed in, then sets
' dgvItemMaster and dgvCalculation from My.Settings colors. GetBatchCode takes the next number
' after the highest BatchID in tblItemStock, builds a code from the item ID or through
' GenerateBatchCode, and raises the number until no stock row holds that code. getbatchunique
' builds the stored key for each batch mode. isDuplicateBatchExists returns True when a code is
' already used by another item or by another stock group.
Partial Public Class frmRepacking
    Inherits System.Windows.Forms.Form
    Private Sub CreateHandleFor(ByVal tlbgrid As DCSCustomControls.TableLayoutPanelDCS, ByVal DGVItem As System.Windows.Forms.DataGridView)
        ' Any statement that throws is skipped and styling carries on with the next line, so a
        ' failure leaves the form partly styled instead of raising an error.
        On Error Resume Next
        Dim changeOBJ As New WindowStyles
        changeOBJ.changewindowColor(Me, tlbgrid)
        panelHold.Visible = False
        panelPrintSettings.Visible = False
        Dim ColorOBJ As New mdlMain.WindowStyles
        tlbgrid.BackColor = My.Settings.MyContrastColor
        DGVItem.EnableHeadersVisualStyles = False
        DGVItem.RowHeadersVisible = False
        ' Colors in this branch are resolved by name, and Color.FromName returns a color with a
        ' zero ARGB value for an unrecognised name instead of failing.
        If mytrans.BlnEnableCustomFormColor Then
            With mytrans
                Me.BackColor = System.Drawing.Color.FromName(mytrans.WindowBackColor)
                tlbgrid.BackColor = Color.FromName(mytrans.ContrastBackColor)
                tlbgrid.ForeColor = Color.FromName(mytrans.GridFontColor)
                For Each DGVC In DGVItem.Columns
                    DGVC.HeaderCell.Style.BackColor = Color.FromName(.GridHeaderColor)
                    DGVC.HeaderCell.Style.ForeColor = Color.FromName(.GridHeaderFont)
                Next
                DGVItem.DefaultCellStyle.SelectionBackColor = Color.FromName(.GridselectedRow)
                DGVItem.DefaultCellStyle.SelectionForeColor = Color.FromName(.GridFontColor)
                DGVItem.RowsDefaultCellStyle.BackColor = Color.FromName(.GridColor)
                DGVItem.RowsDefaultCellStyle.ForeColor = Color.FromName(.GridFontColor)
                DGVItem.AlternatingRowsDefaultCellStyle.BackColor = Color.FromName(.GridAlternatCellColor)
                DGVItem.ColumnHeadersDefaultCellStyle.ForeColor = Color.FromName(.GridHeaderColor)
                DGVItem.ColumnHeadersDefaultCellStyle.BackColor = Color.FromName(.GridBackColor)
                DGVItem.BackgroundColor = Color.FromName(.GridBackColor)
                DGVItem.GridColor = Color.FromName(.GridCellColor)
            End With
        Else
            ' Fixed palette used when custom form colors are off: dark header cells, light green
            ' selection and alternating grey rows.
            For Each DGVC In DGVItem.Columns
                DGVC.HeaderCell.Style.BackColor = Color.FromArgb(60, 68, 79)
                DGVC.HeaderCell.Style.ForeColor = Color.WhiteSmoke
            Next
            DGVItem.DefaultCellStyle.SelectionBackColor = Color.FromArgb(202, 236, 207)
            DGVItem.DefaultCellStyle.SelectionForeColor = Color.Black
            DGVItem.RowsDefaultCellStyle.BackColor = Color.FromArgb(215, 212, 223)
            DGVItem.AlternatingRowsDefaultCellStyle.BackColor = Color.FromArgb(244, 244, 247)
            DGVItem.ColumnHeadersDefaultCellStyle.ForeColor = Color.White
            DGVItem.ColumnHeadersDefaultCellStyle.BackColor = Color.FromArgb(60, 68, 79)
            DGVItem.BackgroundColor = Color.FromArgb(255, 255, 255)
        End If
        ' These lines run after either branch, so these two grids always take the My.Settings
        ' colors whatever the custom-color flag says.
        dgvItemMaster.BackgroundColor = My.Settings.MyContrastColor
        dgvItemMaster.RowsDefaultCellStyle.BackColor = My.Settings.MyContrastColor
        dgvItemMaster.AlternatingRowsDefaultCellStyle.BackColor = My.Settings.MyContrastColor
        dgvCalculation.RowsDefaultCellStyle.BackColor = My.Settings.MyBGColor
        dgvCalculation.RowsDefaultCellStyle.BackColor = My.Settings.MyBGColor
        dgvCalculation.AlternatingRowsDefaultCellStyle.BackColor = My.Settings.MyBGColor

        ' Cells enter edit mode as soon as they get focus, and AllowUserToAddRows below means rows
        ' can only be added from code.
        DGVItem.EditMode = DataGridViewEditMode.EditOnEnter
        DGVItem.RowHeadersDefaultCellStyle.SelectionBackColor = Color.Empty
        DGVItem.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DGVItem.AllowUserToAddRows = False
        ' Each call resets the stored sub-window position to 100,100.
        My.Settings.SubWindowleft = 100
        My.Settings.SubWindowTop = 100
        ' On touch screens the grid gets a 16-point font and rows at least 50 pixels high.
        If DCSApp.blnTouchScreen Then
            DGVItem.Font = New System.Drawing.Font(My.Settings.FontName, System.Convert.ToSingle(16), System.Drawing.FontStyle.Regular)
            DGVItem.RowTemplate.MinimumHeight = 50
        End If
        lblVirtuaSearch.Font = New Font("Bookman Old Style", 14.25, System.Drawing.FontStyle.Bold)

    End Sub
    ''' <summary>
    ''' Returns the code and passes the numeric ID used back through BatchIDforReturnValue. If an
    ''' exception occurs, it shows the message and returns an empty string without setting the ByRef
    ''' value.
    ''' </summary>
    Private Function GetBatchCode(ByVal ItemID As Long, ByRef BatchIDforReturnValue As Long) As String
        Try
            Dim BatchID As Long = 0
            Dim mybatchCode As String = ""
            Dim Mysql As New sqlControl
            Mysql.Open("Select Max(BatchID) + 1 as BatchID From tblItemStock ")
            ' If this read finds nothing, or the value is not above zero, BatchID is 0 or less and
            ' the loop below picks the starting number.
            If Not Mysql.eof Then
                BatchID = Val(Mysql("BatchID"))
            End If
            ' The loop only repeats in batch-code mode when the entry is not positive. Cancelling
            ' InputBox returns an empty string, Val turns that into 0, and the prompt appears
            ' again.
            Do While True
                If BatchID <= 0 Then
                    If DCSApp.blnBatchCode = False Then
                        BatchID = 1
                    Else
                        BatchID = Val(InputBox("Please enter starting batch id.", "Batch Code", "1"))
                        If Not (BatchID > 0) Then
                            Continue Do
                        End If
                    End If
                End If
                Exit Do
            Loop
            If BatchID > 0 Then
                If DCSApp.blnBatchCode = False Then
                    ' Without batch-code mode the code is just BATCH plus the item ID, for example
                    ' item 42 gives BATCH42, and no uniqueness check is made.
                    mybatchCode = "BATCH" & Val(ItemID).ToString
                Else
                    ' Tries successive numbers until no stock row holds the code. A matching row
                    ' whose batchcode is blank also counts as free. With prefix RP and BatchID 15
                    ' it tries RP15, then RP16 if RP15 exists.
                    While True
                        mybatchCode = GenerateBatchCode(BatchID)
                        Mysql.Close()
                        Mysql.Open("Select top 1 isnull(batchcode,'') as batchcode from tblItemStock where batchcode='" & mybatchCode.Replace("'", "''") & "' ")
                        If Mysql.eof() Or Mysql.RecordCount <= 0 Then
                            Exit While
                        ElseIf Mysql("batchcode") = "" Then
                            Exit While
                        Else
                            BatchID += 1
                        End If
                    End While
                End If
            End If
            ' The ID passed back can be higher than the starting value when earlier codes were
            ' already taken.
            BatchIDforReturnValue = BatchID
            Return mybatchCode
        Catch EX As Exception
            MsgBox(EX.Message, MsgBoxStyle.Information)
            Return ""
        End Try
    End Function
    ''' <summary>
    ''' Returns prefix followed by BatchID. If an error occurs it shows the description and returns
    ''' an empty string.
    ''' </summary>
    Public Function GenerateBatchCode(ByVal BatchID As String) As String
        On Error GoTo L1
        Dim StrGeneratedID As String
        Dim StrAutoMonth As String = ""
        Dim STrBatchCode As String
        Select Case DCSApp.StrbatchcodePrefix.ToUpper
            Case "<YEARMONTH>", ""
                Dim stryear As String
                ' Mod binds tighter than +, so the letter is 65 plus the year's last two digits
                ' mod 26. A year ending in 07 gives 72, which is H. The year comes from the system
                ' clock, while the month below comes from DCSApp.AppDate.
                stryear = 65 + Val(Mid(Now.Year.ToString, Len(Now.Year.ToString) - 1, 2)) Mod 26
                ' For example, letter H, month 3 and BatchID 7 join to H037.
                STrBatchCode = Chr(stryear) & Format(Month(DCSApp.AppDate), "00").ToString
            Case Else
                STrBatchCode = DCSApp.StrbatchcodePrefix.ToUpper
        End Select
        ' StrAutoMonth is never assigned, so it adds nothing to the result.
        StrGeneratedID = Trim(STrBatchCode) & Trim(BatchID) & Trim(StrAutoMonth)

        Return StrGeneratedID
L1:
        MsgBox(Err.Description, MsgBoxStyle.Exclamation)
        Return ""
    End Function
    ''' <summary>
    ''' Builds a key from the base code returned by GetbatchCodefrombatchMRP and the batch mode. A
    ''' mode not listed returns an empty string. A mode missing its MRP or a valid expiry returns 0,
    ''' which the String return type turns into "0".
    ''' </summary>
    Private Function getbatchunique(ByVal batchcode As String, ByVal MRP As Double, ByVal expiry As Date, ByVal BatchMode As String) As String
        Try
            Dim strBatchUnique As String = ""
            batchcode = GetbatchCodefrombatchMRP(batchcode)
            Select Case BatchMode
                Case "Normal Item Single Barcode", "Batch With Single MRP", "BoardRate Product Single Barcode"
                    strBatchUnique = Replace(batchcode, "'", "")
                Case "Batch With Multi MRP"
                    If MRP = 0 Then
                        MessageBox.Show("Enter MRP", My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        Return 0
                    End If
                    strBatchUnique = batchcode.Replace("'", "''") & "@" & Format(MRP, "#0.000")
                Case "Batch With Multi MRP & Expiry"
                    If MRP = 0 Then
                        MessageBox.Show("Enter MRP", My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        Return 0
                    End If
                    ' Any expiry earlier than the current moment is rejected, including one
                    ' earlier today.
                    If expiry < Date.Now Then
                        MessageBox.Show("Enter a  valid Expiry", My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        expiry = DateAdd(DateInterval.Year, 1, Date.Now)
                        Return 0
                    End If
                    ' Adds the expiry as two-digit day, month and year after a second @.
                    strBatchUnique = batchcode.Replace("'", "''") & "@" & Format(MRP, "#0.000") & "@" & Date.Parse(expiry).ToString("ddMMyy")
            End Select
            Return strBatchUnique
        Catch EX As Exception
            MsgBox(EX.Message, MsgBoxStyle.Information)
            Return "0"
        End Try
    End Function
    ''' <summary>
    ''' Sets StrItemName to describe the clash whenever it returns True.
    ''' </summary>
    Private Function isDuplicateBatchExists(ByVal strBatchCode As String, ByRef StrItemName As String, ByRef MblnBatchEditMode As Boolean, ByVal ItemID As Integer, ByVal Itemstockgroupid As Long) As Boolean
        Try
            Dim mySql As New sqlControl
            Dim StrWhereClause As String
            isDuplicateBatchExists = False
            StrItemName = ""
            Dim strBaseBatchCode As String = GetbatchCodefrombatchMRP(strBatchCode)
            ' First check: the base code on any stock row of a different item.
            mySql.Open("Select ItemName from tblitemmaster , tblitemStock where tblitemStock.ItemId =tblitemmaster.ItemId  and  tblitemStock.ItemID <> " & Val(ItemID) & " and tblitemStock.BatchCode = '" & strBaseBatchCode.Replace("'", "''") & "'")
            If Not mySql.eof Then
                StrItemName = mySql.fields("ItemName").ToString
                Return True
            End If

            StrWhereClause = ""
            ' In batch edit mode the second check ignores rows in this stock group and rows whose
            ' group ID is zero or less. Outside edit mode any row with the full code matches,
            ' including rows of the same item.
            If MblnBatchEditMode Then
                StrWhereClause = " Itemstockgroupid>0 and Itemstockgroupid<>" & Val(Itemstockgroupid) & " and "
            End If
            ' The second check compares the full strBatchCode, not the base code used above.
            mySql.Open("Select ItemName from tblitemmaster , tblitemStock where tblitemStock.ItemId =tblitemmaster.ItemId  and  " & StrWhereClause & " tblitemStock.BatchCode = '" & strBatchCode.Replace("'", "''") & "'")
            If Not mySql.eof Then
                StrItemName = mySql.fields("ItemName").ToString & " in another stockgroup "
                Return True
            End If
            Return False
        Catch EX As Exception
            MessageBox.Show(EX.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            ' A failed check is reported as a duplicate, so an error counts as a clash.
            StrItemName = "Some error occurrred on validating batchcode."
            Return True
        End Try
    End Function
End Class
