' Holds shared helpers for the main module: an amount-rounding routine that returns formatted
' text, toast and balloon notification launchers, a builder for an SQL fragment, and routines that
' read and update payment request tables through sqlControl. RoundOffAmount picks a mode and a
' step, and calls SplitDecimal to turn the step into hundredths. The payment routines share one
' pattern. Each reads the newest matching row for a CD key, then looks up a payment row by that
' key, and for mobile reporting also by the phone number stored as Regcode. Each then returns an
' id or status text, or writes a status change back. Text placed inside SQL has its single quotes
' doubled.
Imports System.Reflection
Imports System.Runtime.InteropServices.Marshal

Partial Module mdlMain


#Region "Common Functions"

#Region "Format & Validations"
    ''' <summary>
    ''' Rounds Amount to a step of MinRndLimit and formats it with DecPlc decimals, returning text.
    ''' The mode is 0 up, 1 normal, 2 down, 3 up/down or 4 default.
    ''' </summary>
    Public Function RoundOffAmount(Amount As Double, Optional NoneNormalUpDown0123 As Integer = 4, Optional MinRndLimit As Double = 0, Optional DecPlc As Integer = 2) As String
        ' Any runtime error skips only the failing statement, so the result keeps whatever was
        ' last assigned, which may be nothing.
        On Error Resume Next
        Dim sts As String
        Dim LCLAmount As Double, DecString As String, DecPart As String, Flag As Double
        Dim LESS As Double, Less2 As Double, MinRndP As Long
        Dim DefMinRndLimit As Double
        DefMinRndLimit = MinRndLimit
        ' A zero step means a step of 0.5.
        If MinRndLimit = 0 Then MinRndLimit = 0.5
        ' Builds the format pattern: DecPlc 2 gives "#0.00", and DecPlc 0 gives "#0" with no
        ' decimal point.
        DecString = "#0" & IIf(DecPlc > 0, ".", "") & Replace(Space(DecPlc), " ", "0")

        ' The default mode ignores the DecPlc and MinRndLimit that were passed. It always does
        ' normal rounding to a 0.5 step with two decimals.
        If NoneNormalUpDown0123 = 4 Then
            NoneNormalUpDown0123 = 1 '0 =UP 1= NORMAL 2=DOWN, 3=UP|DOWN AS APPLICABLE 4=default NONE
            DecString = "#0.00"
            MinRndLimit = "0.50"
        End If


        ' Zero comes back as "0", not "0.00".
        If Amount = 0 Then
            RoundOffAmount = 0
        Else
            ' DecPart holds the fraction scaled to DecPlc digits, so 12.37 with DecPlc 2 gives
            ' about 37.
            DecPart = (Val(Amount) - Int(Val(Amount))) * 10 ^ DecPlc
            ' With a step below 5, whole amounts return unformatted, so 12 gives "12". Larger
            ' steps go on so whole amounts can still move to a multiple of the step.
            If MinRndLimit < 5 And DecPart = 0 Then
                RoundOffAmount = Amount
            Else
                Select Case NoneNormalUpDown0123
                    Case 0 'UP
                        ' Mode 0 only formats, so Format's own rounding to DecPlc decimals decides
                        ' the result.
                        RoundOffAmount = Format(Amount, DecString)
                    Case 1 'NORMAL
                        DecPart = (Val(Amount) - Int(Val(Amount))) * 10 ^ DecPlc
                        ' LCLAmount is the text before the decimal point. The zero-fraction check
                        ' above means the point is present.
                        LCLAmount = Left(Amount, InStr(1, CStr(Amount), ".") - 1)

                        If DecPart = 0 Then
                            RoundOffAmount = Amount
                        Else
                            ' Turns the step into hundredths, so 0.5 gives MinRndP 50. The whole
                            ' part goes into a literal and is discarded.
                            Call SplitDecimal(MinRndLimit, 0, MinRndP, 2)
                            If MinRndLimit < 1 Then
                                ' Walks the steps MinRndP, 2×MinRndP and so on up to
                                ' 1/MinRndLimit. The first step above DecPart brackets it, and the
                                ' bracket's midpoint picks the lower or upper edge. With step 0.5,
                                ' 12.37 falls in 0–50 and 37 is past the midpoint 25, so the
                                ' result is "12.50". 12.20 gives "12.00", and 12.80 falls in
                                ' 50–100 and gives "13.00".
                                For I As Double = 1 To Val(1 / MinRndLimit)
                                    If Val(DecPart) < Val(MinRndP * I) Then
                                        Dim Lower As Integer = Val(MinRndP * (I - 1))
                                        Dim Upper As Integer = Val(MinRndP * I)
                                        If Lower + (MinRndP / 2) > DecPart Then
                                            Less = Lower / 100
                                        Else
                                            Less = Upper / 100
                                        End If
                                        Exit For
                                    End If
                                Next
                                RoundOffAmount = Format(LCLAmount + Less, DecString)
                            Else
                                ' Steps of 1 and 2 both round to the nearest whole unit: 50
                                ' hundredths or more adds 1.
                                If MinRndLimit = 1 Then
                                    If DecPart >= 50 Then
                                        Less = 1
                                    ElseIf DecPart < 50 Then
                                        Less = 0
                                    End If
                                    RoundOffAmount = Format(LCLAmount + Less, DecString)
                                ElseIf MinRndLimit = 2 Then
                                    If DecPart >= 50 Then
                                        Less = 1
                                    ElseIf DecPart < 50 Then
                                        Less = 0
                                    End If
                                    RoundOffAmount = Format(LCLAmount + Less, DecString)
                                Else
                                    ' Any other step above 1 only formats the amount.
                                    RoundOffAmount = Format(Amount, DecString)
                                End If
                            End If
                        End If
                    Case 2 'DOWN
                        ' CInt rounds the scaled fraction to a whole count.
                        DecPart = CInt((Val(Amount) - Int(Val(Amount))) * 10 ^ DecPlc)
                        If DecPart = 0 Then
                            ' Gives a whole amount a tiny fraction so its text has a decimal point
                            ' for the Left/InStr cut below, so 120 becomes 120.0000000001.
                            Amount = Amount & ".0000000001"
                        End If
                        LCLAmount = Left(Amount, InStr(1, CStr(Amount), ".") - 1)
                        ' Steps above 1 work on the quotient Amount/step. With step 10, 123.4
                        ' gives sts "12.34" and a remainder of 3.4, which is at least 1. The
                        ' shortfall 6.6 is added, giving "130.00".
                        If MinRndLimit > 1 Then

                            sts = Format(Amount / MinRndLimit, DecString)
                            Flag = IIf(Format(Amount - (Int(sts) * MinRndLimit), DecString) >= 1, 1, 0)
                            If Flag <> 0 Then
                                RoundOffAmount = Format(Amount + (MinRndLimit - (Amount - (Int(sts) * MinRndLimit))), DecString)
                            Else
                                ' For remainders under 1, a quotient with a fraction moves up one
                                ' multiple: 120.5 gives sts "12.05" and then 10×13, which is
                                ' "130.00". A whole 120 has a quotient with no fraction and stays
                                ' "120.00".
                                If InStr(1, sts, ".", vbTextCompare) > 0 Then
                                    RoundOffAmount = Format((MinRndLimit) * (Int(sts) + IIf((sts - Int(sts)) > 0, 1, 0)), DecString)
                                Else
                                    RoundOffAmount = Format(LCLAmount, DecString)
                                End If
                            End If
                        Else
                            sts = Format(Amount / MinRndLimit, DecString)
                            Flag = "0." & Mid(Val(sts), InStr(Val(sts), ".") + 1, Len(sts) - InStr(Val(sts), "."))
                            If InStr(1, sts, ".", vbTextCompare) > 0 Then
                                ' Adds the step or twice the step to the whole part, depending on
                                ' whether "0." joined to DecPart is below the step. With step 0.5,
                                ' 12.30 gives "12.50" and 12.70 gives "13.00". If sts has no
                                ' decimal point, as with DecPlc 0, nothing is assigned here.
                                RoundOffAmount = Format(LCLAmount + IIf(("0." & DecPart) < MinRndLimit, MinRndLimit, MinRndLimit * 2), DecString)
                            End If
                        End If
                    Case 3 'UP|DOWN
                        DecPart = CInt((Val(Amount) - Int(Val(Amount))) * 10 ^ DecPlc)
                        If DecPart = 0 Then
                            Amount = Amount & ".0000000001"
                        End If
                        LCLAmount = Left(Amount, InStr(1, CStr(Amount), ".") - 1)
                        If DecPart = 0 Then
                            Amount = Amount - 0.0000000001
                        End If
                        If MinRndLimit > 1 Then
                            ' With step 10, 123.4 has a remainder of 3.4, which is at least 1. The
                            ' result subtracts Amount Mod 10, giving "120.00".
                            sts = Format(Amount / MinRndLimit, IIf(DecPart = 0, "00.00", DecString))
                            Flag = IIf(Format(Amount - (Int(sts) * MinRndLimit), DecString) >= 1, 1, 0)
                            If Flag <> 0 Then
                                RoundOffAmount = Format(Math.Round(Amount - (Amount Mod MinRndLimit), 0), DecString)
                            Else
                                If InStr(1, sts, ".", vbTextCompare) > 0 Then
                                    RoundOffAmount = Format(MinRndLimit * (Int(sts) + IIf(sts - Int(sts) > 0, 0, 1)), DecString)
                                Else
                                    RoundOffAmount = Format(LCLAmount, DecString)
                                End If
                            End If
                            If Format(Amount - (Int(sts) * MinRndLimit), DecString) = 0 Then
                                RoundOffAmount = Format(LCLAmount, DecString)
                            End If
                        Else
                            sts = Format(Amount / MinRndLimit, DecString)
                            Flag = "0." & Mid(Val(sts), InStr(Val(sts), ".") + 1, Len(sts) - InStr(Val(sts), "."))
                            If InStr(1, sts, ".", vbTextCompare) > 0 Then
                                ' For steps of 1 or less, a fraction at or below the step keeps
                                ' the whole part, and a larger one adds one step. With step 0.5,
                                ' 12.30 gives "12.00" and 12.70 gives "12.50".
                                RoundOffAmount = Format(LCLAmount - IIf(Val(("0." & DecPart)) <= MinRndLimit, 0, -MinRndLimit), DecString)
                            End If
                        End If
                    Case 4 'NONE
                End Select
            End If
        End If
    End Function

    ''' <summary>
    ''' Splits number text at the decimal point. The whole part is the text before the point, and
    ''' the fractional part is the fraction scaled by 10^DecimalCount, so "2.75" with 2 gives "2"
    ''' and "75". With no point, the fraction is 0 and the whole part is CInt(number).
    ''' </summary>
    Public Sub SplitDecimal(ByVal number As String, ByRef wholePart As String, ByRef fractionalPart As String, ByVal DecimalCount As Integer)
        If InStr(number, ".") > 0 Then
            fractionalPart = (Val(number) - Int(Val(number))) * 10 ^ DecimalCount
            wholePart = Left(number, InStr(1, number, ".") - 1)
        Else
            fractionalPart = 0
            wholePart = CInt(number)
        End If
    End Sub


#End Region

    ''' <summary>
    ''' Opens a non-modal toast form that shows Message under Title. DelayMlSeconds goes to the
    ''' form's constructor, and the height is fixed at 100.
    ''' </summary>
    Public Sub NotifyIcon(ByVal Title As String, ByVal Message As String, Optional ByVal DelayMlSeconds As Long = 5000)
        Static Incr As Integer
        Dim tf As frmToastForm
        Incr = Incr + 1
        tf = New frmToastForm(DelayMlSeconds, Message, Title)
        tf.Height = 100
        tf.Show()
    End Sub

    Public Sub NotifyasBaloon(ByVal title As String, message As String)
        Try
            Dim notifier As New notifier()
            notifier.shownotification(title, message)
        Catch ex As Exception
            ' On failure, shows one message box with title, message and error text joined without
            ' separators.
            MsgBox(title + message + ex.Message)
        End Try

    End Sub


    Public Function ReplaceRetr(Expression As String) As Object
        ' Wraps Expression in a dbo.Pack_Receive call after doubling its single quotes. The caller
        ' places the returned text inside a larger statement.
        ReplaceRetr = " dbo.Pack_Receive(N'<PACK_KEY>', " & Replace(Expression, "'", "''") & ") "
    End Function

    ''' <summary>
    ''' Returns the id of the CD key's open payment request row, creating that row when none exists,
    ''' and stores the id in DCSApp.UniqueKey. An open row has status WaitingForPayment and no
    ''' payment id, date, time or response. Returns 0 when no row is found or any error occurs.
    ''' </summary>
    Public Function GetMyUniqueID(CDKey As String) As Long
        Try
            Dim sqlc As New sqlControl("Data Source=" & My.Settings.OnlineServerName & ";Initial Catalog=DCSONLINE;User ID=sa;password=<DB_PASSWORD>", True)
            Dim sqlOD As New sqlControl("Data Source=" & My.Settings.OnlineServerName & ";Initial Catalog=DCSONLINE;User ID=sa;password=<DB_PASSWORD>", True)
            Dim strOutstandDetails As String
            sqlc.Open("Select top 1 id From tblPaymentDetails Where paymentid is null and dateofpayment is null and paymenttime is null and responsetext is null and status='WaitingForPayment' and CDKey='" + Replace(CDKey, "'", "''") + "'")
            If sqlc.eof Then
                sqlOD.Open("SELECT  CDKey,DealerID,OutstandAmount,OutstandDetails   FROM    tblClientDetails  WHERE     (tblClientDetails.CDKey IN ('" & Replace(CDKey, "'", "''") & "')) order by cdkey")
                ' If there is no client row, strOutstandDetails stays Nothing. The .Replace call
                ' in the insert then throws, and the Catch returns 0.
                If Not sqlOD.eof Then strOutstandDetails = sqlOD("OutstandDetails")
                ' The new row gets Vchtypeid 3, the amount from DCSApp.VersionAmt and the client's
                ' outstanding details in RegCode. It also gets requester text built from the
                ' company code and computer name, and today's date as dd-MMM-yyyy text.
                sqlc.Execute("Insert into tblPaymentDetails (Vchtypeid,Vchtype,CDKey,Amount,Status,RequestFrom,DealerID,RequestDate,RegCode,UserName) values (3,'PendingPayment','" & Replace(CDKey, "'", "''") & "', " & DCSApp.VersionAmt & ",'WaitingForPayment','Request by User Company: " & Replace(DCSApp.CompanyCode, "'", "''") & ";   Computer:" & Replace(DCSApp.StrComputerName, "'", "''") & "'," & Val(sqlc("DealerID")) & ",'" & CStr(Today.ToString("dd-MMM-yyyy")) & "','" & strOutstandDetails.Replace("'", "''") & "','" & Replace(DCSApp.UserName, "'", "''") & "')")

                ' Runs the same lookup again so the new row's id can be read back.
                sqlc.Open("Select top 1 id From tblPaymentDetails Where paymentid is null and dateofpayment is null and paymenttime is null and responsetext is null and status='WaitingForPayment' and CDKey='" + Replace(CDKey, "'", "''") + "'")

            End If
            If Not sqlc.eof Then
                DCSApp.UniqueKey = sqlc("id")
                GetMyUniqueID = sqlc("id")
            Else
                GetMyUniqueID = 0
            End If
        Catch ex As Exception
            GetMyUniqueID = 0
        End Try
    End Function


    ''' <summary>
    ''' Takes the CD key's newest mobile reporting row whose PaymentRequestStatus is 1, then finds
    ''' the newest type-7 payment row whose Regcode is that mobile number. If that row's id is not
    ''' "0", it marks the payment Done and resets the pending flag to 0 for that key and number.
    ''' </summary>
    Public Sub chkFnStatusUpdateRptApp(Optional CDKey As String = "")
        Dim sqlRP As New sqlControl()

        sqlRP.Open(" select top(1) isnull(MobileNo,'') as MobileNo from
 DCSStartup.dbo.tblMobileReportingAppStatus where PaymentRequestStatus=1  and  Cdkey = '" & Replace(CDKey, "'", "''") & "' Order By ID Desc")
        Dim MobileNO As String = ""
        Dim ID As String
        While Not sqlRP.eof
            MobileNO = sqlRP.fields("MobileNo").ToString()
            If Not sqlRP.eof Then
                Dim sqlTS As New sqlControl("Data Source=" & My.Settings.OnlineServerName & ";Initial Catalog=DCSONLINE;User ID=sa;password=<DB_PASSWORD>", True)
                sqlTS.Open(" Select top(1)   isnull(ID,'0') as  ID , Regcode  from tblPaymentDetails where Cdkey = '" & Replace(CDKey, "'", "''") & "' and VchtypeID = 7 and Regcode='" & Replace(MobileNO, "'", "''") & "' order by id desc")
                If Not sqlRP.eof Then
                    ' An error while reading ID is swallowed here.
                    Try
                        ID = sqlTS.fields("ID").ToString()
                    Catch ex As Exception
                    End Try
                    If ID <> "0" Then
                        Dim sqlDS As New sqlControl("Data Source=" & My.Settings.OnlineServerName & ";Initial Catalog=DCSONLINE;User ID=sa;password=<DB_PASSWORD>", True)
                        sqlDS.Execute("Update  tblPaymentDetails  set status = 'Done' where Cdkey = '" & Replace(CDKey, "'", "''") & "' and ID =  " & (ID) & "")
                        Dim sql As New sqlControl()
                        sqlRP.Execute("Update  DCSStartup.dbo.tblMobileReportingAppStatus  set PaymentRequestStatus = 0 where Cdkey = '" & Replace(CDKey, "'", "''") & "' and MobileNo =  '" & Replace(MobileNO, "'", "''") & "'")
                    End If
                End If
            End If
        End While
    End Sub
    ''' <summary>
    ''' Performs the same steps as chkFnStatusUpdateRptApp, statement for statement.
    ''' </summary>
    Public Sub FnStatusUpdateRptApp(Optional CDKey As String = "")
        Dim sqlRP As New sqlControl()
        sqlRP.Open(" select top(1) isnull(MobileNo,'') as MobileNo from
 DCSStartup.dbo.tblMobileReportingAppStatus where PaymentRequestStatus=1  and  Cdkey = '" & Replace(CDKey, "'", "''") & "' Order By ID Desc")
        Dim MobileNO As String = ""
        Dim ID As String
        While Not sqlRP.eof
            MobileNO = sqlRP.fields("MobileNo").ToString()
            If Not sqlRP.eof Then
                Dim sqlTS As New sqlControl("Data Source=" & My.Settings.OnlineServerName & ";Initial Catalog=DCSONLINE;User ID=sa;password=<DB_PASSWORD>", True)
                sqlTS.Open(" Select top(1)   isnull(ID,'0') as  ID , Regcode  from tblPaymentDetails where Cdkey = '" & Replace(CDKey, "'", "''") & "' and VchtypeID = 7 and Regcode='" & Replace(MobileNO, "'", "''") & "' order by id desc")
                If Not sqlRP.eof Then
                    Try
                        ID = sqlTS.fields("ID").ToString()
                    Catch ex As Exception
                    End Try
                    If ID <> "0" Then
                        Dim sqlDS As New sqlControl("Data Source=" & My.Settings.OnlineServerName & ";Initial Catalog=DCSONLINE;User ID=sa;password=<DB_PASSWORD>", True)
                        sqlDS.Execute("Update  tblPaymentDetails  set status = 'Done' where Cdkey = '" & Replace(CDKey, "'", "''") & "' and ID =  " & (ID) & "")
                        Dim sql As New sqlControl()
                        sqlRP.Execute("Update  DCSStartup.dbo.tblMobileReportingAppStatus  set PaymentRequestStatus = 0 where Cdkey = '" & Replace(CDKey, "'", "''") & "' and MobileNo =  '" & Replace(MobileNO, "'", "''") & "'")
                    End If
                End If
            End If
        End While
    End Sub
    ''' <summary>
    ''' Returns "Paid" when the key and phone number have a mobile reporting row and there is a
    ''' type-7 payment row with Regcode equal to the number and an id other than "0". Otherwise it
    ''' returns "Trial". It only reads and does not filter on the pending flag.
    ''' </summary>
    Public Function GetDetailsAsString(Optional CDKey As String = "", Optional Phonenumber As String = "") As String
        Dim state As String = "Trial"
        Dim sqlRP As New sqlControl()
        sqlRP.Open("SELECT TOP(1) ISNULL(MobileNo,'') AS MobileNo FROM DCSStartup.dbo.tblMobileReportingAppStatus WHERE Cdkey = '" + Replace(CDKey, "'", "''") + "' and  MobileNo ='" + Replace(Phonenumber, "'", "''") + "' ORDER BY ID DESC")
        Dim MobileNO As String = ""
        Dim ID As String

        If Not sqlRP.eof Then
            MobileNO = sqlRP.fields("MobileNo").ToString()

            Dim sqlTS As New sqlControl("Data Source=" & My.Settings.OnlineServerName & ";Initial Catalog=DCSONLINE;User ID=sa;password=<DB_PASSWORD>", True)
            sqlTS.Open("SELECT TOP(1) ISNULL(ID,'0') AS ID, Regcode FROM tblPaymentDetails WHERE Cdkey = '" + Replace(CDKey, "'", "''") + "' AND VchtypeID = 7 AND Regcode='" + Replace(MobileNO, "'", "''") + "' ORDER BY id DESC")

            If Not sqlRP.eof Then
                Try
                    ID = sqlTS.fields("ID").ToString()
                Catch ex As Exception
                End Try

                If ID <> "0" Then
                    Dim sqlDS As New sqlControl("Data Source=" & My.Settings.OnlineServerName & ";Initial Catalog=DCSONLINE;User ID=sa;password=<DB_PASSWORD>", True)
                    Dim sql As New sqlControl()

                    state = "Paid"
                End If
            Else
                state = "Trial"
            End If
        Else
            state = "Trial"
        End If

        Return state
    End Function
#End Region

End Module
