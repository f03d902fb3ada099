' Shared helpers for the main module: licence registration against the startup database, decoding
' a registration date from an authorisation code, checking whether the SQL Server instance is on
' this computer, splitting batch codes, backing taxes out of a rate, writing the user activity
' log, Enter-as-Tab key handling and an internet reachability probe. ClientRegistrationProcess is
' the most involved: it reads tblClientRegn, updates the shared DCSApp state and the explorer
' form, and may rewrite the registration row. The other helpers are independent, and every SQL
' text doubles single quotes inside its string literals.
Imports BizDllHw.Functions
Imports Gma.QrCodeNet.Encoding
Imports System.Data.SqlClient
Imports PJLControls.GlobalEnums
Imports System.IO
Imports System.Drawing.Printing
Imports System.Runtime.InteropServices
Imports System.Windows.Forms
Imports System.Net

Partial Module mdlMain

    ''' <summary>
    ''' Returns True when the stored registration row's auth code, or else the caller's AuthCode,
    ''' matches the code the registration library computes from the CD key. Only the first 23
    ''' characters are compared. If neither the key nor a matching row is present, it returns False
    ''' without writing anything. A match on the caller's code rewrites this machine's registration
    ''' row.
    ''' </summary>
    Private Function ClientRegistrationProcess(ByVal CdKey As String, ByVal AuthCode As String) As Boolean
        Dim DcsAuthCode As String
        Dim WarningStartDate As Date
        Try
            ' The warning date starts at a far-future sentinel, so no warning is shown unless a
            ' registration row sets an earlier one.
            WarningStartDate = "01-Jan-2050"
            DCSApp.WarningStartDate = WarningStartDate
            If DCSApp.ClientID = "DEFAULT" Then
            End If

            Dim objSQLControl As New sqlControl
            ' When a key is supplied, the system id and expected auth code are computed from it up
            ' front. This lets the fallback comparison further down work even if no row is found.
            If Trim(CdKey) <> "" Then
                DCSApp.strRegCode = DCSApp.RegDll.GETSYSTEMid(33, UCase(CdKey))
                DcsAuthCode = (DCSApp.RegDll.ProcessRegistration6("5550123456", DCSApp.strRegCode, 33, Format("12/Dec/2025", "ddmmyy"), UCase(Trim(CdKey)), Format(Now, "ddmmyy")))
                DCSApp.strAuthCode = DcsAuthCode

            End If

            ' With a key, the row is looked up by key and client; without one, by client and this
            ' computer's name.
            If CdKey <> "" Then
                objSQLControl.Open("Select * from dcsstartup.dbo.tblClientRegn where Cdkey='" & Replace(CdKey, "'", "''") & "' and clientID='" & Replace(DCSApp.ClientID, "'", "''") & "' ")
            Else
                objSQLControl.Open("Select * from dcsstartup.dbo.tblClientRegn where clientID='" & Replace(DCSApp.ClientID, "'", "''") & "' and SystemName='" & Replace(DCSApp.StrComputerName, "'", "''") & "'")
            End If

            ' The outstanding amount and details are copied to the explorer form's label and to
            ' DCSApp only when the amount column is not null.
            If Not objSQLControl.eof Then
                If Not IsDBNull(objSQLControl("OutstandingAmt")) Then
                    frmExplorer.lblOutstanding.Text = "Outstanding Amt : " & IIf(IsDBNull(objSQLControl("OutstandingAmt")), 0, objSQLControl("OutstandingAmt"))
                    frmExplorer.lblOutstanding.Tag = IIf(IsDBNull(objSQLControl("OutstandingDetails")), "", objSQLControl("OutstandingDetails"))
                    DCSApp.OutstandingAmt = IIf(IsDBNull(objSQLControl("OutstandingAmt")), 0, objSQLControl("OutstandingAmt"))
                    DCSApp.OutstandingDetails = IIf(IsDBNull(objSQLControl("OutstandingDetails")), "", objSQLControl("OutstandingDetails"))
                End If
                ' The key is taken from the found row, so a lookup by computer name still gives a
                ' key to recompute the auth code from.
                CdKey = objSQLControl("CdKey")
                DCSApp.CDKEY = objSQLControl("CdKey")

                DCSApp.strRegCode = DCSApp.RegDll.GETSYSTEMid(33, UCase(CdKey))

                DcsAuthCode = (DCSApp.RegDll.ProcessRegistration6("5550123456", DCSApp.strRegCode, 33, Replace("12/12/2025", "/", ""), UCase(Trim(CdKey)), Format(Now, "ddmmyy")))
                DCSApp.strAuthCode = DcsAuthCode
                ' On a match, the function sets the warning and block dates and exits early. The
                ' caller-supplied AuthCode is not used on this path.
                If Mid(objSQLControl("AuthCode"), 1, 23) = Mid(DcsAuthCode, 1, 23) Then
                    ClientRegistrationProcess = True
                    If Not IsDBNull(objSQLControl("CDKey")) Then
                        CType(frmExplorer.lblCDKey, Control).Tag = objSQLControl("CDKey")
                        DCSApp.CDKEY = objSQLControl("CDKey")
                    End If

                    ' Blank dates, and dates before the year 2000, are replaced by the far-future
                    ' sentinel, which leaves warnings and blocking off.
                    If CStr(objSQLControl("WarningStartDate")) = "" Then
                        WarningStartDate = "01-Jan-2050"
                    Else
                        WarningStartDate = CDate(objSQLControl("WarningStartDate"))
                    End If
                    If CStr(objSQLControl("BlockStartDate")) = "" Then
                        DCSApp.BlockStartDate = "01-Jan-2050"
                    Else
                        DCSApp.BlockStartDate = CDate(objSQLControl("BlockStartDate"))
                    End If
                    If WarningStartDate < "01-Jan-2000" Then
                        WarningStartDate = "01-Jan-2050"
                    End If
                    If DCSApp.BlockStartDate < "01-Jan-2000" Then
                        DCSApp.BlockStartDate = "01-Jan-2050"
                    End If

                    ' DCSApp.BlockMessage is only set once the application date reaches the block
                    ' start date. The warning message box is shown on every call once the
                    ' application date reaches the warning start date.
                    If DCSApp.AppDate >= DCSApp.BlockStartDate Then
                        DCSApp.BlockMessage = objSQLControl("blockMessage")
                    End If
                    If DCSApp.AppDate >= WarningStartDate Then
                        MessageBox.Show(objSQLControl("WarningMessage"), "WaringMessage", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    End If
                    Exit Function

                Else
                    ' A stored code that does not match falls through to the comparison with the
                    ' caller's AuthCode below.
                    ClientRegistrationProcess = False
                End If
            Else
                ClientRegistrationProcess = False
                ' With no row and no key there is nothing to validate against, so the function
                ' stops here.
                If CdKey = "" Then
                    ClientRegistrationProcess = False
                    Exit Function
                End If
            End If

            ' Before the update runs, existing rows for this computer name or this key are
            ' deleted.
            If Mid(DcsAuthCode, 1, 23) = Mid(AuthCode, 1, 23) Then
                objSQLControl.Execute(" delete from DCSStartup.dbo.tblClientRegn where systemname='" & Replace(DCSApp.StrComputerName, "'", "''") & "' or CDkey='" & Replace(CdKey, "'", "''") & "'")
                objSQLControl.Execute(" Update dcsstartup.dbo.tblClientRegn set systemname='" & Replace(DCSApp.StrComputerName, "'", "''") & "',REGNCODE ='" & Replace(DCSApp.strRegCode, "'", "''") & "', AUTHCODE ='" & Replace(AuthCode, "'", "''") & "' where Cdkey='" & Replace(CdKey, "'", "''") & "' and clientID='" & Replace(DCSApp.ClientID, "'", "''") & "' ")

                ' When sqlControl's RecordCount is zero after the update, a fresh row is inserted.
                ' It records the hard disk, CPU and motherboard identifiers from the registration
                ' library, together with the key, computer name, registration code, auth code and
                ' client.
                If objSQLControl.RecordCount = 0 Then
                    objSQLControl.Execute(" delete from DCSStartup.dbo.tblClientRegn where systemname='" & Replace(DCSApp.StrComputerName, "'", "''") & "' or CDkey='" & Replace(CdKey, "'", "''") & "'")
                    objSQLControl.Execute(" INSERT INTO DCSStartup.dbo.tblClientRegn " & _
                                       "( [HDS], [CPS], [MBS], [CDKEY], [SYSTEMNAME], [REGNCODE], [AUTHCODE], [CLIENTID]) " & _
                                       "VALUES( " & _
                                       "'" & Replace(DCSApp.RegDll.GetHDDSerial, "'", "''") & "'," & _
                                       "'" & Replace(DCSApp.RegDll.CpuId, "'", "''") & "'," & _
                                       "'" & Replace(DCSApp.RegDll.MbSerialNumber, "'", "''") & "'," & _
                                       "'" & Replace(CdKey, "'", "''") & "'," & _
                                       "'" & Replace(DCSApp.StrComputerName, "'", "''") & "'," & _
                                       "'" & Replace(DCSApp.strRegCode, "'", "''") & "'," & _
                                       "'" & Replace(AuthCode, "'", "''") & "'," & _
                                       "'" & Replace(DCSApp.ClientID, "'", "''") & "'" & _
                                       ")")
                End If
                ClientRegistrationProcess = True
            Else
                ClientRegistrationProcess = False
            End If
        Catch ex As Exception
            ' The string "False" converts to the Boolean False.
            ClientRegistrationProcess = "False"
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Function
        End Try
    End Function

    ''' <summary>
    ''' The authorisation code is split on "-". The sixth segment is decoded with the CD key, and
    ''' the result is returned as "xx/xx/xx" from its first six characters, for example "123456"
    ''' becomes "12/34/56". A non-numeric decode gives "". An exception shows a message and returns
    ''' Nothing.
    ''' </summary>
    Public Function ValidateLicenseRegdate(ByVal cdkey As String, ByVal Authcode As String) As String
        Dim ConvertDate As String
        Dim dllconvert As BizDllHw.Functions
        Dim mobidlls() As String
        Dim datestr As String


        Try
            dllconvert = New BizDllHw.Functions

            mobidlls = Split(Authcode, "-")

            ' Codes with fewer than six segments are not decoded.
            If UBound(mobidlls) > 4 Then
                datestr = dllconvert.DateEncDec(cdkey, mobidlls(5))

            End If


            If IsNumeric(datestr) Then
                ConvertDate = Mid(datestr, 1, 2) & "/" & Mid(datestr, 3, 2) & "/" & Mid(datestr, 5, 2)
                ValidateLicenseRegdate = ConvertDate


            Else

                ValidateLicenseRegdate = ""

            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try


    End Function

    ''' <summary>
    ''' Checks whether the server name begins, case-insensitively, with this computer's name
    ''' followed by a backslash. For example, "pc1\SQLEXPRESS" on computer "PC1" matches. A bare
    ''' server name without an instance part does not match. With BlnISServer True the result is
    ''' True on a match; with False the result is inverted.
    ''' </summary>
    Public Function CheckSqlServerNameComputerName(ByVal BlnISServer As Boolean) As Boolean
        CheckSqlServerNameComputerName = False
        Try
            If BlnISServer Then
                If Mid(DCSApp.SqlServerName, 1, Len(DCSApp.StrComputerName & "\")).ToUpper = (DCSApp.StrComputerName & "\").ToUpper Then
                    CheckSqlServerNameComputerName = True
                Else
                    CheckSqlServerNameComputerName = False
                End If
            Else
                If Mid(DCSApp.SqlServerName, 1, Len(DCSApp.StrComputerName & "\")).ToUpper = (DCSApp.StrComputerName & "\").ToUpper Then
                    CheckSqlServerNameComputerName = False
                Else
                    CheckSqlServerNameComputerName = True
                End If

            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Function
        End Try
    End Function

    Public Function GetbatchCodefrombatchMRP(ByVal batchcode As String) As String
        On Error GoTo L0
        If InStr(1, batchcode, "@", vbTextCompare) > 0 Then
            Dim ArrBatchCode() As String
            ArrBatchCode = Split(batchcode, "@")
            GetbatchCodefrombatchMRP = ArrBatchCode(0)
        Else
            GetbatchCodefrombatchMRP = batchcode
        End If
        Exit Function
L0:
        MsgBox(Err.Description, MsgBoxStyle.Exclamation)
    End Function
    ''' <summary>
    ''' Removes taxes from an inclusive rate in two stages. First it divides by 1 plus the tax rate
    ''' plus astPer percent of that tax. Then it divides by 1 plus the duty rate plus the two cesses
    ''' taken as percentages of the duty. For example, Rate 112, TaxPer 10 and astPer 20 give a
    ''' divisor of 1.12 and a result of 100; with EdPer 0 the second divisor is 1.
    ''' </summary>
    Public Function GetRateExclusive(ByVal Rate As Double, ByVal TaxPer As Double, ByVal astPer As Double, Optional ByVal EdPer As Double = 0.0, Optional ByVal Edcess1 As Double = 0.0, Optional ByVal Edcess2 As Double = 0.0) As Double
        Dim GetRateExclusiveAST As Double
        Dim GetRateExclusiveNonAST As Double
        GetRateExclusiveAST = (Rate / (1 + (TaxPer / 100) + ((TaxPer * astPer) / 10000)))
        GetRateExclusiveNonAST = GetRateExclusiveAST / (1 + (EdPer / 100) + ((EdPer * (Edcess1 + Edcess2)) / 10000))
        GetRateExclusive = GetRateExclusiveNonAST
    End Function


    ''' <summary>
    ''' Writes one audit row through dbo.fnInsertUserLog. Strings are quoted with single quotes
    ''' doubled, while numbers and the user id are placed unquoted. Failures are shown in a message
    ''' box and are not rethrown.
    ''' </summary>
    Public Sub writeuserlog(ByVal useractivity As UserActivity, ByVal NewData As String, ByVal OldData As String, ByVal ActionDescription As String, ByVal VchTypeId As Integer, ByVal ParentVchTypeId As Integer, ByVal UniqueField As String, ByVal RefID As Integer, ByVal WindowName As String)
        Dim useractivity_Str As String
        Try
            Dim obj As New sqlControl
            ' An activity not listed here leaves the string Nothing, which concatenates as an
            ' empty value.
            Select Case useractivity
                Case UserActivity.new_Entry
                    useractivity_Str = "Insert"

                Case UserActivity.UpdateEntry
                    useractivity_Str = "Update"

                Case UserActivity.Delete_Entry
                    useractivity_Str = "Delete"
                Case UserActivity.CancelEntry
                    useractivity_Str = "Cancel"

                Case UserActivity.DisplayWindow
                    useractivity_Str = "Dislpay"

                Case UserActivity.Printinvoice
                    useractivity_Str = "Print"

                Case UserActivity.DateChange
                    useractivity_Str = "DateChanged"

                Case UserActivity.WaitForAuthorisation
                    useractivity_Str = "Authorisation"

                Case UserActivity.LoggedIn
                    useractivity_Str = "LoggedIn"

                Case UserActivity.Loggedout
                    useractivity_Str = "Loggedout"

            End Select
            obj.Execute(" exec dbo.fnInsertUserLog  '" & NewData.Replace("'", "''") & "','" & OldData.Replace("'", "''") & "','" & _
                                useractivity_Str & "','" & ActionDescription.Replace("'", "''") & "', " & _
                                VchTypeId & " ," & _
                                ParentVchTypeId & ", '" & _
                                Replace(UniqueField, "'", "''") & "' , " & _
                                RefID & ", " & _
                                DCSApp.strUserID & " ,'" & _
                                DCSApp.StrComputerName.Replace("'", "''") & "','" & _
                                WindowName.Replace("'", "''") & "'")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "WrituserLog")
        End Try
    End Sub
    ''' <summary>
    ''' Call from a KeyDown handler. Enter sends Tab to move focus forward, and the IMENonconvert
    ''' key sends Shift+Tab to move back. SendKeys targets whichever window is active.
    ''' </summary>
    Public Sub KeyDownCode(ByRef e As System.Windows.Forms.KeyEventArgs)
        Try
            If e.KeyCode = System.Windows.Forms.Keys.Enter Then
                SendKeys.Send("{TAB}")
            ElseIf e.KeyCode = Keys.IMENonconvert Then
                SendKeys.Send("{SHIFT}+{TAB}")
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "KeyDownCode")
        End Try
    End Sub

    ''' <summary>
    ''' Returns True only when a request to the vendor portal gets a response. Any exception,
    ''' including the WebException raised for an error status or a timeout, returns False.
    ''' </summary>
    Public Function IsConnectionAvailable() As Boolean
        Dim objUri As New Uri("https://www.vendor-portal.example/")
        Dim objWebReq As System.Net.WebRequest
        objWebReq = System.Net.WebRequest.Create(objUri)
        Dim objResp As System.Net.WebResponse
        Try
            objResp = objWebReq.GetResponse
            ' The response is closed so its connection is released.
            objResp.Close()
            objResp = Nothing
            Return True
        Catch ex As Exception
            objResp = Nothing
            objWebReq = Nothing
            Return False
        End Try
    End Function


End Module
