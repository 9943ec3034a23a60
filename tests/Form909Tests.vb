' NTC 2017 wind pressure (909): segments, profile, note, save, copies and status, as a user runs them.
Public Class Form909Tests
    Inherits ConHerramienta

    ' Group, zone, terrain and roughness picked by index, then the heights typed.
    Private Shared Function Abierto(unidades As String, grupo As Integer, zona As Integer, terreno As Integer, rugosidad As Integer, ParamArray z() As String) As vientontc17D_909
        Dim f = Abrir(Of vientontc17D_909)(unidades, "909")
        f.combogrupo_909.SelectedIndex = grupo : f.combozona_909.SelectedIndex = zona
        f.comboterreno_909.SelectedIndex = terreno : f.comborugosidad_909.SelectedIndex = rugosidad
        ' Each height goes through Add, so rows appear in the order given and pass the same checks
        ' as a typed entry.
        For Each h In z
            f.txtz_909.Text = h : f.btnadd_909.PerformClick()
        Next
        Return f
    End Function

    Private Shared Sub Dinamico(f As vientontc17D_909, zs As String)
        ' Turns on the dynamic response and fills b, d, h and f1 with fixed values. Only zs varies
        ' between the tests.
        f.check2_909.Checked = True
        f.txtb_909.Text = "40" : f.txtd_909.Text = "30" : f.txth_909.Text = "150" : f.txtzs_909.Text = zs : f.txtf1_909.Text = "0.4"
    End Sub

    ''' <summary>
    ''' Unlike the caption in the 907 tests, this one already ends with the bar, so messages are
    ''' compared as Titulo followed by the text.
    ''' </summary>
    Private Shared ReadOnly Titulo As String = "Gallalia " & MyProject.Forms.gallalia_main.version & "|"

    <Fact>
    Public Sub W1_SegmentTableAddEditDeleteClear()
        Dim f = Abierto("MKS", 0, 0, 0, 0, "5", "20", "50", "100")
        ' Tabla lists each row as number:height, separated by spaces, and ends with ":" for the
        ' empty trailing row.
        Assert.Equal("1:5 2:20 3:50 4:100 :", Tabla(f.grid1_909))
        ' Row 2 is the second height, 20. Edit then replaces it with 30.
        Clic(f.grid1_909, 2, 1)
        Assert.Equal("20", f.txtz_909.Text)
        f.txtz_909.Text = "30" : f.btnedit_909.PerformClick()
        Clic(f.grid1_909, 1, 1)
        ' Deleting the clicked row 1 removes 5 and renumbers the rest, leaving 30, 50 and 100.
        f.btndel_909.PerformClick()
        Assert.Equal("1:30 2:50 3:100 :", Tabla(f.grid1_909))
        ' With the box empty, Delete takes the last row, 100.
        f.txtz_909.Text = "" : f.btndel_909.PerformClick()
        Assert.Equal("1:30 2:50 :", Tabla(f.grid1_909))
        f.btnclt_909.PerformClick()
        Assert.Equal(":", Tabla(f.grid1_909))
        ' Once the table is cleared, Delete has no row to remove and answers with a message.
        Assert.Equal({Titulo & "Error: table beginning!"}, Modales(Sub() f.btndel_909.PerformClick()))
    End Sub

    <Fact>
    Public Sub W2_CalculateFillsProfileChartAndNote()
        ' Group B, zone II: VR = 30 m/s; T3 with R2: FTR = 1, Fa(30) = 3^0.128 = 1.1510;
        ' qz = 0.048 * (1.1510 * 30)^2 = 57.23 kg/m2; Fa(100) = 10^0.128 gives 77.89.
        Dim f = Abierto("MKS", 1, 1, 2, 1, "30", "100")
        f.btncalc_909.PerformClick()
        Assert.Equal("Results: Available", f.RibbonLabel1.Text)
        Assert.Equal("30.00:57.23 100.00:77.89 :", Tabla(f.grid2_909))
        ' Reads the series' non-public "values" field by reflection as a Double array and joins it
        ' with spaces. If the field is absent, GetField returns Nothing and the lambda fails
        ' instead of returning a string.
        Dim v = Function(a As Object) String.Join(" ", CType(a.GetType().GetField("values", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(a), Double()))
        Assert.Equal("57.23 77.89", v(f.ds1_909.X))
        ' Double.ToString prints the heights without decimals (30 100), unlike the grid's
        ' two-decimal format.
        Assert.Equal("30 100", v(f.ds1_909.Y))
        Assert.Equal("qz [kg/m2]", f.chart1_909.ChartArea.AxisX.Text)
        ' 108.00 km/hr is 30 m/s · 3.6.
        For Each s In {"Topography / Roughness factor FTR = 1.00", "Exposure coefficient Fα = 1.15", "Wind speed VR [km/hr] = 108.00",
                       "Velocity pressure qz [kg/m2] = 57.23", "Importance (group) = B", "Zone = II", "Terrain type = T3",
                       "Terrain roughness = R2", "Dynamic amplification = NO", "2, 100"}
            Assert.Contains(s, f.txtres_909.Text)
        Next
    End Sub

    <Fact>
    Public Sub W2_DynamicResponseWithOwnWindSpeed()
        ' SI, VR typed 45 m/s, T4 with R4. At z = 10: Lzs = 300 * 0.5^0.67 = 188.55, V'D = 0.6 *
        ' 0.702 * 45 = 18.95 m/s, G = 0.8132, qz = 0.8132 * 0.048 * (0.9 * 45)^2 = 64.02 kg/m2.
        Dim f = Abierto("SI", 2, 0, 3, 3, "10", "80")
        ' check1 lets the typed 45 m/s replace the zone speed. Dinamico then sets zs = 100 m.
        f.check1_909.Checked = True
        f.txtvel_909.Text = "45"
        Dinamico(f, "100")
        f.btncalc_909.PerformClick()
        ' 64.02 kg/m2 · 9.80665 = 627.86 Pa at 10 m. The 80 m value prints with a thousands
        ' separator.
        Assert.Equal("10.00:627.86 80.00:1,417.85 :", Tabla(f.grid2_909))
        For Each s In {"Length scale of turbulence Lzs [m] = 188.55", "Mean wind speed V'D [m/s] = 18.95", "Dynamic effects factor G = 0.81",
                       "Wind speed VR [m/s] = 45", "Dynamic amplification = YES", "Dimension b (normal to wind) [m] = 40",
                       "Reference height zs [m] = 100", "Natural frequency f1 [Hz] = 0.4"}
            Assert.Contains(s, f.txtres_909.Text)
        Next
    End Sub

    <Fact>
    Public Sub W3_SaveWritesProfile()
        ' US, group A, zone III: 39 m/s; T2 with R3: FTR = 0.79; 20 ft = 6.1 m so Fa = 1;
        ' qz = 0.048 * (0.79 * 39)^2 = 45.56 kg/m2 = 9.33 lb/ft2.
        Dim f = Abierto("US", 0, 2, 1, 2, "20", "150")
        f.btncalc_909.PerformClick()
        f.tabdatos_909.SelectedIndex = 1
        Dim p = IO.Path.Combine(IO.Path.GetTempPath(), "perfil909.txt")
        IO.File.Delete(p)
        ' Here Modales gets only the path. The last message must be the success notice.
        Assert.Equal(Titulo & "File successfully saved!", Modales(Sub() f.btnsave_909.PerformClick(), p).Last())
        ' 150 ft gives 14.99 lb/ft2. Each line is height and pressure, with two decimals, two
        ' spaces and CRLF.
        Assert.Equal("20.00  9.33" & vbCrLf & "150.00  14.99" & vbCrLf, IO.File.ReadAllText(p))
    End Sub

    <Fact>
    Public Sub W4_CopyChartPutsImageOnClipboard()
        Dim f = Abierto("MKS", 0, 0, 0, 0, "10", "30")
        f.btncalc_909.PerformClick()
        f.tabdatos_909.SelectedIndex = 1
        ' Clearing first means an image found afterwards can only come from Copy.
        Clipboard.Clear()
        f.btncopy_909.PerformClick()
        Assert.True(Clipboard.ContainsImage())
    End Sub

    <Fact>
    Public Sub W5_CopyNoteCopiesWholeNote()
        ' From the Parameters tab, without opening the Note tab first.
        Dim f = Abierto("MKS", 0, 0, 0, 0, "10")
        f.btncalc_909.PerformClick()
        Clipboard.Clear()
        f.RibbonButton3.PerformClick()
        Assert.Contains("<<<Calculation note>>>", Clipboard.GetText())
        ' The clipboard must hold the note text exactly, heading marker included.
        Assert.Equal(f.txtres_909.Text, Clipboard.GetText())
    End Sub

    <Fact>
    Public Sub W6_InputChangeMakesResultsObsolete()
        Dim f = Abierto("MKS", 0, 0, 0, 0, "10")
        f.btncalc_909.PerformClick()
        f.combozona_909.SelectedIndex = 2
        Assert.Equal("Results: Obsolete", f.RibbonLabel1.Text)
        f.btncalc_909.PerformClick()
        ' Clearing the segment table also counts as an input change.
        f.btnclt_909.PerformClick()
        Assert.Equal("Results: Obsolete", f.RibbonLabel1.Text)
    End Sub

    <Fact>
    Public Sub MissingOrOutOfRangeInputIsFlagged()
        Dim f = Abierto("MKS", 0, 0, 0, 0, "10")
        ' Clearing the group box leaves no item picked.
        f.combogrupo_909.SelectedIndex = -1
        ' Tab 2 is showing so the move back to tab 0 can be seen.
        f.tabdatos_909.SelectedIndex = 2
        f.btncalc_909.PerformClick()
        Assert.Equal(Color.Red, f.combogrupo_909.BackColor)
        Assert.Equal(0, f.tabdatos_909.SelectedIndex)
        ' With the group restored, the own-speed option makes an empty speed box red and a
        ' negative one GreenYellow.
        f.combogrupo_909.SelectedIndex = 0 : f.check1_909.Checked = True
        f.btncalc_909.PerformClick()
        Assert.Equal(Color.Red, f.txtvel_909.BackColor)
        f.txtvel_909.Text = "-1"
        f.btncalc_909.PerformClick()
        Assert.Equal(Color.GreenYellow, f.txtvel_909.BackColor)
        f.txtvel_909.Text = "100"
        Dinamico(f, "50")
        ' With the dynamic inputs in place, zero damping is flagged as out of range. Unparsable
        ' damping then gives the message, and no results are left.
        f.txtamort_909.Text = "0"
        f.btncalc_909.PerformClick()
        Assert.Equal(Color.GreenYellow, f.txtamort_909.BackColor)
        f.txtamort_909.Text = "abc"
        Assert.Equal({Titulo & "Data entry error!"}, Modales(Sub() f.btncalc_909.PerformClick()))
        Assert.Equal("Results: Not available", f.RibbonLabel1.Text)
    End Sub

    <Fact>
    Public Sub ZsAbove200mIsRejected()
        Dim f = Abierto("MKS", 0, 0, 0, 0, "10")
        Dinamico(f, "201")
        ' Above 200 m the run both shows the limit message and colours the zs box GreenYellow.
        Assert.Equal({Titulo & "Error: zs ≤ 200m"}, Modales(Sub() f.btncalc_909.PerformClick()))
        Assert.Equal(Color.GreenYellow, f.txtzs_909.BackColor)
        ' In US the limit is on metres: 700 ft = 213 m is rejected, 650 ft = 198 m is not.
        f = Abierto("US", 0, 0, 0, 0, "30")
        Dinamico(f, "700")
        ' The 213 m value raises exactly one message. At 198 m no message appears and results
        ' become available.
        Assert.Single(Modales(Sub() f.btncalc_909.PerformClick()))
        f.txtzs_909.Text = "650"
        Assert.Empty(Modales(Sub() f.btncalc_909.PerformClick()))
        Assert.Equal("Results: Available", f.RibbonLabel1.Text)
    End Sub

    <Fact>
    Public Sub SegmentEntryErrors()
        Dim f = Abierto("MKS", 0, 0, 0, 0, "10")
        f.txtz_909.Text = "" : f.btnadd_909.PerformClick()
        Assert.Equal(Color.Red, f.txtz_909.BackColor)
        f.txtz_909.Text = "-1" : f.btnadd_909.PerformClick()
        Assert.Equal(Color.GreenYellow, f.txtz_909.BackColor)
        f.txtz_909.Text = "x"
        Assert.Equal({Titulo & "Data entry error!"}, Modales(Sub() f.btnadd_909.PerformClick()))
        ' A height typed with no row clicked: edit does nothing, delete names the missing case.
        f.txtz_909.Text = "50" : f.btnedit_909.PerformClick()
        Assert.Equal({Titulo & "Case does not exists!"}, Modales(Sub() f.btndel_909.PerformClick()))
        ' None of the failed entries changed the table, which still holds only the 10 that Abierto
        ' added.
        Assert.Equal("1:10 :", Tabla(f.grid1_909))
    End Sub

End Class
