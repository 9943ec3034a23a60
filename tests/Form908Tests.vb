' NTC 2017 spectra (908): ao 0.1, c 0.4, Ta 0.2, Tb 0.5, k 1 (fractions of g), group B
' (factor 1), Q 4, k1 1.25. Elastic: 0.981 at T = 0, 3.924 on the plateau, c·(Tb/T)^2 past Tb.
' Design divides by cq·(k1·q_1 + lambda): at T = 0 cq = 1, eta = 1.25·2 + 0.5; at Ta cq = 4,
' eta = 2.5.
Public Class Form908Tests
    Inherits ConHerramienta
    Private Shared Function Abierto(ByVal unidades As String, ByVal deltat As String) As espectrosntc17D_908
        ' Sets group index 2 (factor 1.00) and the spectrum values from the header, in fractions
        ' of g, and leaves ∆T to the caller. The other options keep what the form opens with.
        Dim f = Abrir(Of espectrosntc17D_908)(unidades, "908")
        f.combogrupo_908.SelectedIndex = 2
        f.txtao_908.Text = "0.1"
        f.txtc_908.Text = "0.4"
        f.txtta_908.Text = "0.2"
        f.txttb_908.Text = "0.5"
        f.txtk_908.Text = "1"
        f.txtdeltat_908.Text = deltat
        Return f
    End Function

    Private Shared Function Calcula(ByVal f As espectrosntc17D_908) As List(Of String)
        ' The tests read the returned list as the messages the run showed, empty when it showed
        ' none.
        Return Modales(Sub() f.btncalc_908.PerformClick())
    End Function

    Private Shared Function Fila(ByVal f As espectrosntc17D_908, ByVal r As Integer) As String
        ' A single space separates period and ordinate here. Row 0 is the header, so row 1 is T =
        ' 0.
        Return CStr(f.grid1_908(r, 0)) & " " & CStr(f.grid1_908(r, 1))
    End Function

    <Fact>
    Public Sub S1_GroupFillsTheFactor()
        Dim f = Abrir(Of espectrosntc17D_908)("MKS", "908")
        ' Opening the form shows group index 0 with factor 1.50. Each selection refills the factor
        ' without a calculation.
        Assert.Equal("1.50", f.txtfactor_908.Text)
        f.combogrupo_908.SelectedIndex = 1
        Assert.Equal("1.30", f.txtfactor_908.Text)
        f.combogrupo_908.SelectedIndex = 2
        Assert.Equal("1.00", f.txtfactor_908.Text)
    End Sub

    <Fact>
    Public Sub S2_CalculateFillsTableAndChartWithEachOption()
        Dim f = Abierto("MKS", "0.25")
        Assert.Empty(Calcula(f))
        Assert.Equal("Results: Available", f.RibbonLabel1.Text)
        ' 0 to 5 by 0.25 plus Ta: 22 points.
        Assert.Equal(24, f.grid1_908.Rows.Count)
        ' Row 1 is T = 0: 0.981 / 3 = 0.33. Row 2 is Ta: 3.924 / 10 = 0.39. Row 5 is T = 0.75,
        ' where the elastic 3.924·(0.5/0.75)² = 1.74 gives 0.17. Row 22, T = 5, rounds to 0.00.
        Assert.Equal({"0.00 0.33", "0.20 0.39", "0.75 0.17", "5.00 0.00"}, {Fila(f, 1), Fila(f, 2), Fila(f, 5), Fila(f, 22)})
        Assert.True(f.chart1_908.Legend.Visible)
        ' Free Q = 2.2 (q_1 = 1.75) and 4 points (∆T = 1.25): 0, Ta, Tb, 1.25, 2.5, 3.75, 5.
        f.check1_908.Checked = True
        f.comboq_908.Text = "2.2"
        f.check3_908.Checked = True
        f.txtdeltat_908.Text = "4"
        Assert.Empty(Calcula(f))
        ' The step 5 / 4 = 1.25, with Ta 0.2 and Tb 0.5 inserted, gives 7 points. With the header
        ' and trailing row that makes 9 rows, and row 4 is T = 1.25.
        Assert.Equal(9, f.grid1_908.Rows.Count)
        Assert.Equal({"0.00 0.37", "0.20 0.82", "1.25 0.13"}, {Fila(f, 1), Fila(f, 2), Fila(f, 4)})
        ' 10 % damping with Ts = 0.4 (0.5^0.4 up to 2.5·Tb) and k1 = 0.8.
        f.check2_908.Checked = True
        f.txtamort_908.Text = "10"
        f.txtts_908.Text = "0.4"
        ' Index 2 of the k1 list is the 0.8 named above. Together these changes raise the
        ' ordinates at Ta and at 1.25 to 1.04 and 0.17.
        f.combok1_908.SelectedIndex = 2
        Assert.Empty(Calcula(f))
        Assert.Equal({"0.20 1.04", "1.25 0.17"}, {Fila(f, 2), Fila(f, 4)})
    End Sub

    <Fact>
    Public Sub S3_SpectrumComboSwitchesElasticAndDesign()
        Dim f = Abierto("SI", "0.25")
        Calcula(f)
        ' After a calculation the combo shows Design. Index 0 shows the elastic ordinates of the
        ' same run without recalculating.
        Assert.Equal(1, f.comboespectro_908.SelectedIndex)
        f.comboespectro_908.SelectedIndex = 0
        ' The elastic values are 0.1·9.81 = 0.98 at T = 0 and 0.4·9.81 = 3.92 on the plateau. Past
        ' Tb they are 3.924·(0.5/0.75)² = 1.74 and 3.924·(0.5/1)² = 0.98.
        Assert.Equal({"0.00 0.98", "0.20 3.92", "0.75 1.74", "1.00 0.98"}, {Fila(f, 1), Fila(f, 2), Fila(f, 5), Fila(f, 6)})
        ' Calculating from the Elastic view shows only the new design rows (∆T = 1: 8 points).
        f.txtdeltat_908.Text = "1"
        Calcula(f)
        Assert.Equal(1, f.comboespectro_908.SelectedIndex)
        Assert.Equal(10, f.grid1_908.Rows.Count)
        ' Row 9 is the trailing empty row, which Fila renders as a single space. Row 4, T = 1, is
        ' 0.981 / 10 = 0.10.
        Assert.Equal({"0.00 0.33", "1.00 0.10", " "}, {Fila(f, 1), Fila(f, 4), Fila(f, 9)})
    End Sub

    <Fact>
    Public Sub S4_AgSwitchesHeadersAndDropsResults()
        Dim f = Abierto("US", "0.25")
        Calcula(f)
        ' check4 switches to fractions of g and discards the results, including the design vector
        ' vectdiseno_908.
        f.check4_908.Checked = True
        Assert.Equal("Results: Not available", f.RibbonLabel1.Text)
        Assert.Equal(2, f.grid1_908.Rows.Count)
        Assert.Empty(f.vectdiseno_908)
        Assert.Equal({"[a/g]", "[a/g]"}, {CStr(f.grid1_908(0, 1)), f.chart1_908.ChartArea.AxisY.Text})
        Calcula(f)
        ' 0.1/3 and 0.4/4/2.5 of g.
        Assert.Equal({"0.00 0.033", "0.20 0.040"}, {Fila(f, 1), Fila(f, 2)})
        ' Unchecking restores the ft/s2 header in both the grid and the chart.
        f.check4_908.Checked = False
        Assert.Equal({"a [ft/s2]", "a [ft/s2]"}, {CStr(f.grid1_908(0, 1)), f.chart1_908.ChartArea.AxisY.Text})
    End Sub

    <Fact>
    Public Sub S5_SaveWritesSpeHeaderAndTxtRows()
        ' US: 0.327 m/s2 = 1.07 ft/s2 and 0.3924 m/s2 = 1.29 ft/s2.
        Dim f = Abierto("US", "0.25")
        Calcula(f)
        f.comboespectro_908.SelectedIndex = 0
        ' Calculating from the elastic view returns the combo to Design, so the file holds design
        ' ordinates: 0.327 m/s2 at T = 0 is 0.981 / 3.
        Calcula(f)
        f.tabdatos_908.SelectedIndex = 1
        Dim spe = IO.Path.Combine(IO.Path.GetTempPath(), "espectro908.spe")
        Dim txt = IO.Path.ChangeExtension(spe, "txt")
        IO.File.Delete(spe) : IO.File.Delete(txt)
        Dim vistos = Modales(Sub() f.btnsave_908.PerformClick(), spe, 0)
        Assert.Equal("Gallalia " & MyProject.Forms.gallalia_main.version & "|File successfully saved!", vistos.Last())
        Dim lineas = IO.File.ReadAllText(spe).Split({vbCrLf}, StringSplitOptions.None)
        Assert.Equal({"SPECTRUM", "espectro908", "0  0  0  1", "0  22", "0.00  1.07", "0.20  1.29"}, lineas.Take(6))
        ' 4 header lines plus 22 points make 26 lines. Split on the final CRLF adds an empty 27th
        ' element.
        Assert.Equal(27, lineas.Length)
        Modales(Sub() f.btnsave_908.PerformClick(), txt, 1)
        Dim filas = IO.File.ReadAllLines(txt)
        ' The .txt holds only the 22 pairs, and ReadAllLines returns no empty entry after the
        ' final line break.
        Assert.Equal(22, filas.Length)
        Assert.Equal("0.00  1.07", filas(0))
    End Sub

    <Fact>
    Public Sub S6_CopyPutsTheChartOnTheClipboard()
        Dim f = Abierto("MKS", "0.25")
        Calcula(f)
        f.tabdatos_908.SelectedIndex = 1
        ' Clearing first means an image found afterwards can only come from Copy.
        Clipboard.Clear()
        Assert.False(Clipboard.ContainsImage())
        f.btncopy_908.PerformClick()
        Assert.True(Clipboard.ContainsImage())
    End Sub

    <Fact>
    Public Sub S7_ChangedInputMakesResultsObsolete()
        Dim f = Abierto("MKS", "0.25")
        Calcula(f)
        ' Changing k alone marks the results Obsolete. The recalculation in between lets the group
        ' change be tested on its own.
        f.txtk_908.Text = "1.5"
        Assert.Equal("Results: Obsolete", f.RibbonLabel1.Text)
        Calcula(f)
        f.combogrupo_908.SelectedIndex = 0
        Assert.Equal("Results: Obsolete", f.RibbonLabel1.Text)
    End Sub

    <Fact>
    Public Sub MissingOrBadInputIsFlaggedAndParametersComeForward()
        Dim f = Abrir(Of espectrosntc17D_908)("MKS", "908")
        Dim caption = "Gallalia " & MyProject.Forms.gallalia_main.version & "|"
        ' The designer's placeholder counts as missing.
        f.tabdatos_908.SelectedIndex = 1
        Assert.Empty(Calcula(f))
        ' All four checks at once: the red box, tab 0 brought forward, no results and an empty
        ' grid.
        Assert.Equal({Color.Red.Name, "0", "Results: Not available", "2"}, {f.txtao_908.BackColor.Name, CStr(f.tabdatos_908.SelectedIndex), f.RibbonLabel1.Text, CStr(f.grid1_908.Rows.Count)})
        ' A fresh form with valid spectrum values but an empty ∆T flags that box red.
        f = Abierto("MKS", "")
        Calcula(f)
        Assert.Equal(Color.Red, f.txtdeltat_908.BackColor)
        f.txtc_908.Text = "-0.4"
        f.txtdeltat_908.Text = "0.5"
        f.tabdatos_908.SelectedIndex = 1
        Calcula(f)
        Assert.Equal({Color.GreenYellow.Name, "0"}, {f.txtc_908.BackColor.Name, CStr(f.tabdatos_908.SelectedIndex)})
        f.txtc_908.Text = "0.4"
        ' With check3 off the box is a step, so a negative value answers with a message rather
        ' than a colour.
        f.txtdeltat_908.Text = "-1"
        Assert.Equal({caption & "Error: ∆T > 0"}, Calcula(f))
        f.txtdeltat_908.Text = "x"
        Assert.Equal({caption & "Data entry error!"}, Calcula(f))
        ' check3 makes the box a point count, where 0 is flagged as out of range instead.
        f.check3_908.Checked = True
        f.txtdeltat_908.Text = "0"
        Calcula(f)
        Assert.Equal(Color.GreenYellow, f.txtdeltat_908.BackColor)
        f.txtdeltat_908.Text = "10"
        ' Free Q with nothing typed flags its box red. Once Q is filled, turning damping on with
        ' check2 requires Ts.
        f.check1_908.Checked = True
        Calcula(f)
        Assert.Equal(Color.Red, f.comboq_908.BackColor)
        f.comboq_908.Text = "4"
        f.check2_908.Checked = True
        Calcula(f)
        Assert.Equal(Color.Red, f.txtts_908.BackColor)
        ' Zero damping would divide the damping correction by zero.
        f.txtamort_908.Text = "0"
        Calcula(f)
        Assert.Equal(Color.GreenYellow, f.txtamort_908.BackColor)
    End Sub

End Class
