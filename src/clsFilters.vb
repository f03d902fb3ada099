Public Class clsFilters
  ''' <summary>
  ''' Stored with a leading and trailing comma, for example "3,7" becomes ",3,7,", and ",3," stays
  ''' as it is.
  ''' </summary>
  Private _Categories As String
  Public Property Categories() As String
    Get
      Return _Categories
    End Get
    Set(ByVal value As String)
      _Categories = value
      ' A Nothing or empty value makes Substring throw, so the value is stored unchanged.
      Try
        If _Categories.Substring(0, 1).ToString <> "," Then
          _Categories = "," & _Categories
        End If
      Catch ex As Exception
      End Try
      Try
        If _Categories.Substring(_Categories.Length - 1, 1).ToString <> "," Then
          _Categories = _Categories & ","
        End If
      Catch ex As Exception
      End Try
    End Set
  End Property

  Private _Mnfs As String
  Public Property Mnfs() As String
    Get
      Return _Mnfs
    End Get
    Set(ByVal value As String)
      _Mnfs = value
      ' Unlike Categories, a Nothing or empty value throws out of this setter.
      If _Mnfs.Substring(0, 1).ToString <> "," Then
        _Mnfs = "," & _Mnfs
      End If
      If _Mnfs.Substring(_Mnfs.Length - 1, 1).ToString <> "," Then
        _Mnfs = _Mnfs & ","
      End If
    End Set
  End Property

  Private _ItemClassIDs As String
  Public Property ItemClassIDs() As String
    Get
      Return _ItemClassIDs
    End Get
    Set(ByVal value As String)
      _ItemClassIDs = value
      If _ItemClassIDs.Substring(0, 1).ToString <> "," Then
        _ItemClassIDs = "," & _ItemClassIDs
      End If
      If _ItemClassIDs.Substring(_ItemClassIDs.Length - 1, 1).ToString <> "," Then
        _ItemClassIDs = _ItemClassIDs & ","
      End If
    End Set
  End Property

  Public Property RateDiscountPercentage As Double
  Public Property blnReduceFromRate As Boolean
  Public Property blnApplyDiscountAsItemDiscount As Boolean
End Class
