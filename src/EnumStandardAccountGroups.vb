''' <summary>
''' Standard account groups of tblAccountGroup (AccountGroupID) that hold party ledgers.
''' </summary>
Public Enum EnumStandardAccountGroups
    SundryDebtor = 10
    SundryCreditors = 11
End Enum
