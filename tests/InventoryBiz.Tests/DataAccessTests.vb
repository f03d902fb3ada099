' The company database through the program's own data-access routines (mdlMain, sqlControl),
' against the SQL Server stand-in loaded from src/Database.
Public Class DataAccessTests

    <Fact>
    Public Sub GetTableValue_ReadsASeededRow_AndEmptyWhenNoRowMatches()
        Assert.NotEqual("", GetTableValue("tblVchType", "VchType", " where VchTypeID=1"))
        Assert.Equal("", GetTableValue("tblVchType", "VchType", " where VchTypeID=-5"))
    End Sub

    <Fact>
    Public Sub GetMaxID_GivesOneMoreThanTheHighestID()
        Dim highest As Long = Val(GetTableValue("tblVchType", "max(VchTypeID)"))
        Assert.Equal(highest + 1, GetMaxID("tblVchType", "VchTypeID"))
        Assert.Equal(1L, GetMaxID("tblVchType", "VchTypeID", "VchTypeID < 0"))
    End Sub

    <Fact>
    Public Sub RecordsetRollsBackAndCommitsItsTransaction()
        Dim id As Long = GetMaxID("tblArea", "AreaID")
        Dim rs As New sqlControl
        rs.BeginTrans = True
        rs.Execute("insert into tblArea (AreaID, Area) values (" & id & ", 'Rolled back')")
        Assert.Equal(1, rs.RecordCount)
        rs.RollbackTrans = True
        Assert.Equal("", GetTableValue("tblArea", "Area", " where AreaID=" & id))

        rs.BeginTrans = True
        rs.AddParam("@ID", id)
        rs.AddParam("@Area", "Committed")
        rs.Execute("insert into tblArea (AreaID, Area) values (@ID, @Area)")
        rs.CommitTrans = True
        Assert.Equal("Committed", GetTableValue("tblArea", "Area", " where AreaID=" & id))
        rs.Execute("delete from tblArea where AreaID=" & id)
    End Sub

    <Fact>
    Public Sub RecordsetWalksRowsAndReportsABadQueryWithoutThrowing()
        Dim rs As New sqlControl
        rs.Open("select VchTypeID from tblVchType where VchTypeID in (1, 2) order by VchTypeID")
        Assert.Equal(2, rs.RecordCount)
        Assert.Equal(1, CInt(rs("VchTypeID")))
        rs.MoveNext()
        Assert.Equal(2, CInt(rs!VchTypeID))
        rs.MoveNext()
        Assert.True(rs.eof)

        rs.ShowExceptionAutomatically = False
        rs.Open("select * from tblNoSuchTable")
        Assert.NotEqual("", rs.Exception)
        Assert.True(rs.eof)
    End Sub

End Class
