' Computes wind velocity pressure qz at each height in a user-entered list, following the wind
' method named in its calculation note, and shows the outcome three ways: a text report, a
' height–pressure table and a chart. Inputs are typed in the selected unit system and converted to
' metres, km/h and °C for the arithmetic; results are converted back only for display. The
' grid-row handlers share n1_902 and selectrow1_902 to keep the height list compact. Each input
' box, combo box and the check box, plus Delete and Clear, downgrade an "Available" result to
' "Obsolete". Load must run before Compute, because it creates the chart series and header cells
' that Compute reuses.
Imports C1.Win.C1Chart
Imports System.IO

Public Class vientocfe93D_902

    ''' <summary>
    ''' Next free row of grid1_902, one past the last height. Add, Delete and Clear keep
    ''' grid1_902.Rows.Count equal to n1_902 + 1: row 0 is the header and row n1_902 is the blank
    ''' entry row. A value of 1 means the list is empty.
    ''' </summary>
    Public n1_902 As Integer
    ''' <summary>
    ''' Row picked for Edit or Delete. It is set to n1_902 (the blank row) whenever no height is
    ''' picked, and Edit treats that as nothing to change.
    ''' </summary>
    Public selectrow1_902 As Integer
    ''' <summary>
    ''' Single chart series, replaced on Load and at the start of each Compute after the series list
    ''' is cleared, so each run plots one fresh curve.
    ''' </summary>
    Public ds1_902 As ChartDataSeries

    ''' <summary>
    ''' Advances the bar 10 units per tick and stops at Maximum. Compute resets it to 0 and enables
    ''' the timer, so the bar is a timed animation and does not follow loop progress.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        If barra_902.Value <> barra_902.Maximum Then barra_902.Value = barra_902.Value + 10
    End Sub

    ''' <summary>
    ''' Applies the chosen theme, writes the placeholder result and sets the height-list counters to
    ''' an empty list. It also relabels the inputs, grid headers and chart axes for the unit system
    ''' held in unidades.
    ''' </summary>
    Private Sub Vientocfe93D_902_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Dim temas As String() = C1.Win.C1Themes.C1ThemeController.GetThemes()
        ' gallalia_main.tema indexes the array returned by GetThemes, so it must fall within that
        ' array.
        Dim theme_902 As String = temas(gallalia_main.tema)
        ' Only these four controls are themed here; other controls keep their own look.
        C1.Win.C1Themes.C1ThemeController.ApplyThemeToObject(tabdatos_902, C1.Win.C1Themes.C1ThemeController.GetThemeByName(theme_902, False))
        C1.Win.C1Themes.C1ThemeController.ApplyThemeToObject(grid1_902, C1.Win.C1Themes.C1ThemeController.GetThemeByName(theme_902, False))
        C1.Win.C1Themes.C1ThemeController.ApplyThemeToObject(grid2_902, C1.Win.C1Themes.C1ThemeController.GetThemeByName(theme_902, False))
        C1.Win.C1Themes.C1ThemeController.ApplyThemeToObject(C1StatusBar1, C1.Win.C1Themes.C1ThemeController.GetThemeByName(theme_902, False))

        ' The report box is read-only to the user; all its text arrives through AppendText.
        txtres_902.ReadOnly = True
        txtres_902.AppendText("Results not available")
        txtres_902.AppendText(ControlChars.NewLine)

        ' Empty height list: row 1 is the entry row and no data row is selected.
        n1_902 = 1
        selectrow1_902 = n1_902

        ' Header row 0 of the height grid holds a numbering column and a z column; the US and SI
        ' branches below overwrite the z header with their unit.
        grid1_902(0, 0) = "#"
        grid1_902(0, 1) = "z [m]"
        ' These five inputs only feed the dynamic branch of Compute; Check1_902_CheckedChanged
        ' enables and disables them.
        txtb_902.Enabled = False
        txtd_902.Enabled = False
        txth_902.Enabled = False
        txtf1_902.Enabled = False
        txtamort_902.Enabled = False

        ' Axis and grid2 headers are set the same way again at the start of Compute, so both
        ' places need the same change if units are added. A unidades value other than "MKS", "US"
        ' or "SI" leaves the existing texts.
        chart1_902.ChartGroups(0).ChartData.SeriesList.Clear()
        ds1_902 = chart1_902.ChartGroups(0).ChartData.SeriesList.AddNewSeries()
        If gallalia_main.unidades = "MKS" Then
            chart1_902.ChartArea.AxisX.Text = "qz [kg/m2]"
            chart1_902.ChartArea.AxisY.Text = "z [m]"
        ElseIf gallalia_main.unidades = "US" Then
            chart1_902.ChartArea.AxisX.Text = "qz [lb/ft2]"
            chart1_902.ChartArea.AxisY.Text = "z [ft]"
        ElseIf gallalia_main.unidades = "SI" Then
            chart1_902.ChartArea.AxisX.Text = "qz [Pa]"
            chart1_902.ChartArea.AxisY.Text = "z [m]"
        Else
        End If
        If gallalia_main.unidades = "MKS" Then
            grid2_902(0, 0) = "z [m]"
            grid2_902(0, 1) = "qz [kg/m2]"
        ElseIf gallalia_main.unidades = "US" Then
            grid2_902(0, 0) = "z [ft]"
            grid2_902(0, 1) = "qz [lb/ft2]"
        ElseIf gallalia_main.unidades = "SI" Then
            grid2_902(0, 0) = "z [m]"
            grid2_902(0, 1) = "qz [Pa]"
        Else
        End If

        ' The MKS branch only sets the ribbon label, so in MKS Label1 to Label12 keep their
        ' existing text; the US and SI branches overwrite them.
        RibbonButton2.Enabled = False
        If gallalia_main.unidades = "MKS" Then
            RibbonLabel2.Text = "MKS"
        ElseIf gallalia_main.unidades = "US" Then
            RibbonLabel2.Text = "US"
            Label1.Text = "Altitude hm [ft]"
            Label2.Text = "Ambient" & ControlChars.NewLine & "temp. τ [°F]"
            Label6.Text = "Wind speed" & ControlChars.NewLine & "VR [mph]"
            Label7.Text = "Dimen. b [ft]" & ControlChars.NewLine & "(normal to wind)"
            Label8.Text = "Dimen. d [ft]" & ControlChars.NewLine & "(parallel to wind)"
            Label9.Text = "Height h [ft]"
            grid1_902(0, 0) = "#"
            grid1_902(0, 1) = "z [ft]"
            Label12.Text = "z [ft]"
        ElseIf gallalia_main.unidades = "SI" Then
            RibbonLabel2.Text = "SI"
            Label1.Text = "Altitude hm [m]"
            Label2.Text = "Ambient" & ControlChars.NewLine & "temp. τ [°C]"
            Label6.Text = "Wind speed" & ControlChars.NewLine & "VR [m/s]"
            Label7.Text = "Dimen. b [m]" & ControlChars.NewLine & "(normal to wind)"
            Label8.Text = "Dimen. d [m]" & ControlChars.NewLine & "(parallel to wind)"
            Label9.Text = "Height h [m]"
            grid1_902(0, 0) = "#"
            grid1_902(0, 1) = "z [m]"
            Label12.Text = "z [m]"
        Else
        End If

    End Sub

    ''' <summary>
    ''' Reads and validates the inputs, then for each height row computes the pressure, writes one
    ''' report section, fills grid2_902, plots the curve and appends the calculation note.
    ''' Validation stops early, colours the field (red for empty or unselected, GreenYellow for out
    ''' of range) and shows tab 0. Non-numeric text jumps to L0 and any error after validation jumps
    ''' to L1. Only a complete run sets the status to "Available".
    ''' </summary>
    Private Sub Btncalc_902_Click(sender As System.Object, e As System.EventArgs) Handles btncalc_902.Click
        Dim i As Integer
        'VARIABLES
        'Parámetros de entrada
        Dim hm_902 As Double
        Dim tm_902 As Double
        Dim terreno_902 As String  ' 1 2 3 4
        Dim ft_902 As Double  ' 0.8 0.9 1.0 1.1 1.2
        Dim clase_902 As String   'A B C
        Dim veld_902 As Double
        Dim b_902 As Double
        Dim d_902 As Double
        Dim h_902 As Double
        Dim f1_902 As Double
        Dim amort_902 As Double
        'Estructura
        Dim altura_902 As Double
        Dim zmin_902 As Double 'Lower altitude of the interval [m]
        Dim zmax_902 As Double 'Upper altitude of the interval [m]
        Dim pres_zmin_902 As Double 'Barometric pressure at the lower altitude [mm Hg]
        Dim pres_zmax_902 As Double 'Barometric pressure at the upper altitude [mm Hg]
        Dim pres_902 As Double 'Interpolated barometric pressure [mm Hg]
        Dim G_902 As Double 'Temperature / Altitude coefficient G -> 0.392*Pb/(273+t)
        Dim fc_902 As Double 'Construction size factor
        Dim alfa_902 As Double 'Exposure exponent
        Dim zb_902 As Double 'Gradient height
        Dim frz_902 As Double 'Exposure coefficient Frz at height z
        Dim gcoef_902 As Double 'Gust factor coefficient
        Dim gexp_902 As Double 'Gust factor exponent
        Dim gz_902 As Double 'Gust factor g at height z
        Dim kr_902 As Double 'Roughness factor kr
        Dim alfc_902 As Double 'Exponent for factor Cα’
        Dim calfa_902 As Double 'Factor Cα’
        Dim Bb_902 As Double 'Background response factor B (numeric integration)
        Dim gh_902 As Double 'Gust factor g at height h
        Dim frzh_902 As Double 'Exposure coefficient at height h
        Dim vrb_902 As Double 'Mean wind speed V'H
        Dim s_902 As Double 'Size reduction factor S
        Dim Nb_902 As Double
        Dim E_902 As Double 'Energy factor E
        Dim rbeta_902 As Double 'Load variation due to wind turbulence σ/μ
        Dim nub_902 As Double 'Upcrossing rate (Hz)
        Dim gp_902 As Double 'Peak factor gp
        Dim fg_902 As Double 'Dynamic response factor Fg
        'Fuerza del viento
        Dim qz_902 As Double

        ' The report is cleared and the status reset before validation, so a run that stops on bad
        ' input shows "Results: Not available" and an empty table instead of the previous results.
        txtres_902.Text = ""
        txtres_902.SelectionFont = New Font(txtres_902.Font, FontStyle.Bold)
        txtres_902.AppendText("<<<Results>>>")
        txtres_902.AppendText(ControlChars.NewLine)
        txtres_902.AppendText(ControlChars.NewLine)
        txtres_902.AppendText(ControlChars.NewLine)

        'gráfica
        chart1_902.ChartGroups(0).ChartData.SeriesList.Clear()
        ds1_902 = chart1_902.ChartGroups(0).ChartData.SeriesList.AddNewSeries()
        If gallalia_main.unidades = "MKS" Then
            chart1_902.ChartArea.AxisX.Text = "qz [kg/m2]"
            chart1_902.ChartArea.AxisY.Text = "z [m]"
        ElseIf gallalia_main.unidades = "US" Then
            chart1_902.ChartArea.AxisX.Text = "qz [lb/ft2]"
            chart1_902.ChartArea.AxisY.Text = "z [ft]"
        ElseIf gallalia_main.unidades = "SI" Then
            chart1_902.ChartArea.AxisX.Text = "qz [Pa]"
            chart1_902.ChartArea.AxisY.Text = "z [m]"
        Else
        End If

        ' Two rows: the header plus one blank row that the loop fills and then extends, so after k
        ' heights grid2_902 has k + 2 rows.
        grid2_902.Rows.Count = 2
        grid2_902(1, 0) = ""
        grid2_902(1, 1) = ""
        If gallalia_main.unidades = "MKS" Then
            grid2_902(0, 0) = "z [m]"
            grid2_902(0, 1) = "qz [kg/m2]"
        ElseIf gallalia_main.unidades = "US" Then
            grid2_902(0, 0) = "z [ft]"
            grid2_902(0, 1) = "qz [lb/ft2]"
        ElseIf gallalia_main.unidades = "SI" Then
            grid2_902(0, 0) = "z [m]"
            grid2_902(0, 1) = "qz [Pa]"
        Else
        End If

        ' The white image goes with "Not available". Green marks "Available" and yellow marks
        ' "Obsolete".
        RibbonButton1.SmallImage = My.Resources.Resource1.results_white
        RibbonLabel1.Text = "Results: Not available"

        ' Until the next On Error, a failed conversion such as CDbl on "abc" shows "Data entry
        ' error!" and ends the run.
        On Error GoTo L0


        'Validaciones final

        If txthm_902.Text = "" Then
            txthm_902.BackColor = Color.Red
            tabdatos_902.SelectedIndex = 0
            Exit Sub
        Else
            ' Altitude is worked in metres; US feet are multiplied by 0.3048, so 1000 ft gives
            ' 304.8 m.
            If gallalia_main.unidades = "MKS" Then
                hm_902 = CDbl(txthm_902.Text)
            ElseIf gallalia_main.unidades = "US" Then
                hm_902 = CDbl(txthm_902.Text) * 0.3048
            ElseIf gallalia_main.unidades = "SI" Then
                hm_902 = CDbl(txthm_902.Text) * 1
            Else
            End If
            ' Zero altitude is accepted; only a negative value is flagged.
            If hm_902 < 0 Then
                txthm_902.BackColor = Color.GreenYellow
                tabdatos_902.SelectedIndex = 0
                Exit Sub
            End If
        End If

        If txttemp_902.Text = "" Then
            txttemp_902.BackColor = Color.Red
            tabdatos_902.SelectedIndex = 0
            Exit Sub
        Else
            ' Temperature is worked in °C; US input is converted with (F − 32) × 5/9, so 68 °F
            ' gives 20 °C.
            If gallalia_main.unidades = "MKS" Then
                tm_902 = CDbl(txttemp_902.Text)
            ElseIf gallalia_main.unidades = "US" Then
                tm_902 = (CDbl(txttemp_902.Text) - 32) * 0.5555555555555556
            ElseIf gallalia_main.unidades = "SI" Then
                tm_902 = CDbl(txttemp_902.Text) * 1
            Else
            End If
            ' Any temperature below 0 °C is rejected, which for US input means any value below 32
            ' °F.
            If tm_902 < 0 Then
                txttemp_902.BackColor = Color.GreenYellow
                tabdatos_902.SelectedIndex = 0
                Exit Sub
            End If
        End If

        ' Combo indices 0–3 map to terrain types 1–4. SelectedIndex −1 (nothing chosen) flags the
        ' combo. The loop below reads comboterreno_902.SelectedIndex directly rather than
        ' terreno_902.
        If comboterreno_902.SelectedIndex = 0 Then
            terreno_902 = "1"
        ElseIf comboterreno_902.SelectedIndex = 1 Then
            terreno_902 = "2"
        ElseIf comboterreno_902.SelectedIndex = 2 Then
            terreno_902 = "3"
        ElseIf comboterreno_902.SelectedIndex = 3 Then
            terreno_902 = "4"
        Else
            comboterreno_902.BackColor = Color.Red
            tabdatos_902.SelectedIndex = 0
            Exit Sub
        End If

        ' Topographic factor FT by index, from 0.8 to 1.2 in steps of 0.1. FT multiplies the
        ' speed, so it enters qz squared: 1.2 raises qz by a factor of 1.44.
        If comboft_902.SelectedIndex = 0 Then
            ft_902 = 0.8
        ElseIf comboft_902.SelectedIndex = 1 Then
            ft_902 = 0.9
        ElseIf comboft_902.SelectedIndex = 2 Then
            ft_902 = 1.0
        ElseIf comboft_902.SelectedIndex = 3 Then
            ft_902 = 1.1
        ElseIf comboft_902.SelectedIndex = 4 Then
            ft_902 = 1.2
        Else
            comboft_902.BackColor = Color.Red
            tabdatos_902.SelectedIndex = 0
            Exit Sub
        End If

        ' The class chosen here sets both Fc and, together with terrain, the exposure exponent
        ' inside the loop.
        If comboclase_902.SelectedIndex = 0 Then
            clase_902 = "A"
        ElseIf comboclase_902.SelectedIndex = 1 Then
            clase_902 = "B"
        ElseIf comboclase_902.SelectedIndex = 2 Then
            clase_902 = "C"
        Else
            comboclase_902.BackColor = Color.Red
            tabdatos_902.SelectedIndex = 0
            Exit Sub
        End If

        If txtvel_902.Text = "" Then
            txtvel_902.BackColor = Color.Red
            tabdatos_902.SelectedIndex = 0
            Exit Sub
        Else
            ' Speed is worked in km/h: mph is multiplied by 1.60934 and m/s by 3.6, so 30 m/s
            ' becomes 108 km/h.
            If gallalia_main.unidades = "MKS" Then
                veld_902 = CDbl(txtvel_902.Text)
            ElseIf gallalia_main.unidades = "US" Then
                veld_902 = CDbl(txtvel_902.Text) * 1.60934
            ElseIf gallalia_main.unidades = "SI" Then
                veld_902 = CDbl(txtvel_902.Text) * 3.6
            Else
            End If
            If veld_902 < 0 Then
                txtvel_902.BackColor = Color.GreenYellow
                tabdatos_902.SelectedIndex = 0
                Exit Sub
            End If
        End If

        ' Dimensions and dynamic properties are read only when check1_902 is ticked. Otherwise
        ' they stay 0, and the loop never uses them because Fg is then fixed at 1.
        If check1_902.Checked = True Then
            If txtb_902.Text = "" Then
                txtb_902.BackColor = Color.Red
                tabdatos_902.SelectedIndex = 0
                Exit Sub
            Else
                If gallalia_main.unidades = "MKS" Then
                    b_902 = CDbl(txtb_902.Text)
                ElseIf gallalia_main.unidades = "US" Then
                    b_902 = CDbl(txtb_902.Text) * 0.3048
                ElseIf gallalia_main.unidades = "SI" Then
                    b_902 = CDbl(txtb_902.Text) * 1
                Else
                End If
                If b_902 < 0 Then
                    txtb_902.BackColor = Color.GreenYellow
                    tabdatos_902.SelectedIndex = 0
                    Exit Sub
                End If
            End If
            If txtd_902.Text = "" Then
                txtd_902.BackColor = Color.Red
                tabdatos_902.SelectedIndex = 0
                Exit Sub
            Else
                If gallalia_main.unidades = "MKS" Then
                    d_902 = CDbl(txtd_902.Text)
                ElseIf gallalia_main.unidades = "US" Then
                    d_902 = CDbl(txtd_902.Text) * 0.3048
                ElseIf gallalia_main.unidades = "SI" Then
                    d_902 = CDbl(txtd_902.Text) * 1
                Else
                End If
                If d_902 < 0 Then
                    txtd_902.BackColor = Color.GreenYellow
                    tabdatos_902.SelectedIndex = 0
                    Exit Sub
                End If
            End If
            If txth_902.Text = "" Then
                txth_902.BackColor = Color.Red
                tabdatos_902.SelectedIndex = 0
                Exit Sub
            Else
                If gallalia_main.unidades = "MKS" Then
                    h_902 = CDbl(txth_902.Text)
                ElseIf gallalia_main.unidades = "US" Then
                    h_902 = CDbl(txth_902.Text) * 0.3048
                ElseIf gallalia_main.unidades = "SI" Then
                    h_902 = CDbl(txth_902.Text) * 1
                Else
                End If
                ' Height must be strictly positive because the background-response sum runs up to
                ' 914/h.
                If h_902 <= 0 Then
                    txth_902.BackColor = Color.GreenYellow
                    tabdatos_902.SelectedIndex = 0
                    Exit Sub
                End If
            End If

            If txtf1_902.Text = "" Then
                txtf1_902.BackColor = Color.Red
                tabdatos_902.SelectedIndex = 0
                Exit Sub
            Else
                ' f1 is in Hz and damping is dimensionless, so neither is converted between unit
                ' systems.
                f1_902 = CDbl(txtf1_902.Text)
                ' f1 must be positive since it scales the size, energy and upcrossing terms and
                ' sits inside the logarithm of the peak factor.
                If f1_902 <= 0 Then
                    txtf1_902.BackColor = Color.GreenYellow
                    tabdatos_902.SelectedIndex = 0
                    Exit Sub
                End If
            End If
            If txtamort_902.Text = "" Then
                txtamort_902.BackColor = Color.Red
                tabdatos_902.SelectedIndex = 0
                Exit Sub
            Else
                amort_902 = CDbl(txtamort_902.Text)
                ' Damping must be positive because it divides S·E in the σ/μ formula.
                If amort_902 <= 0 Then
                    txtamort_902.BackColor = Color.GreenYellow
                    tabdatos_902.SelectedIndex = 0
                    Exit Sub
                End If
            End If
        Else
        End If

        ' From here on, any runtime error shows "Program error" and the status stays "Not
        ' available". Double arithmetic such as division by zero yields Infinity or NaN instead of
        ' an error, so those values would be printed rather than trapped.
        On Error GoTo L1

        ' Starts the progress animation; Timer1_Tick drives the bar from 0.
        Timer1.Enabled = True
        barra_902.Value = 0

        ' Rows 1 to Count − 2 skip header row 0 and the trailing blank entry row, so an empty list
        ' runs zero passes. The altitude terms and the dynamic terms at height h give the same
        ' values on every pass; only the terms that depend on z change.
        For i = 1 To grid1_902.Rows.Count - 2


            If gallalia_main.unidades = "MKS" Then
                txtres_902.AppendText("--- S E G M E N T " & i & ", z [m] = " & grid1_902(i, 1) & " ---")
            ElseIf gallalia_main.unidades = "US" Then
                txtres_902.AppendText("--- S E G M E N T " & i & ", z [ft] = " & grid1_902(i, 1) & " ---")
            ElseIf gallalia_main.unidades = "SI" Then
                txtres_902.AppendText("--- S E G M E N T " & i & ", z [m] = " & grid1_902(i, 1) & " ---")
            Else
            End If
            txtres_902.AppendText(ControlChars.NewLine)
            txtres_902.AppendText(ControlChars.NewLine)

            ' grid1_902 holds z in display units, converted here to metres; for example 33 ft
            ' becomes 10.06 m, just above the 10 m floor used below.
            If gallalia_main.unidades = "MKS" Then
                altura_902 = grid1_902(i, 1) 'm
            ElseIf gallalia_main.unidades = "US" Then
                altura_902 = grid1_902(i, 1) * 0.3048 'm
            ElseIf gallalia_main.unidades = "SI" Then
                altura_902 = grid1_902(i, 1) * 1 'm
            Else
            End If


            'Presión barométrica según la altitud
            If hm_902 <= 500 Then
                zmin_902 = 0 'm
                zmax_902 = 500 'm
                pres_zmin_902 = 760 'mm Hg
                pres_zmax_902 = 720 'mm Hg
            ElseIf hm_902 <= 1000 Then
                zmin_902 = 500 'm
                zmax_902 = 1000 'm
                pres_zmin_902 = 720 'mm Hg
                pres_zmax_902 = 675 'mm Hg
            ElseIf hm_902 <= 1500 Then
                zmin_902 = 1000 'm
                zmax_902 = 1500 'm
                pres_zmin_902 = 675 'mm Hg
                pres_zmax_902 = 635 'mm Hg
            ElseIf hm_902 <= 2000 Then
                zmin_902 = 1500 'm
                zmax_902 = 2000 'm
                pres_zmin_902 = 635 'mm Hg
                pres_zmax_902 = 600 'mm Hg
            ElseIf hm_902 <= 2500 Then
                zmin_902 = 2000 'm
                zmax_902 = 2500 'm
                pres_zmin_902 = 600 'mm Hg
                pres_zmax_902 = 565 'mm Hg
            ElseIf hm_902 <= 3000 Then
                zmin_902 = 2500 'm
                zmax_902 = 3000 'm
                pres_zmin_902 = 565 'mm Hg
                pres_zmax_902 = 530 'mm Hg
            ElseIf hm_902 <= 3500 Then
                zmin_902 = 3000 'm
                zmax_902 = 3500 'm
                pres_zmin_902 = 530 'mm Hg
                pres_zmax_902 = 495 'mm Hg
            Else
            End If


            ' Linear interpolation inside the bracket: hm = 750 m gives 720 + (675 − 720) / 500 ×
            ' 250 = 697.5 mm Hg. Above 3500 m the pressure is held at the last table value.
            If hm_902 <= 3500 Then
                pres_902 = ((pres_zmax_902 - pres_zmin_902) / (zmax_902 - zmin_902)) * (hm_902 - zmin_902) + pres_zmin_902 'mm Hg
            Else
                pres_902 = 495 'mm Hg si la altura es mayor a 3500 m
            End If

            ' G from pressure and °C temperature: 697.5 mm Hg at 20 °C gives 0.392 × 697.5 / 293 ≈
            ' 0.933, and qz scales with it directly.
            G_902 = (0.392 * pres_902) / (273 + tm_902)
            txtres_902.AppendText("Temperature / Altitude coefficient G = " & Format(G_902, "###,###,##0.00"))
            txtres_902.AppendText(ControlChars.NewLine)


            'Factor de tamaño de la construcción fc, adimensional
            If clase_902 = "A" Then
                fc_902 = 1
            ElseIf clase_902 = "B" Then
                fc_902 = 0.95
            ElseIf clase_902 = "C" Then
                fc_902 = 0.9
            Else
            End If

            txtres_902.AppendText("Construction size factor Fc = " & Format(fc_902, "###,###,##0.00"))
            txtres_902.AppendText(ControlChars.NewLine)

            ' Exponent α depends on terrain and class; gradient height zb depends only on terrain
            ' (245, 315, 390, 455 m). Both grow with the terrain index.
            If comboterreno_902.SelectedIndex = 0 Then 'Si terreno es tipo 1 (mar o costa)
                If clase_902 = "A" Then
                    alfa_902 = 0.099 'Para clase A
                ElseIf clase_902 = "B" Then
                    alfa_902 = 0.101 'Para clase B
                ElseIf clase_902 = "C" Then
                    alfa_902 = 0.105 'Para clase C
                Else
                End If
                zb_902 = 245 ' m
            ElseIf comboterreno_902.SelectedIndex = 1 Then 'Si terreno es tipo 2 (campo abierto con pocos obstaculos)
                If clase_902 = "A" Then
                    alfa_902 = 0.128 'Para clase A
                ElseIf clase_902 = "B" Then
                    alfa_902 = 0.131 'Para clase B
                ElseIf clase_902 = "C" Then
                    alfa_902 = 0.138 'Para clase C
                Else
                End If
                zb_902 = 315 'm
            ElseIf comboterreno_902.SelectedIndex = 2 Then 'Si terreno es tipo 3 (areas y bosques)
                If clase_902 = "A" Then
                    alfa_902 = 0.156 'Para clase A
                ElseIf clase_902 = "B" Then
                    alfa_902 = 0.16 'Para clase B
                ElseIf clase_902 = "C" Then
                    alfa_902 = 0.171 'Para clase C
                Else
                End If
                zb_902 = 390 'm
            ElseIf comboterreno_902.SelectedIndex = 3 Then 'Si terreno es tipo 4 (areas urbanas)
                If clase_902 = "A" Then
                    alfa_902 = 0.17 'Para clase A
                ElseIf clase_902 = "B" Then
                    alfa_902 = 0.177 'Para clase B
                ElseIf clase_902 = "C" Then
                    alfa_902 = 0.193 'Para clase C
                Else
                End If
                zb_902 = 455 'm
            Else
            End If

            ' Frz = 1.56 (z / zb)^α, with z floored at 10 m and capped at zb. For terrain 2, class
            ' B (α = 0.131, zb = 315): z = 5 m uses 10 m and gives 1.56 × (10/315)^0.131 ≈ 0.99,
            ' while z = 400 m gives 1.56.
            If altura_902 <= 10 Then
                frz_902 = 1.56 * (10 / zb_902) ^ (alfa_902)
            ElseIf altura_902 < zb_902 Then
                frz_902 = 1.56 * (altura_902 / zb_902) ^ (alfa_902)
            Else
                frz_902 = 1.56
            End If

            txtres_902.AppendText("Exposure coefficient Frz = " & Format(frz_902, "###,###,##0.00"))
            txtres_902.AppendText(ControlChars.NewLine)

            ' The dynamic branch builds Fg from gust, turbulence and resonance terms; without it
            ' Fg = 1 and qz keeps its static value.
            If check1_902.Checked = True Then
                ' Gust coefficient and negative exponent per terrain, used for g at z here and
                ' again for g at h further down.
                If comboterreno_902.SelectedIndex = 0 Then
                    gcoef_902 = 1.224
                    gexp_902 = -0.032
                ElseIf comboterreno_902.SelectedIndex = 1 Then
                    gcoef_902 = 1.288
                    gexp_902 = -0.054
                ElseIf comboterreno_902.SelectedIndex = 2 Then
                    gcoef_902 = 1.369
                    gexp_902 = -0.096
                ElseIf comboterreno_902.SelectedIndex = 3 Then
                    gcoef_902 = 1.457
                    gexp_902 = -0.151
                Else
                End If
                'gust factor g
                If altura_902 <= 10 Then
                    ' The exponent is negative, so g falls with height and is held at gcoef_902
                    ' from zb upward.
                    gz_902 = gcoef_902 * (10 / zb_902) ^ (gexp_902)
                ElseIf altura_902 < zb_902 Then
                    gz_902 = gcoef_902 * (altura_902 / zb_902) ^ (gexp_902)
                Else
                    gz_902 = gcoef_902
                End If
                txtres_902.AppendText("Gust factor g = " & Format(gz_902, "###,###,##0.00"))
                txtres_902.AppendText(ControlChars.NewLine)

                'roughness factor kr
                If comboterreno_902.SelectedIndex = 0 Then
                    kr_902 = 0.06
                ElseIf comboterreno_902.SelectedIndex = 1 Then
                    kr_902 = 0.08
                ElseIf comboterreno_902.SelectedIndex = 2 Then
                    kr_902 = 0.1
                ElseIf comboterreno_902.SelectedIndex = 3 Then
                    kr_902 = 0.14
                Else
                End If
                txtres_902.AppendText("Roughness factor kr = " & Format(kr_902, "###,###,##0.00"))
                txtres_902.AppendText(ControlChars.NewLine)

                'Factor Cα’

                If comboterreno_902.SelectedIndex = 0 Then
                    alfc_902 = 0.13
                ElseIf comboterreno_902.SelectedIndex = 1 Then
                    alfc_902 = 0.18
                ElseIf comboterreno_902.SelectedIndex = 2 Then
                    alfc_902 = 0.245
                ElseIf comboterreno_902.SelectedIndex = 3 Then
                    alfc_902 = 0.31
                Else
                End If

                ' Cα’ uses the structure height h rather than the segment height z, with the same
                ' 10 m floor and zb cap. It contains FT², so at or above zb with FT = 1.2 it
                ' equals 3.46 × 1.44 ≈ 4.98.
                If h_902 <= 10 Then
                    calfa_902 = 3.46 * (ft_902 ^ 2) * (10 / zb_902) ^ (2 * alfc_902)
                ElseIf h_902 < zb_902 Then
                    calfa_902 = 3.46 * (ft_902 ^ 2) * (h_902 / zb_902) ^ (2 * alfc_902)
                Else
                    calfa_902 = 3.46 * (ft_902 ^ 2)
                End If

                txtres_902.AppendText("Factor Cα’ = " & Format(calfa_902, "###,###,##0.00"))
                txtres_902.AppendText(ControlChars.NewLine)


                'Factor de respuesta de fondo
                Dim x_902 As Double
                Dim dx_902 As Double
                ' x starts at 0, so the first term adds nothing. Terms are added while x does not
                ' exceed the limit, so the last sample lies within dx below 914/h.
                x_902 = 0
                dx_902 = 0.1
                Bb_902 = 0 'Condición inicial
                ' Rectangle-rule sum with step dx_902 = 0.1 from zero up to 914/h. The number of
                ' terms grows as h shrinks: h = 30 m gives an upper limit of 30.47 and about 305
                ' terms.
                Do Until x_902 > (914 / h_902)
                    ' The first two 1/(1 + …) factors fall with x·h/457 and x·b/122, and the last
                    ' factor is x / (1 + x²)^(4/3). With b = 0 the middle factor stays 1.
                    Bb_902 = Bb_902 + (4 / 3) * (1 / (1 + (x_902 * h_902 / 457))) *
                    (1 / (1 + (x_902 * b_902 / 122))) *
                    (x_902 / (1 + (x_902 ^ 2)) ^ (4 / 3)) *
                    dx_902
                    x_902 = x_902 + dx_902
                Loop

                txtres_902.AppendText("Background response factor B = " & Format(Bb_902, "###,###,##0.00"))
                txtres_902.AppendText(ControlChars.NewLine)


                'gust factor g a la altura h
                If h_902 <= 10 Then
                    gh_902 = gcoef_902 * (10 / zb_902) ^ (gexp_902)
                ElseIf h_902 < zb_902 Then
                    gh_902 = gcoef_902 * (h_902 / zb_902) ^ (gexp_902)
                Else
                    gh_902 = gcoef_902
                End If

                'Velocidad media V'H
                If h_902 <= 10 Then
                    frzh_902 = 1.56 * (10 / zb_902) ^ (alfa_902)
                ElseIf h_902 < zb_902 Then
                    frzh_902 = 1.56 * (h_902 / zb_902) ^ (alfa_902)
                Else
                    frzh_902 = 1.56
                End If
                ' V'H = FT · Frz(h) · VR / g(h), kept in km/h for the formulas below. Display
                ' converts back by dividing by 1.60934 for mph or 3.6 for m/s.
                vrb_902 = (1 / gh_902) * (ft_902 * 1 * frzh_902 * veld_902)
                If gallalia_main.unidades = "MKS" Then
                    txtres_902.AppendText("Mean wind speed V'H [km/hr] = " & Format(vrb_902, "###,###,##0.00"))
                    txtres_902.AppendText(ControlChars.NewLine)
                ElseIf gallalia_main.unidades = "US" Then
                    txtres_902.AppendText("Mean wind speed V'H [mph] = " & Format(vrb_902 / 1.60934, "###,###,##0.00"))
                    txtres_902.AppendText(ControlChars.NewLine)
                ElseIf gallalia_main.unidades = "SI" Then
                    txtres_902.AppendText("Mean wind speed V'H [m/s] = " & Format(vrb_902 / 3.6, "###,###,##0.00"))
                    txtres_902.AppendText(ControlChars.NewLine)
                Else
                End If


                'Size reduction factor S
                s_902 = (Math.PI / 3) * (1 / (1 + (28.8 * f1_902 * h_902 / (3 * vrb_902)))) * (1 / (1 + (36 * f1_902 * b_902 / (vrb_902))))
                txtres_902.AppendText("Size reduction factor S = " & Format(s_902, "###,###,##0.000"))
                txtres_902.AppendText(ControlChars.NewLine)

                'Energy factor E
                Nb_902 = 4392 * f1_902 / vrb_902
                E_902 = (Nb_902 ^ 2) / ((1 + (Nb_902 ^ 2)) ^ (4 / 3))
                txtres_902.AppendText("Energy factor E = " & Format(E_902, "###,###,##0.000"))
                txtres_902.AppendText(ControlChars.NewLine)

                ' σ/μ combines the background part B and the resonant part S·E/ζ, scaled by
                ' kr/Cα’. Halving the damping doubles the resonant part.
                rbeta_902 = Math.Sqrt((kr_902 / calfa_902) * ((Bb_902) + (s_902 * E_902 / amort_902)))
                txtres_902.AppendText("Load variation due to wind turbulence σ/μ = " & Format(rbeta_902, "###,###,##0.00"))
                txtres_902.AppendText(ControlChars.NewLine)

                'numeric values gp_902, nub_902
                nub_902 = f1_902 * Math.Sqrt((s_902 * E_902) / (s_902 * E_902 + (amort_902 * Bb_902)))
                ' 3600ν must exceed 1 for a real root. At exactly 1 the second term divides by
                ' zero and gives Infinity; below 1 Math.Sqrt returns NaN. Neither raises an error.
                ' Example: ν = 1 Hz gives √(2 ln 3600) ≈ 4.05, plus 0.577 / 4.05 ≈ 0.14, so gp ≈
                ' 4.19.
                gp_902 = Math.Sqrt(2 * Math.Log(3600 * nub_902)) + (0.577 / Math.Sqrt(2 * Math.Log(3600 * nub_902)))
                txtres_902.AppendText("Peak factor gp = " & Format(gp_902, "###,###,##0.00"))
                txtres_902.AppendText(ControlChars.NewLine)

                ' Fg = (1 + gp · σ/μ) / g(z)². It varies between segments only through g(z), since
                ' every other term depends on h.
                fg_902 = (1 / (gz_902 ^ 2)) * (1 + (gp_902 * rbeta_902))
                txtres_902.AppendText("Dynamic response factor Fg = " & Format(fg_902, "###,###,##0.00"))
                txtres_902.AppendText(ControlChars.NewLine)

            Else
                fg_902 = 1
            End If

            ' qz is in kg/m², with VR in km/h. With every factor equal to 1 and VR = 100 km/h:
            ' 0.0048 × 100² = 48 kg/m². That is shown as 48 / 4.88243 ≈ 9.83 lb/ft² or 48 /
            ' 0.101972 ≈ 470.7 Pa.
            qz_902 = fg_902 * 0.0048 * G_902 * ((ft_902 * fc_902 * frz_902 * veld_902) ^ 2) 'definida en kg/m2
            If gallalia_main.unidades = "MKS" Then
                txtres_902.AppendText("Velocity pressure qz [kg/m2] = " & Format(qz_902, "###,###,##0.00"))
                txtres_902.AppendText(ControlChars.NewLine)
                txtres_902.AppendText(ControlChars.NewLine)
            ElseIf gallalia_main.unidades = "US" Then
                txtres_902.AppendText("Velocity pressure qz [lb/ft2] = " & Format(qz_902 / 4.88243, "###,###,##0.00"))
                txtres_902.AppendText(ControlChars.NewLine)
                txtres_902.AppendText(ControlChars.NewLine)
            ElseIf gallalia_main.unidades = "SI" Then
                txtres_902.AppendText("Velocity pressure qz [Pa] = " & Format(qz_902 / 0.101972, "###,###,##0.00"))
                txtres_902.AppendText(ControlChars.NewLine)
                txtres_902.AppendText(ControlChars.NewLine)
            Else
            End If

            'gráfica
            If gallalia_main.unidades = "MKS" Then
                grid2_902(i, 0) = Format(altura_902, "###,###,##0.00")
                grid2_902(i, 1) = Format(qz_902, "###,###,##0.00")
            ElseIf gallalia_main.unidades = "US" Then
                grid2_902(i, 0) = Format(altura_902 / 0.3048, "###,###,##0.00")
                grid2_902(i, 1) = Format(qz_902 / 4.88243, "###,###,##0.00")
            ElseIf gallalia_main.unidades = "SI" Then
                grid2_902(i, 0) = Format(altura_902 / 1, "###,###,##0.00")
                grid2_902(i, 1) = Format(qz_902 / 0.101972, "###,###,##0.00")
            Else
            End If

            ' Keeps a blank row after the last written one; the count below and Btnsave_902_Click
            ' subtract it.
            grid2_902.Rows.Add()
        Next i

        Dim count_902 As Integer
        Dim ptsy1_902() As Double
        Dim ptsx1_902() As Double
        Dim c As Integer
        ' k segments leave k + 2 rows, so count_902 = k. With no heights, ReDim to −1 makes empty
        ' arrays and the series gets no points.
        count_902 = grid2_902.Rows.Count - 2
        ReDim ptsx1_902(count_902 - 1)
        ReDim ptsy1_902(count_902 - 1)
        For c = 0 To count_902 - 1
            ' Values go back through CDbl, so the plotted points carry the two-decimal rounding
            ' and the current culture's separators. qz is on X and z on Y, so height runs
            ' vertically.
            ptsx1_902(c) = CDbl(grid2_902(c + 1, 1))
            ptsy1_902(c) = CDbl(grid2_902(c + 1, 0))
        Next c
        ds1_902.X.CopyDataIn(ptsx1_902)
        ds1_902.Y.CopyDataIn(ptsy1_902)
        ds1_902.SymbolStyle.Color = Color.DodgerBlue
        ds1_902.SymbolStyle.Shape = SymbolShapeEnum.Box
        ds1_902.SymbolStyle.Size = 3
        ds1_902.LineStyle.Color = Color.DodgerBlue
        ds1_902.LineStyle.Pattern = LinePatternEnum.Solid
        ds1_902.LineStyle.Thickness = 1

        ' The note echoes the inputs as typed, in display units, not the converted values used in
        ' the arithmetic.
        txtres_902.AppendText(ControlChars.NewLine)
        txtres_902.SelectionFont = New Font(txtres_902.Font, FontStyle.Bold)
        txtres_902.AppendText("<<<Calculation note>>>")
        txtres_902.AppendText(ControlChars.NewLine)
        txtres_902.AppendText(ControlChars.NewLine)
        txtres_902.AppendText(ControlChars.NewLine)

        txtres_902.AppendText("Gallalia SDS - Tools MX " & gallalia_main.version & ", All rights reserved @ RENRETRO " & gallalia_main.version)
        txtres_902.AppendText(ControlChars.NewLine)
        txtres_902.AppendText("Design: Wind loads, Type: N/A, Code: CFE 1993")
        txtres_902.AppendText(ControlChars.NewLine)
        txtres_902.AppendText("Description: N/A")
        txtres_902.AppendText(ControlChars.NewLine)
        txtres_902.AppendText(ControlChars.NewLine)
        txtres_902.AppendText("Entry data")
        txtres_902.AppendText(ControlChars.NewLine)
        txtres_902.AppendText(ControlChars.NewLine)
        txtres_902.AppendText("Structure")
        txtres_902.AppendText(ControlChars.NewLine)
        ' In US and SI, Label1.Text already carries the unit because Load rewrote it.
        txtres_902.AppendText(Label1.Text & " = " & txthm_902.Text & ControlChars.NewLine)
        If gallalia_main.unidades = "MKS" Then
            txtres_902.AppendText("Ambient temperature τ [°C] = " & txttemp_902.Text & ControlChars.NewLine)
        ElseIf gallalia_main.unidades = "US" Then
            txtres_902.AppendText("Ambient temperature τ [°F] = " & txttemp_902.Text & ControlChars.NewLine)
        ElseIf gallalia_main.unidades = "SI" Then
            txtres_902.AppendText("Ambient temperature τ [°C] = " & txttemp_902.Text & ControlChars.NewLine)
        Else
        End If

        txtres_902.AppendText(Label3.Text & " = " & comboterreno_902.Text & ControlChars.NewLine)
        txtres_902.AppendText("Topographic factor FT = " & comboft_902.Text & ControlChars.NewLine)
        txtres_902.AppendText("Structure class (size) = " & comboclase_902.Text & ControlChars.NewLine)
        If gallalia_main.unidades = "MKS" Then
            txtres_902.AppendText("Wind speed VR [km/hr] = " & txtvel_902.Text & ControlChars.NewLine)
        ElseIf gallalia_main.unidades = "US" Then
            txtres_902.AppendText("Wind speed VR [mph] = " & txtvel_902.Text & ControlChars.NewLine)
        ElseIf gallalia_main.unidades = "SI" Then
            txtres_902.AppendText("Wind speed VR [m/s] = " & txtvel_902.Text & ControlChars.NewLine)
        Else
        End If
        txtres_902.AppendText(ControlChars.NewLine)
        If check1_902.Checked = True Then
            txtres_902.AppendText("Dynamic amplification = YES" & ControlChars.NewLine)
            If gallalia_main.unidades = "MKS" Then
                txtres_902.AppendText("Dimension b (normal to wind) [m] = " & txtb_902.Text & ControlChars.NewLine)
                txtres_902.AppendText("Dimension d (parallel to wind) [m] = " & txtd_902.Text & ControlChars.NewLine)
            ElseIf gallalia_main.unidades = "US" Then
                txtres_902.AppendText("Dimension b (normal to wind) [ft] = " & txtb_902.Text & ControlChars.NewLine)
                txtres_902.AppendText("Dimension d (parallel to wind) [ft] = " & txtd_902.Text & ControlChars.NewLine)
            ElseIf gallalia_main.unidades = "SI" Then
                txtres_902.AppendText("Dimension b (normal to wind) [m] = " & txtb_902.Text & ControlChars.NewLine)
                txtres_902.AppendText("Dimension d (parallel to wind) [m] = " & txtd_902.Text & ControlChars.NewLine)
            Else
            End If
            txtres_902.AppendText(Label9.Text & " = " & txth_902.Text & ControlChars.NewLine)
            txtres_902.AppendText("Natural frequency f1 [Hz] = " & txtf1_902.Text & ControlChars.NewLine)
            txtres_902.AppendText(Label11.Text & " = " & txtamort_902.Text & ControlChars.NewLine)
        Else
            txtres_902.AppendText("Dynamic amplification = NO" & ControlChars.NewLine)
        End If
        txtres_902.AppendText(ControlChars.NewLine)
        txtres_902.AppendText("Segments")
        txtres_902.AppendText(ControlChars.NewLine)
        txtres_902.AppendText(ControlChars.NewLine)
        ' Lists the height table with the same 1 to Count − 2 range as the calculation loop,
        ' headed by row 0.
        txtres_902.AppendText(grid1_902(0, 0) & ", " & grid1_902(0, 1))
        txtres_902.AppendText(ControlChars.NewLine)
        For i = 1 To grid1_902.Rows.Count - 2
            txtres_902.AppendText(grid1_902(i, 0) & ", " & grid1_902(i, 1))
            txtres_902.AppendText(ControlChars.NewLine)
        Next i
        txtres_902.AppendText(ControlChars.NewLine)
        ' Reached only after every step above succeeded. This is the one place that writes
        ' "Results: Available", the exact text the change handlers test for.
        RibbonButton1.SmallImage = My.Resources.Resource1.results_green
        RibbonLabel1.Text = "Results: Available"

        Exit Sub
