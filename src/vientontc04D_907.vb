' Computes a wind velocity-pressure profile qz over a user-built list of heights and shows it
' three ways: as a text report, as a results table and as a chart. Heights go into grid1 through
' the add, edit, delete and clear buttons, which share n1_907 (the next free row) and
' selectrow1_907 (the picked row). The calculate button validates the combos and optional text
' boxes and converts the input to metres and metres per second. It then loops over the grid1 rows,
' writing each segment's factors to txtres_907 and its z and qz to grid2_907, and fills the chart
' series ds1_907 from grid2. RibbonLabel1's text holds the result state: calculation sets it to
' Not available and, after a completed run, to Available. The change handlers of the combos, check
' boxes and text boxes, plus delete and clear, turn Available into Obsolete.
Option Explicit On
Public Class vientontc04D_907

    ''' <summary>
    ''' Holds the grid1 row where the next segment will be written. It is 1 on an empty table
    ''' because row 0 is the header, add raises it and delete and clear lower or reset it, so the
    ''' number of stored segments is n1_907 - 1.
    ''' </summary>
    Public n1_907 As Integer '' Variable nº columnas de la tabla (grid1)
    ''' <summary>
    ''' Row last picked in grid1 for edit or delete. When it equals n1_907 it points at the trailing
    ''' empty row, which edit ignores and delete reports as a missing case. Add, delete and clear
    ''' set it that way, so a row has to be clicked again before the next edit.
    ''' </summary>
    Public selectrow1_907 As Integer '' Variable de fila seleccionada en grid1.
    ''' <summary>
    ''' Single chart series, created again on load and at the start of every calculation. After a
    ''' run its X holds qz and its Y holds z, both taken from grid2.
    ''' </summary>
    Public ds1_907 As C1.Win.C1Chart.ChartDataSeries


    ''''''''''''''''''''''''''''''''''''
    '''''EVENTOS DE LOS CONTROLES'''''''
    '''''''''''''''''''''''''''''''''''''

    '' 1) Temporizador de la barra de progreso.

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' The bar grows 10 per tick until Value reaches Maximum, then the tick does nothing.
        ' Calculation resets Value to 0 and enables the timer, so the bar only animates after a
        ' run has started.
        If barra_907.Value <> barra_907.Maximum Then
            barra_907.Value += 10
        End If
    End Sub

    '' 2) Carga/Descarga del formulario.

    Private Sub Vientontc04D_907_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ''Establecer tema.
        Dim temas As String()
        temas = C1.Win.C1Themes.C1ThemeController.GetThemes
        ' gallalia_main.tema is used as an index into the GetThemes array.
        C1.Win.C1Themes.C1ThemeController.ApplyThemeToObject(tabdatos_907, C1.Win.C1Themes.C1ThemeController.GetThemeByName(temas(gallalia_main.tema), False))
        C1.Win.C1Themes.C1ThemeController.ApplyThemeToObject(grid1_907, C1.Win.C1Themes.C1ThemeController.GetThemeByName(temas(gallalia_main.tema), False))
        C1.Win.C1Themes.C1ThemeController.ApplyThemeToObject(grid2_907, C1.Win.C1Themes.C1ThemeController.GetThemeByName(temas(gallalia_main.tema), False))
        C1.Win.C1Themes.C1ThemeController.ApplyThemeToObject(C1StatusBar1, C1.Win.C1Themes.C1ThemeController.GetThemeByName(temas(gallalia_main.tema), False))

        '' Opciones del formulario.
        txtres_907.ReadOnly = True
        ' Placeholder shown until the first calculation, which clears the box before writing its
        ' report.
        txtres_907.AppendText("Results not available")
        txtres_907.AppendText(ControlChars.NewLine)

        '' Inicialización de las variables del grid.
        n1_907 = 1
        ' Starting selectrow1_907 equal to n1_907 means no stored row is picked, so edit does
        ' nothing until the user clicks a row.
        selectrow1_907 = n1_907

        '' Estableciendo grid.
        grid1_907(0, 0) = "#"
        ' Metric header by default. The US and SI branches further down write it again, and MKS
        ' keeps this one.
        grid1_907(0, 1) = "z [m]"

        '' Estableciendo la textbox.
        txtvel_907.Enabled = False
        ' The dynamic-amplification inputs start disabled. Check2_907_CheckedChanged enables them,
        ' and calculation reads them only while check2_907 is ticked.
        txtb_907.Enabled = False
        txtd_907.Enabled = False
        txth_907.Enabled = False
        txtf1_907.Enabled = False
        txtamort_907.Enabled = False


        '' Estableciendo el gráfico.
        chart1_907.ChartGroups(0).ChartData.SeriesList.Clear()
        ' Leaves exactly one empty series in the first chart group. Btncalc repeats this
        ' clear-and-add so each run plots a single series.
        ds1_907 = chart1_907.ChartGroups(0).ChartData.SeriesList.AddNewSeries()

        ' Axis captions follow the unit system. A unidades value other than the three leaves them
        ' unchanged.
        If gallalia_main.unidades = "MKS" Then
            chart1_907.ChartArea.AxisX.Text = "qz [kg/m2]"
            chart1_907.ChartArea.AxisY.Text = "z [m]"
        ElseIf gallalia_main.unidades = "US" Then
            chart1_907.ChartArea.AxisX.Text = "qz [lb/ft2]"
            chart1_907.ChartArea.AxisY.Text = "z [ft]"
        ElseIf gallalia_main.unidades = "SI" Then
            chart1_907.ChartArea.AxisX.Text = "qz [Pa]"
            chart1_907.ChartArea.AxisY.Text = "z [m]"
        Else
        End If

        '' Estableciendo grid2 (grid de resultados para el gráfico).
        If gallalia_main.unidades = "MKS" Then
            grid2_907(0, 0) = "z [m]"
            grid2_907(0, 1) = "qz [kg/m2]"
        ElseIf gallalia_main.unidades = "US" Then
            grid2_907(0, 0) = "z [ft]"
            grid2_907(0, 1) = "qz [lb/ft2]"
        ElseIf gallalia_main.unidades = "SI" Then
            grid2_907(0, 0) = "z [m]"
            grid2_907(0, 1) = "qz [Pa]"
        Else
        End If

        '' Estableciendo botones de la barra de estado.
        RibbonButton2.Enabled = False

        '' Estableciendo unidades.
        If gallalia_main.unidades = "MKS" Then
            ' The MKS branch only writes the unit label. The parameter labels and Label11 keep
            ' their existing captions, while US and SI replace them with feet or metre versions.
            RibbonLabel2.Text = "MKS"


        ElseIf gallalia_main.unidades = "US" Then

            RibbonLabel2.Text = "US"

            '' Parámetros
            Label5.Text = "Wind speed" & ControlChars.CrLf & "VR [mph]"
            Label6.Text = "Dimen. b [ft]" & ControlChars.CrLf & "(normal to wind)"
            Label7.Text = "Dimen. d [ft]" & ControlChars.CrLf & "(parallel to wind)"
            Label8.Text = "Height h [ft]"

            '' Estableciendo grid1 (grid de entrada para la tabla de segmentos).
            grid1_907(0, 0) = "#"
            grid1_907(0, 1) = "z [ft]"

            '' Perfiles
            Label11.Text = "z [ft]"

        ElseIf gallalia_main.unidades = "SI" Then
            RibbonLabel2.Text = "SI"

            '' Parámetros
            Label5.Text = "Wind speed" & ControlChars.CrLf & "VR [m/s]"
            Label6.Text = "Dimen. b [m]" & ControlChars.CrLf & "(normal to wind)"
            Label7.Text = "Dimen. d [m]" & ControlChars.CrLf & "(parallel to wind)"
            Label8.Text = "Height h [m]"

            '' Estableciendo grid1 (grid de entrada para la tabla de segmentos).
            grid1_907(0, 0) = "#"
            grid1_907(0, 1) = "z [m]"

            '' Perfiles
            Label11.Text = "z [m]"

        Else
        End If

    End Sub

    '' 3) Botón de calcular.

    Private Sub Btncalc_907_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btncalc_907.Click

        '' Entrada de datos

        '' Parámetros
        Dim vel_est_907 As Double
        Dim dimenb_907 As Double
        Dim dimend_907 As Double
        Dim h_907 As Double
        Dim f1_907 As Double
        Dim amort_907 As Double
        Dim grupo_907 As String
        Dim zona_907 As String
        Dim tipoterreno_907 As String
        Dim rugosidad_907 As String


        '' Perfiles
        Dim falfa_907 As Double
        Dim altura_907 As Double
        Dim alfa_907 As Double
        Dim lt_907 As Double

        Dim bt_907 As Double
        Dim ftr_907 As Double
        Dim ceexp_907 As Double
        Dim vel_h_907 As Double
        Dim resp_back_907 As Double
        Dim resp_int_907 As Double
        Dim factorsize_907 As Double
        Dim resp_res_907 As Double
        Dim ce_907 As Double
        Dim factordin_907 As Double
        Dim pres_vel_907 As Double
        '' Variables adicionales para calcular el gráfico (z - qz).
        Dim j1_907 As Integer = 0

        Dim i1_907 As Integer

        ' Clearing first means a run that stops on invalid input leaves only the bold header in
        ' the report.
        txtres_907.Text = ""  '' Borrado de la caja de resultados.
        txtres_907.SelectionFont = New System.Drawing.Font(txtres_907.Font, System.Drawing.FontStyle.Bold)
        txtres_907.AppendText("<<<Results>>>")
        txtres_907.AppendText(ControlChars.NewLine)
        txtres_907.AppendText(ControlChars.NewLine)
        txtres_907.AppendText(ControlChars.NewLine)

        ''''''BORRADO de la serieds en el chart''''''''
        chart1_907.ChartGroups(0).ChartData.SeriesList.Clear()
        ' A fresh series each run keeps the chart from stacking points from earlier calculations.
        ds1_907 = chart1_907.ChartGroups(0).ChartData.SeriesList.AddNewSeries()

        If gallalia_main.unidades = "MKS" Then
            chart1_907.ChartArea.AxisX.Text = "qz [kg/m2]"
            chart1_907.ChartArea.AxisY.Text = "z [m]"
        ElseIf gallalia_main.unidades = "US" Then
            chart1_907.ChartArea.AxisX.Text = "qz [lb/ft2]"
            chart1_907.ChartArea.AxisY.Text = "z [ft]"
        ElseIf gallalia_main.unidades = "SI" Then
            chart1_907.ChartArea.AxisX.Text = "qz [Pa]"
            chart1_907.ChartArea.AxisY.Text = "z [m]"
        Else
        End If
        ''''''''''''''''''''

        ''''''BORRADO de la grid en el chart''''''''

        grid2_907.Rows.Count = 2  '' Elimina todas las filas.
        grid2_907(1, 0) = ""
        grid2_907(1, 1) = ""  '' Para evitar que en la primera fila aparezcan "T"

        If gallalia_main.unidades = "MKS" Then
            grid2_907(0, 0) = "z [m]"
            grid2_907(0, 1) = "qz [kg/m2]"
        ElseIf gallalia_main.unidades = "US" Then
            grid2_907(0, 0) = "z [ft]"
            grid2_907(0, 1) = "qz [lb/ft2]"
        ElseIf gallalia_main.unidades = "SI" Then
            grid2_907(0, 0) = "z [m]"
            grid2_907(0, 1) = "qz [Pa]"
        Else
        End If

        ''''''''''''''''''''''''''''''''''''

        RibbonButton1.SmallImage = My.Resources.Resource1.results_white
        ' The state is lowered to Not available before any check. Only the end of a full run sets
        ' Available, so every early Exit Sub or error leaves this state in place.
        RibbonLabel1.Text = "Results: Not available"

        ' From here until the next On Error, a CDbl failure on non-numeric text jumps to
        ' errorhandler, which shows the data entry warning and exits.
        On Error GoTo errorhandler
        '' Parámetros.
        '' Sección del grupo.
        If combogrupo_907.SelectedIndex = 0 Then
            grupo_907 = "A"
        ElseIf combogrupo_907.SelectedIndex = 1 Then
            grupo_907 = "B"
        ElseIf combogrupo_907.SelectedIndex = 2 Then
            grupo_907 = "C"
        Else
            combogrupo_907.BackColor = Drawing.Color.Red
            tabdatos_907.SelectedIndex = 0
            Exit Sub
        End If

        '' Sección de la zona.
        If combozona_907.SelectedIndex = 0 Then
            zona_907 = "I"
        ElseIf combozona_907.SelectedIndex = 1 Then
            zona_907 = "II"
        Else
            combozona_907.BackColor = Drawing.Color.Red
            tabdatos_907.SelectedIndex = 0
            Exit Sub
        End If

        '' Sección del tipo de terreno.
        If comboterreno_907.SelectedIndex = 0 Then
            tipoterreno_907 = "T1"
        ElseIf comboterreno_907.SelectedIndex = 1 Then
            tipoterreno_907 = "T2"
        ElseIf comboterreno_907.SelectedIndex = 2 Then
            tipoterreno_907 = "T3"
        ElseIf comboterreno_907.SelectedIndex = 3 Then
            tipoterreno_907 = "T4"
        ElseIf comboterreno_907.SelectedIndex = 4 Then
            tipoterreno_907 = "T5"
        Else
            comboterreno_907.BackColor = Drawing.Color.Red
            tabdatos_907.SelectedIndex = 0
            Exit Sub
        End If

        '' Sección de la rugosidad.
        If comborugosidad_907.SelectedIndex = 0 Then
            rugosidad_907 = "R1"
        ElseIf comborugosidad_907.SelectedIndex = 1 Then
            rugosidad_907 = "R2"
        ElseIf comborugosidad_907.SelectedIndex = 2 Then
            rugosidad_907 = "R3"
        ElseIf comborugosidad_907.SelectedIndex = 3 Then
            rugosidad_907 = "R4"
        Else
            comborugosidad_907.BackColor = Drawing.Color.Red
            tabdatos_907.SelectedIndex = 0
            Exit Sub
        End If

        '' Velocidad de viento (en el caso de que se haya pulsado dicha opción).
        If check1_907.Checked = True Then
            ' The typed speed is used only while check1_907 is ticked. An empty box turns red and
            ' a negative value turns GreenYellow, and the box's TextChanged handler turns it white
            ' again.
            If txtvel_907.Text = "" Then
                txtvel_907.BackColor = Drawing.Color.Red
                tabdatos_907.SelectedIndex = 0
                Exit Sub
            Else
                ' Speed is first brought to km/h: MKS as typed, US mph × 1.60934 and SI m/s × 3.6.
                ' For example, 100 mph becomes 160.93 km/h and later 44.70 m/s after the division
                ' by 3.6. An unknown unit system leaves it at 0.
                If gallalia_main.unidades = "MKS" Then
                    vel_est_907 = CDbl(txtvel_907.Text)
                ElseIf gallalia_main.unidades = "US" Then
                    vel_est_907 = CDbl(txtvel_907.Text) * 1.60934
                ElseIf gallalia_main.unidades = "SI" Then
                    vel_est_907 = CDbl(txtvel_907.Text) * 3.6
                Else
                End If

                If vel_est_907 < 0 Then
                    txtvel_907.BackColor = Drawing.Color.GreenYellow
                    tabdatos_907.SelectedIndex = 0
                    Exit Sub
                End If
            End If

        Else
        End If

        '' Dimensiones b, d y altura h (en el caso de que se haya pulsado dicha opción).
        If check2_907.Checked = True Then
            If txtb_907.Text = "" Then
                txtb_907.BackColor = Drawing.Color.Red
                tabdatos_907.SelectedIndex = 0
                Exit Sub
            Else
                ' b, d and h are stored in metres. US values are multiplied by 0.3048, so 100 ft
                ' becomes 30.48 m, while SI and MKS pass through unchanged. Zero is accepted for b
                ' and d.
                If gallalia_main.unidades = "MKS" Then
                    dimenb_907 = CDbl(txtb_907.Text)
                ElseIf gallalia_main.unidades = "US" Then
                    dimenb_907 = CDbl(txtb_907.Text) * 0.3048
                ElseIf gallalia_main.unidades = "SI" Then
                    dimenb_907 = CDbl(txtb_907.Text) * 1.0
                Else
                End If

                If dimenb_907 < 0 Then
                    txtb_907.BackColor = Drawing.Color.GreenYellow
                    tabdatos_907.SelectedIndex = 0
                    Exit Sub
                End If
            End If

            If txtd_907.Text = "" Then
                txtd_907.BackColor = Drawing.Color.Red
                tabdatos_907.SelectedIndex = 0
                Exit Sub
            Else
                If gallalia_main.unidades = "MKS" Then
                    dimend_907 = CDbl(txtd_907.Text)
                ElseIf gallalia_main.unidades = "US" Then
                    dimend_907 = CDbl(txtd_907.Text) * 0.3048
                ElseIf gallalia_main.unidades = "SI" Then
                    dimend_907 = CDbl(txtd_907.Text) * 1.0
                Else
                End If

                If dimend_907 < 0 Then
                    txtd_907.BackColor = Drawing.Color.GreenYellow
                    tabdatos_907.SelectedIndex = 0
                    Exit Sub
                End If
            End If

            If txth_907.Text = "" Then
                txth_907.BackColor = Drawing.Color.Red
                tabdatos_907.SelectedIndex = 0
                Exit Sub
            Else
                If gallalia_main.unidades = "MKS" Then
                    h_907 = CDbl(txth_907.Text)
                ElseIf gallalia_main.unidades = "US" Then
                    h_907 = CDbl(txth_907.Text) * 0.3048
                ElseIf gallalia_main.unidades = "SI" Then
                    h_907 = CDbl(txth_907.Text) * 1.0
                Else
                End If

                ' Height must be strictly positive because it divides the upper bound 914 / h of
                ' the background-response sum.
                If h_907 <= 0 Then
                    txth_907.BackColor = Drawing.Color.GreenYellow
                    tabdatos_907.SelectedIndex = 0
                    Exit Sub
                End If
            End If

            If txtf1_907.Text = "" Then
                txtf1_907.BackColor = Drawing.Color.Red
                tabdatos_907.SelectedIndex = 0
                Exit Sub
            Else
                ' Frequency is read in hertz in every unit system, with no conversion. Zero is
                ' accepted.
                f1_907 = CDbl(txtf1_907.Text)
                If f1_907 < 0 Then
                    txtf1_907.BackColor = Drawing.Color.GreenYellow
                    tabdatos_907.SelectedIndex = 0
                    Exit Sub
                End If
            End If

            If txtamort_907.Text = "" Then
                txtamort_907.BackColor = Drawing.Color.Red
                tabdatos_907.SelectedIndex = 0
                Exit Sub
            Else
                amort_907 = CDbl(txtamort_907.Text)
                ' Damping refuses zero, as h does, because it is a divisor in G.
                If amort_907 <= 0 Then
                    txtamort_907.BackColor = Drawing.Color.GreenYellow
                    tabdatos_907.SelectedIndex = 0
                    Exit Sub
                End If
            End If

        Else
        End If

        '' Cálculo

        '' Perfiles

        On Error GoTo errorhandler2 '' Por si ha habido problemas en la barra de progreso, se salta pero sigue el cálculo.

        Timer1.Enabled = True
        barra_907.Value = 0

        If check1_907.Checked = True Then
            ' The typed speed, held in km/h since validation, becomes m/s here, so 144 km/h turns
            ' into 40 m/s. Every formula below works in m/s and metres.
            vel_est_907 = vel_est_907 / 3.6
        Else
        End If


        ' Data rows run from 1 to Rows.Count - 2 because row 0 is the header and the last row is
        ' the empty one that add keeps for the next entry. An empty table skips the loop and
        ' yields an empty chart.
        For i1_907 = 1 To grid1_907.Rows.Count - 2 '' grid1_907.Rows.Count: Número de filas del grid1

            If gallalia_main.unidades = "MKS" Then
                txtres_907.AppendText("--- S E G M E N T " & i1_907 & ", z [m] = " & grid1_907(i1_907, 1) & " ---")
            ElseIf gallalia_main.unidades = "US" Then
                txtres_907.AppendText("--- S E G M E N T " & i1_907 & ", z [ft] = " & grid1_907(i1_907, 1) & " ---")
            ElseIf gallalia_main.unidades = "SI" Then
                txtres_907.AppendText("--- S E G M E N T " & i1_907 & ", z [m] = " & grid1_907(i1_907, 1) & " ---")
            Else
            End If

            txtres_907.AppendText(ControlChars.NewLine)
            txtres_907.AppendText(ControlChars.NewLine)

            If gallalia_main.unidades = "MKS" Then
                ' The grid holds heights in the displayed unit. They are converted to metres so
                ' the 10 m threshold and the lt cap below apply in metres.
                altura_907 = CDbl(grid1_907(i1_907, 1))
            ElseIf gallalia_main.unidades = "US" Then
                altura_907 = CDbl(grid1_907(i1_907, 1) * 0.3048)
            ElseIf gallalia_main.unidades = "SI" Then
                altura_907 = CDbl(grid1_907(i1_907, 1) * 1.0)
            Else
            End If

            ' FTR is looked up by terrain index and then roughness index. R1 gives 1.0 for every
            ' terrain type. If no branch matches, ftr_907 keeps its previous value.
            If comboterreno_907.SelectedIndex = 0 Then
                If comborugosidad_907.SelectedIndex = 0 Then
                    ftr_907 = 1
                ElseIf comborugosidad_907.SelectedIndex = 1 Then
                    ftr_907 = 0.8
                ElseIf comborugosidad_907.SelectedIndex = 2 Then
                    ftr_907 = 0.7
                ElseIf comborugosidad_907.SelectedIndex = 3 Then
                    ftr_907 = 0.66
                Else
                End If

            ElseIf comboterreno_907.SelectedIndex = 1 Then
                If comborugosidad_907.SelectedIndex = 0 Then
                    ftr_907 = 1
                ElseIf comborugosidad_907.SelectedIndex = 1 Then
                    ftr_907 = 0.9
                ElseIf comborugosidad_907.SelectedIndex = 2 Then
                    ftr_907 = 0.79
                ElseIf comborugosidad_907.SelectedIndex = 3 Then
                    ftr_907 = 0.74
                Else
                End If

            ElseIf comboterreno_907.SelectedIndex = 2 Then
                If comborugosidad_907.SelectedIndex = 0 Then
                    ftr_907 = 1
                ElseIf comborugosidad_907.SelectedIndex = 1 Then
                    ftr_907 = 1
                ElseIf comborugosidad_907.SelectedIndex = 2 Then
                    ftr_907 = 0.88
                ElseIf comborugosidad_907.SelectedIndex = 3 Then
                    ftr_907 = 0.82
                Else
                End If

            ElseIf comboterreno_907.SelectedIndex = 3 Then
                If comborugosidad_907.SelectedIndex = 0 Then
                    ftr_907 = 1
                ElseIf comborugosidad_907.SelectedIndex = 1 Then
                    ftr_907 = 1.1
                ElseIf comborugosidad_907.SelectedIndex = 2 Then
                    ftr_907 = 0.97
                ElseIf comborugosidad_907.SelectedIndex = 3 Then
                    ftr_907 = 0.9
                Else
                End If

            ElseIf comboterreno_907.SelectedIndex = 4 Then
                If comborugosidad_907.SelectedIndex = 0 Then
                    ftr_907 = 1
                ElseIf comborugosidad_907.SelectedIndex = 1 Then
                    ftr_907 = 1.2
                ElseIf comborugosidad_907.SelectedIndex = 2 Then
                    ftr_907 = 1.06
                ElseIf comborugosidad_907.SelectedIndex = 3 Then
                    ftr_907 = 0.98
                Else
                End If

            Else
            End If

            txtres_907.AppendText("Topography / Roughness factor FTR = " & Format(ftr_907, "###,###,##0.00"))
            txtres_907.AppendText(ControlChars.NewLine)

            ' α and the cap height lt depend only on roughness. They feed the exposure coefficient
            ' Fα just below.
            If comborugosidad_907.SelectedIndex = 0 Then
                alfa_907 = 0.099
                lt_907 = 245.0
            ElseIf comborugosidad_907.SelectedIndex = 1 Then
                alfa_907 = 0.128
                lt_907 = 315.0
            ElseIf comborugosidad_907.SelectedIndex = 2 Then
                alfa_907 = 0.156
                lt_907 = 390.0
            ElseIf comborugosidad_907.SelectedIndex = 3 Then
                alfa_907 = 0.17
                lt_907 = 455.0
            Else
            End If

            ' Heights up to 10 m give Fα = 1, and above lt the height is capped at lt. With R2 (α
            ' = 0.128, lt = 315), z = 40 gives 4^0.128 ≈ 1.19, and z = 500 gives 31.5^0.128 ≈
            ' 1.56.
            If altura_907 <= 10 Then
                falfa_907 = 1
            Else
                If altura_907 < lt_907 Then
                    falfa_907 = Math.Pow(altura_907 / 10.0, alfa_907)
                Else
                    falfa_907 = Math.Pow(lt_907 / 10.0, alfa_907)
                End If
            End If
            txtres_907.AppendText("Exposure coefficient Fα = " & Format(falfa_907, "###,###,##0.00"))
            txtres_907.AppendText(ControlChars.NewLine)


            '' Velocidad (estableciendo alternativa).

            If check1_907.Checked = True Then
                'Do Nothing
            Else
                If combozona_907.SelectedIndex = 0 Then
                    If combogrupo_907.SelectedIndex = 0 Then
                        vel_est_907 = 39
                    ElseIf combogrupo_907.SelectedIndex = 1 Then
                        vel_est_907 = 36
                    ElseIf combogrupo_907.SelectedIndex = 2 Then
                        vel_est_907 = 31
                    Else
                    End If
                ElseIf combozona_907.SelectedIndex = 1 Then
                    If combogrupo_907.SelectedIndex = 0 Then
                        vel_est_907 = 35
                    ElseIf combogrupo_907.SelectedIndex = 1 Then
                        vel_est_907 = 32
                    ElseIf combogrupo_907.SelectedIndex = 2 Then
                        vel_est_907 = 28
                    Else
                    End If
                Else
                End If

                If gallalia_main.unidades = "MKS" Then
                    txtres_907.AppendText("Wind speed VR [km/hr] = " & Format(vel_est_907 * 3.6, "###,###,##0.00"))
                    txtres_907.AppendText(ControlChars.NewLine)

                ElseIf gallalia_main.unidades = "US" Then
                    txtres_907.AppendText("Wind speed VR [mph] = " & Format(vel_est_907 * 2.23694, "###,###,##0.00"))
                    txtres_907.AppendText(ControlChars.NewLine)

                ElseIf gallalia_main.unidades = "SI" Then
                    txtres_907.AppendText("Wind speed VR [m/s] = " & Format(vel_est_907, "###,###,##0.00"))
                    txtres_907.AppendText(ControlChars.NewLine)

                Else
                End If

            End If

            '' Amplificación dinámica.
            If check2_907.Checked = True Then

                '' Respuesta del fondo
                Dim x_907 As Double
                Dim dx_907 As Double
                Dim ztilde_907 As Double

                ' B is approximated by a rectangle sum with step 0.1 from x = 0 up to 914 / h, and
                ' the term at x = 0 is zero. For h = 30 m the bound is about 30.5, giving roughly
                ' 305 terms.
                x_907 = 0
                dx_907 = 0.1
                ztilde_907 = 0
                ''''''''''''''''''''''''''''''''''''''''
                While x_907 <= 914 / h_907
                    ztilde_907 = ztilde_907 + _
                                         4 / 3 * (1 / (1 + x_907 * h_907 / 457)) * _
                                         (1 / (1 + x_907 * dimenb_907 / 122)) * _
                                         (x_907 / (1 + x_907 ^ 2) ^ (4 / 3)) * dx_907
                    ''(ztilde es un valor auxiliar que nos representará el factor B en la fórmula)
                    x_907 = x_907 + dx_907
                End While

                resp_back_907 = ztilde_907 ''Es el valor final que corresponde al factor B.

                txtres_907.AppendText("Background response factor B = " & Format(resp_back_907, "###,###,##0.00"))
                txtres_907.AppendText(ControlChars.NewLine)

                ' R depends only on roughness and grows from R1 to R4. It also enters VH and G
                ' below.
                If comborugosidad_907.SelectedIndex = 0 Then
                    resp_res_907 = 0.04
                ElseIf comborugosidad_907.SelectedIndex = 1 Then
                    resp_res_907 = 0.08
                ElseIf comborugosidad_907.SelectedIndex = 2 Then
                    resp_res_907 = 0.16
                ElseIf comborugosidad_907.SelectedIndex = 3 Then
                    resp_res_907 = 0.34
                Else
                End If

                txtres_907.AppendText("Exposure coefficient R = " & Format(resp_res_907, "###,###,##0.00"))
                txtres_907.AppendText(ControlChars.NewLine)

                ' Ce = (h / bt)^exponent, with bt and the exponent chosen by roughness. With R3
                ' and h = 40 m this gives (40 / 20)^0.5 ≈ 1.41.
                If comborugosidad_907.SelectedIndex = 0 Then
                    bt_907 = 10
                    ceexp_907 = 0.18
                ElseIf comborugosidad_907.SelectedIndex = 1 Then
                    bt_907 = 10
                    ceexp_907 = 0.28
                ElseIf comborugosidad_907.SelectedIndex = 2 Then
                    bt_907 = 20
                    ceexp_907 = 0.5
                ElseIf comborugosidad_907.SelectedIndex = 3 Then
                    bt_907 = 33
                    ceexp_907 = 0.72
                Else
                End If

                ce_907 = Math.Pow(h_907 / bt_907, ceexp_907)
                txtres_907.AppendText("Factor Ce = " & Format(ce_907, "###,###,##0.00"))
                txtres_907.AppendText(ControlChars.NewLine)

                ' VH is VR scaled by √(R·Ce), in m/s. With VR = 36, R = 0.16 and Ce = 1.41, √0.226
                ' ≈ 0.476 gives VH ≈ 17.1 m/s.
                vel_h_907 = vel_est_907 * Math.Sqrt(resp_res_907 * ce_907)

                If gallalia_main.unidades = "MKS" Then

                    txtres_907.AppendText("Design wind speed VH [km/hr] = " & Format(vel_h_907 * 3.6, "###,###,##0.00"))
                    txtres_907.AppendText(ControlChars.NewLine)

                ElseIf gallalia_main.unidades = "US" Then

                    txtres_907.AppendText("Design wind speed VH [mph] = " & Format(vel_h_907 * 2.23694, "###,###,##0.00"))
                    txtres_907.AppendText(ControlChars.NewLine)

                ElseIf gallalia_main.unidades = "SI" Then

                    txtres_907.AppendText("Design wind speed VH [m/s] = " & Format(vel_h_907, "###,###,##0.00"))
                    txtres_907.AppendText(ControlChars.NewLine)

                Else
                End If

                ' S shrinks as f1·h / VH and f1·b / VH grow, starting from π/3 when f1 is zero.
                factorsize_907 = (Math.PI / 3) * (1 / (1 + 8 * f1_907 * h_907 / (3 * vel_h_907))) * (1 / (1 + 10 * f1_907 * dimenb_907 / vel_h_907))
                txtres_907.AppendText("Size reduction factor S = " & Format(factorsize_907, "###,###,##0.000"))
                txtres_907.AppendText(ControlChars.NewLine)

                Dim Nb_907 As Double
                Nb_907 = 1220 * f1_907 / vel_h_907

                ' F = Nb² / (1 + Nb²)^(4/3) with Nb = 1220·f1 / VH. For example, Nb = 2 gives 4 /
                ' 5^(4/3) ≈ 4 / 8.55 ≈ 0.468.
                resp_int_907 = (Math.Pow(Nb_907, 2)) / (Math.Pow((1 + Math.Pow(Nb_907, 2)), (4 / 3)))
                txtres_907.AppendText("Energy factor F = " & Format(resp_int_907, "###,###,##0.000"))
                txtres_907.AppendText(ControlChars.NewLine)

                Dim nub_907 As Double

                ' ν is f1 scaled by √(S·F / (S·F + ζ·B)), so with positive inputs it never exceeds
                ' f1. It is the rate used inside the peak-factor logarithm.
                nub_907 = f1_907 * Math.Sqrt((factorsize_907 * resp_int_907) / (factorsize_907 * resp_int_907 + amort_907 * resp_back_907))

                Dim gp_907 As Double
                ' For example, ν = 0.5 Hz gives ln(1800) = 7.50 and g = (3.872 + 0.150) × 0.4348 ≈
                ' 1.75. When 3600·ν ≤ 1 the logarithm is not positive and Math.Sqrt returns NaN,
                ' which the 1.48 floor below also replaces.
                gp_907 = (Math.Sqrt(2 * Math.Log(3600 * nub_907)) + 0.58 / Math.Sqrt(2 * Math.Log(3600 * nub_907))) * 0.4347826086956522

                If gp_907 < 1.48 Or Double.IsNaN(gp_907) Then
                    gp_907 = 1.48
                End If

                txtres_907.AppendText("Peak factor g = " & Format(gp_907, "###,###,##0.00"))
                txtres_907.AppendText(ControlChars.NewLine)

                ' ζ divides here. That is why the damping check rejects zero.
                factordin_907 = 0.43 + gp_907 * Math.Sqrt(resp_res_907 / ce_907 * (resp_back_907 + factorsize_907 * resp_int_907 / amort_907))

                ' G is floored at 1, so dynamic amplification can raise qz but never lower it
                ' below the static value.
                If factordin_907 < 1 Then
                    factordin_907 = 1
                End If

                txtres_907.AppendText("Dynamic amplification factor G = " & Format(factordin_907, "###,###,##0.00"))
                txtres_907.AppendText(ControlChars.NewLine)

            Else

                ' With dynamic amplification off, G = 1 and qz depends only on FTR, Fα and VR.
                factordin_907 = 1

            End If


            ' qz comes out in kg/m2 here. For example, FTR = 1, Fα = 1, VR = 39 m/s and G = 1 give
            ' 0.048 × 1521 ≈ 73.01 kg/m2, which the branches below report as about 14.95 lb/ft2 or
            ' 715.96 Pa.
            pres_vel_907 = factordin_907 * 0.048 * (ftr_907 * falfa_907 * vel_est_907) ^ 2

            If gallalia_main.unidades = "MKS" Then
                txtres_907.AppendText("Velocity pressure qz [kg/m2] = " & Format(pres_vel_907, "###,###,##0.00"))
                txtres_907.AppendText(ControlChars.NewLine)
                txtres_907.AppendText(ControlChars.NewLine)
            ElseIf gallalia_main.unidades = "US" Then
                txtres_907.AppendText("Velocity pressure qz [lb/ft2] = " & Format(pres_vel_907 / 4.88243, "###,###,##0.00"))
                txtres_907.AppendText(ControlChars.NewLine)
                txtres_907.AppendText(ControlChars.NewLine)
            ElseIf gallalia_main.unidades = "SI" Then
                txtres_907.AppendText("Velocity pressure qz [Pa] = " & Format(pres_vel_907 / 0.101972, "###,###,##0.00"))
                txtres_907.AppendText(ControlChars.NewLine)
                txtres_907.AppendText(ControlChars.NewLine)
            Else
            End If

            If gallalia_main.unidades = "MKS" Then
                ' Grid2 row i1 pairs with grid1 row i1. z is converted back to the displayed unit
                ' and qz is divided by the same factors as the report, so the table, the chart and
                ' the saved file all use the displayed units.
                grid2_907(i1_907, 0) = Format(altura_907, "###,###,##0.00")
                grid2_907(i1_907, 1) = Format(pres_vel_907, "###,###,##0.00")
            ElseIf gallalia_main.unidades = "US" Then
                grid2_907(i1_907, 0) = Format(altura_907 / 0.3048, "###,###,##0.00")
                grid2_907(i1_907, 1) = Format(pres_vel_907 / 4.88243, "###,###,##0.00")
            ElseIf gallalia_main.unidades = "SI" Then
                grid2_907(i1_907, 0) = Format(altura_907 / 1.0, "###,###,##0.00")
                grid2_907(i1_907, 1) = Format(pres_vel_907 / 0.101972, "###,###,##0.00")
            Else
            End If

            ' Adding a row here gives the next segment its row, and after the last one it leaves
            ' the trailing blank row that the count below subtracts.
            grid2_907.Rows.Add()


        Next

        '' Estableciendo arrays del grid para añadir al gráfico.

        Dim count_907 As Integer
        ' Rows.Count - 2 equals the number of segments written, because of the header and trailing
        ' blank row. With no segments it is 0 and the arrays below are empty.
        count_907 = grid2_907.Rows.Count - 2
        Dim varX_907(count_907 - 1) As Double   '' Array de la variable x (valores x).
        Dim varY_907(count_907 - 1) As Double   '' Array de la variable y (valores y).

        For j1_907 = 0 To count_907 - 1

            ' The chart takes qz as X and z as Y, read back from the rounded two-decimal strings,
            ' so the plotted points match the table exactly.
            varX_907(j1_907) = CDbl(grid2_907(j1_907 + 1, 1))
            varY_907(j1_907) = CDbl(grid2_907(j1_907 + 1, 0))

        Next
        ' CopyDataIn loads the arrays into the series created at the start of this run.
        ds1_907.X.CopyDataIn(varX_907)
        ds1_907.Y.CopyDataIn(varY_907)

        ds1_907.SymbolStyle.Color = Drawing.Color.DodgerBlue
        ds1_907.SymbolStyle.Shape = C1.Win.C1Chart.SymbolShapeEnum.Box
        ds1_907.SymbolStyle.Size = 3

        ds1_907.LineStyle.Color = Drawing.Color.DodgerBlue
        ds1_907.LineStyle.Pattern = C1.Win.C1Chart.LinePatternEnum.Solid
        ds1_907.LineStyle.Thickness = 1

        '' Nota de cálculo.
        txtres_907.AppendText(ControlChars.NewLine)
        txtres_907.SelectionFont = New System.Drawing.Font(txtres_907.Font, System.Drawing.FontStyle.Bold)
        txtres_907.AppendText("<<<Calculation note>>>")
        txtres_907.AppendText(ControlChars.NewLine)
        txtres_907.AppendText(ControlChars.NewLine)
        txtres_907.AppendText(ControlChars.NewLine)

        ' The note header shows gallalia_main.version as it stands.
        txtres_907.AppendText("Gallalia SDS - Tools MX " & gallalia_main.version & ", All rights reserved @ RENRETRO " & gallalia_main.version)
        txtres_907.AppendText(ControlChars.NewLine)
        txtres_907.AppendText("Design: Wind loads, Type: N/A, Code: NTC 2004")
        txtres_907.AppendText(ControlChars.NewLine)
        txtres_907.AppendText("Description: N/A")
        txtres_907.AppendText(ControlChars.NewLine)
        txtres_907.AppendText(ControlChars.NewLine)
        txtres_907.AppendText("Entry data")
        txtres_907.AppendText(ControlChars.NewLine)
        txtres_907.AppendText(ControlChars.NewLine)

        '' Parámetros

        txtres_907.AppendText("Structure")
        txtres_907.AppendText(ControlChars.NewLine)
        ' The note echoes the label captions and the combo texts as displayed, not the internal
        ' indexes.
        txtres_907.AppendText(Label1.Text & " = " & combogrupo_907.Text & ControlChars.CrLf)
        txtres_907.AppendText(Label2.Text & " = " & combozona_907.Text & ControlChars.CrLf)
        txtres_907.AppendText(Label3.Text & " = " & comboterreno_907.Text & ControlChars.CrLf)
        txtres_907.AppendText(Label4.Text & " = " & comborugosidad_907.Text & ControlChars.CrLf)

        If check1_907.Checked = True Then

            If gallalia_main.unidades = "MKS" Then
                ' The speed is echoed exactly as typed, in the unit chosen, not as the converted
                ' value used in the formulas.
                txtres_907.AppendText("Wind speed VR [km/hr] = " & txtvel_907.Text & ControlChars.CrLf)

            ElseIf gallalia_main.unidades = "US" Then

                txtres_907.AppendText("Wind speed VR [mph] = " & txtvel_907.Text & ControlChars.CrLf)

            ElseIf gallalia_main.unidades = "SI" Then

                txtres_907.AppendText("Wind speed VR [m/s] = " & txtvel_907.Text & ControlChars.CrLf)

            Else
            End If

        Else
        End If

        txtres_907.AppendText(ControlChars.CrLf)

        If check2_907.Checked = True Then

            txtres_907.AppendText("Dynamic amplification = YES" & ControlChars.CrLf)

            If gallalia_main.unidades = "MKS" Then
                txtres_907.AppendText("Dimension b (normal to wind) [m] = " & txtb_907.Text & ControlChars.CrLf)
                txtres_907.AppendText("Dimension d (parallel to wind) [m] = " & txtd_907.Text & ControlChars.CrLf)
            ElseIf gallalia_main.unidades = "US" Then
                txtres_907.AppendText("Dimension b (normal to wind) [ft] = " & txtb_907.Text & ControlChars.CrLf)
                txtres_907.AppendText("Dimension d (parallel to wind) [ft] = " & txtd_907.Text & ControlChars.CrLf)

            ElseIf gallalia_main.unidades = "SI" Then
                txtres_907.AppendText("Dimension b (normal to wind) [m] = " & txtb_907.Text & ControlChars.CrLf)
                txtres_907.AppendText("Dimension d (parallel to wind) [m] = " & txtd_907.Text & ControlChars.CrLf)
            Else
            End If

            txtres_907.AppendText(Label8.Text & " = " & txth_907.Text & ControlChars.CrLf)
            txtres_907.AppendText("Natural frequency f1 [Hz] = " & txtf1_907.Text & ControlChars.CrLf)
            txtres_907.AppendText(Label10.Text & " = " & txtamort_907.Text & ControlChars.CrLf)

        Else
            txtres_907.AppendText("Dynamic amplification = NO" & ControlChars.CrLf)
        End If
        txtres_907.AppendText(ControlChars.CrLf)
        txtres_907.AppendText("Segments")
        txtres_907.AppendText(ControlChars.NewLine)
        txtres_907.AppendText(ControlChars.NewLine)
        ' Segments are listed from grid1 as typed, starting with its header row, using the same
        ' row range as the calculation loop.
        txtres_907.AppendText(grid1_907(0, 0) & ", " & grid1_907(0, 1))
        txtres_907.AppendText(ControlChars.NewLine)
        For i1_907 = 1 To grid1_907.Rows.Count - 2
            txtres_907.AppendText(grid1_907(i1_907, 0) & ", " & grid1_907(i1_907, 1))
            txtres_907.AppendText(ControlChars.NewLine)
        Next
        txtres_907.AppendText(ControlChars.NewLine)

        ' This is reached only after every segment, the chart and the note have finished, and it
        ' is the only place that sets the Available state.
        RibbonButton1.SmallImage = My.Resources.Resource1.results_green
        RibbonLabel1.Text = "Results: Available"
        Exit Sub

