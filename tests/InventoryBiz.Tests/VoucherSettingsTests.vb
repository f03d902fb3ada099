' Voucher-type settings as every voucher window's SetWindow loads them (FillVchTypeClass).
Public Class VoucherSettingsTests

    <Fact>
    Public Sub FillVchTypeClass_LoadsTheVoucherTypeRow()
        Dim mytrans As mdlVouchertype.transSettings
        mytrans.MVchTypeID = 3
        FillVchTypeClass(mytrans.MVchTypeID, mytrans)
        Assert.Equal(3, mytrans.MVchTypeID)
        Assert.Equal(CInt(Val(GetTableValue("tblVchType", "ParentID", " where VchTypeID=3"))), CInt(mytrans.MParentVchTypeID))
        Assert.Equal(GetTableValue("tblVchType", "VchType", " where VchTypeID=3"), mytrans.MVchType)
    End Sub

End Class
