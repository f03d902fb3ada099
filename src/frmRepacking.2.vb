' Routes an item lookup to the finished-product, raw-material or scrap filler matching the
' selected tab.
Partial Public Class frmRepacking
    Inherits System.Windows.Forms.Form



    ''' <summary>
    ''' Returns True only when a filler ran without throwing; exceptions show a message box and give
    ''' False.
    ''' </summary>
    Private Function FillItem(SearchStringItemCode As String, ItemID As Integer, Itemstockid As Integer, BatchCode As String) As Boolean
        Try

            If tabItems.SelectedTab Is tpgFinishedProduct Then
                FillItemMain(SearchStringItemCode, ItemID, Itemstockid, BatchCode)
                Return True
            ElseIf tabItems.SelectedTab Is tpgRawMaterials Then
                FillItemRaw(SearchStringItemCode, ItemID, Itemstockid, BatchCode)
                Return True
            ElseIf mytrans.blnshowscrap = True Then
                ' Scrap is considered only when the flag is set.
                If tabItems.SelectedTab Is tpgScrap Then
                    FillItemScrap(SearchStringItemCode, ItemID, Itemstockid, BatchCode)
                    Return True
                End If
            Else
                Return False
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
            Return False
        End Try
        ' Reached when the flag is set but another tab is selected.
        Return False
    End Function

End Class
