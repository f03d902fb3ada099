Imports System.Reflection
Imports System.Windows.Forms

' The tests run one at a time: they share the program's session (DCSApp, RALNEZOApp) and forms.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

' A message box waits for a click that never comes in a test run. While a test runs code through
' Dialogs.Watch, every modal window is closed as a user would close it (no Yes) and its text kept,
' so the test can check which boxes came up instead of hanging.
Friend Module Dialogs
    Private ReadOnly mShown As New List(Of String)
    Private mTimer As Threading.Timer
    Private ReadOnly mClosing As New HashSet(Of Form)

    Function Watch(ByVal action As Action) As List(Of String)
        SyncLock mShown
            mShown.Clear()
        End SyncLock
        If mTimer Is Nothing Then mTimer = New Threading.Timer(AddressOf CloseModal, Nothing, 300, 300)
        action()
        SyncLock mShown
            Return New List(Of String)(mShown)
        End SyncLock
    End Function

    Private Sub CloseModal(ByVal state As Object)
        Try
            For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
                If Not f.Modal OrElse Not mClosing.Add(f) Then Continue For
                Dim field = f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
                SyncLock mShown
                    mShown.Add(If(field Is Nothing, f.Text, CStr(field.GetValue(f))))
                End SyncLock
                f.BeginInvoke(New Action(AddressOf f.Close))
            Next
        Catch
        End Try
    End Sub
End Module