errorhandler:
        ' Reached only from the validation block, for example when CDbl cannot parse a box. The
        ' report keeps only its header and the status stays Not available.
        MessageBox.Show("Data entry error!", "Gallalia " & gallalia_main.version, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Exit Sub

errorhandler2:
        MessageBox.Show("Program error, please report!", "Gallalia " & gallalia_main.version, MessageBoxButtons.OK, MessageBoxIcon.Error)
        Exit Sub

    End Sub

    '' 4) Cuadro de datos (grid1) y botones asociados.

    Private Sub Grid1_907_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grid1_907.Click

        Clipboard.Clear()

        ' A click in column 1 picks that row for edit and delete and copies its z into txtz_907. A
        ' click elsewhere empties the box, which makes delete fall back to removing the last row.
        ' Changing the box fires Txtz_907_TextChanged, which marks results obsolete.
        If grid1_907.Selection.ContainsCol(1) = True Then

            selectrow1_907 = grid1_907.RowSel
            txtz_907.Text = CStr(grid1_907(grid1_907.RowSel, 1))

        Else

            txtz_907.Text = ""

        End If


    End Sub

    Private Sub Btnadd_907_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnadd_907.Click

        On Error GoTo errorhandler

        Dim zaux_907 As Double

        ' The same empty (red) and negative (GreenYellow) checks as the calculation. A non-numeric
        ' entry makes CDbl fail into errorhandler.
        If txtz_907.Text = "" Then
            txtz_907.BackColor = Drawing.Color.Red
            Exit Sub
        Else
            zaux_907 = CDbl(txtz_907.Text)
            If zaux_907 < 0 Then
                txtz_907.BackColor = Drawing.Color.GreenYellow
                Exit Sub
            End If
        End If

        ' Column 0 stores the running number and column 1 the height as a Double. For example,
        ' with two segments stored, n1_907 is 3, so the new height lands in row 3 numbered 3.
        grid1_907(n1_907, 0) = n1_907
        grid1_907(n1_907, 1) = zaux_907
        n1_907 += 1
        ' Pointing selectrow1_907 at the new trailing row stops a following edit from silently
        ' changing the row just added.
        selectrow1_907 = n1_907

        grid1_907.Rows.Add()

        ' Clearing a non-empty box fires Txtz_907_TextChanged. That is how an add marks existing
        ' results obsolete, since this handler does not touch the status itself.
        txtz_907.Text = ""
        txtz_907.Focus()
        Exit Sub

