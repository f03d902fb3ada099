' Holds state for a Windows form: Win32 window-message constants and imports, a process handle,
' run flags, last-execution timestamps, scroll indexes and a SQL Server connection.
Imports System.Data.SqlClient

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class frmOnlineIntegration2
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

#Region "Public Variables"
    ''' <summary>
    ''' Win32 WM_SYSCOMMAND (0x0112); sent with wParam SC_MAXIMIZE (0xF030), it asks a window to
    ''' maximize.
    ''' </summary>
    Const WM_SYSCOMMAND As Integer = 274
    Const SC_MAXIMIZE As Integer = 61488
    Dim proc As Process
    Private mblntrial As Boolean
    Private MRegisteredKeys As String
    Private MblnWorking As Boolean
    Private MlastExeCuteTimeOrder As Date
    Private MlastExeCuteTimeStock As Date
    Dim MintScrolIndex As Integer
    Dim MintScrolIndexStock As Integer
    Dim connection As SqlConnection
#End Region

    ''' <summary>
    ''' SetParent makes hWndChild a child of hWndNewParent, letting another process's window sit
    ''' inside this form.
    ''' </summary>
    Declare Auto Function SetParent Lib "user32.dll" (ByVal hWndChild As IntPtr, ByVal hWndNewParent As IntPtr) As Integer
    Declare Auto Function SendMessage Lib "user32.dll" (ByVal hWnd As IntPtr, ByVal Msg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Integer

End Class
