' NTC 2004 spectrum (906): each job through the form as the main window opens it.
' Expected values worked out from the NTC 2004 table in Parametros_ntc04 and Espectro_tipo_1.
Public Class Form906Tests
    Inherits ConHerramienta
    Private Shared Function Calcular(ByVal f As espectrosntc04D_906) As List(Of String)
        Return Modales(Sub() f.btncalc_906.PerformClick())
    End Function

    ''' <summary>
    ''' Joins columns 0 and 1 of grid row r with two spaces, so one period and its ordinate compare
    ''' as a single string. Row 0 holds the column headers, so row 1 is the first point.
    ''' </summary>
    Private Shared Function Fila(ByVal f As espectrosntc04D_906, ByVal r As Integer) As String
        Return CStr(f.grid1_906(r, 0)) & "  " & CStr(f.grid1_906(r, 1))
    End Function

    <Fact>
    Public Sub S1_GroupAndZoneFillTheParameters()
        Dim f = Abrir(Of espectrosntc04D_906)("SI", "906")
        ' Only the two selections change here. The test expects all six parameter boxes to refill
        ' from them without any button press.
        f.combogrupo_906.SelectedIndex = 1
        f.combozona_906.SelectedIndex = 4
        ' Zone IIIc: ao 0.10, c 0.40, Ta 1.25, Tb 4.2, r 2; group B: factor 1.
        Assert.Equal({"0.10", "0.40", "1.25", "4.20", "2.00", "1.00"},
                     {f.txtao_906.Text, f.txtc_906.Text, f.txtta_906.Text, f.txttb_906.Text, f.txtr_906.Text, f.txtfactor_906.Text})
    End Sub

    <Fact>
    Public Sub S2_CalculateFillsTableAndChartWithEachOption()
        Dim f = Abrir(Of espectrosntc04D_906)("US", "906")
        ' With the default zone, group and Q, a step of 0.5 gives the 13 periods listed below,
        ' with Ta and Tb inserted among the regular steps.
        f.txtdeltat_906.Text = "0.5"
        Assert.Empty(Calcular(f))
        ' Zone I, group A, Q = 4: 0, Ta 0.2, 0.5, 1, Tb 1.35, 1.5 ... 5 = 13 points.
        ' Plateau 0.16 / 4 * 1.5 * 9.81 / 0.3048 = 1.93 ft/s2; T = 2: 1.93 * 1.35 / 2 = 1.30.
        Assert.Equal("Results: Available", f.RibbonLabel1.Text)
        ' The grid holds the 13 points plus the header row and one trailing row. That is why an
        ' empty grid counts 2 rows in the other tests.
        Assert.Equal(15, f.grid1_906.Rows.Count)
        Assert.Equal("a [ft/s2]", f.grid1_906(0, 1))
        Assert.Equal("a [ft/s2]", f.chart1_906.ChartArea.AxisY.Text)
        Assert.Equal("Design", f.ds1_906.Label)
        ' Row 5 is Tb = 1.35, the last point on the plateau. Row 7 is T = 2, already on the
        ' descending branch.
        Assert.Equal("1.35  1.93", Fila(f, 5))
        Assert.Equal("2.00  1.30", Fila(f, 7))
        ' Free Q = 2 and 5 points over Tmax 5 (∆T = 1): 0, 0.2, 1, 1.35, 2 ... 5.
        f.check1_906.Checked = True
        f.comboq_906.Text = "2"
        f.check2_906.Checked = True
        f.txtdeltat_906.Text = "5"
        Assert.Empty(Calcular(f))
        Assert.Equal(10, f.grid1_906.Rows.Count)
        ' Halving Q to 2 doubles the plateau: 0.16 / 2 * 1.5 * 9.81 / 0.3048 = 3.86. At T = 5 the
        ' descent gives 3.86 * 1.35 / 5 = 1.04.
        Assert.Equal("0.20  3.86", Fila(f, 2))
        Assert.Equal("5.00  1.04", Fila(f, 8))
    End Sub

    <Fact>
    Public Sub S4_AgSwitchesHeadersAndDropsTheResults()
        Dim f = Abrir(Of espectrosntc04D_906)("MKS", "906")
        f.txtdeltat_906.Text = "1"
        Calcular(f)
        ' Switching to fractions of g changes both headers at once and discards the earlier run,
        ' leaving only the header row and the trailing row.
        f.check3_906.Checked = True
        Assert.Equal(2, f.grid1_906.Rows.Count)
        Assert.Equal("[a/g]", f.grid1_906(0, 1))
        Assert.Equal("[a/g]", f.chart1_906.ChartArea.AxisY.Text)
        Assert.Equal("Results: Not available", f.RibbonLabel1.Text)
        Calcular(f)
        ' T = 0: ao * factor = 0.04 * 1.5.
        Assert.Equal("0.00  0.060", Fila(f, 1))
        ' Unchecking restores the m/s2 header but, like checking, leaves the grid empty until the
        ' next run.
        f.check3_906.Checked = False
        Assert.Equal("a [m/s2]", f.grid1_906(0, 1))
        Assert.Equal(2, f.grid1_906.Rows.Count)
    End Sub

    <Fact>
    Public Sub S5_SaveWritesTheSpeHeaderOrPlainPairs()
        Dim f = Abrir(Of espectrosntc04D_906)("MKS", "906")
        ' Group B makes the factor 1, so the saved ordinates are the plain zone values in m/s2.
        f.combogrupo_906.SelectedIndex = 1
        f.txtdeltat_906.Text = "1"
        Calcular(f)
        f.tabdatos_906.SelectedIndex = 1
        Dim dir = IO.Path.Combine(IO.Path.GetTempPath(), "Form906Tests")
        ' The directory must exist before File.Delete, which throws for a missing directory but
        ' does nothing for a missing file. Deleting both files first means the content checks read
        ' only what this run wrote.
        IO.Directory.CreateDirectory(dir)
        Dim spe = IO.Path.Combine(dir, "zonaI.spe")
        Dim txt = IO.Path.Combine(dir, "zonaI.txt")
        IO.File.Delete(spe)
        IO.File.Delete(txt)
        ' Zone I, group B, Q = 4: 0.04 * 9.81 at T = 0, plateau 0.16 / 4 * 9.81, then * 1.35 / T.
        Dim datos = "0.00  0.39|0.20  0.39|1.00  0.39|1.35  0.39|2.00  0.26|3.00  0.18|4.00  0.13|5.00  0.11|"
        ' Modales gets the target path and 0 here, and 1 for the .txt save below. The last message
        ' seen must be the success notice.
        Dim vistos = Modales(Sub() f.btnsave_906.PerformClick(), spe, 0)
        Assert.Equal("Gallalia " & MyProject.Forms.gallalia_main.version & "|File successfully saved!", vistos.Last())
        Assert.Equal(("SPECTRUM|zonaI|0  0  0  1|0  8|" & datos).Replace("|", vbCrLf), IO.File.ReadAllText(spe))
        Modales(Sub() f.btnsave_906.PerformClick(), txt, 1)
        Assert.Equal(datos.Replace("|", vbCrLf), IO.File.ReadAllText(txt))
    End Sub

    <Fact>
    Public Sub S6_CopyPutsTheChartOnTheClipboard()
        Dim f = Abrir(Of espectrosntc04D_906)("SI", "906")
        f.txtdeltat_906.Text = "0.5"
        Calcular(f)
        f.tabdatos_906.SelectedIndex = 1
        ' Text on the clipboard first guarantees there is no image, so an image found afterwards
        ' can only come from the Copy button.
        Clipboard.SetText("nothing yet")
        Assert.False(Clipboard.ContainsImage())
        f.btncopy_906.PerformClick()
        Assert.True(Clipboard.ContainsImage())
    End Sub

    <Fact>
    Public Sub S7_ChangingAnInputAfterARunMakesResultsObsolete()
        Dim f = Abrir(Of espectrosntc04D_906)("US", "906")
        f.txtdeltat_906.Text = "0.5"
        Calcular(f)
        ' A new zone alone turns the status to Obsolete. The run in between restores it, so the
        ' next check shows that the combofirreg_906 selection triggers it on its own.
        f.combozona_906.SelectedIndex = 2
        Assert.Equal("Results: Obsolete", f.RibbonLabel1.Text)
        Calcular(f)
        f.combofirreg_906.SelectedIndex = 3
        Assert.Equal("Results: Obsolete", f.RibbonLabel1.Text)
    End Sub

    <Fact>
    Public Sub MissingOrOutOfRangeInputIsFlaggedAndParametersComeForward()
        Dim f = Abrir(Of espectrosntc04D_906)("MKS", "906")
        f.txtdeltat_906.Text = "0.5"
        ' Each probe types a value into one box, leaves tab 1 showing and calculates. It expects
        ' no message box, the box coloured, tab 0 brought forward, no results and an empty grid,
        ' then types 1 so the next probe starts from valid input.
        Dim probar = Sub(caja As Control, texto As String, color As Color)
                         caja.Text = texto
                         f.tabdatos_906.SelectedIndex = 1
                         Assert.Empty(Calcular(f))
                         Assert.Equal(color, caja.BackColor)
                         Assert.Equal(0, f.tabdatos_906.SelectedIndex)
                         Assert.Equal("Results: Not available", f.RibbonLabel1.Text)
                         Assert.Equal(2, f.grid1_906.Rows.Count)
                         caja.Text = "1"
                     End Sub
        ' Red marks an empty box. GreenYellow marks a value that parses but is out of range, here
        ' a negative Tb.
        probar(f.txttb_906, "", Color.Red)
        probar(f.txttb_906, "-2", Color.GreenYellow)
        ' The Q box is only checked once check1 frees it. ∆T = 0 only counts as a range error once
        ' check2 makes the box a point count.
        f.check1_906.Checked = True
        probar(f.comboq_906, "", Color.Red)
        probar(f.comboq_906, "-1", Color.GreenYellow)
        f.check2_906.Checked = True
        probar(f.txtdeltat_906, "0", Color.GreenYellow)
    End Sub

    <Fact>
    Public Sub BadStepOrUnreadableTextAnswersWithAMessage()
        Dim f = Abrir(Of espectrosntc04D_906)("MKS", "906")
        Dim caption = "Gallalia " & MyProject.Forms.gallalia_main.version & "|"
        ' With check2 off the box is a step, and a negative step is reported by a message rather
        ' than a colour.
        f.txtdeltat_906.Text = "-0.1"
        Assert.Equal({caption & "Error: ∆T > 0"}, Calcular(f))
        f.txtdeltat_906.Text = "0.5"
        f.txtao_906.Text = "x"
        Assert.Equal({caption & "Data entry error!"}, Calcular(f))
        f.txtao_906.Text = "0.04"
        ' In points mode unreadable text still gives the data entry message, and no results are
        ' left afterwards.
        f.check2_906.Checked = True
        f.txtdeltat_906.Text = "ten"
        Assert.Equal({caption & "Data entry error!"}, Calcular(f))
        Assert.Equal("Results: Not available", f.RibbonLabel1.Text)
    End Sub

End Class
