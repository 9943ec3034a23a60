' The main window: it opens each tool inside itself, with the unit system and theme picked.
Public Class MainTests
    Inherits ConHerramienta

    <Fact>
    Public Sub EachToolOpensInsideTheMainWindowWithTheUnitsPicked()
        For Each herramienta As String In {"901", "905", "906", "908", "902", "904", "907", "909"}
            Dim tool As Form = Abrir(Of Form)("US", herramienta)
            Assert.Same(MyProject.Forms.gallalia_main, tool.MdiParent)
            ' Every pass must leave a single MDI child, so the tool opened on the previous pass is
            ' no longer a child.
            Assert.Single(MyProject.Forms.gallalia_main.MdiChildren)
            ' The tool's status-bar label shows the unit system it was opened with.
            Assert.Equal("US", CType(tool.Controls.Find("C1StatusBar1", True)(0), ToolStrip).Items.Find("RibbonLabel2", False)(0).Text)
        Next
        Abrir(Of Form)("SI", "904")
        ' Opening with another system also updates the main window's own unit field.
        Assert.Equal("SI", MyProject.Forms.gallalia_main.unidades)
    End Sub

    <Fact>
    Public Sub ThemePickedAppliesToTheNextTool()
        Dim main As gallalia_main = MyProject.Forms.gallalia_main
        main.Show()
        main.menuTheme.DropDownItems(1).PerformClick()
        Assert.Equal(1, main.tema)
        Dim tool = Abrir(Of espectroscfe93D_901)("MKS", "901")
        Assert.Equal(Color.FromArgb(238, 238, 242), tool.grid1_901.BackColor)
        main.menuTheme.DropDownItems(0).PerformClick()
        ' After switching back to the first theme, a newly opened tool gets a different grid
        ' colour.
        Assert.NotEqual(Color.FromArgb(238, 238, 242), Abrir(Of espectroscfe93D_901)("MKS", "901").grid1_901.BackColor)
    End Sub

End Class
