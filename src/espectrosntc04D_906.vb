' Builds a response-spectrum chart and table from seismic parameters on this form, using period in
' seconds against acceleration. Group and zone selections fill the parameter boxes through
' Parametros_ntc04. The calculate button reads and checks each input, passes them to
' subrutinas_900.Espectro_tipo_1, and reads back the two shared ArrayLists of periods and
' accelerations. It then shows those points in grid1_906 and in the chart series ds1_906,
' converted to the active unit system or divided by g. Every input handler flips the ribbon status
' from "Available" to "Obsolete", and the save button writes the grid rows to a text or .spe file.
Imports C1.Win.C1Chart
Imports System.IO

Public Class espectrosntc04D_906
    ''' <summary>
    ''' Current chart series. The calculate button, the Load handler and the check3 handler each
    ''' clear the series list and create a new series, so a reference kept from before a reset
    ''' points at a series that is no longer plotted.
    ''' </summary>
    Public ds1_906 As ChartDataSeries
    ''' <summary>
    ''' Periods of the computed spectrum, paired index by index with vecadiseno_906. Both lists are
    ''' cleared before each calculation and whenever check3 toggles, and the grid and chart loops
    ''' read entry k of each list together as one point.
    ''' </summary>
    Public vectdiseno_906 As New ArrayList
    Public vecadiseno_906 As New ArrayList
    ''' <summary>
    ''' Animates the progress bar in steps of 10 and stops changing it once it reaches Maximum. The
    ''' calculate button resets the bar to 0 and enables the timer, and no shown code disables the
    ''' timer again.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        If barra_906.Value <> barra_906.Maximum Then
            barra_906.Value += 10
        End If
    End Sub
    ''' <summary>
    ''' Applies the theme chosen in gallalia_main, starts an empty chart series, and sets the axis
    ''' and grid header labels from the unit system. Only "MKS", "US" and "SI" are recognised; any
    ''' other value leaves the labels as they are.
    ''' </summary>
    Private Sub Espectrosntc04D_906_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim mythemes As String() = C1.Win.C1Themes.C1ThemeController.GetThemes()
        ' gallalia_main.tema is used as an index into the installed theme list, so it must lie within
        ' that array's bounds.
        Dim myThemeName As String = mythemes(DraleVia.gallalia_main.tema)
        C1.Win.C1Themes.C1ThemeController.ApplyThemeToObject(tabdatos_906, C1.Win.C1Themes.C1ThemeController.GetThemeByName(myThemeName, False))
        C1.Win.C1Themes.C1ThemeController.ApplyThemeToObject(grid1_906, C1.Win.C1Themes.C1ThemeController.GetThemeByName(myThemeName, False))
        C1.Win.C1Themes.C1ThemeController.ApplyThemeToObject(C1StatusBar1, C1.Win.C1Themes.C1ThemeController.GetThemeByName(myThemeName, False))

        ' Add a data series to the ChartGroups object.
        chart1_906.ChartGroups(0).ChartData.SeriesList.Clear()
        ds1_906 = chart1_906.ChartGroups(0).ChartData.SeriesList.AddNewSeries()
        chart1_906.ChartArea.AxisX.Text = "T [s]"
        ' MKS and SI both label accelerations in metres, and only US switches to feet, matching
        ' the 0.3048 division used later for US values.
        If DraleVia.gallalia_main.unidades = "MKS" Then
            chart1_906.ChartArea.AxisY.Text = "a [m/s2]"
        Else
            If DraleVia.gallalia_main.unidades = "US" Then
                chart1_906.ChartArea.AxisY.Text = "a [ft/s2]"
            Else
                If DraleVia.gallalia_main.unidades = "SI" Then
                    chart1_906.ChartArea.AxisY.Text = "a [m/s2]"
                Else
                End If
            End If
        End If
        ' RibbonButton2 and RibbonButton3 start disabled, and no shown code enables them.
        RibbonButton2.Enabled = False
        RibbonButton3.Enabled = False
        If DraleVia.gallalia_main.unidades = "MKS" Then
            RibbonLabel2.Text = "MKS"
            grid1_906(0, 0) = "T [s]"
            grid1_906(0, 1) = "a [m/s2]"
        Else
            If DraleVia.gallalia_main.unidades = "US" Then
                RibbonLabel2.Text = "US"
                grid1_906(0, 0) = "T [s]"
                grid1_906(0, 1) = "a [ft/s2]"
            Else
                If DraleVia.gallalia_main.unidades = "SI" Then
                    RibbonLabel2.Text = "SI"
                    grid1_906(0, 0) = "T [s]"
                    grid1_906(0, 1) = "a [m/s2]"
                Else
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Resets the outputs, then reads the inputs in a fixed order and stops at the first bad one.
    ''' An empty field turns Red, a value out of range turns GreenYellow, and in both cases the
    ''' first tab is shown. Only when every input passes does it call Espectro_tipo_1 and fill the
    ''' grid and the chart.
    ''' </summary>
    Private Sub Btncalc_906_Click(sender As Object, e As EventArgs) Handles btncalc_906.Click
        ' Add a data series to the ChartGroups object.
        chart1_906.ChartGroups(0).ChartData.SeriesList.Clear()
        ds1_906 = chart1_906.ChartGroups(0).ChartData.SeriesList.AddNewSeries()
        chart1_906.ChartArea.AxisX.Text = "T [s]"
        ' When check3 is checked, the results are shown as fractions of g, so the axis drops the
        ' physical unit.
        If check3_906.Checked = True Then
            chart1_906.ChartArea.AxisY.Text = "[a/g]"
        Else
            If DraleVia.gallalia_main.unidades = "MKS" Then
                chart1_906.ChartArea.AxisY.Text = "a [m/s2]"
            Else
                If DraleVia.gallalia_main.unidades = "US" Then
                    chart1_906.ChartArea.AxisY.Text = "a [ft/s2]"
                Else
                    If DraleVia.gallalia_main.unidades = "SI" Then
                        chart1_906.ChartArea.AxisY.Text = "a [m/s2]"
                    Else
                    End If
                End If
            End If
        End If
        chart1_906.Legend.Visible = False
        ' Keeps the header row and one blank data row. The fill loop writes row i and then adds a
        ' row, so N points give N+2 rows with the last one blank. For example, 3 points give 5
        ' rows, with data in rows 1 to 3. The save routine relies on this layout.
        grid1_906.Rows.Count = 2
        grid1_906(1, 0) = ""
        grid1_906(1, 1) = ""
        vectdiseno_906.Clear()
        vecadiseno_906.Clear()
        ' The status is set to "Not available" before validation, so any early Exit Sub below
        ' leaves the results marked as unavailable rather than stale.
        RibbonButton1.SmallImage = My.Resources.Resource1.results_white
        RibbonLabel1.Text = "Results: Not available"
        Dim paso, i As Integer
        Dim Q As Double
        Dim Ao, C, Ta, Tb, r, Tmax, factor, DeltaT As Double
        Dim Firreg As Double
        ' While this handler is active, a text that CDbl or CType cannot convert jumps to err1 and
        ' shows "Data entry error!" instead of raising an exception.
        On Error GoTo err1
        ' In free mode Q is typed in and must be greater than 0. Otherwise the list index maps 0
        ' to 4 to Q values of 4, 3, 2, 1.5 and 1, the same order in which
        ' Check1_906_CheckedChanged adds the items. Changing that item order would change which Q
        ' is used.
        If check1_906.Checked = True Then
            If comboq_906.Text = "" Then
                comboq_906.BackColor = Color.Red
                tabdatos_906.SelectedIndex = 0
                Exit Sub
            Else
                Q = CDbl(comboq_906.Text)
                If Q <= 0 Then
                    comboq_906.BackColor = Color.GreenYellow
                    tabdatos_906.SelectedIndex = 0
                    Exit Sub
                End If
            End If
        Else
            If comboq_906.SelectedIndex = 0 Then
                Q = 4
            Else
                If comboq_906.SelectedIndex = 1 Then
                    Q = 3
                Else
                    If comboq_906.SelectedIndex = 2 Then
                        Q = 2
                    Else
                        If comboq_906.SelectedIndex = 3 Then
                            Q = 1.5
                        Else
                            If comboq_906.SelectedIndex = 4 Then
                                Q = 1
                            Else
                                ' No selection (SelectedIndex -1) lands here, so the field turns
                                ' Red.
                                comboq_906.BackColor = Color.Red
                                tabdatos_906.SelectedIndex = 0
                                Exit Sub
                            End If
                        End If
                    End If
                End If
            End If
        End If
        ' The list index maps 0 to 3 to Firreg values of 1, 0.9, 0.8 and 0.7. Any other index,
        ' including no selection, marks the box Red.
        If combofirreg_906.SelectedIndex = 0 Then
            Firreg = 1
        Else
            If combofirreg_906.SelectedIndex = 1 Then
                Firreg = 0.9
            Else
                If combofirreg_906.SelectedIndex = 2 Then
                    Firreg = 0.8
                Else
                    If combofirreg_906.SelectedIndex = 3 Then
                        Firreg = 0.7
                    Else
                        combofirreg_906.BackColor = Color.Red
                        tabdatos_906.SelectedIndex = 0
                        Exit Sub
                    End If
                End If
            End If
        End If

        ' Ao, C, Ta, Tb, r, Tmax and factor each accept zero and reject only negative values. Q
        ' and DeltaT, by contrast, must be strictly positive.
        If txtao_906.Text = "" Then
            txtao_906.BackColor = Color.Red
            tabdatos_906.SelectedIndex = 0
            Exit Sub
        Else
            Ao = CDbl(txtao_906.Text)
            If Ao < 0 Then
                txtao_906.BackColor = Color.GreenYellow
                tabdatos_906.SelectedIndex = 0
                Exit Sub
            End If
        End If
        If txtc_906.Text = "" Then
            txtc_906.BackColor = Color.Red
            tabdatos_906.SelectedIndex = 0
            Exit Sub
        Else
            C = CDbl(txtc_906.Text)
            If C < 0 Then
                txtc_906.BackColor = Color.GreenYellow
                tabdatos_906.SelectedIndex = 0
                Exit Sub
            End If
        End If
        If txtta_906.Text = "" Then
            txtta_906.BackColor = Color.Red
            tabdatos_906.SelectedIndex = 0
            Exit Sub
        Else
            Ta = CDbl(txtta_906.Text)
            If Ta < 0 Then
                txtta_906.BackColor = Color.GreenYellow
                tabdatos_906.SelectedIndex = 0
                Exit Sub
            End If
        End If
        If txttb_906.Text = "" Then
            txttb_906.BackColor = Color.Red
            tabdatos_906.SelectedIndex = 0
            Exit Sub
        Else
            Tb = CDbl(txttb_906.Text)
            If Tb < 0 Then
                txttb_906.BackColor = Color.GreenYellow
                tabdatos_906.SelectedIndex = 0
                Exit Sub
            End If
        End If
        If txtr_906.Text = "" Then
            txtr_906.BackColor = Color.Red
            tabdatos_906.SelectedIndex = 0
            Exit Sub
        Else
            r = CDbl(txtr_906.Text)
            If r < 0 Then
                txtr_906.BackColor = Color.GreenYellow
                tabdatos_906.SelectedIndex = 0
                Exit Sub
            End If
        End If
        If txttmax_906.Text = "" Then
            txttmax_906.BackColor = Color.Red
            tabdatos_906.SelectedIndex = 0
            Exit Sub
        Else
            Tmax = CDbl(txttmax_906.Text)
            If Tmax < 0 Then
                txttmax_906.BackColor = Color.GreenYellow
                tabdatos_906.SelectedIndex = 0
                Exit Sub
            End If
        End If
        ' When check2 is checked, the box holds a number of intervals and DeltaT = Tmax / paso.
        ' For example, Tmax 4 with 200 intervals gives DeltaT 0.02. A non-numeric text jumps to
        ' err1.
        If check2_906.Checked = True Then
            If txtdeltat_906.Text = "" Then
                txtdeltat_906.BackColor = Color.Red
                tabdatos_906.SelectedIndex = 0
                Exit Sub
            Else
                paso = CType(txtdeltat_906.Text, Integer)
                If paso <= 0 Then
                    txtdeltat_906.BackColor = Color.GreenYellow
                    tabdatos_906.SelectedIndex = 0
                    Exit Sub
                Else
                    DeltaT = Tmax / paso
                End If
            End If
        Else
            If txtdeltat_906.Text = "" Then
                txtdeltat_906.BackColor = Color.Red
                tabdatos_906.SelectedIndex = 0
                Exit Sub
            Else
                ' In direct mode the box is the step itself. A non-positive step is reported with
                ' a message box instead of a colour change.
                DeltaT = CDbl(txtdeltat_906.Text)
                If DeltaT <= 0 Then
                    tabdatos_906.SelectedIndex = 0
                    MessageBox.Show("Error: ∆T > 0", "Gallalia " & gallalia_main.version, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Exit Sub
                End If
            End If
        End If
        If txtfactor_906.Text = "" Then
            txtfactor_906.BackColor = Color.Red
            tabdatos_906.SelectedIndex = 0
            Exit Sub
        Else
            factor = CDbl(txtfactor_906.Text)
            If factor < 0 Then
                txtfactor_906.BackColor = Color.GreenYellow
                tabdatos_906.SelectedIndex = 0
                Exit Sub
            End If
        End If
        ' From here on, any runtime error comes from the calculation or display rather than from
        ' parsing, so it goes to err0 and shows "Program error".
        On Error GoTo err0
        Timer1.Enabled = True
        barra_906.Value = 0
        ' The loops below read vectdiseno_906 and vecadiseno_906 as the output of this call, one
        ' point per index.
        subrutinas_900.Espectro_tipo_1(Q, Firreg, Ao, C, Ta, Tb, r, Tmax, DeltaT, factor, vectdiseno_906, vecadiseno_906)

        ' Grid row i shows list entry i-1, because row 0 is the header. Periods get two decimals.
        ' Accelerations are divided by 9.81 in g mode with three decimals (2.4525 gives "0.250"),
        ' or by 0.3048 in US mode (2.4525 gives "8.05"). MKS and SI values are shown unchanged.
        For i = 1 To vectdiseno_906.Count
            If check3_906.Checked = True Then
                grid1_906(i, 0) = Format((vectdiseno_906(i - 1)), "###,###,##0.00")
                grid1_906(i, 1) = Format((vecadiseno_906(i - 1) / 9.81), "###,###,##0.000")
            Else
                grid1_906(i, 0) = Format((vectdiseno_906(i - 1)), "###,###,##0.00")
                If DraleVia.gallalia_main.unidades = "MKS" Then
                    grid1_906(i, 1) = Format((vecadiseno_906(i - 1)), "###,###,##0.00")
                Else
                    If DraleVia.gallalia_main.unidades = "US" Then
                        grid1_906(i, 1) = Format((vecadiseno_906(i - 1) / 0.3048), "###,###,##0.00")
                    Else
                        If DraleVia.gallalia_main.unidades = "SI" Then
                            grid1_906(i, 1) = Format((vecadiseno_906(i - 1) / 1), "###,###,##0.00")
                        Else
                        End If
                    End If
                End If
            End If
            ' The row added here becomes the next row to write. After the last point it stays as
            ' the trailing blank row.
            grid1_906.Rows.Add()
        Next i

        ' Rebuilds the same converted values as Double arrays for the chart, because CopyDataIn
        ' takes arrays. With zero points the arrays have upper bound -1, so they are empty and the
        ' loop does not run.
        Dim elementos As Integer
        Dim j As Integer
        elementos = vectdiseno_906.Count
        Dim tdiseno(elementos - 1), adiseno(elementos - 1) As Double

        For j = 0 To (elementos - 1)
            If check3_906.Checked = True Then
                tdiseno(j) = vectdiseno_906(j)
                adiseno(j) = vecadiseno_906(j) / 9.81
            Else
                tdiseno(j) = vectdiseno_906(j)
                If DraleVia.gallalia_main.unidades = "MKS" Then
                    adiseno(j) = vecadiseno_906(j)
                Else
                    If DraleVia.gallalia_main.unidades = "US" Then
                        adiseno(j) = vecadiseno_906(j) / 0.3048
                    Else
                        If DraleVia.gallalia_main.unidades = "SI" Then
                            adiseno(j) = vecadiseno_906(j) / 1
                        Else
                        End If
                    End If
                End If
            End If
        Next j
        ' X and Y must get arrays of the same length and order, or the points will be paired
        ' wrongly; both come from the one loop above.
        ds1_906.X.CopyDataIn(tdiseno)
        ds1_906.Y.CopyDataIn(adiseno)

        ' Set ChartData properties to affect the display of the data.
        ' Set markers at each data point.
        ds1_906.SymbolStyle.Color = Color.DodgerBlue
        ds1_906.SymbolStyle.Shape = SymbolShapeEnum.Box
        ds1_906.SymbolStyle.Size = 3
        ds1_906.LineStyle.Color = Color.DodgerBlue
        ds1_906.LineStyle.Pattern = LinePatternEnum.Solid
        ds1_906.LineStyle.Thickness = 1
        ds1_906.Label = "Design"
        ' Show the legend, displayed at the north compass point.
        chart1_906.Legend.Visible = True
        chart1_906.Legend.Compass = CompassEnum.North
        ' The green icon and the "Available" text are set only after plotting succeeds. The input
        ' handlers test for this exact string before marking results obsolete.
        RibbonButton1.SmallImage = My.Resources.Resource1.results_green
        RibbonLabel1.Text = "Results: Available"
        Exit Sub
' Reached from parsing failures before the handler is switched at the err0 step. The status has
' already been reset, so no partial results are marked available.
err1:
        MessageBox.Show("Data entry error!", "Gallalia " & gallalia_main.version, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Exit Sub
' Reached from failures in the calculation or display steps. The grid and chart may then hold
' partial output, but the status stays "Not available".
err0:
        MessageBox.Show("Program error, please report!", "Gallalia " & gallalia_main.version, MessageBoxButtons.OK, MessageBoxIcon.Error)
    End Sub
    ''' <summary>
    ''' Fills the Ao, C, Ta, Tb, r and factor boxes from the group and zone selections. The boxes
    ''' are blanked first, so when either selection is missing they stay empty and a later
    ''' calculation flags them Red. Each write to a box fires its TextChanged handler, which marks
    ''' existing results obsolete.
    ''' </summary>
    Private Sub Parametros_ntc04()
        Dim Grupo As String
        Dim Zona As String
        Dim Ao, C, Ta, Tb, r As Double
        Dim multiplicador As Double

        txtao_906.Text = ""
        txtc_906.Text = ""
        txtta_906.Text = ""
        txttb_906.Text = ""
        txtr_906.Text = ""
        txtfactor_906.Text = ""
        On Error GoTo err
        If combogrupo_906.SelectedIndex = 0 Then
            Grupo = "A"
        Else
            If combogrupo_906.SelectedIndex = 1 Then
                Grupo = "B"
            Else
                combogrupo_906.BackColor = Color.Red
                tabdatos_906.SelectedIndex = 0
                Exit Sub
            End If
        End If
        If combozona_906.SelectedIndex = 0 Then
            Zona = "I"
        Else
            If combozona_906.SelectedIndex = 1 Then
                Zona = "II"
            Else
                If combozona_906.SelectedIndex = 2 Then
                    Zona = "IIIa"
                Else
                    If combozona_906.SelectedIndex = 3 Then
                        Zona = "IIIb"
                    Else
                        If combozona_906.SelectedIndex = 4 Then
                            Zona = "IIIc"
                        Else
                            If combozona_906.SelectedIndex = 5 Then
                                Zona = "IIId"
                            Else
                                combozona_906.BackColor = Color.Red
                                tabdatos_906.SelectedIndex = 0
                                Exit Sub
                            End If
                        End If
                    End If
                End If
            End If
        End If
        ' Group A sets the factor to 1.5 and group B sets it to 1.
        If Grupo = "A" Then
            multiplicador = 1.5
        Else
            If Grupo = "B" Then
                multiplicador = 1
            Else
            End If
        End If
        ' Each zone writes its own fixed set of Ao, C, Ta, Tb and r. Every value has at most two
        ' decimals, so the two-decimal formatting below loses nothing; for example, zone II gives
        ' r "1.33".
        If Zona = "I" Then
            Ao = 0.04
            C = 0.16
            Ta = 0.2
            Tb = 1.35
            r = 1
        Else
            If Zona = "II" Then
                Ao = 0.08
                C = 0.32
                Ta = 0.2
                Tb = 1.35
                r = 1.33
            Else
                If Zona = "IIIa" Then
                    Ao = 0.1
                    C = 0.4
                    Ta = 0.53
                    Tb = 1.8
                    r = 2
                Else
                    If Zona = "IIIb" Then
                        Ao = 0.11
                        C = 0.45
                        Ta = 0.85
                        Tb = 3
                        r = 2
                    Else
                        If Zona = "IIIc" Then
                            Ao = 0.1
                            C = 0.4
                            Ta = 1.25
                            Tb = 4.2
                            r = 2
                        Else
                            If Zona = "IIId" Then
                                Ao = 0.1
                                C = 0.3
                                Ta = 0.85
                                Tb = 4.2
                                r = 2
                            Else

                            End If
                        End If
                    End If
                End If
            End If
        End If

        ' Values go through the text boxes instead of being passed directly, so the calculate
        ' button re-parses them with CDbl. Any edit the user makes after this is therefore
        ' respected.
        txtao_906.Text = Format((Ao), "###,###,##0.00")
        txtc_906.Text = Format((C), "###,###,##0.00")
        txtta_906.Text = Format((Ta), "###,###,##0.00")
        txttb_906.Text = Format((Tb), "###,###,##0.00")
        txtr_906.Text = Format((r), "###,###,##0.00")
        txtfactor_906.Text = Format((multiplicador), "###,###,##0.00")
        Exit Sub
' Errors here are dropped silently, which leaves whichever boxes were already blanked empty.
err:
        Exit Sub
    End Sub
    ''' <summary>
    ''' Resets the error colour and downgrades "Available" to "Obsolete". A "Not available" status
    ''' is left alone. It then reloads the group-dependent factor and the zone values.
    ''' </summary>
    Private Sub Combogrupo_906_SelectedIndexChanged(sender As Object, e As EventArgs) Handles combogrupo_906.SelectedIndexChanged
        combogrupo_906.BackColor = Color.White
        If RibbonLabel1.Text = "Results: Available" Then
            RibbonButton1.SmallImage = My.Resources.Resource1.results_yellow
            RibbonLabel1.Text = "Results: Obsolete"
        Else

        End If
        Parametros_ntc04()
    End Sub
    ''' <summary>
    ''' Uses the same pattern as the group handler, so changing the zone also refills all five zone
    ''' values and the factor.
    ''' </summary>
    Private Sub Combozona_906_SelectedIndexChanged(sender As Object, e As EventArgs) Handles combozona_906.SelectedIndexChanged
        combozona_906.BackColor = Color.White
        If RibbonLabel1.Text = "Results: Available" Then
            RibbonButton1.SmallImage = My.Resources.Resource1.results_yellow
            RibbonLabel1.Text = "Results: Obsolete"
        Else

        End If
        Parametros_ntc04()
    End Sub
    ''' <summary>
    ''' Unlike the group and zone handlers, this does not call Parametros_ntc04, because Q is read
    ''' straight from the combo at calculation time.
    ''' </summary>
    Private Sub Comboq_906_SelectedIndexChanged(sender As Object, e As EventArgs) Handles comboq_906.SelectedIndexChanged
        comboq_906.BackColor = Color.White
        If RibbonLabel1.Text = "Results: Available" Then
            RibbonButton1.SmallImage = My.Resources.Resource1.results_yellow
            RibbonLabel1.Text = "Results: Obsolete"
        Else

        End If
    End Sub
    ''' <summary>
    ''' Also catches typed edits in free-entry mode, which do not change SelectedIndex.
    ''' </summary>
    Private Sub comboq_906_TextChanged(sender As Object, e As EventArgs) Handles comboq_906.TextChanged
        comboq_906.BackColor = Color.White
        If RibbonLabel1.Text = "Results: Available" Then
            RibbonButton1.SmallImage = My.Resources.Resource1.results_yellow
            RibbonLabel1.Text = "Results: Obsolete"
        Else

        End If
    End Sub
    ''' <summary>
    ''' Checking the box empties the list so Q must be typed. Unchecking it refills the five values
    ''' in the order the calculate button's index mapping expects and shows "4". Setting Text here
    ''' also fires comboq_906_TextChanged.
    ''' </summary>
    Private Sub Check1_906_CheckedChanged(sender As Object, e As EventArgs) Handles check1_906.CheckedChanged
        If check1_906.Checked = True Then
            comboq_906.Items.Clear()
            comboq_906.Text = ""
        Else
            comboq_906.Items.Add("4")
            comboq_906.Items.Add("3")
            comboq_906.Items.Add("2")
            comboq_906.Items.Add("1.5")
            comboq_906.Items.Add("1")
            comboq_906.Text = "4"
        End If
        If RibbonLabel1.Text = "Results: Available" Then
            RibbonButton1.SmallImage = My.Resources.Resource1.results_yellow
            RibbonLabel1.Text = "Results: Obsolete"
        Else

        End If
    End Sub
    ''' <summary>
    ''' Firreg is read only from its index at calculation time, so only the status and colour are
    ''' updated here.
    ''' </summary>
    Private Sub Combofirreg_906_SelectedIndexChanged(sender As Object, e As EventArgs) Handles combofirreg_906.SelectedIndexChanged
        combofirreg_906.BackColor = Color.White
        If RibbonLabel1.Text = "Results: Available" Then
            RibbonButton1.SmallImage = My.Resources.Resource1.results_yellow
            RibbonLabel1.Text = "Results: Obsolete"
        Else

        End If
    End Sub
    ''' <summary>
    ''' Each text box handler clears the error colour that validation set and marks available
    ''' results obsolete, so an edited input never sits beside results computed from its old value.
    ''' </summary>
    Private Sub Txtao_906_TextChanged(sender As Object, e As EventArgs) Handles txtao_906.TextChanged
        txtao_906.BackColor = Color.White
        If RibbonLabel1.Text = "Results: Available" Then
            RibbonButton1.SmallImage = My.Resources.Resource1.results_yellow
            RibbonLabel1.Text = "Results: Obsolete"
        Else

        End If
    End Sub
    Private Sub Txtc_906_TextChanged(sender As Object, e As EventArgs) Handles txtc_906.TextChanged
        txtc_906.BackColor = Color.White
        If RibbonLabel1.Text = "Results: Available" Then
            RibbonButton1.SmallImage = My.Resources.Resource1.results_yellow
            RibbonLabel1.Text = "Results: Obsolete"
        Else

        End If
    End Sub
    Private Sub Txtta_906_TextChanged(sender As Object, e As EventArgs) Handles txtta_906.TextChanged
        txtta_906.BackColor = Color.White
        If RibbonLabel1.Text = "Results: Available" Then
            RibbonButton1.SmallImage = My.Resources.Resource1.results_yellow
            RibbonLabel1.Text = "Results: Obsolete"
        Else

        End If
    End Sub
    Private Sub Txttb_906_TextChanged(sender As Object, e As EventArgs) Handles txttb_906.TextChanged
        txttb_906.BackColor = Color.White
        If RibbonLabel1.Text = "Results: Available" Then
            RibbonButton1.SmallImage = My.Resources.Resource1.results_yellow
            RibbonLabel1.Text = "Results: Obsolete"
        Else

        End If
    End Sub
    Private Sub Txtr_906_TextChanged(sender As Object, e As EventArgs) Handles txtr_906.TextChanged
        txtr_906.BackColor = Color.White
        If RibbonLabel1.Text = "Results: Available" Then
            RibbonButton1.SmallImage = My.Resources.Resource1.results_yellow
            RibbonLabel1.Text = "Results: Obsolete"
        Else

        End If
    End Sub
    Private Sub Txttmax_906_TextChanged(sender As Object, e As EventArgs) Handles txttmax_906.TextChanged
        txttmax_906.BackColor = Color.White
        If RibbonLabel1.Text = "Results: Available" Then
            RibbonButton1.SmallImage = My.Resources.Resource1.results_yellow
            RibbonLabel1.Text = "Results: Obsolete"
        Else

        End If
    End Sub
    Private Sub Txtdeltat_906_TextChanged(sender As Object, e As EventArgs) Handles txtdeltat_906.TextChanged
        txtdeltat_906.BackColor = Color.White
        If RibbonLabel1.Text = "Results: Available" Then
            RibbonButton1.SmallImage = My.Resources.Resource1.results_yellow
            RibbonLabel1.Text = "Results: Obsolete"
        Else

        End If
    End Sub
    ''' <summary>
    ''' Switches the label of txtdeltat_906 between an interval count and a time step. This matches
    ''' how the calculate button reads that box under check2.
    ''' </summary>
    Private Sub Check2_906_CheckedChanged(sender As Object, e As EventArgs) Handles check2_906.CheckedChanged
        If check2_906.Checked = True Then
            Label11.Text = "   [#]"
        Else
            Label11.Text = "∆T [s]"
        End If
        If RibbonLabel1.Text = "Results: Available" Then
            RibbonButton1.SmallImage = My.Resources.Resource1.results_yellow
            RibbonLabel1.Text = "Results: Obsolete"
        Else

        End If
    End Sub
    Private Sub Txtfactor_906_TextChanged(sender As Object, e As EventArgs) Handles txtfactor_906.TextChanged
        txtfactor_906.BackColor = Color.White
        If RibbonLabel1.Text = "Results: Available" Then
            RibbonButton1.SmallImage = My.Resources.Resource1.results_yellow
            RibbonLabel1.Text = "Results: Obsolete"
        Else

        End If
    End Sub
    ''' <summary>
    ''' Renders the chart as a bitmap through SaveImage, passing only an image format and no file
    ''' name.
    ''' </summary>
    Private Sub Btncopy_906_Click(sender As Object, e As EventArgs) Handles btncopy_906.Click
        chart1_906.SaveImage(System.Drawing.Imaging.ImageFormat.Bmp)
    End Sub
    ''' <summary>
    ''' Asks for a target file, writes the .spe header only when the first filter is chosen, then
    ''' writes each data row of the grid as text. Both the .txt and "All files" choices get only the
    ''' data rows.
    ''' </summary>
    Private Sub Btnsave_906_Click(sender As Object, e As EventArgs) Handles btnsave_906.Click
        Dim savefile As New SaveFileDialog()
        savefile.Title = "Gallalia " & gallalia_main.version & " - Save file"
        savefile.Filter = "Spectrum files (*.spe)|*.spe|Text files (*.txt)|*.txt|All files (*.*)|*.*"
        savefile.OverwritePrompt = True
        savefile.CheckFileExists = False
        Dim filenameabs As String
        If savefile.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            filenameabs = savefile.FileName
        Else
            Exit Sub
        End If
        Dim nombre, vnombre As String
        Dim i As Integer
        On Error GoTo err
        ' Opening the writer creates or truncates the file before any text is built. A failure
        ' after this point goes to err, which closes the writer.
        Dim sw As New StreamWriter(filenameabs)
        nombre = ""
        vnombre = ""
        ' Walks backwards from the character before the last four, which assumes a four-character
        ' extension such as ".spe", and stops at the last directory separator. The reversed name is then
        ' reversed back, so "C:\data\run1.spe" gives "run1".
        For i = 1 To Len(filenameabs)
            If Mid(filenameabs, Len(filenameabs) - (i + 3), 1) = System.IO.Path.DirectorySeparatorChar Then
                Exit For
            End If
            nombre = nombre + (Mid(filenameabs, Len(filenameabs) - (i + 3), 1))
        Next
        ' Rebuilds the name in forward order from the reversed characters collected above.
        For i = 0 To Len(nombre) - 1
            vnombre = vnombre + (Mid(nombre, Len(nombre) - i, 1))
        Next
        Dim texto As String = ""
        ' Header of four lines: the word SPECTRUM, the file name without its extension, a fixed
        ' line, then "0" followed by the number of data points. For example, 3 points give a count
        ' of 3 from 5 grid rows.
        If savefile.FilterIndex = 1 Then
            texto = texto & "SPECTRUM" & vbNewLine
            texto = texto & vnombre & vbNewLine
            texto = texto & "0  0  0  1" & vbNewLine
            texto = texto & "0  " & grid1_906.Rows.Count - 2 & vbNewLine
        Else

        End If
        ' Rows 1 to Count-2 skip the header row and the trailing blank row. Values are written as
        ' they appear in the grid, so they carry the displayed units or the a/g scaling, the
        ' rounding and any thousands separators.
        For i = 1 To grid1_906.Rows.Count - 2
            texto = texto & grid1_906(i, 0) & "  " & grid1_906(i, 1) & vbNewLine
        Next
        sw.Write(texto)
        sw.Close()
        MessageBox.Show("File successfully saved!", "Gallalia " & gallalia_main.version, MessageBoxButtons.OK, MessageBoxIcon.Information)
        Exit Sub
