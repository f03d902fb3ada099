' Holds the designer-managed half of a Windows Forms form: component disposal, form-level state
' fields and the constructor.
Imports InventoryBiz.clsMain
Imports System.Data.SqlClient


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmCounterMaster
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' In Finally so base disposal still runs if disposing components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Only CounterID is set explicitly; other fields start at Nothing or zero.
    ''' </summary>
    Dim CounterID As Long = 0
    Dim MstrRecieptDeno As String
    Dim MstrIssueDeno As String
    Dim MCounterID As Integer
    Dim MSWBalance As Double
    Dim MExcess As Double
    Dim mytrans As mdlVouchertype.transSettings
    Dim mDblExcessShort As Double
    Dim mDblSWCach As Double
    Dim StrRevInt As String
    Dim StrSpliInt() As String

    ''' <summary>
    ''' Controls exist only after InitializeComponent returns.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub
End Class
