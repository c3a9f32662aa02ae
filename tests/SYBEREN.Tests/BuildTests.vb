<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Public Class BuildTests

    <Fact>
    Public Sub FormsWithDesignerResourcesAreCreated()
        ' The farm form is made late-bound from its ProgID, and the Gas_Layer directly; each must
        ' carry its designer resources, the toolbar's four images and the label's text.
        Using farm As Control = CType(CreateObject("SYBEREN380.FormFarm"), Control), layer As New SYBEREN.Gas_Layer()
            Assert.Equal(4, CType(farm.Controls.Find("tbrMain", True)(0), ToolStrip).ImageList.Images.Count)
            Assert.Equal("Procedures Where User FORTRAN Is Required:", layer.Controls.Find("lblProc", True)(0).Text)
        End Using
        ' Assembly.GetType also returns non-public types; the dialog is disposed by hand since it
        ' is outside the Using.
        Dim nodeDialog As Form = Activator.CreateInstance(GetType(SYBEREN.FormFarm).Assembly.GetType("SYBEREN.frmNodeHandle"))
        Assert.NotNull(nodeDialog.Icon)
        nodeDialog.Dispose()
    End Sub

End Class
