' Declares part of a Windows Forms form class, holding its components container and fields for an
' edit-mode flag, a unit ID and tax percentages.
Imports BL
Imports CloudSyncLorrilix
Imports DCSCustomControls

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmItemBatch
    Inherits System.Windows.Forms.Form

    Private components As System.ComponentModel.IContainer

#Region "Variables"

    ''' <summary>
    ''' Dim at class level makes these fields private, with each form instance holding its own
    ''' copies.
    ''' </summary>
    Dim MblnEditMode As Boolean
    Dim mUnitID As Integer
    Dim IGSTTaxPer As Double
    Dim VATper As Double
    Dim blnRateInclusivePurchase As Boolean
#End Region

End Class
