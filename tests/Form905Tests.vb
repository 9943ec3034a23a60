' CFE 2015 spectra (905): zone A, soil I, aor 100 cm/s2, Fres 2.5 give ao 100, c 250, Ta 0.1,
' Tb 0.6, Tc 2, r 1/2, k 3/2; group A2 (factor 1.5), Q 4, Ro 3, rho 1.25. Design at T = 0 is
' ao/(Ro + 1)/rho·1.5 = 30 cm/s2, at Ta c/cq/Ro/rho·1.5 with cq = 1 + 3·sqrt(1/1.5)·(0.1/0.6).
Public Class Form905Tests
    Inherits ConHerramienta
    Private Shared Function Abierto(ByVal unidades As String, ByVal aor As String, ByVal deltat As String) As espectroscfe15D_905
        Dim f = Abrir(Of espectroscfe15D_905)(unidades, "905")
        f.txtaor_905.Text = aor
        f.txtfres_905.Text = "2.5"
        f.txtdeltat_905.Text = deltat
        Return f
    End Function

    ''' <summary>
    ''' Clicks calculate and returns what the capture records, so tests can assert both an empty
    ''' result and an exact message.
    ''' </summary>
    Private Shared Function Calcula(ByVal f As espectroscfe15D_905) As List(Of String)
        Return Modales(Sub() f.btncalc_905.PerformClick())
    End Function

    ''' <summary>
    ''' Joins the T and value cells of row r with a space; a blank row gives " ".
    ''' </summary>
    Private Shared Function Fila(ByVal f As espectroscfe15D_905, ByVal r As Integer) As String
        Return CStr(f.grid1_905(r, 0)) & " " & CStr(f.grid1_905(r, 1))
    End Function

    <Fact>
    Public Sub S1_ParametersFromGroupZoneSoilAorAndFres()
        Dim f = Abrir(Of espectroscfe15D_905)("SI", "905")
        ' In SI the aor label is in mm/s2, so the 1000 typed below is 100 cm/s2.
        Assert.Equal("aor [mm/s2]", f.Label10.Text)
        f.txtaor_905.Text = "1000"
        ' Soil I waits for Fres: the placeholder counts as missing.
        Assert.Equal(Color.Red, f.txtfres_905.BackColor)
        Assert.Equal("", f.txtao_905.Text)
        f.txtfres_905.Text = "2.5"
        ' ao = Fsit·aor = 1·1000 and c = Fres·ao = 2.5·1000, all in mm/s2; group A2 gives the
        ' factor 1.5.
        Assert.Equal({"1.00", "1,000.00", "2,500.00", "0.10", "0.60", "2.00", "0.50", "1.50", "1.50"},
                     {f.txtfsit_905.Text, f.txtao_905.Text, f.txtc_905.Text, f.txtta_905.Text, f.txttb_905.Text, f.txttc_905.Text, f.txtr_905.Text, f.txtk_905.Text, f.txtfactor_905.Text})
        ' Zone D, soil III at aor 200 cm/s2: Fsit 2.3, Fres 3.6, ao 460, c 1656 cm/s2.
        f.combozona_905.SelectedIndex = 3
        ' Soil III fills Fres itself (3.60), unlike soil I, which needs it typed in.
        f.combosuelo_905.SelectedIndex = 2
        f.txtaor_905.Text = "2000"
        ' The group at index 1 gives the factor 1.00 shown last.
        f.combogrupo_905.SelectedIndex = 1
        ' ao = 2.3·2000 = 4600 and c = 3.6·4600 = 16560 mm/s2.
        Assert.Equal({"2.30", "3.60", "4,600.00", "16,560.00", "0.10", "2.00", "1.00", "0.50", "1.00"},
                     {f.txtfsit_905.Text, f.txtfres_905.Text, f.txtao_905.Text, f.txtc_905.Text, f.txtta_905.Text, f.txttb_905.Text, f.txtr_905.Text, f.txtk_905.Text, f.txtfactor_905.Text})
    End Sub

    <Fact>
    Public Sub S2_CalculateFillsTableAndChartWithEachOption()
        Dim f = Abierto("MKS", "100", "0.5")
        Assert.Empty(Calcula(f))
        Assert.Equal("Results: Available", f.RibbonLabel1.Text)
        ' ∆T 0.5 from 0 to 5 plus Ta 0.1 and Tb 0.6 gives 13 points, and two more rows make 15.
        Assert.Equal(15, f.grid1_905.Rows.Count)
        ' At T = 0, 30 cm/s2 = 0.30 m/s2; at Ta, cq = 1.408, so 250/1.408/3/1.25·1.5 = 71.0 cm/s2
        ' = 0.71 m/s2.
        Assert.Equal({"0.00 0.30", "0.10 0.71", "5.00 0.03"}, {Fila(f, 1), Fila(f, 2), Fila(f, 13)})
        Assert.True(f.chart1_905.Legend.Visible)
        Assert.Equal("a [m/s2]", f.chart1_905.ChartArea.AxisY.Text)
        ' Free Q = 2 and 5 points (∆T = 1): 0, Ta, Tb, 1, 2 (= Tc), 3, 4, 5.
        f.check1_905.Checked = True
        f.comboq_905.Text = "2"
        f.check3_905.Checked = True
        f.txtdeltat_905.Text = "5"
        Assert.Empty(Calcula(f))
        ' Eight points plus the two extra rows give 10.
        Assert.Equal(10, f.grid1_905.Rows.Count)
        Assert.Equal({"0.60 0.55", "1.00 0.40", "5.00 0.06"}, {Fila(f, 3), Fila(f, 4), Fila(f, 8)})
        ' Acd with Ts = 1 and 10 % damping: at T = 1 eta = 0.5^0.45, Acd = 0.8 + 1/7.
        f.check2_905.Checked = True
        f.txtts_905.Text = "1"
        f.txtamort_905.Text = "10"
        ' Turning on the Ts correction and 10% damping lowers the value at T = 1.
        Assert.Empty(Calcula(f))
        Assert.Equal("1.00 0.30", Fila(f, 4))
    End Sub

    <Fact>
    Public Sub S3_SpectrumComboSwitchesElasticAndDesign()
        Dim f = Abierto("MKS", "100", "0.5")
        Calcula(f)
        ' A calculation leaves the combo on the design spectrum (index 1).
        Assert.Equal(1, f.comboespectro_905.SelectedIndex)
        f.comboespectro_905.SelectedIndex = 0
        ' The elastic values are ao·1.5 = 150 cm/s2 at T = 0 and c·1.5 = 375 cm/s2 at Ta, shown in
        ' m/s2.
        Assert.Equal({"0.00 1.50", "0.10 3.75", "1.00 2.90"}, {Fila(f, 1), Fila(f, 2), Fila(f, 5)})
        Assert.Equal(15, f.grid1_905.Rows.Count)
        ' Calculating from the Elastic view shows only the new design rows (∆T = 1: 8 points).
        f.txtdeltat_905.Text = "1"
        Calcula(f)
        Assert.Equal(1, f.comboespectro_905.SelectedIndex)
        Assert.Equal(10, f.grid1_905.Rows.Count)
        ' Eight design rows fill rows 1 to 8, and row 9 is blank.
        Assert.Equal({"0.00 0.30", "5.00 0.03", " "}, {Fila(f, 1), Fila(f, 8), Fila(f, 9)})
        f.comboespectro_905.SelectedIndex = 0
        ' The elastic view now shows the same new T grid, ending at 5.00.
        Assert.Equal({"0.00 1.50", "5.00 0.47"}, {Fila(f, 1), Fila(f, 8)})
    End Sub

    <Fact>
    Public Sub S4_AgSwitchesHeadersAndDropsResults()
        ' US: aor is in in/s2 and the results in ft/s2.
        Dim f = Abierto("US", "50", "0.5")
        Calcula(f)
        ' Switching to a/g throws the results away: the grid is back to its two rows and the
        ' design vector is empty.
        f.check4_905.Checked = True
        Assert.Equal("Results: Not available", f.RibbonLabel1.Text)
        Assert.Equal(2, f.grid1_905.Rows.Count)
        Assert.Empty(f.vectdiseno_905)
        Assert.Equal({"[a/g]", "[a/g]"}, {CStr(f.grid1_905(0, 1)), f.chart1_905.ChartArea.AxisY.Text})
        Calcula(f)
        ' aor 50 in/s2 = 127 cm/s2: 0.381 m/s2 / 9.81 and 0.902 m/s2 / 9.81.
        Assert.Equal({"0.00 0.039", "0.10 0.092"}, {Fila(f, 1), Fila(f, 2)})
        ' Switching back gives the ft/s2 headers but does not bring the results back.
        f.check4_905.Checked = False
        Assert.Equal({"a [ft/s2]", "a [ft/s2]"}, {CStr(f.grid1_905(0, 1)), f.chart1_905.ChartArea.AxisY.Text})
        Assert.Equal(2, f.grid1_905.Rows.Count)
    End Sub

    <Fact>
    Public Sub S5_SaveWritesSpeHeaderAndTxtRows()
        ' Design at T = 0 is 50/4/1.25·1.5 = 15 in/s2 = 1.25 ft/s2.
        Dim f = Abierto("US", "50", "0.5")
        Calcula(f)
        ' A run started from the Elastic view saves only its own 13 design points.
        f.comboespectro_905.SelectedIndex = 0
        ' The second run starts from the Elastic view; the spectrum saved below is its design
        ' points.
        Calcula(f)
        f.tabdatos_905.SelectedIndex = 1
        Dim spe = IO.Path.Combine(IO.Path.GetTempPath(), "espectro905.spe")
        Dim txt = IO.Path.ChangeExtension(spe, "txt")
        IO.File.Delete(spe) : IO.File.Delete(txt)
        ' The .spe file is saved with the first file type.
        Dim vistos = Modales(Sub() f.btnsave_905.PerformClick(), spe, 0)
        Assert.Equal("Gallalia " & MyProject.Forms.gallalia_main.version & "|File successfully saved!", vistos.Last())
        Dim lineas = IO.File.ReadAllText(spe).Split({vbCrLf}, StringSplitOptions.None)
        ' A four-line header (label, file name without extension, two fixed lines with the count
        ' 13), then T and value rows in ft/s2.
        Assert.Equal({"SPECTRUM", "espectro905", "0  0  0  1", "0  13", "0.00  1.25", "0.10  2.96"}, lineas.Take(6))
        ' Four header lines plus 13 rows put the last row at index 16, and the final CRLF leaves
        ' an empty line after it.
        Assert.Equal({"5.00  0.13", ""}, lineas.Skip(16))
        ' The second file type writes the bare rows, with no header.
        Modales(Sub() f.btnsave_905.PerformClick(), txt, 1)
        Dim filas = IO.File.ReadAllLines(txt)
        Assert.Equal(13, filas.Length)
        Assert.Equal("0.00  1.25", filas(0))
    End Sub

    <Fact>
    Public Sub S6_CopyPutsTheChartOnTheClipboard()
        Dim f = Abierto("MKS", "100", "0.5")
        Calcula(f)
        f.tabdatos_905.SelectedIndex = 1
        Clipboard.Clear()
        ' The check makes sure the clipboard really is empty before the copy.
        Assert.False(Clipboard.ContainsImage())
        f.btncopy_905.PerformClick()
        Assert.True(Clipboard.ContainsImage())
    End Sub

    <Fact>
    Public Sub S7_ChangedInputMakesResultsObsolete()
        Dim f = Abierto("MKS", "100", "0.5")
        Calcula(f)
        ' Changing the damping after a run makes the results obsolete.
        f.txtamort_905.Text = "6"
        Assert.Equal("Results: Obsolete", f.RibbonLabel1.Text)
        Calcula(f)
        ' So does picking another zone.
        f.combozona_905.SelectedIndex = 2
        Assert.Equal("Results: Obsolete", f.RibbonLabel1.Text)
    End Sub

    <Fact>
    Public Sub MissingOrBadInputIsFlaggedAndParametersComeForward()
        Dim f = Abierto("MKS", "100", "0.5")
        Dim caption = "Gallalia " & MyProject.Forms.gallalia_main.version & "|"
        ' Ta is cleared by hand and the tab moved, to see how the run rejects it.
        f.txtta_905.Text = ""
        f.tabdatos_905.SelectedIndex = 1
        Assert.Empty(Calcula(f))
        ' Missing Ta: no message box, a red field, the parameters tab brought forward, no results
        ' and an empty grid.
        Assert.Equal({Color.Red.Name, "0", "Results: Not available", "2"}, {f.txtta_905.BackColor.Name, CStr(f.tabdatos_905.SelectedIndex), f.RibbonLabel1.Text, CStr(f.grid1_905.Rows.Count)})
        f.txtta_905.Text = "-1"
        f.tabdatos_905.SelectedIndex = 1
        Calcula(f)
        ' A negative Ta is marked GreenYellow and the tab comes forward again.
        Assert.Equal({Color.GreenYellow.Name, "0"}, {f.txtta_905.BackColor.Name, CStr(f.tabdatos_905.SelectedIndex)})
        f.txtta_905.Text = "abc"
        Assert.Equal({caption & "Data entry error!"}, Calcula(f))
        f.txtta_905.Text = "0.1"
        f.txtdeltat_905.Text = "0"
        ' A ∆T of zero brings up its own message.
        Assert.Equal({caption & "Error: ∆T > 0"}, Calcula(f))
        f.txtdeltat_905.Text = "0.5"
        ' Ticking check1 makes Q required, so the empty combo is marked red.
        f.check1_905.Checked = True
        Calcula(f)
        Assert.Equal(Color.Red, f.comboq_905.BackColor)
        ' Q = 0 is out of range.
        f.comboq_905.Text = "0"
        Calcula(f)
        Assert.Equal(Color.GreenYellow, f.comboq_905.BackColor)
        f.comboq_905.Text = "4"
        ' Zero damping would divide the damping correction by zero.
        f.txtamort_905.Text = "0"
        Calcula(f)
        Assert.Equal(Color.GreenYellow, f.txtamort_905.BackColor)
        f.txtamort_905.Text = "5"
        ' The Ts option makes Ts required; it is red when empty and GreenYellow at 0.
        f.check2_905.Checked = True
        Calcula(f)
        Assert.Equal(Color.Red, f.txtts_905.BackColor)
        f.txtts_905.Text = "0"
        Calcula(f)
        Assert.Equal(Color.GreenYellow, f.txtts_905.BackColor)
        ' The parameter routine flags aor the same way and leaves its outputs blank.
        f.txtaor_905.Text = "-5"
        Assert.Equal({Color.GreenYellow.Name, ""}, {f.txtaor_905.BackColor.Name, f.txtao_905.Text})
        f.txtaor_905.Text = ""
        Assert.Equal({Color.Red.Name, ""}, {f.txtaor_905.BackColor.Name, f.txtc_905.Text})
    End Sub

End Class
