''' <summary>
''' Collects inputs for a response spectrum, passes them to subrutinas_900.Espectro_tipo_1, and
''' shows the returned period and acceleration lists in a grid and a chart, with an option to save
''' them to a file. Choosing group, zone and soil fills six parameter boxes through
''' Parametros_cfe93. Btncalc_901_Click validates every input, runs the routine into vectdiseno_901
''' and vecadiseno_901, converts units and renders the results. The text of RibbonLabel1 acts as
''' shared state: a reset sets Not available, a successful run sets Available, and later input edits
''' turn Available into Obsolete. Btnsave_901_Click writes the grid's formatted cells, so it
''' reflects the last calculation.
''' </summary>
Public Class espectroscfe93D_901

    ''' <summary>
    ''' The single series of chart1_901. Every reset clears the series list and assigns a fresh
    ''' series here, so this field always points at either the series the last calculation filled or
    ''' an empty one.
    ''' </summary>
    Public ds1_901 As C1.Win.C1Chart.ChartDataSeries
    ''' <summary>
    ''' Periods that subrutinas_900.Espectro_tipo_1 receives to fill. They are read as Double by
    ''' index after the call, and the list is cleared before every run and whenever check3_901
    ''' toggles.
    ''' </summary>
    Public vectdiseno_901 As New ArrayList
    ''' <summary>
    ''' Accelerations paired by index with vectdiseno_901. They are stored in the base unit that the
    ''' code converts from: divided by 9.81 for a/g, by 0.3048 for US, and left as they are for MKS
    ''' and SI.
    ''' </summary>
    Public vecadiseno_901 As New ArrayList

#Region "Estilos_901"

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick

        ' The bar advances by 10 on each tick until it equals Maximum. Btncalc_901_Click resets it
        ' to 0 and enables the timer just before the computation.
        If barra_901.Value = barra_901.Maximum Then
        Else
            barra_901.Value = barra_901.Value + 10
        End If

    End Sub

#End Region

#Region "Eventos_Form_901"

    ''' <summary>
    ''' Applies the selected theme, creates an empty chart series and labels the axis and grid
    ''' header for the unit system in gallalia_main.unidades.
    ''' </summary>
    Private Sub Espectroscfe93D_901_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        'THEME
        Dim temas_901() As String = C1.Win.C1Themes.C1ThemeController.GetThemes
        ' gallalia_main.tema is used as an index into the theme list returned by GetThemes.
        Dim theme_901 As String = temas_901(gallalia_main.tema)
        C1.Win.C1Themes.C1ThemeController.ApplyThemeToObject(tabdatos_901, C1.Win.C1Themes.C1ThemeController.GetThemeByName(theme_901, False))
        C1.Win.C1Themes.C1ThemeController.ApplyThemeToObject(grid1_901, C1.Win.C1Themes.C1ThemeController.GetThemeByName(theme_901, False))
        C1.Win.C1Themes.C1ThemeController.ApplyThemeToObject(C1StatusBar1, C1.Win.C1Themes.C1ThemeController.GetThemeByName(theme_901, False))

        ' Clearing the list before AddNewSeries leaves exactly one series, so ds1_901 and the
        ' chart agree from the start.
        chart1_901.ChartGroups.Group0.ChartData.SeriesList.Clear()
        ds1_901 = chart1_901.ChartGroups.Group0.ChartData.SeriesList.AddNewSeries

        chart1_901.ChartArea.AxisX.Text = "T [s]"
        ' If unidades matches none of the three strings, the Y axis label and grid headers keep
        ' their prior text.
        If gallalia_main.unidades = "MKS" Then
            chart1_901.ChartArea.AxisY.Text = "a [m/s2]"
        ElseIf gallalia_main.unidades = "US" Then
            chart1_901.ChartArea.AxisY.Text = "a [ft/s2]"
        ElseIf gallalia_main.unidades = "SI" Then
            chart1_901.ChartArea.AxisY.Text = "a [m/s2]"
        Else
        End If

        RibbonButton2.Enabled = False
        RibbonButton3.Enabled = False

        If gallalia_main.unidades = "MKS" Then
            RibbonLabel2.Text = "MKS"
            grid1_901(0, 0) = "T [s]"
            grid1_901(0, 1) = "a [m/s2]"
        ElseIf gallalia_main.unidades = "US" Then
            RibbonLabel2.Text = "US"
            grid1_901(0, 0) = "T [s]"
            grid1_901(0, 1) = "a [ft/s2]"
        ElseIf gallalia_main.unidades = "SI" Then
            RibbonLabel2.Text = "SI"
            grid1_901(0, 0) = "T [s]"
            grid1_901(0, 1) = "a [m/s2]"
        Else
        End If

    End Sub

    ''' <summary>
    ''' Resets all output first, so any failure below leaves an empty chart and grid with status Not
    ''' available instead of stale results. Inputs are then checked in a fixed order, and the first
    ''' bad one stops the run and selects the input tab. An empty box turns red, and a negative
    ''' value (a non-positive one for a typed Q and for the step count) turns GreenYellow.
    ''' </summary>
    Private Sub Btncalc_901_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btncalc_901.Click

        chart1_901.ChartGroups.Group0.ChartData.SeriesList.Clear()
        ds1_901 = chart1_901.ChartGroups.Group0.ChartData.SeriesList.AddNewSeries
        chart1_901.ChartArea.AxisX.Text = "T [s]"
        ' With check3_901 checked, the axis shows a/g without units, which matches the division by
        ' 9.81 applied to the values below.
        If check3_901.Checked = True Then
            chart1_901.ChartArea.AxisY.Text = "[a/g]"
        Else
            If gallalia_main.unidades = "MKS" Then
                chart1_901.ChartArea.AxisY.Text = "a [m/s2]"
            Else
                If gallalia_main.unidades = "US" Then
                    chart1_901.ChartArea.AxisY.Text = "a [ft/s2]"
                Else
                    If gallalia_main.unidades = "SI" Then
                        chart1_901.ChartArea.AxisY.Text = "a [m/s2]"
                    Else
                    End If
                End If
            End If
        End If
        chart1_901.Legend.Visible = False

        ' Keeps header row 0 and one blank row 1. The fill loop writes row i and then adds a row,
        ' so n results end with n + 2 rows and a trailing blank row. Btnsave_901_Click relies on
        ' this when it writes Rows.Count - 2 lines.
        grid1_901.Rows.Count = 2
        grid1_901(1, 0) = ""
        grid1_901(1, 1) = ""

        vectdiseno_901.Clear()
        vecadiseno_901.Clear()

        RibbonButton1.SmallImage = My.Resources.Resource1.results_white
        RibbonLabel1.Text = "Results: Not available"

        ' Any runtime error while reading inputs, including text that fails the implicit
        ' conversion to Double, jumps to mensaje_900 and shows the data entry message.
        On Error GoTo mensaje_900

        'DADO PROPORCIONADO
        'Q
        Dim variacionq_900 As Double
        ' When checked, Q is typed freely and must be a positive number. When unchecked, Q comes
        ' from the list position; Check1_901_CheckedChanged adds the five entries in the same
        ' order 4, 3, 2, 1.5, 1.
        If check1_901.Checked = True Then
            If comboq_901.Text = "" Then
                comboq_901.BackColor = Color.Red
                tabdatos_901.SelectedIndex = 0
                Exit Sub
            End If
            variacionq_900 = comboq_901.Text
            If variacionq_900 <= 0 Then
                comboq_901.BackColor = Color.GreenYellow
                tabdatos_901.SelectedIndex = 0
                Exit Sub
            End If
        Else
            ' With no selection, SelectedIndex is -1 and falls through to the red branch.
            If comboq_901.SelectedIndex = 0 Then
                variacionq_900 = 4
            ElseIf comboq_901.SelectedIndex = 1 Then
                variacionq_900 = 3
            ElseIf comboq_901.SelectedIndex = 2 Then
                variacionq_900 = 2
            ElseIf comboq_901.SelectedIndex = 3 Then
                variacionq_900 = 1.5
            ElseIf comboq_901.SelectedIndex = 4 Then
                variacionq_900 = 1
            Else
                comboq_901.BackColor = Color.Red
                tabdatos_901.SelectedIndex = 0
                Exit Sub
            End If
        End If

        'FACTOR DE IRREGULARIDAD
        Dim factorirreg_900 As Double
        ' Only the first two list positions are accepted, giving 1 or 0.8; anything else marks the
        ' list red.
        If combofirreg_901.SelectedIndex = 0 Then
            factorirreg_900 = 1
        ElseIf combofirreg_901.SelectedIndex = 1 Then
            factorirreg_900 = 0.8
        Else
            combofirreg_901.BackColor = Color.Red
            tabdatos_901.SelectedIndex = 0
            Exit Sub
        End If

        'ao
        Dim valorao_900 As Double
        If txtao_901.Text = "" Then
            txtao_901.BackColor = Color.Red
            tabdatos_901.SelectedIndex = 0
            Exit Sub
        End If
        valorao_900 = txtao_901.Text
        ' For ao, c, Ta, Tb, r, tmax and the factor, zero is accepted and only negative values are
        ' rejected.
        If valorao_900 < 0 Then
            txtao_901.BackColor = Color.GreenYellow
            tabdatos_901.SelectedIndex = 0
            Exit Sub
        End If

        'c
        Dim valorc_900 As Double
        If txtc_901.Text = "" Then
            txtc_901.BackColor = Color.Red
            tabdatos_901.SelectedIndex = 0
            Exit Sub
        End If
        valorc_900 = txtc_901.Text
        If valorc_900 < 0 Then
            txtc_901.BackColor = Color.GreenYellow
            tabdatos_901.SelectedIndex = 0
            Exit Sub
        End If

        'Ta
        Dim valorta_900 As Double
        If txtta_901.Text = "" Then
            txtta_901.BackColor = Color.Red
            tabdatos_901.SelectedIndex = 0
            Exit Sub
        End If
        valorta_900 = txtta_901.Text
        If valorta_900 < 0 Then
            txtta_901.BackColor = Color.GreenYellow
            tabdatos_901.SelectedIndex = 0
            Exit Sub
        End If

        'Tb
        Dim valortb_900 As Double
        If txttb_901.Text = "" Then
            txttb_901.BackColor = Color.Red
            tabdatos_901.SelectedIndex = 0
            Exit Sub
        End If
        valortb_900 = txttb_901.Text
        If valortb_900 < 0 Then
            txttb_901.BackColor = Color.GreenYellow
            tabdatos_901.SelectedIndex = 0
            Exit Sub
        End If

        'r
        Dim valorr_900 As Double
        If txtr_901.Text = "" Then
            txtr_901.BackColor = Color.Red
            tabdatos_901.SelectedIndex = 0
            Exit Sub
        End If
        valorr_900 = txtr_901.Text
        If valorr_900 < 0 Then
            txtr_901.BackColor = Color.GreenYellow
            tabdatos_901.SelectedIndex = 0
            Exit Sub
        End If

        'tmax
        Dim valortmax_900 As Double
        If txttmax_901.Text = "" Then
            txttmax_901.BackColor = Color.Red
            tabdatos_901.SelectedIndex = 0
            Exit Sub
        End If
        valortmax_900 = txttmax_901.Text
        If valortmax_900 < 0 Then
            txttmax_901.BackColor = Color.GreenYellow
            tabdatos_901.SelectedIndex = 0
            Exit Sub
        End If

        'delta T
        Dim valordelta_900 As Double
        ' When checked, the text is a count of steps that must convert to a positive Integer, and
        ' the step becomes tmax divided by that count. For example, tmax 4 with 40 steps gives
        ' 0.1. When unchecked, the text is the step in seconds.
        If check2_901.Checked = True Then
            If txtdeltat_901.Text = "" Then
                txtdeltat_901.BackColor = Color.Red
                tabdatos_901.SelectedIndex = 0
                Exit Sub
            End If
            Dim paso_900 As Integer = txtdeltat_901.Text
            If paso_900 <= 0 Then
                txtdeltat_901.BackColor = Color.GreenYellow
                tabdatos_901.SelectedIndex = 0
                Exit Sub
            End If
            valordelta_900 = valortmax_900 / paso_900
        Else
            If txtdeltat_901.Text = "" Then
                txtdeltat_901.BackColor = Color.Red
                tabdatos_901.SelectedIndex = 0
                Exit Sub
            End If
            valordelta_900 = txtdeltat_901.Text
            ' Unlike the other fields, a non-positive step shows a message box instead of
            ' recoloring the box.
            If valordelta_900 <= 0 Then
                tabdatos_901.SelectedIndex = 0
                MessageBox.Show("Error: ∆T > 0", "Gallalia " + gallalia_main.version, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If
        End If

        'FACTOR
        Dim factor_900 As Double
        If txtfactor_901.Text = "" Then
            txtfactor_901.BackColor = Color.Red
            tabdatos_901.SelectedIndex = 0
            Exit Sub
        End If
        factor_900 = txtfactor_901.Text
        If factor_900 < 0 Then
            txtfactor_901.BackColor = Color.GreenYellow
            tabdatos_901.SelectedIndex = 0
            Exit Sub
        End If

        ' From here on, errors come from the computation or the rendering, so they go to
        ' mensaje_901 with a different message.
        On Error GoTo mensaje_901

        Timer1.Enabled = True
        barra_901.Value = 0

        ' All ten validated values and the two emptied lists are passed in. The code after the
        ' call reads the lists as equal-length parallel sequences, producing one grid row and one
        ' chart point per entry of vectdiseno_901.
        subrutinas_900.Espectro_tipo_1(variacionq_900, factorirreg_900, valorao_900, valorc_900, valorta_900, valortb_900, valorr_900, valortmax_900, valordelta_900, factor_900, vectdiseno_901, vecadiseno_901)

        ' Grid row i holds list entry i - 1 because row 0 is the header. Periods always get two
        ' decimals; accelerations get three as a/g and two otherwise.
        For i_901 As Integer = 1 To vectdiseno_901.Count

            If check3_901.Checked = True Then
                grid1_901(i_901, 0) = Format(vectdiseno_901(i_901 - 1), "###,###,##0.00")
                ' Dividing by 9.81 expresses the value in multiples of g, so 2.4525 is shown as
                ' "0.250".
                grid1_901(i_901, 1) = Format(vecadiseno_901(i_901 - 1) / 9.81, "###,###,##0.000")
            Else
                grid1_901(i_901, 0) = Format(vectdiseno_901(i_901 - 1), "###,###,##0.00")
                If gallalia_main.unidades = "MKS" Then
                    grid1_901(i_901, 1) = Format(vecadiseno_901(i_901 - 1), "###,###,##0.00")
                Else
                    If gallalia_main.unidades = "US" Then
                        ' Dividing by 0.3048, the metres in a foot, turns m/s2 into ft/s2, so
                        ' 0.3048 is shown as "1.00". The SI branch divides by 1, which leaves the
                        ' value unchanged.
                        grid1_901(i_901, 1) = Format(vecadiseno_901(i_901 - 1) / 0.3048, "###,###,##0.00")
                    Else
                        If gallalia_main.unidades = "SI" Then
                            grid1_901(i_901, 1) = Format(vecadiseno_901(i_901 - 1) / 1, "###,###,##0.00")
                        Else
                        End If
                    End If
                End If
            End If

            ' Adding the row after writing keeps one empty row at the bottom of the grid.
            grid1_901.Rows.Add()

        Next

        ' A second pass builds plain Double arrays with the same conversions as the grid but
        ' without rounding, so the plot is not limited to the displayed decimals. With zero
        ' results, both arrays have length 0.
        Dim elementos_901 As Integer = vectdiseno_901.Count

        Dim tdiseno_901(elementos_901 - 1) As Double
        Dim adiseno_901(elementos_901 - 1) As Double

        For o_901 As Integer = 0 To elementos_901 - 1

            If check3_901.Checked = True Then
                tdiseno_901(o_901) = vectdiseno_901(o_901)
                adiseno_901(o_901) = vecadiseno_901(o_901) / 9.81
            Else
                tdiseno_901(o_901) = vectdiseno_901(o_901)
                If gallalia_main.unidades = "MKS" Then
                    adiseno_901(o_901) = vecadiseno_901(o_901)
                Else
                    If gallalia_main.unidades = "US" Then
                        adiseno_901(o_901) = vecadiseno_901(o_901) / 0.3048
                    Else
                        If gallalia_main.unidades = "SI" Then
                            adiseno_901(o_901) = vecadiseno_901(o_901) / 1
                        Else
                        End If
                    End If
                End If
            End If

        Next

        ' Both arrays have elementos_901 entries, so every X has its Y.
        ds1_901.X.CopyDataIn(tdiseno_901)
        ds1_901.Y.CopyDataIn(adiseno_901)

        ds1_901.SymbolStyle.Color = Color.DodgerBlue
        ds1_901.SymbolStyle.Shape = C1.Win.C1Chart.SymbolShapeEnum.Box
        ds1_901.SymbolStyle.Size = 3

        ds1_901.LineStyle.Color = Color.DodgerBlue
        ds1_901.LineStyle.Pattern = C1.Win.C1Chart.LinePatternEnum.Solid
        ds1_901.LineStyle.Thickness = 1
        ds1_901.Label = "Design"

        ' The legend appears only after a successful plot; every reset path hides it.
        chart1_901.Legend.Visible = True
        chart1_901.Legend.Compass = C1.Win.C1Chart.CompassEnum.South

        ' Setting Available here is what lets the input change handlers later switch the status to
        ' Obsolete.
        RibbonButton1.SmallImage = My.Resources.Resource1.results_green
        RibbonLabel1.Text = "Results: Available"

        ' This exit keeps the success path from running into the message labels below.
        Exit Sub
mensaje_900:
        MessageBox.Show("Data entry error!", "Gallalia " + gallalia_main.version, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Exit Sub
mensaje_901:
        MessageBox.Show("Program error, please report!", "Gallalia " + gallalia_main.version, MessageBoxButtons.OK, MessageBoxIcon.Error)

    End Sub

#End Region

#Region "globales"

    ''' <summary>
    ''' Fills the six parameter boxes from the group, zone and soil selections. The boxes are
    ''' cleared first, so if any selection is missing they stay empty and a later calculation stops
    ''' on the red empty check. Values are written back with two-decimal Format, and
    ''' Btncalc_901_Click reads that text, so the r value 0.6666666666666666 is used as 0.67.
    ''' </summary>
    Private Sub Parametros_cfe93()

        Dim valorrao_900 As Double
        Dim valorrc_900 As Double
        Dim valorrta_900 As Double
        Dim valorrtb_900 As Double
        Dim valorrr_900 As Double
        Dim valorrfactor_900 As Double

        txtao_901.Text = ""
        txtc_901.Text = ""
        txtta_901.Text = ""
        txttb_901.Text = ""
        txtr_901.Text = ""
        txtfactor_901.Text = ""

        ' A runtime error jumps to the label at the end of the method, which leaves without any
        ' message.
        On Error GoTo mensaje_901
        Dim grupo_900 As String
        If combogrupo_901.SelectedIndex = 0 Then
            grupo_900 = "A"
        ElseIf combogrupo_901.SelectedIndex = 1 Then
            grupo_900 = "B"
        Else
            combogrupo_901.BackColor = Color.Red
            tabdatos_901.SelectedIndex = 0
            Exit Sub
        End If

        Dim zona_900 As String
        If combozona_901.SelectedIndex = 0 Then
            zona_900 = "A"
        ElseIf combozona_901.SelectedIndex = 1 Then
            zona_900 = "B"
        ElseIf combozona_901.SelectedIndex = 2 Then
            zona_900 = "C"
        ElseIf combozona_901.SelectedIndex = 3 Then
            zona_900 = "D"
        Else
            combozona_901.BackColor = Color.Red
            tabdatos_901.SelectedIndex = 0
            Exit Sub
        End If

        Dim suelo_900 As String
        If combosuelo_901.SelectedIndex = 0 Then
            suelo_900 = "I"
        ElseIf combosuelo_901.SelectedIndex = 1 Then
            suelo_900 = "II"
        ElseIf combosuelo_901.SelectedIndex = 2 Then
            suelo_900 = "III"
        Else
            combosuelo_901.BackColor = Color.Red
            tabdatos_901.SelectedIndex = 0
            Exit Sub
        End If

        ' The group alone sets the factor: A gives 1.5 and B gives 1.
        If grupo_900 = "A" Then
            valorrfactor_900 = 1.5
        ElseIf grupo_900 = "B" Then
            valorrfactor_900 = 1
        Else
        End If

        ' The zone picks the row and the soil picks the column of a fixed table. For example, zone
        ' B with soil II gives 0.08, 0.30, 0.30, 1.50 and 0.67 after formatting. In every zone, r
        ' depends only on soil: 0.5, 2/3 or 1.
        If zona_900 = "A" Then
            If suelo_900 = "I" Then
                valorrao_900 = 0.02
                valorrc_900 = 0.08
                valorrta_900 = 0.2
                valorrtb_900 = 0.6
                valorrr_900 = 0.5
            ElseIf suelo_900 = "II" Then
                valorrao_900 = 0.04
                valorrc_900 = 0.16
                valorrta_900 = 0.3
                valorrtb_900 = 1.5
                valorrr_900 = 0.6666666666666666
            ElseIf suelo_900 = "III" Then
                valorrao_900 = 0.05
                valorrc_900 = 0.2
                valorrta_900 = 0.6
                valorrtb_900 = 2.9
                valorrr_900 = 1
            Else
            End If
        ElseIf zona_900 = "B" Then
            If suelo_900 = "I" Then
                valorrao_900 = 0.04
                valorrc_900 = 0.14
                valorrta_900 = 0.2
                valorrtb_900 = 0.6
                valorrr_900 = 0.5
            ElseIf suelo_900 = "II" Then
                valorrao_900 = 0.08
                valorrc_900 = 0.3
                valorrta_900 = 0.3
                valorrtb_900 = 1.5
                valorrr_900 = 0.6666666666666666
            ElseIf suelo_900 = "III" Then
                valorrao_900 = 0.1
                valorrc_900 = 0.36
                valorrta_900 = 0.6
                valorrtb_900 = 2.9
                valorrr_900 = 1
            Else
            End If
        ElseIf zona_900 = "C" Then
            ' In zones C and D, the value written to txtta_901 is 0 and ao equals c for each soil.
            If suelo_900 = "I" Then
                valorrao_900 = 0.36
                valorrc_900 = 0.36
                valorrta_900 = 0
                valorrtb_900 = 0.6
                valorrr_900 = 0.5
            ElseIf suelo_900 = "II" Then
                valorrao_900 = 0.64
                valorrc_900 = 0.64
                valorrta_900 = 0
                valorrtb_900 = 1.4
                valorrr_900 = 0.6666666666666666
            ElseIf suelo_900 = "III" Then
                valorrao_900 = 0.64
                valorrc_900 = 0.64
                valorrta_900 = 0
                valorrtb_900 = 1.9
                valorrr_900 = 1
            Else
            End If
        ElseIf zona_900 = "D" Then
            If suelo_900 = "I" Then
                valorrao_900 = 0.5
                valorrc_900 = 0.5
                valorrta_900 = 0
                valorrtb_900 = 0.6
                valorrr_900 = 0.5
            ElseIf suelo_900 = "II" Then
                valorrao_900 = 0.86
                valorrc_900 = 0.86
                valorrta_900 = 0
                valorrtb_900 = 1.2
                valorrr_900 = 0.6666666666666666
            ElseIf suelo_900 = "III" Then
                valorrao_900 = 0.86
                valorrc_900 = 0.86
                valorrta_900 = 0
                valorrtb_900 = 1.7
                valorrr_900 = 1
            Else
            End If
        Else
        End If

        ' Each assignment fires that box's TextChanged handler, which whitens the box and can mark
        ' results Obsolete.
        txtao_901.Text = Format(valorrao_900, "###,###,##0.00")
        txtc_901.Text = Format(valorrc_900, "###,###,##0.00")
        txtta_901.Text = Format(valorrta_900, "###,###,##0.00")
        txttb_901.Text = Format(valorrtb_900, "###,###,##0.00")
        txtr_901.Text = Format(valorrr_900, "###,###,##0.00")
        txtfactor_901.Text = Format(valorrfactor_900, "###,###,##0.00")

mensaje_901:

    End Sub

    ''' <summary>
    ''' Setting the color back to white undoes the red or GreenYellow mark left by
    ''' Btncalc_901_Click. The status moves to Obsolete only from Available, so Not available stays
    ''' as it is. Every handler compares against the exact label text, so rewording any of the three
    ''' status strings breaks this state check.
    ''' </summary>
    Private Sub Combogrupo_901_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles combogrupo_901.SelectedIndexChanged

        combogrupo_901.BackColor = Color.White

        If RibbonLabel1.Text = "Results: Available" Then
            RibbonButton1.SmallImage = My.Resources.Resource1.results_yellow
            RibbonLabel1.Text = "Results: Obsolete"
        Else
        End If

        ' Group, zone and soil changes refill the parameter boxes and overwrite any typed values
        ' there; the Q and irregularity lists do not trigger a refill.
        Parametros_cfe93()

    End Sub

    Private Sub Combozona_901_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles combozona_901.SelectedIndexChanged

        combozona_901.BackColor = Color.White

        If RibbonLabel1.Text = "Results: Available" Then
            RibbonButton1.SmallImage = My.Resources.Resource1.results_yellow
            RibbonLabel1.Text = "Results: Obsolete"
        Else
        End If

        Parametros_cfe93()

    End Sub

    Private Sub Combosuelo_901_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles combosuelo_901.SelectedIndexChanged

        combosuelo_901.BackColor = Color.White

        If RibbonLabel1.Text = "Results: Available" Then
            RibbonButton1.SmallImage = My.Resources.Resource1.results_yellow
            RibbonLabel1.Text = "Results: Obsolete"
        Else
        End If

        Parametros_cfe93()

    End Sub

    ''' <summary>
    ''' Q is read only by Btncalc_901_Click, so changing it just marks results obsolete.
    ''' </summary>
    Private Sub Comboq_901_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles comboq_901.SelectedIndexChanged

        comboq_901.BackColor = Color.White

        If RibbonLabel1.Text = "Results: Available" Then
            RibbonButton1.SmallImage = My.Resources.Resource1.results_yellow
            RibbonLabel1.Text = "Results: Obsolete"
        Else
        End If

    End Sub

    ''' <summary>
    ''' This also fires on each keystroke in free-entry mode and when Check1_901_CheckedChanged
    ''' rewrites the text.
    ''' </summary>
    Private Sub comboq_901_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles comboq_901.TextChanged

        comboq_901.BackColor = Color.White

        If RibbonLabel1.Text = "Results: Available" Then
            RibbonButton1.SmallImage = My.Resources.Resource1.results_yellow
            RibbonLabel1.Text = "Results: Obsolete"
        Else
        End If

    End Sub

    ''' <summary>
    ''' Switching modes rebuilds the list. Checked empties it for free typing. Unchecked refills the
    ''' five values in the order that Btncalc_901_Click maps by index and shows "4".
    ''' </summary>
    Private Sub Check1_901_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles check1_901.CheckedChanged

        If check1_901.Checked = True Then
            comboq_901.Items.Clear()
            comboq_901.Text = ""
        Else
            comboq_901.Items.Add("4")
            comboq_901.Items.Add("3")
            comboq_901.Items.Add("2")
            comboq_901.Items.Add("1.5")
            comboq_901.Items.Add("1")
            comboq_901.Text = "4"
        End If

        If RibbonLabel1.Text = "Results: Available" Then
            RibbonButton1.SmallImage = My.Resources.Resource1.results_yellow
            RibbonLabel1.Text = "Results: Obsolete"
        Else
        End If

    End Sub

    Private Sub Combofirreg_901_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles combofirreg_901.SelectedIndexChanged

        combofirreg_901.BackColor = Color.White

        If RibbonLabel1.Text = "Results: Available" Then
            RibbonButton1.SmallImage = My.Resources.Resource1.results_yellow
            RibbonLabel1.Text = "Results: Obsolete"
        Else
        End If

    End Sub

    ''' <summary>
    ''' This also runs when Parametros_cfe93 clears or fills this box, as do the handlers for c, Ta,
    ''' Tb, r and the factor.
    ''' </summary>
    Private Sub Txtao_901_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtao_901.TextChanged

        txtao_901.BackColor = Color.White

        If RibbonLabel1.Text = "Results: Available" Then
            RibbonButton1.SmallImage = My.Resources.Resource1.results_yellow
            RibbonLabel1.Text = "Results: Obsolete"
        Else
        End If

    End Sub

    Private Sub Txtc_901_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtc_901.TextChanged

        txtc_901.BackColor = Color.White

        If RibbonLabel1.Text = "Results: Available" Then
            RibbonButton1.SmallImage = My.Resources.Resource1.results_yellow
            RibbonLabel1.Text = "Results: Obsolete"
        Else
        End If

    End Sub

    Private Sub Txtta_901_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtta_901.TextChanged

        txtta_901.BackColor = Color.White

        If RibbonLabel1.Text = "Results: Available" Then
            RibbonButton1.SmallImage = My.Resources.Resource1.results_yellow
            RibbonLabel1.Text = "Results: Obsolete"
        Else
        End If

    End Sub

    Private Sub Txttb_901_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txttb_901.TextChanged

        txttb_901.BackColor = Color.White

        If RibbonLabel1.Text = "Results: Available" Then
            RibbonButton1.SmallImage = My.Resources.Resource1.results_yellow
            RibbonLabel1.Text = "Results: Obsolete"
        Else
        End If

    End Sub

    Private Sub Txtr_901_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtr_901.TextChanged

        txtr_901.BackColor = Color.White

        If RibbonLabel1.Text = "Results: Available" Then
            RibbonButton1.SmallImage = My.Resources.Resource1.results_yellow
            RibbonLabel1.Text = "Results: Obsolete"
        Else
        End If

    End Sub

    Private Sub Txttmax_901_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txttmax_901.TextChanged

        txttmax_901.BackColor = Color.White

        If RibbonLabel1.Text = "Results: Available" Then
            RibbonButton1.SmallImage = My.Resources.Resource1.results_yellow
            RibbonLabel1.Text = "Results: Obsolete"
        Else
        End If

    End Sub

    Private Sub Txtdeltat_901_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtdeltat_901.TextChanged

        txtdeltat_901.BackColor = Color.White

        If RibbonLabel1.Text = "Results: Available" Then
            RibbonButton1.SmallImage = My.Resources.Resource1.results_yellow
            RibbonLabel1.Text = "Results: Obsolete"
        Else
        End If

    End Sub

    ''' <summary>
    ''' Label12 shows how txtdeltat_901 is read in each mode: as a step count or as seconds.
    ''' </summary>
    Private Sub Check2_901_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles check2_901.CheckedChanged

        If check2_901.Checked = True Then
            Label12.Text = "   [#]"
        Else
            Label12.Text = "∆T [s]"
        End If

        If RibbonLabel1.Text = "Results: Available" Then
            RibbonButton1.SmallImage = My.Resources.Resource1.results_yellow
            RibbonLabel1.Text = "Results: Obsolete"
        Else
        End If

    End Sub

    Private Sub Txtfactor_901_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtfactor_901.TextChanged

        txtfactor_901.BackColor = Color.White

        If RibbonLabel1.Text = "Results: Available" Then
            RibbonButton1.SmallImage = My.Resources.Resource1.results_yellow
            RibbonLabel1.Text = "Results: Obsolete"
        Else
        End If

    End Sub

#End Region

#Region "Eventos_Grafico_901"

    ''' <summary>
    ''' Uses the chart's own SaveImage with only an image format; no dialog or file path is
    ''' involved.
    ''' </summary>
    Private Sub Btncopy_901_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btncopy_901.Click
        chart1_901.SaveImage(System.Drawing.Imaging.ImageFormat.Bmp)
    End Sub

    ''' <summary>
    ''' Writes the grid, not the stored lists, so the file holds the formatted cell text of the last
    ''' calculation, including group separators and the displayed decimals. After a reset,
    ''' Rows.Count is 2, so no data lines are written.
    ''' </summary>
    Private Sub Btnsave_901_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnsave_901.Click

        Dim contador_900 As Integer
        Dim nombre_900 As String
        Dim direc_901 As String
        Dim vnombre_901 As String

        Dim objDialog_900 As New SaveFileDialog
        objDialog_900.Title = "Gallalia " + gallalia_main.version + " - Save file"
        objDialog_900.Filter = "Spectrum files (*.spe)|*.spe|Text files (*.txt)|*.txt|All files (*.*)|*.*"
        objDialog_900.OverwritePrompt = True
        objDialog_900.CheckFileExists = False

        ' Cancelling leaves without touching any file.
        If objDialog_900.ShowDialog() = DialogResult.OK Then
            direc_901 = objDialog_900.FileName
        Else
            Exit Sub
        End If

        On Error GoTo Mensaje901
        ' Constructing the writer creates or truncates the chosen file, and failures here or later
        ' go to Mensaje901.
        Dim myWrite_900 As System.IO.StreamWriter = New System.IO.StreamWriter(direc_901)

        nombre_900 = ""
        vnombre_901 = ""

        For contador_900 = 1 To Len(direc_901)
            ' Walks backward from four characters before the end, which skips a three-letter
            ' extension and its dot. It collects characters until the first directory separator. The name
            ' comes out reversed and the next loop flips it, so "C:\data\zonaB.spe" gives "zonaB".
            If Mid(direc_901, Len(direc_901) - (contador_900 + 3), 1) = System.IO.Path.DirectorySeparatorChar Then
                Exit For
            Else
                nombre_900 = nombre_900 + Mid(direc_901, Len(direc_901) - (contador_900 + 3), 1)
            End If
        Next contador_900

        ' Reverses the collected characters, so "Banoz" becomes "zonaB".
        For contador_900 = 0 To Len(nombre_900) - 1
            vnombre_901 = vnombre_901 + Mid(nombre_900, Len(nombre_900) - contador_900, 1)
        Next contador_900

        Dim i_901 As Integer
        Dim cadena_900 As String

        cadena_900 = ""

        ' FilterIndex is 1-based, so 1 is the .spe entry. Only that entry gets the four-line
        ' header: "SPECTRUM", the file name without extension, a fixed line, and "0  " followed by
        ' the number of data rows.
        If objDialog_900.FilterIndex = 1 Then
            cadena_900 = cadena_900 + "SPECTRUM" + vbCrLf
            cadena_900 = cadena_900 + vnombre_901 + vbCrLf
            cadena_900 = cadena_900 + "0  0  0  1" + vbCrLf
            cadena_900 = cadena_900 & "0  " & (grid1_901.Rows.Count - 2) & vbCrLf
        Else
        End If

        ' Rows 1 to Rows.Count - 2 skip the header row and the trailing blank row. Each line is
        ' the period cell and the acceleration cell separated by two spaces.
        For i_901 = 1 To grid1_901.Rows.Count - 2
            cadena_900 = cadena_900 & grid1_901(i_901, 0) & "  " & grid1_901(i_901, 1) & vbCrLf
        Next i_901

        myWrite_900.Write(cadena_900)
        myWrite_900.Close()

        MessageBox.Show("File successfully saved!", "Gallalia " + gallalia_main.version, MessageBoxButtons.OK, MessageBoxIcon.Information)

        Exit Sub
