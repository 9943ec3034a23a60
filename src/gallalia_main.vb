Public Class gallalia_main

    ' Read by every tool when it loads: the unit system, the theme index into
    ' C1ThemeController.GetThemes and the version shown in captions and notes.
    Public unidades As String = "MKS"
    Public tema As Integer = 0
    Public version As String = My.Application.Info.Version.ToString

    Private Sub Unidades_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuMKS.Click, menuUS.Click, menuSI.Click

        unidades = CType(sender, ToolStripMenuItem).Text
        menuMKS.Checked = (unidades = "MKS")
        menuUS.Checked = (unidades = "US")
        menuSI.Checked = (unidades = "SI")

    End Sub

End Class
