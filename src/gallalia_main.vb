Public Class gallalia_main

    ' Read by every tool when it loads: the unit system, the theme index into
    ' C1ThemeController.GetThemes and the version shown in captions and notes.
    Public unidades As String = "MKS"
    Public tema As Integer = 0
    Public version As String = My.Application.Info.Version.ToString

    Private herramienta As Form

    Private Sub Gallalia_main_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' One Theme entry per theme, in GetThemes order, so its index is the value of tema.
        For Each theme As String In C1.Win.C1Themes.C1ThemeController.GetThemes
            menuTheme.DropDownItems.Add(theme, Nothing, AddressOf Tema_Click)
        Next
        CType(menuTheme.DropDownItems(tema), ToolStripMenuItem).Checked = True

    End Sub

    Private Sub Herramienta_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menu901.Click, menu905.Click, menu906.Click, menu908.Click, menu902.Click, menu904.Click, menu907.Click, menu909.Click

        ' The tool shown is closed and a new instance of the one picked fills the window.
        If herramienta IsNot Nothing Then
            herramienta.Close()
        End If
        If sender Is menu901 Then
            herramienta = New espectroscfe93D_901
        ElseIf sender Is menu905 Then
            herramienta = New espectroscfe15D_905
        ElseIf sender Is menu906 Then
            herramienta = New espectrosntc04D_906
        ElseIf sender Is menu908 Then
            herramienta = New espectrosntc17D_908
        ElseIf sender Is menu902 Then
            herramienta = New vientocfe93D_902
        ElseIf sender Is menu904 Then
            herramienta = New vientocfe08D_904
        ElseIf sender Is menu907 Then
            herramienta = New vientontc04D_907
        Else
            herramienta = New vientontc17D_909
        End If
        herramienta.MdiParent = Me
        herramienta.Dock = DockStyle.Fill
        herramienta.Show()

    End Sub

    Private Sub Unidades_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuMKS.Click, menuUS.Click, menuSI.Click

        unidades = CType(sender, ToolStripMenuItem).Text
        menuMKS.Checked = (unidades = "MKS")
        menuUS.Checked = (unidades = "US")
        menuSI.Checked = (unidades = "SI")

    End Sub

    Private Sub Tema_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        tema = menuTheme.DropDownItems.IndexOf(CType(sender, ToolStripItem))
        For Each item As ToolStripMenuItem In menuTheme.DropDownItems
            item.Checked = (item Is sender)
        Next

    End Sub

End Class
