' Shared WinForms helpers: counting visible child controls, saving and restoring DataGridView
' column widths through AppSettingsManage, moving focus on Enter, recolouring text boxes, and
' validating input. The key-press checks return True to mean the key should be rejected. The
' string checks take the old and proposed text and return whichever one should be kept. The
' functions share no state.
Imports System.Net.Mail
Imports System.Reflection
Imports DCSCustomControls

Module mdlControlManager

    ''' <summary>
    ''' Visible is read by reflection so any T can be used, but T must declare a public Visible
    ''' property. Only direct children of parentControl are counted.
    ''' </summary>
    Public Function CountVisibleChildControls(Of T)(parentControl As Control) As Integer
        Dim visibleProp As PropertyInfo = GetType(T).GetProperty("Visible")
        Return parentControl.Controls.OfType(Of T)().Where(Function(ctrl) CBool(visibleProp.GetValue(ctrl, Nothing))).Count()
    End Function

    ''' <summary>
    ''' Saving writes the widths as a list ending in a semicolon, keyed by grid name and
    ''' DisplayType; for example, widths 100 and 80 give "100;80;". Loading applies the values by
    ''' index, so the trailing empty item is never read. If fewer values are stored than there are
    ''' columns, the exception is caught below, after the earlier columns have already been resized.
    ''' The function returns either the width string or the exception message.
    ''' </summary>
    Function ManageColWidths(ByVal dgv As DataGridView, ByVal blnSave As Boolean, ByVal DisplayType As String) As String
        Try
            If blnSave = True Then
                Dim strWidth As String = ""
                For i As Integer = 0 To dgv.ColumnCount - 1
                    strWidth = strWidth & dgv.Columns(i).Width & ";"
                Next
                AppSettingsManage(dgv.Name & "_" & DisplayType, True, strWidth)
                Return strWidth
            Else
                Dim strWidth As String = AppSettingsManage(dgv.Name & "_" & DisplayType, False, "")
                For i As Integer = 0 To dgv.ColumnCount - 1
                    dgv.Columns(i).Width = CInt(strWidth.Split(";")(i))
                Next
                Return strWidth
            End If
        Catch ex As Exception
            Return ex.Message
        End Try
    End Function

    ''' <summary>
    ''' One pass of the Do loop decides whether Enter moves focus. A non-multiline TextBoxDCS always
    ''' moves it. A multiline one moves it when any CR-split line is empty or a lone LF (for
    ''' example, "abc" CR LF CR LF), or when the line count has reached a non-zero MaxLines. Other
    ''' sender types never move focus.
    ''' </summary>
    Function ChangeFocus(ByVal sender As Object, ByVal e As KeyEventArgs) As Boolean
        On Error GoTo Err_handle
        Dim blnNextFocus As Boolean = False
        Dim blnRemoveEnter As Boolean = False
        Dim m As Integer
        Dim i As Long
        Do
            If TypeOf (sender) Is TextBoxDCS Then
                If sender.Multiline Then

                    Dim astr() As String = Split(sender.text.ToString, Chr(13))
                    For i = UBound(astr) To 0 Step -1
                        If astr(i) = "" Or astr(i) = Chr(10) Then
                            m += 1
                        End If
                        If m > 0 Then
                            blnRemoveEnter = True
                            blnNextFocus = True
                            Exit For
                        End If
                    Next


                    If blnNextFocus = False Then
                        If sender.MaxLines > 0 Then
                            blnNextFocus = False
                            If sender.Text.Split(Chr(13)).Length >= sender.MaxLines Then
                                blnRemoveEnter = False
                                blnNextFocus = True
                            End If
                        End If
                        If sender.MaxLines = 0 Then
                            blnRemoveEnter = False
                            blnNextFocus = False
                        End If
                    End If

                Else
                    blnNextFocus = True
                End If

            End If
            Exit Do
        Loop


        ' The text is tidied for every sender through late binding. Text ending in LF loses its
        ' last two characters, which assumes a CR LF pair; the reverse, trim and reverse steps
        ' amount to trimming the text.
        If sender.text.ToString.Replace(Chr(10), "").Replace(Chr(13), "").Trim = "" Then
            sender.text = sender.text.ToString.Trim()
        End If

        If Right(sender.text.ToString, 1) = Chr(10) Then
            sender.text = Left(sender.text.ToString, Len(sender.text.ToString) - 2)
        End If

        Dim varText As String = StrReverse(sender.text.ToString)
        varText = Trim(varText)
        sender.text = StrReverse(varText)

        ' SendKeys acts on the focused control, so Tab moves forward, or backward when Shift is
        ' held. The result is False after normal completion, because it is never set, and also on
        ' error.
        If (blnNextFocus) Then

            If (e.KeyCode = Keys.Enter) Then
                If e.Shift = False Then
                    System.Windows.Forms.SendKeys.Send("{TAB}")
                Else
                    System.Windows.Forms.SendKeys.Send("+{TAB}")
                End If
            End If

        End If
        Exit Function

Err_handle:
        Return False
    End Function

    ''' <summary>
    ''' Colours left as Nothing equal Color.Empty and become black text on white. Only TextBox
    ''' instances are recoloured, and in the same way whether blnFocus is True or False.
    ''' </summary>
    Function FocusTo(ByVal ctl As Object, ByVal blnFocus As Boolean, Optional ByVal ForeColor As Drawing.Color = Nothing, Optional ByVal BackColor As Drawing.Color = Nothing) As Boolean
        On Error GoTo ErrorHandle
        If ForeColor = Nothing Then
            ForeColor = Drawing.Color.Black
        End If

        If BackColor = Nothing Then
            BackColor = Drawing.Color.White
        End If

        If blnFocus = True Then
            If TypeOf (ctl) Is TextBox Then
                ctl.backcolor = BackColor
                ctl.forecolor = ForeColor
            Else

            End If
        Else
            If TypeOf (ctl) Is TextBox Then
                ctl.backcolor = BackColor
                ctl.forecolor = ForeColor
            Else

            End If
        End If

        Return True
ErrorHandle:
        Return False
    End Function

    ''' <summary>
    ''' Returns True to reject the key, which suits assigning to e.Handled. A dot is accepted only
    ''' when none exists yet. Once DecimalPlaces digits follow the dot, every further printable key
    ''' is rejected; for example, "12.34" with 2 places has length 5, which meets 2+2+1. The caret
    ''' position is ignored.
    ''' </summary>
    Function CheckNumeric(ByRef txt As TextBox, ByRef e As System.Windows.Forms.KeyPressEventArgs, Optional ByVal DecimalPlaces As Integer = 2) As Boolean
        On Error GoTo ErrorHandle

        If Not Char.IsControl(e.KeyChar) Then

            If e.KeyChar = "." Then

                If txt.Text.IndexOf(".") = -1 Then
                    Return False
                Else
                    Return True
                End If

            ElseIf Not txt.Text.IndexOf(".") = -1 Then
                If txt.Text.Length >= txt.Text.IndexOf(".") + DecimalPlaces + 1 Then
                    Return True
                End If
                Return CheckNum(e.KeyChar)
            End If

            Return CheckNum(e.KeyChar)
        Else
            Return False
        End If

        Exit Function
ErrorHandle:
        ' On any error the message is shown and the key is rejected.
        MsgBox(Err.Description, MsgBoxStyle.Information, My.Settings.SubCodeName)
        Return True
        Resume
    End Function

    ''' <summary>
    ''' Only the first character is checked. Digits and codes 13, 8 and 12 are allowed (False);
    ''' everything else is rejected.
    ''' </summary>
    Private Function CheckNum(ByVal CheckString As String) As Boolean
        Select Case Asc(CheckString)
            Case 48 To 57
                Return False
            Case 13, 8, 12
                Return False
            Case Else
                Return True
        End Select
    End Function

    ''' <summary>
    ''' Every character of the untrimmed input is scanned. A second dot, a minus after position 0 or
    ''' any other non-digit returns OldValue. Too many decimals also return OldValue; for example,
    ''' "1.234" with 2 places has length 5, which exceeds 4. A MinValue or MaxValue of zero disables
    ''' that bound, and any other out-of-range value is replaced by the bound itself.
    ''' </summary>
    Function CheckOnlyNumbersInString(ByVal OldValue As String, ByVal NewValue As String, ByVal DecimalPlaces As Integer, ByVal MinValue As Double, ByVal MaxValue As Double, ByVal blnAllowNegative As Boolean) As String
        On Error GoTo ErrorHandle
        Dim i As Long
        Dim intPos As Integer = -1
        Dim strNewValue As String
        strNewValue = Trim(NewValue)
        For i = 0 To NewValue.Length - 1
            If NewValue(i) = "." And intPos = -1 Then
                intPos = i
            Else
                If NewValue(i) = "." And Not intPos = -1 Then
                    strNewValue = OldValue
                End If
            End If
            If NewValue(i) = "-" And Not i = 0 Then
                strNewValue = OldValue
            End If
            If Not IsNumeric(NewValue(i)) And Not NewValue(i) = "." And Not NewValue(i) = "-" Then
                strNewValue = OldValue
            End If
        Next

        If Not strNewValue = Nothing Then

            If Not strNewValue.IndexOf(".") = -1 Then
                If strNewValue.Length > strNewValue.IndexOf(".") + DecimalPlaces + 1 Then
                    strNewValue = OldValue
                End If
            End If

            If Val(strNewValue) < MinValue And Not MinValue = 0 Then
                strNewValue = MinValue
            End If

            If Val(strNewValue) > MaxValue And Not MaxValue = 0 Then
                strNewValue = MaxValue
            End If

            If Not blnAllowNegative Then
                If Val(strNewValue) < 0 Then
                    strNewValue = OldValue
                End If
            End If

            If strNewValue = Nothing Then
                strNewValue = ""
            End If

        End If
        ' Comparing with Nothing also matches an empty string, so empty input returns "".
        If strNewValue = Nothing Then
            strNewValue = ""
        End If
        Return strNewValue

        Exit Function
ErrorHandle:
        MsgBox(Err.Description, MsgBoxStyle.Information)
        Return True
        Resume
    End Function
    ''' <summary>
    ''' If any character, including a space, falls outside the Like ranges 0-9, a-z and A-Z, the
    ''' whole value reverts to OldValue; otherwise the trimmed NewValue is returned.
    ''' </summary>
    Function CheckAlphaNumericInString(ByVal OldValue As String, ByVal NewValue As String) As String
        On Error GoTo ErrorHandle
        Dim i As Long
        Dim intPos As Integer = -1
        Dim strNewValue As String
        strNewValue = Trim(NewValue)
        For i = 0 To NewValue.Length - 1
            If Not (NewValue(i) Like "[0-9]" Or NewValue(i) Like "[a-z]" Or NewValue(i) Like "[A-Z]") Then
                strNewValue = OldValue
            End If
        Next

        Return strNewValue
        Exit Function
ErrorHandle:
        MsgBox(Err.Description, MsgBoxStyle.Information)
        Return strNewValue
        Resume
    End Function
    ''' <summary>
    ''' Same rule as the alphanumeric check, but only letters are allowed.
    ''' </summary>
    Function CheckAlphaOnlyString(ByVal OldValue As String, ByVal NewValue As String) As String
        On Error GoTo ErrorHandle
        Dim i As Long
        Dim intPos As Integer = -1
        Dim strNewValue As String
        strNewValue = Trim(NewValue)
        For i = 0 To NewValue.Length - 1
            If Not ((NewValue(i) Like "[a-z]" Or NewValue(i) Like "[A-Z]")) Then
                strNewValue = OldValue
            End If
        Next

        Return strNewValue
        Exit Function
ErrorHandle:
        MsgBox(Err.Description, MsgBoxStyle.Information)
        Return strNewValue
        Resume
    End Function

    ''' <summary>
    ''' A value is valid when the MailAddress constructor accepts it. Addresses with a display name
    ''' in front also pass, while empty or malformed input throws and returns False.
    ''' </summary>
    Function IsValidEmailFormat(ByVal NewValue As String) As Boolean
        Try
            Dim mail As New System.Net.Mail.MailAddress(NewValue)
        Catch
            Return False
        End Try
        Return True
    End Function
End Module
