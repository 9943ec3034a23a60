''' <summary>
''' Computes wind velocity pressure qz at a list of heights, optionally scaled by a dynamic
''' amplification factor, and shows the results as text, a table and a chart. The user builds the
''' height list in grid1_904 with the add, edit, delete and clear buttons, which share the row
''' counters n1_904 and selectrow1_904. Btncalc_904_Click reads and validates the inputs and
''' converts them to meters, °C and km/h. It then runs one pass per height, fills grid2_904 and the
''' series ds1_904, and writes a calculation note. The text of RibbonLabel1 is the result status
''' shared by all handlers: a finished calculation sets it to Available, and any later input change
''' turns Available into Obsolete. The unit system in gallalia_main.unidades drives every caption
''' and every conversion.
''' </summary>
Public Class vientocfe08D_904

    ''' <summary>
    ''' Index of the next free row in grid1_904. Data rows are 1 to n1_904 - 1, and row n1_904 is
    ''' the blank entry row kept at the bottom. Add writes there and increments it, delete
    ''' decrements it, and clear resets it to 1, so a value of 1 means the list is empty.
    ''' </summary>
    Public n1_904 As Integer
    ''' <summary>
    ''' Row that edit and delete act on. It equals n1_904 (the blank row) after load, add, delete
    ''' and clear, and edit and delete treat that as no selection. A click on column 1 of the grid
    ''' sets it to the clicked row.
    ''' </summary>
    Public selectrow1_904 As Integer
    ''' <summary>
    ''' Series that holds the qz-versus-height curve. Load and every calculation clear the chart's
    ''' series list and point this field at a new empty series, so the old curve is never reused.
    ''' </summary>
    Public ds1_904 As C1.Win.C1Chart.ChartDataSeries

    ''' <summary>
    ''' Moves the progress bar up by 10 on each tick until it equals its Maximum. The calculation
    ''' resets it to 0 and enables the timer.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        If barra_904.Value <> barra_904.Maximum Then
            barra_904.Value = barra_904.Value + 10
        End If
    End Sub

    Private Sub Vientocfe08D_904_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim temas() As String
        temas = C1.Win.C1Themes.C1ThemeController.GetThemes()
        ' gallalia_main.tema is used as an index into the installed theme list; an out-of-range value
        ' throws.
        Dim theme As String = temas(gallalia_main.tema)

        ' Each of the four controls gets the same theme, looked up by name from the list above.
        C1.Win.C1Themes.C1ThemeController.ApplyThemeToObject(tabdatos_904, C1.Win.C1Themes.C1ThemeController.GetThemeByName(theme, False))
        C1.Win.C1Themes.C1ThemeController.ApplyThemeToObject(grid1_904, C1.Win.C1Themes.C1ThemeController.GetThemeByName(theme, False))
        C1.Win.C1Themes.C1ThemeController.ApplyThemeToObject(grid2_904, C1.Win.C1Themes.C1ThemeController.GetThemeByName(theme, False))
        C1.Win.C1Themes.C1ThemeController.ApplyThemeToObject(C1StatusBar1, C1.Win.C1Themes.C1ThemeController.GetThemeByName(theme, False))

        ' The results box starts read-only with a placeholder line. The calculation replaces its
        ' text.
        txtres_904.ReadOnly = True
        txtres_904.AppendText("Results not available")
        txtres_904.AppendText(vbCrLf)

        ' Starting n1_904 at 1 assumes grid1_904 holds only the header row and one blank row. The
        ' header cells written here are written again below for US and SI units.
        n1_904 = 1
        selectrow1_904 = n1_904
        grid1_904(0, 0) = "#"
        grid1_904(0, 1) = "z [m]"

        ' The six dynamic-response inputs start disabled. Check2_904_CheckedChanged enables them,
        ' and the calculation reads them only when check2_904 is checked.
        txtb_904.Enabled = False
        txtd_904.Enabled = False
        txth_904.Enabled = False
        txtzs_904.Enabled = False
        txtf1_904.Enabled = False
        txtamort_904.Enabled = False
        ' Replacing the series list leaves one empty series for the calculation to fill. A
        ' unidades value other than the three handled ones leaves the axis captions unchanged.
        chart1_904.ChartGroups(0).ChartData.SeriesList.Clear()
        ds1_904 = chart1_904.ChartGroups(0).ChartData.SeriesList.AddNewSeries
        If gallalia_main.unidades = "MKS" Then
            chart1_904.ChartArea.AxisX.Text = "qz [kg/m2]"
            chart1_904.ChartArea.AxisY.Text = "z [m]"
        ElseIf gallalia_main.unidades = "US" Then
            chart1_904.ChartArea.AxisX.Text = "qz [lb/ft2]"
            chart1_904.ChartArea.AxisY.Text = "z [ft]"
        ElseIf gallalia_main.unidades = "SI" Then
            chart1_904.ChartArea.AxisX.Text = "qz [Pa]"
            chart1_904.ChartArea.AxisY.Text = "z [m]"
        Else
        End If

        If gallalia_main.unidades = "MKS" Then
            grid2_904(0, 0) = "z [m]"
            grid2_904(0, 1) = "qz [kg/m2]"
        ElseIf gallalia_main.unidades = "US" Then
            grid2_904(0, 0) = "z [ft]"
            grid2_904(0, 1) = "qz [lb/ft2]"
        ElseIf gallalia_main.unidades = "SI" Then
            grid2_904(0, 0) = "z [m]"
            grid2_904(0, 1) = "qz [Pa]"
        Else
        End If

        Me.RibbonButton2.Enabled = False

        ' For MKS only the ribbon label is set, so the field captions keep their design-time text.
        ' US and SI rewrite the captions with their units, and Label1 and Label8 are later copied
        ' as-is into the calculation note.
        If gallalia_main.unidades = "MKS" Then
            Me.RibbonLabel2.Text = "MKS"
        ElseIf gallalia_main.unidades = "US" Then
            Me.RibbonLabel2.Text = "US"
            Me.Label1.Text = "Altitude hm [ft]"
            Me.Label2.Text = "Ambient" & vbCrLf & "temp. τ [°F]"
            Me.Label5.Text = "Wind speed" & vbCrLf & "VR [mph]"
            Me.Label6.Text = "Dimen. b [ft]" & vbCrLf & "(normal to wind)"
            Me.Label7.Text = "Dimen. d [ft]" & vbCrLf & "(parallel to wind)"
            Me.Label8.Text = "Height h [ft]"
            Me.Label9.Text = "Reference" & vbCrLf & "height zs [ft]"
            grid1_904(0, 0) = "#"
            grid1_904(0, 1) = "z [ft]"
            Me.Label12.Text = "z [ft]"
        ElseIf gallalia_main.unidades = "SI" Then
            Me.RibbonLabel2.Text = "SI"
            Me.Label1.Text = "Altitude hm [m]"
            Me.Label2.Text = "Ambient" & vbCrLf & "temp. τ [°C]"
            Me.Label5.Text = "Wind speed" & vbCrLf & "VR [m/s]"
            Me.Label6.Text = "Dimen. b [m]" & vbCrLf & "(normal to wind)"
            Me.Label7.Text = "Dimen. d [m]" & vbCrLf & "(parallel to wind)"
            Me.Label8.Text = "Height h [m]"
            Me.Label9.Text = "Reference" & vbCrLf & "height zs [m]"
            grid1_904(0, 0) = "#"
            grid1_904(0, 1) = "z [m]"
            Me.Label12.Text = "z [m]"
        Else
        End If

    End Sub

    ''' <summary>
    ''' Runs in a fixed order: reset outputs, validate and convert inputs, compute each segment,
    ''' plot, then write the note. Inputs are held in meters, °C and km/h whatever the chosen units,
    ''' and qz is computed in kg/m2. Values go back to display units only when text or grid cells
    ''' are written. Each failed check colors its field, red for empty and GreenYellow for out of
    ''' range, switches tabdatos_904 to its first tab and exits.
    ''' </summary>
    Private Sub Btncalc_904_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btncalc_904.Click
        'Variables
        Dim hm As Double  'Altitude
        Dim z As Double  'Segment height z [m]
        Dim tao As Double  'Ambient temp.
        Dim terreno_s As String  'Selected terrain type
        Dim ft As Double  'Topographic factor
        Dim vel_kmhr As Double  'Velocity
        Dim b As Double  'Dimension b
        Dim d As Double  'Dimension d
        Dim h As Double  'Dimension h
        Dim zs As Double  'Reference height
        Dim f1 As Double  'natural frequency
        Dim amort As Double  'Damping ratio
        Dim GG As Double  'Temperature - Altitude coefficient
        Dim zmin As Double  'zmin
        Dim zmax As Double  'zmax
        Dim pres_zmin As Double  'Barometric pressure at zmin [mm Hg]
        Dim pres_zmax As Double  'Barometric pressure at zmax [mm Hg]
        Dim pres As Double  'Interpolated barometric pressure [mm Hg]

        Dim zprima As Double  'zprima
        Dim alpha As Double  'Exponent alpha 
        Dim kr As Double  'Exposure factor kr
        Dim Frz As Double  'Exposure coefficient Frz [zposition]
        Dim Lzs As Double  'Length scale of turbulence
        Dim B2 As Double  'Background response factor 
        Dim al As Double  ' Factor alpha hat
        Dim cup As Double  ' Factor c hat up
        Dim alphap As Double  'Exponent of F'rz and Iv
        Dim Frz_ As Double  'F'rz at zs
        Dim VD_ As Double  'V'D(zs) mean wind speed [m/s]
        Dim etah As Double  'Reduced frequency etah
        Dim Rh As Double  'Aerodynamic admittance function Rh
        Dim etab As Double  'Reduced frequency etab
        Dim Rb As Double  'Aerodynamic admittance function Rb
        Dim etaL As Double  'Reduced frequency etaL
        Dim SL As Double  'Wind power density SL
        Dim RR As Double  'Resonant response factor
        Dim Iv As Double  'Intensity of turbulence
        Dim kp As Double  'Peak factor kp
        Dim z0 As Double  'z0
        Dim Als As Double  'Alfas
        Dim FADs As Double  'Dynamic amplification factor FAD
        Dim qz As Double  'Velocity pressure qz 



        ' The text is cleared before any check, so an early exit leaves only the results heading
        ' on screen.
        txtres_904.Text = ""
        txtres_904.SelectionFont = New Font(txtres_904.Font, FontStyle.Bold)
        txtres_904.AppendText("<<<Results>>>")
        txtres_904.AppendText(vbCrLf)
        txtres_904.AppendText(vbCrLf)
        txtres_904.AppendText(vbCrLf)

        chart1_904.ChartGroups(0).ChartData.SeriesList.Clear()
        ds1_904 = chart1_904.ChartGroups(0).ChartData.SeriesList.AddNewSeries
        If gallalia_main.unidades = "MKS" Then
            chart1_904.ChartArea.AxisX.Text = "qz [kg/m2]"
            chart1_904.ChartArea.AxisY.Text = "z [m]"
        ElseIf gallalia_main.unidades = "US" Then
            chart1_904.ChartArea.AxisX.Text = "qz [lb/ft2]"
            chart1_904.ChartArea.AxisY.Text = "z [ft]"
        ElseIf gallalia_main.unidades = "SI" Then
            chart1_904.ChartArea.AxisX.Text = "qz [Pa]"
            chart1_904.ChartArea.AxisY.Text = "z [m]"
        Else
        End If

        ' Cutting grid2_904 back to two rows leaves the header and one blank row, so segment ii
        ' writes row ii and then adds a row below it.
        grid2_904.Rows.Count = 2
        grid2_904(1, 0) = ""
        grid2_904(1, 1) = ""
        If gallalia_main.unidades = "MKS" Then
            grid2_904(0, 0) = "z [m]"
            grid2_904(0, 1) = "qz [kg/m2]"
        ElseIf gallalia_main.unidades = "US" Then
            grid2_904(0, 0) = "z [ft]"
            grid2_904(0, 1) = "qz [lb/ft2]"
        ElseIf gallalia_main.unidades = "SI" Then
            grid2_904(0, 0) = "z [m]"
            grid2_904(0, 1) = "qz [Pa]"
        Else
        End If

        ' The status drops to Not available before any check, so every early exit and both error
        ' branches leave it there. Only the end of a successful run sets Available.
        Me.RibbonButton1.SmallImage = My.Resources.Resource1.results_white
        Me.RibbonLabel1.Text = "Results: Not available"

        ' Any failed conversion of input text to Double from here on jumps to errordatos as a data
        ' entry error.
        On Error GoTo errordatos

        If txthm_904.Text = "" Then
            txthm_904.BackColor = Color.Red
            tabdatos_904.SelectedIndex = 0
            Exit Sub
        End If
        ' US altitude is converted from feet with 0.3048. Example: 2000 ft becomes 609.6 m, which
        ' falls in the 500–1000 m pressure band later on. Zero passes the sign check below; only
        ' negative values are rejected.
        If gallalia_main.unidades = "MKS" Then
            hm = txthm_904.Text
        ElseIf gallalia_main.unidades = "US" Then
            hm = txthm_904.Text * (0.3048)
        ElseIf gallalia_main.unidades = "SI" Then
            hm = txthm_904.Text * (1.0)
        Else
        End If
        If hm < 0 Then
            txthm_904.BackColor = Color.GreenYellow
            tabdatos_904.SelectedIndex = 0
            Exit Sub
        End If

        If txttemp_904.Text = "" Then
            txttemp_904.BackColor = Color.Red
            tabdatos_904.SelectedIndex = 0
            Exit Sub
        End If
        ' Temperature is converted to °C before the sign check, so in every unit system the check
        ' rejects anything below 0 °C. Example: 31 °F gives about -0.56 °C and is rejected, while
        ' 32 °F gives 0 and passes.
        If gallalia_main.unidades = "MKS" Then
            tao = txttemp_904.Text
        ElseIf gallalia_main.unidades = "US" Then
            tao = (txttemp_904.Text - 32) * (1 / 1.8)
        ElseIf gallalia_main.unidades = "SI" Then
            tao = txttemp_904.Text * (1.0)
        Else
        End If
        If tao < 0 Then
            txttemp_904.BackColor = Color.GreenYellow
            tabdatos_904.SelectedIndex = 0
            Exit Sub
        End If

        ' Only indices 0 to 3 are accepted. No selection (index -1) marks the box red and stops
        ' the run. The terrain tables further down switch on the same SelectedIndex.
        If comboterreno_904.SelectedIndex = 0 Then
            terreno_s = "1"
        ElseIf comboterreno_904.SelectedIndex = 1 Then
            terreno_s = "2"
        ElseIf comboterreno_904.SelectedIndex = 2 Then
            terreno_s = "3"
        ElseIf comboterreno_904.SelectedIndex = 3 Then
            terreno_s = "4"
        Else
            comboterreno_904.BackColor = Color.Red
            tabdatos_904.SelectedIndex = 0
            Exit Sub
        End If

        ' With check1_904 checked, the topographic factor is typed freely and must be above zero.
        ' Unchecked, it comes from the list position (0 gives 0.9, 1 gives 1.0) and the typed text
        ' is not parsed.
        If check1_904.Checked = True Then
            If comboft_904.Text = "" Then
                comboft_904.BackColor = Color.Red
                tabdatos_904.SelectedIndex = 0
                Exit Sub
            End If
            ft = comboft_904.Text
            If ft <= 0 Then
                comboft_904.BackColor = Color.GreenYellow
                tabdatos_904.SelectedIndex = 0
                Exit Sub
            End If
        Else
            If comboft_904.SelectedIndex = 0 Then
                ft = 0.9
            ElseIf comboft_904.SelectedIndex = 1 Then
                ft = 1.0
            Else
                comboft_904.BackColor = Color.Red
                tabdatos_904.SelectedIndex = 0
                Exit Sub
            End If
        End If

        If txtvel_904.Text = "" Then
            txtvel_904.BackColor = Color.Red
            tabdatos_904.SelectedIndex = 0
            Exit Sub
        End If
        ' Speed is held in km/h: US multiplies mph by 1.60934 and SI multiplies m/s by 3.6.
        ' Example: 100 mph gives 160.934 km/h and 40 m/s gives 144 km/h.
        If gallalia_main.unidades = "MKS" Then
            vel_kmhr = txtvel_904.Text
        ElseIf gallalia_main.unidades = "US" Then
            vel_kmhr = txtvel_904.Text * (1.60934)
        ElseIf gallalia_main.unidades = "SI" Then
            vel_kmhr = txtvel_904.Text * (3.6)
        Else
        End If
        If vel_kmhr < 0 Then
            txtvel_904.BackColor = Color.GreenYellow
            tabdatos_904.SelectedIndex = 0
            Exit Sub
        End If
        ' The six dynamic inputs are read only when check2_904 is checked. Otherwise b, d, h, zs,
        ' f1 and amort stay 0, and the dynamic block below is skipped.
        If check2_904.Checked = True Then
            If txtb_904.Text = "" Then
                txtb_904.BackColor = Color.Red
                tabdatos_904.SelectedIndex = 0
                Exit Sub
            End If
            If gallalia_main.unidades = "MKS" Then
                b = txtb_904.Text
            ElseIf gallalia_main.unidades = "US" Then
                b = txtb_904.Text * (0.3048)
            ElseIf gallalia_main.unidades = "SI" Then
                b = txtb_904.Text * (1.0)
            Else
            End If
            ' Zero passes the checks for b, d, h, zs and f1. Only the damping ratio must be
            ' strictly positive.
            If b < 0 Then
                txtb_904.BackColor = Color.GreenYellow
                tabdatos_904.SelectedIndex = 0
                Exit Sub
            End If

            If txtd_904.Text = "" Then
                txtd_904.BackColor = Color.Red
                tabdatos_904.SelectedIndex = 0
                Exit Sub
            End If
            If gallalia_main.unidades = "MKS" Then
                d = txtd_904.Text
            ElseIf gallalia_main.unidades = "US" Then
                d = txtd_904.Text * (0.3048)
            ElseIf gallalia_main.unidades = "SI" Then
                d = txtd_904.Text * (1.0)
            Else
            End If
            If d < 0 Then
                txtd_904.BackColor = Color.GreenYellow
                tabdatos_904.SelectedIndex = 0
                Exit Sub
            End If

            If txth_904.Text = "" Then
                txth_904.BackColor = Color.Red
                tabdatos_904.SelectedIndex = 0
                Exit Sub
            End If
            If gallalia_main.unidades = "MKS" Then
                h = txth_904.Text
            ElseIf gallalia_main.unidades = "US" Then
                h = txth_904.Text * (0.3048)
            ElseIf gallalia_main.unidades = "SI" Then
                h = txth_904.Text * (1.0)
            Else
            End If
            If h < 0 Then
                txth_904.BackColor = Color.GreenYellow
                tabdatos_904.SelectedIndex = 0
                Exit Sub
            End If

            If txtzs_904.Text = "" Then
                txtzs_904.BackColor = Color.Red
                tabdatos_904.SelectedIndex = 0
                Exit Sub
            End If
            If gallalia_main.unidades = "MKS" Then
                zs = txtzs_904.Text
            ElseIf gallalia_main.unidades = "US" Then
                zs = txtzs_904.Text * (0.3048)
            ElseIf gallalia_main.unidades = "SI" Then
                zs = txtzs_904.Text * (1.0)
            Else
            End If
            If zs < 0 Then
                txtzs_904.BackColor = Color.GreenYellow
                tabdatos_904.SelectedIndex = 0
                Exit Sub
            End If

            If txtf1_904.Text = "" Then
                txtf1_904.BackColor = Color.Red
                tabdatos_904.SelectedIndex = 0
                Exit Sub
            End If
            ' Frequency and damping have no unit conversion, so they are read the same way in
            ' every unit system.
            f1 = txtf1_904.Text
            If f1 < 0 Then
                txtf1_904.BackColor = Color.GreenYellow
                tabdatos_904.SelectedIndex = 0
                Exit Sub
            End If

            If txtamort_904.Text = "" Then
                txtamort_904.BackColor = Color.Red
                tabdatos_904.SelectedIndex = 0
                Exit Sub
            End If
            amort = txtamort_904.Text
            If amort <= 0 Then
                txtamort_904.BackColor = Color.GreenYellow
                tabdatos_904.SelectedIndex = 0
                Exit Sub
            End If
        Else
        End If

        'Cálculos
        On Error GoTo errorprograma

        ' zs is checked against 200 after conversion to meters, so a US entry above about 656.17
        ' ft (200 / 0.3048) is rejected.
        Timer1.Enabled = True
        barra_904.Value = 0

        If check2_904.Checked = True Then
            If zs > 200 Then
                txtzs_904.BackColor = Color.GreenYellow
                MessageBox.Show("Error: zs ≤ 200m", "Gallalia " & gallalia_main.version, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If
        Else
        End If

        'Loop
        Dim ii As Integer
        ' Rows 1 to Rows.Count - 2 of grid1_904 are the data rows; row 0 is the header and the
        ' last row is the blank entry row. Everything in the dynamic block depends on zs and the
        ' fixed inputs, not on z. So each segment gets the same FAD, and only Frz and qz vary with
        ' height.
        For ii = 1 To grid1_904.Rows.Count - 2

            If gallalia_main.unidades = "MKS" Then
                Me.txtres_904.AppendText("--- S E G M E N T " & ii & ", z [m] = " & grid1_904(ii, 1) & " ---")
            ElseIf gallalia_main.unidades = "US" Then
                Me.txtres_904.AppendText("--- S E G M E N T " & ii & ", z [ft] = " & grid1_904(ii, 1) & " ---")
            ElseIf gallalia_main.unidades = "SI" Then
                Me.txtres_904.AppendText("--- S E G M E N T " & ii & ", z [m] = " & grid1_904(ii, 1) & " ---")
            Else
            End If

            Me.txtres_904.AppendText(vbCrLf)
            Me.txtres_904.AppendText(vbCrLf)

            ' Heights are read back from the grid text, and US heights are converted from feet.
            If gallalia_main.unidades = "MKS" Then
                z = grid1_904(ii, 1)
            ElseIf gallalia_main.unidades = "US" Then
                z = grid1_904(ii, 1) * 0.3048
            ElseIf gallalia_main.unidades = "SI" Then
                z = grid1_904(ii, 1) * 1
            Else
            End If

            ' Picks the 500 m band that holds hm. Each upper bound is inclusive, so hm = 500 uses
            ' the 0–500 band and gives 720, the same value the next band starts from, which keeps
            ' the interpolated pressure continuous across bands.
            If hm <= 500 Then
                zmin = 0
                zmax = 500
                pres_zmin = 760
                pres_zmax = 720
            ElseIf hm <= 1000 Then
                zmin = 500
                zmax = 1000
                pres_zmin = 720
                pres_zmax = 675
            ElseIf hm <= 1500 Then
                zmin = 1000
                zmax = 1500
                pres_zmin = 675
                pres_zmax = 635
            ElseIf hm <= 2000 Then
                zmin = 1500
                zmax = 2000
                pres_zmin = 635
                pres_zmax = 600
            ElseIf hm <= 2500 Then
                zmin = 2000
                zmax = 2500
                pres_zmin = 600
                pres_zmax = 565
            ElseIf hm <= 3000 Then
                zmin = 2500
                zmax = 3000
                pres_zmin = 565
                pres_zmax = 530
            ElseIf hm <= 3500 Then
                zmin = 3000
                zmax = 3500
                pres_zmin = 530
                pres_zmax = 495
            Else

            End If

            ' This is linear interpolation inside the 500 m band. Example: hm = 750 falls in the
            ' 500–1000 band, so pres = 720 + (675 - 720) / 500 * 250 = 697.5.
            If hm <= 3500 Then
                pres = (pres_zmax - pres_zmin) / (zmax - zmin) * (hm - zmin) + pres_zmin
            Else
                ' Above 3500 m no band is chosen and pres stays fixed at 495.
                pres = 495
            End If

            ' Example: pres = 697.5 and τ = 20 °C give 0.392 * 697.5 / 293 ≈ 0.933.
            GG = 0.392 * pres / (273 + tao)
            Me.txtres_904.AppendText("Temperature / Altitude coefficient G = " & Format(GG, "###,###,##0.00"))
            Me.txtres_904.AppendText(vbCrLf)

            ' Each terrain index sets alpha, zprima and kr together. The index order must match
            ' the list order in comboterreno_904 and the three other terrain tables below.
            If comboterreno_904.SelectedIndex = 0 Then
                alpha = 0.099
                zprima = 245
                kr = 1.137
            ElseIf comboterreno_904.SelectedIndex = 1 Then
                alpha = 0.128
                zprima = 315
                kr = 1.0
            ElseIf comboterreno_904.SelectedIndex = 2 Then
                alpha = 0.156
                zprima = 390
                kr = 0.881
            ElseIf comboterreno_904.SelectedIndex = 3 Then
                alpha = 0.17
                zprima = 455
                kr = 0.815
            Else
            End If
            ' Frz stays at kr up to 10 m, grows as (z/10)^alpha up to zprima, and is capped at the
            ' zprima value above it. Example for index 1 (kr = 1, alpha = 0.128): z = 20 gives
            ' 2^0.128 ≈ 1.093, and z = 400, above zprima = 315, gives 31.5^0.128 ≈ 1.555.
            If z <= 10 Then
                Frz = kr
            Else
                If z < zprima Then
                    Frz = kr * (z / 10) ^ alpha
                Else
                    Frz = kr * (zprima / 10) ^ alpha
                End If
            End If
            Me.txtres_904.AppendText("Exposure coefficient Frz = " & Format(Frz, "###,###,##0.00"))
            Me.txtres_904.AppendText(vbCrLf)

            If check2_904.Checked = True Then
                If comboterreno_904.SelectedIndex = 0 Then
                    ' zmin is overwritten here with the terrain minimum height. This is safe
                    ' because the altitude band value was already used above and is reassigned
                    ' at the top of the next segment. Moving the pressure step after this block
                    ' would break it.
                    zmin = 1
                    al = 0.44
                ElseIf comboterreno_904.SelectedIndex = 1 Then
                    zmin = 2
                    al = 0.52
                ElseIf comboterreno_904.SelectedIndex = 2 Then
                    zmin = 5
                    al = 0.61
                ElseIf comboterreno_904.SelectedIndex = 3 Then
                    zmin = 10
                    al = 0.67
                Else
                End If

                ' Lzs uses zs, raised to the terrain zmin when zs is below it. Example for index 1
                ' (al = 0.52) with zs = 50: 300 * 0.25^0.52 ≈ 145.9 m. For index 3 with zs = 1,
                ' zmin = 10 is used instead: 300 * 0.05^0.67 ≈ 40.3 m.
                If zs >= zmin Then
                    Lzs = 300 * (zs / 200) ^ al
                Else
                    Lzs = 300 * (zmin / 200) ^ al
                End If

                ' Lzs is held in meters, and only the US line converts it for display.
                If gallalia_main.unidades = "MKS" Then
                    Me.txtres_904.AppendText("Length scale of turbulence Lzs [m] = " & Format(Lzs, "###,###,##0.00"))
                    Me.txtres_904.AppendText(vbCrLf)
                ElseIf gallalia_main.unidades = "US" Then
                    Me.txtres_904.AppendText("Length scale of turbulence Lzs [ft] = " & Format(Lzs / 0.3048, "###,###,##0.00"))
                    Me.txtres_904.AppendText(vbCrLf)
                ElseIf gallalia_main.unidades = "SI" Then
                    Me.txtres_904.AppendText("Length scale of turbulence Lzs [m] = " & Format(Lzs / 1.0, "###,###,##0.00"))
                    Me.txtres_904.AppendText(vbCrLf)
                Else
                End If

                ' Lzs is always positive here, so B^2 lies in (0, 1] and equals 1 when b + h is 0.
                ' Example: b = 20, h = 30 and Lzs = 145.9 give (50 / 145.9)^0.63 ≈ 0.509, so B^2 =
                ' 1 / (1 + 0.458) ≈ 0.686.
                B2 = 1 / (1 + 0.9 * ((b + h) / Lzs) ^ 0.63)
                Me.txtres_904.AppendText("Background response factor B^2 = " & Format(B2, "###,###,##0.00"))
                Me.txtres_904.AppendText(vbCrLf)

                ' cup and alphap follow the same terrain index. Example for index 1 with zs = 50:
                ' F'rz = 0.702 * 5^0.16 ≈ 0.908.
                If comboterreno_904.SelectedIndex = 0 Then
                    cup = 1.17
                    alphap = 0.12
                ElseIf comboterreno_904.SelectedIndex = 1 Then
                    cup = 1.0
                    alphap = 0.16
                ElseIf comboterreno_904.SelectedIndex = 2 Then
                    cup = 0.77
                    alphap = 0.21
                ElseIf comboterreno_904.SelectedIndex = 3 Then
                    cup = 0.55
                    alphap = 0.29
                Else
                End If
                ' F'rz is taken at zs and held constant at or below 10 m, the same way Frz is.
                If zs <= 10 Then
                    Frz_ = 0.702 * cup
                Else
                    Frz_ = 0.702 * cup * (zs / 10) ^ alphap
                End If
                Me.txtres_904.AppendText("Exposure coefficient for mean wind speed F'rz = " & Format(Frz_, "###,###,##0.00"))
                Me.txtres_904.AppendText(vbCrLf)

                ' Converts km/h to m/s by 1000/3600. Example: 150 km/h with FT = 1 and F'rz =
                ' 0.702 (terrain 2, zs ≤ 10 m) gives ≈ 29.25 m/s.
                VD_ = ft * Frz_ * (1000 / (60 * 60)) * vel_kmhr
                ' VD_ is in m/s. It is multiplied by 3.6 for km/h and by 2.23694 for mph only when
                ' printed.
                If gallalia_main.unidades = "MKS" Then
                    Me.txtres_904.AppendText("Mean wind speed V'D(zs) [km/hr] = " & Format(VD_ * (60 * 60 / 1000), "###,###,##0.00"))
                    Me.txtres_904.AppendText(vbCrLf)
                ElseIf gallalia_main.unidades = "US" Then
                    Me.txtres_904.AppendText("Mean wind speed V'D(zs) [mph] = " & Format(VD_ * 2.23694, "###,###,##0.00"))
                    Me.txtres_904.AppendText(vbCrLf)
                ElseIf gallalia_main.unidades = "SI" Then
                    Me.txtres_904.AppendText("Mean wind speed V'D(zs) [m/s] = " & Format(VD_, "###,###,##0.00"))
                    Me.txtres_904.AppendText(vbCrLf)
                Else
                End If

                ' When the reduced frequency is zero or negative (h or f1 is 0), the admittance is
                ' set to 1 instead of evaluating 1/η. Example: h = 30, f1 = 1 and VD_ = 29.25 give
                ' ηh ≈ 4.72, so Rh ≈ 0.212 - 0.022 ≈ 0.190.
                etah = 4.6 * h * f1 / VD_
                If etah > 0 Then
                    Rh = 1 / etah - 1 / (2 * etah ^ 2) * (1 - (Math.E ^ (-2 * etah)))
                Else
                    Rh = 1
                End If
                Me.txtres_904.AppendText("Reduced frequency ηh = " & Format(etah, "###,###,##0.00"))
                Me.txtres_904.AppendText(vbCrLf)
                Me.txtres_904.AppendText("Aerodynamic admittance function Rh = " & Format(Rh, "###,###,##0.00"))
                Me.txtres_904.AppendText(vbCrLf)

                ' Uses the same admittance formula as Rh, with b in place of h.
                etab = 4.6 * b * f1 / VD_
                If etab > 0 Then
                    Rb = 1 / etab - 1 / (2 * etab ^ 2) * (1 - (Math.E ^ (-2 * etab)))
                Else
                    Rb = 1
                End If
                Me.txtres_904.AppendText("Reduced frequency ηb = " & Format(etab, "###,###,##0.00"))
                Me.txtres_904.AppendText(vbCrLf)
                Me.txtres_904.AppendText("Aerodynamic admittance function Rb = " & Format(Rb, "###,###,##0.00"))
                Me.txtres_904.AppendText(vbCrLf)

                ' Example: f1 = 1, Lzs = 145.9 and VD_ = 29.25 give etaL ≈ 4.99, so SL = 6.8 *
                ' 4.99 / 51.9^(5/3) ≈ 0.047. SL is 0 when f1 is 0.
                etaL = f1 * Lzs / VD_
                SL = 6.8 * etaL / (1 + 10.2 * etaL) ^ (5 / 3)
                Me.txtres_904.AppendText("Wind power density SL = " & Format(SL, "###,###,##0.00"))
                Me.txtres_904.AppendText(vbCrLf)

                ' This divides by 4 * damping ratio, which is why the damping ratio was required
                ' to be strictly positive when the input was read.
                RR = Math.PI / (4 * amort) * SL * Rh * Rb
                Me.txtres_904.AppendText("Resonant response factor R^2 = " & Format(RR, "###,###,##0.00"))
                Me.txtres_904.AppendText(vbCrLf)

                ' Here z0 holds f1 scaled by sqrt(R^2 / (B^2 + R^2)) and feeds only the peak
                ' factor. The same variable is overwritten with the terrain roughness length
                ' below, so kp must be computed before that block.
                z0 = f1 * Math.Sqrt(RR / (B2 + RR))
                ' The floor of 0.08 keeps z0 * 600 at 48 or more, so the logarithm stays above 3.8
                ' and both square roots are real. At the floor kp ≈ 2.78 + 0.22 ≈ 2.998, which the
                ' check below raises to exactly 3. With z0 = 1 the result is kp ≈ 3.58 + 0.17 ≈
                ' 3.75.
                If z0 < 0.08 Then
                    z0 = 0.08
                Else
                End If
                kp = Math.Sqrt(2 * Math.Log(z0 * 600)) + 0.6 / Math.Sqrt(2 * Math.Log(z0 * 600))
                If kp < 3 Then
                    kp = 3
                Else
                End If

                Me.txtres_904.AppendText("Peak factor kp = " & Format(kp, "###,###,##0.00"))
                Me.txtres_904.AppendText(vbCrLf)

                ' The same variable z0 now takes the terrain value, along with Als for the upper
                ' Iv branch. Example for index 1 with zs = 50: Iv = 0.19 * 5^-0.16 ≈ 0.147.
                If comboterreno_904.SelectedIndex = 0 Then
                    z0 = 0.01
                    Als = 0.15
                ElseIf comboterreno_904.SelectedIndex = 1 Then
                    z0 = 0.05
                    Als = 0.19
                ElseIf comboterreno_904.SelectedIndex = 2 Then
                    z0 = 0.3
                    Als = 0.29
                ElseIf comboterreno_904.SelectedIndex = 3 Then
                    z0 = 1.0
                    Als = 0.43
                Else
                End If
                ' This uses the terrain zmin set above, not the altitude band. Terrain 2
                ' example: zmin = 2 and z0 = 0.05, so Iv = 1 / ln(40) ≈ 0.271.
                If zs <= zmin Then
                    Iv = 1 / Math.Log(zmin / z0)
                Else
                    Iv = Als * (zs / 10) ^ (-alphap)
                End If

                Me.txtres_904.AppendText("Intensity of turbulence Ivzs = " & Format(Iv, "###,###,##0.00"))
                Me.txtres_904.AppendText(vbCrLf)

                ' FAD = (1 + 2 kp Iv sqrt(B^2 + R^2)) / (1 + 7 Iv). It multiplies the static
                ' pressure qz below.
                FADs = (1 + 2 * kp * Iv * Math.Sqrt(B2 + RR)) / (1 + 7 * Iv)
                Me.txtres_904.AppendText("Dynamic amplification factor FAD = " & Format(FADs, "###,###,##0.00"))
                Me.txtres_904.AppendText(vbCrLf)
            Else
                ' Without the dynamic option, FAD is 1 and qz is the plain static value.
                FADs = 1
            End If

            ' qz is in kg/m2 with the speed in km/h. Example: FAD = 1, G ≈ 0.933, FT = 1, Frz = 1
            ' (index 1, z ≤ 10) and 150 km/h give 0.0048 * 0.933 * 22500 ≈ 100.8 kg/m2. The
            ' display then divides by 4.88243 (≈ 20.6 lb/ft2) or by 0.101972 (≈ 988 Pa).
            qz = FADs * 0.0048 * GG * (ft * Frz * vel_kmhr) ^ 2

            If gallalia_main.unidades = "MKS" Then
                Me.txtres_904.AppendText("Velocity pressure qz [kg/m2] = " & Format(qz, "###,###,##0.00"))
                Me.txtres_904.AppendText(vbCrLf)
                Me.txtres_904.AppendText(vbCrLf)
            ElseIf gallalia_main.unidades = "US" Then
                Me.txtres_904.AppendText("Velocity pressure qz [lb/ft2] = " & Format(qz / 4.88243, "###,###,##0.00"))
                Me.txtres_904.AppendText(vbCrLf)
                Me.txtres_904.AppendText(vbCrLf)
            ElseIf gallalia_main.unidades = "SI" Then
                Me.txtres_904.AppendText("Velocity pressure qz [Pa] = " & Format(qz / 0.101972, "###,###,##0.00"))
                Me.txtres_904.AppendText(vbCrLf)
                Me.txtres_904.AppendText(vbCrLf)
            Else
            End If

            ' grid2_904 stores two-decimal strings in display units, and both the plot and the
            ' saved file read these strings back, so they carry that rounding. The row added after
            ' each write keeps one blank row trailing, which the Rows.Count - 2 bounds below rely
            ' on.
            If gallalia_main.unidades = "MKS" Then
                grid2_904(ii, 0) = Format(z, "###,###,##0.00")
                grid2_904(ii, 1) = Format(qz, "###,###,##0.00")
            ElseIf gallalia_main.unidades = "US" Then
                grid2_904(ii, 0) = Format(z / 0.3048, "###,###,##0.00")
                grid2_904(ii, 1) = Format(qz / 4.88243, "###,###,##0.00")
            ElseIf gallalia_main.unidades = "SI" Then
                grid2_904(ii, 0) = Format(z / 1, "###,###,##0.00")
                grid2_904(ii, 1) = Format(qz / 0.101972, "###,###,##0.00")
            Else
            End If
            grid2_904.Rows.Add()
        Next ii

        'Gráficas
        Dim i2 As Integer
        Dim npts As Integer
        Dim X2() As Double
        Dim Y2() As Double

        ' npts equals the number of segments. With no segments the arrays are redimensioned to an
        ' upper bound of -1, which makes them empty.
        npts = grid2_904.Rows.Count - 2

        ReDim X2(npts - 1)
        ReDim Y2(npts - 1)
        ' qz goes to X and height to Y, so height runs up the vertical axis, matching the axis
        ' captions set earlier.
        For i2 = 0 To npts - 1
            X2(i2) = grid2_904(i2 + 1, 1)
            Y2(i2) = grid2_904(i2 + 1, 0)
        Next i2

        ds1_904.X.CopyDataIn(X2)
        ds1_904.Y.CopyDataIn(Y2)
        ds1_904.SymbolStyle.Color = Color.DodgerBlue
        ds1_904.SymbolStyle.Shape = C1.Win.C1Chart.SymbolShapeEnum.Box
        ds1_904.SymbolStyle.Size = 3
        ds1_904.LineStyle.Color = Color.DodgerBlue
        ds1_904.LineStyle.Pattern = C1.Win.C1Chart.LinePatternEnum.Solid
        ds1_904.LineStyle.Thickness = 1


        txtres_904.AppendText(vbCrLf)
        txtres_904.SelectionFont = New Font(txtres_904.Font, FontStyle.Bold)
        txtres_904.AppendText("<<<Calculation note>>>")
        txtres_904.AppendText(vbCrLf)
        txtres_904.AppendText(vbCrLf)
        txtres_904.AppendText(vbCrLf)
        txtres_904.AppendText("Gallalia SDS - Tools MX " & gallalia_main.version & ", All rights reserved @ RENRETRO " & gallalia_main.version)
        txtres_904.AppendText(vbCrLf)
        txtres_904.AppendText("Design: Wind loads, Type: N/A, Code: CFE 2008")
        txtres_904.AppendText(vbCrLf)
        txtres_904.AppendText("Description: N/A")
        txtres_904.AppendText(vbCrLf)
        txtres_904.AppendText(vbCrLf)

        ' The entry data repeats the raw text as typed, in display units, not the converted values
        ' used in the calculation.
        txtres_904.AppendText("Entry data")
        txtres_904.AppendText(vbCrLf)
        txtres_904.AppendText(vbCrLf)

        txtres_904.AppendText("Structure")
        txtres_904.AppendText(vbCrLf)
        txtres_904.AppendText(Label1.Text & " = " & txthm_904.Text & vbCrLf)
        If gallalia_main.unidades = "MKS" Then
            txtres_904.AppendText("Ambient temperature τ [°C] = " & txttemp_904.Text & vbCrLf)
        ElseIf gallalia_main.unidades = "US" Then
            txtres_904.AppendText("Ambient temperature τ [°F] = " & txttemp_904.Text & vbCrLf)
        ElseIf gallalia_main.unidades = "SI" Then
            txtres_904.AppendText("Ambient temperature τ [°C] = " & txttemp_904.Text & vbCrLf)
        Else
        End If
        ' Label3 supplies the terrain caption and comboterreno_904.Text the chosen entry; the
        ' topographic factor prints whatever text the combo shows.
        txtres_904.AppendText(Label3.Text & " = " & comboterreno_904.Text & vbCrLf)
        txtres_904.AppendText("Topographic factor FT = " & comboft_904.Text & vbCrLf)
        If gallalia_main.unidades = "MKS" Then
            txtres_904.AppendText("Wind speed VR [km/hr] = " & txtvel_904.Text & vbCrLf)
        ElseIf gallalia_main.unidades = "US" Then
            txtres_904.AppendText("Wind speed VR [mph] = " & txtvel_904.Text & vbCrLf)
        ElseIf gallalia_main.unidades = "SI" Then
            txtres_904.AppendText("Wind speed VR [m/s] = " & txtvel_904.Text & vbCrLf)
        Else
        End If

        txtres_904.AppendText(vbCrLf)
        If check2_904.Checked = True Then
            txtres_904.AppendText("Dynamic amplification = YES" & vbCrLf)
            If gallalia_main.unidades = "MKS" Then
                txtres_904.AppendText("Dimension b (normal to wind) [m] = " & txtb_904.Text & vbCrLf)
                txtres_904.AppendText("Dimension d (parallel to wind) [m] = " & txtd_904.Text & vbCrLf)
            ElseIf gallalia_main.unidades = "US" Then
                txtres_904.AppendText("Dimension b (normal to wind) [ft] = " & txtb_904.Text & vbCrLf)
                txtres_904.AppendText("Dimension d (parallel to wind) [ft] = " & txtd_904.Text & vbCrLf)
            ElseIf gallalia_main.unidades = "SI" Then
                txtres_904.AppendText("Dimension b (normal to wind) [m] = " & txtb_904.Text & vbCrLf)
                txtres_904.AppendText("Dimension d (parallel to wind) [m] = " & txtd_904.Text & vbCrLf)
            Else
            End If
            txtres_904.AppendText(Label8.Text & " = " & txth_904.Text & vbCrLf)
            If gallalia_main.unidades = "MKS" Then
                txtres_904.AppendText("Reference height zs [m] = " & txtzs_904.Text & vbCrLf)
            ElseIf gallalia_main.unidades = "US" Then
                txtres_904.AppendText("Reference height zs [ft] = " & txtzs_904.Text & vbCrLf)
            ElseIf gallalia_main.unidades = "SI" Then
                txtres_904.AppendText("Reference height zs [m] = " & txtzs_904.Text & vbCrLf)
            Else
            End If
            txtres_904.AppendText("Natural frequency f1 [Hz] = " & txtf1_904.Text & vbCrLf)
            txtres_904.AppendText(Label11.Text & " = " & txtamort_904.Text & vbCrLf)
        Else
            txtres_904.AppendText("Dynamic amplification = NO" & vbCrLf)
        End If

        txtres_904.AppendText(vbCrLf)
        txtres_904.AppendText("Segments")
        txtres_904.AppendText(vbCrLf)
        txtres_904.AppendText(vbCrLf)

        ' The segment list repeats grid1_904 row for row, header included, as raw grid text.
        Me.txtres_904.AppendText(grid1_904(0, 0) & ", " & grid1_904(0, 1))
        Me.txtres_904.AppendText(vbCrLf)
        Dim i As Integer
        For i = 1 To grid1_904.Rows.Count - 2
            Me.txtres_904.AppendText(grid1_904(i, 0) & ", " & grid1_904(i, 1))
            Me.txtres_904.AppendText(vbCrLf)
        Next i
        Me.txtres_904.AppendText(vbCrLf)

        ' A green icon and Available are set only here. The change handlers later turn them yellow
        ' and Obsolete.
        Me.RibbonButton1.SmallImage = My.Resources.Resource1.results_green
        Me.RibbonLabel1.Text = "Results: Available"

        Exit Sub

        'Errores
errordatos:
        ' This branch is reached only from a failed conversion between the two On Error
        ' statements, and the status stays Not available.
        MessageBox.Show("Data entry error!", "Gallalia " & gallalia_main.version, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Exit Sub
' This catches any failure after the input is read; results stay Not available.
errorprograma:
        MessageBox.Show("Program error, please report!", "Gallalia " & gallalia_main.version, MessageBoxButtons.OK, MessageBoxIcon.Error)
        Exit Sub
    End Sub

    ''' <summary>
    ''' Clears the clipboard on every click. If column 1 is in the selection, the row's height is
    ''' loaded into txtz_904 and the row becomes the target for edit and delete. Otherwise txtz_904
    ''' is emptied and selectrow1_904 keeps its value, so delete then removes the last row.
    ''' </summary>
    Private Sub Grid1_904_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles grid1_904.Click
        System.Windows.Forms.Clipboard.Clear()
        If grid1_904.Selection.ContainsCol(1) Then
            selectrow1_904 = grid1_904.RowSel
            txtz_904.Text = grid1_904(grid1_904.RowSel, 1)
        Else
            txtz_904.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Writes the row number and height into the blank row n1_904, then adds a new blank row below
    ''' it. selectrow1_904 follows to the new blank row, so edit does nothing until a row is
    ''' clicked. A non-numeric entry jumps to errordatos before the grid is touched. Clearing
    ''' txtz_904 afterwards fires its TextChanged handler, which marks Available results as
    ''' Obsolete.
    ''' </summary>
    Private Sub Btnadd_904_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnadd_904.Click
        On Error GoTo errordatos

        Dim z As Double

        If txtz_904.Text = "" Then
            txtz_904.BackColor = Color.Red
            Exit Sub
        End If

        z = txtz_904.Text
        If z < 0 Then
            txtz_904.BackColor = Color.GreenYellow
            Exit Sub
        End If

        grid1_904(n1_904, 0) = n1_904
        grid1_904(n1_904, 1) = z

        n1_904 = n1_904 + 1
        selectrow1_904 = n1_904
        grid1_904.Rows.Add()
        txtz_904.Text = ""
        txtz_904.Focus()
        Exit Sub

errordatos:
        MessageBox.Show("Data entry error!", "Gallalia " & gallalia_main.version, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
    End Sub

    ''' <summary>
    ''' Has two modes chosen by txtz_904: empty removes the last data row, and non-empty removes the
    ''' selected row by shifting the heights below it up. Both modes end by shrinking the grid by
    ''' one row and decrementing n1_904.
    ''' </summary>
    Private Sub Btndel_904_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btndel_904.Click
        Dim i As Integer
        Dim a As Integer
        Dim ii As Integer

        ' n1_904 = 1 means there are no data rows to remove.
        If n1_904 = 1 Then
            MessageBox.Show("Error: table beginning!", "Gallalia " & gallalia_main.version, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        Else

        End If

        ' The last data row is blanked, and the row-count cut below drops the old blank row, so
        ' the blanked row becomes the new entry row.
        If txtz_904.Text = "" Then
            grid1_904(n1_904 - 1, 0) = ""
            grid1_904(n1_904 - 1, 1) = ""
        Else

            ' selectrow1_904 must lie among the data rows. When it still equals n1_904, such as
            ' right after an add, the search fails and the message is shown without changing
            ' anything.
            For i = 1 To grid1_904.Rows.Count - 2
                If i = selectrow1_904 Then
                    GoTo hay
                Else

                End If
            Next i
            MessageBox.Show("Case does not exists!", "Gallalia " & gallalia_main.version, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub

' Shifts the heights below the selected row up by one. Column 0 numbering stays 1 to n, and the
' last data row's number is cleared after the loop.
hay:         grid1_904(i, 1) = ""
            ' Example: heights 5, 10 and 15 in rows 1–3 with row 2 selected (Rows.Count = 5). The
            ' loop runs once and copies 15 into row 2, row 3 is then blanked, and the count drops
            ' to 4, leaving 5 and 15 with row 3 as the blank row.
            a = i
            ii = i
            For i = 1 To (grid1_904.Rows.Count - 2 - ii)
                grid1_904(a, 1) = grid1_904(ii + i, 1)
                a = a + 1
            Next i
            grid1_904(a, 0) = ""
            grid1_904(a, 1) = ""

        End If

        ' selectrow1_904 returns to the blank row, so a further non-empty delete needs a new
        ' click.
        n1_904 = n1_904 - 1
        selectrow1_904 = n1_904
        grid1_904.Rows.Count = grid1_904.Rows.Count - 1

        If RibbonLabel1.Text = "Results: Available" Then
            Me.RibbonButton1.SmallImage = My.Resources.Resource1.results_yellow
            Me.RibbonLabel1.Text = "Results: Obsolete"
        Else

        End If

    End Sub

    ''' <summary>
    ''' Overwrites only the height of selectrow1_904; the row number in column 0 is left as it is.
    ''' It exits silently while selectrow1_904 equals n1_904, meaning no row has been picked since
    ''' the last add, delete or clear.
    ''' </summary>
    Private Sub Btnedit_904_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnedit_904.Click
        On Error GoTo errordatos

        Dim z As Double

        If txtz_904.Text = "" Then
            txtz_904.BackColor = Color.Red
            Exit Sub
        End If

        z = txtz_904.Text
        If z < 0 Then
            txtz_904.BackColor = Color.GreenYellow
            Exit Sub
        End If

        If selectrow1_904 = n1_904 Then
            Exit Sub
        Else

        End If

        grid1_904(selectrow1_904, 1) = z
        txtz_904.Text = ""
        txtz_904.Focus()
        Exit Sub
errordatos:
        MessageBox.Show("Data entry error!", "Gallalia " & gallalia_main.version, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

    End Sub

    ''' <summary>
    ''' Returns grid1_904 to a header plus one blank row and resets both counters. grid2_904 and the
    ''' chart keep the last results, which is why the status is only downgraded.
    ''' </summary>
    Private Sub Btnclt_904_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnclt_904.Click
        grid1_904.Rows.Count = 2
        grid1_904(1, 0) = ""
        grid1_904(1, 1) = ""
        n1_904 = 1
        selectrow1_904 = n1_904

        If RibbonLabel1.Text = "Results: Available" Then
            Me.RibbonButton1.SmallImage = My.Resources.Resource1.results_yellow
            Me.RibbonLabel1.Text = "Results: Obsolete"
        Else

        End If
    End Sub

    ''' <summary>
    ''' Each input handler below follows this pattern. A white background clears the red or
    ''' GreenYellow marking, and Available becomes Obsolete. Because the test compares the exact
    ''' label text, Not available and Obsolete stay as they are.
    ''' </summary>
    Private Sub Txthm_904_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txthm_904.TextChanged
        txthm_904.BackColor = Color.White

        If RibbonLabel1.Text = "Results: Available" Then
            Me.RibbonButton1.SmallImage = My.Resources.Resource1.results_yellow
            Me.RibbonLabel1.Text = "Results: Obsolete"
        Else

        End If
    End Sub

    Private Sub Txttemp_904_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txttemp_904.TextChanged
        txttemp_904.BackColor = Color.White

        If RibbonLabel1.Text = "Results: Available" Then
            Me.RibbonButton1.SmallImage = My.Resources.Resource1.results_yellow
            Me.RibbonLabel1.Text = "Results: Obsolete"
        Else

        End If
    End Sub

    ''' <summary>
    ''' A terrain change is handled like a text change.
    ''' </summary>
    Private Sub Comboterreno_904_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles comboterreno_904.SelectedIndexChanged
        comboterreno_904.BackColor = Color.White

        If RibbonLabel1.Text = "Results: Available" Then
            Me.RibbonButton1.SmallImage = My.Resources.Resource1.results_yellow
            Me.RibbonLabel1.Text = "Results: Obsolete"
        Else

        End If
    End Sub

    ''' <summary>
    ''' List picks and typed text both clear the marking, since the factor can come from either one
    ''' depending on check1_904.
    ''' </summary>
    Private Sub Comboft_904_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles comboft_904.SelectedIndexChanged
        comboft_904.BackColor = Color.White

        If RibbonLabel1.Text = "Results: Available" Then
            Me.RibbonButton1.SmallImage = My.Resources.Resource1.results_yellow
            Me.RibbonLabel1.Text = "Results: Obsolete"
        Else

        End If
    End Sub

    Private Sub comboft_904_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles comboft_904.TextChanged
        comboft_904.BackColor = Color.White

        If RibbonLabel1.Text = "Results: Available" Then
            Me.RibbonButton1.SmallImage = My.Resources.Resource1.results_yellow
            Me.RibbonLabel1.Text = "Results: Obsolete"
        Else

        End If
    End Sub

    ''' <summary>
    ''' Checked switches the combo to free entry by removing the list entries and blanking the text.
    ''' Unchecked adds the two list values back and shows 0.9. The calculation reads the typed text
    ''' only in the checked mode and the list position otherwise.
    ''' </summary>
    Private Sub Check1_904_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles check1_904.CheckedChanged
        If check1_904.Checked = True Then
            comboft_904.Items.Clear()
            comboft_904.Text = ""
        Else
            comboft_904.Items.Add("0.9")
            comboft_904.Items.Add("1.0")
            comboft_904.Text = "0.9"
        End If

        If RibbonLabel1.Text = "Results: Available" Then
            Me.RibbonButton1.SmallImage = My.Resources.Resource1.results_yellow
            Me.RibbonLabel1.Text = "Results: Obsolete"
        Else

        End If
    End Sub

    Private Sub Txtvel_904_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtvel_904.TextChanged
        txtvel_904.BackColor = Color.White

        If RibbonLabel1.Text = "Results: Available" Then
            Me.RibbonButton1.SmallImage = My.Resources.Resource1.results_yellow
            Me.RibbonLabel1.Text = "Results: Obsolete"
        Else

        End If
    End Sub

    ''' <summary>
    ''' Enables or disables the six inputs that the calculation reads only when this box is checked.
    ''' </summary>
    Private Sub Check2_904_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles check2_904.CheckedChanged
        If check2_904.Checked = True Then
            txtb_904.Enabled = True
            txtd_904.Enabled = True
            txth_904.Enabled = True
            txtzs_904.Enabled = True
            txtf1_904.Enabled = True
            txtamort_904.Enabled = True
        Else
            txtb_904.Enabled = False
            txtd_904.Enabled = False
            txth_904.Enabled = False
            txtzs_904.Enabled = False
            txtf1_904.Enabled = False
            txtamort_904.Enabled = False
        End If

        If RibbonLabel1.Text = "Results: Available" Then
            Me.RibbonButton1.SmallImage = My.Resources.Resource1.results_yellow
            Me.RibbonLabel1.Text = "Results: Obsolete"
        Else

        End If
    End Sub

    Private Sub Txtb_904_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtb_904.TextChanged
        txtb_904.BackColor = Color.White

        If RibbonLabel1.Text = "Results: Available" Then
            Me.RibbonButton1.SmallImage = My.Resources.Resource1.results_yellow
            Me.RibbonLabel1.Text = "Results: Obsolete"
        Else

        End If
    End Sub

    Private Sub Txtd_904_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtd_904.TextChanged
        txtd_904.BackColor = Color.White

        If RibbonLabel1.Text = "Results: Available" Then
            Me.RibbonButton1.SmallImage = My.Resources.Resource1.results_yellow
            Me.RibbonLabel1.Text = "Results: Obsolete"
        Else

        End If
    End Sub

    Private Sub Txth_904_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txth_904.TextChanged
        txth_904.BackColor = Color.White

        If RibbonLabel1.Text = "Results: Available" Then
            Me.RibbonButton1.SmallImage = My.Resources.Resource1.results_yellow
            Me.RibbonLabel1.Text = "Results: Obsolete"
        Else

        End If
    End Sub

    Private Sub Txtzs_904_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtzs_904.TextChanged
        txtzs_904.BackColor = Color.White

        If RibbonLabel1.Text = "Results: Available" Then
            Me.RibbonButton1.SmallImage = My.Resources.Resource1.results_yellow
            Me.RibbonLabel1.Text = "Results: Obsolete"
        Else

        End If
    End Sub

    Private Sub Txtf1_904_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtf1_904.TextChanged
        txtf1_904.BackColor = Color.White

        If RibbonLabel1.Text = "Results: Available" Then
            Me.RibbonButton1.SmallImage = My.Resources.Resource1.results_yellow
            Me.RibbonLabel1.Text = "Results: Obsolete"
        Else

        End If
    End Sub

    Private Sub Txtamort_904_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtamort_904.TextChanged
        txtamort_904.BackColor = Color.White

        If RibbonLabel1.Text = "Results: Available" Then
            Me.RibbonButton1.SmallImage = My.Resources.Resource1.results_yellow
            Me.RibbonLabel1.Text = "Results: Obsolete"
        Else

        End If
    End Sub

    ''' <summary>
    ''' A change to the height entry box also marks Available results as Obsolete, even though the
    ''' height list itself changes only through the grid buttons.
    ''' </summary>
    Private Sub Txtz_904_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtz_904.TextChanged
        txtz_904.BackColor = Color.White

        If RibbonLabel1.Text = "Results: Available" Then
            Me.RibbonButton1.SmallImage = My.Resources.Resource1.results_yellow
            Me.RibbonLabel1.Text = "Results: Obsolete"
        Else

        End If
    End Sub

    ''' <summary>
    ''' Passes bitmap format to the chart's SaveImage; the result text and grids are not involved.
    ''' </summary>
    Private Sub Btncopy_904_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btncopy_904.Click
        Me.chart1_904.SaveImage(System.Drawing.Imaging.ImageFormat.Bmp)
    End Sub

    ''' <summary>
    ''' A cancelled dialog exits before the error handler is set. The file gets one line per
    ''' grid2_904 data row, height and qz separated by two spaces, as the same two-decimal strings
    ''' in display units. The whole text is built in memory and written with a single Write call.
    ''' </summary>
    Private Sub Btnsave_904_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnsave_904.Click
        Dim path As String
        Dim sfd As New SaveFileDialog()

        sfd.Title = "Gallalia " & gallalia_main.version & " - Save file"
        sfd.Filter = ("Text files (*.txt)|*.txt|All files (*.*)|*.*")
        sfd.OverwritePrompt = True
        sfd.CheckFileExists = False
        If sfd.ShowDialog() = Windows.Forms.DialogResult.OK Then
            path = sfd.FileName
        Else
            Exit Sub
        End If

        On Error GoTo errorarchivos

        Dim objWriter As New System.IO.StreamWriter(path)
        Dim linea As String = ""
        Dim i As Integer
        For i = 1 To grid2_904.Rows.Count - 2
            linea = linea & grid2_904(i, 0) & "  " & grid2_904(i, 1) & ControlChars.NewLine
        Next i
        objWriter.Write(linea)
        objWriter.Close()

        MessageBox.Show("File successfully saved!", "Gallalia " & gallalia_main.version, MessageBoxButtons.OK, MessageBoxIcon.Information)

        Exit Sub
errorarchivos:
        ' Closes the writer if it was opened, whatever its last flush does.
        On Error GoTo -1
        On Error Resume Next
        objWriter.Close()
        MessageBox.Show("File error!", "Gallalia " & gallalia_main.version, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
    End Sub

    Private Sub RibbonButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RibbonButton2.Click

    End Sub

    ''' <summary>
    ''' Selects the entire results text, notes included, and puts it on the clipboard.
    ''' </summary>
    Private Sub RibbonButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RibbonButton3.Click
        Me.txtres_904.Select(0, Me.txtres_904.TextLength)
        Me.txtres_904.Copy()
    End Sub

End Class
