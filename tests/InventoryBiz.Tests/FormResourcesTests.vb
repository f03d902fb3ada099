Imports System.Reflection

' Every window whose designer reads its own resources (ComponentResourceManager) is built as the
' program builds it, so a missing or mistyped resource fails here.
Public Class FormResourcesTests

    <Fact>
    Public Sub EveryFormWithResourcesIsBuiltFromThem()
        Dim program As Assembly = GetType(frmExplorer).Assembly
        Dim failed As New List(Of String)
        Dim built As Integer = 0
        For Each name As String In program.GetManifestResourceNames()
            If Not name.EndsWith(".resources") OrElse name = "InventoryBiz.Resources.resources" Then Continue For
            Dim formType As Type = program.GetType(name.Substring(0, name.Length - ".resources".Length))
            If formType Is Nothing OrElse Not GetType(System.Windows.Forms.Form).IsAssignableFrom(formType) Then Continue For
            Try
                Dialogs.Watch(Sub() CType(Activator.CreateInstance(formType, True), System.Windows.Forms.Form).Dispose())
                built += 1
            Catch ex As Exception
                Dim inner As Exception = If(ex.InnerException, ex)
                If TypeOf inner Is Resources.MissingManifestResourceException OrElse TypeOf inner Is InvalidCastException Then failed.Add(formType.Name & ": " & inner.Message)
            End Try
        Next
        Assert.Empty(failed)
        Assert.True(built >= 25, built & " forms built")
    End Sub

End Class
