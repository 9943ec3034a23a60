<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class vientontc17D_909
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(vientontc17D_909))
        Me.C1StatusBar1 = New C1.Win.C1Ribbon.C1StatusBar()
        Me.btncalc_909 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonButton1 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonLabel1 = New C1.Win.C1Ribbon.RibbonLabel()
        Me.barra_909 = New C1.Win.C1Ribbon.RibbonProgressBar()
        Me.RibbonLabel2 = New C1.Win.C1Ribbon.RibbonLabel()
        Me.RibbonButton2 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonButton3 = New C1.Win.C1Ribbon.RibbonButton()
        Me.tabdatos_909 = New C1.Win.C1Command.C1DockingTab()
        Me.C1DockingTabPage1 = New C1.Win.C1Command.C1DockingTabPage()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtz_909 = New System.Windows.Forms.TextBox()
        Me.btnclt_909 = New System.Windows.Forms.Button()
        Me.btnedit_909 = New System.Windows.Forms.Button()
        Me.btndel_909 = New System.Windows.Forms.Button()
        Me.btnadd_909 = New System.Windows.Forms.Button()
        Me.grid1_909 = New C1.Win.C1FlexGrid.C1FlexGrid()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.check2_909 = New System.Windows.Forms.CheckBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtamort_909 = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtf1_909 = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtzs_909 = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txth_909 = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtd_909 = New System.Windows.Forms.TextBox()
        Me.txtb_909 = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.comborugosidad_909 = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.comboterreno_909 = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.combozona_909 = New System.Windows.Forms.ComboBox()
        Me.check1_909 = New System.Windows.Forms.CheckBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtvel_909 = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.combogrupo_909 = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.C1DockingTabPage2 = New C1.Win.C1Command.C1DockingTabPage()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.btnsave_909 = New System.Windows.Forms.Button()
        Me.btncopy_909 = New System.Windows.Forms.Button()
        Me.grid2_909 = New C1.Win.C1FlexGrid.C1FlexGrid()
        Me.chart1_909 = New C1.Win.C1Chart.C1Chart()
        Me.C1DockingTabPage3 = New C1.Win.C1Command.C1DockingTabPage()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.txtres_909 = New System.Windows.Forms.RichTextBox()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.C1ThemeController1 = New C1.Win.C1Themes.C1ThemeController()
        CType(Me.C1StatusBar1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tabdatos_909, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabdatos_909.SuspendLayout()
        Me.C1DockingTabPage1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        CType(Me.grid1_909, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.C1DockingTabPage2.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        CType(Me.grid2_909, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chart1_909, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.C1DockingTabPage3.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        CType(Me.C1ThemeController1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'C1StatusBar1
        '
        Me.C1StatusBar1.AutoSizeElement = C1.Framework.AutoSizeElement.Width
        Me.C1StatusBar1.LeftPaneItems.Add(Me.btncalc_909)
        Me.C1StatusBar1.LeftPaneItems.Add(Me.RibbonButton1)
        Me.C1StatusBar1.LeftPaneItems.Add(Me.RibbonLabel1)
        Me.C1StatusBar1.LeftPaneItems.Add(Me.barra_909)
        Me.C1StatusBar1.Location = New System.Drawing.Point(0, 484)
        Me.C1StatusBar1.Name = "C1StatusBar1"
        Me.C1StatusBar1.RightPaneItems.Add(Me.RibbonLabel2)
        Me.C1StatusBar1.RightPaneItems.Add(Me.RibbonButton2)
        Me.C1StatusBar1.RightPaneItems.Add(Me.RibbonButton3)
        Me.C1StatusBar1.Size = New System.Drawing.Size(788, 22)
        Me.C1ThemeController1.SetTheme(Me.C1StatusBar1, "VS2013Light")
        Me.C1StatusBar1.VisualStyle = C1.Win.C1Ribbon.VisualStyle.Custom
        '
        'btncalc_909
        '
        Me.btncalc_909.Name = "btncalc_909"
        Me.btncalc_909.SmallImage = CType(resources.GetObject("btncalc_909.SmallImage"), System.Drawing.Image)
        '
        'RibbonButton1
        '
        Me.RibbonButton1.Name = "RibbonButton1"
        Me.RibbonButton1.SmallImage = CType(resources.GetObject("RibbonButton1.SmallImage"), System.Drawing.Image)
        '
        'RibbonLabel1
        '
        Me.RibbonLabel1.Name = "RibbonLabel1"
        Me.RibbonLabel1.Text = "Results: Not available"
        '
        'barra_909
        '
        Me.barra_909.Name = "barra_909"
        '
        'RibbonLabel2
        '
        Me.RibbonLabel2.Name = "RibbonLabel2"
        Me.RibbonLabel2.Text = "MKS"
        '
        'RibbonButton2
        '
        Me.RibbonButton2.Name = "RibbonButton2"
        Me.RibbonButton2.SmallImage = CType(resources.GetObject("RibbonButton2.SmallImage"), System.Drawing.Image)
        '
        'RibbonButton3
        '
        Me.RibbonButton3.Name = "RibbonButton3"
        Me.RibbonButton3.SmallImage = CType(resources.GetObject("RibbonButton3.SmallImage"), System.Drawing.Image)
        '
        'tabdatos_909
        '
        Me.tabdatos_909.Alignment = System.Windows.Forms.TabAlignment.Left
        Me.tabdatos_909.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.tabdatos_909.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tabdatos_909.Controls.Add(Me.C1DockingTabPage1)
        Me.tabdatos_909.Controls.Add(Me.C1DockingTabPage2)
        Me.tabdatos_909.Controls.Add(Me.C1DockingTabPage3)
        Me.tabdatos_909.HotTrack = True
        Me.tabdatos_909.Location = New System.Drawing.Point(0, 0)
        Me.tabdatos_909.Name = "tabdatos_909"
        Me.tabdatos_909.Size = New System.Drawing.Size(788, 485)
        Me.tabdatos_909.TabIndex = 1
        Me.tabdatos_909.TabLayout = C1.Win.C1Command.ButtonLayoutEnum.TextBelow
        Me.tabdatos_909.TabSizeMode = C1.Win.C1Command.TabSizeModeEnum.Fit
        Me.tabdatos_909.TabsShowFocusCues = False
        Me.tabdatos_909.TabsSpacing = 2
        Me.tabdatos_909.TabStyle = C1.Win.C1Command.TabStyleEnum.Office2010
        Me.C1ThemeController1.SetTheme(Me.tabdatos_909, "VS2013Light")
        '
        'C1DockingTabPage1
        '
        Me.C1DockingTabPage1.Controls.Add(Me.GroupBox1)
        Me.C1DockingTabPage1.Image = CType(resources.GetObject("C1DockingTabPage1.Image"), System.Drawing.Image)
        Me.C1DockingTabPage1.Location = New System.Drawing.Point(60, 1)
        Me.C1DockingTabPage1.Name = "C1DockingTabPage1"
        Me.C1DockingTabPage1.Size = New System.Drawing.Size(727, 483)
        Me.C1DockingTabPage1.TabIndex = 0
        Me.C1DockingTabPage1.Text = "Parameters"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.GroupBox3)
        Me.GroupBox1.Controls.Add(Me.GroupBox2)
        Me.GroupBox1.Location = New System.Drawing.Point(3, 3)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(722, 476)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.C1ThemeController1.SetTheme(Me.GroupBox1, "(default)")
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Label12)
        Me.GroupBox3.Controls.Add(Me.txtz_909)
        Me.GroupBox3.Controls.Add(Me.btnclt_909)
        Me.GroupBox3.Controls.Add(Me.btnedit_909)
        Me.GroupBox3.Controls.Add(Me.btndel_909)
        Me.GroupBox3.Controls.Add(Me.btnadd_909)
        Me.GroupBox3.Controls.Add(Me.grid1_909)
        Me.GroupBox3.Controls.Add(Me.PictureBox2)
        Me.GroupBox3.Location = New System.Drawing.Point(6, 235)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(707, 235)
        Me.GroupBox3.TabIndex = 1
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Segments"
        Me.C1ThemeController1.SetTheme(Me.GroupBox3, "(default)")
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(242, 22)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(29, 13)
        Me.Label12.TabIndex = 25
        Me.Label12.Text = "z [m]"
        Me.C1ThemeController1.SetTheme(Me.Label12, "(default)")
        '
        'txtz_909
        '
        Me.txtz_909.Location = New System.Drawing.Point(277, 19)
        Me.txtz_909.Name = "txtz_909"
        Me.txtz_909.Size = New System.Drawing.Size(53, 20)
        Me.txtz_909.TabIndex = 0
        Me.C1ThemeController1.SetTheme(Me.txtz_909, "(default)")
        '
        'btnclt_909
        '
        Me.btnclt_909.Image = CType(resources.GetObject("btnclt_909.Image"), System.Drawing.Image)
        Me.btnclt_909.Location = New System.Drawing.Point(179, 100)
        Me.btnclt_909.Name = "btnclt_909"
        Me.btnclt_909.Size = New System.Drawing.Size(24, 21)
        Me.btnclt_909.TabIndex = 4
        Me.C1ThemeController1.SetTheme(Me.btnclt_909, "(default)")
        Me.btnclt_909.UseVisualStyleBackColor = True
        '
        'btnedit_909
        '
        Me.btnedit_909.Image = CType(resources.GetObject("btnedit_909.Image"), System.Drawing.Image)
        Me.btnedit_909.Location = New System.Drawing.Point(179, 73)
        Me.btnedit_909.Name = "btnedit_909"
        Me.btnedit_909.Size = New System.Drawing.Size(24, 21)
        Me.btnedit_909.TabIndex = 3
        Me.C1ThemeController1.SetTheme(Me.btnedit_909, "(default)")
        Me.btnedit_909.UseVisualStyleBackColor = True
        '
        'btndel_909
        '
        Me.btndel_909.Image = CType(resources.GetObject("btndel_909.Image"), System.Drawing.Image)
        Me.btndel_909.Location = New System.Drawing.Point(179, 46)
        Me.btndel_909.Name = "btndel_909"
        Me.btndel_909.Size = New System.Drawing.Size(24, 21)
        Me.btndel_909.TabIndex = 2
        Me.C1ThemeController1.SetTheme(Me.btndel_909, "(default)")
        Me.btndel_909.UseVisualStyleBackColor = True
        '
        'btnadd_909
        '
        Me.btnadd_909.Image = CType(resources.GetObject("btnadd_909.Image"), System.Drawing.Image)
        Me.btnadd_909.Location = New System.Drawing.Point(179, 19)
        Me.btnadd_909.Name = "btnadd_909"
        Me.btnadd_909.Size = New System.Drawing.Size(24, 21)
        Me.btnadd_909.TabIndex = 1
        Me.C1ThemeController1.SetTheme(Me.btnadd_909, "(default)")
        Me.btnadd_909.UseVisualStyleBackColor = True
        '
        'grid1_909
        '
        Me.grid1_909.AllowDragging = C1.Win.C1FlexGrid.AllowDraggingEnum.None
        Me.grid1_909.AllowEditing = False
        Me.grid1_909.AllowResizing = C1.Win.C1FlexGrid.AllowResizingEnum.None
        Me.grid1_909.AllowSorting = C1.Win.C1FlexGrid.AllowSortingEnum.None
        Me.grid1_909.BackColor = System.Drawing.Color.White
        Me.grid1_909.ColumnInfo = "2,1,0,0,0,95,Columns:0{Width:34;Style:""TextAlign:CenterCenter;"";StyleFixed:""Tex" & _
            "tAlign:CenterCenter;"";}" & Global.Microsoft.VisualBasic.ChrW(9) & "1{Style:""TextAlign:CenterCenter;"";StyleFixed:""TextAlign:CenterCenter;"";}" & _
            Global.Microsoft.VisualBasic.ChrW(9) & ""
        Me.grid1_909.ForeColor = System.Drawing.Color.Black
        Me.grid1_909.Location = New System.Drawing.Point(12, 19)
        Me.grid1_909.Name = "grid1_909"
        Me.grid1_909.Rows.Count = 2
        Me.grid1_909.Rows.DefaultSize = 19
        Me.grid1_909.ShowThemedHeaders = C1.Win.C1FlexGrid.ShowThemedHeadersEnum.Columns
        Me.grid1_909.Size = New System.Drawing.Size(161, 200)
        Me.grid1_909.StyleInfo = resources.GetString("grid1_909.StyleInfo")
        Me.grid1_909.TabIndex = 5
        Me.C1ThemeController1.SetTheme(Me.grid1_909, "VS2013Light")
        Me.grid1_909.Tree.LineColor = System.Drawing.Color.FromArgb(CType(CType(45, Byte), Integer), CType(CType(45, Byte), Integer), CType(CType(45, Byte), Integer))
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(475, 19)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(226, 171)
        Me.PictureBox2.TabIndex = 0
        Me.PictureBox2.TabStop = False
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.check2_909)
        Me.GroupBox2.Controls.Add(Me.Label11)
        Me.GroupBox2.Controls.Add(Me.txtamort_909)
        Me.GroupBox2.Controls.Add(Me.Label10)
        Me.GroupBox2.Controls.Add(Me.txtf1_909)
        Me.GroupBox2.Controls.Add(Me.Label9)
        Me.GroupBox2.Controls.Add(Me.txtzs_909)
        Me.GroupBox2.Controls.Add(Me.Label8)
        Me.GroupBox2.Controls.Add(Me.txth_909)
        Me.GroupBox2.Controls.Add(Me.Label7)
        Me.GroupBox2.Controls.Add(Me.txtd_909)
        Me.GroupBox2.Controls.Add(Me.txtb_909)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Controls.Add(Me.PictureBox1)
        Me.GroupBox2.Controls.Add(Me.comborugosidad_909)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Controls.Add(Me.comboterreno_909)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.combozona_909)
        Me.GroupBox2.Controls.Add(Me.check1_909)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.txtvel_909)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.combogrupo_909)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Location = New System.Drawing.Point(6, 19)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(707, 210)
        Me.GroupBox2.TabIndex = 0
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Structure"
        Me.C1ThemeController1.SetTheme(Me.GroupBox2, "(default)")
        '
        'check2_909
        '
        Me.check2_909.AutoSize = True
        Me.check2_909.Location = New System.Drawing.Point(336, 14)
        Me.check2_909.Name = "check2_909"
        Me.check2_909.Size = New System.Drawing.Size(84, 30)
        Me.check2_909.TabIndex = 6
        Me.check2_909.Text = "Dynamic" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "amplification"
        Me.C1ThemeController1.SetTheme(Me.check2_909, "(default)")
        Me.check2_909.UseVisualStyleBackColor = True
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(190, 176)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(81, 13)
        Me.Label11.TabIndex = 23
        Me.Label11.Text = "Damping ratio ς"
        Me.C1ThemeController1.SetTheme(Me.Label11, "(default)")
        '
        'txtamort_909
        '
        Me.txtamort_909.Location = New System.Drawing.Point(277, 173)
        Me.txtamort_909.Name = "txtamort_909"
        Me.txtamort_909.Size = New System.Drawing.Size(53, 20)
        Me.txtamort_909.TabIndex = 12
        Me.txtamort_909.Text = "0.01"
        Me.C1ThemeController1.SetTheme(Me.txtamort_909, "(default)")
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(206, 143)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(65, 26)
        Me.Label10.TabIndex = 21
        Me.Label10.Text = "Natural freq." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "f1 [Hz]"
        Me.C1ThemeController1.SetTheme(Me.Label10, "(default)")
        '
        'txtf1_909
        '
        Me.txtf1_909.Location = New System.Drawing.Point(277, 143)
        Me.txtf1_909.Name = "txtf1_909"
        Me.txtf1_909.Size = New System.Drawing.Size(53, 20)
        Me.txtf1_909.TabIndex = 11
        Me.C1ThemeController1.SetTheme(Me.txtf1_909, "(default)")
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(205, 112)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(66, 26)
        Me.Label9.TabIndex = 19
        Me.Label9.Text = "Reference" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "height zs [m]"
        Me.C1ThemeController1.SetTheme(Me.Label9, "(default)")
        '
        'txtzs_909
        '
        Me.txtzs_909.Location = New System.Drawing.Point(277, 112)
        Me.txtzs_909.Name = "txtzs_909"
        Me.txtzs_909.Size = New System.Drawing.Size(53, 20)
        Me.txtzs_909.TabIndex = 10
        Me.C1ThemeController1.SetTheme(Me.txtzs_909, "(default)")
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(207, 83)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(64, 13)
        Me.Label8.TabIndex = 17
        Me.Label8.Text = "Height h [m]"
        Me.C1ThemeController1.SetTheme(Me.Label8, "(default)")
        '
        'txth_909
        '
        Me.txth_909.Location = New System.Drawing.Point(277, 80)
        Me.txth_909.Name = "txth_909"
        Me.txth_909.Size = New System.Drawing.Size(53, 20)
        Me.txth_909.TabIndex = 9
        Me.C1ThemeController1.SetTheme(Me.txth_909, "(default)")
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(188, 49)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(83, 26)
        Me.Label7.TabIndex = 15
        Me.Label7.Text = "Dimen. d [m]" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(parallel to wind)"
        Me.C1ThemeController1.SetTheme(Me.Label7, "(default)")
        '
        'txtd_909
        '
        Me.txtd_909.Location = New System.Drawing.Point(277, 49)
        Me.txtd_909.Name = "txtd_909"
        Me.txtd_909.Size = New System.Drawing.Size(53, 20)
        Me.txtd_909.TabIndex = 8
        Me.C1ThemeController1.SetTheme(Me.txtd_909, "(default)")
        '
        'txtb_909
        '
        Me.txtb_909.Location = New System.Drawing.Point(277, 19)
        Me.txtb_909.Name = "txtb_909"
        Me.txtb_909.Size = New System.Drawing.Size(53, 20)
        Me.txtb_909.TabIndex = 7
        Me.C1ThemeController1.SetTheme(Me.txtb_909, "(default)")
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(190, 19)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(81, 26)
        Me.Label6.TabIndex = 12
        Me.Label6.Text = "Dimen. b [m]" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(normal to wind)"
        Me.C1ThemeController1.SetTheme(Me.Label6, "(default)")
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(578, 19)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(123, 145)
        Me.PictureBox1.TabIndex = 11
        Me.PictureBox1.TabStop = False
        '
        'comborugosidad_909
        '
        Me.comborugosidad_909.FormattingEnabled = True
        Me.comborugosidad_909.Items.AddRange(New Object() {"R1", "R2", "R3", "R4"})
        Me.comborugosidad_909.Location = New System.Drawing.Point(108, 115)
        Me.comborugosidad_909.Name = "comborugosidad_909"
        Me.comborugosidad_909.Size = New System.Drawing.Size(47, 21)
        Me.comborugosidad_909.TabIndex = 3
        Me.comborugosidad_909.Text = "R1"
        Me.C1ThemeController1.SetTheme(Me.comborugosidad_909, "(default)")
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(38, 146)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(64, 26)
        Me.Label5.TabIndex = 9
        Me.Label5.Text = "Wind speed" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "VR [km/hr]"
        Me.C1ThemeController1.SetTheme(Me.Label5, "(default)")
        '
        'comboterreno_909
        '
        Me.comboterreno_909.FormattingEnabled = True
        Me.comboterreno_909.Items.AddRange(New Object() {"T1", "T2", "T3", "T4", "T5"})
        Me.comboterreno_909.Location = New System.Drawing.Point(108, 83)
        Me.comboterreno_909.Name = "comboterreno_909"
        Me.comboterreno_909.Size = New System.Drawing.Size(47, 21)
        Me.comboterreno_909.TabIndex = 2
        Me.comboterreno_909.Text = "T1"
        Me.C1ThemeController1.SetTheme(Me.comboterreno_909, "(default)")
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(10, 118)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(92, 13)
        Me.Label4.TabIndex = 7
        Me.Label4.Text = "Terrain roughness"
        Me.C1ThemeController1.SetTheme(Me.Label4, "(default)")
        '
        'combozona_909
        '
        Me.combozona_909.FormattingEnabled = True
        Me.combozona_909.Items.AddRange(New Object() {"I", "II", "III"})
        Me.combozona_909.Location = New System.Drawing.Point(108, 51)
        Me.combozona_909.Name = "combozona_909"
        Me.combozona_909.Size = New System.Drawing.Size(47, 21)
        Me.combozona_909.TabIndex = 1
        Me.combozona_909.Text = "I"
        Me.C1ThemeController1.SetTheme(Me.combozona_909, "(default)")
        '
        'check1_909
        '
        Me.check1_909.AutoSize = True
        Me.check1_909.Location = New System.Drawing.Point(167, 149)
        Me.check1_909.Name = "check1_909"
        Me.check1_909.Size = New System.Drawing.Size(15, 14)
        Me.check1_909.TabIndex = 4
        Me.C1ThemeController1.SetTheme(Me.check1_909, "(default)")
        Me.check1_909.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(39, 86)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(63, 13)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Terrain type"
        Me.C1ThemeController1.SetTheme(Me.Label3, "(default)")
        '
        'txtvel_909
        '
        Me.txtvel_909.Location = New System.Drawing.Point(108, 146)
        Me.txtvel_909.Name = "txtvel_909"
        Me.txtvel_909.Size = New System.Drawing.Size(53, 20)
        Me.txtvel_909.TabIndex = 5
        Me.C1ThemeController1.SetTheme(Me.txtvel_909, "(default)")
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(70, 54)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(32, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Zone"
        Me.C1ThemeController1.SetTheme(Me.Label2, "(default)")
        '
        'combogrupo_909
        '
        Me.combogrupo_909.FormattingEnabled = True
        Me.combogrupo_909.Items.AddRange(New Object() {"A", "B", "C"})
        Me.combogrupo_909.Location = New System.Drawing.Point(108, 19)
        Me.combogrupo_909.Name = "combogrupo_909"
        Me.combogrupo_909.Size = New System.Drawing.Size(47, 21)
        Me.combogrupo_909.TabIndex = 0
        Me.combogrupo_909.Text = "A"
        Me.C1ThemeController1.SetTheme(Me.combogrupo_909, "(default)")
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(6, 22)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(96, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Importance (group)"
        Me.C1ThemeController1.SetTheme(Me.Label1, "(default)")
        '
        'C1DockingTabPage2
        '
        Me.C1DockingTabPage2.Controls.Add(Me.GroupBox4)
        Me.C1DockingTabPage2.Image = CType(resources.GetObject("C1DockingTabPage2.Image"), System.Drawing.Image)
        Me.C1DockingTabPage2.Location = New System.Drawing.Point(60, 1)
        Me.C1DockingTabPage2.Name = "C1DockingTabPage2"
        Me.C1DockingTabPage2.Size = New System.Drawing.Size(727, 483)
        Me.C1DockingTabPage2.TabIndex = 1
        Me.C1DockingTabPage2.Text = "Profile"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.btnsave_909)
        Me.GroupBox4.Controls.Add(Me.btncopy_909)
        Me.GroupBox4.Controls.Add(Me.grid2_909)
        Me.GroupBox4.Controls.Add(Me.chart1_909)
        Me.GroupBox4.Location = New System.Drawing.Point(3, 3)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(722, 476)
        Me.GroupBox4.TabIndex = 0
        Me.GroupBox4.TabStop = False
        Me.C1ThemeController1.SetTheme(Me.GroupBox4, "(default)")
        '
        'btnsave_909
        '
        Me.btnsave_909.Image = CType(resources.GetObject("btnsave_909.Image"), System.Drawing.Image)
        Me.btnsave_909.Location = New System.Drawing.Point(542, 397)
        Me.btnsave_909.Name = "btnsave_909"
        Me.btnsave_909.Size = New System.Drawing.Size(31, 35)
        Me.btnsave_909.TabIndex = 1
        Me.C1ThemeController1.SetTheme(Me.btnsave_909, "(default)")
        Me.btnsave_909.UseVisualStyleBackColor = True
        '
        'btncopy_909
        '
        Me.btncopy_909.Image = CType(resources.GetObject("btncopy_909.Image"), System.Drawing.Image)
        Me.btncopy_909.Location = New System.Drawing.Point(505, 397)
        Me.btncopy_909.Name = "btncopy_909"
        Me.btncopy_909.Size = New System.Drawing.Size(31, 35)
        Me.btncopy_909.TabIndex = 0
        Me.C1ThemeController1.SetTheme(Me.btncopy_909, "(default)")
        Me.btncopy_909.UseVisualStyleBackColor = True
        '
        'grid2_909
        '
        Me.grid2_909.AllowDragging = C1.Win.C1FlexGrid.AllowDraggingEnum.None
        Me.grid2_909.AllowEditing = False
        Me.grid2_909.AllowResizing = C1.Win.C1FlexGrid.AllowResizingEnum.None
        Me.grid2_909.AllowSorting = C1.Win.C1FlexGrid.AllowSortingEnum.None
        Me.grid2_909.BackColor = System.Drawing.Color.White
        Me.grid2_909.ColumnInfo = "2,1,0,0,0,95,Columns:0{Width:80;Style:""TextAlign:CenterCenter;"";StyleFixed:""Tex" & _
            "tAlign:CenterCenter;"";}" & Global.Microsoft.VisualBasic.ChrW(9) & "1{Style:""TextAlign:CenterCenter;"";StyleFixed:""TextAlign:CenterCenter;"";}" & _
            Global.Microsoft.VisualBasic.ChrW(9) & ""
        Me.grid2_909.ForeColor = System.Drawing.Color.Black
        Me.grid2_909.Location = New System.Drawing.Point(505, 19)
        Me.grid2_909.Name = "grid2_909"
        Me.grid2_909.Rows.Count = 2
        Me.grid2_909.Rows.DefaultSize = 19
        Me.grid2_909.ShowThemedHeaders = C1.Win.C1FlexGrid.ShowThemedHeadersEnum.Columns
        Me.grid2_909.Size = New System.Drawing.Size(208, 372)
        Me.grid2_909.StyleInfo = resources.GetString("grid2_909.StyleInfo")
        Me.grid2_909.TabIndex = 1
        Me.C1ThemeController1.SetTheme(Me.grid2_909, "VS2013Light")
        Me.grid2_909.Tree.LineColor = System.Drawing.Color.FromArgb(CType(CType(45, Byte), Integer), CType(CType(45, Byte), Integer), CType(CType(45, Byte), Integer))
        '
        'chart1_909
        '
        Me.chart1_909.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.chart1_909.Location = New System.Drawing.Point(6, 19)
        Me.chart1_909.Name = "chart1_909"
        Me.chart1_909.PropBag = resources.GetString("chart1_909.PropBag")
        Me.chart1_909.Size = New System.Drawing.Size(451, 451)
        Me.chart1_909.TabIndex = 0
        Me.C1ThemeController1.SetTheme(Me.chart1_909, "(default)")
        '
        'C1DockingTabPage3
        '
        Me.C1DockingTabPage3.Controls.Add(Me.GroupBox5)
        Me.C1DockingTabPage3.Image = CType(resources.GetObject("C1DockingTabPage3.Image"), System.Drawing.Image)
        Me.C1DockingTabPage3.Location = New System.Drawing.Point(60, 1)
        Me.C1DockingTabPage3.Name = "C1DockingTabPage3"
        Me.C1DockingTabPage3.Size = New System.Drawing.Size(727, 483)
        Me.C1DockingTabPage3.TabIndex = 2
        Me.C1DockingTabPage3.Text = "Note"
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.txtres_909)
        Me.GroupBox5.Location = New System.Drawing.Point(3, 3)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(722, 476)
        Me.GroupBox5.TabIndex = 0
        Me.GroupBox5.TabStop = False
        Me.C1ThemeController1.SetTheme(Me.GroupBox5, "(default)")
        '
        'txtres_909
        '
        Me.txtres_909.Location = New System.Drawing.Point(15, 19)
        Me.txtres_909.Name = "txtres_909"
        Me.txtres_909.Size = New System.Drawing.Size(388, 341)
        Me.txtres_909.TabIndex = 0
        Me.txtres_909.Text = ""
        '
        'Timer1
        '
        '
        'C1ThemeController1
        '
        '
        'vientontc17D_909
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(788, 506)
        Me.ControlBox = False
        Me.Controls.Add(Me.tabdatos_909)
        Me.Controls.Add(Me.C1StatusBar1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "vientontc17D_909"
        Me.Text = "Vientontc17 D"
        CType(Me.C1StatusBar1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tabdatos_909, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabdatos_909.ResumeLayout(False)
        Me.C1DockingTabPage1.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        CType(Me.grid1_909, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.C1DockingTabPage2.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        CType(Me.grid2_909, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chart1_909, System.ComponentModel.ISupportInitialize).EndInit()
        Me.C1DockingTabPage3.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        CType(Me.C1ThemeController1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents C1StatusBar1 As C1.Win.C1Ribbon.C1StatusBar
    Friend WithEvents tabdatos_909 As C1.Win.C1Command.C1DockingTab
    Friend WithEvents C1DockingTabPage1 As C1.Win.C1Command.C1DockingTabPage
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents C1ThemeController1 As C1.Win.C1Themes.C1ThemeController
    Friend WithEvents C1DockingTabPage2 As C1.Win.C1Command.C1DockingTabPage
    Friend WithEvents C1DockingTabPage3 As C1.Win.C1Command.C1DockingTabPage
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents btncalc_909 As C1.Win.C1Ribbon.RibbonButton
    Friend WithEvents RibbonButton1 As C1.Win.C1Ribbon.RibbonButton
    Friend WithEvents RibbonLabel1 As C1.Win.C1Ribbon.RibbonLabel
    Friend WithEvents barra_909 As C1.Win.C1Ribbon.RibbonProgressBar
    Friend WithEvents RibbonLabel2 As C1.Win.C1Ribbon.RibbonLabel
    Friend WithEvents RibbonButton2 As C1.Win.C1Ribbon.RibbonButton
    Friend WithEvents RibbonButton3 As C1.Win.C1Ribbon.RibbonButton
    Friend WithEvents combogrupo_909 As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtvel_909 As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents check1_909 As System.Windows.Forms.CheckBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents combozona_909 As System.Windows.Forms.ComboBox
    Friend WithEvents comboterreno_909 As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents comborugosidad_909 As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtb_909 As System.Windows.Forms.TextBox
    Friend WithEvents txtd_909 As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txth_909 As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtzs_909 As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtf1_909 As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtamort_909 As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents check2_909 As System.Windows.Forms.CheckBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents grid1_909 As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents btnadd_909 As System.Windows.Forms.Button
    Friend WithEvents btnclt_909 As System.Windows.Forms.Button
    Friend WithEvents btnedit_909 As System.Windows.Forms.Button
    Friend WithEvents btndel_909 As System.Windows.Forms.Button
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtz_909 As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents chart1_909 As C1.Win.C1Chart.C1Chart
    Friend WithEvents grid2_909 As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents btncopy_909 As System.Windows.Forms.Button
    Friend WithEvents btnsave_909 As System.Windows.Forms.Button
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents txtres_909 As System.Windows.Forms.RichTextBox
End Class
