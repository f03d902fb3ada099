' Shared helpers for the desktop application: a per-window permission check against an access
' string held on the global DCSApp object, Triple DES text encryption whose key and IV are set up
' by hashing, a settings table kept in memory and stored in an INI file as NAME^^^VALUE lines, and
' small utilities for focus colours, tree-node search, the local IPv4 address, a stored
' registration date and the system clock. GetAllAppSettingsFromFile must fill SettingsTable before
' GetSettings can return stored values, and SaveSettings changes only that table. The Old variants
' instead read and rewrite the file on every call. EncryptData and DecryptData each call New1
' first, so the cipher's key and IV are set before a transform is created.
Imports System
Imports System.Object
Imports System.IO
Imports System.Data
Imports System.Drawing
Imports System.Drawing.Color
Imports System.Drawing.Text
Imports System.ComponentModel
Imports System.Windows.Forms
Imports System.Data.SqlClient
Imports System.Reflection
Imports BSDateLibrary
Imports InventoryBiz.modGeneral
Imports DCSEncrDecr.clsEncryptDecrypt
Imports MessagingToolkit.Barcode
Imports System.Drawing.Printing
Imports DCSLicense
Imports DCSCustomControls
Imports System.Text
Imports System.Security.Cryptography
Imports BarcodeFree
Imports BarcodeFree.EAN13
Imports System.Net.NetworkInformation
Imports System.Net
Imports System.Net.Dns
Imports System.Net.Sockets
Imports DCSControls

Partial Module mdlMain

    ''' <summary>
    ''' Application-wide state read by most routines here: user and group IDs, the access string,
    ''' the application date, admin and trial flags.
    ''' </summary>
    Public DCSApp As MyApplication

    ''' <summary>
    ''' Reads a date from a file under the user's local application data folder, passing the current
    ''' application date as the value argument. Text that is not a date gives a fixed fallback date.
    ''' On a runtime error the result is set to Today and the error text is shown.
    ''' </summary>
    Private Function GETONLINEREGISTRATIONDATE() As DateTime
        On Error GoTo Err
        Dim clsFileOpr As New ClsFileOperation
        Dim DateVal As String = clsFileOpr.FileOperation(System.Environment.GetFolderPath(System.Environment.SpecialFolder.LocalApplicationData) & "\DTSNger.ERP", True, Format(DCSApp.AppDate, "dd/MMM/yyyy"), False)
        If IsDate(DateVal) = False Then
            Return CDate("01-Aug-2019")
        End If
        Return CDate(DateVal)

Err:
        GETONLINEREGISTRATIONDATE = Today
        MsgBox(Err.Description, MsgBoxStyle.Information)
    End Function
    ''' <summary>
    ''' Makes the same ClsFileOperation call as GETONLINEREGISTRATIONDATE, on the same path with the
    ''' application date formatted dd/MMM/yyyy, but with False as the second argument. Errors are
    ''' only reported in a message box.
    ''' </summary>
    Private Sub UPDATEONLINEREGISTRATIONDATE()
        On Error GoTo Err

        Dim clsFileOpr As New ClsFileOperation
        clsFileOpr.FileOperation(System.Environment.GetFolderPath(System.Environment.SpecialFolder.LocalApplicationData) & "\DTSNger.ERP", False, Format(DCSApp.AppDate, "dd/MMM/yyyy"), False)

        Exit Sub
