' Wind pressure CFE 1993 (902): segments, profile and note, save, copies, results status.
Public Class Form902Tests
    Inherits ConHerramienta

    ' Opens the tool in the units given and types altitude, temperature, speed and heights.
    Private Shared Function Lleno(ByVal u As String, ByVal hm As String, ByVal t As String, ByVal v As String, ParamArray z() As String) As vientocfe93D_902
        Dim f = Abrir(Of vientocfe93D_902)(u, "902")
        f.txthm_902.Text = hm : f.txttemp_902.Text = t : f.txtvel_902.Text = v
        For Each h In z
            f.txtz_902.Text = h : f.btnadd_902.PerformClick()
        Next
        Return f
    End Function

    ''' <summary>
    ''' Every expected dialog entry starts with this caption, taken from the main form's version, so
    ''' the assertions stay valid when the version changes.
    ''' </summary>
    Private Shared ReadOnly Caption As String = "Gallalia " & MyProject.Forms.gallalia_main.version

    <Fact>
    Public Sub W1_SegmentTable()
        ' Empty altitude, temperature and speed are enough here, since only the segment table is
        ' exercised.
        Dim f = Lleno("MKS", "", "", "")
        ' On an empty table, Delete brings up exactly one message box and changes nothing.
        Assert.Equal({Caption & "|Error: table beginning!"}, Modales(Sub() f.btndel_902.PerformClick()))
        For Each h In {"10", "30", "50", "70"}
            f.txtz_902.Text = h : f.btnadd_902.PerformClick()
        Next
        ' Column 0 numbers the rows 1 to 4 in the order the heights were added, whatever their
        ' values.
        Assert.Equal("1,2,3,4,", Col(f.grid1_902, 0))
        ' Row index 2 is the second height, 30, so row 0 must be the header; clicking a cell
        ' copies its height into the box.
        Clic(f.grid1_902, 2, 1)
        Assert.Equal("30", f.txtz_902.Text)
        ' Edit overwrites the clicked row in place, so 30 becomes 35 and the order and numbering
        ' stay as they were.
        f.txtz_902.Text = "35" : f.btnedit_902.PerformClick()
        Assert.Equal("10,35,50,70,", Col(f.grid1_902, 1))
        ' Row 3 holds 50; after it is deleted the rows are numbered again 1 to 3 with no gap.
        Clic(f.grid1_902, 3, 1) : f.btndel_902.PerformClick()
        Assert.Equal("1,2,3,", Col(f.grid1_902, 0))
        Assert.Equal("10,35,70,", Col(f.grid1_902, 1))
        ' With the box empty, Delete removes the last row, here 70.
        f.txtz_902.Text = "" : f.btndel_902.PerformClick()
        Assert.Equal("10,35,", Col(f.grid1_902, 1))
        f.btnclt_902.PerformClick()
        ' After Clear, two grid rows remain but no height is left in column 1.
        Assert.Equal(2, f.grid1_902.Rows.Count)
        Assert.Equal("", Col(f.grid1_902, 1))
    End Sub

    <Fact>
    Public Sub SegmentTableRules()
        ' In SI the heights are in metres; 5 and 8 give two rows to test the rules on.
        Dim f = Lleno("SI", "", "", "", "5", "8")
        ' Edit needs a clicked row; a typed value alone leaves the table as it is.
        f.txtz_902.Text = "9" : f.btnedit_902.PerformClick()
        ' The typed 9 is neither added nor written over a row.
        Assert.Equal("5,8,", Col(f.grid1_902, 1))
        ' The box still holds 9, which matches no row, so Delete reports the missing case instead
        ' of removing anything.
        Assert.Equal({Caption & "|Case does not exists!"}, Modales(Sub() f.btndel_902.PerformClick()))
        ' A click on the # column empties the box, so Delete takes the last row.
        Clic(f.grid1_902, 1, 0)
        Assert.Equal("", f.txtz_902.Text)
        f.btndel_902.PerformClick()
        Assert.Equal("1,", Col(f.grid1_902, 0))
        ' An empty box marks the field red as missing and adds no row.
        f.btnadd_902.PerformClick()
        Assert.Equal(Color.Red, f.txtz_902.BackColor)
        ' A negative height is out of range, which is shown by a different colour than missing
        ' input.
        f.txtz_902.Text = "-3" : f.btnadd_902.PerformClick()
        Assert.Equal(Color.GreenYellow, f.txtz_902.BackColor)
        f.txtz_902.Text = "x"
        ' Text that is not a number brings up a message box instead of a colour.
        Assert.Equal({Caption & "|Data entry error!"}, Modales(Sub() f.btnadd_902.PerformClick()))
        ' None of the three rejected entries reached the table; it still holds only the 5 left
        ' after the delete.
        Assert.Equal("5,", Col(f.grid1_902, 1))
    End Sub

    <Fact>
    Public Sub W2_CalculateFillsProfileChartAndNote()
        ' Two segments give a two-point profile, so the table, the chart and the note can all be
        ' checked.
        Dim f = Lleno("MKS", "500", "20", "100", "10", "30")
        f.btncalc_902.PerformClick()
        Assert.Equal("Results: Available", f.RibbonLabel1.Text)
        ' hm = 500 m: 720 mm Hg, G = 0.392·720/293 = 0.963; terrain 1, class A: Frz(30) =
        ' 1.56·(30/245)^0.099 = 1.267; qz = 0.0048·G·(0.8·1·1.267·100)² = 47.52 kg/m2.
        Assert.Equal("10.00,30.00,", Col(f.grid2_902, 0))
        ' For z = 10 the same steps give Frz = 1.56·(10/245)^0.099 = 1.137 and qz =
        ' 0.0048·0.963·(0.8·1.137·100)² ≈ 38.23.
        Assert.Equal("38.23,47.52,", Col(f.grid2_902, 1))
        ' The chart puts qz on X and the height on Y, so the profile rises with height.
        Assert.Equal({38.23, 47.52}, Puntos(f.ds1_902.X))
        Assert.Equal({10.0, 30.0}, Puntos(f.ds1_902.Y))
        Assert.Equal("qz [kg/m2]", f.chart1_902.ChartArea.AxisX.Text)
        ' The note has a block for each segment, then the inputs and the segment list joined by
        ' CRLF.
        For Each s In {"S E G M E N T 2, z [m] = 30 ---", "Temperature / Altitude coefficient G = 0.96", "Construction size factor Fc = 1.00",
                       "Exposure coefficient Frz = 1.27", "Velocity pressure qz [kg/m2] = 47.52", "Tools MX " & MyProject.Forms.gallalia_main.version,
                       "Code: CFE 1993", "Altitude hm [m] = 500", "temperature τ [°C] = 20", "Terrain type = 1", "Topographic factor FT = 0.8",
                       "Structure class (size) = A", "Wind speed VR [km/hr] = 100", "Dynamic amplification = NO", "#, z [m]" & vbCrLf & "1, 10" & vbCrLf & "2, 30"}
            Assert.Contains(s, f.txtres_902.Text)
        Next
    End Sub

    <Fact>
    Public Sub W2_DynamicResponseInUsAndStaticInSi()
        ' In US units the heights are in ft, the temperature in °F and the speed in mph; they are
        ' converted before the formula and converted back for display.
        Dim f = Lleno("US", "1640", "68", "75", "100")
        ' The index picks terrain, topographic factor and structure class, which change the
        ' exponent, FT and the size factor.
        f.comboterreno_902.SelectedIndex = 1 : f.comboft_902.SelectedIndex = 2 : f.comboclase_902.SelectedIndex = 1
        f.btncalc_902.PerformClick()
        ' 1640 ft, 68 °F: G = 0.963; 100 ft: Frz = 1.56·(30.48/315)^0.131 = 1.149; VR = 120.70 km/hr;
        ' qz = 0.0048·G·(1.0·0.95·Frz·VR)² = 80.24 kg/m2 = 16.43 lb/ft2.
        Assert.Equal("100.00,", Col(f.grid2_902, 0))
        Assert.Equal("16.43,", Col(f.grid2_902, 1))
        ' Ticking the option asks for building size, frequency and damping, and scales qz by the
        ' gust response factor Fg.
        f.check1_902.Checked = True
        f.txtb_902.Text = "66" : f.txtd_902.Text = "66" : f.txth_902.Text = "200" : f.txtf1_902.Text = "0.8" : f.txtamort_902.Text = "0.02"
        f.btncalc_902.PerformClick()
        ' Fg = (1 + gp·σ/μ)/g² = (1 + 3.890·0.2131)/1.4611² = 0.857, so qz = 0.857·16.43 = 14.08.
        Assert.Equal("14.08,", Col(f.grid2_902, 1))
        For Each s In {"Gust factor g = 1.46", "Factor Cα’ = 1.92", "Background response factor B = 0.94", "Mean wind speed V'H [mph] = 67.04",
                       "Size reduction factor S = 0.031", "Energy factor E = 0.098", "σ/μ = 0.21", "Peak factor gp = 3.89", "Fg = 0.86",
                       "qz [lb/ft2] = 14.08", "τ [°F] = 68", "VR [mph] = 75", "Dynamic amplification = YES", "Dimension b (normal to wind) [ft] = 66",
                       "Height h [ft] = 200", "f1 [Hz] = 0.8", "Damping ratio ς = 0.02", "1, 100"}
            Assert.Contains(s, f.txtres_902.Text)
        Next
        ' SI takes VR in m/s, so 40 m/s = 144 km/hr, and reports the pressure in Pa.
        Dim g = Lleno("SI", "2200", "15", "40", "40")
        g.comboterreno_902.SelectedIndex = 2 : g.comboft_902.SelectedIndex = 3 : g.comboclase_902.SelectedIndex = 2
        g.btncalc_902.PerformClick()
        ' 586 mm Hg, G = 0.392·586/288 = 0.798; Frz = 1.56·(40/390)^0.171 = 1.057; VR = 144 km/hr;
        ' qz = 0.0048·G·(1.1·0.9·Frz·144)² = 86.90 kg/m2 = 852.23 Pa.
        Assert.Equal("852.23,", Col(g.grid2_902, 1))
        ' 86.90 kg/m2 times 9.80665 gives the 852.23 Pa shown in the grid and the note.
        Assert.Contains("qz [Pa] = 852.23", g.txtres_902.Text)
        Assert.Contains("Wind speed VR [m/s] = 40", g.txtres_902.Text)
    End Sub

    <Fact>
    Public Sub MissingOrOutOfRangeInputIsFlagged()
        ' Opened without filling anything, so every input starts empty.
        Dim f = Abrir(Of vientocfe93D_902)("MKS", "902")
        ' Starting on another tab shows that a rejected run brings the parameters tab (index 0) to
        ' the front.
        f.tabdatos_902.SelectedIndex = 2
        ' Empty input is flagged red with no message box.
        Assert.Empty(Modales(Sub() f.btncalc_902.PerformClick()))
        Assert.Equal(Color.Red, f.txthm_902.BackColor)
        Assert.Equal(0, f.tabdatos_902.SelectedIndex)
        ' A negative altitude is out of range; it turns GreenYellow and the parameters tab again
        ' comes forward.
        f.txthm_902.Text = "-1" : f.tabdatos_902.SelectedIndex = 2
        f.btncalc_902.PerformClick()
        Assert.Equal(Color.GreenYellow, f.txthm_902.BackColor)
        Assert.Equal(0, f.tabdatos_902.SelectedIndex)
        ' Typing sets the highlight back to white before any run.
        f.txthm_902.Text = "abc"
        Assert.Equal(Color.White, f.txthm_902.BackColor)
        ' Only text that is not a number brings up a message box.
        Assert.Equal({Caption & "|Data entry error!"}, Modales(Sub() f.btncalc_902.PerformClick()))
        f.txthm_902.Text = "500" : f.txttemp_902.Text = "20" : f.txtvel_902.Text = "100"
        ' With the dynamic option ticked, the size fields become required, so the empty b is
        ' flagged.
        f.check1_902.Checked = True
        f.btncalc_902.PerformClick()
        Assert.Equal(Color.Red, f.txtb_902.BackColor)
        ' A damping ratio of zero is out of range.
        f.txtb_902.Text = "20" : f.txtd_902.Text = "20" : f.txth_902.Text = "60" : f.txtf1_902.Text = "1" : f.txtamort_902.Text = "0"
        f.btncalc_902.PerformClick()
        Assert.Equal(Color.GreenYellow, f.txtamort_902.BackColor)
        ' A height of zero is out of range too, as 914 / h bounds the background sum.
        f.txtamort_902.Text = "0.01" : f.txth_902.Text = "0"
        f.btncalc_902.PerformClick()
        Assert.Equal(Color.GreenYellow, f.txth_902.BackColor)
        ' After a rejected run no results are offered.
        Assert.Equal("Results: Not available", f.RibbonLabel1.Text)
    End Sub

    <Fact>
    Public Sub W3_SaveWritesTheProfile()
        Dim f = Lleno("MKS", "500", "20", "100", "10", "30")
        ' Save runs after a successful calculation, so the profile has rows to write.
        f.btncalc_902.PerformClick()
        ' Tab 1 is selected before Save, as a user would do to reach the profile.
        f.tabdatos_902.SelectedIndex = 1
        Dim p = IO.Path.Combine(IO.Path.GetTempPath(), "form902.txt")
        ' The file is deleted first so that the read below only passes if Save wrote it.
        IO.File.Delete(p)
        ' The expected list holds the Save file dialog and then the success message, in that
        ' order.
        Assert.Equal({Caption & " - Save file", Caption & "|File successfully saved!"}, Modales(Sub() f.btnsave_902.PerformClick(), p, 0))
        ' Each line holds one segment: the height and qz with two decimals, two spaces apart, each
        ' ending in CRLF, with no header.
        Assert.Equal("10.00  38.23" & vbCrLf & "30.00  47.52" & vbCrLf, IO.File.ReadAllText(p))
    End Sub

    <Fact>
    Public Sub W4_CopyChart()
        Dim f = Lleno("MKS", "500", "20", "100", "10", "30")
        f.btncalc_902.PerformClick()
        f.tabdatos_902.SelectedIndex = 1
        ' Clearing first means the image must have come from the copy button.
        Clipboard.Clear()
        f.btncopy_902.PerformClick()
        Assert.True(Clipboard.ContainsImage())
    End Sub

    <Fact>
    Public Sub W5_CopyNote()
        Dim f = Lleno("MKS", "500", "20", "100", "10")
        f.btncalc_902.PerformClick()
        ' Copying twice gives the same text, so copying does not change or add to the note.
        For k = 1 To 2
            Clipboard.Clear()
            f.RibbonButton3.PerformClick()
            Assert.Equal(f.txtres_902.Text, Clipboard.GetText())
        Next
        ' With one segment at 10 m the note repeats the 38.23 from the profile.
        Assert.Contains("Velocity pressure qz [kg/m2] = 38.23", Clipboard.GetText())
    End Sub

    <Fact>
    Public Sub W6_ChangesAfterARunMakeResultsObsolete()
        Dim f = Lleno("MKS", "500", "20", "100", "10")
        ' Each change is tried after a fresh calculation: a typed value, a combo pick, and
        ' clearing the table.
        For Each cambio As Action In {Sub() f.txtvel_902.Text = "110", Sub() f.comboclase_902.SelectedIndex = 1, Sub() f.btnclt_902.PerformClick()}
            ' The run at the top of each pass puts the status back to Available before the next
            ' change.
            f.btncalc_902.PerformClick()
            Assert.Equal("Results: Available", f.RibbonLabel1.Text)
            cambio()
            Assert.Equal("Results: Obsolete", f.RibbonLabel1.Text)
        Next
    End Sub

End Class
