''' <summary>
''' Voucher type setting intEnterKeyBehavourMode (frmVouchertype: 1 on button click, 2 Enter on the
''' item fills the line at once, 3 Qty ...).
''' </summary>
Public Enum ComboEnterKeyBehavourMode
    AutoFillMode = 2
End Enum
