Imports DCSCustomControls

Partial Class frmtransaction
    Inherits System.Windows.Forms.Form

    Friend WithEvents cmbPrintScheme1 As ComboBoxDCS
    Friend WithEvents LabelDCS7 As LabelDCS
    Friend WithEvents cmbPrintScheme2 As ComboBoxDCS
    Friend WithEvents btnTestPrint1 As System.Windows.Forms.Button
    Friend WithEvents btnTestPrint2 As System.Windows.Forms.Button
    Friend WithEvents btnCloseprintSettings As System.Windows.Forms.Button
    Friend WithEvents BTNrEFRESHsUBWINDOW As System.Windows.Forms.Button
    Friend WithEvents lblPrintSettings As LabelDCS
    Friend WithEvents batchDisplay As TableLayoutPanelDCS
    Friend WithEvents DGVBatch As System.Windows.Forms.DataGridView
    Friend WithEvents LabelDCS9 As LabelDCS
    Friend WithEvents btnPrintbarCode As System.Windows.Forms.Button
    Friend WithEvents txtrate As TextBoxDCS
    Friend WithEvents lblQoh As LabelDCS
    Friend WithEvents panelHold As System.Windows.Forms.Panel
    Friend WithEvents TableLayoutPanelDCS1 As TableLayoutPanelDCS
    Friend WithEvents lblSearchVchtype As LabelDCS
    Friend WithEvents cmbVchtype As ComboBoxDCS
    Friend WithEvents BtnAllShow As RadioButton
    Friend WithEvents btnOKHold As Button
    Friend WithEvents BtnCloseHold As Button
    Friend WithEvents TableLayoutPanelDCS6 As TableLayoutPanelDCS
    Friend WithEvents btnNotesProcessing As System.Windows.Forms.RadioButton
    Friend WithEvents btnOrder As RadioButton
    Friend WithEvents btnQuotation As RadioButton
    Friend WithEvents btntransform As RadioButton
    Friend WithEvents txtSearchVchNo As ComboBoxDCS
    Friend WithEvents dgvAccounts As System.Windows.Forms.DataGridView
    Friend WithEvents btnAccounts As System.Windows.Forms.Button
    Friend WithEvents DESC As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TaxPer As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Amount As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DrLID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DrLedger As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CrLID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CrLedger As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents lblDestCostCentre As LabelDCS
    Friend WithEvents cboDestCostCentre As ComboBoxDCS
    Friend WithEvents btnSMS As Button
    Friend WithEvents btnEmail As Button
    Friend WithEvents btnWhatsApp As Button
    Friend WithEvents Label2 As Label
    Friend WithEvents panelAccounts As TableLayoutPanelDCS
    Friend WithEvents btnCancelledShow As RadioButton
    Friend WithEvents btnholdshow As RadioButton
    Friend WithEvents lblVirtuaSearch As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As ToolTip
End Class