err:
        ' Closes the writer if it was opened, whatever its last flush does.
        On Error GoTo -1
        On Error Resume Next
        sw.Close()
        MessageBox.Show("File error!", "Gallalia " & gallalia_main.version, MessageBoxButtons.OK, MessageBoxIcon.Warning)
    End Sub
    ''' <summary>
    ''' Switching between g-normalised and unit output throws away the current results instead of
    ''' converting them. The grid, the lists and the chart series are all reset, and the status
    ''' becomes "Not available" rather than "Obsolete".
    ''' </summary>
    Private Sub Check3_906_CheckedChanged(sender As Object, e As EventArgs) Handles check3_906.CheckedChanged
        vectdiseno_906.Clear()
        vecadiseno_906.Clear()
        If check3_906.Checked = True Then
            grid1_906.Rows.Count = 2
            grid1_906(1, 0) = ""
            grid1_906(1, 1) = ""
            ' Only the acceleration header changes; the period header in column 0 is kept.
            grid1_906(0, 1) = "[a/g]"
            ' Add a data series to the ChartGroups object.
            chart1_906.ChartGroups(0).ChartData.SeriesList.Clear()
            ds1_906 = chart1_906.ChartGroups(0).ChartData.SeriesList.AddNewSeries()
            chart1_906.ChartArea.AxisX.Text = "T [s]"
            chart1_906.ChartArea.AxisY.Text = "[a/g]"
            chart1_906.Legend.Visible = False
        Else
            grid1_906.Rows.Count = 2
            grid1_906(1, 0) = ""
            grid1_906(1, 1) = ""
            If DraleVia.gallalia_main.unidades = "MKS" Then
                grid1_906(0, 1) = "a [m/s2]"
            Else
                If DraleVia.gallalia_main.unidades = "US" Then
                    grid1_906(0, 1) = "a [ft/s2]"
                Else
                    If DraleVia.gallalia_main.unidades = "SI" Then
                        grid1_906(0, 1) = "a [m/s2]"
                    Else
                    End If
                End If
            End If
            ' Add a data series to the ChartGroups object.
            chart1_906.ChartGroups(0).ChartData.SeriesList.Clear()
            ds1_906 = chart1_906.ChartGroups(0).ChartData.SeriesList.AddNewSeries()
            chart1_906.ChartArea.AxisX.Text = "T [s]"
            If DraleVia.gallalia_main.unidades = "MKS" Then
                chart1_906.ChartArea.AxisY.Text = "a [m/s2]"
            Else
                If DraleVia.gallalia_main.unidades = "US" Then
                    chart1_906.ChartArea.AxisY.Text = "a [ft/s2]"
                Else
                    If DraleVia.gallalia_main.unidades = "SI" Then
                        chart1_906.ChartArea.AxisY.Text = "a [m/s2]"
                    Else
                    End If
                End If
            End If
            chart1_906.Legend.Visible = False
        End If
        ' Both branches end here, so the status is reset whichever way the box was toggled.
        RibbonButton1.SmallImage = My.Resources.Resource1.results_white
        RibbonLabel1.Text = "Results: Not available"
    End Sub
    Private Sub RibbonButton3_Click(sender As Object, e As EventArgs) Handles RibbonButton3.Click

    End Sub
End Class
