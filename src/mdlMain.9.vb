' Holds two module routines that work through shared DCSApp state. assignCounterstatus looks up an
' open counter work session for the current computer and user. If one is found, it copies the
' session's ID and label into DCSApp; otherwise it opens the counter management form.
' SaveCloudSettings reads cloudSettings.ini as name^^^value lines and applies a three-company
' limit to REPORTUPLOAD entries. It then rewrites the whole file from current DCSApp values plus
' the REPORTUPLOAD lines it keeps.
Imports BarcodeFree
Imports System.Drawing.Text
Imports System.IO
Imports System.Data.SqlClient
Imports System
Imports System.Threading.Thread
Imports System.Diagnostics.Process
Imports MessagingToolkit.Barcode
Imports Microsoft.ReportingServices.RdlExpressions.ExpressionHostObjectModel
Imports System.Web.HttpUtility
Imports System.Windows.Forms
Imports Microsoft.Reporting.WinForms
Imports System.Management
Imports System.Runtime.InteropServices
Imports System.Security.Cryptography
Imports Tulpep.NotificationWindow
Imports Microsoft.VisualBasic.FileIO
Imports Newtonsoft.Json
Imports System.IO.Compression
Imports System.Drawing.Drawing2D
Partial Module mdlMain

    ''' <summary>
    ''' Returns True when a session is open or none is needed, and False when none is open. Any
    ''' exception is swallowed, and the function then falls through to its default of False.
    ''' </summary>
    Public Function assignCounterstatus() As Boolean

        Try
            Dim rs As New sqlControl
            ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
            ''  if user ledgerID is 0 don't open any counter
            '' else check if any counter is open for this system and user
            ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
            If DCSApp.UserLedgerID > 0 Then

                ' Each session is labelled with the computer name, the user name, the issue date
                ' as text and the first five characters of the time, which are hours and minutes.
                ' Only open rows (Blnopen=1) for this computer and user match. Quotes in the
                ' computer name are doubled so the name stays inside its string literal.
                rs.Open("Select dbo.tblCounterMaster.SystemName + ' ' + dbo.tblUserMaster.UserName + ' ' + " &
"cast(dbo.tblCounterMaster.IssueDate as varchar(11)) as OpenDate ,  cast(cast(dbo.tblCounterMaster.IssueTime as time) " &
"as varchar(5)) OpenTime,CounterID " &
"from dbo.tblCounterMaster INNER JOIN dbo.tblUserMaster ON dbo.tblCounterMaster.UserID = dbo.tblUserMaster.UserID " &
"where Blnopen=1 and tblCounterMaster.SystemName='" & DCSApp.StrComputerName.Replace("'", "''") & "' and tblCounterMaster.userID=" & DCSApp.strUserID)

                If Not rs.eof Then
                    ' Val yields 0 if the column is not numeric, which matches the closed-session
                    ' value set below.
                    DCSApp.CounterID = Val(rs("CounterID"))
                    DCSApp.counterDet = "Work Session : " & rs("OpenDate") & " " & rs("OpenTime")
                    NotifyIcon("Counter Work session Open", DCSApp.counterDet & " " & DCSApp.CounterID, 5000)
                    Return True
                Else
                    ' Clearing both fields stops a session found by an earlier check from
                    ' surviving after it is closed.
                    DCSApp.CounterID = 0
                    DCSApp.counterDet = ""
                    LoadForm("COUNTERMANAGEMENT", False, 0, True, 89, 89, False, False, Nothing, False, Nothing, "", Date.MinValue, Date.MinValue, "", 0, "")
                    Return False
                End If

            End If

            ' Reached when UserLedgerID is 0 or less. Such users work without a counter, and
            ' CounterID is left as it was.
            Return True
        Catch ex As Exception

        End Try


    End Function

    ''' <summary>
    ''' Returns the text written to the file, or REJECTED when the limit blocks the save.
    ''' blnAllowCompanyForSync reports the same outcome and is reset to True on every call.
    ''' </summary>
    Public Function SaveCloudSettings(SettingsName As String, SettingsValue As String, blnRemoveCompany As Boolean) As String
        DCSApp.blnAllowCompanyForSync = True
        Dim strFileContents As String = ""
        ' Row i holds the name and value of the i-th non-blank line, so the file can hold at most
        ' 1001 such lines.
        Dim strFileData(1000, 3) As String
        Dim s() As String
        Dim blnSameCompany As Boolean = False
        strFileData(0, 0) = "0"
        Dim line As String
        Dim i As Long = 0
        Dim strFileName As String
        If Not My.Computer.FileSystem.DirectoryExists("C:\DcsData\Settings") Then
            My.Computer.FileSystem.CreateDirectory("C:\DcsData\Settings")
        End If
        strFileName = "C:\DcsData\Settings\cloudSettings.ini"

        '''''*************************************************'''''
        ''' Get all the values into a string multi dimensional array strFileData
        ''' lines with REPORTUPLOAD are counted and checked for the same company
        '''''*************************************************'''''
        Dim intCoExist As Integer = 0
        If System.IO.File.Exists(strFileName) Then
            Using fileStream = New StreamReader(strFileName)

                Do Until fileStream.Peek() < 0
                    line = fileStream.ReadLine.ToString
                    ' Blank lines, including the trailing one left by WriteLine, are skipped and
                    ' do not use a row.
                    If Trim(line.ToString) <> "" Then
                        '''''*************************************************'''''
                        ''all lines are read to detect other values of REPORTUPLOAD
                        ''''''''''''''''
                        s = Split(line, "^^^")
                        ''company name or path line in ini to be stored in the array strFileData
                        strFileData(i, 0) = s(0)
                        ' Every non-blank line is expected to contain ^^^, because the value is
                        ' taken from the second part.
                        strFileData(i, 1) = s(1)
                        '''''*************************************************'''''
                        ''' REPORTUPLOAD companyName check
                        '''''*************************************************'''''

                        If SettingsName.ToUpper = "REPORTUPLOAD".ToUpper Then
                            ''check if its REPORTUPLOAD settings
                            If SettingsName.ToString.ToUpper = strFileData(i, 0).ToString.ToUpper Then
                                ' The name and company comparisons ignore case, so "abc" and "ABC"
                                ' count as the same company.
                                intCoExist += 1
                                ''check if same company exists
                                If SettingsValue.ToString.ToUpper = strFileData(i, 1).ToString.ToUpper Then
                                    blnSameCompany = True
                                End If
                                '''''*************************************************'''''
                                ''' remove if blnRemoveCompany
                                '''''*************************************************'''''
                                If blnRemoveCompany = True Then
                                    ' Blanking the row drops this entry when the file is
                                    ' rewritten.
                                    strFileData(i, 0) = ""
                                    strFileData(i, 1) = ""

                                End If

                            End If

                        End If
                        i += 1


                    End If

                Loop
                fileStream.Close()
            End Using
        Else
            ' Creating an empty file lets the rewrite below go ahead on first use.
            File.Create(strFileName).Dispose()

        End If

        '''''*************************************************'''''
        ''' check the conditions and increase count or skip adding  to cloud settings 
        '''''*************************************************'''''
        If intCoExist >= 3 And blnSameCompany = False Then

            ' Example: with companies A, B and C stored, saving D gives intCoExist 3 and
            ' blnSameCompany False, so the save is rejected. Saving B again passes and is not
            ' appended twice. Other setting names never count, so they are never rejected.
            DCSApp.blnAllowCompanyForSync = False
            MsgBox("We are sorry to inform that a maximum of 3 companies can be set for report upload. Please contact customer for assistance.", MsgBoxStyle.Information)
            Return "REJECTED"

        Else

            If Not blnSameCompany Then

                ' i is now the first row after the file's entries, so the new entry goes at the
                ' end.
                strFileData(i, 0) = SettingsName.ToString
                strFileData(i, 1) = SettingsValue.ToString

            End If
            '''''*************************************************'''''
            ''' build file contents
            '''''*************************************************'''''
            strFileContents = ""
            ' The four header lines are rebuilt from current DCSApp values on every save,
            ' replacing whatever header lines the file held.
            strFileContents &= "NETWORK" & "^^^" & If(DCSApp.blnServer, "SERVER", "CLIENT") & vbCrLf
            strFileContents &= "SERVERNAME" & "^^^" & DCSApp.SqlServerName & vbCrLf
            strFileContents &= "CDKEY" & "^^^" & DCSApp.CDKEY & vbCrLf
            strFileContents &= "PRODUCT^^^ACCRYPT" & vbCrLf
            i = 0
            Do

                ' In VB an empty string compares equal to Nothing, so the first unused or blanked
                ' row ends the loop. Only rows named exactly REPORTUPLOAD, matched
                ' case-sensitively, are written back.
                If strFileData(i, 0) <> Nothing Then
                    If strFileData(i, 0) = "REPORTUPLOAD" Then
                        strFileContents &= strFileData(i, 0).ToString.ToUpper & "^^^" & strFileData(i, 1).ToString.Trim & vbCrLf
                    End If

                Else
                    Exit Do
                End If
                i += 1
            Loop While i <= 10000

            '''''*************************************************'''''
            ''' write data for storage
            '''''*************************************************'''''
            Using fs As New StreamWriter(strFileName)

                ' The writer replaces the file rather than appending, leaving the built text plus
                ' one extra line break.
                fs.WriteLine(strFileContents)

            End Using
        End If

        Return strFileContents

    End Function

End Module
