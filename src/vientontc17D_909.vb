' Keeps a list of heights z, reads the wind and structure inputs and computes a velocity pressure
' qz for each listed height. Each result goes to a results grid, a chart and a plain-text
' calculation note. The add, edit, delete and clear handlers keep grid1_909 in step with n1_909
' and selectrow1_909, and the calculate handler walks that grid row by row. The text of
' RibbonLabel1 serves as shared result state: only a completed calculation sets Available, and the
' delete, clear, combo, check box and text box handlers turn Available into Obsolete. The save and
' copy handlers export what the last calculation left behind.
Imports System.Drawing.Imaging
Imports System.IO

''' <summary>
''' Form that computes the velocity pressure qz at each height listed in grid1_909 and fills the
''' chart, grid2_909 and the calculation note. Internally all lengths are in metres, speeds in m/s
''' and pressures in kg/m2. The unit system named in gallalia_main.unidades ("MKS", "US" or "SI") is
''' applied only on input and on display; any other value leaves the designer labels as they are and
''' skips every conversion.
''' </summary>
Public Class vientontc17D_909

    ''' <summary>
    ''' Row of grid1_909 that the next Add writes, one past the last filled row. It is 1 for an
    ''' empty list and 4 after three heights. Delete and Clear bring it back down, and Delete
    ''' refuses to go below 1.
    ''' </summary>
    Public n1_909 As Integer
    ''' <summary>
    ''' Row picked by the last grid click. Add, Delete and Clear reset it to n1_909, the trailing
    ''' empty row. The edit handler reads that value as no row selected, and the delete handler's
    ''' search never matches it.
    ''' </summary>
    Public selectrow1_909 As Integer
    ''' <summary>
    ''' The chart's single series. Load and each calculation clear the series list and add a fresh
    ''' one, so a run never draws over the previous curve.
    ''' </summary>
    Public ds1_909 As C1.Win.C1Chart.ChartDataSeries

    ''' <summary>
    ''' Advances the progress bar by 10 on every tick until Value reaches Maximum. The calculate
    ''' handler zeroes the bar and enables the timer, so the bar fills over a fixed number of ticks
    ''' rather than tracking the loop.
    ''' </summary>
    Private Sub Timer1_Tick(sender As System.Object, e As System.EventArgs) Handles Timer1.Tick
        If barra_909.Value <> barra_909.Maximum Then
            barra_909.Value = barra_909.Value + 10
        End If
    End Sub

    ''' <summary>
    ''' Applies the chosen theme, puts the form into its empty state and writes the unit-dependent
    ''' captions. Each calculation writes the grid2 and chart headings again, so both places must
    ''' change together.
    ''' </summary>
    Private Sub Vientontc17D_909_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        Dim themeList = C1.Win.C1Themes.C1ThemeController.GetThemes
        ' gallalia_main.tema indexes the list returned by GetThemes. The theme chosen there replaces
        ' the designer theme on the tab control, both grids and the status bar.
        Dim actual_theme = themeList(gallalia_main.tema)
        C1.Win.C1Themes.C1ThemeController.ApplyThemeToObject(Me.tabdatos_909, C1.Win.C1Themes.C1ThemeController.GetThemeByName(actual_theme, False))
        C1.Win.C1Themes.C1ThemeController.ApplyThemeToObject(Me.grid1_909, C1.Win.C1Themes.C1ThemeController.GetThemeByName(actual_theme, False))
        C1.Win.C1Themes.C1ThemeController.ApplyThemeToObject(Me.grid2_909, C1.Win.C1Themes.C1ThemeController.GetThemeByName(actual_theme, False))
        C1.Win.C1Themes.C1ThemeController.ApplyThemeToObject(Me.C1StatusBar1, C1.Win.C1Themes.C1ThemeController.GetThemeByName(actual_theme, False))

        ' The results box is read-only and shows a placeholder until the first calculation
        ' replaces its text.
        txtres_909.ReadOnly() = True

        txtres_909.AppendText("Results not available")
        txtres_909.AppendText(vbCrLf)

        ' An empty height list: no filled rows, the next write goes to row 1, and no row is
        ' selected.
        n1_909 = 1
        selectrow1_909 = n1_909

        grid1_909(0, 0) = "#"
        grid1_909(0, 1) = "z [m]"

        ' All value boxes start disabled. The two check box handlers enable the speed box and the
        ' six dynamic-response boxes when their option is turned on.
        txtvel_909.Enabled = False
        txtb_909.Enabled = False
        txtd_909.Enabled = False
        txth_909.Enabled = False
        txtzs_909.Enabled = False
        txtf1_909.Enabled = False
        txtamort_909.Enabled = False

        chart1_909.ChartGroups(0).ChartData.SeriesList.Clear()
        ds1_909 = chart1_909.ChartGroups(0).ChartData.SeriesList.AddNewSeries()

        ' Axis titles follow the unit system. The chart is later filled from grid2 text, which is
        ' in the same units.
        If gallalia_main.unidades = "MKS" Then
            chart1_909.ChartArea.AxisX.Text = "qz [kg/m2]"

            chart1_909.ChartArea.AxisY.Text = "z [m]"
        ElseIf gallalia_main.unidades = "US" Then
            chart1_909.ChartArea.AxisX.Text = "qz [lb/ft2]"

            chart1_909.ChartArea.AxisY.Text = "z [ft]"
        ElseIf gallalia_main.unidades = "SI" Then
            chart1_909.ChartArea.AxisX.Text = "qz [Pa]"

            chart1_909.ChartArea.AxisY.Text = "z [m]"
        Else
        End If

        If gallalia_main.unidades = "MKS" Then
            grid2_909(0, 0) = "z [m]"
            grid2_909(0, 1) = "qz [kg/m2]"
        ElseIf gallalia_main.unidades = "US" Then
            grid2_909(0, 0) = "z [ft]"
            grid2_909(0, 1) = "qz [lb/ft2]"
        ElseIf gallalia_main.unidades = "SI" Then
            grid2_909(0, 0) = "z [m]"
            grid2_909(0, 1) = "qz [Pa]"
        Else
        End If

        RibbonButton2.Enabled = False

        ' Under MKS only the status caption changes and the designer captions stay. US and SI
        ' rewrite the input captions and the grid1 headings in feet or metres.
        If gallalia_main.unidades = "MKS" Then

            RibbonLabel2.Text = "MKS"

        ElseIf gallalia_main.unidades = "US" Then

            RibbonLabel2.Text = "US"

            Label5.Text = "Wind speed" & vbCrLf & "VR [mph]"

            Label6.Text = "Dimen. b [ft]" & vbCrLf & "(normal to wind)"

            Label7.Text = "Dimen. d [ft]" & vbCrLf & "(parallel to wind)"

            Label8.Text = "Height h [ft]"

            Label9.Text = "Reference" & vbCrLf & "height zs [ft]"

            grid1_909(0, 0) = "#"
            grid1_909(0, 1) = "z [ft]"

            Label12.Text = "z [ft]"

        ElseIf gallalia_main.unidades = "SI" Then

            RibbonLabel2.Text = "SI"

            Label5.Text = "Wind speed" & vbCrLf & "VR [m/s]"

            Label6.Text = "Dimen. b [m]" & vbCrLf & "(normal to wind)"

            Label7.Text = "Dimen. d [m]" & vbCrLf & "(parallel to wind)"

            Label8.Text = "Height h [m]"

            Label9.Text = "Reference" & vbCrLf & "height zs [m]"

            grid1_909(0, 0) = "#"
            grid1_909(0, 1) = "z [m]"

            Label12.Text = "z [m]"

        Else
        End If
    End Sub

    ''' <summary>
    ''' Validates the inputs and converts them to metres and m/s. It then walks every filled row of
    ''' grid1_909, computing FTR, Fα, an optional dynamic factor G and qz. Each row's steps go to
    ''' the note, and its z and qz go to the same row of grid2_909. After the loop, the grid2 values
    ''' feed the chart and the inputs are echoed into the calculation note. The status turns
    ''' Available only when the whole run finishes; validation exits leave grid2 emptied and the
    ''' status Not available.
    ''' </summary>
    Private Sub Btncalc_909_Click(sender As System.Object, e As System.EventArgs) Handles btncalc_909.Click

        Dim v_ref As Double, b As Double, d As Double
        Dim h As Double, zs As Double, f1 As Double
        Dim amort As Double, group As String, zona As String

        Dim terreno As String, rugosidad As String, z As Double
        Dim kz As Double, zmin As Double, alpha As Double
        Dim Fa As Double, FTR As Double, eps As Double
        Dim Lzs As Double, B2 As Double, FTR_ As Double, Fa_ As Double
        Dim VD_ As Double, etared As Double, Rh As Double, Rb As Double
        Dim N As Double, SL As Double, eta_ As Double, RR As Double
        Dim g As Double, cz As Double, nu As Double, Izs As Double
        Dim Gd As Double, qz As Double

        ' Clears the previous note before anything is checked, so a failed validation leaves only
        ' this heading in the box.
        txtres_909.Text = ""
        txtres_909.SelectionFont = New Font(txtres_909.Font, FontStyle.Bold)
        txtres_909.AppendText("<<<Results>>>")
        txtres_909.AppendText(vbCrLf & vbCrLf & vbCrLf)

        ' Recreating the series drops the previous curve, and the axis titles are rewritten for
        ' the current unit system.
        chart1_909.ChartGroups(0).ChartData.SeriesList.Clear()
        ds1_909 = chart1_909.ChartGroups(0).ChartData.SeriesList.AddNewSeries()

        If gallalia_main.unidades = "MKS" Then
            chart1_909.ChartArea.AxisX.Text = "qz [kg/m2]"

            chart1_909.ChartArea.AxisY.Text = "z [m]"
        ElseIf gallalia_main.unidades = "US" Then
            chart1_909.ChartArea.AxisX.Text = "qz [lb/ft2]"

            chart1_909.ChartArea.AxisY.Text = "z [ft]"
        ElseIf gallalia_main.unidades = "SI" Then
            chart1_909.ChartArea.AxisX.Text = "qz [Pa]"

            chart1_909.ChartArea.AxisY.Text = "z [m]"
        Else
        End If

        ' Cuts grid2 back to its heading and one empty row. Each processed height then fills row i
        ' and appends one row, which keeps a trailing empty row in place.
        grid2_909.Rows.Count = 2

        grid2_909(1, 0) = ""
        grid2_909(1, 1) = ""

        If gallalia_main.unidades = "MKS" Then
            grid2_909(0, 0) = "z [m]"
            grid2_909(0, 1) = "qz [kg/m2]"
        ElseIf gallalia_main.unidades = "US" Then
            grid2_909(0, 0) = "z [ft]"
            grid2_909(0, 1) = "qz [lb/ft2]"
        ElseIf gallalia_main.unidades = "SI" Then
            grid2_909(0, 0) = "z [m]"
            grid2_909(0, 1) = "qz [Pa]"
        Else
        End If

        ' The white icon and Not available stay unless the run reaches the end, where they turn
        ' green and Available.
        RibbonButton1.SmallImage = My.Resources.Resource1.results_white

        RibbonLabel1.Text = "Results: Not available"

        ' A CDbl failure on any text box below jumps to errordatos. Each check marks the field
        ' red when it is empty and GreenYellow when its value is out of range, switches to the
        ' Parameters tab and stops.
        On Error GoTo errordatos

        ' A SelectedIndex of -1, meaning nothing is picked, lands in the Else branch and stops the
        ' run. The tables further down test these same indexes, so the ranges accepted here (0–2,
        ' 0–2, 0–4, 0–3) are what keep every table lookup assigned.
        If combogrupo_909.SelectedIndex = 0 Then
            group = "A"
        ElseIf combogrupo_909.SelectedIndex = 1 Then
            group = "B"
        ElseIf combogrupo_909.SelectedIndex = 2 Then
            group = "C"
        Else
            combogrupo_909.BackColor = Color.Red
            tabdatos_909.SelectedIndex = 0
            Exit Sub
        End If

        If combozona_909.SelectedIndex = 0 Then
            zona = "I"
        ElseIf combozona_909.SelectedIndex = 1 Then
            zona = "II"
        ElseIf combozona_909.SelectedIndex = 2 Then
            zona = "III"
        Else
            combozona_909.BackColor = Color.Red
            tabdatos_909.SelectedIndex = 0
            Exit Sub
        End If

        If comboterreno_909.SelectedIndex = 0 Then
            terreno = "T1"
        ElseIf comboterreno_909.SelectedIndex = 1 Then
            terreno = "T2"
        ElseIf comboterreno_909.SelectedIndex = 2 Then
            terreno = "T3"
        ElseIf comboterreno_909.SelectedIndex = 3 Then
            terreno = "T4"
        ElseIf comboterreno_909.SelectedIndex = 4 Then
            terreno = "T5"
        Else
            comboterreno_909.BackColor = Color.Red
            tabdatos_909.SelectedIndex = 0
            Exit Sub
        End If

        If comborugosidad_909.SelectedIndex = 0 Then
            rugosidad = "R1"
        ElseIf comborugosidad_909.SelectedIndex = 1 Then
            rugosidad = "R2"
        ElseIf comborugosidad_909.SelectedIndex = 2 Then
            rugosidad = "R3"
        ElseIf comborugosidad_909.SelectedIndex = 3 Then
            rugosidad = "R4"
        Else
            comborugosidad_909.BackColor = Color.Red
            tabdatos_909.SelectedIndex = 0
            Exit Sub
        End If

        ' The speed box is read only when a user speed is chosen. Otherwise v_ref comes from the
        ' zone and group table inside the loop.
        If check1_909.Checked = True Then
            If txtvel_909.Text = "" Then
                txtvel_909.BackColor = Color.Red
                tabdatos_909.SelectedIndex = 0
                Exit Sub
            Else
                ' Every system is brought to km/h here: MKS input is already in km/h, mph is
                ' multiplied by 1.60934 and m/s by 3.6. Example: 100 mph becomes 160.93 km/h,
                ' later 44.70 m/s. An unrecognised unit name leaves v_ref at 0.
                If gallalia_main.unidades = "MKS" Then
                    v_ref = CDbl(txtvel_909.Text)
                ElseIf gallalia_main.unidades = "US" Then
                    v_ref = CDbl(txtvel_909.Text) * 1.60934
                ElseIf gallalia_main.unidades = "SI" Then
                    v_ref = CDbl(txtvel_909.Text) * 3.6
                Else
                End If
            End If

            ' The empty Then keeps the value, and negatives go to the Else branch. Zero passes, so
            ' a zero speed gives qz = 0 when dynamic effects are off.
            If v_ref >= 0 Then
            Else
                txtvel_909.BackColor = Color.GreenYellow
                tabdatos_909.SelectedIndex = 0
                Exit Sub
            End If
        Else
        End If

        ' The six dynamic inputs are read only when dynamic amplification is on. With it off, b,
        ' d, h, zs, f1 and amort stay 0 and no formula reads them, since G is then fixed at 1.
        If check2_909.Checked = True Then
            If txtb_909.Text = "" Then
                txtb_909.BackColor = Color.Red
                tabdatos_909.SelectedIndex = 0
                Exit Sub
            Else
                ' Lengths b, d, h and zs are held in metres: feet are multiplied by 0.3048 and
                ' metres are unchanged. Example: 100 ft becomes 30.48 m.
                If gallalia_main.unidades = "MKS" Then
                    b = CDbl(txtb_909.Text)
                ElseIf gallalia_main.unidades = "US" Then
                    b = CDbl(txtb_909.Text) * 0.3048
                ElseIf gallalia_main.unidades = "SI" Then
                    b = CDbl(txtb_909.Text) * 1
                Else
                End If

            End If

            If b >= 0 Then
            Else
                txtb_909.BackColor = Color.GreenYellow
                tabdatos_909.SelectedIndex = 0
                Exit Sub
            End If


            If txtd_909.Text = "" Then
                txtd_909.BackColor = Color.Red
                tabdatos_909.SelectedIndex = 0
                Exit Sub
            Else
                If gallalia_main.unidades = "MKS" Then
                    d = CDbl(txtd_909.Text)
                ElseIf gallalia_main.unidades = "US" Then
                    d = CDbl(txtd_909.Text) * 0.3048
                ElseIf gallalia_main.unidades = "SI" Then
                    d = CDbl(txtd_909.Text) * 1
                Else
                End If

            End If

            If d >= 0 Then
            Else
                txtd_909.BackColor = Color.GreenYellow
                tabdatos_909.SelectedIndex = 0
                Exit Sub
            End If

            If txth_909.Text = "" Then
                txth_909.BackColor = Color.Red
                tabdatos_909.SelectedIndex = 0
                Exit Sub
            Else
                If gallalia_main.unidades = "MKS" Then
                    h = CDbl(txth_909.Text)
                ElseIf gallalia_main.unidades = "US" Then
                    h = CDbl(txth_909.Text) * 0.3048
                ElseIf gallalia_main.unidades = "SI" Then
                    h = CDbl(txth_909.Text) * 1
                Else
                End If

            End If

            If h >= 0 Then
            Else
                txth_909.BackColor = Color.GreenYellow
                tabdatos_909.SelectedIndex = 0
                Exit Sub
            End If

            If txtzs_909.Text = "" Then
                txtzs_909.BackColor = Color.Red
                tabdatos_909.SelectedIndex = 0
                Exit Sub
            Else
                If gallalia_main.unidades = "MKS" Then
                    zs = CDbl(txtzs_909.Text)
                ElseIf gallalia_main.unidades = "US" Then
                    zs = CDbl(txtzs_909.Text) * 0.3048
                ElseIf gallalia_main.unidades = "SI" Then
                    zs = CDbl(txtzs_909.Text) * 1
                Else
                End If
            End If

            If zs >= 0 Then
            Else
                txtzs_909.BackColor = Color.GreenYellow
                tabdatos_909.SelectedIndex = 0
                Exit Sub
            End If

            ' f1 and amort carry no unit conversion and are read the same way in every unit
            ' system.
            If txtf1_909.Text = "" Then
                txtf1_909.BackColor = Color.Red
                tabdatos_909.SelectedIndex = 0
                Exit Sub
            Else
                f1 = CDbl(txtf1_909.Text)
            End If

            If f1 >= 0 Then
            Else
                txtf1_909.BackColor = Color.GreenYellow
                tabdatos_909.SelectedIndex = 0
                Exit Sub
            End If


            If txtamort_909.Text = "" Then
                txtamort_909.BackColor = Color.Red
                tabdatos_909.SelectedIndex = 0
                Exit Sub
            Else
                amort = CDbl(txtamort_909.Text)
            End If

            ' Damping has to be strictly positive because RR divides by 4 * amort. The other
            ' dynamic inputs only reject negative values.
            If amort > 0 Then
            Else
                txtamort_909.BackColor = Color.GreenYellow
                tabdatos_909.SelectedIndex = 0
                Exit Sub
            End If
        Else
        End If

        ' From here on, any runtime error is reported as a program error instead of a data entry
        ' error.
        On Error GoTo mensaje

        ' Starts the progress bar; Timer1_Tick moves it independently of the loop below.
        Timer1.Enabled = True
        barra_909.Value = 0


        ' The 200 limit is applied to zs after conversion to metres, so under US the largest
        ' accepted entry is about 656.17 ft. This check shows a message instead of switching tabs.
        If check2_909.Checked = True Then
            If zs > 200 Then
                txtzs_909.BackColor = Color.GreenYellow
                MessageBox.Show("Error: zs ≤ 200m", "Gallalia " & gallalia_main.version, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            Else
            End If
        Else
        End If

        ' Only a typed speed is in km/h at this point, and dividing by 3.6 gives m/s (108 km/h
        ' becomes 30 m/s). Table speeds set inside the loop are already in m/s.
        If check1_909.Checked = True Then
            v_ref = v_ref / 3.6
        Else
        End If

        Dim i As Integer

        ' Rows 1 to Rows.Count − 2 are the filled heights; the last row is the empty one that Add
        ' appends. With no heights the loop does not run, yet the chart, the note and the
        ' Available status are still produced, with no segments.
        For i = 1 To grid1_909.Rows.Count - 2

            If gallalia_main.unidades = "MKS" Then
                txtres_909.AppendText("--- S E G M E N T " & i & ", z [m] = " & grid1_909(i, 1) & " ---")
            ElseIf gallalia_main.unidades = "US" Then
                txtres_909.AppendText("--- S E G M E N T " & i & ", z [ft] = " & grid1_909(i, 1) & " ---")
            ElseIf gallalia_main.unidades = "SI" Then
                txtres_909.AppendText("--- S E G M E N T " & i & ", z [m] = " & grid1_909(i, 1) & " ---")
            Else
            End If

            txtres_909.AppendText(vbCrLf & vbCrLf)

            ' The grid holds z in display units. Feet are turned into metres so that every formula
            ' below works in metres.
            If gallalia_main.unidades = "MKS" Then
                z = grid1_909(i, 1)
            ElseIf gallalia_main.unidades = "US" Then
                z = grid1_909(i, 1) * 0.3048
            ElseIf gallalia_main.unidades = "SI" Then
                z = grid1_909(i, 1) * 1
            Else
            End If

            '============================================================================
            'Tablas 3.4 y 3.6 Valores de los coeficientes Fα y FTR
            '============================================================================

            If comboterreno_909.SelectedIndex = 0 Then
                If comborugosidad_909.SelectedIndex = 0 Then
                    FTR = 1
                ElseIf comborugosidad_909.SelectedIndex = 1 Then
                    FTR = 0.8
                ElseIf comborugosidad_909.SelectedIndex = 2 Then
                    FTR = 0.7
                ElseIf comborugosidad_909.SelectedIndex = 3 Then
                    FTR = 0.66
                Else
                End If
            ElseIf comboterreno_909.SelectedIndex = 1 Then
                If comborugosidad_909.SelectedIndex = 0 Then
                    FTR = 1
                ElseIf comborugosidad_909.SelectedIndex = 1 Then
                    FTR = 0.9
                ElseIf comborugosidad_909.SelectedIndex = 2 Then
                    FTR = 0.79
                ElseIf comborugosidad_909.SelectedIndex = 3 Then
                    FTR = 0.74
                Else
                End If
            ElseIf comboterreno_909.SelectedIndex = 2 Then
                If comborugosidad_909.SelectedIndex = 0 Then
                    FTR = 1
                ElseIf comborugosidad_909.SelectedIndex = 1 Then
                    FTR = 1
                ElseIf comborugosidad_909.SelectedIndex = 2 Then
                    FTR = 0.88
                ElseIf comborugosidad_909.SelectedIndex = 3 Then
                    FTR = 0.82
                Else
                End If
            ElseIf comboterreno_909.SelectedIndex = 3 Then
                If comborugosidad_909.SelectedIndex = 0 Then
                    FTR = 1
                ElseIf comborugosidad_909.SelectedIndex = 1 Then
                    FTR = 1.1
                ElseIf comborugosidad_909.SelectedIndex = 2 Then
                    FTR = 0.97
                ElseIf comborugosidad_909.SelectedIndex = 3 Then
                    FTR = 0.9
                Else
                End If
            ElseIf comboterreno_909.SelectedIndex = 4 Then
                If comborugosidad_909.SelectedIndex = 0 Then
                    FTR = 1
                ElseIf comborugosidad_909.SelectedIndex = 1 Then
                    FTR = 1.2
                ElseIf comborugosidad_909.SelectedIndex = 2 Then
                    FTR = 1.06
                ElseIf comborugosidad_909.SelectedIndex = 3 Then
                    FTR = 0.98
                Else
                End If
            Else
            End If

            ' FTR is looked up above from the terrain index (outer, 0–4) and the roughness index
            ' (inner, 0–3). Every terrain gives 1 for roughness index 0, and terrain 2 with
            ' roughness 2 gives 0.88. Because validation limits both indexes to those ranges, FTR
            ' is assigned for each row.
            txtres_909.AppendText("Topography / Roughness factor FTR = " & Format(FTR, "###,###,##0.00"))
            txtres_909.AppendText(vbCrLf)

            ' alpha is the exponent of Fα, and zmin is the height where Fα stops growing. The
            ' dynamic branch overwrites zmin with a different value, but this block resets it on
            ' every row before Fα uses it.
            If comborugosidad_909.SelectedIndex = 0 Then
                alpha = 0.099
                zmin = 245
            ElseIf comborugosidad_909.SelectedIndex = 1 Then
                alpha = 0.128
                zmin = 315
            ElseIf comborugosidad_909.SelectedIndex = 2 Then
                alpha = 0.156
                zmin = 390
            ElseIf comborugosidad_909.SelectedIndex = 3 Then
                alpha = 0.17
                zmin = 455
            Else
            End If


            ' Fα is 1 up to 10 m, (z/10)^alpha below zmin, and constant from zmin up. Example with
            ' roughness index 1 (alpha 0.128, zmin 315): z = 40 gives 4^0.128 = 1.19, and z = 400
            ' gives 31.5^0.128 = 1.56.
            If z <= 10 Then
                Fa = 1
            ElseIf z < zmin Then
                Fa = (z / 10) ^ (alpha)
            Else
                Fa = (zmin / 10) ^ (alpha)
            End If

            txtres_909.AppendText("Exposure coefficient Fα = " & Format(Fa, "###,###,##0.00"))
            txtres_909.AppendText(vbCrLf)

            ' Without a user speed, v_ref comes from the zone (outer) and group (inner) table in
            ' m/s. Zone index 1 with group index 1 gives 30 m/s, printed as 108 km/h, 67.11 mph or
            ' 30 m/s. The value is set and printed again for every row.
            If check1_909.Checked = True Then
            Else

                If combozona_909.SelectedIndex = 0 Then
                    If combogrupo_909.SelectedIndex = 0 Then
                        v_ref = 28
                    ElseIf combogrupo_909.SelectedIndex = 1 Then
                        v_ref = 25
                    ElseIf combogrupo_909.SelectedIndex = 2 Then
                        v_ref = 19
                    Else
                    End If
                ElseIf combozona_909.SelectedIndex = 1 Then
                    If combogrupo_909.SelectedIndex = 0 Then
                        v_ref = 33
                    ElseIf combogrupo_909.SelectedIndex = 1 Then
                        v_ref = 30
                    ElseIf combogrupo_909.SelectedIndex = 2 Then
                        v_ref = 23
                    Else
                    End If
                ElseIf combozona_909.SelectedIndex = 2 Then
                    If combogrupo_909.SelectedIndex = 0 Then
                        v_ref = 39
                    ElseIf combogrupo_909.SelectedIndex = 1 Then
                        v_ref = 35
                    ElseIf combogrupo_909.SelectedIndex = 2 Then
                        v_ref = 27
                    Else
                    End If
                Else
                End If

                If gallalia_main.unidades = "MKS" Then
                    txtres_909.AppendText("Wind speed VR [km/hr] = " & Format(v_ref * 3.6, "###,###,##0.00"))
                    txtres_909.AppendText(vbCrLf)
                ElseIf gallalia_main.unidades = "US" Then
                    txtres_909.AppendText("Wind speed VR [mph] = " & Format(v_ref * 2.23694, "###,###,##0.00"))
                    txtres_909.AppendText(vbCrLf)
                ElseIf gallalia_main.unidades = "SI" Then
                    txtres_909.AppendText("Wind speed VR [m/s] = " & Format(v_ref, "###,###,##0.00"))
                    txtres_909.AppendText(vbCrLf)
                Else
                End If

            End If

            '============================================================================
            'Tabla 3.7 Valores para la longitud de escala de turbulencia Lzs 
            '============================================================================

            If check2_909.Checked = True Then

                ' zmin now takes the small per-roughness value that serves as the floor for Lzs
                ' and later as the threshold for Izs; eps is the Lzs exponent.
                If comborugosidad_909.SelectedIndex = 0 Then
                    zmin = 1
                    eps = 0.44
                ElseIf comborugosidad_909.SelectedIndex = 1 Then
                    zmin = 2
                    eps = 0.52
                ElseIf comborugosidad_909.SelectedIndex = 2 Then
                    zmin = 5
                    eps = 0.61
                ElseIf comborugosidad_909.SelectedIndex = 3 Then
                    zmin = 10
                    eps = 0.67
                Else
                End If

                ' Lzs = 300 (max(zs, zmin)/200)^eps, in metres. Example with roughness index 1
                ' (zmin 2, eps 0.52) and zs = 50: 300 × 0.25^0.52 = 300 × 0.486 = 145.9 m.
                If zs >= zmin Then
                    Lzs = 300 * ((zs / 200) ^ eps)
                Else
                    Lzs = 300 * ((zmin / 200) ^ eps)
                End If

                If gallalia_main.unidades = "MKS" Then
                    txtres_909.AppendText("Length scale of turbulence Lzs [m] = " & Format(Lzs, "###,###,##0.00"))
                    txtres_909.AppendText(vbCrLf)
                ElseIf gallalia_main.unidades = "US" Then
                    txtres_909.AppendText("Length scale of turbulence Lzs [ft] = " & Format(Lzs / 0.3048, "###,###,##0.00"))
                    txtres_909.AppendText(vbCrLf)
                ElseIf gallalia_main.unidades = "SI" Then
                    txtres_909.AppendText("Length scale of turbulence Lzs [m] = " & Format(Lzs / 1, "###,###,##0.00"))
                    txtres_909.AppendText(vbCrLf)
                Else
                End If

                ' B2 falls as b + h grows relative to Lzs. Example: b = 20, h = 50 and Lzs = 145.9
                ' give (70/145.9)^0.63 = 0.630, so B2 = 1 / (1 + 0.567) = 0.64.
                B2 = 1 / (1 + 0.9 * (((b + h) / Lzs) ^ 0.63))

                txtres_909.AppendText("Background response factor B^2 = " & Format(B2, "###,###,##0.00"))
                txtres_909.AppendText(vbCrLf)
                '============================================================================
                'Tabla 3.9 Valores del coeficiente F’TR
                '============================================================================

                If comboterreno_909.SelectedIndex = 0 Then
                    If comborugosidad_909.SelectedIndex = 0 Then
                        FTR_ = 1
                    ElseIf comborugosidad_909.SelectedIndex = 1 Then
                        FTR_ = 0.8
                    ElseIf comborugosidad_909.SelectedIndex = 2 Then
                        FTR_ = 0.62
                    ElseIf comborugosidad_909.SelectedIndex = 3 Then
                        FTR_ = 0.44
                    Else
                    End If
                ElseIf comboterreno_909.SelectedIndex = 1 Then
                    If comborugosidad_909.SelectedIndex = 0 Then
                        FTR_ = 1
                    ElseIf comborugosidad_909.SelectedIndex = 1 Then
                        FTR_ = 0.9
                    ElseIf comborugosidad_909.SelectedIndex = 2 Then
                        FTR_ = 0.7
                    ElseIf comborugosidad_909.SelectedIndex = 3 Then
                        FTR_ = 0.5
                    Else
                    End If
                ElseIf comboterreno_909.SelectedIndex = 2 Then
                    If comborugosidad_909.SelectedIndex = 0 Then
                        FTR_ = 1
                    ElseIf comborugosidad_909.SelectedIndex = 1 Then
                        FTR_ = 1
                    ElseIf comborugosidad_909.SelectedIndex = 2 Then
                        FTR_ = 0.77
                    ElseIf comborugosidad_909.SelectedIndex = 3 Then
                        FTR_ = 0.55
                    Else
                    End If
                ElseIf comboterreno_909.SelectedIndex = 3 Then
                    If comborugosidad_909.SelectedIndex = 0 Then
                        FTR_ = 1
                    ElseIf comborugosidad_909.SelectedIndex = 1 Then
                        FTR_ = 1.1
                    ElseIf comborugosidad_909.SelectedIndex = 2 Then
                        FTR_ = 0.85
                    ElseIf comborugosidad_909.SelectedIndex = 3 Then
                        FTR_ = 0.6
                    Else
                    End If
                ElseIf comboterreno_909.SelectedIndex = 4 Then
                    If comborugosidad_909.SelectedIndex = 0 Then
                        FTR_ = 1
                    ElseIf comborugosidad_909.SelectedIndex = 1 Then
                        FTR_ = 1.2
                    ElseIf comborugosidad_909.SelectedIndex = 2 Then
                        FTR_ = 0.92
                    ElseIf comborugosidad_909.SelectedIndex = 3 Then
                        FTR_ = 0.66
                    Else
                    End If
                Else
                End If

                ' F'TR comes from a second terrain-by-roughness table laid out like the FTR table,
                ' with different values. Terrain 2 with roughness 2 gives 0.77 here, against 0.88
                ' for FTR.
                txtres_909.AppendText("Topography / Roughness factor for mean wind speed F'TR = " & Format(FTR_, "###,###,##0.00"))
                txtres_909.AppendText(vbCrLf)

                ' eta_ is used twice: as the exponent of F'α below and, negated, as the exponent
                ' of Izs.
                If comborugosidad_909.SelectedIndex = 0 Then
                    eta_ = 0.12
                ElseIf comborugosidad_909.SelectedIndex = 1 Then
                    eta_ = 0.16
                ElseIf comborugosidad_909.SelectedIndex = 2 Then
                    eta_ = 0.21
                ElseIf comborugosidad_909.SelectedIndex = 3 Then
                    eta_ = 0.29
                Else
                End If


                ' F'α is 0.702 up to 10 m and grows as (z/10)^eta_ above that. z = 40 with eta_
                ' 0.16 gives 0.702 × 1.248 = 0.88. Unlike Fα, it has no upper cap.
                If z <= 10 Then
                    Fa_ = 0.702
                Else
                    Fa_ = 0.702 * ((z / 10) ^ (eta_))
                End If

                txtres_909.AppendText("Exposure coefficient for mean wind speed F'α = " & Format(Fa_, "###,###,##0.00"))
                txtres_909.AppendText(vbCrLf)
                '============================================================================
                'Velocidad media del viento de diseño 
                '============================================================================
                'Sección 3.2.8
                '============================================================================

                VD_ = FTR_ * Fa_ * v_ref

                ' V'D stays in m/s for the formulas below and is converted only for display: times
                ' 3.6 for km/h and times 2.23694 for mph.
                If gallalia_main.unidades = "MKS" Then
                    txtres_909.AppendText("Mean wind speed V'D [km/hr] = " & Format(VD_ * 3.6, "###,###,##0.00"))
                    txtres_909.AppendText(vbCrLf)
                ElseIf gallalia_main.unidades = "US" Then
                    txtres_909.AppendText("Mean wind speed V'D [mph] = " & Format(VD_ * 2.23694, "###,###,##0.00"))
                    txtres_909.AppendText(vbCrLf)
                ElseIf gallalia_main.unidades = "SI" Then
                    txtres_909.AppendText("Mean wind speed V'D [m/s] = " & Format(VD_, "###,###,##0.00"))
                    txtres_909.AppendText(vbCrLf)
                Else
                End If

                ' etared is the reduced frequency for height h. It is recomputed for width b
                ' further down, so Rh must be evaluated before that overwrite.
                etared = 4.6 * h * f1 / VD_

                ' Rh = 1/η − (1 − e^(−2η)) / (2η²). Example η = 1: 1 − 0.5 × 0.865 = 0.568. An η
                ' of 0, from h or f1 equal to 0, would leave the expression undefined, so the Else
                ' branch uses its limit value of 1.
                If etared > 0 Then
                    Rh = ((1 / etared) - ((1 / (2 * (etared) ^ 2)) * (1 - Math.E ^ (-2 * etared))))
                Else
                    Rh = 1
                End If

                txtres_909.AppendText("Reduced frequency ηh = " & Format(etared, "###,###,##0.00"))
                txtres_909.AppendText(vbCrLf)
                txtres_909.AppendText("Aerodynamic admittance function Rh = " & Format(Rh, "###,###,##0.00"))
                txtres_909.AppendText(vbCrLf)

                '=========================================================================
                'Admitancia aerodinámica
                '=========================================================================

                etared = 4.6 * b * f1 / VD_

                ' Rb uses the same expression as Rh, with η now based on b, and the same fallback
                ' of 1 when η is not positive.
                If etared > 0 Then
                    Rb = ((1 / etared) - ((1 / (2 * (etared) ^ 2)) * (1 - Math.E ^ (-2 * etared))))
                Else
                    Rb = 1
                End If

                txtres_909.AppendText("Reduced frequency ηb = " & Format(etared, "###,###,##0.00"))
                txtres_909.AppendText(vbCrLf)
                txtres_909.AppendText("Aerodynamic admittance function Rb = " & Format(Rb, "###,###,##0.00"))
                txtres_909.AppendText(vbCrLf)

                '=========================================================================
                'Sección 3.2.8.4 
                '=========================================================================

                N = f1 * Lzs / VD_

                ' N = f1 Lzs / V'D, and SL = 6.8 N / (1 + 10.2 N)^(5/3). Example: f1 = 1, Lzs =
                ' 145.9 and V'D = 20 give N = 7.30 and SL = 49.6 / 1346 = 0.037.
                SL = 6.8 * N / (1 + 10.2 * N) ^ (5 / 3)

                txtres_909.AppendText("Wind power density SL = " & Format(SL, "###,###,##0.00"))
                txtres_909.AppendText(vbCrLf)

                '=========================================================================
                'Función de respuesta en resonancia
                '=========================================================================

                RR = Math.PI / (4 * amort) * SL * Rh * Rb

                ' RR is π / (4 ζ) * SL * Rh * Rb, the resonant part that is added to B2 in G.
                txtres_909.AppendText("Resonant response factor R^2 = " & Format(RR, "###,###,##0.00"))
                txtres_909.AppendText(vbCrLf)
                '============================================================================
                'Tabla 3.10 Valores de los factores g, kz y Izs (ver imagen)
                '============================================================================

                nu = f1 * Math.Sqrt(RR / (B2 + RR))

                ' nu is the expected frequency f1 * sqrt(RR / (B2 + RR)). Example: nu = 0.5 Hz
                ' gives ln 300 = 5.70, so g = 3.38 + 0.18 = 3.56. Any result below 3, or NaN when
                ' 600 * nu is below 1, is raised to 3.
                g = Math.Sqrt(2 * Math.Log(600 * nu)) + 0.6 / Math.Sqrt(2 * Math.Log(600 * nu))

                If g < 3 Or Double.IsNaN(g) Then
                    g = 3
                Else
                End If

                txtres_909.AppendText("Peak factor g = " & Format(g, "###,###,##0.00"))
                txtres_909.AppendText(vbCrLf)
                ' kz and cz are per-roughness coefficients for the turbulence intensity below, in
                ' the same index order as the other tables.
                If comborugosidad_909.SelectedIndex = 0 Then
                    kz = 0.01
                    cz = 0.15
                ElseIf comborugosidad_909.SelectedIndex = 1 Then
                    kz = 0.05
                    cz = 0.19
                ElseIf comborugosidad_909.SelectedIndex = 2 Then
                    kz = 0.3
                    cz = 0.29
                ElseIf comborugosidad_909.SelectedIndex = 3 Then
                    kz = 1
                    cz = 0.43
                Else
                End If

                ' Izs is 1/ln(zmin/kz) when zs is at or below the zmin set for Lzs, and cz
                ' (zs/10)^−eta_ otherwise. Example with roughness index 1: zs = 2 gives 1/ln 40 =
                ' 0.27, and zs = 50 gives 0.19 × 5^−0.16 = 0.147.
                If zs <= zmin Then
                    Izs = 1 / Math.Log(zmin / kz)
                Else
                    Izs = cz * (zs / 10) ^ (-eta_)
                End If
                txtres_909.AppendText("Intensity of turbulence Izs = " & Format(Izs, "###,###,##0.00"))
                txtres_909.AppendText(vbCrLf)

                '=========================================================================
                'Factor de efectos dinámicos
                '=========================================================================

                Gd = (1 + 2 * g * Izs * Math.Sqrt(B2 + RR)) / (1 + 7 * Izs)

                ' G = (1 + 2 g Izs sqrt(B2 + RR)) / (1 + 7 Izs). Example: g = 3, Izs = 0.124 and
                ' B2 + RR = 1 give 1.744 / 1.868 = 0.93.
                txtres_909.AppendText("Dynamic effects factor G = " & Format(Gd, "###,###,##0.00"))
                txtres_909.AppendText(vbCrLf)

            Else

                ' With dynamic amplification off, none of the spectral values are computed and G
                ' is 1, so qz depends only on FTR, Fα and v_ref.
                Gd = 1

            End If

            ' qz uses FTR·Fα·v_ref with v_ref in m/s in both branches, and G is its only dynamic
            ' input. Example: G = 1, FTR = 1, Fα = 1 and v_ref = 30 give 0.048 × 900 = 43.2 kg/m2,
            ' shown as 8.85 lb/ft2 or 423.65 Pa.
            qz = Gd * 0.048 * ((FTR * Fa * v_ref) ^ 2)

            If gallalia_main.unidades = "MKS" Then
                txtres_909.AppendText("Velocity pressure qz [kg/m2] = " & Format(qz, "###,###,##0.00"))
                txtres_909.AppendText(vbCrLf & vbCrLf)
            ElseIf gallalia_main.unidades = "US" Then
                txtres_909.AppendText("Velocity pressure qz [lb/ft2] = " & Format(qz / 4.88243, "###,###,##0.00"))
                txtres_909.AppendText(vbCrLf & vbCrLf)
            ElseIf gallalia_main.unidades = "SI" Then
                txtres_909.AppendText("Velocity pressure qz [Pa] = " & Format(qz / 0.101972, "###,###,##0.00"))
                txtres_909.AppendText(vbCrLf & vbCrLf)
            Else
            End If

            ' Row i of grid2 matches row i of grid1. Values are stored as formatted text, in
            ' display units with two decimals.
            If gallalia_main.unidades = "MKS" Then
                grid2_909(i, 0) = Format(z, "###,###,##0.00")
                grid2_909(i, 1) = Format(qz, "###,###,##0.00")
            ElseIf gallalia_main.unidades = "US" Then
                grid2_909(i, 0) = Format(z / 0.3048, "###,###,##0.00")
                grid2_909(i, 1) = Format(qz / 4.88243, "###,###,##0.00")
            ElseIf gallalia_main.unidades = "SI" Then
                grid2_909(i, 0) = Format(z / 1, "###,###,##0.00")
                grid2_909(i, 1) = Format(qz / 0.101972, "###,###,##0.00")
            Else
            End If

            ' Appending a row keeps one empty row after the last result. That way row i + 1 exists
            ' for the next height, and Rows.Count − 2 counts the results.
            grid2_909.Rows.Add()

        Next

        Dim npts As Integer, k As Integer
        ' npts equals the number of heights processed, so the arrays have that length, or zero
        ' when the list was empty.
        npts = grid2_909.Rows.Count - 2

        Dim vector_x() As Double = Array.CreateInstance(GetType(Double), npts)
        Dim vector_y() As Double = Array.CreateInstance(GetType(Double), npts)

        ' The chart data are read back from grid2's text, so the plot shows the rounded display
        ' values in the units of the axis titles, with qz on X and z on Y.
        For k = 0 To npts - 1
            vector_x(k) = grid2_909(k + 1, 1)
            vector_y(k) = grid2_909(k + 1, 0)
        Next

        ' CopyDataIn loads the two arrays into the fresh series, pairing the entries by index.
        ds1_909.X.CopyDataIn(vector_x)
        ds1_909.Y.CopyDataIn(vector_y)

        ds1_909.SymbolStyle.Color = System.Drawing.Color.DodgerBlue
        ds1_909.SymbolStyle.Shape = C1.Win.C1Chart.SymbolShapeEnum.Box
        ds1_909.SymbolStyle.Size = 3
        ds1_909.LineStyle.Color = System.Drawing.Color.DodgerBlue
        ds1_909.LineStyle.Pattern = C1.Win.C1Chart.LinePatternEnum.Solid
        ds1_909.LineStyle.Thickness = 1

        ' The note echoes the raw text of the input boxes and combo captions in the units the user
        ' typed, not the converted values used above.
        txtres_909.AppendText(vbCrLf)
        txtres_909.SelectionFont = New Font(txtres_909.Font, FontStyle.Bold)
        txtres_909.AppendText("<<<Calculation note>>>")
        txtres_909.AppendText(vbCrLf & vbCrLf & vbCrLf)

        txtres_909.AppendText("Gallalia SDS - Tools MX " & gallalia_main.version & ", All rights reserved @ RENRETRO " & gallalia_main.version)
        txtres_909.AppendText(vbCrLf)
        txtres_909.AppendText("Design: Wind loads, Type: N/A, Code: NTC 2017")
        txtres_909.AppendText(vbCrLf)
        txtres_909.AppendText("Description: N/A")
        txtres_909.AppendText(vbCrLf & vbCrLf)
        txtres_909.AppendText("Entry data")
        txtres_909.AppendText(vbCrLf & vbCrLf)
        txtres_909.AppendText("Structure")
        txtres_909.AppendText(vbCrLf)
        txtres_909.AppendText(Me.Label1.Text & " = " & Me.combogrupo_909.Text & vbCrLf)
        txtres_909.AppendText(Me.Label2.Text & " = " & Me.combozona_909.Text & vbCrLf)
        txtres_909.AppendText(Me.Label3.Text & " = " & Me.comboterreno_909.Text & vbCrLf)
        txtres_909.AppendText(Me.Label4.Text & " = " & Me.comborugosidad_909.Text & vbCrLf)

        ' The typed speed is echoed only when it was used; table speeds already appear in each
        ' segment.
        If check1_909.Checked = True Then
            If gallalia_main.unidades = "MKS" Then
                txtres_909.AppendText("Wind speed VR [km/hr] = " & txtvel_909.Text & vbCrLf)
            ElseIf gallalia_main.unidades = "US" Then
                txtres_909.AppendText("Wind speed VR [mph] = " & txtvel_909.Text & vbCrLf)
            ElseIf gallalia_main.unidades = "SI" Then
                txtres_909.AppendText("Wind speed VR [m/s] = " & txtvel_909.Text & vbCrLf)
            Else
            End If
        Else
        End If

        txtres_909.AppendText(vbCrLf)

        If check2_909.Checked = True Then
            txtres_909.AppendText("Dynamic amplification = YES" & vbCrLf)

            If gallalia_main.unidades = "MKS" Then
                txtres_909.AppendText("Dimension b (normal to wind) [m] = " & txtb_909.Text & vbCrLf)
                txtres_909.AppendText("Dimension d (parallel to wind) [m] = " & txtd_909.Text & vbCrLf)
            ElseIf gallalia_main.unidades = "US" Then
                txtres_909.AppendText("Dimension b (normal to wind) [ft] = " & txtb_909.Text & vbCrLf)
                txtres_909.AppendText("Dimension d (parallel to wind) [ft] = " & txtd_909.Text & vbCrLf)
            ElseIf gallalia_main.unidades = "SI" Then
                txtres_909.AppendText("Dimension b (normal to wind) [m] = " & txtb_909.Text & vbCrLf)
                txtres_909.AppendText("Dimension d (parallel to wind) [m] = " & txtd_909.Text & vbCrLf)
            Else
            End If

            txtres_909.AppendText(Me.Label8.Text & " = " & Me.txth_909.Text & vbCrLf)

            If gallalia_main.unidades = "MKS" Then
                txtres_909.AppendText("Reference height zs [m] = " & Me.txtzs_909.Text & vbCrLf)
            ElseIf gallalia_main.unidades = "US" Then
                txtres_909.AppendText("Reference height zs [ft] = " & Me.txtzs_909.Text & vbCrLf)
            ElseIf gallalia_main.unidades = "SI" Then
                txtres_909.AppendText("Reference height zs [m] = " & Me.txtzs_909.Text & vbCrLf)
            Else
            End If

            txtres_909.AppendText("Natural frequency f1 [Hz] = " & Me.txtf1_909.Text & vbCrLf)
            txtres_909.AppendText(Me.Label11.Text & " = " & Me.txtamort_909.Text & vbCrLf)

        Else
            txtres_909.AppendText("Dynamic amplification = NO" & vbCrLf)
        End If

        txtres_909.AppendText(vbCrLf)
        txtres_909.AppendText("Segments")
        txtres_909.AppendText(vbCrLf)
        txtres_909.AppendText(vbCrLf)

        ' The segment list repeats grid1's heading row and every filled row as number, height.
        txtres_909.AppendText(Me.grid1_909(0, 0) & ", " & Me.grid1_909(0, 1))
        txtres_909.AppendText(vbCrLf)
        For i = 1 To grid1_909.Rows.Count - 2
            txtres_909.AppendText(Me.grid1_909(i, 0) & ", " & Me.grid1_909(i, 1))
            txtres_909.AppendText(vbCrLf)
        Next
        txtres_909.AppendText(vbCrLf)

        ' Reaching this point is the only way the status becomes Available. The delete, clear and
        ' input handlers compare against this exact text to mark results Obsolete.
        RibbonButton1.SmallImage = My.Resources.Resource1.results_green

        RibbonLabel1.Text = "Results: Available"

        Exit Sub
' Reached from a failed CDbl on an input box; the status stays Not available.
errordatos:
        MessageBox.Show("Data entry error!", "Gallalia " + gallalia_main.version, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Exit Sub
' Reached from any runtime error during the loop or the output, such as a grid value that will not
' convert to Double. Rows and note lines written before the error remain, and the status stays Not
' available.
mensaje:

        MessageBox.Show("Program error, please report!", "Gallalia " + gallalia_main.version, MessageBoxButtons.OK, MessageBoxIcon.Error)

    End Sub

    ''' <summary>
    ''' A click on a selection that includes the z column loads that row's z into the edit box and
    ''' records the row for Edit and Delete; any other selection empties the box. Changing the box's
    ''' text fires Txtz_909_TextChanged, which marks results Obsolete.
    ''' </summary>
    Private Sub Grid1_909_Click(sender As System.Object, e As System.EventArgs) Handles grid1_909.Click

        Clipboard.Clear()

        If grid1_909.Selection.ContainsCol(1) Then
            selectrow1_909 = grid1_909.RowSel()
            txtz_909.Text = grid1_909(grid1_909.RowSel, 1)
        Else

            txtz_909.Text = ""
        End If

    End Sub

    ''' <summary>
    ''' Appends the typed height at row n1_909 after the same empty and negative checks the
    ''' calculation uses. A failed CDbl lands on errordatos.
    ''' </summary>
    Private Sub Btnadd_909_Click(sender As System.Object, e As System.EventArgs) Handles btnadd_909.Click

        Dim z As Double
        On Error GoTo errordatos

        If txtz_909.Text = "" Then
            txtz_909.BackColor = Color.Red
            Exit Sub
        Else
            z = CDbl(txtz_909.Text)
        End If

        If z >= 0 Then
        Else
            txtz_909.BackColor = Color.GreenYellow
            Exit Sub
        End If

        ' Column 0 holds the running number and column 1 the height in display units. Example:
        ' with two heights stored, n1_909 is 3, so the new height goes to row 3 and n1_909 becomes
        ' 4.
        grid1_909(n1_909, 0) = n1_909
        grid1_909(n1_909, 1) = z
        n1_909 += 1
        selectrow1_909 = n1_909
        ' Adds the new trailing empty row so that row n1_909 exists for the next Add.
        grid1_909.Rows.Add()

        ' Clearing the box fires its TextChanged handler, which is what marks existing results
        ' Obsolete after an Add.
        txtz_909.Text = ""
        txtz_909.Focus()
        Exit Sub

