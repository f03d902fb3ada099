' Shared helpers for stock quantity lookups, generic SQL value and ID fetches, fixed-width text
' alignment, app and cloud settings storage, grid-to-CSV export and currency loading. Most
' database helpers build a SQL string, run it through a sqlControl recordset and read the first
' row, falling back to zero or an empty string when nothing is found or an error occurs. The two
' cloud settings writers overwrite an ini file with KEY^^^value lines built from DCSApp state, and
' the global one adds URLs built from the host's own address.
Imports System.Data
Imports System.Data.SqlClient

Imports System.Net

Imports System.IO

Imports System.Drawing.Printing
Imports PJLControls
Imports BSDateLibrary
Imports System.Web.HttpUtility

Partial Module mdlMain

    ''' <summary>
    ''' Returns a whole-number stock on hand as the sum of piece quantities in minus out over
    ''' non-cancelled history rows joined to active stock rows. A positive itemid sums per item.
    ''' Otherwise the sum is limited to the stock row's group and converted through
    ''' FNQTYCONVERSIONCCWISE. Any exception gives 0.
    ''' </summary>
    Public Function getQtyCCIDwise(ItemStockID As Long, CCID As Long, Optional itemid As Long = 0) As Double
        Try


            Dim rs As New sqlControl
            Dim ccidter As String = ""
            ' The cost-centre filter applies only when cost centres are enabled and CCID is
            ' positive, so CCID 0 sums across all cost centres.
            If DCSApp.BlnCostCentre Then
                If CCID > 0 Then
                    ccidter = " and tblitemhistory.CCID = " & CCID
                End If
            End If
            If Not DCSApp.BlnCostCentre Then
                ccidter = ""
            End If
            If itemid > 0 Then
                rs.Open("Select  isnull((Sum(isnull(TotalPieceQTYIN,0)) - Sum(isnull(TotalPieceQTYOUT,0))),0) as QOH   
                         from   tblitemhistory , tblitemstock        where    tblitemhistory.batchunique = tblitemstock.batchunique    AND Isnull(tblitemstock.activestatus, 1) = 1 
                            and isnull(tblitemhistory.blncancel,0) =0  and tblitemhistory.ItemID='" & itemid & "' " & ccidter)
            Else
                ' Loads every active row in the same stock group, then scans forward to the row
                ' whose ItemStockID matches, so that row's batch, item and unit can be read.
                rs.Open("select ItemID,ItemStockGroupId,BatchUnique,UnitID,ItemStockID from tblitemstock where ItemStockGroupId=(select ItemStockGroupId from tblitemstock where ItemStockID='" & ItemStockID & "')  AND Isnull(tblitemstock.activestatus, 1) = 1 ")
                Do While Not rs.eof
                    If Val(rs("ItemStockID")) = ItemStockID Then Exit Do
                    rs.MoveNext()
                Loop
                ' If no matching row was found, the recordset stays at eof and the function falls
                ' through to return 0.
                If Not rs.eof Then
                    Dim ItemStockGroupId As Long = rs("ItemStockGroupId")
                    Dim batchid As String = rs("BatchUnique")
                    Dim itemid2 As Long = rs("ItemID")
                    Dim Unitid As Integer = rs("UnitID")
                    Dim Stockids As String = ""
                    ' The query string, including rs("ItemStockGroupId"), is built before Open
                    ' runs, so the group id still comes from the matched row.
                    rs.Open("Select  isnull((case  when (Sum(isnull(TotalPieceQTYIN,0)) - Sum(isnull(TotalPieceQTYOUT,0))) = 0 then 0 else  
                                   Sum(isnull(TotalPieceQTYIN,0)) - Sum(isnull(TotalPieceQTYOUT,0)) end),0) as QOH   
                             from   tblitemhistory , tblitemstock        where    tblitemhistory.batchunique = tblitemstock.batchunique    AND Isnull(tblitemstock.activestatus, 1) = 1 
                                and isnull(tblitemhistory.blncancel,0) =0  and tblitemhistory.ItemID= " & itemid2 & " and tblitemstock.ItemStockGroupId='" & Replace(rs("ItemStockGroupId"), "'", "''") & "' " & Stockids & ccidter & " ")
                    If Not rs.eof Then
                        Dim QOH As Double = 0
                        ' A zero total skips the conversion call. The recordset then still holds
                        ' the zero sum, and the function returns 0.
                        If Not (rs("qoh") = 0) Then
                            If rs("qoh") < 0 Then
                                QOH = rs("qoh")
                            Else
                                QOH = rs("qoh")
                            End If
                            ' The database function receives the item, the batch of the matched
                            ' row, the raw quantity and the unit, and its result replaces the
                            ' recordset read below.
                            rs.Open("Select  [dbo].[FNQTYCONVERSIONCCWISE](" & itemid2 & ",'" & Replace(batchid, "'", "''") & "', " & QOH & " ," & Unitid & ") as QOH   ")
                        End If
                    End If
                End If

            End If
            If Not rs.eof Then
                ' Drops the fractional part by splitting the text at the point. For example, 12.75
                ' becomes 12 and -3.5 becomes -3, which truncates toward zero rather than
                ' rounding.
                If InStr(Val(rs("QOH")), ".") > 0 Then
                    Return Split(Val(rs("QOH")), ".")(0)
                End If
                Return Val(rs("QOH"))
            End If
            Return Val(0)
        Catch ex As Exception
            Return Val(0)
        End Try
    End Function
    ''' <summary>
    ''' Reads the quantity from tblItemStockCostCentre by summing QtyUnitWise per item when itemid
    ''' is positive, else per stock row. Unlike getQtyCCIDwise, it applies the CCID filter whenever
    ''' CCID is positive, regardless of the cost-centre setting. Errors return 0.
    ''' </summary>
    Public Function getQtyCCIDwise_Old(ItemStockID As Long, CCID As Long, Optional itemid As Long = 0) As Double
        Try


            Dim rs As New sqlControl
            Dim ccidter As String = ""
            If CCID > 0 Then
                ccidter = " and CCID = " & CCID
            End If

            If itemid > 0 Then
                rs.Open("Select  sum(QtyUnitWise) as QOH   from   tblItemStockCostCentre   where    ItemID='" & itemid & "' " & ccidter)
            Else
                rs.Open("Select  sum(QtyUnitWise) as QOH   from   tblItemStockCostCentre   where    ItemStockID='" & ItemStockID & "' " & ccidter)
            End If
            If Not rs.eof Then
                Return Val(rs("QOH"))
            End If
            Return Val(0)
        Catch ex As Exception
            Return Val(0)
        End Try
    End Function
    ''' <summary>
    ''' Returns the first row's value of the given expression from tableName as a string, or "" when
    ''' there is no row or the value is empty. Condition is appended verbatim, so it must carry its
    ''' own WHERE or ORDER BY keyword. After an error it shows a message and returns Nothing.
    ''' </summary>
    Public Function GetTableValue(ByVal tableName As String, ByVal FieldToSearch As String, Optional Condition As String = "") As Object

        On Error GoTo Err

        Dim rs As New sqlControl
        Dim FieldValue As String = ""

        rs.Open("Select " & FieldToSearch & " as Field1 from " & tableName & " " & Condition)

        If Not rs.eof Then FieldValue = rs.fields("field1").ToString

        If FieldValue = "" Then Return ""

        Return FieldValue
