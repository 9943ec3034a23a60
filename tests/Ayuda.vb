' Test helpers: open a tool as the main window does, and answer the modal windows that a job
' raises (message boxes and the save dialog), as a user would.
Public Module Ayuda

    ' Picks the unit system and then the tool from the main window's menus.
    Public Function Abrir(Of T As Form)(ByVal unidades As String, ByVal herramienta As String) As T
        Dim main As gallalia_main = MyProject.Forms.gallalia_main
        main.Show()
        For Each item As ToolStripMenuItem In main.menuUnits.DropDownItems
            If item.Text = unidades Then item.PerformClick()
        Next
        For Each item As ToolStripItem In main.menuSeismic.DropDownItems.Cast(Of ToolStripItem).Concat(main.menuWind.DropDownItems.Cast(Of ToolStripItem))
            If item.Name = "menu" & herramienta Then item.PerformClick()
        Next
        Return DirectCast(main.MdiChildren(main.MdiChildren.Length - 1), T)
    End Function

    ' A click on a grid cell, passed on as the stand-in passes its DataGridView's CellClick.
    Public Sub Clic(ByVal g As C1.Win.C1FlexGrid.C1FlexGrid, ByVal r As Integer, ByVal c As Integer)
        Dim v = CType(g.Controls(0), DataGridView)
        v.CurrentCell = v.Rows(r - 1).Cells(c)
        GetType(DataGridView).GetMethod("OnCellClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(v, {New DataGridViewCellEventArgs(c, r - 1)})
    End Sub

    ' Column c below the header, blank entry row included: "10,30,".
    Public Function Col(ByVal g As C1.Win.C1FlexGrid.C1FlexGrid, ByVal c As Integer) As String
        Return String.Join(",", Enumerable.Range(1, g.Rows.Count - 1).Select(Function(r) CStr(g(r, c))))
    End Function

    ' The segment table as "number:z" pairs, blank entry row included: "1:10 2:20 :".
    Public Function Tabla(ByVal g As C1.Win.C1FlexGrid.C1FlexGrid) As String
        Return String.Join(" ", Enumerable.Range(1, g.Rows.Count - 1).Select(Function(r) g(r, 0) & ":" & g(r, 1)))
    End Function

    ' The values a chart series holds.
    Public Function Puntos(ByVal a As C1.Win.C1Chart.ChartDataArray) As Double()
        Return CType(a.GetType().GetField("values", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(a), Double())
    End Function

    ' Runs trabajo and answers every modal window it opens: a message box with OK, the save
    ' dialog with archivo and the filter filtro (0-based), or Cancel when archivo is Nothing.
    ' Returns what they showed: "caption|message" for a message box, the title for a dialog.
    Public Function Modales(ByVal trabajo As Action, Optional ByVal archivo As String = Nothing, Optional ByVal filtro As Integer = 0) As List(Of String)
        Dim vistos As New List(Of String)
        Dim reloj As New Timer With {.Interval = 50}
        AddHandler reloj.Tick, Sub()
                                   For Each f As Form In Application.OpenForms
                                       If Not f.Modal OrElse Not f.Visible Then Continue For
                                       Dim botones As New List(Of Button)
                                       Dim combos As New List(Of ComboBox)
                                       For Each c As Control In f.Controls
                                           If TypeOf c Is Button Then botones.Add(CType(c, Button))
                                           If TypeOf c Is ComboBox Then combos.Add(CType(c, ComboBox))
                                       Next
                                       If f.GetType().Name = "MessageBoxForm" Then
                                           Dim texto = f.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(f)
                                           vistos.Add(f.Text & "|" & CStr(texto))
                                           CType(f.AcceptButton, Button).PerformClick()
                                       Else
                                           vistos.Add(f.Text)
                                           If archivo Is Nothing Then
                                               botones.Find(Function(b) b.Text = "Cancel").PerformClick()
                                           Else
                                               combos(0).SelectedIndex = filtro
                                               combos(1).Text = archivo
                                               CType(f.AcceptButton, Button).PerformClick()
                                           End If
                                       End If
                                       Exit For
                                   Next
                               End Sub
        reloj.Start()
        Try
            trabajo()
        Finally
            reloj.Stop()
        End Try
        Return vistos
    End Function

End Module

' Test classes that open tools inherit this: each test closes its tool, as one left open after
' its status bar changed is finalized at the end of the run, where Mono's X11 buffers fail and
' end the runner.
Public MustInherit Class ConHerramienta
    Implements IDisposable

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each hijo As Form In MyProject.Forms.gallalia_main.MdiChildren
            hijo.Close()
        Next
    End Sub

End Class
