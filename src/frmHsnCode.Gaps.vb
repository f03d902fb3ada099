Partial Public Class frmHsnCode
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The tax slabs of a tax detail row as the voucher windows read them (slabtaxString): four
    ''' slabs "start&lt;-&gt;end&lt;-&gt;TaxClassID" joined by "//"; "" for a row without slabs.
    ''' </summary>
    Private Function GetSlabString(ByVal Currow As Integer) As String
        Dim blnSlab As Object = dgvTaxDetails.Item("SlabSystem", Currow).Value
        If blnSlab Is Nothing OrElse IsDBNull(blnSlab) OrElse Not CBool(blnSlab) Then Return ""
        Dim slabs(3) As String
        For i As Integer = 1 To 4
            slabs(i - 1) = Val(dgvTaxDetails.Item("StartSB" & i, Currow).Value & "") & "<->" &
                           Val(dgvTaxDetails.Item("ENDSB" & i, Currow).Value & "") & "<->" &
                           Val(dgvTaxDetails.Item("TaxClassID" & i, Currow).Value & "")
        Next
        Return String.Join("//", slabs)
    End Function

End Class