errorhandler:
        MessageBox.Show("Data entry error!", "Gallalia " & gallalia_main.version, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Exit Sub

    End Sub

    Private Sub Btndel_907_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btndel_907.Click


        ' n1_907 = 1 means no segment is stored, so there is nothing to delete.
        If n1_907 = 1 Then
            MessageBox.Show("Error: table beginning!", "Gallalia " & gallalia_main.version, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub

        End If

        '' Empezando por el cuadro de texto. Si está en blanco, borra la última fila. 
        '' En caso contrario exige que llenes el cuadro para poder borrar alguna fila más.

        If txtz_907.Text = "" Then

            ' With an empty box the last stored row (n1_907 - 1) is blanked. The row-count cut
            ' below then drops the old trailing row, and this blanked row becomes the new trailing
            ' row.
            grid1_907(n1_907 - 1, 0) = ""
            grid1_907(n1_907 - 1, 1) = ""

        Else

            Dim i1_907 As Integer

            'Coloco una condición para encajar el cuadro de texto, que está relleno.
            For i1_907 = 1 To grid1_907.Rows.Count - 2

                ' The loop only checks that selectrow1_907 is a stored data row. The text in the
                ' box is never compared with the grid, so any non-empty text deletes the picked
                ' row.
                If i1_907 = selectrow1_907 Then

                    GoTo hay

                End If

            Next

            MessageBox.Show("Case does not exists!", "Gallalia " & gallalia_main.version, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub

hay:

            ' Later heights shift up one row in column 1 only. For example, rows 5, 10 and 15 with
            ' row 2 picked become 5 and 15: row 2 takes 15 and row 3 is cleared. Column 0 keeps
            ' its numbers 1..N, so numbering stays consecutive.
            grid1_907(i1_907, 1) = ""
            Dim nvariable1_907, contador1_907 As Integer
            nvariable1_907 = i1_907
            contador1_907 = i1_907
            For i1_907 = 1 To grid1_907.Rows.Count - 2 - contador1_907
                grid1_907(nvariable1_907, 1) = grid1_907(contador1_907 + i1_907, 1)
                nvariable1_907 += 1
            Next
            ' nvariable1_907 now points at the old last data row, whose value has moved up.
            ' Clearing both cells turns it into the new trailing blank row once Rows.Count
            ' shrinks.
            grid1_907(nvariable1_907, 0) = ""
            grid1_907(nvariable1_907, 1) = ""

        End If

        ' Both modes remove exactly one segment, so the counter and the row count drop by one, and
        ' selection falls back to the trailing row.
        n1_907 -= 1
        selectrow1_907 = n1_907

        grid1_907.Rows.Count = grid1_907.Rows.Count - 1

        If RibbonLabel1.Text = "Results: Available" Then
            RibbonButton1.SmallImage = My.Resources.Resource1.results_yellow
            RibbonLabel1.Text = "Results: Obsolete"
        Else
        End If

    End Sub

    Private Sub Btnedit_907_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnedit_907.Click

        On Error GoTo errorhandler

        Dim zaux_907 As Double

        '' Condición para editar una fila inexistente.
        '' Comprueba si el cuadro de texto está lleno.

        If txtz_907.Text = "" Then
            txtz_907.BackColor = Drawing.Color.Red
            Exit Sub
        Else
            zaux_907 = CDbl(txtz_907.Text)
            If zaux_907 < 0 Then
                txtz_907.BackColor = Drawing.Color.GreenYellow
                Exit Sub
            End If
        End If

        '' Condición para editar una fila inexistente.
        '' Comprueba si hay fila seleccionada, o no.

        If selectrow1_907 = n1_907 Then
            Exit Sub
            '' La última fila no se puede editar, porque es la fila vacía (que es la que
            '' está a la espera de añadir más elementos a la tabla).
        Else

            ' Only the height cell changes, so numbering and n1_907 stay the same. Clearing the
            ' box afterwards marks results obsolete through Txtz_907_TextChanged.
            grid1_907(selectrow1_907, 1) = zaux_907
            txtz_907.Text = ""
            txtz_907.Focus()

        End If

        Exit Sub

errorhandler:
        MessageBox.Show("Data entry error!", "Gallalia " & gallalia_main.version, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Exit Sub

    End Sub

    Private Sub Btnclt_907_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnclt_907.Click

        ' This keeps the header plus one blank row, the same shape as a fresh form, and resets
        ' both counters to 1. Grid2, the chart and the report keep the last run's output, with the
        ' status marked obsolete.
        grid1_907.Rows.Count = 2 '''Elimina todas las filas''
        grid1_907(1, 0) = ""
        grid1_907(1, 1) = "" '' Para evitar que en la primera fila aparezcan "T"
        n1_907 = 1
        selectrow1_907 = n1_907
        If RibbonLabel1.Text = "Results: Available" Then
            RibbonButton1.SmallImage = My.Resources.Resource1.results_yellow
            RibbonLabel1.Text = "Results: Obsolete"
        Else
        End If

    End Sub

    '' 5) ComboBox

    Private Sub Combogrupo_907_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles combogrupo_907.SelectedIndexChanged
        ' Picking a value removes the red flag that calculation sets on an empty combo. The same
        ' reset-and-downgrade pattern repeats in each input handler below.
        combogrupo_907.BackColor = Drawing.Color.White
        ' Only Available changes to Obsolete. Not available stays as it is, because no valid
        ' result exists to go stale.
        If RibbonLabel1.Text = "Results: Available" Then
            RibbonButton1.SmallImage = My.Resources.Resource1.results_yellow
            RibbonLabel1.Text = "Results: Obsolete"
        Else
        End If
    End Sub

    Private Sub Combozona_907_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles combozona_907.SelectedIndexChanged
        combozona_907.BackColor = Drawing.Color.White
        If RibbonLabel1.Text = "Results: Available" Then
            RibbonButton1.SmallImage = My.Resources.Resource1.results_yellow
            RibbonLabel1.Text = "Results: Obsolete"
        Else
        End If
    End Sub

    Private Sub Comboterreno_907_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles comboterreno_907.SelectedIndexChanged
        comboterreno_907.BackColor = Drawing.Color.White
        If RibbonLabel1.Text = "Results: Available" Then
            RibbonButton1.SmallImage = My.Resources.Resource1.results_yellow
            RibbonLabel1.Text = "Results: Obsolete"
        Else
        End If
    End Sub

    Private Sub Comborugosidad_907_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles comborugosidad_907.SelectedIndexChanged
        comborugosidad_907.BackColor = Drawing.Color.White
        If RibbonLabel1.Text = "Results: Available" Then
            RibbonButton1.SmallImage = My.Resources.Resource1.results_yellow
            RibbonLabel1.Text = "Results: Obsolete"
        Else
        End If
    End Sub

    '' 6) Button check con su textbox.

    Private Sub Check1_907_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles check1_907.CheckedChanged

        ' The speed box is editable only while the override is ticked, matching the calculation,
        ' which reads it only in that case.
        If check1_907.Checked = True Then
            txtvel_907.Enabled = True
        Else
            txtvel_907.Enabled = False
        End If

        If RibbonLabel1.Text = "Results: Available" Then
            RibbonButton1.SmallImage = My.Resources.Resource1.results_yellow
            RibbonLabel1.Text = "Results: Obsolete"
        Else
        End If

    End Sub

    Private Sub Txtvel_907_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtvel_907.TextChanged

        txtvel_907.BackColor = Drawing.Color.White

        If RibbonLabel1.Text = "Results: Available" Then
            RibbonButton1.SmallImage = My.Resources.Resource1.results_yellow
            RibbonLabel1.Text = "Results: Obsolete"
        Else
        End If

    End Sub

    Private Sub Check2_907_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles check2_907.CheckedChanged

        ' All five dynamic inputs follow the check box together. Calculation validates all five
        ' and uses them only while it is ticked.
        If check2_907.Checked = True Then
            txtb_907.Enabled = True
            txtd_907.Enabled = True
            txth_907.Enabled = True
            txtf1_907.Enabled = True
            txtamort_907.Enabled = True
        Else
            txtb_907.Enabled = False
            txtd_907.Enabled = False
            txth_907.Enabled = False
            txtf1_907.Enabled = False
            txtamort_907.Enabled = False
        End If

        If RibbonLabel1.Text = "Results: Available" Then
            RibbonButton1.SmallImage = My.Resources.Resource1.results_yellow
            RibbonLabel1.Text = "Results: Obsolete"
        Else
        End If

    End Sub

    Private Sub Txtb_907_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtb_907.TextChanged

        txtb_907.BackColor = Drawing.Color.White

        If RibbonLabel1.Text = "Results: Available" Then
            RibbonButton1.SmallImage = My.Resources.Resource1.results_yellow
            RibbonLabel1.Text = "Results: Obsolete"
        Else
        End If

    End Sub


    Private Sub Txtd_907_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtd_907.TextChanged

        txtd_907.BackColor = Drawing.Color.White

        If RibbonLabel1.Text = "Results: Available" Then
            RibbonButton1.SmallImage = My.Resources.Resource1.results_yellow
            RibbonLabel1.Text = "Results: Obsolete"
        Else
        End If

    End Sub


    Private Sub Txth_907_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txth_907.TextChanged

        txth_907.BackColor = Drawing.Color.White

        If RibbonLabel1.Text = "Results: Available" Then
            RibbonButton1.SmallImage = My.Resources.Resource1.results_yellow
            RibbonLabel1.Text = "Results: Obsolete"
        Else
        End If

    End Sub


    Private Sub Txtf1_907_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtf1_907.TextChanged

        txtf1_907.BackColor = Drawing.Color.White

        If RibbonLabel1.Text = "Results: Available" Then
            RibbonButton1.SmallImage = My.Resources.Resource1.results_yellow
            RibbonLabel1.Text = "Results: Obsolete"
        Else
        End If

    End Sub


    Private Sub Txtamort_907_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtamort_907.TextChanged

        txtamort_907.BackColor = Drawing.Color.White

        If RibbonLabel1.Text = "Results: Available" Then
            RibbonButton1.SmallImage = My.Resources.Resource1.results_yellow
            RibbonLabel1.Text = "Results: Obsolete"
        Else
        End If

    End Sub


    Private Sub Txtz_907_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtz_907.TextChanged

        txtz_907.BackColor = Drawing.Color.White

        If RibbonLabel1.Text = "Results: Available" Then
            RibbonButton1.SmallImage = My.Resources.Resource1.results_yellow
            RibbonLabel1.Text = "Results: Obsolete"
        Else
        End If

    End Sub

    Private Sub Btncopy_907_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btncopy_907.Click

        ' Sends the chart to SaveImage in BMP format, regardless of whether a calculation has run.
        chart1_907.SaveImage(System.Drawing.Imaging.ImageFormat.Bmp)

    End Sub

    Private Sub Btnsave_907_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnsave_907.Click

        Dim saveFileDialog21_907 As New SaveFileDialog()

        Dim nombrefich_907 As String

        saveFileDialog21_907.Title = "Gallalia " & gallalia_main.version & " - Save file"
        ' The file holds grid2 as it stands, from the last run even if its status is obsolete.
        ' Cancelling the dialog exits before any file is opened.
        saveFileDialog21_907.Filter = "Text files (*.txt)|*.txt|All files (*.*)|*.*"
        saveFileDialog21_907.OverwritePrompt = True
        saveFileDialog21_907.CheckFileExists = False

        If saveFileDialog21_907.ShowDialog = DialogResult.OK Then

            nombrefich_907 = saveFileDialog21_907.FileName

        Else

            Exit Sub

        End If

        On Error GoTo errorhandler
        Dim archivo_907 As New System.IO.StreamWriter(nombrefich_907)
        Dim escritura_907 As String = ""
        Dim i1_907 As Integer

        '' Generando el archivo de texto (únicamente la tabla).

        For i1_907 = 1 To grid2_907.Rows.Count - 2

            ' Only data rows 1 to Rows.Count - 2 are written, skipping the header and the trailing
            ' blank row. Each line is z and qz in the displayed units, separated by two spaces.
            escritura_907 = escritura_907 & grid2_907(i1_907, 0) & "  " & grid2_907(i1_907, 1) & ControlChars.NewLine

        Next

        archivo_907.Write(escritura_907)

        archivo_907.Close()

        MessageBox.Show("File successfully saved!", "Gallalia " & gallalia_main.version, MessageBoxButtons.OK, MessageBoxIcon.Information)

        Exit Sub
errorhandler:
        ' Closes the writer if it was opened, whatever its last flush does.
        On Error GoTo -1
        ' On Error GoTo -1 above ends the active handler, and without that, Resume Next would not
        ' take effect. Resume Next lets the Close below pass when the StreamWriter constructor
        ' itself failed and archivo_907 is still Nothing.
        On Error Resume Next
        archivo_907.Close()
        MessageBox.Show("File error!", "Gallalia " & gallalia_main.version, MessageBoxButtons.OK, MessageBoxIcon.Warning)

    End Sub

    Private Sub RibbonButton2_Click(ByVal sender As Object, ByVal e As EventArgs) Handles RibbonButton2.Click
    End Sub

    Private Sub RibbonButton3_Click(ByVal sender As Object, ByVal e As EventArgs) Handles RibbonButton3.Click

        ' Selecting the whole text before Copy puts the complete report, header and calculation
        ' note included, on the clipboard.
        txtres_907.Select(0, txtres_907.TextLength)
        txtres_907.Copy()

    End Sub
End Class
