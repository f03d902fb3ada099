' Holds the designer half of a registration form: WithEvents fields for a mobile-number text box,
' name label, a combo box with its button, and an OTP group box with a verification-code box and
' OK, close and resend buttons. It also creates three sqlControl instances and keeps OTP,
' mobile-number and two Boolean fields that the rest of the class shares.
Imports BarcodeFree
Imports InventoryBiz.clsCommonFunctions
Imports Gma.QrCodeNet.Encoding
Imports QRCoder
Imports System.Data.SqlClient
Imports System.Windows.Forms.DataVisualization.Charting

Imports DCSCustomControls


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmRegistration
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents txtmob As System.Windows.Forms.TextBox
    Friend WithEvents lblmob As System.Windows.Forms.Label
    Friend WithEvents lblName As System.Windows.Forms.Label
    Friend WithEvents cmbDMnumber As System.Windows.Forms.ComboBox
    Friend WithEvents btnDMnum As System.Windows.Forms.Button
    Friend WithEvents GrpOTP As System.Windows.Forms.GroupBox
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents BtnVerCls As System.Windows.Forms.Button
    Friend WithEvents BtnOtpOK As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents btnresend As System.Windows.Forms.Button
    Friend WithEvents txtVerCode As DCSCustomControls.TextBoxDCS

    Private rs As New sqlControl
    Private Cn As New sqlControl, cnWeb As New sqlControl
    Dim OTP As String
    Dim ExeMobileno As String
    Dim blnresend As Boolean
    Dim blndealer As Boolean

    ''' <summary>
    ''' InitializeComponent must run before anything uses the WithEvents controls, because it is
    ''' what creates and wires them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Finally makes the base form's Dispose run even if disposing the component container
        ' throws.
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
