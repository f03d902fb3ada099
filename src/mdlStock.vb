''' <summary>
''' Builds a unique batch key from a batch code, MRP and expiry according to the item's batch mode,
''' and checks stock records for keys already in use. CheckDuplicate tests the piece, box and packet
''' keys in that order through isDuplicateBatchExists, which queries tblitemStock joined to
''' tblitemmaster on ItemId. It stops at the first collision and names the item that owns it.
''' Validation and database errors are reported to the user in message boxes rather than thrown.
''' </summary>
Module mdlStock
    ''' <summary>
    ''' Single-barcode and single-MRP modes use the batch code with apostrophes removed, while the
    ''' multi-MRP modes double them and append "@" parts. A mode outside the four listed returns an
    ''' empty string.
    ''' </summary>
    Private Function getbatchunique(ByVal batchMode As String, ByVal batchcode As String, ByVal MRP As Double, ByVal expiry As DateTime _
                                    , OnErrorFocusTabpage As System.Windows.Forms.TabPage, OnErrorFocusTxtMrp As DCSCustomControls.TextBoxDCS) As String
        Try
            Dim strBatchUniq = ""

            Select Case batchMode

                Case "Normal Item Single Barcode"
                    strBatchUniq = Replace(batchcode, "'", "")


                Case "Batch With Single MRP", "BoardRate Product Single Barcode"
                    strBatchUniq = Replace(batchcode, "'", "")

                Case "Batch With Multi MRP"
                    ' A zero MRP cannot form a multi-MRP key, so the user is prompted and the
                    ' caller receives "0", the same value the error path returns.
                    If MRP = 0 Then
                        MessageBox.Show("Enter MRP", My.MySettings.Default.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        Return 0
                    End If
                    strBatchUniq = batchcode.Replace("'", "''") + "@" + Format(MRP, "#0.000")

                Case "Batch With Multi MRP & Expiry"
                    If MRP = 0 Then
                        MessageBox.Show("Enter MRP", My.MySettings.Default.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        Return 0
                    End If
                    ' The comparison includes the time of day, so an expiry dated earlier today is
                    ' also rejected.
                    If expiry < Date.Now Then
                        MessageBox.Show("Enter a  valid Expiry", My.MySettings.Default.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        expiry = DateAdd(DateInterval.Year, 1, Date.Now)
                        Return 0
                    End If
                    ' The expiry is appended as six digits, day, month and two-digit year.
                    strBatchUniq = batchcode.Replace("'", "''") + "@" + Format(MRP, "#0.000") + "@" + Date.Parse(expiry).ToString("ddMMyy")
            End Select

            Return strBatchUniq


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
            Return "0"
        End Try
    End Function

    ''' <summary>
    ''' Returns True when no key collides, and skips keys that are blank after trimming. The first
    ''' collision shows the owning item and returns False without checking the remaining keys.
    ''' </summary>
    Private Function CheckDuplicate(ByVal MblnEditMode As Boolean, ByVal BatchUniquePiece As String, ByVal BatchUniqueBox As String, ByVal BatchUniquePacket As String)
        Try
            Dim firstitemname = ""
            If Trim(BatchUniquePiece) <> "" Then
                ' Zero is passed for both the stock group and item ids, so the exclusion filters
                ' in the lookup compare against 0.
                If isDuplicateBatchExists(MblnEditMode, Trim(BatchUniquePiece), firstitemname, 0, 0) Then
                    MessageBox.Show("Batchcode already Exist for item : " + firstitemname, My.MySettings.Default.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Return False
                End If
            End If

            If Trim(BatchUniqueBox.ToString) <> "" Then
                If isDuplicateBatchExists(MblnEditMode, Trim(BatchUniqueBox), firstitemname, 0, 0) Then
                    MessageBox.Show("Batchcode already Exist for item : " + firstitemname, My.MySettings.Default.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Return False
                End If
            End If
            If Trim(BatchUniquePacket.ToString) <> "" Then
                If isDuplicateBatchExists(MblnEditMode, Trim(BatchUniquePacket), firstitemname, 0, 0) Then
                    MessageBox.Show("Batchcode already Exist for item : " + firstitemname, My.MySettings.Default.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Return False
                End If
            End If
        Catch ex As Exception
            ' After an exception here the method still falls through to Return True.
            MessageBox.Show(ex.Message, My.MySettings.Default.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
        Return True
    End Function

    ''' <summary>
    ''' Fills StrItemName with the conflicting item's name, or a note, whenever it returns True.
    ''' </summary>
    Private Function isDuplicateBatchExists(ByVal MblnEditMode As Boolean, ByVal strBatchCode As String, ByRef StrItemName As String, ByRef itemstockgroupid As Long, ByRef itemID As Long) As Boolean
        Try

            Dim cn As New sqlControl
            isDuplicateBatchExists = False
            StrItemName = ""
            ' The first query matches the code on any stock row whose ItemId differs from itemID.
            ' Val and CStr turn the id into plain digits for the SQL text.
            cn.Open("Select ItemName from tblitemmaster , tblitemStock where tblitemStock.ItemId =tblitemmaster.ItemId  and  tblitemStock.ItemID <> " + CStr(Val(itemID)) + " and tblitemStock.BatchCode = '" + strBatchCode + "'")
            If Not cn.eof Then
                StrItemName = cn.fields("ItemName").ToString
                Return True
            End If

            Dim StrWhere = ""
            ' In edit mode, rows are limited to positive stock groups other than the given one.
            ' Otherwise, any row carrying the code counts, including rows of the same item.
            If MblnEditMode = True Then
                StrWhere = " Itemstockgroupid>0 and Itemstockgroupid<>" + CStr(Val(itemstockgroupid)) + " and "
            End If
            cn.Open("Select ItemName from tblitemmaster , tblitemStock where tblitemStock.ItemId =tblitemmaster.ItemId  and  " + StrWhere + " tblitemStock.BatchCode = '" + strBatchCode + "'")
            If Not cn.eof Then
                StrItemName = cn.fields("ItemName").ToString & " in another stockgroup "
                Return True
            End If
            Return False

        Catch ex As Exception
            MessageBox.Show(ex.Message, My.MySettings.Default.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            ' An error is reported as a duplicate, so callers stop instead of saving an unchecked
            ' key.
            StrItemName = "Some error occurrred on validating batchcode."
            Return True
        End Try

    End Function

    Public Function Stockinsert(ByVal Mystockdet As mdlMain.StockDetails, ByVal MblnEditMode As Boolean, ByVal BatchMode As String, ByVal BatchUniQue As String, ByVal BatchUniQuePacket As String, ByVal BatchUniQueBox As String)


    End Function

    Private Function InsertItemStock(ByVal Mystockdet As mdlMain.StockDetails, ByVal Index As Integer, ByVal ItemStockGroupId As Long, ByVal BatchUniQue As String, ByVal BatchUniQuePacket As String, ByVal BatchUniQueBox As String) As Boolean


    End Function
End Module
