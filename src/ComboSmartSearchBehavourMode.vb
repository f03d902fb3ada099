''' <summary>
''' Voucher type setting SmartSearchBehavourMode (frmVouchertype: 0 "Show always", 1 "Scan
''' ItemCode Show on failover", 2 "Scan BarCode Show on failover").
''' </summary>
Public Enum ComboSmartSearchBehavourMode
    QuitSearchMode = 0
    NotifierMode = 1
    NotifierOnceClosedMode = 2
End Enum
