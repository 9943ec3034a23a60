' Computes two acceleration spectra, an elastic one and a design one, from the parameters typed or
' picked on the form, then shows them in a grid and on a chart and can save the grid to a file.
' Btncalc_908_Click validates every input, calls subrutinas_900.Espectro_tipo_3 once per spectrum,
' and fills the four shared ArrayLists; the grid, chart, spectrum selector and save routine all
' read from those lists or from the grid. Stored accelerations are treated as m/s²: display code
' divides by 0.3048 for ft/s² and by 9.81 for fractions of g. Input change handlers move the
' status label from "Results: Available" to "Results: Obsolete", while Check4 clears the lists and
' resets it to "Results: Not available".
Imports C1.Win.C1Chart
Imports System.IO

Public Class espectrosntc17D_908
    ''' <summary>
    ''' Chart series for the elastic spectrum (orange). It is replaced by a new series whenever the
    ''' chart's series list is cleared, so its value depends on the most recent reset.
    ''' </summary>
    Public ds1_908 As ChartDataSeries
    ''' <summary>
    ''' Chart series for the design spectrum (blue), recreated together with ds1_908.
    ''' </summary>
    Public ds2_908 As ChartDataSeries
    ''' <summary>
    ''' Periods of the elastic spectrum, in the order Espectro_tipo_3 returns them. Each entry lines
    ''' up by index with the same entry in vecaelast_908.
    ''' </summary>
    Public vectelast_908 As ArrayList = New ArrayList
    ''' <summary>
    ''' Elastic accelerations in m/s², matching vectelast_908 index by index; they are converted
    ''' only when shown or charted.
    ''' </summary>
    Public vecaelast_908 As ArrayList = New ArrayList
    ''' <summary>
    ''' Periods of the design spectrum; Btncalc writes these into the grid and Comboespectro
    ''' rewrites the grid from them.
    ''' </summary>
    Public vectdiseno_908 As ArrayList = New ArrayList
    ''' <summary>
    ''' Design accelerations in m/s², matching vectdiseno_908 index by index.
    ''' </summary>
    Public vecadiseno_908 As ArrayList = New ArrayList

    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' Advances the progress bar in steps of 10 per tick until it reaches Maximum. Btncalc
        ' resets it to 0 and turns the timer on just before the spectra are computed.
        If barra_908.Value <> barra_908.Maximum Then barra_908.Value = barra_908.Value + 10
    End Sub
    Private Sub Espectrosntc17D_908_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim themes() As String = C1.Win.C1Themes.C1ThemeController.GetThemes()
        ' gallalia_main.tema is used as an index into the installed theme list.
        Dim theme As String = themes(gallalia_main.tema)
        ' The same theme object is looked up and applied to the tab control, the grid and the
        ' status bar, so those three controls share one appearance.
        C1.Win.C1Themes.C1ThemeController.ApplyThemeToObject(tabdatos_908, C1.Win.C1Themes.C1ThemeController.GetThemeByName(theme, False))
        C1.Win.C1Themes.C1ThemeController.ApplyThemeToObject(grid1_908, C1.Win.C1Themes.C1ThemeController.GetThemeByName(theme, False))
        C1.Win.C1Themes.C1ThemeController.ApplyThemeToObject(C1StatusBar1, C1.Win.C1Themes.C1ThemeController.GetThemeByName(theme, False))

        ' The damping and Ts boxes start disabled; Check2_908_CheckedChanged enables them, and
        ' Btncalc reads them only while check2 is checked.
        txtamort_908.Enabled = False
        txtts_908.Enabled = False

        ' Two empty series are created here so ds1_908 and ds2_908 are usable before the first
        ' calculation. Series 0 holds the elastic data and series 1 the design data.
        chart1_908.ChartGroups(0).ChartData.SeriesList.Clear()
        ds1_908 = chart1_908.ChartGroups(0).ChartData.SeriesList.AddNewSeries()
        ds2_908 = chart1_908.ChartGroups(0).ChartData.SeriesList.AddNewSeries()
        chart1_908.ChartArea.AxisX.Text = "T [s]"
        ' Any unit string other than MKS, US or SI leaves the Y axis caption as set at design
        ' time.
        If gallalia_main.unidades = "MKS" Then
            chart1_908.ChartArea.AxisY.Text = "a [m/s2]"
        ElseIf gallalia_main.unidades = "US" Then
            chart1_908.ChartArea.AxisY.Text = "a [ft/s2]"
        ElseIf gallalia_main.unidades = "SI" Then
            chart1_908.ChartArea.AxisY.Text = "a [m/s2]"
        Else

        End If

        ' Nothing in this form enables these two buttons again.
        RibbonButton2.Enabled = False
        RibbonButton3.Enabled = False

        ' Row 0 of the grid is the header row; data rows start at 1 in every routine that fills
        ' the grid.
        If gallalia_main.unidades = "MKS" Then
            RibbonLabel2.Text = "MKS"
            grid1_908(0, 0) = "T [s]"
            grid1_908(0, 1) = "a [m/s2]"
        ElseIf gallalia_main.unidades = "US" Then
            RibbonLabel2.Text = "US"
            grid1_908(0, 0) = "T [s]"
            grid1_908(0, 1) = "a [ft/s2]"
        ElseIf gallalia_main.unidades = "SI" Then
            RibbonLabel2.Text = "SI"
            grid1_908(0, 0) = "T [s]"
            grid1_908(0, 1) = "a [m/s2]"
        Else

        End If
    End Sub
    Private Sub Btncalc_908_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btncalc_908.Click
        ' Starts each calculation from a blank chart with two fresh series. Without this, points
        ' from an earlier run would stay on the chart next to the new ones.
        chart1_908.ChartGroups(0).ChartData.SeriesList.Clear()
        ds1_908 = chart1_908.ChartGroups(0).ChartData.SeriesList.AddNewSeries()
        ds2_908 = chart1_908.ChartGroups(0).ChartData.SeriesList.AddNewSeries()
        chart1_908.ChartArea.AxisX.Text = "T [s]"
        ' With check4 checked, accelerations are shown as a/g instead of in the current units, and
        ' the Y caption follows that choice.
        If check4_908.Checked = True Then
            chart1_908.ChartArea.AxisY.Text = "[a/g]"
        Else
            If gallalia_main.unidades = "MKS" Then
                chart1_908.ChartArea.AxisY.Text = "a [m/s2]"
            Else
                If gallalia_main.unidades = "US" Then
                    chart1_908.ChartArea.AxisY.Text = "a [ft/s2]"
                Else
                    If gallalia_main.unidades = "SI" Then
                        chart1_908.ChartArea.AxisY.Text = "a [m/s2]"
                    Else
                    End If
                End If
            End If
        End If
        chart1_908.Legend.Visible = False
        ' Shrinks the grid to the header plus one blank row. Later fills write row j and then add
        ' a row, so one spare blank row is always left at the end.
        grid1_908.Rows.Count = 2
        grid1_908(1, 0) = ""
        grid1_908(1, 1) = ""
        ' The lists are emptied before SelectedIndex is set on the next line. If that change fires
        ' Comboespectro_908_SelectedIndexChanged, the handler finds an empty design list and exits
        ' without touching the grid.
        vectelast_908.Clear()
        vecaelast_908.Clear()
        vectdiseno_908.Clear()
        vecadiseno_908.Clear()
        comboespectro_908.SelectedIndex = 1
        ' Results stay marked "Not available" until the very end of a successful run. Any
        ' validation exit or error leaves them that way.
        RibbonButton1.SmallImage = My.Resources.Resource1.results_white
        RibbonLabel1.Text = "Results: Not available"

        'Begin
        On Error GoTo erc_908


        Dim q_908 As Double
        ' With check1 checked, q is typed freely and must be positive. Otherwise the combo index 0
        ' to 4 maps to 4, 3, 2, 1.5 and 1, the same order Check1_908_CheckedChanged adds the items
        ' in. Red marks a missing value, GreenYellow marks an out-of-range one, and every
        ' rejection selects tab 0 and leaves the sub.
        If check1_908.Checked = True Then
            If comboq_908.Text = "" Then
                comboq_908.BackColor = Color.Red
                tabdatos_908.SelectedIndex = 0
                Exit Sub
            Else
                q_908 = CDbl(comboq_908.Text)
                If q_908 <= 0 Then
                    comboq_908.BackColor = Color.GreenYellow
                    tabdatos_908.SelectedIndex = 0
                    Exit Sub
                Else
                End If
            End If
        Else
            If comboq_908.SelectedIndex = 0 Then
                q_908 = 4
            Else
                If comboq_908.SelectedIndex = 1 Then
                    q_908 = 3
                Else
                    If comboq_908.SelectedIndex = 2 Then
                        q_908 = 2
                    Else
                        If comboq_908.SelectedIndex = 3 Then
                            q_908 = 1.5
                        Else
                            If comboq_908.SelectedIndex = 4 Then
                                q_908 = 1
                            Else
                                comboq_908.BackColor = Color.Red
                                tabdatos_908.SelectedIndex = 0
                                Exit Sub
                            End If
                        End If
                    End If
                End If
            End If
        End If

        Dim firreg_908 As Double
        ' Combo index 0, 1 or 2 gives 1, 0.8 or 0.7. No selection (index -1) marks the combo red
        ' and stops.
        If combofirreg_908.SelectedIndex = 0 Then
            firreg_908 = 1
        Else
            If combofirreg_908.SelectedIndex = 1 Then
                firreg_908 = 0.8
            Else
                If combofirreg_908.SelectedIndex = 2 Then
                    firreg_908 = 0.7
                Else
                    combofirreg_908.BackColor = Color.Red
                    tabdatos_908.SelectedIndex = 0
                    Exit Sub
                End If
            End If
        End If
        Dim k1_908 As Double
        ' Combo index 0, 1 or 2 gives k1 of 1.25, 1 or 0.8. The same k1 is used for both the
        ' elastic and the design spectrum.
        If combok1_908.SelectedIndex = 0 Then
            k1_908 = 1.25
        Else
            If combok1_908.SelectedIndex = 1 Then
                k1_908 = 1
            Else
                If combok1_908.SelectedIndex = 2 Then
                    k1_908 = 0.8
                Else
                    combok1_908.BackColor = Color.Red
                    tabdatos_908.SelectedIndex = 0
                    Exit Sub
                End If
            End If
        End If

        Dim amortcheck_908 As Integer
        Dim amorti_908, ts_908 As Double
        ' Damping and Ts are read only when check2 is on. Otherwise amortcheck_908 is 0 and both
        ' stay at 0.
        If check2_908.Checked = True Then
            amortcheck_908 = 1
            If txtamort_908.Text = "" Then
                txtamort_908.BackColor = Color.Red
                tabdatos_908.SelectedIndex = 0
                Exit Sub
            End If
            amorti_908 = CDbl(txtamort_908.Text) / 100   'porcentage--> decimal
            ' Damping must be strictly positive; for example, 5 typed becomes 0.05. Ts, checked
            ' below, only has to be non-negative, so 0 is accepted.
            If amorti_908 <= 0 Then
                txtamort_908.BackColor = Color.GreenYellow
                tabdatos_908.SelectedIndex = 0
                Exit Sub
            End If


            ' The literal text "Sasid" is rejected the same way as an empty box.
            If txtts_908.Text = "" Or txtts_908.Text = "Sasid" Then
                txtts_908.BackColor = Color.Red
                tabdatos_908.SelectedIndex = 0
                Exit Sub
            End If
            ts_908 = CDbl(txtts_908.Text)
            If ts_908 < 0 Then
                txtts_908.BackColor = Color.GreenYellow
                tabdatos_908.SelectedIndex = 0
                Exit Sub
            End If
        Else
            amortcheck_908 = 0
        End If

        ' Ao, c, Ta, Tb and k all follow the same pattern. Empty or "Sasid" marks the box red, a
        ' negative value marks it GreenYellow, and zero is accepted.
        If txtao_908.Text = "" Or txtao_908.Text = "Sasid" Then
            txtao_908.BackColor = Color.Red
            tabdatos_908.SelectedIndex = 0
            Exit Sub
        End If
        Dim ao_908 As Double
        ao_908 = CDbl(txtao_908.Text)
        If ao_908 < 0 Then
            txtao_908.BackColor = Color.GreenYellow
            tabdatos_908.SelectedIndex = 0
            Exit Sub
        End If

        If txtc_908.Text = "" Or txtc_908.Text = "Sasid" Then
            txtc_908.BackColor = Color.Red
            tabdatos_908.SelectedIndex = 0
            Exit Sub
        End If
        Dim c_908 As Double
        c_908 = CDbl(txtc_908.Text)
        If c_908 < 0 Then
            txtc_908.BackColor = Color.GreenYellow
            tabdatos_908.SelectedIndex = 0
            Exit Sub
        End If

        If txtta_908.Text = "" Or txtta_908.Text = "Sasid" Then
            txtta_908.BackColor = Color.Red
            tabdatos_908.SelectedIndex = 0
            Exit Sub
        End If
        Dim ta_908 As Double
        ta_908 = CDbl(txtta_908.Text)
        If ta_908 < 0 Then
            txtta_908.BackColor = Color.GreenYellow
            tabdatos_908.SelectedIndex = 0
            Exit Sub
        End If

        If txttb_908.Text = "" Or txttb_908.Text = "Sasid" Then
            txttb_908.BackColor = Color.Red
            tabdatos_908.SelectedIndex = 0
            Exit Sub
        End If
        Dim tb_908 As Double
        tb_908 = CDbl(txttb_908.Text)
        If tb_908 < 0 Then
            txttb_908.BackColor = Color.GreenYellow
            tabdatos_908.SelectedIndex = 0
            Exit Sub
        End If

        If txtk_908.Text = "" Or txtk_908.Text = "Sasid" Then
            txtk_908.BackColor = Color.Red
            tabdatos_908.SelectedIndex = 0
            Exit Sub
        End If
        Dim k_908 As Double
        k_908 = CDbl(txtk_908.Text)
        If k_908 < 0 Then
            txtk_908.BackColor = Color.GreenYellow
            tabdatos_908.SelectedIndex = 0
            Exit Sub
        End If

        ' Only an empty box is caught here. Text such as "Sasid" fails CDbl and goes to the data
        ' entry error handler instead.
        If txttmax_908.Text = "" Then
            txttmax_908.BackColor = Color.Red
            tabdatos_908.SelectedIndex = 0
            Exit Sub
        Else
        End If
        Dim tmax_908 As Double
        tmax_908 = CDbl(txttmax_908.Text)
        If tmax_908 < 0 Then
            txttmax_908.BackColor = Color.GreenYellow
            tabdatos_908.SelectedIndex = 0
            Exit Sub
        End If

        Dim deltat_908 As Double
        ' With check3 checked, the box holds a number of steps and the step length is derived from
        ' it. For example, Tmax 4 with 200 steps gives ∆T = 4 / 200 = 0.02 s. CInt rounds a
        ' fractional count to a whole number first.
        If check3_908.Checked = True Then
            If txtdeltat_908.Text = "" Then
                txtdeltat_908.BackColor = Color.Red
                tabdatos_908.SelectedIndex = 0
                Exit Sub
            End If
            Dim paso_908 As Integer
            paso_908 = CInt(txtdeltat_908.Text)

            If paso_908 <= 0 Then
                txtdeltat_908.BackColor = Color.GreenYellow
                tabdatos_908.SelectedIndex = 0
                Exit Sub
            End If
            deltat_908 = tmax_908 / paso_908

        Else
            ' Without check3, the box is the step length itself. A non-positive value gives a
            ' message box rather than a colored box.
            If txtdeltat_908.Text = "" Then
                txtdeltat_908.BackColor = Color.Red
                tabdatos_908.SelectedIndex = 0
                Exit Sub
            End If
            deltat_908 = CDbl(txtdeltat_908.Text)
            If deltat_908 <= 0 Then
                tabdatos_908.SelectedIndex = 0
                MessageBox.Show("Error: ∆T > 0", "Gallalia " & gallalia_main.version, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If
        End If

        Dim factor_908 As Double
        ' Parametros_ntc17 normally fills this box from the group combo, but a typed value is also
        ' accepted if it is not negative.
        If txtfactor_908.Text = "" Then
            txtfactor_908.BackColor = Color.Red
            tabdatos_908.SelectedIndex = 0
            Exit Sub
        End If

        factor_908 = CDbl(txtfactor_908.Text)
        If factor_908 < 0 Then
            txtfactor_908.BackColor = Color.GreenYellow
            tabdatos_908.SelectedIndex = 0
            Exit Sub
        End If

        'End


        'Begin
        On Error GoTo er_908

        Timer1.Enabled = True
        barra_908.Value = 0


        Dim tipo_espectro As String

        Dim q, firreg, factor As Double
        ' Pass 1 builds the elastic spectrum with q, firreg and factor forced to 1 and stores it
        ' in the elastic lists. Pass 2 builds the design spectrum with the user's q, firreg and
        ' factor and stores it in the design lists. All other parameters are the same in both
        ' passes.
        For i As Integer = 1 To 2
            If i = 1 Then
                tipo_espectro = "elastico"
                q = 1
                firreg = 1
                factor = 1
                subrutinas_900.Espectro_tipo_3(q, firreg, k1_908, amortcheck_908, amorti_908, ts_908, tipo_espectro, _
                ao_908, c_908, ta_908, tb_908, k_908, tmax_908, deltat_908, factor, vectelast_908, vecaelast_908)
            ElseIf i = 2 Then
                tipo_espectro = "diseno"
                subrutinas_900.Espectro_tipo_3(q_908, firreg_908, k1_908, amortcheck_908, amorti_908, ts_908, tipo_espectro, _
                ao_908, c_908, ta_908, tb_908, k_908, tmax_908, deltat_908, factor_908, vectdiseno_908, vecadiseno_908)
            Else

            End If
        Next i
        ' Only the design spectrum goes into the grid after a calculation, matching comboespectro
        ' index 1 set earlier. List item j-1 goes to row j because row 0 is the header. For
        ' example, with 3 points the grid grows from 2 to 5 rows: rows 1 to 3 hold data and row 4
        ' is blank. a/g values get three decimals; unit values get two.
        For j As Integer = 1 To vectdiseno_908.Count
            If check4_908.Checked = True Then
                grid1_908(j, 0) = Format(vectdiseno_908(j - 1), "###,###,##0.00")
                grid1_908(j, 1) = Format(vecadiseno_908(j - 1) / 9.81, "###,###,##0.000")
            Else
                grid1_908(j, 0) = Format(vectdiseno_908(j - 1), "###,###,##0.00")
                If gallalia_main.unidades = "MKS" Then
                    grid1_908(j, 1) = Format(vecadiseno_908(j - 1), "###,###,##0.00")
                Else
                    If gallalia_main.unidades = "US" Then
                        grid1_908(j, 1) = Format(vecadiseno_908(j - 1) / 0.3048, "###,###,##0.00")
                    Else
                        If gallalia_main.unidades = "SI" Then
                            grid1_908(j, 1) = Format(vecadiseno_908(j - 1) / 1, "###,###,##0.00")
                        Else

                        End If
                    End If
                End If
            End If
            grid1_908.Rows.Add()
        Next j


        ' A list with no entries gives arrays declared with upper bound -1, which are empty
        ' arrays, so the loops below do not run.
        Dim dimel_908 As Integer = vectelast_908.Count
        Dim dimdis_908 As Integer = vectdiseno_908.Count

        Dim telast_908(dimel_908 - 1), aelast_908(dimel_908 - 1) As Double
        Dim tdiseno_908(dimdis_908 - 1), adiseno_908(dimdis_908 - 1) As Double

        ' Uses the same conversion as the grid: /9.81 for a/g, /0.3048 for US, unchanged for MKS
        ' and SI. An unknown unit string leaves the element at 0.
        For i As Integer = 0 To dimel_908 - 1
            If check4_908.Checked = True Then
                telast_908(i) = vectelast_908(i)
                aelast_908(i) = vecaelast_908(i) / 9.81
            Else
                telast_908(i) = vectelast_908(i)
                If gallalia_main.unidades = "MKS" Then
                    aelast_908(i) = vecaelast_908(i)
                Else
                    If gallalia_main.unidades = "US" Then
                        aelast_908(i) = vecaelast_908(i) / 0.3048
                    Else
                        If gallalia_main.unidades = "SI" Then
                            aelast_908(i) = vecaelast_908(i) / 1
                        Else

                        End If
                    End If
                End If
            End If
        Next
        ' The converted arrays, not the ArrayLists, are passed to the chart, so the chart always
        ' shows display units.
        ds1_908.X.CopyDataIn(telast_908)
        ds1_908.Y.CopyDataIn(aelast_908)
        ds1_908.SymbolStyle.Color = System.Drawing.Color.Orange
        ds1_908.SymbolStyle.Shape = SymbolShapeEnum.Box
        ds1_908.SymbolStyle.Size = 3
        ds1_908.LineStyle.Color = System.Drawing.Color.Orange
        ds1_908.LineStyle.Pattern = LinePatternEnum.Solid
        ds1_908.LineStyle.Thickness = 1

        For i As Integer = 0 To dimdis_908 - 1
            If check4_908.Checked = True Then
                tdiseno_908(i) = vectdiseno_908(i)
                adiseno_908(i) = vecadiseno_908(i) / 9.81
            Else
                tdiseno_908(i) = vectdiseno_908(i)
                If gallalia_main.unidades = "MKS" Then
                    adiseno_908(i) = vecadiseno_908(i)
                Else
                    If gallalia_main.unidades = "US" Then
                        adiseno_908(i) = vecadiseno_908(i) / 0.3048
                    Else
                        If gallalia_main.unidades = "SI" Then
                            adiseno_908(i) = vecadiseno_908(i) / 1
                        Else

                        End If
                    End If
                End If
            End If

        Next
        ds2_908.X.CopyDataIn(tdiseno_908)
        ds2_908.Y.CopyDataIn(adiseno_908)
        ds2_908.SymbolStyle.Color = System.Drawing.Color.DodgerBlue
        ds2_908.SymbolStyle.Shape = SymbolShapeEnum.Box
        ds2_908.SymbolStyle.Size = 3
        ds2_908.LineStyle.Color = System.Drawing.Color.DodgerBlue
        ds2_908.LineStyle.Pattern = LinePatternEnum.Solid
        ds2_908.LineStyle.Thickness = 1

        ' The legend stays hidden while the series are empty and is shown only once both spectra
        ' are plotted.
        ds1_908.Label = "Elastic"
        ds2_908.Label = "Design"
        chart1_908.Legend.Visible = True
        chart1_908.Legend.Compass = CompassEnum.East

        ' This is the only place results are marked "Available", which is the state the change
        ' handlers look for.
        RibbonButton1.SmallImage = My.Resources.Resource1.results_green
        RibbonLabel1.Text = "Results: Available"

        Exit Sub
' Reached only from the validation section. The form keeps the inputs, and results stay "Not
' available".
erc_908:
        MessageBox.Show("Data entry error!", "Gallalia " & gallalia_main.version, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Exit Sub
' Reached after the timer has been started, so the progress bar keeps advancing after this
' message.
er_908:
        MessageBox.Show("Program error, please report!", "Gallalia " & gallalia_main.version, MessageBoxButtons.OK, MessageBoxIcon.Error)
        Exit Sub
        'End

    End Sub
    ''' <summary>
    ''' Derives the factor from the group combo: A1 gives 1.5, A2 gives 1.3 and B gives 1, written
    ''' as text such as "1.50". The box is cleared first, so when no group is chosen it stays empty
    ''' and Btncalc stops on it.
    ''' </summary>
    Private Sub Parametros_ntc17()
        txtfactor_908.Text = ""
        'Begin
        On Error GoTo er_908
        Dim grupo_908 As String
        If combogrupo_908.SelectedIndex = 0 Then
            grupo_908 = "A1"
        Else
            If combogrupo_908.SelectedIndex = 1 Then
                grupo_908 = "A2"
            Else
                If combogrupo_908.SelectedIndex = 2 Then
                    grupo_908 = "B"
                Else
                    combogrupo_908.BackColor = Color.Red
                    tabdatos_908.SelectedIndex = 0
                    Exit Sub
                End If
            End If
        End If

        Dim factor_908 As Double
        If grupo_908 = "A1" Then
            factor_908 = 1.5
        Else
            If grupo_908 = "A2" Then
                factor_908 = 1.3
            Else
                If grupo_908 = "B" Then
                    factor_908 = 1

                Else

                End If
            End If
        End If

        txtfactor_908.Text = Format(factor_908, "###,###,##0.00")
        'End
        Exit Sub
' Errors in this routine are dropped without a message, leaving txtfactor_908 as it was at that
' moment.
er_908:

        Exit Sub
    End Sub
    ''' <summary>
    ''' Changing the group both marks results obsolete and rewrites the factor box. That in turn
    ''' fires Txtfactor_908_TextChanged, which applies the same obsolete marking.
    ''' </summary>
    Private Sub Combogrupo_908_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles combogrupo_908.SelectedIndexChanged
        combogrupo_908.BackColor = Color.White
        If RibbonLabel1.Text = "Results: Available" Then
            RibbonButton1.SmallImage = My.Resources.Resource1.results_yellow
            RibbonLabel1.Text = "Results: Obsolete"
        Else

        End If
        Call Parametros_ntc17()
    End Sub
    Private Sub Comboq_908_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles comboq_908.SelectedIndexChanged
        comboq_908.BackColor = Color.White
        ' Only the "Available" state changes to "Obsolete"; "Not available" is left alone, so an
        ' unsuccessful run is never shown as obsolete.
        If RibbonLabel1.Text = "Results: Available" Then
            RibbonButton1.SmallImage = My.Resources.Resource1.results_yellow
            RibbonLabel1.Text = "Results: Obsolete"
        Else

        End If
    End Sub
    ''' <summary>
    ''' Typed text in the q combo counts as a change just like picking an item, which matters when
    ''' check1 allows free entry.
    ''' </summary>
    Private Sub comboq_908_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles comboq_908.TextChanged
        comboq_908.BackColor = Color.White
        If RibbonLabel1.Text = "Results: Available" Then
            RibbonButton1.SmallImage = My.Resources.Resource1.results_yellow
            RibbonLabel1.Text = "Results: Obsolete"
        Else

        End If
    End Sub

    Private Sub Check1_908_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles check1_908.CheckedChanged
        ' Checking check1 switches q to free typing by emptying the list. Unchecking restores the
        ' five fixed values in the order Btncalc maps indices 0 to 4, and shows "4".
        If check1_908.Checked = True Then
            comboq_908.Items.Clear()
            comboq_908.Text = ""
        Else
            comboq_908.Items.Add("4")
            comboq_908.Items.Add("3")
            comboq_908.Items.Add("2")
            comboq_908.Items.Add("1.5")
            comboq_908.Items.Add("1")
            comboq_908.Text = "4"
        End If
        If RibbonLabel1.Text = "Results: Available" Then
            RibbonButton1.SmallImage = My.Resources.Resource1.results_yellow
            RibbonLabel1.Text = "Results: Obsolete"
        Else

        End If
    End Sub
    Private Sub Combofirreg_908_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles combofirreg_908.SelectedIndexChanged
        combofirreg_908.BackColor = Color.White
        If RibbonLabel1.Text = "Results: Available" Then
            RibbonButton1.SmallImage = My.Resources.Resource1.results_yellow
            RibbonLabel1.Text = "Results: Obsolete"
        Else

        End If
    End Sub
    Private Sub Combok1_908_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles combok1_908.SelectedIndexChanged
        combok1_908.BackColor = Color.White
        If RibbonLabel1.Text = "Results: Available" Then
            RibbonButton1.SmallImage = My.Resources.Resource1.results_yellow
            RibbonLabel1.Text = "Results: Obsolete"
        Else

        End If
    End Sub
    Private Sub Check2_908_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles check2_908.CheckedChanged
        ' Keeps the damping and Ts boxes editable only while Btncalc will read them.
        If check2_908.Checked = True Then
            txtamort_908.Enabled = True
            txtts_908.Enabled = True
        Else
            txtamort_908.Enabled = False
            txtts_908.Enabled = False
        End If
        If RibbonLabel1.Text = "Results: Available" Then
            RibbonButton1.SmallImage = My.Resources.Resource1.results_yellow
            RibbonLabel1.Text = "Results: Obsolete"
        Else

        End If
    End Sub
    Private Sub Txtamort_908_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtamort_908.TextChanged
        txtamort_908.BackColor = Color.White
        If RibbonLabel1.Text = "Results: Available" Then
            RibbonButton1.SmallImage = My.Resources.Resource1.results_yellow
            RibbonLabel1.Text = "Results: Obsolete"
        Else

        End If
    End Sub
    Private Sub Txtts_908_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtts_908.TextChanged
        txtts_908.BackColor = Color.White
        If RibbonLabel1.Text = "Results: Available" Then
            RibbonButton1.SmallImage = My.Resources.Resource1.results_yellow
            RibbonLabel1.Text = "Results: Obsolete"
        Else

        End If
    End Sub
    Private Sub Txtao_908_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtao_908.TextChanged
        txtao_908.BackColor = Color.White
        If RibbonLabel1.Text = "Results: Available" Then
            RibbonButton1.SmallImage = My.Resources.Resource1.results_yellow
            RibbonLabel1.Text = "Results: Obsolete"
        Else

        End If
    End Sub
    Private Sub Txtc_908_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtc_908.TextChanged
        txtc_908.BackColor = Color.White
        If RibbonLabel1.Text = "Results: Available" Then
            RibbonButton1.SmallImage = My.Resources.Resource1.results_yellow
            RibbonLabel1.Text = "Results: Obsolete"
        Else

        End If
    End Sub
    Private Sub Txtta_908_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtta_908.TextChanged
        txtta_908.BackColor = Color.White
        If RibbonLabel1.Text = "Results: Available" Then
            RibbonButton1.SmallImage = My.Resources.Resource1.results_yellow
            RibbonLabel1.Text = "Results: Obsolete"
        Else

        End If
    End Sub
    Private Sub Txttb_908_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txttb_908.TextChanged
        txttb_908.BackColor = Color.White
        If RibbonLabel1.Text = "Results: Available" Then
            RibbonButton1.SmallImage = My.Resources.Resource1.results_yellow
            RibbonLabel1.Text = "Results: Obsolete"
        Else

        End If
    End Sub
    Private Sub Txtk_908_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtk_908.TextChanged
        txtk_908.BackColor = Color.White
        If RibbonLabel1.Text = "Results: Available" Then
            RibbonButton1.SmallImage = My.Resources.Resource1.results_yellow
            RibbonLabel1.Text = "Results: Obsolete"
        Else

        End If
    End Sub
    Private Sub Txttmax_908_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txttmax_908.TextChanged
        txttmax_908.BackColor = Color.White
        If RibbonLabel1.Text = "Results: Available" Then
            RibbonButton1.SmallImage = My.Resources.Resource1.results_yellow
            RibbonLabel1.Text = "Results: Obsolete"
        Else

        End If
    End Sub
    Private Sub Txtdeltat_908_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtdeltat_908.TextChanged
        txtdeltat_908.BackColor = Color.White
        If RibbonLabel1.Text = "Results: Available" Then
            RibbonButton1.SmallImage = My.Resources.Resource1.results_yellow
            RibbonLabel1.Text = "Results: Obsolete"
        Else

        End If
    End Sub
    ''' <summary>
    ''' The label follows how Btncalc reads txtdeltat_908: a step count when check3 is checked, a
    ''' step length in seconds otherwise.
    ''' </summary>
    Private Sub Check3_908_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles check3_908.CheckedChanged
        If check3_908.Checked = True Then
            Label13.Text = "   [#]"
        Else
            Label13.Text = "∆T [s]"
        End If
        If RibbonLabel1.Text = "Results: Available" Then
            RibbonButton1.SmallImage = My.Resources.Resource1.results_yellow
            RibbonLabel1.Text = "Results: Obsolete"
        Else

        End If
    End Sub
    Private Sub Txtfactor_908_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtfactor_908.TextChanged
        txtfactor_908.BackColor = Color.White
        If RibbonLabel1.Text = "Results: Available" Then
            RibbonButton1.SmallImage = My.Resources.Resource1.results_yellow
            RibbonLabel1.Text = "Results: Obsolete"
        Else

        End If
    End Sub
    Private Sub Btncopy_908_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btncopy_908.Click
        chart1_908.SaveImage(System.Drawing.Imaging.ImageFormat.Bmp)
    End Sub

    Private Sub Btnsave_908_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnsave_908.Click
        ' Filter index 1 (.spe) is the only choice that adds the header block when the file is
        ' written; the other filters write data rows only.
        Dim sfd As New SaveFileDialog
        sfd.Title = "Gallalia " & gallalia_main.version & " - Save file"

        sfd.Filter = "Spectrum files (*.spe)|*.spe|Text files (*.txt)|*.txt|All files (*.*)|*.*"
        sfd.OverwritePrompt = True
        sfd.CheckFileExists = False
        Dim direc As String

        If sfd.ShowDialog = System.Windows.Forms.DialogResult.OK Then
            direc = sfd.FileName
        Else
            ' Cancelling returns before any file is opened or created.
            Return
        End If

        'Begin
        On Error GoTo err_908
        Dim cadena_908 As String
        ' Opening the writer creates the file, or overwrites it after the dialog's confirmation.
        Dim sw As New StreamWriter(direc)
        Dim nombre_908, vnombre_908 As String
        Dim i_908 As Integer
        nombre_908 = ""
        vnombre_908 = ""

        ' Walks backward from the fourth-to-last character, so the last four characters (the dot
        ' and the extension, as in ".spe") are skipped. It collects characters until the last
        ' directory separator: for "C:\data\sismo.spe" it gathers "omsis".
        For i_908 = 1 To Len(direc)
            If Mid(direc, Len(direc) - (i_908 + 3), 1) = System.IO.Path.DirectorySeparatorChar Then
                Exit For
            Else
            End If
            nombre_908 = nombre_908 & Mid(direc, Len(direc) - (i_908 + 3), 1)
        Next i_908

        ' Reverses the collected characters back into reading order; "omsis" becomes "sismo", the
        ' file name without its extension.
        For i_908 = 0 To Len(nombre_908) - 1
            vnombre_908 = vnombre_908 & Mid(nombre_908, Len(nombre_908) - i_908, 1)
        Next i_908
        cadena_908 = ""

        ' The .spe header is four lines: "SPECTRUM", the file name, a fixed line, and "0  "
        ' followed by the number of data rows. For example, a grid of 5 rows gives "0  3".
        If sfd.FilterIndex = 1 Then

            cadena_908 = cadena_908 & "SPECTRUM" & vbCrLf
            cadena_908 = cadena_908 & vnombre_908 & vbCrLf
            cadena_908 = cadena_908 & "0  0  0  1" & vbCrLf
            cadena_908 = cadena_908 & "0  " & grid1_908.Rows.Count - 2 & vbCrLf

        Else

        End If

        ' Writes rows 1 to Count-2, skipping the header row and the trailing blank row. The text
        ' is taken from the grid as already formatted, so it reflects the spectrum and units
        ' currently displayed.
        For i_908 = 1 To grid1_908.Rows.Count - 2
            cadena_908 = cadena_908 & grid1_908(i_908, 0) & "  " & grid1_908(i_908, 1) & vbCrLf
        Next i_908

        sw.Write(cadena_908)
        sw.Close()
        MessageBox.Show("File successfully saved!", "Gallalia " & gallalia_main.version, MessageBoxButtons.OK, MessageBoxIcon.Information)
        Exit Sub
err_908:
        ' Closes the writer if it was opened, whatever its last flush does.
        On Error GoTo -1
        On Error Resume Next
        sw.Close()
        MessageBox.Show("File error!", "Gallalia " & gallalia_main.version, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Exit Sub
        'End
    End Sub

    Private Sub Comboespectro_908_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles comboespectro_908.SelectedIndexChanged
        ' Index 0 shows the elastic spectrum and index 1 the design spectrum. If the chosen list
        ' is empty, or any other index is selected, the grid is left as it is.
        If comboespectro_908.SelectedIndex = 0 Then
            If vectelast_908.Count = 0 Then
                Exit Sub
            Else
            End If
        ElseIf comboespectro_908.SelectedIndex = 1 Then
            If vectdiseno_908.Count = 0 Then
                Exit Sub
            Else
            End If
        Else
            Exit Sub
        End If

        ' Resets the grid to the header and one blank row before refilling it, using the same row
        ' layout and unit conversion as Btncalc.
        grid1_908.Rows.Count = 2
        grid1_908(1, 0) = ""
        grid1_908(1, 1) = ""

        If comboespectro_908.SelectedIndex = 0 Then
            For k As Integer = 1 To vectelast_908.Count
                If check4_908.Checked = True Then
                    grid1_908(k, 0) = Format(vectelast_908(k - 1), "###,###,##0.00")
                    grid1_908(k, 1) = Format(vecaelast_908(k - 1) / 9.81, "###,###,##0.000")
                Else
                    grid1_908(k, 0) = Format(vectelast_908(k - 1), "###,###,##0.00")
                    If gallalia_main.unidades = "MKS" Then
                        grid1_908(k, 1) = Format(vecaelast_908(k - 1), "###,###,##0.00")
                    ElseIf gallalia_main.unidades = "US" Then
                        grid1_908(k, 1) = Format(vecaelast_908(k - 1) / 0.3048, "###,###,##0.00")
                    ElseIf gallalia_main.unidades = "SI" Then
                        grid1_908(k, 1) = Format(vecaelast_908(k - 1) / 1, "###,###,##0.00")
                    Else

                    End If
                End If

                grid1_908.Rows.Add()
            Next k
        ElseIf comboespectro_908.SelectedIndex = 1 Then
            For k As Integer = 1 To vectdiseno_908.Count
                If check4_908.Checked = True Then
                    grid1_908(k, 0) = Format(vectdiseno_908(k - 1), "###,###,##0.00")
                    grid1_908(k, 1) = Format(vecadiseno_908(k - 1) / 9.81, "###,###,##0.000")
                Else
                    grid1_908(k, 0) = Format(vectdiseno_908(k - 1), "###,###,##0.00")
                    If gallalia_main.unidades = "MKS" Then
                        grid1_908(k, 1) = Format(vecadiseno_908(k - 1), "###,###,##0.00")
                    ElseIf gallalia_main.unidades = "US" Then
                        grid1_908(k, 1) = Format(vecadiseno_908(k - 1) / 0.3048, "###,###,##0.00")
                    ElseIf gallalia_main.unidades = "SI" Then
                        grid1_908(k, 1) = Format(vecadiseno_908(k - 1) / 1, "###,###,##0.00")
                    Else

                    End If
                End If

                grid1_908.Rows.Add()
            Next k
        Else

        End If
    End Sub

    Private Sub Check4_908_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles check4_908.CheckedChanged
        ' Switching between a/g and unit display throws away all computed spectra and resets the
        ' grid and chart. The user must run the calculation again, and results become "Not
        ' available".
        vectelast_908.Clear()
        vecaelast_908.Clear()
        vectdiseno_908.Clear()
        vecadiseno_908.Clear()
        If check4_908.Checked = True Then
            grid1_908.Rows.Count = 2
            grid1_908(1, 0) = ""
            grid1_908(1, 1) = ""
            ' Header cell (0,1) follows the display mode; cell (0,0) keeps "T [s]" from Load.
            grid1_908(0, 1) = "[a/g]"
            chart1_908.ChartGroups(0).ChartData.SeriesList.Clear()
            ds1_908 = chart1_908.ChartGroups(0).ChartData.SeriesList.AddNewSeries()
            ds2_908 = chart1_908.ChartGroups(0).ChartData.SeriesList.AddNewSeries()
            chart1_908.ChartArea.AxisX.Text = "T [s]"
            chart1_908.ChartArea.AxisY.Text = "[a/g]"
            chart1_908.Legend.Visible = False
        Else
            grid1_908.Rows.Count = 2
            grid1_908(1, 0) = ""
            grid1_908(1, 1) = ""
            If gallalia_main.unidades = "MKS" Then
                grid1_908(0, 1) = "a [m/s2]"
            Else
                If gallalia_main.unidades = "US" Then
                    grid1_908(0, 1) = "a [ft/s2]"
                Else
                    If gallalia_main.unidades = "SI" Then
                        grid1_908(0, 1) = "a [m/s2]"
                    Else
                    End If
                End If
            End If


            chart1_908.ChartGroups(0).ChartData.SeriesList.Clear()
            ds1_908 = chart1_908.ChartGroups(0).ChartData.SeriesList.AddNewSeries()
            ds2_908 = chart1_908.ChartGroups(0).ChartData.SeriesList.AddNewSeries()
            chart1_908.ChartArea.AxisX.Text = "T [s]"
            If gallalia_main.unidades = "MKS" Then
                chart1_908.ChartArea.AxisY.Text = "a [m/s2]"
            Else
                If gallalia_main.unidades = "US" Then
                    chart1_908.ChartArea.AxisY.Text = "a [ft/s2]"
                Else
                    If gallalia_main.unidades = "SI" Then
                        chart1_908.ChartArea.AxisY.Text = "a [m/s2]"
                    Else
                    End If
                End If
            End If

            chart1_908.Legend.Visible = False
        End If
        RibbonButton1.SmallImage = My.Resources.Resource1.results_white
        RibbonLabel1.Text = "Results: Not available"
    End Sub

    Private Sub RibbonButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RibbonButton3.Click

    End Sub
End Class
