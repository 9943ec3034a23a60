' Builds an elastic and a design acceleration spectrum from seismic parameters entered on a form,
' shows the values in a grid, plots both curves on a chart, and can save the grid as a text file.
' The zone, soil and group choices and the reference acceleration drive Parametros_cfe15, which
' fills the ao, c, ta, tb, tc, r, k, fsit, fres and factor fields. The calculate button reads
' those fields back, validates them, and calls subrutinas_900.Espectro_tipo_2 twice to fill the
' four class-level lists. The grid and chart are then rebuilt from those lists, either in the unit
' named by gallalia_main.unidades or divided by 9.81 when the a/g box is checked. RibbonLabel1's
' text also serves as the results state: a successful calculation sets it to available, most edits
' change available to obsolete, and toggling a/g resets it to not available.
Imports C1.Win.C1FlexGrid
Public Class espectroscfe15D_905

    ''' <summary>
    ''' ds1_905 carries the elastic curve and ds2_905 the design curve. Both are reassigned every
    ''' time the chart's SeriesList is cleared, so that later CopyDataIn calls write into series
    ''' that are actually in the chart.
    ''' </summary>
    Public ds1_905 As C1.Win.C1Chart.ChartDataSeries
    Public ds2_905 As C1.Win.C1Chart.ChartDataSeries

    ''' <summary>
    ''' These lists hold the period and acceleration pairs of the last calculation, elastic and
    ''' design. Each t list is read index by index with its a list. Accelerations are stored
    ''' unscaled, and unit or a/g scaling is applied only when values are shown. A Count of 0 means
    ''' nothing has been calculated since the last reset.
    ''' </summary>
    Public vectelast_905 As New ArrayList
    Public vecaelast_905 As New ArrayList
    Public vectdiseno_905 As New ArrayList
    Public vecadiseno_905 As New ArrayList

    ''' <summary>
    ''' Advances the progress bar by 10 per tick and stops once Value equals Maximum. The calculate
    ''' button sets Value back to 0 and enables the timer.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        If barra_905.Value <> barra_905.Maximum Then
            barra_905.Value = barra_905.Value + 10
        End If
    End Sub


    ''' <summary>
    ''' Applies the theme chosen by the gallalia_main.tema index, then sets unit-dependent labels. The
    ''' soil period box stays disabled until the degrading-behaviour box is checked.
    ''' </summary>
    Private Sub Espectroscfe15D_905_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' gallalia_main.tema is used as a position into the array of installed theme names, and
        ' the name at that position is applied to the tab control, grid and status bar.
        Dim temas() As String
        temas = C1.Win.C1Themes.C1ThemeController.GetThemes
        Dim style As String = temas(gallalia_main.tema)

        C1.Win.C1Themes.C1ThemeController.ApplyThemeToObject(Me.tabdatos_905, C1.Win.C1Themes.C1ThemeController.GetThemeByName(style, False))
        C1.Win.C1Themes.C1ThemeController.ApplyThemeToObject(Me.grid1_905, C1.Win.C1Themes.C1ThemeController.GetThemeByName(style, False))
        C1.Win.C1Themes.C1ThemeController.ApplyThemeToObject(Me.C1StatusBar1, C1.Win.C1Themes.C1ThemeController.GetThemeByName(style, False))
        txtts_905.Enabled = False

        ' Creates the two series at load so that ds1_905 and ds2_905 refer to live chart series
        ' before any calculation runs.
        chart1_905.ChartGroups.Group0.ChartData.SeriesList.Clear()
        ds1_905 = chart1_905.ChartGroups.Group0.ChartData.SeriesList.AddNewSeries
        ds2_905 = chart1_905.ChartGroups.Group0.ChartData.SeriesList.AddNewSeries

        chart1_905.ChartArea.AxisX.Text = "T [s]"
        If gallalia_main.unidades = "MKS" Then
            chart1_905.ChartArea.AxisY.Text = "a [m/s2]"
        ElseIf gallalia_main.unidades = "US" Then
            chart1_905.ChartArea.AxisY.Text = "a [ft/s2]"
        ElseIf gallalia_main.unidades = "SI" Then
            chart1_905.ChartArea.AxisY.Text = "a [m/s2]"
        Else
        End If


        RibbonButton2.Enabled = False
        RibbonButton3.Enabled = False
        ' Row 0 of the grid is the header: column 0 holds the period and column 1 the
        ' acceleration. In US and SI the input labels read in/s2 and mm/s2, while the grid header
        ' reads ft/s2 and m/s2, which matches the conversions applied on input and on display.
        If gallalia_main.unidades = "MKS" Then
            RibbonLabel2.Text = "MKS"

            grid1_905(0, 0) = "T [s]"
            grid1_905(0, 1) = "a [m/s2]"

        ElseIf gallalia_main.unidades = "US" Then
            RibbonLabel2.Text = "US"

            Label10.Text = "aor [in/s2]"
            Label13.Text = "ao [in/s2]"
            Label14.Text = "c [in/s2]"

            grid1_905(0, 0) = "T [s]"
            grid1_905(0, 1) = "a [ft/s2]"
        ElseIf gallalia_main.unidades = "SI" Then
            RibbonLabel2.Text = "SI"

            Label10.Text = "aor [mm/s2]"
            Label13.Text = "ao [mm/s2]"
            Label14.Text = "c [mm/s2]"

            grid1_905(0, 0) = "T [s]"
            grid1_905(0, 1) = "a [m/s2]"
        Else
        End If
    End Sub

    ''' <summary>
    ''' Resets the outputs, validates every input field, computes both spectra, then fills the grid
    ''' and chart. A failed check paints the field red when it is empty or GreenYellow when its
    ''' value is out of range, switches to the first tab, and returns. Because the status was reset
    ''' earlier in the method, a failed run leaves it at not available.
    ''' </summary>
    Private Sub Btncalc_905_Click(sender As System.Object, e As System.EventArgs) Handles btncalc_905.Click

        Dim ao As Double
        Dim c As Double
        Dim tt As Integer
        Dim jj As Integer
        Dim tipo_espectro As String
        Dim acdcheck As Integer
        Dim ts As Double

        Dim deltat As Double
        Dim paso As Integer
        Dim factor As Double

        ' Clears the previous curves and creates fresh series so an aborted run leaves an empty
        ' chart rather than stale data.
        chart1_905.ChartGroups.Group0.ChartData.SeriesList.Clear()
        ds1_905 = chart1_905.ChartGroups.Group0.ChartData.SeriesList.AddNewSeries
        ds2_905 = chart1_905.ChartGroups.Group0.ChartData.SeriesList.AddNewSeries

        chart1_905.ChartArea.AxisX.Text = "T [s]"
        If check4_905.Checked = True Then
            chart1_905.ChartArea.AxisY.Text = "[a/g]"
        Else
            If gallalia_main.unidades = "MKS" Then
                chart1_905.ChartArea.AxisY.Text = "a [m/s2]"
            ElseIf gallalia_main.unidades = "US" Then
                chart1_905.ChartArea.AxisY.Text = "a [ft/s2]"
            ElseIf gallalia_main.unidades = "SI" Then
                chart1_905.ChartArea.AxisY.Text = "a [m/s2]"
            Else
            End If
        End If

        chart1_905.Legend.Visible = False
        ' Shrinks the grid to the header plus one blank data row. The fill loop below writes into
        ' that row first.
        grid1_905.Rows.Count = 2
        grid1_905(1, 0) = ""
        grid1_905(1, 1) = ""

        vectelast_905.Clear()
        vecaelast_905.Clear()
        vectdiseno_905.Clear()
        vecadiseno_905.Clear()

        ' The lists were just emptied, so if this selection change fires the combo handler, the
        ' handler exits at its Count check and does not rebuild the grid. The grid is filled
        ' directly further down.
        comboespectro_905.SelectedIndex = 1

        RibbonButton1.SmallImage = My.Resources.Resource1.results_white
        RibbonLabel1.Text = "Results: Not available"

        ' Until the second On Error statement, a failed CDbl or implicit text-to-number conversion
        ' jumps to macro and is reported as a data entry error.
        On Error GoTo macro
        Dim qprimo As Double
        ' When check1 is ticked, q is typed freely into the combo, must be numeric and strictly
        ' positive, and text such as "x" raises a conversion error that jumps to macro.
        If check1_905.Checked = True Then
            If comboq_905.Text = "" Then
                comboq_905.BackColor = Color.Red
                tabdatos_905.SelectedIndex = 0
                Exit Sub
            End If
            qprimo = comboq_905.Text
            If qprimo <= 0 Then
                comboq_905.BackColor = Color.GreenYellow
                tabdatos_905.SelectedIndex = 0
                Exit Sub
            End If
        Else
            ' Otherwise the list position selects q. For example, position 3 gives 1.5, and no
            ' selection (-1) falls through to the red error.
            If comboq_905.SelectedIndex = 0 Then
                qprimo = 4
            ElseIf comboq_905.SelectedIndex = 1 Then
                qprimo = 3
            ElseIf comboq_905.SelectedIndex = 2 Then
                qprimo = 2
            ElseIf comboq_905.SelectedIndex = 3 Then
                qprimo = 1.5
            ElseIf comboq_905.SelectedIndex = 4 Then
                qprimo = 1.25
            ElseIf comboq_905.SelectedIndex = 5 Then
                qprimo = 1.0
            Else
                comboq_905.BackColor = Color.Red
                tabdatos_905.SelectedIndex = 0
                Exit Sub
            End If
        End If


        Dim alfa As Double
        ' alfa comes from four fixed positions, 1.0 down to 0.7 in steps of 0.1. Any other index,
        ' including no selection, is rejected.
        If combofirreg_905.SelectedIndex = 0 Then
            alfa = 1.0
        ElseIf combofirreg_905.SelectedIndex = 1 Then
            alfa = 0.9
        ElseIf combofirreg_905.SelectedIndex = 2 Then
            alfa = 0.8
        ElseIf combofirreg_905.SelectedIndex = 3 Then
            alfa = 0.7
        Else
            combofirreg_905.BackColor = Color.Red
            tabdatos_905.SelectedIndex = 0
            Exit Sub
        End If


        Dim ro As Double
        ' ro is 3, 2.5 or 2 depending on position. It is passed unchanged to both the elastic and
        ' the design pass.
        If comboro_905.SelectedIndex = 0 Then
            ro = 3
        ElseIf comboro_905.SelectedIndex = 1 Then
            ro = 2.5
        ElseIf comboro_905.SelectedIndex = 2 Then
            ro = 2
        Else
            comboro_905.BackColor = Color.Red
            tabdatos_905.SelectedIndex = 0
            Exit Sub
        End If

        Dim rho As Double
        ' rho is 1.25, 1.0 or 0.8 depending on position. Only the design pass uses it; the elastic
        ' pass forces it to 1.
        If combofredun_905.SelectedIndex = 0 Then
            rho = 1.25
        ElseIf combofredun_905.SelectedIndex = 1 Then
            rho = 1.0
        ElseIf combofredun_905.SelectedIndex = 2 Then
            rho = 0.8
        Else
            combofredun_905.BackColor = Color.Red
            tabdatos_905.SelectedIndex = 0
            Exit Sub
        End If

        If txtamort_905.Text = "" Then
            txtamort_905.BackColor = Color.Red
            tabdatos_905.SelectedIndex = 0
            Exit Sub
        End If
        Dim amor As Double
        ' Damping is entered as a percentage, so 5 becomes 0.05. Zero is rejected, unlike the
        ' acceleration and period fields below, which accept it.
        amor = CDbl(txtamort_905.Text) / 100
        If amor <= 0.0 Then
            txtamort_905.BackColor = Color.GreenYellow
            tabdatos_905.SelectedIndex = 0
            Exit Sub
        End If

        ' acdcheck = 1 switches on degrading behaviour, which also requires a positive soil period
        ' Ts, as t / Ts sets the Acd factor.
        If check2_905.Checked = True Then
            acdcheck = 1
            If txtts_905.Text = "" Then
                txtts_905.BackColor = Color.Red
                tabdatos_905.SelectedIndex = 0
                Exit Sub
            End If
            ' ts is parsed only when degrading behaviour is on. Otherwise it stays 0 and is still
            ' passed to the subroutine together with acdcheck = 0.
            ts = CDbl(txtts_905.Text)
            If ts <= 0.0 Then
                txtts_905.BackColor = Color.GreenYellow
                tabdatos_905.SelectedIndex = 0
                Exit Sub
            End If
        Else
            acdcheck = 0
        End If


        If txtao_905.Text = "" Then
            txtao_905.BackColor = Color.Red
            tabdatos_905.SelectedIndex = 0
            Exit Sub
        End If
        ' Converts the entered acceleration to one common unit. The US label reads in/s2 and the
        ' value is multiplied by 2.54; the SI label reads mm/s2 and the value is multiplied by
        ' 0.1; both therefore end in cm/s2. For example, 100 in/s2 becomes 254.
        If gallalia_main.unidades = "MKS" Then
            ao = CDbl(txtao_905.Text)
        ElseIf gallalia_main.unidades = "US" Then
            ao = CDbl(txtao_905.Text) * 2.54
        ElseIf gallalia_main.unidades = "SI" Then
            ao = CDbl(txtao_905.Text) * 0.1
        Else
        End If
        ' Only negative values are refused, so ao = 0 passes.
        If ao < 0.0 Then
            txtao_905.BackColor = Color.GreenYellow
            tabdatos_905.SelectedIndex = 0
            Exit Sub
        End If

        If txtc_905.Text = "" Then
            txtc_905.BackColor = Color.Red
            tabdatos_905.SelectedIndex = 0
            Exit Sub
        End If
        ' c uses the same conversion as ao, so both reach the subroutine in the same unit.
        If gallalia_main.unidades = "MKS" Then
            c = CDbl(txtc_905.Text)
        ElseIf gallalia_main.unidades = "US" Then
            c = CDbl(txtc_905.Text) * 2.54
        ElseIf gallalia_main.unidades = "SI" Then
            c = CDbl(txtc_905.Text) * 0.1
        Else
        End If

        If c < 0.0 Then
            txtc_905.BackColor = Color.GreenYellow
            tabdatos_905.SelectedIndex = 0
            Exit Sub
        End If


        If txtta_905.Text = "" Then
            txtta_905.BackColor = Color.Red
            tabdatos_905.SelectedIndex = 0
            Exit Sub
        End If
        Dim ta As Double
        ' The periods ta, tb and tc are in seconds, are never unit-converted, and may be zero.
        ta = CDbl(txtta_905.Text)
        If ta < 0.0 Then
            txtta_905.BackColor = Color.GreenYellow
            tabdatos_905.SelectedIndex = 0
            Exit Sub
        End If


        If txttb_905.Text = "" Then
            txttb_905.BackColor = Color.Red
            tabdatos_905.SelectedIndex = 0
            Exit Sub
        End If
        Dim tb As Double
        tb = CDbl(txttb_905.Text)
        If tb < 0.0 Then
            txttb_905.BackColor = Color.GreenYellow
            tabdatos_905.SelectedIndex = 0
            Exit Sub
        End If


        If txttc_905.Text = "" Then
            txttc_905.BackColor = Color.Red
            tabdatos_905.SelectedIndex = 0
            Exit Sub
        End If
        Dim tc As Double
        tc = CDbl(txttc_905.Text)
        If tc < 0.0 Then
            txttc_905.BackColor = Color.GreenYellow
            tabdatos_905.SelectedIndex = 0
            Exit Sub
        End If

        If txtr_905.Text = "" Then
            txtr_905.BackColor = Color.Red
            tabdatos_905.SelectedIndex = 0
            Exit Sub
        End If
        Dim r As Double
        ' r and k are passed exactly as typed. Parametros_cfe15 fills them from its zone and soil
        ' table, but a user may overwrite them before calculating.
        r = CDbl(txtr_905.Text)
        If r < 0.0 Then
            txtr_905.BackColor = Color.GreenYellow
            tabdatos_905.SelectedIndex = 0
            Exit Sub
        End If


        If txtk_905.Text = "" Then
            txtk_905.BackColor = Color.Red
            tabdatos_905.SelectedIndex = 0
            Exit Sub
        End If
        Dim k As Double
        k = CDbl(txtk_905.Text)
        If k < 0.0 Then
            txtk_905.BackColor = Color.GreenYellow
            tabdatos_905.SelectedIndex = 0
            Exit Sub
        End If


        If txttmax_905.Text = "" Then
            txttmax_905.BackColor = Color.Red
            tabdatos_905.SelectedIndex = 0
            Exit Sub
        End If

        Dim Tmax As Double
        ' Tmax, together with deltat, sets the spacing of the period points. In count mode deltat
        ' is derived from it.
        Tmax = CDbl(txttmax_905.Text)

        If Tmax < 0.0 Then
            txttmax_905.BackColor = Color.GreenYellow
            tabdatos_905.SelectedIndex = 0
            Exit Sub
        End If

        ' With check3 ticked, the field holds a number of steps rather than a step size. For
        ' example, Tmax = 4 with 200 steps gives deltat = 0.02. CInt rounds a fractional entry to
        ' a whole number before the check.
        If check3_905.Checked = True Then
            If txtdeltat_905.Text = "" Then
                txtdeltat_905.BackColor = Color.Red
                tabdatos_905.SelectedIndex = 0
                Exit Sub
            End If
            paso = CInt(txtdeltat_905.Text)
            If paso <= 0 Then
                txtdeltat_905.BackColor = Color.GreenYellow
                tabdatos_905.SelectedIndex = 0
                Exit Sub
            End If
            deltat = Tmax / paso
        Else
            If txtdeltat_905.Text = "" Then
                txtdeltat_905.BackColor = Color.Red
                tabdatos_905.SelectedIndex = 0
                Exit Sub
            End If
            ' In step mode the field is the step itself. A non-positive step is reported by
            ' message box instead of by colouring the field.
            deltat = CDbl(txtdeltat_905.Text)
            If deltat <= 0 Then
                tabdatos_905.SelectedIndex = 0
                MessageBox.Show("Error: ∆T > 0", "Gallalia " + gallalia_main.version, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If
        End If

        If txtfactor_905.Text = "" Then
            txtfactor_905.BackColor = Color.Red
            tabdatos_905.SelectedIndex = 0
            Exit Sub
        End If
        ' The group factor, written by Parametros_cfe15 as 1.5 for A2 or 1.0 for B1, is passed to
        ' both passes unchanged.
        factor = CDbl(txtfactor_905.Text)
        If factor < 0.0 Then
            txtfactor_905.BackColor = Color.GreenYellow
            tabdatos_905.SelectedIndex = 0
            Exit Sub
        End If

        ' From here on, any runtime error is treated as a program fault rather than bad input and
        ' goes to macro2.
        On Error GoTo macro2

        Timer1.Enabled = True
        barra_905.Value = 0

        ' Runs the subroutine twice: pass 1 fills the elastic lists and pass 2 fills the design
        ' lists. The lists are passed in so that the subroutine's results are read from them
        ' afterwards.
        For jj = 1 To 2
            If jj = 1 Then
                tipo_espectro = "elastico"
                Dim q As Double
                Dim alfa0 As Double
                Dim rho0 As Double

                ' In the elastic pass q, alfa and rho are all forced to 1, while ro, damping,
                ' degradation and the site parameters are shared. The two curves therefore differ
                ' only through q, alfa and rho.
                q = 1.0
                alfa0 = 1.0
                rho0 = 1.0

                Call subrutinas_900.Espectro_tipo_2(q, alfa0, ro, rho0, amor, acdcheck, tipo_espectro, ts, ao, c, ta, tb, tc, r, k, Tmax, deltat, factor, vectelast_905, vecaelast_905)

            ElseIf jj = 2 Then
                tipo_espectro = "diseno"
                ' The design pass uses the q, alfa and rho validated above.
                Call subrutinas_900.Espectro_tipo_2(qprimo, alfa, ro, rho, amor, acdcheck, tipo_espectro, ts, ao, c, ta, tb, tc, r, k, Tmax, deltat, factor, vectdiseno_905, vecadiseno_905)
            Else
            End If
        Next

        Dim cc, dd As Integer

        ' The grid is filled from the design lists only. The elastic values reach the grid through
        ' Comboespectro_905_SelectedIndexChanged.
        cc = vectdiseno_905.Count
        For tt = 1 To cc
            ' In a/g mode each acceleration is divided by 9.81 and shown to three decimals, so
            ' 4.905 shows as 0.500. Otherwise it is shown in the display unit to two decimals.
            If check4_905.Checked = True Then
                grid1_905(tt, 0) = Format(vectdiseno_905.Item(tt - 1), "###,###,##0.00")
                grid1_905(tt, 1) = Format(vecadiseno_905.Item(tt - 1) / 9.81, "###,###,##0.000")
            Else
                grid1_905(tt, 0) = Format(vectdiseno_905.Item(tt - 1), "###,###,##0.00")
                If gallalia_main.unidades = "MKS" Then
                    grid1_905(tt, 1) = Format(vecadiseno_905.Item(tt - 1), "###,###,##0.00")
                ElseIf gallalia_main.unidades = "US" Then
                    ' US values are divided by 0.3048, so 3.048 m/s2 shows as 10.00 ft/s2. The SI
                    ' branch divides by 1 and leaves the value unchanged.
                    grid1_905(tt, 1) = Format(vecadiseno_905.Item(tt - 1) / 0.3048, "###,###,##0.00")
                ElseIf gallalia_main.unidades = "SI" Then
                    grid1_905(tt, 1) = Format(vecadiseno_905.Item(tt - 1) / 1, "###,###,##0.00")
                Else
                End If
            End If

            ' Adds a row after each written row, so the grid always ends with one empty row. The
            ' save routine relies on this when it uses Rows.Count - 2 as the number of points.
            grid1_905.Rows.Add()
        Next

        cc = vectelast_905.Count
        dd = vectdiseno_905.Count

        ' The arrays are sized from the list counts. With an empty list the upper bound is -1,
        ' which gives a zero-length array.
        Dim telast(cc - 1) As Double
        Dim aelast(cc - 1) As Double

        Dim tdiseno(dd - 1) As Double
        Dim adiseno(dd - 1) As Double


        ' Applies the same scaling as the grid, so the chart and the grid show the same numbers.
        For tt = 0 To cc - 1
            If check4_905.Checked = True Then
                telast(tt) = vectelast_905.Item(tt)
                aelast(tt) = vecaelast_905.Item(tt) / 9.81
            Else
                telast(tt) = vectelast_905.Item(tt)
                If gallalia_main.unidades = "MKS" Then
                    aelast(tt) = vecaelast_905.Item(tt)
                ElseIf gallalia_main.unidades = "US" Then
                    aelast(tt) = vecaelast_905.Item(tt) / 0.3048
                ElseIf gallalia_main.unidades = "SI" Then
                    aelast(tt) = vecaelast_905.Item(tt) / 1
                Else
                End If
            End If
        Next

        ' CopyDataIn copies the array into the series; the X and Y arrays are filled from the same
        ' index, so they pair point by point.
        ds1_905.X.CopyDataIn(telast)
        ds1_905.Y.CopyDataIn(aelast)
        ds1_905.SymbolStyle.Color = Color.Orange
        ds1_905.SymbolStyle.Shape = C1.Win.C1Chart.SymbolShapeEnum.Box
        ds1_905.SymbolStyle.Size = 3
        ds1_905.LineStyle.Color = Color.Orange
        ds1_905.LineStyle.Pattern = C1.Win.C1Chart.LinePatternEnum.Solid
        ds1_905.LineStyle.Thickness = 1

        For tt = 0 To dd - 1
            If check4_905.Checked = True Then
                tdiseno(tt) = vectdiseno_905.Item(tt)
                adiseno(tt) = vecadiseno_905.Item(tt) / 9.81
            Else
                tdiseno(tt) = vectdiseno_905.Item(tt)
                If gallalia_main.unidades = "MKS" Then
                    adiseno(tt) = vecadiseno_905.Item(tt)
                ElseIf gallalia_main.unidades = "US" Then
                    adiseno(tt) = vecadiseno_905.Item(tt) / 0.3048
                ElseIf gallalia_main.unidades = "SI" Then
                    adiseno(tt) = vecadiseno_905.Item(tt) / 1
                Else
                End If
            End If
        Next

        ds2_905.X.CopyDataIn(tdiseno)
        ds2_905.Y.CopyDataIn(adiseno)
        ds2_905.SymbolStyle.Color = Color.DodgerBlue
        ds2_905.SymbolStyle.Shape = C1.Win.C1Chart.SymbolShapeEnum.Box
        ds2_905.SymbolStyle.Size = 3
        ds2_905.LineStyle.Color = Color.DodgerBlue
        ds2_905.LineStyle.Pattern = C1.Win.C1Chart.LinePatternEnum.Solid
        ds2_905.LineStyle.Thickness = 1

        ' The legend is shown only once both curves are labelled. The reset steps hide it again.
        ds1_905.Label = "Elastic"
        ds2_905.Label = "Design"
        chart1_905.Legend.Visible = True
        chart1_905.Legend.Compass = CType(1, C1.Win.C1Chart.CompassEnum)

        ' This is reached only when every step above succeeded. It is the only place that sets the
        ' status to available, which the change handlers then test.
        RibbonButton1.SmallImage = My.Resources.Resource1.results_green
        RibbonLabel1.Text = "Results: Available"

        Exit Sub
' Handles input conversion errors. The status stays at not available, and any partly filled
' controls remain as they were.
macro:

        MessageBox.Show("Data entry error!", "Gallalia " _
    + gallalia_main.version, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

        Exit Sub
' Handles errors raised during the computation or the display steps.
macro2:
        MessageBox.Show("Program error, please report!", "Gallalia " _
+ gallalia_main.version, MessageBoxButtons.OK, MessageBoxIcon.Hand)

        Exit Sub

    End Sub


    ''' <summary>
    ''' Derives the spectrum parameters from the group, zone and soil selections and the reference
    ''' acceleration aor, then writes them into the input fields read by the calculate button. The
    ''' output fields are cleared first, so any early exit or parse error leaves them blank, and a
    ''' later calculation then stops on the first empty field.
    ''' </summary>
    Private Sub Parametros_cfe15()

        Dim ao As Double
        Dim c As Double
        Dim fsit As Double
        Dim ta As Double
        Dim tb As Double
        Dim tc As Double
        Dim r As Double
        Dim k As Double
        Dim fres As Double
        Dim zona, grupo, suelo As String
        Dim aor As Double
        Dim factor As Double

        txtfsit_905.Text = ""
        If combosuelo_905.SelectedIndex = 0 Then

        Else
            txtfres_905.Text = ""
        End If

        txtao_905.Text = ""
        txtc_905.Text = ""
        txtta_905.Text = ""
        txttb_905.Text = ""
        txttc_905.Text = ""
        txtr_905.Text = ""
        txtk_905.Text = ""
        txtfactor_905.Text = ""

        ' A conversion error, for example while aor is only partly typed, jumps to the end and
        ' leaves the outputs blank.
        On Error GoTo jump
        If combogrupo_905.SelectedIndex = 0 Then
            grupo = "A2"
        ElseIf combogrupo_905.SelectedIndex = 1 Then
            grupo = "B1"
        Else
            combogrupo_905.BackColor = Color.Red
            tabdatos_905.SelectedIndex = 0
            Exit Sub
        End If


        If combozona_905.SelectedIndex = 0 Then
            zona = "A"
        ElseIf combozona_905.SelectedIndex = 1 Then
            zona = "B"
        ElseIf combozona_905.SelectedIndex = 2 Then
            zona = "C"
        ElseIf combozona_905.SelectedIndex = 3 Then
            zona = "D"
        Else
            combozona_905.BackColor = Color.Red
            tabdatos_905.SelectedIndex = 0
            Exit Sub
        End If

        If combosuelo_905.SelectedIndex = 0 Then
            suelo = "I"
        ElseIf combosuelo_905.SelectedIndex = 1 Then
            suelo = "II"
        ElseIf combosuelo_905.SelectedIndex = 2 Then
            suelo = "III"
        Else
            combosuelo_905.BackColor = Color.Red
            tabdatos_905.SelectedIndex = 0
            Exit Sub
        End If


        If txtaor_905.Text = "" Or txtaor_905.Text = "Prodisis" Then
            txtaor_905.BackColor = Color.Red
            tabdatos_905.SelectedIndex = 0
            Exit Sub
        End If
        ' Uses the same conversion to cm/s2 as the calculation. The interpolation below works on
        ' this converted aor, so its breakpoints 50, 100, 200 and 290 are in that unit.
        If gallalia_main.unidades = "MKS" Then
            aor = CDbl(txtaor_905.Text)
        ElseIf gallalia_main.unidades = "US" Then
            aor = CDbl(txtaor_905.Text) * 2.54
        ElseIf gallalia_main.unidades = "SI" Then
            aor = CDbl(txtaor_905.Text) * 0.1
        Else
        End If
        If aor < 0.0 Then
            txtaor_905.BackColor = Color.GreenYellow
            tabdatos_905.SelectedIndex = 0
            Exit Sub
        End If

        ' For soil I, fres is read from the user and fsit is later fixed at 1. For soils II and
        ' III, both values come from the table below.
        If combosuelo_905.SelectedIndex = 0 Then
            If txtfres_905.Text = "" Or txtfres_905.Text = "Prodisis" Then
                txtfres_905.BackColor = Color.Red
                tabdatos_905.SelectedIndex = 0
                Exit Sub
            End If
            fres = CDbl(txtfres_905.Text)
            If fres < 0.0 Then
                txtfres_905.BackColor = Color.GreenYellow
                tabdatos_905.SelectedIndex = 0
                Exit Sub
            End If
        End If


        ' Group A2 gives factor 1.5 and B1 gives 1.0. The zone and soil checks above have already
        ' ensured a valid group.
        If grupo = "A2" Then
            factor = 1.5
        ElseIf grupo = "B1" Then
            factor = 1.0
        End If


        ' The zone A values are constants. Each later zone interpolates linearly in aor, and at
        ' its breakpoint it meets the previous zone: zone B at aor = 50 gives 2.6 and 3.8 for soil
        ' II, the same as zone A.
        If zona = "A" Then
            If suelo = "I" Then
                fsit = 1
            ElseIf suelo = "II" Then
                fsit = 2.6
                fres = 3.8
            ElseIf suelo = "III" Then
                fsit = 3
                fres = 4.2
            End If
        ElseIf zona = "B" Then
            If suelo = "I" Then
                fsit = 1
            ElseIf suelo = "II" Then
                ' For example, aor = 100 gives fsit = 2.6 - 0.2 × 1 = 2.4 and fres = 3.8 - 0.2 =
                ' 3.6, which are the zone C values at its own breakpoint of 100.
                fsit = 2.6 - 0.2 * ((aor - 50) / (50))
                fres = 3.8 - 0.2 * ((aor - 50) / (50))
            ElseIf suelo = "III" Then
                fsit = 3 - 0.3 * ((aor - 50) / (50))
                fres = 4.2 - 0.3 * ((aor - 50) / (50))
            End If
        ElseIf zona = "C" Then
            If suelo = "I" Then
                fsit = 1
            ElseIf suelo = "II" Then
                fsit = 2.4 - 0.3 * ((aor - 100) / (100))
                fres = 3.6 - 0.2 * ((aor - 100) / (100))
            ElseIf suelo = "III" Then
                fsit = 2.7 - 0.4 * ((aor - 100) / (100))
                fres = 3.9 - 0.3 * ((aor - 100) / (100))
            End If
        ElseIf zona = "D" Then
            If suelo = "I" Then
                fsit = 1
            ElseIf suelo = "II" Then
                ' At aor = 200 zone D gives 2.1 and 3.4, which equal zone C at 200 (2.4 - 0.3 and
                ' 3.6 - 0.2). At aor = 490, soil III gives fsit = 1.7 and fres = 3.0.
                fsit = 2.1 - 0.5 * ((aor - 200) / (290))
                fres = 3.4 - 0.5 * ((aor - 200) / (290))
            ElseIf suelo = "III" Then
                fsit = 2.3 - 0.6 * ((aor - 200) / (290))
                fres = 3.6 - 0.6 * ((aor - 200) / (290))
            End If

        End If

        ' ao scales the reference acceleration by the site factor, and c scales ao by the response
        ' factor. For example, aor = 100 with fsit = 2.4 and fres = 3.6 gives ao = 240 and c =
        ' 864.
        ao = fsit * aor
        c = fres * ao

        ' The period table is the same for every zone except ta: zone C soil III uses 0.2, and
        ' zone D soils II and III use 0.1. tb is 0.6, 1.4 or 2 by soil, tc is always 2, r runs
        ' 1/2, 2/3, 1 and k runs 3/2, 1, 1/2.
        If zona = "A" Then
            If suelo = "I" Then
                ta = 0.1
                tb = 0.6
                tc = 2
                r = 1 / 2
                k = 3 / 2
            ElseIf suelo = "II" Then
                ta = 0.2
                tb = 1.4
                tc = 2
                r = 2 / 3
                k = 1
            ElseIf suelo = "III" Then
                ta = 0.3
                tb = 2
                tc = 2
                r = 1
                k = 1 / 2
            End If
        ElseIf zona = "B" Then
            If suelo = "I" Then
                ta = 0.1
                tb = 0.6
                tc = 2
                r = 1 / 2
                k = 3 / 2
            ElseIf suelo = "II" Then
                ta = 0.2
                tb = 1.4
                tc = 2
                r = 2 / 3
                k = 1
            ElseIf suelo = "III" Then
                ta = 0.3
                tb = 2
                tc = 2
                r = 1
                k = 1 / 2
            End If
        ElseIf zona = "C" Then
            If suelo = "I" Then
                ta = 0.1
                tb = 0.6
                tc = 2
                r = 1 / 2
                k = 3 / 2
            ElseIf suelo = "II" Then
                ta = 0.2
                tb = 1.4
                tc = 2
                r = 2 / 3
                k = 1
            ElseIf suelo = "III" Then
                ta = 0.2
                tb = 2
                tc = 2
                r = 1
                k = 1 / 2
            End If
        ElseIf zona = "D" Then
            If suelo = "I" Then
                ta = 0.1
                tb = 0.6
                tc = 2
                r = 1 / 2
                k = 3 / 2
            ElseIf suelo = "II" Then
                ta = 0.1
                tb = 1.4
                tc = 2
                r = 2 / 3
                k = 1
            ElseIf suelo = "III" Then
                ta = 0.1
                tb = 2
                tc = 2
                r = 1
                k = 1 / 2
            End If

        End If

        txtfsit_905.Text = Format(fsit, "###,###,##0.00")
        If combosuelo_905.SelectedIndex = 0 Then

        Else
            txtfres_905.Text = Format(fres, "###,###,##0.00")
        End If
        ' Converts ao and c back to the input unit so the fields match the aor the user typed. For
        ' example, in US an ao of 254 internal units shows as 100.00.
        If gallalia_main.unidades = "MKS" Then
            txtao_905.Text = Format(ao, "###,###,##0.00")
            txtc_905.Text = Format(c, "###,###,##0.00")
        ElseIf gallalia_main.unidades = "US" Then
            txtao_905.Text = Format(ao / 2.54, "###,###,##0.00")
            txtc_905.Text = Format(c / 2.54, "###,###,##0.00")
        ElseIf gallalia_main.unidades = "SI" Then
            txtao_905.Text = Format(ao / 0.1, "###,###,##0.00")
            txtc_905.Text = Format(c / 0.1, "###,###,##0.00")
        Else
        End If

        ' Periods and the dimensionless r and k are written without conversion, and the
        ' calculation reads them back without conversion.
        txtta_905.Text = Format(ta, "###,###,##0.00")
        txttb_905.Text = Format(tb, "###,###,##0.00")
        txttc_905.Text = Format(tc, "###,###,##0.00")
        txtr_905.Text = Format(r, "###,###,##0.00")
        txtk_905.Text = Format(k, "###,###,##0.00")

        txtfactor_905.Text = Format(factor, "###,###,##0.00")

' End of the method for both normal completion and errors. No clean-up is needed because the
' outputs were cleared at the start.
jump:



    End Sub

    ''' <summary>
    ''' Clears any error colour and, if results were available, marks them obsolete. The not
    ''' available state is left unchanged. The parameters are then recomputed because the group sets
    ''' the factor.
    ''' </summary>
    Private Sub Combogrupo_905_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles combogrupo_905.SelectedIndexChanged
        combogrupo_905.BackColor = Color.White
        If RibbonLabel1.Text = "Results: Available" Then
            RibbonButton1.SmallImage = My.Resources.Resource1.results_yellow
            RibbonLabel1.Text = "Results: Obsolete"
        End If

        Call Parametros_cfe15()
    End Sub

    Private Sub Combozona_905_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles combozona_905.SelectedIndexChanged
        combozona_905.BackColor = Color.White

        If RibbonLabel1.Text = "Results: Available" Then
            RibbonButton1.SmallImage = My.Resources.Resource1.results_yellow
            RibbonLabel1.Text = "Results: Obsolete"
        End If

        Call Parametros_cfe15()
    End Sub

    Private Sub Combosuelo_905_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles combosuelo_905.SelectedIndexChanged
        combosuelo_905.BackColor = Color.White

        If combosuelo_905.SelectedIndex = 0 Then
            txtfres_905.Text = "Prodisis"
        Else

        End If


        If RibbonLabel1.Text = "Results: Available" Then
            RibbonButton1.SmallImage = My.Resources.Resource1.results_yellow
            RibbonLabel1.Text = "Results: Obsolete"
        End If

        Call Parametros_cfe15()

    End Sub

    ''' <summary>
    ''' q is not used by Parametros_cfe15, so changes to it only affect the results status and
    ''' trigger no recomputation.
    ''' </summary>
    Private Sub Comboq_905_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles comboq_905.SelectedIndexChanged
        comboq_905.BackColor = Color.White

        If RibbonLabel1.Text = "Results: Available" Then
            RibbonButton1.SmallImage = My.Resources.Resource1.results_yellow
            RibbonLabel1.Text = "Results: Obsolete"
        End If

    End Sub

    Private Sub comboq_905_TextChanged(sender As System.Object, e As System.EventArgs) Handles comboq_905.TextChanged
        comboq_905.BackColor = Color.White

        If RibbonLabel1.Text = "Results: Available" Then
            RibbonButton1.SmallImage = My.Resources.Resource1.results_yellow
            RibbonLabel1.Text = "Results: Obsolete"
        End If
    End Sub


    ''' <summary>
    ''' Ticked means free entry, so the list and text are emptied. Unticked restores the six fixed
    ''' values in the same order that the calculate button maps to 4, 3, 2, 1.5, 1.25 and 1.
    ''' </summary>
    Private Sub Check1_905_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles check1_905.CheckedChanged
        If check1_905.Checked = True Then
            comboq_905.Items.Clear()
            comboq_905.Text = ""
        Else
            comboq_905.Items.Add("4")
            comboq_905.Items.Add("3")
            comboq_905.Items.Add("2")
            comboq_905.Items.Add("1.5")
            comboq_905.Items.Add("1.25")
            comboq_905.Items.Add("1")
            comboq_905.Text = "4"
        End If

        If RibbonLabel1.Text = "Results: Available" Then
            RibbonButton1.SmallImage = My.Resources.Resource1.results_yellow
            RibbonLabel1.Text = "Results: Obsolete"
        End If
    End Sub

    Private Sub Combofirreg_905_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles combofirreg_905.SelectedIndexChanged
        combofirreg_905.BackColor = Color.White

        If RibbonLabel1.Text = "Results: Available" Then
            RibbonButton1.SmallImage = My.Resources.Resource1.results_yellow
            RibbonLabel1.Text = "Results: Obsolete"
        End If
    End Sub

    Private Sub Comboro_905_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles comboro_905.SelectedIndexChanged
        comboro_905.BackColor = Color.White

        If RibbonLabel1.Text = "Results: Available" Then
            RibbonButton1.SmallImage = My.Resources.Resource1.results_yellow
            RibbonLabel1.Text = "Results: Obsolete"
        End If
    End Sub

    Private Sub Combofredun_905_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles combofredun_905.SelectedIndexChanged
        combofredun_905.BackColor = Color.White

        If RibbonLabel1.Text = "Results: Available" Then
            RibbonButton1.SmallImage = My.Resources.Resource1.results_yellow
            RibbonLabel1.Text = "Results: Obsolete"
        End If
    End Sub

    Private Sub Txtamort_905_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtamort_905.TextChanged
        txtamort_905.BackColor = Color.White

        If RibbonLabel1.Text = "Results: Available" Then
            RibbonButton1.SmallImage = My.Resources.Resource1.results_yellow
            RibbonLabel1.Text = "Results: Obsolete"
        End If
    End Sub

    ''' <summary>
    ''' The soil period field can be edited only while degrading behaviour is on, which matches the
    ''' calculate button reading ts only in that case.
    ''' </summary>
    Private Sub Check2_905_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles check2_905.CheckedChanged
        If check2_905.Checked = True Then
            txtts_905.Enabled = True
        Else
            txtts_905.Enabled = False
        End If

        If RibbonLabel1.Text = "Results: Available" Then
            RibbonButton1.SmallImage = My.Resources.Resource1.results_yellow
            RibbonLabel1.Text = "Results: Obsolete"
        End If
    End Sub

    Private Sub Txtts_905_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtts_905.TextChanged
        txtts_905.BackColor = Color.White

        If RibbonLabel1.Text = "Results: Available" Then
            RibbonButton1.SmallImage = My.Resources.Resource1.results_yellow
            RibbonLabel1.Text = "Results: Obsolete"
        End If
    End Sub

    ''' <summary>
    ''' Recomputes on every keystroke. Intermediate text that does not parse leaves the derived
    ''' fields blank until the entry becomes a valid number.
    ''' </summary>
    Private Sub Txtaor_905_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtaor_905.TextChanged
        txtaor_905.BackColor = Color.White

        If RibbonLabel1.Text = "Results: Available" Then
            RibbonButton1.SmallImage = My.Resources.Resource1.results_yellow
            RibbonLabel1.Text = "Results: Obsolete"
        End If

        Call Parametros_cfe15()
    End Sub

    ''' <summary>
    ''' fsit is an output of Parametros_cfe15 and the calculation does not read it, so editing it
    ''' only affects the results status.
    ''' </summary>
    Private Sub Txtfsit_905_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtfsit_905.TextChanged
        txtfsit_905.BackColor = Color.White

        If RibbonLabel1.Text = "Results: Available" Then
            RibbonButton1.SmallImage = My.Resources.Resource1.results_yellow
            RibbonLabel1.Text = "Results: Obsolete"
        End If
    End Sub

    ''' <summary>
    ''' fres is an input only for soil I, so only then does an edit trigger a recomputation. For
    ''' soils II and III this handler also runs when Parametros_cfe15 writes the field itself.
    ''' </summary>
    Private Sub Txtfres_905_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtfres_905.TextChanged
        txtfres_905.BackColor = Color.White

        If RibbonLabel1.Text = "Results: Available" Then
            RibbonButton1.SmallImage = My.Resources.Resource1.results_yellow
            RibbonLabel1.Text = "Results: Obsolete"
        End If

        If combosuelo_905.SelectedIndex = 0 Then
            Call Parametros_cfe15()
        Else

        End If

    End Sub

    ''' <summary>
    ''' Hand edits to the derived fields are not recomputed. The calculation uses whatever these
    ''' fields hold until the next zone, soil, group or aor change overwrites them.
    ''' </summary>
    Private Sub Txtao_905_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtao_905.TextChanged
        txtao_905.BackColor = Color.White

        If RibbonLabel1.Text = "Results: Available" Then
            RibbonButton1.SmallImage = My.Resources.Resource1.results_yellow
            RibbonLabel1.Text = "Results: Obsolete"
        End If
    End Sub

    Private Sub Txtc_905_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtc_905.TextChanged
        txtc_905.BackColor = Color.White

        If RibbonLabel1.Text = "Results: Available" Then
            RibbonButton1.SmallImage = My.Resources.Resource1.results_yellow
            RibbonLabel1.Text = "Results: Obsolete"
        End If
    End Sub

    Private Sub Txtta_905_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtta_905.TextChanged
        txtta_905.BackColor = Color.White

        If RibbonLabel1.Text = "Results: Available" Then
            RibbonButton1.SmallImage = My.Resources.Resource1.results_yellow
            RibbonLabel1.Text = "Results: Obsolete"
        End If
    End Sub

    Private Sub Txttb_905_TextChanged(sender As System.Object, e As System.EventArgs) Handles txttb_905.TextChanged
        txttb_905.BackColor = Color.White

        If RibbonLabel1.Text = "Results: Available" Then
            RibbonButton1.SmallImage = My.Resources.Resource1.results_yellow
            RibbonLabel1.Text = "Results: Obsolete"
        End If
    End Sub

    Private Sub Txttc_905_TextChanged(sender As System.Object, e As System.EventArgs) Handles txttc_905.TextChanged
        txttc_905.BackColor = Color.White

        If RibbonLabel1.Text = "Results: Available" Then
            RibbonButton1.SmallImage = My.Resources.Resource1.results_yellow
            RibbonLabel1.Text = "Results: Obsolete"
        End If
    End Sub

    Private Sub Txtr_905_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtr_905.TextChanged
        txtr_905.BackColor = Color.White

        If RibbonLabel1.Text = "Results: Available" Then
            RibbonButton1.SmallImage = My.Resources.Resource1.results_yellow
            RibbonLabel1.Text = "Results: Obsolete"
        End If
    End Sub

    Private Sub Txtk_905_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtk_905.TextChanged
        txtk_905.BackColor = Color.White

        If RibbonLabel1.Text = "Results: Available" Then
            RibbonButton1.SmallImage = My.Resources.Resource1.results_yellow
            RibbonLabel1.Text = "Results: Obsolete"
        End If
    End Sub

    Private Sub Txttmax_905_TextChanged(sender As System.Object, e As System.EventArgs) Handles txttmax_905.TextChanged
        txttmax_905.BackColor = Color.White

        If RibbonLabel1.Text = "Results: Available" Then
            RibbonButton1.SmallImage = My.Resources.Resource1.results_yellow
            RibbonLabel1.Text = "Results: Obsolete"
        End If
    End Sub

    Private Sub Txtdeltat_905_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtdeltat_905.TextChanged
        txtdeltat_905.BackColor = Color.White

        If RibbonLabel1.Text = "Results: Available" Then
            RibbonButton1.SmallImage = My.Resources.Resource1.results_yellow
            RibbonLabel1.Text = "Results: Obsolete"
        End If
    End Sub

    ''' <summary>
    ''' Switches the label between a step count and a step size in seconds, matching the two ways
    ''' the calculate button interprets txtdeltat_905.
    ''' </summary>
    Private Sub Check3_905_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles check3_905.CheckedChanged
        If check3_905.Checked = True Then
            Label21.Text = "   [#]"
        Else
            Label21.Text = "∆T [s]"
        End If

        If RibbonLabel1.Text = "Results: Available" Then
            RibbonButton1.SmallImage = My.Resources.Resource1.results_yellow
            RibbonLabel1.Text = "Results: Obsolete"
        End If
    End Sub

    Private Sub Txtfactor_905_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtfactor_905.TextChanged
        txtfactor_905.BackColor = Color.White

        If RibbonLabel1.Text = "Results: Available" Then
            RibbonButton1.SmallImage = My.Resources.Resource1.results_yellow
            RibbonLabel1.Text = "Results: Obsolete"
        End If
    End Sub

    Private Sub Btncopy_905_Click(sender As System.Object, e As System.EventArgs) Handles btncopy_905.Click
        Call chart1_905.SaveImage(System.Drawing.Imaging.ImageFormat.Bmp)
    End Sub

    ''' <summary>
    ''' Writes the rows currently shown in the grid, elastic or design, to a text file. The first
    ''' filter adds a four-line header, and the other filters write the data rows only.
    ''' </summary>
    Private Sub Btnsave_905_Click(sender As System.Object, e As System.EventArgs) Handles btnsave_905.Click
        Dim i As Integer

        Dim saveFileDialog1 As New SaveFileDialog

        saveFileDialog1.Title = "Gallalia " + gallalia_main.version + " - Save file"
        saveFileDialog1.Filter = "Spectrum files (*.spe)|*.spe|Text files (*.txt)|*.txt|All files (*.*)|*.*"
        saveFileDialog1.OverwritePrompt = True
        saveFileDialog1.CheckFileExists = False

        Dim nombre As String
        Dim vnombre As String
        Dim pathgrabar As String
        ' Cancelling returns before any file is opened.
        If saveFileDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            pathgrabar = saveFileDialog1.FileName
        Else

            Exit Sub
        End If

        On Error GoTo macro

        Dim sw As New System.IO.StreamWriter(pathgrabar)

        nombre = ""
        vnombre = ""

        ' Walks back from just before the last four characters up to the last directory separator, which
        ' assumes a dot plus three-letter extension. "C:\data\sp1.spe" yields "sp1" after the
        ' reversal below.
        For i = 1 To Len(pathgrabar)
            If Mid(pathgrabar, Len(pathgrabar) - (i + 3), 1) = System.IO.Path.DirectorySeparatorChar Then
                Exit For
            End If
            nombre = nombre + Mid(pathgrabar, Len(pathgrabar) - (i + 3), 1)
        Next

        For i = 0 To Len(nombre) - 1
            vnombre = vnombre + Mid(nombre, Len(nombre) - i, 1)
        Next

        Dim temporal As String
        temporal = ""

        ' Header for the first filter. The fourth line carries the point count, which is
        ' Rows.Count minus the header row and the trailing empty row. For example, 3 points leave
        ' Rows.Count = 5, so the line is "0  3".
        If saveFileDialog1.FilterIndex = 1 Then

            temporal = temporal + "SPECTRUM" + Chr(13) + Chr(10)
            temporal = temporal + vnombre + Chr(13) + Chr(10)
            temporal = temporal + "0" + "  " + "0" + "  " + "0" + "  " + "1" + Chr(13) + Chr(10)
            temporal = temporal + "0" + "  " + CStr(grid1_905.Rows.Count - 2) + Chr(13) + Chr(10)

        Else

        End If
        ' Each row is written exactly as the grid shows it, period and acceleration separated by
        ' two spaces and ended by CR LF, so the formatting and any a/g scaling carry into the
        ' file.
        For i = 1 To grid1_905.Rows.Count - 2
            temporal = temporal & grid1_905(i, 0) & "  " & grid1_905(i, 1) & Chr(13) & Chr(10)

        Next

        'escribe en el archivo
        sw.Write(temporal)
        sw.Close()
        MessageBox.Show("File successfully saved!", "Gallalia " _
 + gallalia_main.version, MessageBoxButtons.OK, MessageBoxIcon.Information)

        Exit Sub
macro:
        ' Closes the writer if it was opened, whatever its last flush does.
        On Error GoTo -1
        On Error Resume Next
        sw.Close()
        MessageBox.Show("File error!", "Gallalia " _
+ gallalia_main.version, MessageBoxButtons.OK, MessageBoxIcon.Warning)
    End Sub

    ''' <summary>
    ''' Shows the elastic list (position 0) or the design list (position 1) in the grid. An empty
    ''' list leaves the grid as it is, which is why the calculate button can set the position before
    ''' the lists are filled.
    ''' </summary>
    Private Sub Comboespectro_905_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles comboespectro_905.SelectedIndexChanged

        If comboespectro_905.SelectedIndex = 0 Then
            If vectelast_905.Count = 0 Then
                Exit Sub
            End If
        ElseIf comboespectro_905.SelectedIndex = 1 Then
            If vectdiseno_905.Count = 0 Then
                Exit Sub
            End If
        Else
            Exit Sub
        End If

        Dim i As Integer

        ' Resets the grid to the header plus one row, then appends rows with the same pattern as
        ' the calculate button, so the trailing empty row is kept here too.
        grid1_905.Rows.Count = 2
        grid1_905(1, 0) = ""
        grid1_905(1, 1) = ""


        If comboespectro_905.SelectedIndex = 0 Then
            For i = 1 To vectelast_905.Count
                If check4_905.Checked = True Then

                    grid1_905(i, 0) = Format(vectelast_905.Item(i - 1), "###,###,##0.00")
                    grid1_905(i, 1) = Format(vecaelast_905.Item(i - 1) / 9.81, "###,###,##0.000")
                Else

                    grid1_905(i, 0) = Format(vectelast_905.Item(i - 1), "###,###,##0.00")
                    If gallalia_main.unidades = "MKS" Then
                        grid1_905(i, 1) = Format(vecaelast_905.Item(i - 1), "###,###,##0.00")
                    ElseIf gallalia_main.unidades = "US" Then
                        grid1_905(i, 1) = Format(vecaelast_905.Item(i - 1) / 0.3048, "###,###,##0.00")
                    ElseIf gallalia_main.unidades = "SI" Then
                        grid1_905(i, 1) = Format(vecaelast_905.Item(i - 1) / 1, "###,###,##0.00")
                    Else
                    End If
                End If

                grid1_905.Rows.Add()
            Next
        ElseIf comboespectro_905.SelectedIndex = 1 Then

            For i = 1 To vectdiseno_905.Count
                If check4_905.Checked = True Then
                    grid1_905(i, 0) = Format(vectdiseno_905.Item(i - 1), "###,###,##0.00")
                    grid1_905(i, 1) = Format(vecadiseno_905.Item(i - 1) / 9.81, "###,###,##0.000")
                Else
                    grid1_905(i, 0) = Format(vectdiseno_905.Item(i - 1), "###,###,##0.00")
                    If gallalia_main.unidades = "MKS" Then
                        grid1_905(i, 1) = Format(vecadiseno_905.Item(i - 1), "###,###,##0.00")
                    ElseIf gallalia_main.unidades = "US" Then
                        grid1_905(i, 1) = Format(vecadiseno_905.Item(i - 1) / 0.3048, "###,###,##0.00")
                    ElseIf gallalia_main.unidades = "SI" Then
                        grid1_905(i, 1) = Format(vecadiseno_905.Item(i - 1) / 1, "###,###,##0.00")
                    Else
                    End If
                End If

                grid1_905.Rows.Add()
            Next
        Else
        End If
    End Sub

    ''' <summary>
    ''' Toggling a/g empties all four lists, clears the chart and resets the status to not
    ''' available. Nothing is shown again until the calculation reruns, and the rerun then applies
    ''' the new scaling to both the grid and the chart.
    ''' </summary>
    Private Sub Check4_905_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles check4_905.CheckedChanged
        vectelast_905.Clear()
        vecaelast_905.Clear()
        vectdiseno_905.Clear()
        vecadiseno_905.Clear()

        If check4_905.Checked = True Then
            'checked
            grid1_905.Rows.Count = 2
            grid1_905(1, 0) = ""
            grid1_905(1, 1) = ""

            ' Only the acceleration header changes; the period column stays in seconds in both
            ' modes.
            grid1_905(0, 1) = "[a/g]"

            chart1_905.ChartGroups.Group0.ChartData.SeriesList.Clear()
            ds1_905 = chart1_905.ChartGroups.Group0.ChartData.SeriesList.AddNewSeries
            ds2_905 = chart1_905.ChartGroups.Group0.ChartData.SeriesList.AddNewSeries

            chart1_905.ChartArea.AxisX.Text = "T [s]"
            chart1_905.ChartArea.AxisY.Text = "[a/g]"
            chart1_905.Legend.Visible = False


        Else
            'unchecked
            grid1_905.Rows.Count = 2
            grid1_905(1, 0) = ""
            grid1_905(1, 1) = ""

            If gallalia_main.unidades = "MKS" Then
                grid1_905(0, 1) = "a [m/s2]"
            ElseIf gallalia_main.unidades = "US" Then
                grid1_905(0, 1) = "a [ft/s2]"
            ElseIf gallalia_main.unidades = "SI" Then
                grid1_905(0, 1) = "a [m/s2]"
            Else
            End If

            chart1_905.ChartGroups.Group0.ChartData.SeriesList.Clear()
            ds1_905 = chart1_905.ChartGroups.Group0.ChartData.SeriesList.AddNewSeries
            ds2_905 = chart1_905.ChartGroups.Group0.ChartData.SeriesList.AddNewSeries

            chart1_905.ChartArea.AxisX.Text = "T [s]"
            If gallalia_main.unidades = "MKS" Then
                chart1_905.ChartArea.AxisY.Text = "a [m/s2]"
            ElseIf gallalia_main.unidades = "US" Then
                chart1_905.ChartArea.AxisY.Text = "a [ft/s2]"
            ElseIf gallalia_main.unidades = "SI" Then
                chart1_905.ChartArea.AxisY.Text = "a [m/s2]"
            Else
            End If
            chart1_905.Legend.Visible = False

        End If

        RibbonButton1.SmallImage = My.Resources.Resource1.results_white
        RibbonLabel1.Text = "Results: Not available"

    End Sub


    Private Sub RibbonButton3_Click(sender As System.Object, e As System.EventArgs) Handles RibbonButton3.Click

    End Sub
End Class
