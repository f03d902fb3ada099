' Reads weighing-machine barcodes against a comma-separated pattern and returns the item code,
' passing weight and rate values back through ByRef parameters. The form also hides the batch
' popup when the batch grid is left-clicked. It picks the async or plain accounts posting by
' payment mode. It also makes sure a log file exists in the application folder.
Option Infer On

Imports System.Data.SqlClient
Imports BarcodeLib
Imports System.IO
Imports DCSCustomControls
Imports System.Web.Script.Serialization
Imports Newtonsoft.Json
Partial Public Class frmtransaction
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The first pattern element holds identifiers split by "/", and the length of the first
    ''' identifier sets the prefix length. Each later element is "name=length" and gives, in order,
    ''' the lengths of the returned code, the weight digits, the rate digits and the extra rate
    ''' digits, read one after another after the prefix. For example, pattern "21/22,c=5,w=5,r=5"
    ''' with barcode "22123450125000099" returns "12345", weight 1250/1000 = 1.25 and rate 99. On
    ''' any exception it shows a message and returns Nothing.
    ''' </summary>
    Public Function getBatchCodeFromWeighingMachine(ByVal batchcode As String,
                                             ByRef retWeight As Double,
                                             ByRef retrate As Double,
                                             ByVal mStrbarCodePattern As String,
                                             ByVal MDBlFactor As Double,
                                             ByRef retRateDecimal As Double
                                             ) As String
        Try
            Dim RetBatchCode As String
            Dim WeightCodeLen As Long
            Dim RateCodeLen As Long
            Dim RateDecimalCodeLen As Long
            Dim AdditionalRateCodeLen As Long
            Dim StrPattern() As String
            Dim ArrPattern() As String
            Dim mArr() As String
            Dim MWM_IdentifierStart As String

            StrPattern = Split(mStrbarCodePattern, ",")

            ' A pattern with fewer than four elements returns "0" and leaves the ByRef outputs
            ' untouched.
            If UBound(StrPattern) < 3 Then
                Return CStr(0)
            End If

            If InStr(1, StrPattern(0), "/", CompareMethod.Text) > 0 Then
                mArr = Split(StrPattern(0), "/")
                MWM_IdentifierStart = Len(mArr(0))
                ' The prefix length is also stored in MWM_IdentifierLen, which outlives this call.
                MWM_IdentifierLen = MWM_IdentifierStart
            Else
                MsgBox("Old Weighing machine format detected. please change to new with qty Field also", MsgBoxStyle.Critical)
                MWM_IdentifierStart = Len(StrPattern(0))
                MWM_IdentifierLen = MWM_IdentifierStart
            End If

            ArrPattern = Split(StrPattern(1), "=")
            WeightCodeLen = Val(ArrPattern(1))
            If UBound(StrPattern) > 1 Then
                ArrPattern = Split(StrPattern(2), "=")
                RateCodeLen = Val(ArrPattern(1))
            End If
            If UBound(StrPattern) > 2 Then
                ArrPattern = Split(StrPattern(3), "=")
                RateDecimalCodeLen = CLng(Val(ArrPattern(1)))
            End If
            If UBound(StrPattern) > 3 Then
                'additional rate integer
                ArrPattern = Split(StrPattern(4), "=")
                AdditionalRateCodeLen = CLng(Val(ArrPattern(1)))
            End If
            ' A prefix that matches neither identifier, compared case-insensitively, is treated as
            ' an ordinary code and returned unchanged.
            If Not (UCase(mArr(0)) = UCase(myleft(batchcode, MWM_IdentifierStart)) Or UCase(mArr(1)) = UCase(myleft(batchcode, MWM_IdentifierStart))) Then
                Return batchcode
            End If
            Dim IdentifierString As String = UCase(myleft(batchcode, MWM_IdentifierStart))
            Dim retBarcode As String

            retBarcode = Mid(batchcode, MWM_IdentifierStart + 1, WeightCodeLen)

            Dim IsNewPattern = False
            ' The first identifier takes the weight digits as they are; the second divides them by
            ' MDBlFactor.
            If IdentifierString = mArr(0) Then IsNewPattern = True 'Old Code as well as new code identifier 1
            ' A zero factor becomes 1000, so the division below can never be by zero.
            If MDBlFactor = 0 Then MDBlFactor = 1000 'avoiding error

            ' Mid past the end of the string gives a shorter or empty string, and Val of that
            ' gives 0 instead of failing.
            Dim retWeightString As String = Val(Mid(batchcode, MWM_IdentifierStart + WeightCodeLen + 1, RateCodeLen))

            If IsNewPattern Then
                retWeightString = Val(retWeightString)
            Else
                retWeightString = Val(retWeightString) / MDBlFactor
            End If

            Dim retRateString As String = Val(Mid(batchcode, MWM_IdentifierStart + WeightCodeLen + RateCodeLen + 1, RateDecimalCodeLen))

            RetBatchCode = retBarcode
            retWeight = Val(retWeightString)
            retrate = Val(retRateString)
            retRateDecimal = Val(Mid(batchcode, MWM_IdentifierStart + WeightCodeLen + RateCodeLen + RateDecimalCodeLen + 1,
                                     AdditionalRateCodeLen))

            Return RetBatchCode

        Catch ex As Exception
            MsgBox(Err.Description, MsgBoxStyle.Exclamation)
        End Try

    End Function


    Private Sub DGVBatch_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles DGVBatch.MouseDown
        ' Only the left button hides the batch popup.
        If e.Button = Windows.Forms.MouseButtons.Left Then
            Me.batchDisplay.Visible = False
        End If
    End Sub

    Private Sub btnAccounts_Click(sender As System.Object, e As System.EventArgs) Handles btnAccounts.Click
        ' "MIXED" is matched case-insensitively and goes to the async posting path.
        If (cmbMOP.Text.ToUpper = "MIXED") Then
            Call AccountsPostingAsync()
        Else
            Call AccountsPosting()
        End If

    End Sub

    Private Function CreateLogFile() As Boolean
        Try
            LogFileName = "SalesTouchEntryLog.txt"
            ' A backslash is added only when the startup path lacks a trailing one.
            If Application.StartupPath.Substring(Application.StartupPath.Length - 1, 1) = "\" Then
                LogFileName = Application.StartupPath & LogFileName
            Else
                LogFileName = Application.StartupPath & "\" & LogFileName
            End If

            If System.IO.File.Exists(LogFileName) Then
                Return True
            Else

                ' Disposing the returned stream right away releases the handle, so later writes
                ' can open the file.
                File.Create(LogFileName).Dispose()

                If System.IO.File.Exists(LogFileName) Then
                    Return True
                Else
                    Return False
                End If

            End If
        Catch ex As Exception
            ' Any failure, such as a read-only folder, reports False rather than throwing.
            Return False
        End Try
    End Function
End Class