errordatos:

        MessageBox.Show("Data entry error!", "Gallalia " + gallalia_main.version, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

    End Sub

    ''' <summary>
    ''' Removes one height. With the edit box empty it drops the last filled row. Otherwise it drops
    ''' the row recorded by the last grid click and shifts the heights below it up one place.
    ''' </summary>
    Private Sub Btndel_909_Click(sender As System.Object, e As System.EventArgs) Handles btndel_909.Click

        Dim i As Integer, k As Integer

        Dim ii As Integer

        ' An n1_909 of 1 means there are no filled rows, so there is nothing to delete.
        If n1_909 = 1 Then
            MessageBox.Show("Error: table beginning!", "Gallalia " + gallalia_main.version, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

            Exit Sub
        End If

        ' With an empty edit box, the last filled row, n1_909 − 1, is blanked, and the row cut at
        ' the end then removes the old trailing row.
        If txtz_909.Text = "" Then
            grid1_909(n1_909 - 1, 0) = ""
            grid1_909(n1_909 - 1, 1) = ""
        Else
            ' The jump to hay happens only when selectrow1_909 is a filled row. Any other
            ' value reports that the row does not exist.
            For i = 1 To grid1_909.Rows.Count - 2
                If i = selectrow1_909 Then GoTo hay Else
            Next

            MessageBox.Show("Case does not exists!", "Gallalia " + gallalia_main.version, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
hay:
            grid1_909(i, 1) = ""

            ' Shift example: rows 1–4 are filled and row 2 is deleted. k runs from 1 to 2, copying
            ' row 3 into row 2 and row 4 into row 3; ii ends at 4, which is cleared. Only column 1
            ' moves, so the numbers in column 0 stay 1, 2, 3.
            ii = i
            For k = 1 To grid1_909.Rows.Count - 2 - i
                Me.grid1_909(ii, 1) = Me.grid1_909(i + k, 1)
                ii += 1
            Next
            grid1_909(ii, 0) = ""
            grid1_909(ii, 1) = ""
        End If

        ' Both branches emptied exactly one row at the end, and it becomes the new trailing row
        ' once the old one is cut off. Because the selection is reset to the trailing row, a
        ' second delete with text in the box reports a missing row until the grid is clicked
        ' again.
        n1_909 -= 1
        selectrow1_909 = n1_909
        grid1_909.Rows.Count = grid1_909.Rows.Count - 1

        If RibbonLabel1.Text = "Results: Available" Then
            RibbonButton1.SmallImage = My.Resources.Resource1.results_yellow

            RibbonLabel1.Text = "Results: Obsolete"
        Else
        End If

    End Sub

    ''' <summary>
    ''' Overwrites the height of the row chosen by the last grid click, after the same checks as
    ''' Add. The row count and numbering do not change.
    ''' </summary>
    Private Sub Btnedit_909_Click(sender As System.Object, e As System.EventArgs) Handles btnedit_909.Click

        Dim z As Double
        On Error GoTo errordatos

        If txtz_909.Text = "" Then
            txtz_909.BackColor = Color.Red
            Exit Sub
        Else
            z = CDbl(txtz_909.Text)
        End If

        If z >= 0 Then
        Else
            txtz_909.BackColor = Color.GreenYellow
            Exit Sub
        End If

        ' A selectrow1_909 equal to n1_909 is the trailing empty row, meaning no filled row is
        ' chosen, so the edit is dropped without a message.
        If selectrow1_909 = n1_909 Then Exit Sub Else

            Me.grid1_909(selectrow1_909, 1) = z
            txtz_909.Text = ""
            txtz_909.Focus()

            Exit Sub
errordatos:

            MessageBox.Show("Data entry error!", "Gallalia " + gallalia_main.version, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)


    End Sub

    ''' <summary>
    ''' Resets grid1 to its heading plus one empty row and the counters to the empty-list state.
    ''' grid2 and the chart keep the last results until the next calculation.
    ''' </summary>
    Private Sub Btnclt_909_Click(sender As System.Object, e As System.EventArgs) Handles btnclt_909.Click
        Me.grid1_909.Rows.Count = 2

        grid1_909(1, 0) = ""
        grid1_909(1, 1) = ""

        n1_909 = 1
        selectrow1_909 = n1_909

        If RibbonLabel1.Text = "Results: Available" Then
            RibbonButton1.SmallImage = My.Resources.Resource1.results_yellow

            RibbonLabel1.Text = "Results: Obsolete"
        Else
        End If

    End Sub

    ''' <summary>
    ''' Clears the red flag set by validation. Results go from Available to Obsolete, while Not
    ''' available and Obsolete are left as they are. Each remaining combo, check box and text box
    ''' handler follows this pattern.
    ''' </summary>
    Private Sub Combogrupo_909_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles combogrupo_909.SelectedIndexChanged
        combogrupo_909.BackColor = Color.White

        If RibbonLabel1.Text = "Results: Available" Then
            RibbonButton1.SmallImage = My.Resources.Resource1.results_yellow

            RibbonLabel1.Text = "Results: Obsolete"
        Else
        End If

    End Sub


    Private Sub Combozona_909_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles combozona_909.SelectedIndexChanged
        combozona_909.BackColor = Color.White

        If RibbonLabel1.Text = "Results: Available" Then
            RibbonButton1.SmallImage = My.Resources.Resource1.results_yellow

            RibbonLabel1.Text = "Results: Obsolete"
        Else
        End If

    End Sub

    Private Sub Comboterreno_909_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles comboterreno_909.SelectedIndexChanged
        comboterreno_909.BackColor = Color.White

        If RibbonLabel1.Text = "Results: Available" Then
            RibbonButton1.SmallImage = My.Resources.Resource1.results_yellow

            RibbonLabel1.Text = "Results: Obsolete"
        Else
        End If

    End Sub

    Private Sub Comborugosidad_909_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles comborugosidad_909.SelectedIndexChanged
        comborugosidad_909.BackColor = Color.White

        If RibbonLabel1.Text = "Results: Available" Then
            RibbonButton1.SmallImage = My.Resources.Resource1.results_yellow

            RibbonLabel1.Text = "Results: Obsolete"
        Else
        End If

    End Sub

    ''' <summary>
    ''' Enables the speed box only while a user speed is selected. When unchecked, the calculation
    ''' takes v_ref from the zone and group table and ignores the box.
    ''' </summary>
    Private Sub Check1_909_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles check1_909.CheckedChanged
        If check1_909.Checked = True Then
            txtvel_909.Enabled = True
        Else
            txtvel_909.Enabled = False
        End If

        If RibbonLabel1.Text = "Results: Available" Then
            RibbonButton1.SmallImage = My.Resources.Resource1.results_yellow

            RibbonLabel1.Text = "Results: Obsolete"
        Else
        End If

    End Sub

    Private Sub Txtvel_909_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtvel_909.TextChanged
        txtvel_909.BackColor = Color.White

        If RibbonLabel1.Text = "Results: Available" Then
            RibbonButton1.SmallImage = My.Resources.Resource1.results_yellow

            RibbonLabel1.Text = "Results: Obsolete"
        Else
        End If

    End Sub

    ''' <summary>
    ''' Enables the six dynamic-response boxes together, matching the calculation, which reads and
    ''' validates all six only when this box is checked.
    ''' </summary>
    Private Sub Check2_909_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles check2_909.CheckedChanged
        If check2_909.Checked = True Then
            txtb_909.Enabled = True
            txtd_909.Enabled = True
            txth_909.Enabled = True
            txtzs_909.Enabled = True
            txtf1_909.Enabled = True
            txtamort_909.Enabled = True
        Else
            txtb_909.Enabled = False
            txtd_909.Enabled = False
            txth_909.Enabled = False
            txtzs_909.Enabled = False
            txtf1_909.Enabled = False
            txtamort_909.Enabled = False
        End If

        If RibbonLabel1.Text = "Results: Available" Then
            RibbonButton1.SmallImage = My.Resources.Resource1.results_yellow

            RibbonLabel1.Text = "Results: Obsolete"
        Else
        End If

    End Sub

    Private Sub Txtb_909_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtb_909.TextChanged
        txtb_909.BackColor = Color.White

        If RibbonLabel1.Text = "Results: Available" Then
            RibbonButton1.SmallImage = My.Resources.Resource1.results_yellow

            RibbonLabel1.Text = "Results: Obsolete"
        Else
        End If

    End Sub

    Private Sub Txtd_909_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtd_909.TextChanged
        txtd_909.BackColor = Color.White

        If RibbonLabel1.Text = "Results: Available" Then
            RibbonButton1.SmallImage = My.Resources.Resource1.results_yellow

            RibbonLabel1.Text = "Results: Obsolete"
        Else
        End If

    End Sub

    Private Sub Txth_909_TextChanged(sender As System.Object, e As System.EventArgs) Handles txth_909.TextChanged
        txth_909.BackColor = Color.White

        If RibbonLabel1.Text = "Results: Available" Then
            RibbonButton1.SmallImage = My.Resources.Resource1.results_yellow

            RibbonLabel1.Text = "Results: Obsolete"
        Else
        End If

    End Sub

    Private Sub Txtzs_909_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtzs_909.TextChanged
        txtzs_909.BackColor = Color.White

        If RibbonLabel1.Text = "Results: Available" Then
            RibbonButton1.SmallImage = My.Resources.Resource1.results_yellow

            RibbonLabel1.Text = "Results: Obsolete"
        Else
        End If

    End Sub

    Private Sub Txtf1_909_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtf1_909.TextChanged
        txtf1_909.BackColor = Color.White

        If RibbonLabel1.Text = "Results: Available" Then
            RibbonButton1.SmallImage = My.Resources.Resource1.results_yellow

            RibbonLabel1.Text = "Results: Obsolete"
        Else
        End If

    End Sub

    Private Sub Txtamort_909_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtamort_909.TextChanged
        txtamort_909.BackColor = Color.White

        If RibbonLabel1.Text = "Results: Available" Then
            RibbonButton1.SmallImage = My.Resources.Resource1.results_yellow

            RibbonLabel1.Text = "Results: Obsolete"
        Else
        End If

    End Sub


    ''' <summary>
    ''' Also fires when Add, Edit or a grid click changes the box, so edits to the height list mark
    ''' results Obsolete through this handler.
    ''' </summary>
    Private Sub Txtz_909_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtz_909.TextChanged
        txtz_909.BackColor = Color.White

        If RibbonLabel1.Text = "Results: Available" Then
            RibbonButton1.SmallImage = My.Resources.Resource1.results_yellow

            RibbonLabel1.Text = "Results: Obsolete"
        Else
        End If

    End Sub

    Private Sub Btncopy_909_Click(sender As System.Object, e As System.EventArgs) Handles btncopy_909.Click

        chart1_909.SaveImage(Imaging.ImageFormat.Bmp)

    End Sub

    ''' <summary>
    ''' Writes the last results from grid2 to a text file chosen in the dialog. Cancelling the
    ''' dialog ends without writing anything.
    ''' </summary>
    Private Sub Btnsave_909_Click(sender As System.Object, e As System.EventArgs) Handles btnsave_909.Click

        Dim sfd As SaveFileDialog = New SaveFileDialog()
        Dim i As Integer
        Dim direc As String
        sfd.Title = "Gallalia " & gallalia_main.version & " - Save file"
        sfd.Filter = "Text files (*.txt)|*.txt|All files (*.*)|*.*"
        sfd.OverwritePrompt = True
        sfd.CheckFileExists = False
        If sfd.ShowDialog() = Windows.Forms.DialogResult.OK Then
            direc = sfd.FileName
        Else
            Exit Sub
        End If

        On Error GoTo errorarchivos

        ' The StreamWriter creates or overwrites the file; the dialog has already asked before
        ' overwriting an existing one.
        Dim sw As StreamWriter = New StreamWriter(direc)

        Dim texto As String = ""

        ' Writes one line per result row, rows 1 to Rows.Count − 2, with z and qz separated by two
        ' spaces, in display units and without a heading line. With no results the file is empty.
        For i = 1 To grid2_909.Rows.Count - 2
            texto = texto & grid2_909(i, 0) & "  " & grid2_909(i, 1) & vbCrLf
        Next

        sw.Write(texto)

        sw.Close()


        MessageBox.Show("File successfully saved!", "Gallalia " + gallalia_main.version, MessageBoxButtons.OK, MessageBoxIcon.Information)

        Exit Sub

errorarchivos:
        ' Closes the writer if it was opened, whatever its last flush does.
        On Error GoTo -1
        On Error Resume Next
        sw.Close()
        MessageBox.Show("File error!", "Gallalia " + gallalia_main.version, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

    End Sub

    Private Sub RibbonButton2_Click(sender As System.Object, e As System.EventArgs) Handles RibbonButton2.Click

    End Sub

    ''' <summary>
    ''' Selects the whole note and copies it, so the clipboard gets all results and the calculation
    ''' note together.
    ''' </summary>
    Private Sub RibbonButton3_Click(sender As System.Object, e As System.EventArgs) Handles RibbonButton3.Click
        Me.txtres_909.Select(0, Me.txtres_909.TextLength)
        Me.txtres_909.Copy()
    End Sub

End Class