Err:
        MsgBox(Err.Description, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly)
    End Function
    ''' <summary>
    ''' Runs the GetMaxID stored procedure against the default connection, or against
    ''' DestConnectionString when that is non-empty, and returns the first column of the last row
    ''' read. With no rows or after an error the result stays 0.
    ''' </summary>
    Public Function GetMaxID(ByVal tableName As String, ByVal Field As String, Optional Condition As String = "", Optional DestConnectionString As String = "") As Long
        Try
            Dim connectionString = My.Settings.ConnectionString
            If DestConnectionString <> "" Then connectionString = DestConnectionString
            Using sqlConnection As New SqlConnection(connectionString)
                sqlConnection.Open()
                Dim sqlCmd As New SqlCommand("GetMaxID", sqlConnection)
                sqlCmd.CommandType = CommandType.StoredProcedure
                sqlCmd.Parameters.AddWithValue("@TableName", tableName)
                sqlCmd.Parameters.AddWithValue("@Field", Field)
                sqlCmd.Parameters.AddWithValue("@condition", Condition)
                Dim dr As SqlDataReader = sqlCmd.ExecuteReader()
                While (dr.Read())
                    GetMaxID = dr(0)
                End While
                dr.Close()
                sqlConnection.Close()
            End Using

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try

    End Function
    ''' <summary>
    ''' Pads or cuts text to a fixed width. align 0 is left, 1 is right and 2 is centre. Text
    ''' containing carriage returns is aligned line by line and rejoined with CRLF.
    ''' </summary>
    Public Function Aligntext(ByVal textVal As String, ByVal intLen As Integer, ByVal align As Integer, Optional ByVal BlnDoubleWidth As Boolean = False) As String

        On Error GoTo Err

        Dim arrval() As String
        Dim lineval As Long
        Dim TextLen As Long
        Dim outStr As String

        ' Text without a CR is split from "1:", which yields a two-element array with an empty
        ' second element, so the single-line branch below is taken. Text whose only CR is at the
        ' end takes the same branch.
        If InStr(1, textVal, vbCr) > 0 Then
            arrval = Split(textVal, vbCr)
        Else
            arrval = Split("1:", ":")
        End If

        TextLen = Len(textVal)

        outStr = ""

        ' In double-width mode, each character occupies two positions, so the usable width is
        ' halved. For example, intLen 10 allows 5 characters.
        If BlnDoubleWidth Then
            intLen = intLen / 2
            TextLen = TextLen
            If TextLen > intLen Then TextLen = intLen
        End If

        If intLen - TextLen < 0 Then TextLen = intLen

        If Trim(arrval(1)) = "" Then
            textVal = Left(textVal, intLen)
            If align = 0 Then ' For Left Align
                outStr = textVal & Space(intLen - TextLen)
            ElseIf align = 1 Then ' Rightalign
                outStr = Space(intLen - TextLen) & textVal
            ElseIf align = 2 Then ' Center Align
                ' An odd remainder is split with rounding to even, so each side can get one extra
                ' space. For example, "AB" in width 5 gives 1.5, rounded to 2 spaces per side and
                ' 6 characters in total, and Left trims the result back to 5.
                outStr = Space((intLen - TextLen) / 2) & textVal & Space((intLen - TextLen) / 2)
                outStr = Left(outStr, intLen)
            End If
            If BlnDoubleWidth Then outStr = Chr(27) & Chr(14) & outStr

        Else
            For lineval = 0 To UBound(arrval)
                textVal = Replace(arrval(lineval), vbLf, "")
                textVal = Replace(textVal, vbCr, "")

                textVal = Left(textVal, intLen)
                TextLen = Len(textVal)
                If align = 0 Then ' For Left Align
                    outStr = outStr & textVal
                ElseIf align = 1 Then ' Rightalign
                    outStr = outStr & Space(intLen - TextLen) & textVal
                ElseIf align = 2 Then ' Center Align
                    outStr = outStr & Space((intLen - TextLen) / 2) & textVal & Space((intLen - TextLen) / 2)
                Else

                End If
                If lineval <> UBound(arrval) Then outStr = outStr & vbCrLf

                ' In the multi-line branch the control pair is prepended again on every pass, so
                ' it appears once per line, in front of the whole accumulated string.
                If BlnDoubleWidth Then outStr = Chr(27) & Chr(14) & outStr
            Next
        End If
        Return outStr
Err:
        MsgBox(Err.Description, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly)
        Exit Function
        Resume
    End Function
    ''' <summary>
    ''' Returns a SQL expression that shows zero as NULL and otherwise casts to the app's decimal
    ''' places. For example, "Amt" with Gdecimal 2 gives " case Amt when 0.0 then null else
    ''' convert(decimal(20,2), Amt) end".
    ''' </summary>
    Function FormatSQL(StrField As String)
        On Error GoTo Err
        Dim gdecval As Integer = DCSApp.Gdecimal
        Return (" case " & StrField & " when 0.0 then null else  convert(decimal(20," & gdecval & "), " & StrField & ") end")