Err:
        MsgBox(Err.Description, MsgBoxStyle.Information)
    End Sub

    ''' <summary>
    ''' Decides whether the current user may perform Activity in the window named WindowCaption. The
    ''' access string holds one segment per window of the form "&gt;&lt;CAPTION|flags". A flag
    ''' letter present in the segment denies that activity, and a window with no segment is denied
    ''' entirely. Most denials show a message unless BlnSupressMessage is set. A non-blank
    ''' CustomAccessString replaces the user's own access string.
    ''' </summary>
    Public Function CheckUserPermission(ByVal Activity As UserActivity, ByVal WindowCaption As String, Optional ByVal BlnSupressMessage As Boolean = False, Optional ByVal CustomAccessString As String = "") As Boolean
        CheckUserPermission = False
        ' User IDs 0 and 1, and group ID 1 below, bypass every check, including the trial-expiry
        ' check for new entries.
        If (DCSApp.strUserID = 1 Or DCSApp.strUserID = 0) Then
            CheckUserPermission = True
            Exit Function
        End If
        If DCSApp.strusergroupid = 1 Then
            CheckUserPermission = True
            Exit Function
        End If
        Dim clsFeat As New clsfeaturecontrol
        Dim StrPermissionString As String = ""
        ' This writes back to the shared DCSApp.MstrAccessString, so the prefixing and
        ' upper-casing persist for later calls.
        If Left(DCSApp.MstrAccessString, 1) <> "Ü" Then
            DCSApp.MstrAccessString = "^" & UCase(DCSApp.MstrAccessString)
        End If
        StrPermissionString = Replace(UCase(DCSApp.MstrAccessString), "Ü", "^")
        If Trim(CustomAccessString) <> "" Then StrPermissionString = Replace(UCase(CustomAccessString), "Ü", "^")
        If Activity = UserActivity.new_Entry Or Activity = UserActivity.UpdateEntry Or Activity = UserActivity.Delete_Entry Or Activity = UserActivity.CancelEntry Then

        End If
        ' The caption "0Key" is always allowed, even with a custom access string.
        If WindowCaption = "0Key" Then
            CheckUserPermission = True
            Exit Function
        End If
        ' Admin names and the admin flag grant access only when the user's own string is being
        ' checked, not a custom one.
        If Trim(CustomAccessString) = "" Then
            If DCSApp.UserName.ToString = "ADMIN" Or DCSApp.UserName = "DCS" Or DCSApp.blnIsAdmin = True Then
                CheckUserPermission = True
                Exit Function
            End If
        End If
        ' The result defaults to True here, so any activity that finds no denying flag below falls
        ' through as allowed.
        CheckUserPermission = True
        ' A leading "><" lets the first window in the string be found with the same "><CAPTION|"
        ' pattern as the others.
        If Left(StrPermissionString, 1) <> "><" Then StrPermissionString = "><" & UCase(StrPermissionString)
        StrPermissionString = UCase(StrPermissionString)
        WindowCaption = UCase(WindowCaption)
        If InStr(1, StrPermissionString, "><" & WindowCaption & "|") = 0 Then
            If Not BlnSupressMessage Then
                NotifyIcon("User Permission Module", "User Permission denied for all Activities.", 5000)
            End If
            Return False
        Else
            Dim CaptionStr As String
            Dim ArrayStr() As String
            ' The segment is read up to the next "><", so each listed caption is expected to be
            ' followed by one. For example, with "><SALES|D|N><STOCK|V><" and caption SALES,
            ' ArrayStr(1) is "D|N><STOCK|V><", the "><" sits at position 4, and CaptionStr becomes
            ' "|D|N". Delete and New are then denied, and Update is allowed.
            ArrayStr = Split(UCase(StrPermissionString), "><" & WindowCaption & "|")
            CaptionStr = "|" & Left(ArrayStr(1), InStr(1, ArrayStr(1), "><") - 1)
            If Activity = UserActivity.Delete_Entry Then
                If InStr(1, CaptionStr, "|D") > 0 Then
                    If Not BlnSupressMessage Then
                        MsgBox("User Permission denied for Deletion.", MsgBoxStyle.Critical)
                    End If
                    Return False
                End If
            ElseIf Activity = UserActivity.CancelEntry Then
                If InStr(1, CaptionStr, "|C") > 0 Then
                    If Not BlnSupressMessage Then
                        MsgBox("User Permission denied for Cancellation.", MsgBoxStyle.Critical)
                    End If
                    Return False
                End If
            ElseIf Activity = UserActivity.UpdateEntry Then
                ' With the E flag, editing is gated by the sales password form rather than refused
                ' outright. Its status label is compared numerically: 0 means not yet asked, 1
                ' means granted and 2 means refused.
                If InStr(1, CaptionStr, "|E") > 0 Then

                    ' For sale voucher type 1 with no answer yet, the password dialog is shown
                    ' modally. The status is re-read below, so a refusal entered in the dialog
                    ' still denies the edit.
                    If DCSApp.SalePvchtype = 1 And frmpasswordSales.lblPwdStatus.Text = 0 Then

                        frmpasswordSales.ShowDialog()
                        DCSApp.CheckUserPermissionsales = True
                        CheckUserPermission = True

                    Else

                        If frmpasswordSales.lblPwdStatus.Text = 2 Then
                            If Not BlnSupressMessage Then
                                MsgBox("User Permission denied for Updation.", MsgBoxStyle.Critical)
                            End If
                            CheckUserPermission = False
                        ElseIf frmpasswordSales.lblPwdStatus.Text = 1 Then
                            CheckUserPermission = True
                        End If
                    End If

                    If frmpasswordSales.lblPwdStatus.Text = 2 Then
                        If Not BlnSupressMessage Then
                            MsgBox("User Permission denied for Updation.", MsgBoxStyle.Critical)
                        End If
                        Return False

                    End If

                End If

            ElseIf Activity = UserActivity.new_Entry Then
                ' The N flag sets the result to False without returning, so the trial-expiry check
                ' still runs and may show its own message.
                If InStr(1, CaptionStr, "|N") > 0 Then
                    If Not BlnSupressMessage Then
                        MsgBox("User Permission denied for Creating New.", MsgBoxStyle.Critical)
                    End If
                    CheckUserPermission = False
                End If

                If DCSApp.blnTrialExpired = True Then
                    MsgBox("30 day Trial Period Expired. you can't create new entries", MsgBoxStyle.Critical, "Permission")
                    Return False
                End If

            ElseIf Activity = UserActivity.DateChange Then
                ' Date-change and wait-for-authorisation denials return silently, whatever
                ' BlnSupressMessage says.
                If InStr(1, CaptionStr, "|A") > 0 Then
                    Return False
                End If
            ElseIf Activity = UserActivity.Printinvoice Then
                If InStr(1, CaptionStr, "|P") > 0 Then
                    If Not BlnSupressMessage Then
                        MsgBox("User Permission denied for printing.", MsgBoxStyle.Critical)
                    End If
                    Return False
                End If
            ElseIf Activity = UserActivity.WaitForAuthorisation Then
                If InStr(1, CaptionStr, "|W") > 0 Then
                    Return False
                End If
            ElseIf Activity = UserActivity.DisplayWindow Then
                'VIEW PERMISSION
                If InStr(1, CaptionStr, "|V") > 0 Then
                    If Not BlnSupressMessage Then
                        MsgBox("User Permission denied for Updation.", MsgBoxStyle.Critical)
                    End If
                    Return False
                End If
            End If
        End If
    End Function
    ''' <summary>
    ''' Encrypts the UTF-16 bytes of plaintext with Triple DES and returns them as Base64. An empty
    ''' input returns the literal "admin", and any exception makes the function return Nothing.
    ''' </summary>
    Public Function EncryptData(ByVal plaintext As String) As String
        Try
            If plaintext = "" Then
                Return "admin"
            End If
            ' Resets the shared cipher's key and IV before every encryption, so EncryptData and
            ' DecryptData always use matching parameters.
            New1("")
            'Translates our text value into a byte array.
            Dim plaintextbytes() As Byte = System.Text.Encoding.Unicode.GetBytes(plaintext)
            'Used to stream the data in and out of the CryptoStream.
            Dim Ms As New MemoryStream
            'We will have to write the encrypted bytes to the stream,
            'then we retrieve the encrypted bytes to convert to text.
            'Encryption and Decryption can't happen simultaneously.
            Dim cs As New CryptoStream(Ms, TripleDes.CreateEncryptor, CryptoStreamMode.Write)
            cs.Write(plaintextbytes, 0, plaintextbytes.Length)
            ' FlushFinalBlock writes the padded last block. Without it, MemoryStream would lack
            ' the final bytes and the Base64 text could not be decrypted.
            cs.FlushFinalBlock()
            'Writes the encrypted bytes into the memory stream
            'so we can convert the bytes to a string type to display.
            Return Convert.ToBase64String(Ms.ToArray)
        Catch Ex As Exception
        End Try
    End Function

    ''' <summary>
    ''' Reverses EncryptData: Base64 text is decoded, decrypted with the same key and IV from New1,
    ''' and read back as UTF-16. An empty input returns "admin". Bad Base64 or a padding failure
    ''' ends in the empty Catch, and the function returns Nothing.
    ''' </summary>
    Public Function DecryptData(ByVal encryptedtext As String) As String
        Dim encryptedbytes() As Byte
        Dim Ms As MemoryStream
        Dim cs As CryptoStream

        Try
            If encryptedtext = "" Then
                Return "admin"
            End If
            New1("")
            'Translates our encrypted text into a byte array.
            encryptedbytes = Convert.FromBase64String(encryptedtext)
            'Used to stream the data in and out of the CryptoStream.
            Ms = New MemoryStream
            'Will contain decrypted plaintext
            cs = New CryptoStream(Ms, TripleDes.CreateDecryptor, CryptoStreamMode.Write)
            'Take the encrypted text and decrypt it to a byte array
            cs.Write(encryptedbytes, 0, encryptedbytes.Length)
            cs.FlushFinalBlock()
            Return System.Text.Encoding.Unicode.GetString(Ms.ToArray)
        Catch Ex As Exception
            'If the wrong encryption key is used or the plaintext is wrongly
            'encrypted, the decryption process will always fail.
        End Try
    End Function

    ''' <summary>
    ''' Builds a byte array of exactly length bytes from the SHA-1 hash of the key's UTF-16 bytes.
    ''' SHA-1 gives 20 bytes, so ReDim Preserve pads with zero bytes when length is larger and drops
    ''' trailing bytes when it is smaller.
    ''' </summary>
    Private Function TruncateHash(ByVal key As String, ByVal length As Integer) As Byte()
        Try
            Dim sha1 As New SHA1CryptoServiceProvider

            'Hash the key 
            Dim keyBytes() As Byte = System.Text.Encoding.Unicode.GetBytes(key)
            Dim hash() As Byte = sha1.ComputeHash(keyBytes)

            'Truncate or pad the hash 
            ReDim Preserve hash(length - 1)
            Return hash
        Catch Ex As Exception
        End Try
    End Function

    ''' <summary>
    ''' Sets the shared TripleDes key and IV from TruncateHash at the cipher's own sizes. For
    ''' example, a 192-bit key size gives 24 bytes, the 20-byte hash plus four zero bytes, and a
    ''' 64-bit block gives an 8-byte IV taken from the start of the hash. Failures are swallowed,
    ''' leaving the previous key and IV in place.
    ''' </summary>
    Sub New1(ByVal key As String)
        'When instantiated with a key, Triple DES maps this to a valid key internally, so any 
        'reference to a key SHOULD be done using TripleDes.Key.  The key space reaches its maximum
        'key size at 192 bits.
        Try
            TripleDes.Key = TruncateHash(key, (TripleDes.KeySize \ 8))
            TripleDes.IV = TruncateHash("", TripleDes.BlockSize \ 8)
        Catch ex As Exception

        End Try


    End Sub

    ''' <summary>
    ''' Returns the first InterNetwork (IPv4) address listed for the local host name, in the order
    ''' DNS resolution gives it. The result is an empty string if none is found or resolution
    ''' throws.
    ''' </summary>
    Public Function GetIPv4Address() As [String]
        Try
            GetIPv4Address = [String].Empty
            ' Get the local computer host name.
            Dim strHostName As String = System.Net.Dns.GetHostName()
            ' Get the local computer IP Address.
            Dim iphe As IPHostEntry = System.Net.Dns.GetHostEntry(strHostName)
            For Each ipheal As System.Net.IPAddress In iphe.AddressList
                If ipheal.AddressFamily = System.Net.Sockets.AddressFamily.InterNetwork Then
                    GetIPv4Address = ipheal.ToString()
                    Exit For
                End If
            Next
        Catch ex As Exception

        End Try
    End Function

    ''' <summary>
    ''' Updates or adds one entry in the in-memory SettingsTable, matching names without regard to
    ''' case. Nothing is written to disk here. Row 0's name is forced to "0" first, and the scan
    ''' stops at the first row whose name is Nothing, which is where a new entry goes. For rows "0"
    ''' and "THEME", saving "Theme" updates row 1, while saving "Font" fills row 2.
    ''' </summary>
    Public Sub SaveSettings(ByVal SettingsName As String, ByVal SettingsValue As String)
        Dim FileExists As Boolean = False
        Try


            SettingsTable(0, 0) = "0"
            Dim Count As Int64 = 0
            Dim KeyFound As Boolean = False
            For Count = 0 To SettingsTable.GetUpperBound(0)
                If SettingsTable(Count, 0) <> Nothing Then
                    If SettingsName.ToString.ToUpper = SettingsTable(Count, 0).ToString.ToUpper Then
                        KeyFound = True
                        SettingsTable(Count, 1) = SettingsValue.ToString
                        Exit For
                    End If
                Else
                    Exit For
                End If
            Next
            ' If every row is filled, Count ends one past the upper bound, and the write raises an
            ' exception that the Catch reports.
            If Not KeyFound Then
                SettingsTable(Count, 0) = SettingsName.ToString
                SettingsTable(Count, 1) = SettingsValue.ToString
            End If
            System.Windows.Forms.Application.DoEvents()


        Catch Ex As Exception
            MsgBox("Some problems occured on saving settings. " & Ex.Message, MsgBoxStyle.Critical)
        End Try

    End Sub

    ''' <summary>
    ''' Reads every NAME^^^VALUE line of AppSettings.ini into a local array, replaces the value
    ''' whose name matches case-insensitively or appends a new pair, then rewrites the whole file.
    ''' The existing file is first copied to AppSettings_Backup.ini, so the previous contents
    ''' survive a failed rewrite.
    ''' </summary>
    Public Sub SaveSettingsOld(ByVal SettingsName As String, ByVal SettingsValue As String)
        Dim SettingsFileName As String = ""
        Dim DBackupFileName As String = ""
        Dim FileExists As Boolean = False
        Try
            Dim strtext As String = ""
            Dim CntSetting As Int64 = 0
            Const BufferSet As Int64 = 1000
            ' The local array holds 1001 rows, and only columns 0 and 1 are used. A file with more
            ' non-blank lines overflows it, and the outer Catch reports the error.
            Dim Settings(BufferSet, 3) As String
            Settings(0, 0) = "0"
            Dim StrArrRead() As String
            Dim KeyFound As Boolean = False
            Dim CurrentLine As String

            If Not My.Computer.FileSystem.DirectoryExists(System.Windows.Forms.Application.StartupPath & "\Resources") Then
                My.Computer.FileSystem.CreateDirectory(System.Windows.Forms.Application.StartupPath & "\Resources")
            End If
            SettingsFileName = System.Windows.Forms.Application.StartupPath & "\Resources\AppSettings.ini"
            DBackupFileName = System.Windows.Forms.Application.StartupPath & "\Resources\AppSettings_Backup.ini"


            If System.IO.File.Exists(SettingsFileName) Then
                System.IO.File.Copy(SettingsFileName, DBackupFileName, True)
                Dim ReadLoc As New StreamReader(SettingsFileName)
                Do Until ReadLoc.Peek() < 0
                    Try
                        CurrentLine = ReadLoc.ReadLine.ToString
                    Catch ex As Exception
                        CurrentLine = ""
                    End Try
                    ' Blank lines are skipped, so they are dropped from the rewritten file.
                    If Trim(CurrentLine.ToString) = "" Then

                    Else
                        StrArrRead = Split(CurrentLine, "^^^")
                        If StrArrRead.GetUpperBound(0) >= 0 Then
                            Settings(CntSetting, 0) = StrArrRead(0)
                        Else
                            Settings(CntSetting, 0) = ""
                        End If
                        If StrArrRead.GetUpperBound(0) >= 1 Then
                            Settings(CntSetting, 1) = StrArrRead(1)
                        Else
                            Settings(CntSetting, 1) = ""
                        End If

                        If SettingsName.ToString.ToUpper = Settings(CntSetting, 0).ToString.ToUpper Then
                            KeyFound = True
                            Settings(CntSetting, 1) = SettingsValue.ToString
                        End If
                        CntSetting += 1
                    End If
                Loop
                ReadLoc.Close()
                ReadLoc.Dispose()
                System.Windows.Forms.Application.DoEvents()
            Else
                System.IO.File.Create(SettingsFileName).Dispose()
                System.Windows.Forms.Application.DoEvents()
            End If

            If Not KeyFound Then
                Settings(CntSetting, 0) = SettingsName.ToString
                Settings(CntSetting, 1) = SettingsValue.ToString
            End If

            ' Rebuilds the file text, stopping at the first unfilled row. Names are written in
            ' upper case and values are trimmed, so a value's leading or trailing spaces are lost.
            strtext = ""
            CntSetting = 0
            Do
                If Not Settings(CntSetting, 0) = Nothing Then
                    strtext &= Settings(CntSetting, 0).ToString.ToUpper & "^^^" & Settings(CntSetting, 1).ToString.Trim & vbCrLf
                Else
                    Exit Do
                End If
                CntSetting += 1
                If CntSetting > 10000 Then
                    Exit Do
                End If
            Loop
            System.Windows.Forms.Application.DoEvents()
            Try
                Using sw As New StreamWriter(SettingsFileName, False)
                    Try
                        FileExists = True
                        ' WriteLine adds one more line break after the last line. Blank lines are
                        ' ignored on every read, so this does not matter.
                        sw.WriteLine(strtext)
                        System.Windows.Forms.Application.DoEvents()
                    Catch ex As Exception
                        sw.Close()
                        sw.Dispose()
                        System.Windows.Forms.Application.DoEvents()
                    End Try
                    sw.Close()
                    sw.Dispose()
                    System.Windows.Forms.Application.DoEvents()
                End Using

            Catch ex As Exception

            End Try

        Catch Ex As Exception
            MsgBox("Some problems occured on saving settings. " & Ex.Message, MsgBoxStyle.Critical)
        End Try

    End Sub

    ''' <summary>
    ''' Applies the focus colours from My.Settings to the text box. The returned Color is never
    ''' assigned. On error the message is shown, and Resume retries the same statement.
    ''' </summary>
    Public Function textboxgotfocus(ByVal txtbox As TextBox) As Drawing.Color
        On Error GoTo Err
        txtbox.BackColor = My.Settings.MyFocusColor
        txtbox.ForeColor = My.Settings.MyFocusForeColor
        Exit Function
