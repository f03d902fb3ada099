' Checks rows of the offer form's grids before a row is accepted. Four methods scan a grid for a
' row other than RowNo whose item or category key, a cell value or a cell Tag, equals the given
' id. The fifth checks that rows in the same named offer group carry the gift voucher values typed
' in the text boxes. Each scan goes top to bottom and stops at the first hit.
Imports InventoryBiz.DataManager.Constants
Imports InventoryBiz.DataManager
Imports System.Data.SqlClient
Imports InventoryBiz.Tables
Imports System.Web.Script.Serialization
Imports Newtonsoft.Json
Imports InventoryBiz.frmOffers
Imports System.Math
Imports System.ComponentModel

Partial Class frmOffers
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns True when a row of dvgData other than RowNo holds ItemId in column 8. Both branches
    ''' skip the row at index RowNo, so with RowNo 0 the first row is never compared. For example,
    ''' RowNo 0 and ItemId 5 found only in row 0 gives False.
    ''' </summary>
    Public Function CheckDuplicateItem(ByVal ItemId As Integer, ByVal RowNo As Integer) As Boolean
        Dim Flag As Boolean = False
        Try
            For I = 0 To dvgData.Rows.Count - 1
                If RowNo <> 0 Then
                    If I <> RowNo Then
                        If dvgData.Item(8, I).Value = ItemId Then
                            Flag = True
                            Exit For
                        End If
                    End If
                Else
                    If I <> RowNo Then
                        If dvgData.Item(8, I).Value = ItemId Then
                            Flag = True
                            Exit For
                        End If
                    End If
                End If
            Next
        Catch ex As Exception
            ' An error ends the scan early, so the caller gets False unless a match was found
            ' before the failure.
            MsgBox(ex.Message)
        End Try
        Return Flag
    End Function

    ''' <summary>
    ''' Works like CheckDuplicateItem, but scans DGVItemWiseLaw and matches the Tag of column 0
    ''' instead of a cell value.
    ''' </summary>
    Public Function CheckDuplicateItemCum(ByVal ItemId As Integer, ByVal RowNo As Integer) As Boolean
        Dim Flag As Boolean = False
        Try
            For I = 0 To DGVItemWiseLaw.Rows.Count - 1
                If RowNo <> 0 Then
                    If I <> RowNo Then
                        ' This branch compares the Tag object directly. The RowNo 0 branch passes
                        ' it through Val first, so there a Tag that does not start with digits
                        ' counts as 0.
                        If DGVItemWiseLaw.Item(0, I).Tag = ItemId Then
                            Flag = True
                            Exit For
                        End If
                    End If
                Else
                    If I <> RowNo Then
                        If Val(DGVItemWiseLaw.Item(0, I).Tag) = ItemId Then
                            Flag = True
                            Exit For
                        End If
                    End If
                End If
            Next
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        Return Flag
    End Function

    ''' <summary>
    ''' Looks for CateId among the column 0 Tags of DGVGiftVoucher, skipping row RowNo.
    ''' </summary>
    Public Function CheckDuplicateCateCum(ByVal CateId As Integer, ByVal RowNo As Integer) As Boolean
        Dim Flag As Boolean = False
        Try
            For I = 0 To DGVGiftVoucher.Rows.Count - 1
                If RowNo <> 0 Then
                    If I <> RowNo Then
                        If DGVGiftVoucher.Item(0, I).Tag = CateId Then
                            Flag = True
                            Exit For
                        End If
                    End If
                Else
                    If I <> RowNo Then
                        If Val(DGVGiftVoucher.Item(0, I).Tag) = CateId Then
                            Flag = True
                            Exit For
                        End If
                    End If
                End If
            Next
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        Return Flag
    End Function

    ''' <summary>
    ''' Returns True when the text box values agree with the first other DGVGiftVoucher row in the
    ''' same offer group, with group names compared case-insensitively. Returns False when they
    ''' differ or when no such row exists.
    ''' </summary>
    Public Function CheckGroupOfferSalesvalue(ByVal OfferGroup As String, ByVal RowNo As Integer) As Boolean
        Dim Flag As Boolean = False
        ' A blank or DEFAULT group, in any case, always passes without looking at other rows.
        If UCase(OfferGroup) = "" Or UCase(OfferGroup) = "DEFAULT" Then
            Return True
        End If
        Try
            For I = 0 To DGVGiftVoucher.Rows.Count - 1
                ' Only a nonzero RowNo is skipped. With RowNo 0, the scan includes row 0 itself.
                If RowNo <> 0 Then
                    If I <> RowNo Then
                        If UCase(DGVGiftVoucher.Item("OfferGroup", I).Value) = UCase(OfferGroup) Then
                            ' Buy amount, discount amount and discount percent must all match
                            ' after Val. For example, a row holding 1000, 100, 0 against text
                            ' boxes 1000, 150, 0 gives False.
                            If Val(DGVGiftVoucher.Item("EligibilityBuyAmount", I).Value) = Val(txtGiftEligibilityBuyAmt.Text) And Val(DGVGiftVoucher.Item("GiftVoucherDiscountAmount", I).Value) = Val(txtGiftVoucherDiscountAmt.Text) And Val(DGVGiftVoucher.Item("GiftVoucherDiscountPer", I).Value) = Val(txtGiftVoucherDiscountPer.Text) Then
                                Flag = True
                            End If
                            ' The first row found in the group decides the result, whether or not
                            ' its values matched.
                            Exit For
                        End If
                    End If
                Else
                    If UCase(DGVGiftVoucher.Item("OfferGroup", I).Value) = UCase(OfferGroup) Then
                        If Val(DGVGiftVoucher.Item("EligibilityBuyAmount", I).Value) = Val(txtGiftEligibilityBuyAmt.Text) And Val(DGVGiftVoucher.Item("GiftVoucherDiscountAmount", I).Value) = Val(txtGiftVoucherDiscountAmt.Text) And Val(DGVGiftVoucher.Item("GiftVoucherDiscountPer", I).Value) = Val(txtGiftVoucherDiscountPer.Text) Then
                            Flag = True
                        End If
                        Exit For
                    End If
                End If
            Next
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        Return Flag
    End Function

    ''' <summary>
    ''' Scans the same DGVGiftVoucher column 0 Tags as CheckDuplicateCateCum, so both return the
    ''' same answer for the same arguments.
    ''' </summary>
    Public Function CheckDuplicateGiftCum(ByVal CateId As Integer, ByVal RowNo As Integer) As Boolean
        Dim Flag As Boolean = False
        Try
            For I = 0 To DGVGiftVoucher.Rows.Count - 1
                If RowNo <> 0 Then
                    If I <> RowNo Then
                        If DGVGiftVoucher.Item(0, I).Tag = CateId Then
                            Flag = True
                            Exit For
                        End If
                    End If
                Else
                    If I <> RowNo Then
                        If Val(DGVGiftVoucher.Item(0, I).Tag) = CateId Then
                            Flag = True
                            Exit For
                        End If
                    End If
                End If
            Next
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        Return Flag
    End Function

#Region "Designer"

#End Region

End Class