Err:
        MsgBox(Err.Description, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly)
    End Function
    ''' <summary>
    ''' Doubles as a setter and a getter for tblAppSettings. When IblnSave is true it stores Value
    ''' and returns "". Otherwise it returns the stored value, or Value as a default when the key is
    ''' missing or its value is empty.
    ''' </summary>
    Public Function AppSettingsManage(ByVal Key As String, ByVal IblnSave As Boolean, Optional ByVal Value As String = "") As String
        On Error GoTo Err

        Dim rs As New sqlControl
        Dim GetValue As String = ""
        If IblnSave = True Then
            rs.Execute("update tblAppSettings set valueName = '" & Replace(Value, "'", "''") & "' where KeyName='" & Replace(Key, "'", "''") & "'")
            ' An insert follows when the update reports a record count of zero, so saving a new
            ' key creates it and saving an existing key overwrites it.
            If rs.RecordCount = 0 Then
                rs.Execute("insert into tblAppSettings (KeyName,valueName) values ('" & Replace(Key, "'", "''") & "','" & Replace(Value, "'", "''") & "')")
            End If
            Return ""
        End If
        rs.Open("Select valueName from tblAppSettings where  KeyName='" & Replace(Key, "'", "''") & "'")

        If Not rs.eof Then
            GetValue = rs.fields("ValueName").ToString
        End If
        If GetValue = "" Then
            GetValue = Value
        End If
        Return GetValue
Err:
        MsgBox(Err.Description, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly)
    End Function
    ''' <summary>
    ''' Marks the company as allowed for sync, empties or creates the local settings ini, then
    ''' writes five KEY^^^value lines from DCSApp and returns the text it wrote.
    ''' </summary>
    Public Function SaveCloudSettingsLocal(SettingsName As String, SettingsValue As String, blnRemoveCompany As Boolean) As String
        DCSApp.blnAllowCompanyForSync = True
        Dim strsettings As String = ""
        Dim arrsettings(1000, 3) As String
        arrsettings(0, 0) = "0"
        Dim blnexists As Boolean = False
        Dim unsetcomp As String()
        Dim unsetcompnames As String
        Dim rowno As Long = 0
        If Not My.Computer.FileSystem.DirectoryExists("C:\DcsData\SalesAppSettings") Then
            My.Computer.FileSystem.CreateDirectory("C:\DcsData\SalesAppSettings")
        End If
        Dim settsfils As String = ("C:\DcsData\Settings\SalesAppSettings.ini")
        Dim hcj As Integer = 0
        If System.IO.File.Exists(settsfils) Then
            ' Truncating first means each call replaces the whole file rather than appending to
            ' it.
            System.IO.File.WriteAllText(settsfils, String.Empty)
        Else
            System.IO.File.Create(settsfils).Dispose()
        End If
        If Not blnexists Then
            arrsettings(rowno, 0) = SettingsName.ToString
            arrsettings(rowno, 1) = SettingsValue.ToString
        End If
        strsettings = ""
        strsettings = strsettings & "NETWORK^^^" & IIf(DCSApp.blnServer, "SERVER", "CLIENT") & vbNewLine
        strsettings = strsettings & "SERVERNAME^^^" & DCSApp.SqlServerName & vbNewLine
        strsettings = strsettings & "CDKEY^^^" & DCSApp.CDKEY & vbNewLine
        strsettings = strsettings & "PRODUCT^^^ACCRYPT" & vbNewLine
        strsettings = strsettings & "DBNAME^^^" & DCSApp.CompanyCode
        Using sw As New StreamWriter(settsfils)
            sw.WriteLine(strsettings)
        End Using
        Return strsettings
    End Function
    ''' <summary>
    ''' Works like SaveCloudSettingsLocal but writes to the global ini and adds LOCALURL and
    ''' GLOBALIP lines built from the machine's first DNS address.
    ''' </summary>
    Public Function SaveCloudSettingsGlobal(SettingsName As String, SettingsValue As String, blnRemoveCompany As Boolean) As String
        DCSApp.blnAllowCompanyForSync = True
        Dim strsettings As String = ""
        Dim arrsettings(1000, 3) As String
        arrsettings(0, 0) = "0"
        Dim blnexists As Boolean = False
        Dim unsetcomp As String()
        Dim unsetcompnames As String
        Dim rowno As Long = 0
        If Not My.Computer.FileSystem.DirectoryExists("C:\DcsData\SalesAppSettingsglobal") Then
            My.Computer.FileSystem.CreateDirectory("C:\DcsData\SalesAppSettingsglobal")
        End If
        Dim settsfils As String = ("C:\DcsData\Settings\SalesAppSettingsglobal.ini")
        Dim hcj As Integer = 0
        If System.IO.File.Exists(settsfils) Then
            System.IO.File.WriteAllText(settsfils, String.Empty)
        Else
            System.IO.File.Create(settsfils).Dispose()
        End If
        ' This branch clears the sync flag and returns "REJECTED" without writing any settings.
        If hcj >= 3 And Not blnexists Then
            DCSApp.blnAllowCompanyForSync = False
            MsgBox("We are sorry to inform that a maximum of 3 companies can be set for report upload. Please contact customer for assistance.", MsgBoxStyle.Information)
            Return "REJECTED"
        End If
        If Not blnexists Then
            arrsettings(rowno, 0) = SettingsName.ToString
            arrsettings(rowno, 1) = SettingsValue.ToString
        End If
        strsettings = ""
        strsettings = strsettings & "NETWORK^^^" & IIf(DCSApp.blnServer, "SERVER", "CLIENT") & vbNewLine
        strsettings = strsettings & "SERVERNAME^^^" & DCSApp.SqlServerName & vbNewLine
        strsettings = strsettings & "CDKEY^^^" & DCSApp.CDKEY & vbNewLine
        strsettings = strsettings & "PRODUCT^^^ACCRYPT" & vbNewLine
        strsettings = strsettings & "DBNAME^^^" & DCSApp.CompanyCode & vbNewLine
        Dim lcl1 As String = ""
        Dim lcl2 As String = ""
        lcl1 = GetIPAddress(lcl1)
        ' Both URLs use the same host address, since GetIPAddress ignores its argument.
        lcl2 = GetIPAddress(lcl1)
        lcl1 = "http://" & lcl1 & ":7273/local/".Trim
        lcl2 = "http://" & lcl2 & ":7275".Trim

        strsettings = strsettings & "LOCALURL^^^" & lcl1 & vbNewLine
        strsettings = strsettings & "GLOBALIP^^^" & lcl2 & vbNewLine
        Using sw As New StreamWriter(settsfils)
            sw.WriteLine(strsettings)
        End Using
        Return strsettings
    End Function
    ''' <summary>
    ''' Returns the first address that DNS lists for the local host name. The argument is
    ''' overwritten and has no effect.
    ''' </summary>
    Private Function GetIPAddress(ipadrs As String) As String
        Dim myHost As String = System.Net.Dns.GetHostName()
        Dim myIP As String = System.Net.Dns.GetHostByName(myHost).AddressList(0).ToString()
        ipadrs = myIP
        Return ipadrs
    End Function
    Public Sub savecloudsettingsvalues()
        Try
            If DCSApp.MyWorkingRole = WorkingRoles.SERVER_WITH_LIMITEDCLIENTS Then

            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Writes the visible grid columns to a CSV file under c:\DCSData\Temp and opens it with Excel.
    ''' An empty grid produces no file.
    ''' </summary>
    Sub exportGridToCSV(ByVal dgv As DataGridView, ByVal heading1 As String, ByVal heading2 As String, ByVal heading3 As String, Optional ByVal ReportHeadName As String = "")

        Dim ExportfilePath As String = "c:\DCSData\Temp"
        If Not Directory.Exists(ExportfilePath) Then Directory.CreateDirectory(ExportfilePath)

        ' The name combines ReportHeadName and today's date with colons, dashes and spaces
        ' removed. If that file already exists, the current time of day is added to make the name
        ' distinct.
        Dim filename As String = ExportfilePath + "\Exportedcsv_" + ReportHeadName + DateTime.Today.ToString().Replace(":", "").Replace("-", "").Replace(" ", "") & ".csv"
        If System.IO.File.Exists(filename) Then
            filename = ExportfilePath + "\Exportedcsv_" + ReportHeadName + Now.TimeOfDay.ToString().Replace(":", "").Replace("-", "").Replace(" ", "") + DateTime.Today.ToString().Replace(":", "").Replace("-", "").Replace(" ", "") & ".csv"
        End If
        Try
            If dgv.Rows.Count > 0 Then
                Dim row As New DataGridViewRow
                Dim writer As New StreamWriter(filename)

                ' Each non-empty heading takes its own line, with a trailing comma.
                If Not heading1 = "" Then writer.Write(heading1 & "," & vbCrLf)
                If Not heading2 = "" Then writer.Write(heading2 & "," & vbCrLf)
                If Not heading3 = "" Then writer.Write(heading3 & "," & vbCrLf)
                For k = 0 To dgv.Columns.Count - 1
                    If dgv.Columns(k).Visible = True Then
                        writer.Write(dgv.Columns(k).HeaderText)
                        writer.Write(",")
                    End If

                Next
                writer.WriteLine()

                For j = 0 To dgv.Rows.Count - 1
                    ' A line break is written before every row after the first, so the file ends
                    ' without a trailing newline.
                    If j > 0 Then
                        writer.WriteLine()
                    End If
                    row = dgv.Rows(j)
                    For i = 0 To dgv.Columns.Count - 1
                        If dgv.Columns(i).Visible = True Then
                            Dim txt As String = ""
                            If Not IsDBNull(dgv.Rows(j).Cells(i).Value) Then
                                If Not dgv.Rows(j).Cells(i).Value = Nothing Then
                                    txt = dgv.Rows(j).Cells(i).Value.ToString
                                    ' Commas, apostrophes and percent signs are removed and
                                    ' newlines become spaces, so each value stays in one CSV field
                                    ' on one line. Every field, including the last, is followed by
                                    ' a comma.
                                    txt = txt.Replace(",", "").Replace("'", "").Replace("%", "")
                                    txt = txt.Replace(Environment.NewLine, " ")
                                    writer.Write(txt)
                                End If
                            End If
                            writer.Write(",")
                        End If

                    Next
                Next
                writer.Close()

                Dim p As New System.Diagnostics.Process()
                p.StartInfo.FileName = "Excel"
                p.StartInfo.Arguments = filename
                p.Start()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub
    ''' <summary>
    ''' Loads up to six currencies, ordered by ID, into the Mycurrency arrays at positions 1 to 6.
    ''' Position 0 is not filled here.
    ''' </summary>
    Public Sub FillCurrencyStructure()
        Try
            ' ReDim Preserve sets the upper bound to 6 while keeping existing entries. Slots
            ' beyond the rows returned keep their previous values.
            ReDim Preserve Mycurrency.CurrencyID(6)
            ReDim Preserve Mycurrency.CurrencyName(6)
            ReDim Preserve Mycurrency.ExchangeRate(6)
            Dim rs As New sqlControl
            rs.Open("SELECT TOP 6 [ID]       ,[CurrencyName]      ,[Exchangerate]      ,[CurrencyValue]  FROM [tblCurrencyConversion] Order by ID")
            Dim lno As Integer = 1
            Do While Not rs.eof
                Mycurrency.CurrencyID(lno) = rs("ID")
                Mycurrency.CurrencyName(lno) = rs("CurrencyName")
                Mycurrency.ExchangeRate(lno) = rs("Exchangerate")
                lno = lno + 1
                rs.MoveNext()
            Loop

        Catch ex As Exception
            MsgBox(Err.Description, MsgBoxStyle.Critical)
        End Try
    End Sub

End Module