Err:
        MsgBox(Err.Description, MsgBoxStyle.Exclamation)
Resume
    End Function

    ''' <summary>
    ''' Restores the default white background and black text on losing focus.
    ''' </summary>
    Public Function textboxlostfocus(ByVal txtbox As TextBox) As Drawing.Color
        On Error GoTo Err
        txtbox.BackColor = Drawing.Color.White
        txtbox.ForeColor = Drawing.Color.Black
        Exit Function
Err:
        MsgBox(Err.Description, MsgBoxStyle.Exclamation)
Resume
    End Function

    ''' <summary>
    ''' Depth-first search of the tree for the first node whose Name equals text followed by "KEY".
    ''' For example, text "Sales" finds a node named "SalesKEY". Each node is checked before its
    ''' children, and the result is Nothing when no node matches.
    ''' </summary>
    Public Function GetNode(ByVal text As String, ByVal parentCollection As TreeNodeCollection) As TreeNode

        Dim TreeNodeFound As TreeNode = Nothing
        Dim ChildNode As TreeNode
        For Each ChildNode In parentCollection
            If ChildNode.Name = text & "KEY" Then
                TreeNodeFound = ChildNode
            ElseIf ChildNode.GetNodeCount(False) > 0 Then
                TreeNodeFound = GetNode(text, ChildNode.Nodes)
            End If
            If Not TreeNodeFound Is Nothing Then
                Exit For
            End If
        Next
        Return TreeNodeFound

    End Function

    ''' <summary>
    ''' Loads AppSettings.ini into SettingsTable, one row per non-blank line, and reports the
    ''' outcome as a status word. "NoFile" means the file is missing, "FileExists" means it has no
    ''' non-empty line, "DataExists" means at least one line was read, and "ErrorOccurred" means an
    ''' exception was raised.
    ''' </summary>
    Public Function GetAllAppSettingsFromFile() As String
        Try
            GetAllAppSettingsFromFile = ""
            Dim SettingsFileName As String

            ' Only the rows read from the file are overwritten. Rows beyond them keep whatever
            ' they held before, and row 0 stays "0" when the file holds no data.
            SettingsTable(0, 0) = "0"
            Dim CntSetting As Int64 = 0

            Dim StrArrRead() As String
            Dim CurrentLine As String

            SettingsFileName = System.Windows.Forms.Application.StartupPath & "\Resources\AppSettings.ini"

            If System.IO.File.Exists(SettingsFileName) Then
                GetAllAppSettingsFromFile = "FileExists"
                Dim LogVarFileName As String
                Try
                    LogVarFileName = System.Windows.Forms.Application.StartupPath & "\Resources\AppSettings_Read_" & Now.ToString.Replace("/", "").Replace("-", "").Replace(":", "").Replace(".", "").Replace(" ", "") & ".ini"
                    System.Windows.Forms.Application.DoEvents()
                Catch ex As Exception

                End Try

                Using sw As System.IO.StreamReader = System.IO.File.OpenText(SettingsFileName)
                    Do Until sw.EndOfStream
                        Dim gtyp As String = sw.ReadLine
                        ' A line of only spaces still sets "DataExists", but the trim test below
                        ' keeps it out of the table.
                        If gtyp <> "" Then
                            GetAllAppSettingsFromFile = "DataExists"
                        Else
                            Continue Do
                        End If
                        CurrentLine = gtyp
                        If Trim(CurrentLine.ToString) = "" Then

                        Else
                            StrArrRead = Split(CurrentLine, "^^^")
                            If StrArrRead.GetUpperBound(0) >= 0 Then
                                SettingsTable(CntSetting, 0) = StrArrRead(0)
                                If StrArrRead.GetUpperBound(0) > 0 Then
                                    SettingsTable(CntSetting, 1) = StrArrRead(1)
                                Else
                                    SettingsTable(CntSetting, 1) = ""
                                End If
                            Else
                                SettingsTable(CntSetting, 0) = ""
                            End If
                            CntSetting += 1
                        End If
                    Loop
                End Using
            Else
                GetAllAppSettingsFromFile = "NoFile"
            End If

        Catch ex As Exception
            Return "ErrorOccurred"
        End Try

    End Function


    ''' <summary>
    ''' Returns the value stored for SettingsName in the in-memory table, matched
    ''' case-insensitively, or an empty string. Reaching a row whose name is Nothing raises an
    ''' exception, which the Catch also turns into an empty string, so the search ends at the first
    ''' unfilled row.
    ''' </summary>
    Public Function GetSettings(ByVal SettingsName As String) As String
        Try
            Dim Count As Int64 = 0
            For Count = 0 To SettingsTable.GetUpperBound(0)
                If SettingsName.ToString.ToUpper = SettingsTable(Count, 0).ToString.ToUpper Then
                    Return SettingsTable(Count, 1)
                End If
            Next
            Return ""
        Catch Ex As Exception
            Return ""
        End Try

    End Function

    ''' <summary>
    ''' Looks up one setting by re-reading AppSettings.ini on every call, without using
    ''' SettingsTable.
    ''' </summary>
    Public Function GetSettingsOld(ByVal SettingsName As String) As String
        Dim Settings(1000, 3) As String
        Settings(0, 0) = "0"

        Dim StrArrRead() As String
        Dim CurrentLine As String
        Dim CntSetting As Int64 = 0

        Dim SettingsFileName As String = System.Windows.Forms.Application.StartupPath & "\Resources\AppSettings.ini"

        If System.IO.File.Exists(SettingsFileName) Then

            Using sw As New StreamReader(SettingsFileName)
                Do Until sw.Peek() < 0
                    CurrentLine = sw.ReadLine.ToString
                    If Trim(CurrentLine.ToString) = "" Then

                    Else
                        StrArrRead = Split(CurrentLine, "^^^")
                        If StrArrRead.GetUpperBound(0) >= 0 Then
                            Settings(CntSetting, 0) = StrArrRead(0)
                            If StrArrRead.GetUpperBound(0) > 0 Then
                                Settings(CntSetting, 1) = StrArrRead(1)
                            Else
                                Settings(CntSetting, 1) = ""
                            End If
                        Else
                            Settings(CntSetting, 0) = ""
                        End If
                        If SettingsName.ToString.ToUpper = Settings(CntSetting, 0).ToString.ToUpper Then
                            GetSettingsOld = Settings(CntSetting, 1)
                            ' Exit Do leaves CntSetting on the matching row, so the Return below
                            ' gives that row's value.
                            Exit Do
                        End If
                        CntSetting += 1
                    End If
                Loop
                sw.Close()
                sw.Dispose()
            End Using

        End If
        ' When nothing matched, CntSetting points at the unfilled row after the last one read,
        ' whose value is Nothing, so an empty string is returned.
        If Not Settings(CntSetting, 1) Is Nothing Then
            Return Settings(CntSetting, 1)
        Else
            Return ""
        End If

    End Function

    ''' <summary>
    ''' Changes the system date and time by shelling a hidden batch file that passes its first
    ''' argument to DATE and its second to TIME. The batch file is created once on the C: drive and
    ''' reused on later calls.
    ''' </summary>
    Public Sub SetDateTime(ByVal StrDate As Date, ByVal Strtime As String)
        Dim clsFileOpr As New ClsFileOperation
        If Not My.Computer.FileSystem.FileExists("c:\Date.bat") Then
            clsFileOpr.FileOperation("c:\Date.bat", False, "Date %1" & vbNewLine & "Time %2", False)
        End If
        ' The date is passed in dd/MM/yy form as %1, and the formatted time string as %2.
        Shell("c:\date.bat " & Format(StrDate, "dd/MM/yy") & " " & Format(Strtime, "HH:nn:ss"), AppWinStyle.Hide)
    End Sub


End Module
