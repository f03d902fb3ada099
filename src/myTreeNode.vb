''' <summary>
''' Tree node carrying four extra public values, each copied from the matching constructor argument;
''' the constructor leaves the inherited node Text unset.
''' </summary>
Friend Class myTreeNode
    Inherits System.Windows.Forms.TreeNode

    Public MyShowText As String
    Public MyIntg As Integer
    Public MyStrng As String
    Public MyTag As String

    Public Sub New(ByVal ShowText As String, ByVal Intg As Integer, ByVal Strng As String, ByVal Tag As String)
        MyShowText = ShowText
        MyIntg = Intg
        MyStrng = Strng
        MyTag = Tag
    End Sub
End Class
