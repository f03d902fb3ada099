' Declares part of a form whose constructor builds its designer controls, keeps several string,
' string-array and integer fields as form-wide state, and whose Dispose frees designer components
' before base cleanup.
Imports System.Data.SqlClient

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class frmExplorer
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Dim gStrCurMenu As String
    Dim gStrMainMenu() As String
    Dim gStrSettings() As String
    Dim gstrVchShortkey() As String

    Dim VchID As Integer = 0
    Dim MyFirstDash As String
    Dim MySecondDash As String
    Dim MyThirdDash As String
    Dim myStartSliderPanel As String
    Dim MyRecentWindow As String
    Dim MyGraphStyle1 As String
    Dim MyGraphStyle2 As String
    Dim MyGraphStyle3 As String

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes the base disposal run even when freeing the components throws;
        ' components are freed only on an explicit dispose, never from a finalizer pass.
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
