' Builds the ledger form's components, disposes them, and declares per-instance fields that the
' rest of the partial class shares.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports BussinessLogic
Imports SQL
Partial Public Class frmLedger
    Inherits System.Windows.Forms.Form

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Sits in Finally so the base form's cleanup still runs if disposing the components
            ' throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer

    Dim cn As New sqlControl
    Dim rs As New sqlControl
    Dim DefaultOfferID As Integer = 0
    ''' <summary>
    ''' Both duplicate-mobile-number flags start False, so neither a warning nor a block applies
    ''' until they are set.
    ''' </summary>
    Dim mBlnWarnDuplicateMobileNo As Boolean = False
    Dim MBlnBlockDuplicateMobileNo As Boolean = False
    ''' <summary>
    ''' Starts empty for each form instance.
    ''' </summary>
    Dim NodesThatMatch As New List(Of TreeNode)

End Class