Mensaje901:
        ' Closes the writer if it was opened, whatever its last flush does.
        On Error GoTo -1
        On Error Resume Next
        myWrite_900.Close()
        MessageBox.Show("File error!", "Gallalia " + gallalia_main.version, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

    End Sub

#End Region

#Region "Others"

    ''' <summary>
    ''' Switching between a/g and units clears the stored lists, the grid and the chart instead of
    ''' converting them. The status therefore goes to Not available from any state, and a new
    ''' calculation is needed. The header and axis labels follow the chosen mode.
    ''' </summary>
    Private Sub Check3_901_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles check3_901.CheckedChanged

        vectdiseno_901.Clear()
        vecadiseno_901.Clear()

        If check3_901.Checked = True Then
            grid1_901.Rows.Count = 2
            grid1_901(1, 0) = ""
            grid1_901(1, 1) = ""
            grid1_901(0, 1) = "[a/g]"
            chart1_901.ChartGroups.Group0.ChartData.SeriesList.Clear()
            ds1_901 = chart1_901.ChartGroups.Group0.ChartData.SeriesList.AddNewSeries
            chart1_901.ChartArea.AxisX.Text = "T [s]"
            chart1_901.ChartArea.AxisY.Text = "[a/g]"
            chart1_901.Legend.Visible = False
        Else
            grid1_901.Rows.Count = 2
            grid1_901(1, 0) = ""
            grid1_901(1, 1) = ""
            If gallalia_main.unidades = "MKS" Then
                grid1_901(0, 1) = "a [m/s2]"
            Else
                If gallalia_main.unidades = "US" Then
                    grid1_901(0, 1) = "a [ft/s2]"
                Else
                    If gallalia_main.unidades = "SI" Then
                        grid1_901(0, 1) = "a [m/s2]"
                    Else
                    End If
                End If
            End If
            chart1_901.ChartGroups.Group0.ChartData.SeriesList.Clear()
            ds1_901 = chart1_901.ChartGroups.Group0.ChartData.SeriesList.AddNewSeries
            chart1_901.ChartArea.AxisX.Text = "T [s]"
            If gallalia_main.unidades = "MKS" Then
                chart1_901.ChartArea.AxisY.Text = "a [m/s2]"
            ElseIf gallalia_main.unidades = "US" Then
                chart1_901.ChartArea.AxisY.Text = "a [ft/s2]"
            ElseIf gallalia_main.unidades = "SI" Then
                chart1_901.ChartArea.AxisY.Text = "a [m/s2]"
            Else
            End If
            chart1_901.Legend.Visible = False
        End If

        RibbonButton1.SmallImage = My.Resources.Resource1.results_white
        RibbonLabel1.Text = "Results: Not available"

    End Sub

    Private Sub RibbonButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RibbonButton3.Click

    End Sub

#End Region

End Class
