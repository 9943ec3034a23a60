' CFE 1993 spectrum (901): each job through the form as the main window opens it.
' Expected values worked out from the CFE 1993 table in Parametros_cfe93 and Espectro_tipo_1.
Public Class Form901Tests
    Inherits ConHerramienta
    ''' <summary>
    ''' The list holds every message box the calculation raised, so an empty list means the run
    ''' needed no message. Modales presses OK on each box, so a failing run never blocks the test.
    ''' </summary>
    Private Shared Function Calcular(ByVal f As espectroscfe93D_901) As List(Of String)
        Return Modales(Sub() f.btncalc_901.PerformClick())
    End Function

    ''' <summary>
    ''' The grid cells hold the text the form wrote, so the comparison also checks the number of
    ''' decimals.
    ''' </summary>
    Private Shared Function Fila(ByVal f As espectroscfe93D_901, ByVal r As Integer) As String
        Return CStr(f.grid1_901(r, 0)) & "  " & CStr(f.grid1_901(r, 1))
    End Function

    <Fact>
    Public Sub S1_GroupZoneAndSoilFillTheParameters()
        Dim f = Abrir(Of espectroscfe93D_901)("SI", "901")
        f.combogrupo_901.SelectedIndex = 1
        f.combozona_901.SelectedIndex = 2
        f.combosuelo_901.SelectedIndex = 2
        ' Zone C, soil III: ao = c = 0.64, Ta = 0, Tb = 1.9, r = 1; group B: factor 1.
        Assert.Equal({"0.64", "0.64", "0.00", "1.90", "1.00", "1.00"},
                     {f.txtao_901.Text, f.txtc_901.Text, f.txtta_901.Text, f.txttb_901.Text, f.txtr_901.Text, f.txtfactor_901.Text})
    End Sub

    <Fact>
    Public Sub S2_CalculateFillsTableAndChartWithEachOption()
        Dim f = Abrir(Of espectroscfe93D_901)("US", "901")
        f.txtdeltat_901.Text = "0.5"
        Assert.Empty(Calcular(f))
        ' Zone A, soil I, group A, Q = 4: 0, Ta 0.2, 0.5, Tb 0.6, 1.0 ... 5.0 = 13 points.
        ' T = 0: 0.02 * 1.5 * 9.81 / 0.3048 = 0.97 ft/s2; T = 1: 0.08 * 0.6^0.5 / 4 * 14.715 / 0.3048 = 0.75.
        Assert.Equal("Results: Available", f.RibbonLabel1.Text)
        ' 15 rows are the header, the 13 points and the blank entry row.
        Assert.Equal(15, f.grid1_901.Rows.Count)
        Assert.Equal("a [ft/s2]", f.grid1_901(0, 1))
        Assert.Equal("a [ft/s2]", f.chart1_901.ChartArea.AxisY.Text)
        Assert.Equal("Design", f.ds1_901.Label)
        Assert.Equal("0.00  0.97", Fila(f, 1))
        Assert.Equal("1.00  0.75", Fila(f, 5))
        ' Free Q = 2 and 5 points over Tmax 5 (∆T = 1): 0, 0.2, 0.6, 1 ... 5; plateau 0.08 / 2 * 14.715 / 0.3048.
        f.check1_901.Checked = True
        f.comboq_901.Text = "2"
        f.check2_901.Checked = True
        f.txtdeltat_901.Text = "5"
        Assert.Empty(Calcular(f))
        ' 10 rows are the header, 8 points and the blank row. Row 2 is T = 0.2 = Ta, where the
        ' plateau gives 0.5886 / 0.3048 = 1.93. Row 8 is T = 5, which gives 1.93 * (0.6 / 5)^0.5 =
        ' 0.67.
        Assert.Equal(10, f.grid1_901.Rows.Count)
        Assert.Equal("0.20  1.93", Fila(f, 2))
        Assert.Equal("5.00  0.67", Fila(f, 8))
    End Sub

    <Fact>
    Public Sub S4_AgSwitchesHeadersAndDropsTheResults()
        Dim f = Abrir(Of espectroscfe93D_901)("MKS", "901")
        f.txtdeltat_901.Text = "1"
        Calcular(f)
        f.check3_901.Checked = True
        ' Two rows means only the header and the blank entry row are left, so the earlier results
        ' are gone.
        Assert.Equal(2, f.grid1_901.Rows.Count)
        Assert.Equal("[a/g]", f.grid1_901(0, 1))
        Assert.Equal("[a/g]", f.chart1_901.ChartArea.AxisY.Text)
        Assert.Equal("Results: Not available", f.RibbonLabel1.Text)
        Calcular(f)
        ' T = 0: ao * factor = 0.02 * 1.5.
        Assert.Equal("0.00  0.030", Fila(f, 1))
        f.check3_901.Checked = False
        Assert.Equal("a [m/s2]", f.grid1_901(0, 1))
        ' Unticking a/g clears the results again instead of converting them back.
        Assert.Equal(2, f.grid1_901.Rows.Count)
    End Sub

    <Fact>
    Public Sub S5_SaveWritesTheSpeHeaderOrPlainPairs()
        Dim f = Abrir(Of espectroscfe93D_901)("MKS", "901")
        f.combozona_901.SelectedIndex = 1
        f.txtdeltat_901.Text = "1"
        Calcular(f)
        f.tabdatos_901.SelectedIndex = 1
        Dim dir = IO.Path.Combine(IO.Path.GetTempPath(), "Form901Tests")
        IO.Directory.CreateDirectory(dir)
        ' Zone B, soil I, group A, Q = 4: ramp from 0.04 * 14.715, plateau 0.14 / 4 * 14.715, then * (0.6 / T)^0.5.
        Dim datos = "0.00  0.59|0.20  0.52|0.60  0.52|1.00  0.40|2.00  0.28|3.00  0.23|4.00  0.20|5.00  0.18|"
        Dim spe = IO.Path.Combine(dir, "zonaB.spe")
        Dim txt = IO.Path.Combine(dir, "zonaB.txt")
        ' Deleting first keeps a file left by an earlier run from passing the checks below.
        IO.File.Delete(spe)
        IO.File.Delete(txt)
        ' Filter 0 writes the .spe form, whose header carries the file name without extension and
        ' the count of 8 pairs. Filter 1 writes only the pairs.
        Dim vistos = Modales(Sub() f.btnsave_901.PerformClick(), spe, 0)
        ' The dialog's title comes first in the list, so the success box is read from the end.
        Assert.Equal("Gallalia " & MyProject.Forms.gallalia_main.version & "|File successfully saved!", vistos.Last())
        Assert.Equal(("SPECTRUM|zonaB|0  0  0  1|0  8|" & datos).Replace("|", vbCrLf), IO.File.ReadAllText(spe))
        Modales(Sub() f.btnsave_901.PerformClick(), txt, 1)
        Assert.Equal(datos.Replace("|", vbCrLf), IO.File.ReadAllText(txt))
    End Sub

    <Fact>
    Public Sub S6_CopyPutsTheChartOnTheClipboard()
        Dim f = Abrir(Of espectroscfe93D_901)("SI", "901")
        f.txtdeltat_901.Text = "0.5"
        Calcular(f)
        f.tabdatos_901.SelectedIndex = 1
        ' Putting text on the clipboard drops any image left there, so the next check proves that
        ' the copy placed one.
        Clipboard.SetText("nothing yet")
        Assert.False(Clipboard.ContainsImage())
        f.btncopy_901.PerformClick()
        Assert.True(Clipboard.ContainsImage())
    End Sub

    <Fact>
    Public Sub S7_ChangingAnInputAfterARunMakesResultsObsolete()
        Dim f = Abrir(Of espectroscfe93D_901)("US", "901")
        f.txtdeltat_901.Text = "0.5"
        Calcular(f)
        f.combosuelo_901.SelectedIndex = 1
        Assert.Equal("Results: Obsolete", f.RibbonLabel1.Text)
        Calcular(f)
        f.txtr_901.Text = "1"
        Assert.Equal("Results: Obsolete", f.RibbonLabel1.Text)
    End Sub

    <Fact>
    Public Sub MissingOrOutOfRangeInputIsFlaggedAndParametersComeForward()
        Dim f = Abrir(Of espectroscfe93D_901)("MKS", "901")
        f.txtdeltat_901.Text = "0.5"
        ' A bad value must raise no message box. It must colour its box, bring the form back to
        ' tab 0 and leave no results. It is then reset to 1 so the next case starts from valid
        ' input.
        Dim probar = Sub(caja As Control, texto As String, color As Color)
                         caja.Text = texto
                         f.tabdatos_901.SelectedIndex = 1
                         Assert.Empty(Calcular(f))
                         Assert.Equal(color, caja.BackColor)
                         Assert.Equal(0, f.tabdatos_901.SelectedIndex)
                         Assert.Equal("Results: Not available", f.RibbonLabel1.Text)
                         Assert.Equal(2, f.grid1_901.Rows.Count)
                         caja.Text = "1"
                     End Sub
        probar(f.txtc_901, "", Color.Red)
        ' An empty box is marked Red, while a value that reads but is out of range is marked
        ' GreenYellow.
        probar(f.txtc_901, "-0.1", Color.GreenYellow)
        f.check1_901.Checked = True
        probar(f.comboq_901, "", Color.Red)
        probar(f.comboq_901, "0", Color.GreenYellow)
        ' With check2 ticked, ∆T = 0 is only flagged in colour. Without it, ∆T = 0 is answered
        ' with a message, as the next test shows.
        f.check2_901.Checked = True
        probar(f.txtdeltat_901, "0", Color.GreenYellow)
    End Sub

    <Fact>
    Public Sub BadStepOrUnreadableTextAnswersWithAMessage()
        Dim f = Abrir(Of espectroscfe93D_901)("MKS", "901")
        Dim caption = "Gallalia " & MyProject.Forms.gallalia_main.version & "|"
        f.txtdeltat_901.Text = "0"
        Assert.Equal({caption & "Error: ∆T > 0"}, Calcular(f))
        ' Text that cannot be read as a number gets a message box rather than a coloured box.
        f.txtdeltat_901.Text = "abc"
        Assert.Equal({caption & "Data entry error!"}, Calcular(f))
        f.txtdeltat_901.Text = "0.5"
        f.check1_901.Checked = True
        f.comboq_901.Text = "x"
        Assert.Equal({caption & "Data entry error!"}, Calcular(f))
        Assert.Equal("Results: Not available", f.RibbonLabel1.Text)
    End Sub

End Class
