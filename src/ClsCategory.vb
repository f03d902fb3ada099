''' <summary>
''' Pairs a category's integer ID with its name in two independent get/set properties with no
''' validation, so until assigned the ID reads 0 and the name reads Nothing.
''' </summary>
Public Class ClsCategory
    Private m_CategoryID As Integer
    Public Property CategoryID() As Integer
        Get
            Return m_CategoryID
        End Get
        Set(ByVal value As Integer)
            m_CategoryID = value
        End Set
    End Property

    Private m_CategoryName As String
    Public Property CategoryName() As String
        Get
            Return m_CategoryName
        End Get
        Set(ByVal value As String)
            m_CategoryName = value
        End Set
    End Property
End Class