' L0 is active only during validation, so the report still holds just its heading when this
' message shows.
L0:
        MessageBox.Show("Data entry error!", "Gallalia " & gallalia_main.version, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Exit Sub
' L1 is active from the start of the loop. Report sections and grid2_902 rows written before the
' error remain, and the status stays "Not available".
L1:
        MessageBox.Show("Program error, please report!", "Gallalia " & gallalia_main.version, MessageBoxButtons.OK, MessageBoxIcon.Error)

    End Sub

    ''' <summary>
    ''' Clicking a z cell loads its value into txtz_902 and records the row for Edit and Delete.
    ''' Clicking column 0 clears txtz_902 but leaves selectrow1_902 unchanged. Either way, setting
    ''' txtz_902.Text fires Txtz_902_TextChanged, which marks available results obsolete.
    ''' </summary>
    Private Sub Grid1_902_Click(sender As System.Object, e As System.EventArgs) Handles grid1_902.Click
        Clipboard.Clear()
        If grid1_902.Selection.ContainsCol(1) Then
            selectrow1_902 = grid1_902.RowSel
            txtz_902.Text = grid1_902(grid1_902.RowSel, 1)
        Else
            txtz_902.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Writes the typed height into the blank row n1_902, numbers it and adds a new blank row, so
    ''' n1_902 and the row count rise together. Negative heights are refused, zero is allowed, and
    ''' non-numeric text goes to L0.
    ''' </summary>
    Private Sub Btnadd_902_Click(sender As System.Object, e As System.EventArgs) Handles btnadd_902.Click
        On Error GoTo L0
        If txtz_902.Text = "" Then
            txtz_902.BackColor = Color.Red
            Exit Sub
        End If
        Dim z_902 As Double
        z_902 = CDbl(txtz_902.Text)
        If z_902 < 0 Then
            txtz_902.BackColor = Color.GreenYellow
            Exit Sub
        End If
        grid1_902(n1_902, 0) = n1_902
        grid1_902(n1_902, 1) = z_902
        n1_902 += 1
        ' After an add nothing is selected, so Edit does nothing until a cell is clicked again.
        selectrow1_902 = n1_902
        grid1_902.Rows.Add()
        txtz_902.Text = ""
        txtz_902.Focus()
        Exit Sub
L0:
        MessageBox.Show("Data entry error!", "Gallalia " & gallalia_main.version, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
    End Sub

    ''' <summary>
    ''' Removes a height. With txtz_902 empty it clears the last data row; otherwise it removes the
    ''' selected row by shifting later z values up one place. Either way n1_902 and the row count
    ''' drop by one. Column 0 is not shifted, because numbers 1 to n − 1 still fit the shortened
    ''' list.
    ''' </summary>
    Private Sub Btndel_902_Click(sender As System.Object, e As System.EventArgs) Handles btndel_902.Click

        ' n1_902 = 1 means the list holds no heights.
        If n1_902 = 1 Then
            MessageBox.Show("Error: table beginning!", "Gallalia " & gallalia_main.version, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        If txtz_902.Text = "" Then
            grid1_902(n1_902 - 1, 0) = ""
            grid1_902(n1_902 - 1, 1) = ""
        Else
            Dim i, j, k As Integer
            ' Checks that the selected row lies in 1 to Count − 2. selectrow1_902 = n1_902 (the
            ' blank row) is outside that range and reaches the message.
            For i = 1 To grid1_902.Rows.Count - 2
                If i = selectrow1_902 Then GoTo L0
            Next i
            MessageBox.Show("Case does not exists!", "Gallalia " & gallalia_main.version, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
L0:
            grid1_902(i, 1) = ""
            ' Trace: rows hold z1, z2, z3 (n1_902 = 4, Count = 5) and row 2 is selected. The loop
            ' runs once and copies row 3 into row 2; row 3 is then cleared and the count drops to
            ' 4.
            j = i
            k = i
            For i = 1 To grid1_902.Rows.Count - 2 - k
                grid1_902(j, 1) = grid1_902(k + i, 1)
                j += 1
            Next i
            grid1_902(j, 0) = "" 'Eliminar los renglones vacíos
            grid1_902(j, 1) = "" 'Eliminar los renglones vacíos
        End If
        ' The selection is reset, so a second Delete with text still in txtz_902 reaches the "does
        ' not exist" message until another cell is clicked.
        n1_902 -= 1
        selectrow1_902 = n1_902
        ' Dropping the last row removes the now-blank row and restores Count = n1_902 + 1.
        grid1_902.Rows.Count -= 1

        If RibbonLabel1.Text = "Results: Available" Then
            RibbonButton1.SmallImage = My.Resources.Resource1.results_yellow
            RibbonLabel1.Text = "Results: Obsolete"
        Else
        End If
    End Sub

    ''' <summary>
    ''' Overwrites the z of the selected row with the typed value and does nothing when no data row
    ''' is selected. It does not touch the results status itself; clearing txtz_902 afterwards does,
    ''' through its TextChanged handler.
    ''' </summary>
    Private Sub Btnedit_902_Click(sender As System.Object, e As System.EventArgs) Handles btnedit_902.Click

        On Error GoTo L0

        If txtz_902.Text = "" Then
            txtz_902.BackColor = Color.Red
            Exit Sub
        End If
        Dim z_902 As Double
        z_902 = CDbl(txtz_902.Text)
        If z_902 < 0 Then
            txtz_902.BackColor = Color.GreenYellow
            Exit Sub
        End If
        If selectrow1_902 = n1_902 Then
            Exit Sub
        Else
            grid1_902(selectrow1_902, 1) = z_902
            txtz_902.Text = ""
            txtz_902.Focus()
        End If
        Exit Sub
L0:
        MessageBox.Show("Data entry error!", "Gallalia " & gallalia_main.version, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

    End Sub

    ''' <summary>
    ''' Resets the list to the header plus one blank entry row, with counters matching an empty
    ''' list.
    ''' </summary>
    Private Sub Btnclt_902_Click(sender As System.Object, e As System.EventArgs) Handles btnclt_902.Click
        grid1_902.Rows.Count = 2
        grid1_902(1, 0) = ""
        grid1_902(1, 1) = ""
        n1_902 = 1
        selectrow1_902 = n1_902

        If RibbonLabel1.Text = "Results: Available" Then
            RibbonButton1.SmallImage = My.Resources.Resource1.results_yellow
            RibbonLabel1.Text = "Results: Obsolete"
        Else
        End If
    End Sub
    ''' <summary>
    ''' Resets the colour that validation may have set and downgrades "Available" to "Obsolete";
    ''' "Not available" is left as it is. The status lives only in RibbonLabel1.Text, so these
    ''' string tests must match the texts Compute writes. The handlers below follow the same pattern
    ''' for their own controls.
    ''' </summary>
    Private Sub Txthm_902_TextChanged(sender As System.Object, e As System.EventArgs) Handles txthm_902.TextChanged
        txthm_902.BackColor = Color.White
        If RibbonLabel1.Text = "Results: Available" Then
            RibbonButton1.SmallImage = My.Resources.Resource1.results_yellow
            RibbonLabel1.Text = "Results: Obsolete"
        Else
        End If
    End Sub

    Private Sub Txttemp_902_TextChanged(sender As System.Object, e As System.EventArgs) Handles txttemp_902.TextChanged
        txttemp_902.BackColor = Color.White
        If RibbonLabel1.Text = "Results: Available" Then
            RibbonButton1.SmallImage = My.Resources.Resource1.results_yellow
            RibbonLabel1.Text = "Results: Obsolete"
        Else
        End If
    End Sub

    Private Sub Comboterreno_902_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles comboterreno_902.SelectedIndexChanged
        comboterreno_902.BackColor = Color.White
        If RibbonLabel1.Text = "Results: Available" Then
            RibbonButton1.SmallImage = My.Resources.Resource1.results_yellow
            RibbonLabel1.Text = "Results: Obsolete"
        Else
        End If
    End Sub

    Private Sub Comboft_902_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles comboft_902.SelectedIndexChanged
        comboft_902.BackColor = Color.White
        If RibbonLabel1.Text = "Results: Available" Then
            RibbonButton1.SmallImage = My.Resources.Resource1.results_yellow
            RibbonLabel1.Text = "Results: Obsolete"
        Else
        End If
    End Sub

    Private Sub Comboclase_902_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles comboclase_902.SelectedIndexChanged
        comboclase_902.BackColor = Color.White
        If RibbonLabel1.Text = "Results: Available" Then
            RibbonButton1.SmallImage = My.Resources.Resource1.results_yellow
            RibbonLabel1.Text = "Results: Obsolete"
        Else
        End If
    End Sub

    Private Sub Txtvel_902_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtvel_902.TextChanged
        txtvel_902.BackColor = Color.White
        If RibbonLabel1.Text = "Results: Available" Then
            RibbonButton1.SmallImage = My.Resources.Resource1.results_yellow
            RibbonLabel1.Text = "Results: Obsolete"
        Else
        End If
    End Sub

    ''' <summary>
    ''' Enables the dynamic inputs only when ticked. When unticked, Compute neither reads nor
    ''' validates them, so empty or invalid values there do not block a run.
    ''' </summary>
    Private Sub Check1_902_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles check1_902.CheckedChanged
        If check1_902.Checked = True Then
            txtb_902.Enabled = True
            txtd_902.Enabled = True
            txth_902.Enabled = True
            txtf1_902.Enabled = True
            txtamort_902.Enabled = True
        Else
            txtb_902.Enabled = False
            txtd_902.Enabled = False
            txth_902.Enabled = False
            txtf1_902.Enabled = False
            txtamort_902.Enabled = False
        End If

        If RibbonLabel1.Text = "Results: Available" Then
            RibbonButton1.SmallImage = My.Resources.Resource1.results_yellow
            RibbonLabel1.Text = "Results: Obsolete"
        Else
        End If
    End Sub

    Private Sub Txtb_902_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtb_902.TextChanged
        txtb_902.BackColor = Color.White
        If RibbonLabel1.Text = "Results: Available" Then
            RibbonButton1.SmallImage = My.Resources.Resource1.results_yellow
            RibbonLabel1.Text = "Results: Obsolete"
        Else
        End If
    End Sub

    Private Sub Txtd_902_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtd_902.TextChanged
        txtd_902.BackColor = Color.White
        If RibbonLabel1.Text = "Results: Available" Then
            RibbonButton1.SmallImage = My.Resources.Resource1.results_yellow
            RibbonLabel1.Text = "Results: Obsolete"
        Else
        End If
    End Sub

    Private Sub Txth_902_TextChanged(sender As System.Object, e As System.EventArgs) Handles txth_902.TextChanged
        txth_902.BackColor = Color.White
        If RibbonLabel1.Text = "Results: Available" Then
            RibbonButton1.SmallImage = My.Resources.Resource1.results_yellow
            RibbonLabel1.Text = "Results: Obsolete"
        Else
        End If
    End Sub

    Private Sub Txtf1_902_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtf1_902.TextChanged
        txtf1_902.BackColor = Color.White
        If RibbonLabel1.Text = "Results: Available" Then
            RibbonButton1.SmallImage = My.Resources.Resource1.results_yellow
            RibbonLabel1.Text = "Results: Obsolete"
        Else
        End If
    End Sub

    Private Sub Txtamort_902_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtamort_902.TextChanged
        txtamort_902.BackColor = Color.White
        If RibbonLabel1.Text = "Results: Available" Then
            RibbonButton1.SmallImage = My.Resources.Resource1.results_yellow
            RibbonLabel1.Text = "Results: Obsolete"
        Else
        End If
    End Sub

    Private Sub Txtz_902_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtz_902.TextChanged
        txtz_902.BackColor = Color.White
        If RibbonLabel1.Text = "Results: Available" Then
            RibbonButton1.SmallImage = My.Resources.Resource1.results_yellow
            RibbonLabel1.Text = "Results: Obsolete"
        Else
        End If
    End Sub

    Private Sub Btncopy_902_Click(sender As System.Object, e As System.EventArgs) Handles btncopy_902.Click
        chart1_902.SaveImage(System.Drawing.Imaging.ImageFormat.Bmp)
    End Sub

    ''' <summary>
    ''' Writes grid2_902 to a text file, one line per height with z and qz separated by two spaces,
    ''' as the two-decimal strings shown in the current units. Cancelling the dialog leaves before
    ''' any file is opened.
    ''' </summary>
    Private Sub Btnsave_902_Click(sender As System.Object, e As System.EventArgs) Handles btnsave_902.Click
        Dim i As Integer
        Dim sfd_902 As SaveFileDialog = New SaveFileDialog()
        sfd_902.Title = "Gallalia " & gallalia_main.version & " - Save file"
        sfd_902.Filter = "Text files (*.txt)|*.txt|All files (*.*)|*.*"
        sfd_902.OverwritePrompt = True
        sfd_902.CheckFileExists = False
        Dim nombrefich_902 As String
        If sfd_902.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            nombrefich_902 = sfd_902.FileName()
        Else
            Exit Sub
        End If

        On Error GoTo L0
        ' The StreamWriter replaces an existing file; the dialog has already asked before
        ' overwriting.
        Dim archivo_902 As StreamWriter = New StreamWriter(nombrefich_902)
        Dim texto_902 As String
        texto_902 = ""
        ' Uses the same 1 to Count − 2 range as Compute, skipping the header and the trailing
        ' blank row. With no results the file is written empty.
        For i = 1 To grid2_902.Rows.Count - 2
            texto_902 = texto_902 & grid2_902(i, 0) & "  " & grid2_902(i, 1) & ControlChars.NewLine
        Next i
        archivo_902.Write(texto_902)
        archivo_902.Close()
        MessageBox.Show("File successfully saved!", "Gallalia " & gallalia_main.version, MessageBoxButtons.OK, MessageBoxIcon.Information)
        Exit Sub
L0:
        ' Closes the writer if it was opened, whatever its last flush does.
        On Error GoTo -1
        On Error Resume Next
        archivo_902.Close()
        MessageBox.Show("File error!", "Gallalia " & gallalia_main.version, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

    End Sub

    Private Sub RibbonButton2_Click(sender As System.Object, e As System.EventArgs) Handles RibbonButton2.Click

    End Sub

    ''' <summary>
    ''' Selects the whole report and copies it to the clipboard.
    ''' </summary>
    Private Sub RibbonButton3_Click(sender As System.Object, e As System.EventArgs) Handles RibbonButton3.Click
        txtres_902.Select(0, txtres_902.TextLength)
        txtres_902.Copy()
    End Sub
End Class
