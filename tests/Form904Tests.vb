' CFE 2008 wind pressure (904): segments, profile, note, save, copies and status, as a user runs them.
Public Class Form904Tests
    Inherits ConHerramienta

    ' hm, τ, terrain (index), FT (index), VR and the heights, typed and picked as a user would.
    Private Shared Function Abierto(unidades As String, hm As String, temp As String, terreno As Integer, ft As Integer, vel As String, ParamArray z() As String) As vientocfe08D_904
        ' The form opens in the given units; each height is added with the add button, in order.
        Dim f = Abrir(Of vientocfe08D_904)(unidades, "904")
        f.txthm_904.Text = hm : f.txttemp_904.Text = temp : f.txtvel_904.Text = vel
        ' Terrain and FT are picked by index here; a later test types FT instead.
        f.comboterreno_904.SelectedIndex = terreno : f.comboft_904.SelectedIndex = ft
        For Each h In z
            f.txtz_904.Text = h : f.btnadd_904.PerformClick()
        Next
        Return f
    End Function

    ''' <summary>
    ''' Ticks the dynamic option and fills its sizes and frequency; only zs changes from test to
    ''' test.
    ''' </summary>
    Private Shared Sub Dinamico(f As vientocfe08D_904, zs As String)
        f.check2_904.Checked = True
        f.txtb_904.Text = "20" : f.txtd_904.Text = "20" : f.txth_904.Text = "60" : f.txtzs_904.Text = zs : f.txtf1_904.Text = "1"
    End Sub

    <Fact>
    Public Sub W1_SegmentTableAddEditDeleteClear()
        Dim f = Abierto("MKS", "0", "20", 1, 1, "150", "10", "20", "30", "40")
        ' The rendering lists each row as number:height, and the last blank row shows as a lone
        ' colon.
        Assert.Equal("1:10 2:20 3:30 4:40 :", Tabla(f.grid1_904))
        Clic(f.grid1_904, 2, 1)
        Assert.Equal("20", f.txtz_904.Text)
        f.txtz_904.Text = "25" : f.btnedit_904.PerformClick()
        ' After 20 was edited to 25, row 1 (height 10) is deleted, so 25, 30 and 40 move up to 1
        ' to 3.
        Clic(f.grid1_904, 1, 1)
        f.btndel_904.PerformClick()
        Assert.Equal("1:25 2:30 3:40 :", Tabla(f.grid1_904))
        ' An empty box makes Delete take the last row, 40.
        f.txtz_904.Text = "" : f.btndel_904.PerformClick()
        Assert.Equal("1:25 2:30 :", Tabla(f.grid1_904))
        f.btnclt_904.PerformClick()
        ' Clear leaves only the blank row.
        Assert.Equal(":", Tabla(f.grid1_904))
        ' A delete on the cleared table reports that the table is empty.
        Assert.Equal({"Gallalia " & MyProject.Forms.gallalia_main.version & "|Error: table beginning!"}, Modales(Sub() f.btndel_904.PerformClick()))
    End Sub

    <Fact>
    Public Sub W2_CalculateFillsProfileChartAndNote()
        ' G = 0.392 * 760 / 293 = 1.0168; terrain 2: Frz(10) = 1, Frz(30) = 3^0.128 = 1.1510;
        ' qz = 0.0048 * G * (FT * Frz * 150)^2 = 109.81 and 145.48 kg/m2.
        Dim f = Abierto("MKS", "0", "20", 1, 1, "150", "10", "30")
        f.btncalc_904.PerformClick()
        Assert.Equal("Results: Available", f.RibbonLabel1.Text)
        ' The profile rows pair each height with its qz, both with two decimals.
        Assert.Equal("10.00:109.81 30.00:145.48 :", Tabla(f.grid2_904))
        ' The chart data set's private values array is read by reflection; the joined doubles
        ' print as 109.81, so the values are already rounded when stored.
        Dim v = Function(a As Object) String.Join(" ", CType(a.GetType().GetField("values", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(a), Double()))
        Assert.Equal("109.81 145.48", v(f.ds1_904.X))
        Assert.Equal("10 30", v(f.ds1_904.Y))
        ' qz is on the horizontal axis and heights on the vertical one, in kg/m2 for MKS.
        Assert.Equal("qz [kg/m2]", f.chart1_904.ChartArea.AxisX.Text)
        For Each s In {"Temperature / Altitude coefficient G = 1.02", "Exposure coefficient Frz = 1.15", "Velocity pressure qz [kg/m2] = 145.48",
                       "Altitude hm [m] = 0", "Ambient temperature τ [°C] = 20", "Terrain type = 2", "Topographic factor FT = 1.0",
                       "Wind speed VR [km/hr] = 150", "Dynamic amplification = NO", "2, 30"}
            Assert.Contains(s, f.txtres_904.Text)
        Next
    End Sub

    <Fact>
    Public Sub W2_DynamicResponseWithTypedFT()
        ' SI: 40 m/s = 144 km/h, FT typed 1.1. At zs = 36 for every segment: Lzs = 300 * 0.18^0.52 =
        ' 122.99, V'D = 1.1 * 0.702 * 3.6^0.16 * 40 = 37.91 m/s, FAD = 0.9515; at z = 10, qz = 0.9515 *
        ' 0.0048 * 1.0168 * 158.4^2 = 116.52 kg/m2.
        Dim f = Abierto("SI", "0", "20", 1, 0, "40", "10", "40")
        ' check1 is ticked before FT is typed into the combo.
        f.check1_904.Checked = True
        f.comboft_904.Text = "1.1"
        Dinamico(f, "36")
        f.btncalc_904.PerformClick()
        ' Shown in Pa: 116.52 kg/m2 times 9.80665 = 1,142.68, with a thousands separator.
        Assert.Equal("10.00:1,142.68 40.00:1,629.48 :", Tabla(f.grid2_904))
        ' The zs line appears once per segment, and zs is the same for both, so the same V'D is
        ' printed twice.
        Assert.Equal(2, f.txtres_904.Text.Split(vbLf).Count(Function(l) l.Contains("V'D(zs) [m/s] = 37.91")))
        For Each s In {"Length scale of turbulence Lzs [m] = 122.99", "Dynamic amplification factor FAD = 0.95",
                       "Topographic factor FT = 1.1", "Wind speed VR [m/s] = 40", "Dynamic amplification = YES", "Reference height zs [m] = 36",
                       "Natural frequency f1 [Hz] = 1", "Damping ratio ς = 0.01"}
            Assert.Contains(s, f.txtres_904.Text)
        Next
    End Sub

    <Fact>
    Public Sub W3_SaveWritesProfile()
        ' US: 1000 ft = 304.8 m gives G = 735.6, 68 °F = 20 °C; terrain 3 at 30 ft (9.1 m): Frz = 0.881;
        ' qz = 0.0048 * 0.9842 * (0.881 * 160.93)^2 = 94.96 kg/m2 = 19.45 lb/ft2.
        Dim f = Abierto("US", "1000", "68", 2, 1, "100", "30", "300")
        f.btncalc_904.PerformClick()
        f.tabdatos_904.SelectedIndex = 1
        Dim p = IO.Path.Combine(IO.Path.GetTempPath(), "perfil904.txt")
        IO.File.Delete(p)
        ' Only the last entry of the list is checked: the success message.
        Dim vistos = Modales(Sub() f.btnsave_904.PerformClick(), p)
        Assert.Equal("Gallalia " & MyProject.Forms.gallalia_main.version & "|File successfully saved!", vistos.Last())
        ' The file keeps the display units: ft and lb/ft2, with two decimals and CRLF after each
        ' row.
        Assert.Equal("30.00  19.45" & vbCrLf & "300.00  38.80" & vbCrLf, IO.File.ReadAllText(p))
    End Sub

    <Fact>
    Public Sub W4_CopyChartPutsImageOnClipboard()
        ' Same inputs as the calculation test, so the chart has points to copy.
        Dim f = Abierto("MKS", "0", "20", 1, 1, "150", "10", "30")
        f.btncalc_904.PerformClick()
        f.tabdatos_904.SelectedIndex = 1
        ' Clearing first makes the image check depend on the copy button alone.
        Clipboard.Clear()
        f.btncopy_904.PerformClick()
        Assert.True(Clipboard.ContainsImage())
    End Sub

    <Fact>
    Public Sub W5_CopyNoteCopiesWholeNote()
        ' From the Parameters tab, without opening the Note tab first.
        Dim f = Abierto("MKS", "0", "20", 1, 1, "150", "10")
        ' One segment is enough; the whole note is compared, not a single line.
        f.btncalc_904.PerformClick()
        Clipboard.Clear()
        f.RibbonButton3.PerformClick()
        Assert.Contains("<<<Calculation note>>>", Clipboard.GetText())
        Assert.Equal(f.txtres_904.Text, Clipboard.GetText())
    End Sub

    <Fact>
    Public Sub W6_InputChangeMakesResultsObsolete()
        Dim f = Abierto("MKS", "0", "20", 1, 1, "150", "10")
        f.btncalc_904.PerformClick()
        ' A typed speed change after a run marks the results obsolete.
        f.txtvel_904.Text = "160"
        Assert.Equal("Results: Obsolete", f.RibbonLabel1.Text)
        f.btncalc_904.PerformClick()
        ' After a fresh run, ticking the dynamic option also marks them obsolete.
        f.check2_904.Checked = True
        Assert.Equal("Results: Obsolete", f.RibbonLabel1.Text)
    End Sub

    <Fact>
    Public Sub MissingOrOutOfRangeInputIsFlagged()
        ' US with altitude missing and speed negative: the checks report the altitude first, then
        ' the speed after it is fixed.
        Dim f = Abierto("US", "", "68", 1, 1, "-5", "10")
        f.tabdatos_904.SelectedIndex = 2
        f.btncalc_904.PerformClick()
        ' The missing altitude is red and the parameters tab comes to the front.
        Assert.Equal(Color.Red, f.txthm_904.BackColor)
        Assert.Equal(0, f.tabdatos_904.SelectedIndex)
        f.txthm_904.Text = "0"
        f.btncalc_904.PerformClick()
        ' With the altitude filled in, the negative speed is flagged GreenYellow as out of range.
        Assert.Equal(Color.GreenYellow, f.txtvel_904.BackColor)
        ' 20 °F is below 0 °C after conversion.
        f.txtvel_904.Text = "100" : f.txttemp_904.Text = "20"
        f.btncalc_904.PerformClick()
        Assert.Equal(Color.GreenYellow, f.txttemp_904.BackColor)
        ' Dynamic mode makes b required, so leaving it empty flags it red.
        f.txttemp_904.Text = "68" : f.check2_904.Checked = True
        f.btncalc_904.PerformClick()
        Assert.Equal(Color.Red, f.txtb_904.BackColor)
        f.txtb_904.Text = "abc"
        ' Text that is not a number brings up a single message box, and the run gives no results.
        Assert.Equal({"Gallalia " & MyProject.Forms.gallalia_main.version & "|Data entry error!"}, Modales(Sub() f.btncalc_904.PerformClick()))
        Assert.Equal("Results: Not available", f.RibbonLabel1.Text)
    End Sub

    <Fact>
    Public Sub ZsAbove200mIsRejected()
        Dim f = Abierto("MKS", "0", "20", 1, 1, "150", "10")
        ' 201 m is just above the 200 m limit for zs.
        Dinamico(f, "201")
        Assert.Equal({"Gallalia " & MyProject.Forms.gallalia_main.version & "|Error: zs ≤ 200m"}, Modales(Sub() f.btncalc_904.PerformClick()))
        ' zs is also highlighted GreenYellow as out of range.
        Assert.Equal(Color.GreenYellow, f.txtzs_904.BackColor)
        ' In US the limit is on metres: 700 ft = 213 m is rejected, 650 ft = 198 m is not.
        f = Abierto("US", "0", "68", 1, 1, "100", "30")
        Dinamico(f, "700")
        ' 700 ft is 213 m, which breaks the limit, so exactly one message box appears.
        Assert.Single(Modales(Sub() f.btncalc_904.PerformClick()))
        f.txtzs_904.Text = "650"
        ' 650 ft is 198 m, so the run finishes with no message box and gives results.
        Assert.Empty(Modales(Sub() f.btncalc_904.PerformClick()))
        Assert.Equal("Results: Available", f.RibbonLabel1.Text)
    End Sub

    <Fact>
    Public Sub SegmentEntryErrors()
        Dim f = Abierto("MKS", "0", "20", 1, 1, "150", "10")
        ' An empty height is marked red as missing.
        f.txtz_904.Text = "" : f.btnadd_904.PerformClick()
        Assert.Equal(Color.Red, f.txtz_904.BackColor)
        ' A negative height is marked GreenYellow as out of range.
        f.txtz_904.Text = "-1" : f.btnadd_904.PerformClick()
        Assert.Equal(Color.GreenYellow, f.txtz_904.BackColor)
        f.txtz_904.Text = "x"
        Assert.Equal({"Gallalia " & MyProject.Forms.gallalia_main.version & "|Data entry error!"}, Modales(Sub() f.btnadd_904.PerformClick()))
        ' A height typed with no row clicked: edit does nothing, delete names the missing case.
        f.txtz_904.Text = "50" : f.btnedit_904.PerformClick()
        Assert.Equal({"Gallalia " & MyProject.Forms.gallalia_main.version & "|Case does not exists!"}, Modales(Sub() f.btndel_904.PerformClick()))
        ' No failed entry changed the table; it still has the single height 10.
        Assert.Equal("1:10 :", Tabla(f.grid1_904))
    End Sub

End Class
