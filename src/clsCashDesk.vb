''' <summary>
''' What a sales window hands to the cash desk (frmcashDesk) for one bill, and the SQL the cash desk
''' hands back for the window to run when it saves the bill (with &lt;SALESREFID&gt; and
''' &lt;CASHDESKMAXID&gt; still to be replaced).
''' </summary>
Public Class clsCashDesk
    Public Property VchTypeid As Long
    Public Property blnEditMode As Boolean
    Public Property RefId As Long
    Public Property StrMOP As String
    Public Property StrPartyName As String
    Public Property IntPartyID As Long
    Public Property KeyBoardmode As String
    Public Property dBLbILLaMOUNT As Double
    Public Property MobileNo As String
    Public Property ParentVchTypeID As Long
    Public Property defcardledgerid As Long
    Public Property strInsertSql As String = ""
    Public Property strUpdateSql As String = ""

    Public Sub New(ByVal VchTypeid As Long, ByVal blnEditMode As Boolean, ByVal RefId As Long, ByVal StrMOP As String, ByVal StrPartyName As String,
                   ByVal IntPartyID As Long, ByVal KeyBoardmode As String, ByVal dBLbILLaMOUNT As Double, ByVal MobileNo As String,
                   ByVal ParentVchTypeID As Long, ByVal defcardledgerid As Long)
        Me.VchTypeid = VchTypeid
        Me.blnEditMode = blnEditMode
        Me.RefId = RefId
        Me.StrMOP = StrMOP
        Me.StrPartyName = StrPartyName
        Me.IntPartyID = IntPartyID
        Me.KeyBoardmode = KeyBoardmode
        Me.dBLbILLaMOUNT = dBLbILLaMOUNT
        Me.MobileNo = MobileNo
        Me.ParentVchTypeID = ParentVchTypeID
        Me.defcardledgerid = defcardledgerid
    End Sub
End Class
