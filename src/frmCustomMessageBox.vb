''' <summary>
''' The program's own message box (mdlMain.ShowMessage). Shows a title and a message with the
''' buttons and icon of a MsgBoxStyle and returns the MsgBoxResult of the button pressed.
''' </summary>
Public Class frmCustomMessageBox
    ''' <summary>
    ''' Cancel is the answer only if ShowMessage fails before it sets mResult.
    ''' </summary>
    Dim mResult As MsgBoxResult = MsgBoxResult.Cancel

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Builds the buttons, the Esc and Enter buttons and the icon from the style, then shows the
    ''' box modally and returns the answer. For example, YesNo is 4, and 4 And 7 gives 4, so the
    ''' buttons are Yes and No.
    ''' </summary>
    Public Function ShowMessage(ByVal Title As String, ByVal myMessage As String, ByVal mymsgboxstyle As MsgBoxStyle) As MsgBoxResult
        Try
            Me.Text = My.Settings.MainProductName
            lblTitle.Text = Title
            lblMessage.Text = myMessage

            ' The low three bits of the style choose the buttons, as in MsgBox.
            Dim Buttons() As MsgBoxResult
            Select Case CInt(mymsgboxstyle) And 7
                Case MsgBoxStyle.OkCancel
                    Buttons = {MsgBoxResult.Ok, MsgBoxResult.Cancel}
                Case MsgBoxStyle.AbortRetryIgnore
                    Buttons = {MsgBoxResult.Abort, MsgBoxResult.Retry, MsgBoxResult.Ignore}
                Case MsgBoxStyle.YesNoCancel
                    Buttons = {MsgBoxResult.Yes, MsgBoxResult.No, MsgBoxResult.Cancel}
                Case MsgBoxStyle.YesNo
                    Buttons = {MsgBoxResult.Yes, MsgBoxResult.No}
                Case MsgBoxStyle.RetryCancel
                    Buttons = {MsgBoxResult.Retry, MsgBoxResult.Cancel}
                Case Else
                    Buttons = {MsgBoxResult.Ok}
            End Select

            ' The buttons flow right to left, so the first answer is placed leftmost.
            Dim btns() As Button = {btn3, btn2, btn1}
            ' Unused buttons are hidden from the left end. For YesNo, first is 1, so btn3 is
            ' hidden, btn2 shows Yes and btn1 shows No.
            Dim first As Integer = 3 - Buttons.Length
            For i As Integer = 0 To 2
                btns(i).Visible = (i >= first)
                If i >= first Then
                    ' The caption is the enum's name, such as "Yes" or "Retry", and Tag keeps the
                    ' value that a click returns.
                    btns(i).Text = Buttons(i - first).ToString
                    btns(i).Tag = Buttons(i - first)
                End If
            Next

            ' Esc answers Cancel or No where the style has one; a lone OK answers OK.
            Me.CancelButton = Nothing
            ' When more than one button qualifies, the last match wins. In YesNoCancel the No
            ' button is passed over because Cancel exists. AbortRetryIgnore has no match, so Esc
            ' does nothing there.
            For i As Integer = first To 2
                If CType(btns(i).Tag, MsgBoxResult) = MsgBoxResult.Cancel Or (Buttons.Length = 1) Or
                   (CType(btns(i).Tag, MsgBoxResult) = MsgBoxResult.No And Array.IndexOf(Buttons, MsgBoxResult.Cancel) < 0) Then
                    Me.CancelButton = btns(i)
                End If
            Next

            Dim DefaultIndex As Integer = 0
            ' DefaultButton3 (512) is tested before DefaultButton2 (256), so a style that carries
            ' both bits takes the third button.
            If (mymsgboxstyle And MsgBoxStyle.DefaultButton3) = MsgBoxStyle.DefaultButton3 Then
                DefaultIndex = 2
            ElseIf (mymsgboxstyle And MsgBoxStyle.DefaultButton2) = MsgBoxStyle.DefaultButton2 Then
                DefaultIndex = 1
            End If
            ' Asking for a button the style lacks falls back to the first one. For example, YesNo
            ' with DefaultButton3 gives index 2, which is not less than 2, so index 0 (Yes) is
            ' used.
            If DefaultIndex >= Buttons.Length Then DefaultIndex = 0
            ' The index counts from the leftmost visible button, so first + DefaultIndex picks it
            ' from btns.
            Me.AcceptButton = btns(first + DefaultIndex)
            Me.ActiveControl = btns(first + DefaultIndex)

            ' Icon bits: 16 critical, 32 question, 48 exclamation, 64 information.
            Select Case CInt(mymsgboxstyle) And &H70
                Case MsgBoxStyle.Critical
                    picIcon.Image = SystemIcons.Error.ToBitmap
                Case MsgBoxStyle.Question
                    picIcon.Image = SystemIcons.Question.ToBitmap
                Case MsgBoxStyle.Exclamation
                    picIcon.Image = SystemIcons.Exclamation.ToBitmap
                Case MsgBoxStyle.Information
                    picIcon.Image = SystemIcons.Information.ToBitmap
                Case Else
                    ' A mixture of icon bits, such as 80 (16 + 64), matches none of the cases and
                    ' shows no icon.
                    picIcon.Image = Nothing
            End Select

            ' Closing with the window's X gives the Esc answer.
            If Me.CancelButton IsNot Nothing Then
                mResult = CType(CType(Me.CancelButton, Button).Tag, MsgBoxResult)
            Else
                ' Where there is no Esc button, as in AbortRetryIgnore, closing the window returns
                ' the last answer, Ignore.
                mResult = Buttons(Buttons.Length - 1)
            End If
            ' ShowDialog blocks until the box closes. A button click stores its answer before
            ' closing, so mResult then holds the answer given.
            Me.ShowDialog()
            Return mResult
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
            Return MsgBoxResult.Cancel
        End Try
    End Function

    Private Sub btn_Click(sender As Object, e As EventArgs) Handles btn1.Click, btn2.Click, btn3.Click
        ' One handler serves all three buttons. The answer comes from the Tag that ShowMessage
        ' set.
        mResult = CType(CType(sender, Button).Tag, MsgBoxResult)
        Me.Close()
    End Sub

    Private Sub frmCustomMessageBox_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ' Load runs on the first ShowDialog, after ShowMessage has set the texts, and applies
            ' the colours and fonts from the settings.
            Me.BackColor = My.Settings.MyBGColor
            lblTitle.BackColor = My.Settings.MyContrastColor
            lblTitle.ForeColor = My.Settings.MyContrastFontColor
            lblMessage.Font = New Font(My.Settings.FontName, My.Settings.FontSize)
            For Each b As Button In {btn1, btn2, btn3}
                b.BackColor = My.Settings.MyButtonColor
                b.FlatAppearance.MouseOverBackColor = My.Settings.MyButtonHOverColor
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
    End Sub
End Class
