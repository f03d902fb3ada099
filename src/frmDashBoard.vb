' Declares the fields of a dashboard form built on DCSCustomControls. Most controls come in groups
' of a TableLayoutPanelDCS, a Button and a LabelDCS. There are also picture boxes, a tab page
' holding a Chart, two plain labels and a DataGridView. A few private fields hold strings and
' dates for the form instance to share.
Imports System.Data.SqlClient
Imports System.DateTime
Imports System.Runtime.InteropServices
Imports InventoryBiz.modMain.MySqlBackup.NET
Imports System.Windows.Forms.DataVisualization.Charting
Imports DCSCustomControls

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmDashBoard
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses anywhere in this class bind to these controls' events, and
    ''' reassigning a field moves those bindings to the new control.
    ''' </summary>
    Friend WithEvents TableLayoutPanelDCS23 As DCSCustomControls.TableLayoutPanelDCS
    Friend WithEvents btnItemExpired As Button
    Friend WithEvents lblItemexpired As DCSCustomControls.LabelDCS
    Friend WithEvents TableLayoutPanelDCS22 As DCSCustomControls.TableLayoutPanelDCS
    Friend WithEvents btnHighValueDebts As Button
    Friend WithEvents LabelDCS11 As DCSCustomControls.LabelDCS
    Friend WithEvents TableLayoutPanelDCS19 As DCSCustomControls.TableLayoutPanelDCS
    Friend WithEvents btnSupplierVisited As Button
    Friend WithEvents lblSuppliervisted As DCSCustomControls.LabelDCS
    Friend WithEvents TableLayoutPanelDCS21 As DCSCustomControls.TableLayoutPanelDCS
    Friend WithEvents btnSupplierAnalysis As Button
    Friend WithEvents LabelDCS13 As DCSCustomControls.LabelDCS
    Friend WithEvents TableLayoutPanelDCS20 As DCSCustomControls.TableLayoutPanelDCS
    Friend WithEvents btnFastDeadItems As Button
    Friend WithEvents LabelDCS12 As DCSCustomControls.LabelDCS
    Friend WithEvents PictureBox6 As PictureBox
    Friend WithEvents picMelvoVan As PictureBox
    Friend WithEvents TableLayoutPanelDCS24 As DCSCustomControls.TableLayoutPanelDCS
    Friend WithEvents btnSalesVsPurchase As Button
    Friend WithEvents LabelDCS9 As DCSCustomControls.LabelDCS
    Friend WithEvents TableLayoutPanelDCS25 As DCSCustomControls.TableLayoutPanelDCS
    Friend WithEvents btnCustomerAnalysis As Button
    Friend WithEvents LabelDCS14 As DCSCustomControls.LabelDCS
    ''' <summary>
    ''' The chart is a System.Windows.Forms.DataVisualization.Charting control, which the Imports
    ''' above make reachable by the shorter DataVisualization.Charting path.
    ''' </summary>
    Friend WithEvents tabSalesVsPurchase As TabPage
    Friend WithEvents grSalesVsPurchase As DataVisualization.Charting.Chart
    Friend WithEvents TableLayoutPanelDCS26 As DCSCustomControls.TableLayoutPanelDCS
    Friend WithEvents txtUnclearedReceivable As Label
    Friend WithEvents txtUnclearedPayable As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents dgvExpiryItems As DataGridView

    ''' <summary>
    ''' A bare Dim at class level is Private, and each String field starts as Nothing until some
    ''' code assigns it.
    ''' </summary>
    Dim MstrDisplayType As String
    Dim MstrDatecriteria As String
    Dim mstrCCIDsql As String
    ''' <summary>
    ''' The single Dim types all three fields as Date, and each holds Date.MinValue until it is
    ''' assigned.
    ''' </summary>
    Dim mfromdate, MTodate, nowdate As Date

End Class
