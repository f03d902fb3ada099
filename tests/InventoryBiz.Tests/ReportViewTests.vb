' The report console's view builders (mdlReports.CreateAutoView*): each drops and re-creates its view
' in the company database, and the report then selects from it.
Public Class ReportViewTests

    Private Shared Sub AssertSelectable(ByVal view As String)
        Dim rs As New sqlControl
        rs.ShowExceptionAutomatically = False
        rs.Open("select * from " & view)
        Assert.Equal("", rs.Exception)
        Assert.Equal("1", GetTableValue("sys.views", "count(*)", " where Name='" & view & "'"))
    End Sub

    <Fact>
    Public Sub SalesAndPurchaseViewsAreBuiltAgainOnEachCallAndSelectable()
        Dim names As New List(Of String)
        Dim boxes = Dialogs.Watch(Sub()
                                      names.Add(CreateAutoViewvwSales())
                                      names.Add(CreateAutoViewvwSales())
                                      names.Add(CreateAutoViewvwPurchase())
                                  End Sub)
        Assert.Empty(boxes)
        Assert.Equal("Sales", names(0))
        Assert.Equal("Sales", names(1))
        AssertSelectable(names(0))
        AssertSelectable(names(2))
        Dim rs As New sqlControl
        rs.Open("select AnyWhere, BillType, NetAmount from Sales where 1=0")
        Assert.Equal(3, rs.FieldCount)
    End Sub

End Class
