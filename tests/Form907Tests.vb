' Wind pressure NTC 2004 (907): segments, profile and note, save, copies, results status.
Public Class Form907Tests
    Inherits ConHerramienta

    ' Opens the tool in the units given, picks group, zone, terrain and roughness, adds heights.
    Private Shared Function Lleno(ByVal u As String, ByVal gzTR As Integer(), ParamArray z() As String) As vientontc04D_907
        Dim f = Abrir(Of vientontc04D_907)(u, "907")
        f.combogrupo_907.SelectedIndex = gzTR(0) : f.combozona_907.SelectedIndex = gzTR(1)
        f.comboterreno_907.SelectedIndex = gzTR(2) : f.comborugosidad_907.SelectedIndex = gzTR(3)
        ' Each height goes through the Add button, so rows appear in the order given and pass the
        ' same checks as a typed entry.
        For Each h In z
            f.txtz_907.Text = h : f.btnadd_907.PerformClick()
        Next
        Return f
    End Function

    ''' <summary>
    ''' Built once for the class. Message entries are compared as this caption, a bar and the
    ''' message text.
    ''' </summary>
    Private Shared ReadOnly Caption As String = "Gallalia " & MyProject.Forms.gallalia_main.version

    <Fact>
    Public Sub W1_SegmentTable()
        Dim f = Lleno("MKS", {0, 0, 0, 0})
        ' Delete on a table with no rows answers with a message instead of changing anything.
        Assert.Equal({Caption & "|Error: table beginning!"}, Modales(Sub() f.btndel_907.PerformClick()))
        For Each h In {"5", "20", "40", "80"}
            f.txtz_907.Text = h : f.btnadd_907.PerformClick()
        Next
        ' As Col reads them, each value is followed by a comma. Column 0 numbers the rows from 1,
        ' and column 1 holds the heights.
        Assert.Equal("1,2,3,4,", Col(f.grid1_907, 0))
        ' Clicking row 3, column 1 loads that row's height into the box, which tells Edit which
        ' row to replace.
        Clic(f.grid1_907, 3, 1)
        Assert.Equal("40", f.txtz_907.Text)
        f.txtz_907.Text = "45" : f.btnedit_907.PerformClick()
        Assert.Equal("5,20,45,80,", Col(f.grid1_907, 1))
        ' Deleting the clicked first row removes 5 and renumbers the remaining rows from 1.
        Clic(f.grid1_907, 1, 1) : f.btndel_907.PerformClick()
        Assert.Equal("1,2,3,", Col(f.grid1_907, 0))
        Assert.Equal("20,45,80,", Col(f.grid1_907, 1))
        ' With the box empty, Delete removes the last row, here 80.
        f.txtz_907.Text = "" : f.btndel_907.PerformClick()
        Assert.Equal("20,45,", Col(f.grid1_907, 1))
        ' Clear leaves only the two rows an empty grid keeps, so no heights remain.
        f.btnclt_907.PerformClick()
        Assert.Equal(2, f.grid1_907.Rows.Count)
        Assert.Equal("", Col(f.grid1_907, 1))
    End Sub

    <Fact>
    Public Sub SegmentTableRules()
        Dim f = Lleno("US", {0, 0, 0, 0}, "5", "8")
        ' Edit needs a clicked row; a typed value alone leaves the table as it is.
        f.txtz_907.Text = "9" : f.btnedit_907.PerformClick()
        Assert.Equal("5,8,", Col(f.grid1_907, 1))
        ' A typed height with no row chosen matches no row, so Delete reports the case as missing.
        Assert.Equal({Caption & "|Case does not exists!"}, Modales(Sub() f.btndel_907.PerformClick()))
        ' A click on the # column empties the box, so Delete takes the last row.
        Clic(f.grid1_907, 1, 0)
        Assert.Equal("", f.txtz_907.Text)
        f.btndel_907.PerformClick()
        Assert.Equal("1,", Col(f.grid1_907, 0))
        ' The box is still empty after the delete, so Add flags it red. A negative height is
        ' flagged GreenYellow and unparsable text gives a message; none of the three adds a row.
        f.btnadd_907.PerformClick()
        Assert.Equal(Color.Red, f.txtz_907.BackColor)
        f.txtz_907.Text = "-3" : f.btnadd_907.PerformClick()
        Assert.Equal(Color.GreenYellow, f.txtz_907.BackColor)
        f.txtz_907.Text = "x"
        Assert.Equal({Caption & "|Data entry error!"}, Modales(Sub() f.btnadd_907.PerformClick()))
        Assert.Equal("5,", Col(f.grid1_907, 1))
    End Sub

    <Fact>
    Public Sub W2_CalculateFillsProfileChartAndNote()
        ' Indices 1, 0, 2, 1 pick group B, zone I, terrain T3 and roughness R2.
        Dim f = Lleno("MKS", {1, 0, 2, 1}, "10", "35")
        f.btncalc_907.PerformClick()
        Assert.Equal("Results: Available", f.RibbonLabel1.Text)
        ' Group B, zone I: VR = 36 m/s; T3, R2: FTR = 1, Fα(35) = 3.5^0.128 = 1.174;
        ' qz = 0.048·(1·1.174·36)² = 85.73 kg/m2.
        Assert.Equal("10.00,35.00,", Col(f.grid2_907, 0))
        Assert.Equal("62.21,85.73,", Col(f.grid2_907, 1))
        ' The series carries pressure on X and height on Y, so height runs up the chart and
        ' pressure across it.
        Assert.Equal({62.21, 85.73}, Puntos(f.ds1_907.X))
        Assert.Equal({10.0, 35.0}, Puntos(f.ds1_907.Y))
        Assert.Equal("qz [kg/m2]", f.chart1_907.ChartArea.AxisX.Text)
        ' The note lists each segment's factors (only segment 2 is checked here), the chosen
        ' inputs, and the heights numbered as in the table. VR in km/hr is 36 · 3.6 = 129.6.
        For Each s In {"S E G M E N T 2, z [m] = 35 ---", "Topography / Roughness factor FTR = 1.00", "Exposure coefficient Fα = 1.17",
                       "Wind speed VR [km/hr] = 129.60", "Velocity pressure qz [kg/m2] = 85.73", "Tools MX " & MyProject.Forms.gallalia_main.version,
                       "Code: NTC 2004", "Importance (group) = B", "Zone = I", "Terrain type = T3", "Terrain roughness = R2",
                       "Dynamic amplification = NO", "#, z [m]" & vbCrLf & "1, 10" & vbCrLf & "2, 35"}
            Assert.Contains(s, f.txtres_907.Text)
        Next
    End Sub

    <Fact>
    Public Sub W2_OwnWindSpeedInUsAndDynamicResponseInSi()
        Dim f = Lleno("US", {2, 1, 1, 2}, "100")
        ' check1 lets the typed 90 replace the zone speed, read in mph because of the US units.
        ' Terrain index 1 and roughness index 2 give T2 and R3.
        f.check1_907.Checked = True : f.txtvel_907.Text = "90"
        f.btncalc_907.PerformClick()
        ' 90 mph = 40.23 m/s; T2, R3: FTR = 0.79; 100 ft: Fα = 3.048^0.156 = 1.190;
        ' qz = 0.048·(0.79·1.190·40.23)² = 68.66 kg/m2 = 14.06 lb/ft2.
        Assert.Equal("100.00,", Col(f.grid2_907, 0))
        Assert.Equal("14.06,", Col(f.grid2_907, 1))
        ' Pressures come back in lb/ft2 (68.66 kg/m2 is 14.06 lb/ft2), while the typed speed is
        ' echoed as entered, without decimals.
        Assert.Contains("qz [lb/ft2] = 14.06", f.txtres_907.Text)
        Assert.Contains("Wind speed VR [mph] = 90" & vbCrLf, f.txtres_907.Text)
        Dim g = Lleno("SI", {0, 1, 4, 3}, "5", "100")
        ' check2 adds the dynamic response, which needs b, d, h and f1. Zone index 1 with group
        ' index 0 gives the 35 m/s used in the worked values.
        g.check2_907.Checked = True
        g.txtb_907.Text = "30" : g.txtd_907.Text = "30" : g.txth_907.Text = "150" : g.txtf1_907.Text = "0.5"
        g.btncalc_907.PerformClick()
        ' Zone II, group A: 35 m/s; T5, R4: FTR = 0.98, Fα(100) = 10^0.17 = 1.479; Ce = (150/33)^0.72
        ' = 2.975, VH = 35·√(0.34·Ce) = 35.20, G = 0.43 + g·√(R/Ce·(B + S·F/ζ)) = 1.035;
        ' qz = G·0.048·(0.98·1.479·35)² = 127.83 kg/m2 = 1,253.56 Pa.
        Assert.Equal("572.99,1,253.56,", Col(g.grid2_907, 1))
        ' The note also lists the intermediate gust factors and echoes a damping ratio of 0.01,
        ' which this test never types.
        For Each s In {"Background response factor B = 0.67", "Exposure coefficient R = 0.34", "Factor Ce = 2.97", "Design wind speed VH [m/s] = 35.20",
                       "Size reduction factor S = 0.030", "Energy factor F = 0.149", "Peak factor g = 1.70", "Dynamic amplification factor G = 1.03",
                       "qz [Pa] = 1,253.56", "Wind speed VR [m/s] = 35.00", "Dynamic amplification = YES", "Dimension b (normal to wind) [m] = 30",
                       "Height h [m] = 150", "f1 [Hz] = 0.5", "Damping ratio ς = 0.01"}
            Assert.Contains(s, g.txtres_907.Text)
        Next
    End Sub

    <Fact>
    Public Sub MissingOrOutOfRangeInputIsFlagged()
        Dim f = Lleno("SI", {0, 0, 0, 0}, "10")
        f.check1_907.Checked = True
        ' check1 makes the speed box required. Tab 2 is showing so the move back to tab 0 can be
        ' seen.
        f.tabdatos_907.SelectedIndex = 2
        Assert.Empty(Modales(Sub() f.btncalc_907.PerformClick()))
        Assert.Equal(Color.Red, f.txtvel_907.BackColor)
        Assert.Equal(0, f.tabdatos_907.SelectedIndex)
        f.txtvel_907.Text = "-5" : f.tabdatos_907.SelectedIndex = 2
        f.btncalc_907.PerformClick()
        Assert.Equal(Color.GreenYellow, f.txtvel_907.BackColor)
        Assert.Equal(0, f.tabdatos_907.SelectedIndex)
        ' Typing into a flagged box resets its colour to White before any calculation.
        f.txtvel_907.Text = "abc"
        Assert.Equal(Color.White, f.txtvel_907.BackColor)
        Assert.Equal({Caption & "|Data entry error!"}, Modales(Sub() f.btncalc_907.PerformClick()))
        f.txtvel_907.Text = "40" : f.check2_907.Checked = True
        f.btncalc_907.PerformClick()
        ' With dynamic response on, the empty b box turns red.
        Assert.Equal(Color.Red, f.txtb_907.BackColor)
        f.txtb_907.Text = "20" : f.txtd_907.Text = "20" : f.txth_907.Text = "60" : f.txtf1_907.Text = "1" : f.txtamort_907.Text = "0"
        f.btncalc_907.PerformClick()
        ' A zero damping ratio is flagged as out of range.
        Assert.Equal(Color.GreenYellow, f.txtamort_907.BackColor)
        ' A height of zero is out of range too, as 914 / h bounds the background sum.
        f.txtamort_907.Text = "0.01" : f.txth_907.Text = "0"
        f.btncalc_907.PerformClick()
        Assert.Equal(Color.GreenYellow, f.txth_907.BackColor)
        ' After a series of failed checks, no results are left.
        Assert.Equal("Results: Not available", f.RibbonLabel1.Text)
    End Sub

    <Fact>
    Public Sub W3_SaveWritesTheProfile()
        Dim f = Lleno("MKS", {1, 0, 2, 1}, "10", "35")
        f.btncalc_907.PerformClick()
        f.tabdatos_907.SelectedIndex = 1
        Dim p = IO.Path.Combine(IO.Path.GetTempPath(), "form907.txt")
        ' Deleting first means the content check reads only this run's file.
        IO.File.Delete(p)
        ' Here the returned list holds the save dialog's title as well as the success notice.
        Assert.Equal({Caption & " - Save file", Caption & "|File successfully saved!"}, Modales(Sub() f.btnsave_907.PerformClick(), p, 0))
        ' Each row is height and pressure with two decimals and two spaces, and every line ends in
        ' CRLF, the last one included.
        Assert.Equal("10.00  62.21" & vbCrLf & "35.00  85.73" & vbCrLf, IO.File.ReadAllText(p))
    End Sub

    <Fact>
    Public Sub W4_CopyChart()
        Dim f = Lleno("MKS", {1, 0, 2, 1}, "10", "35")
        f.btncalc_907.PerformClick()
        f.tabdatos_907.SelectedIndex = 1
        ' Clearing first means an image found afterwards can only come from Copy.
        Clipboard.Clear()
        f.btncopy_907.PerformClick()
        Assert.True(Clipboard.ContainsImage())
    End Sub

    <Fact>
    Public Sub W5_CopyNote()
        Dim f = Lleno("MKS", {1, 0, 2, 1}, "10")
        f.btncalc_907.PerformClick()
        ' Pressing twice checks that a repeated copy still places the whole note, not only the
        ' first press.
        For k = 1 To 2
            Clipboard.Clear()
            f.RibbonButton3.PerformClick()
            Assert.Equal(f.txtres_907.Text, Clipboard.GetText())
        Next
        ' 62.21 kg/m2 is the 10 m value from the profile test, which uses the same inputs.
        Assert.Contains("Velocity pressure qz [kg/m2] = 62.21", Clipboard.GetText())
    End Sub

    <Fact>
    Public Sub W6_ChangesAfterARunMakeResultsObsolete()
        Dim f = Lleno("MKS", {1, 0, 2, 1}, "10")
        ' Each change either differs from what Lleno picked (roughness 1, zone 0) or empties the
        ' segment table. Recalculating before each one restores Available, so every change is
        ' shown to make the results Obsolete on its own.
        For Each cambio As Action In {Sub() f.comborugosidad_907.SelectedIndex = 0, Sub() f.combozona_907.SelectedIndex = 1, Sub() f.btnclt_907.PerformClick()}
            f.btncalc_907.PerformClick()
            Assert.Equal("Results: Available", f.RibbonLabel1.Text)
            cambio()
            Assert.Equal("Results: Obsolete", f.RibbonLabel1.Text)
        Next
    End Sub

End Class
