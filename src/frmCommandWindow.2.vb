' Builds the form through the designer's InitializeComponent call, and releases the designer's
' component container when the form is disposed.
Imports BarcodeFree

Imports System.Net.Mail


Imports System.Security.Cryptography
Imports Newtonsoft.Json
Imports BarcodeDec19
Imports System.Diagnostics

Partial Public Class frmCommandWindow
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer

    Dim mTabpage1 As TabPage = tpMaintanance
    Dim mTabpage2 As TabPage = tpQueryAnalyser
    Dim mTabpage3 As TabPage = tpAdvancedChecking
    Dim mTabpage4 As TabPage = tpUserCreation

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally makes the base form's cleanup run even if disposing the component container
        ' throws.
        Try
            ' The container is released only when disposing is True, meaning an explicit Dispose
            ' call rather than finalization.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
