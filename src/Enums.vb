''' <summary>
''' Declares five integer enumerations for sub-type, document type, transaction type, transport mode
''' and vehicle type, each with 0 as its None member.
''' </summary>
Public Enum EnumSubType
    ''' <summary>
    ''' Members without explicit values count up by one from the previous member, so
    ''' enumSTExhibitionOrFairs is 12 and enumDTOthers is 5.
    ''' </summary>
    enumSTNone = 0
    enumSTSupply
    enumSTImport
    enumSTExport
    enumSTJobWork
    enumSTForOwnUse
    enumSTJobRetrnWork
    enumSTSalesReturn
    enumSTOthers
    enumSTSKD
    enumSTLineSales
    enumSTReceiptNotKnow
    enumSTExhibitionOrFairs
End Enum

Public Enum EnumDocType
    enumDTNone = 0
    enumDTTaxInvoice
    enumDTBillOfSupply
    enumDTBillOfEntry
    enumDTDeliveryChellan
    enumDTOthers
End Enum

Public Enum EnumTransType
    enumTRTNone = 0
    enumTRTRegular = 1
    enumTRTBillToshipto = 2
    enumTRTBillfromDispatchFrom = 3
    enumTRTCmbination = 4
End Enum

Public Enum EnumTransMode
    enumTMNone = 0
    enumTMRoad = 1
    enumTMRail = 2
    enumTMAir = 3
    enumTMship = 4
End Enum

Public Enum EnumVehicleType
    enumVTNone = 0
    enumVTRegular = 1
    enumVTODC = 2
End Enum
