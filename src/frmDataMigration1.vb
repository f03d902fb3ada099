' Designer partial of a Windows form that holds its component container, an Excel checkbox and
' button wired for events, and private fields for three sqlControl instances, a log StreamWriter
' and migration type strings; disposal releases owned components before the base form.
Imports System.IO

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class frmDataMigration1
    Inherits System.Windows.Forms.Form

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes the base form's disposal run even if releasing the components
        ' throws.
        Try
            ' Components are released only on an explicit Dispose call, not during finalization,
            ' and only if the container was created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents ChkAddExcel As CheckBox
    Friend WithEvents btnMultipleExcel As Button

#Region "Declaration"

    Private cn As sqlControl
    Private cn1 As sqlControl
    Private OldCn As sqlControl
    Private OldConnectionString As String

    Dim objStreamWriter As StreamWriter
    Dim LogFileName As String

    Dim LedgerXlType As String
    Dim mMigrationType As String


#End Region

End Class
