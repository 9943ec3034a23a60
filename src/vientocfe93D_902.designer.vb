<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class vientocfe93D_902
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(vientocfe93D_902))
        Me.C1StatusBar1 = New C1.Win.C1Ribbon.C1StatusBar()
        Me.btncalc_902 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonButton1 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonLabel1 = New C1.Win.C1Ribbon.RibbonLabel()
        Me.barra_902 = New C1.Win.C1Ribbon.RibbonProgressBar()
        Me.RibbonLabel2 = New C1.Win.C1Ribbon.RibbonLabel()
        Me.RibbonButton2 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonButton3 = New C1.Win.C1Ribbon.RibbonButton()
        Me.tabdatos_902 = New C1.Win.C1Command.C1DockingTab()
        Me.C1DockingTabPage1 = New C1.Win.C1Command.C1DockingTabPage()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.txtz_902 = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.btnclt_902 = New System.Windows.Forms.Button()
        Me.btnedit_902 = New System.Windows.Forms.Button()
        Me.btndel_902 = New System.Windows.Forms.Button()
        Me.btnadd_902 = New System.Windows.Forms.Button()
        Me.grid1_902 = New C1.Win.C1FlexGrid.C1FlexGrid()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.txtamort_902 = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtf1_902 = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txth_902 = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtd_902 = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtb_902 = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.check1_902 = New System.Windows.Forms.CheckBox()
        Me.txtvel_902 = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.comboclase_902 = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.comboft_902 = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.comboterreno_902 = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txttemp_902 = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txthm_902 = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.C1DockingTabPage2 = New C1.Win.C1Command.C1DockingTabPage()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.btnsave_902 = New System.Windows.Forms.Button()
        Me.btncopy_902 = New System.Windows.Forms.Button()
        Me.grid2_902 = New C1.Win.C1FlexGrid.C1FlexGrid()
        Me.chart1_902 = New C1.Win.C1Chart.C1Chart()
        Me.C1DockingTabPage3 = New C1.Win.C1Command.C1DockingTabPage()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.txtres_902 = New System.Windows.Forms.RichTextBox()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.C1ThemeController1 = New C1.Win.C1Themes.C1ThemeController()
        CType(Me.C1StatusBar1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tabdatos_902, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabdatos_902.SuspendLayout()
        Me.C1DockingTabPage1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grid1_902, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.C1DockingTabPage2.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        CType(Me.grid2_902, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chart1_902, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.C1DockingTabPage3.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        CType(Me.C1ThemeController1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'C1StatusBar1
        '
        Me.C1StatusBar1.AutoSizeElement = C1.Framework.AutoSizeElement.Width
        Me.C1StatusBar1.LeftPaneItems.Add(Me.btncalc_902)
        Me.C1StatusBar1.LeftPaneItems.Add(Me.RibbonButton1)
        Me.C1StatusBar1.LeftPaneItems.Add(Me.RibbonLabel1)
        Me.C1StatusBar1.LeftPaneItems.Add(Me.barra_902)
        Me.C1StatusBar1.Location = New System.Drawing.Point(0, 484)
        Me.C1StatusBar1.Name = "C1StatusBar1"
        Me.C1StatusBar1.RightPaneItems.Add(Me.RibbonLabel2)
        Me.C1StatusBar1.RightPaneItems.Add(Me.RibbonButton2)
        Me.C1StatusBar1.RightPaneItems.Add(Me.RibbonButton3)
        Me.C1StatusBar1.Size = New System.Drawing.Size(788, 22)
        Me.C1ThemeController1.SetTheme(Me.C1StatusBar1, "VS2013Light")
        Me.C1StatusBar1.VisualStyle = C1.Win.C1Ribbon.VisualStyle.Custom
        '
        'btncalc_902
        '
        Me.btncalc_902.Name = "btncalc_902"
        Me.btncalc_902.SmallImage = CType(resources.GetObject("btncalc_902.SmallImage"), System.Drawing.Image)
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
        'barra_902
        '
        Me.barra_902.Name = "barra_902"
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
        'tabdatos_902
        '
        Me.tabdatos_902.Alignment = System.Windows.Forms.TabAlignment.Left
        Me.tabdatos_902.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.tabdatos_902.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tabdatos_902.Controls.Add(Me.C1DockingTabPage1)
        Me.tabdatos_902.Controls.Add(Me.C1DockingTabPage2)
        Me.tabdatos_902.Controls.Add(Me.C1DockingTabPage3)
        Me.tabdatos_902.HotTrack = True
        Me.tabdatos_902.Location = New System.Drawing.Point(0, 0)
        Me.tabdatos_902.Name = "tabdatos_902"
        Me.tabdatos_902.Size = New System.Drawing.Size(788, 485)
        Me.tabdatos_902.TabIndex = 1
        Me.tabdatos_902.TabLayout = C1.Win.C1Command.ButtonLayoutEnum.TextOnLeft
        Me.tabdatos_902.TabSizeMode = C1.Win.C1Command.TabSizeModeEnum.Fixed
        Me.tabdatos_902.TabsShowFocusCues = False
        Me.tabdatos_902.TabsSpacing = 2
        Me.tabdatos_902.TabStyle = C1.Win.C1Command.TabStyleEnum.Office2007
        Me.C1ThemeController1.SetTheme(Me.tabdatos_902, "VS2013Light")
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
        Me.GroupBox3.Controls.Add(Me.PictureBox2)
        Me.GroupBox3.Controls.Add(Me.txtz_902)
        Me.GroupBox3.Controls.Add(Me.Label12)
        Me.GroupBox3.Controls.Add(Me.btnclt_902)
        Me.GroupBox3.Controls.Add(Me.btnedit_902)
        Me.GroupBox3.Controls.Add(Me.btndel_902)
        Me.GroupBox3.Controls.Add(Me.btnadd_902)
        Me.GroupBox3.Controls.Add(Me.grid1_902)
        Me.GroupBox3.Location = New System.Drawing.Point(6, 235)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(707, 235)
        Me.GroupBox3.TabIndex = 1
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Segments"
        Me.C1ThemeController1.SetTheme(Me.GroupBox3, "(default)")
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(475, 19)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(226, 171)
        Me.PictureBox2.TabIndex = 7
        Me.PictureBox2.TabStop = False
        '
        'txtz_902
        '
        Me.txtz_902.Location = New System.Drawing.Point(277, 19)
        Me.txtz_902.Name = "txtz_902"
        Me.txtz_902.Size = New System.Drawing.Size(53, 20)
        Me.txtz_902.TabIndex = 0
        Me.C1ThemeController1.SetTheme(Me.txtz_902, "(default)")
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(242, 22)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(29, 13)
        Me.Label12.TabIndex = 5
        Me.Label12.Text = "z [m]"
        Me.C1ThemeController1.SetTheme(Me.Label12, "(default)")
        '
        'btnclt_902
        '
        Me.btnclt_902.Image = CType(resources.GetObject("btnclt_902.Image"), System.Drawing.Image)
        Me.btnclt_902.Location = New System.Drawing.Point(179, 100)
        Me.btnclt_902.Name = "btnclt_902"
        Me.btnclt_902.Size = New System.Drawing.Size(24, 21)
        Me.btnclt_902.TabIndex = 4
        Me.C1ThemeController1.SetTheme(Me.btnclt_902, "(default)")
        Me.btnclt_902.UseVisualStyleBackColor = True
        '
        'btnedit_902
        '
        Me.btnedit_902.Image = CType(resources.GetObject("btnedit_902.Image"), System.Drawing.Image)
        Me.btnedit_902.Location = New System.Drawing.Point(179, 73)
        Me.btnedit_902.Name = "btnedit_902"
        Me.btnedit_902.Size = New System.Drawing.Size(24, 21)
        Me.btnedit_902.TabIndex = 3
        Me.C1ThemeController1.SetTheme(Me.btnedit_902, "(default)")
        Me.btnedit_902.UseVisualStyleBackColor = True
        '
        'btndel_902
        '
        Me.btndel_902.Image = CType(resources.GetObject("btndel_902.Image"), System.Drawing.Image)
        Me.btndel_902.Location = New System.Drawing.Point(179, 46)
        Me.btndel_902.Name = "btndel_902"
        Me.btndel_902.Size = New System.Drawing.Size(24, 21)
        Me.btndel_902.TabIndex = 2
        Me.C1ThemeController1.SetTheme(Me.btndel_902, "(default)")
        Me.btndel_902.UseVisualStyleBackColor = True
        '
        'btnadd_902
        '
        Me.btnadd_902.Image = CType(resources.GetObject("btnadd_902.Image"), System.Drawing.Image)
        Me.btnadd_902.Location = New System.Drawing.Point(179, 19)
        Me.btnadd_902.Name = "btnadd_902"
        Me.btnadd_902.Size = New System.Drawing.Size(24, 21)
        Me.btnadd_902.TabIndex = 1
        Me.C1ThemeController1.SetTheme(Me.btnadd_902, "(default)")
        Me.btnadd_902.UseVisualStyleBackColor = True
        '
        'grid1_902
        '
        Me.grid1_902.AllowDragging = C1.Win.C1FlexGrid.AllowDraggingEnum.None
        Me.grid1_902.AllowEditing = False
        Me.grid1_902.AllowResizing = C1.Win.C1FlexGrid.AllowResizingEnum.None
        Me.grid1_902.AllowSorting = C1.Win.C1FlexGrid.AllowSortingEnum.None
        Me.grid1_902.BackColor = System.Drawing.Color.White
        Me.grid1_902.ColumnInfo = "2,1,0,0,0,95,Columns:0{Width:34;Style:""TextAlign:CenterCenter;"";StyleFixed:""Textal" & _
    "ign:CenterCenter;"";}" & Global.Microsoft.VisualBasic.ChrW(9) & "1{Style:""TextAlign:CenterCenter;"";StyleFixed:""TextAlign:CenterCenter;"";}" & Global.Microsoft.VisualBasic.ChrW(9) & ""
        Me.grid1_902.ForeColor = System.Drawing.Color.Black
        Me.grid1_902.Location = New System.Drawing.Point(12, 19)
        Me.grid1_902.Name = "grid1_902"
        Me.grid1_902.Rows.Count = 2
        Me.grid1_902.Rows.DefaultSize = 19
        Me.grid1_902.ShowThemedHeaders = C1.Win.C1FlexGrid.ShowThemedHeadersEnum.Columns
        Me.grid1_902.Size = New System.Drawing.Size(161, 200)
        Me.grid1_902.StyleInfo = resources.GetString("grid1_902.StyleInfo")
        Me.grid1_902.TabIndex = 5
        Me.C1ThemeController1.SetTheme(Me.grid1_902, "VS2013Light")
        Me.grid1_902.Tree.LineColor = System.Drawing.Color.FromArgb(CType(CType(45, Byte), Integer), CType(CType(45, Byte), Integer), CType(CType(45, Byte), Integer))
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.txtamort_902)
        Me.GroupBox2.Controls.Add(Me.Label11)
        Me.GroupBox2.Controls.Add(Me.txtf1_902)
        Me.GroupBox2.Controls.Add(Me.Label10)
        Me.GroupBox2.Controls.Add(Me.txth_902)
        Me.GroupBox2.Controls.Add(Me.Label9)
        Me.GroupBox2.Controls.Add(Me.txtd_902)
        Me.GroupBox2.Controls.Add(Me.Label8)
        Me.GroupBox2.Controls.Add(Me.txtb_902)
        Me.GroupBox2.Controls.Add(Me.Label7)
        Me.GroupBox2.Controls.Add(Me.PictureBox1)
        Me.GroupBox2.Controls.Add(Me.check1_902)
        Me.GroupBox2.Controls.Add(Me.txtvel_902)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Controls.Add(Me.comboclase_902)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Controls.Add(Me.comboft_902)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.comboterreno_902)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.txttemp_902)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.txthm_902)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Location = New System.Drawing.Point(6, 19)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(707, 210)
        Me.GroupBox2.TabIndex = 0
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Structure"
        Me.C1ThemeController1.SetTheme(Me.GroupBox2, "(default)")
        '
        'txtamort_902
        '
        Me.txtamort_902.Location = New System.Drawing.Point(277, 143)
        Me.txtamort_902.Name = "txtamort_902"
        Me.txtamort_902.Size = New System.Drawing.Size(53, 20)
        Me.txtamort_902.TabIndex = 11
        Me.txtamort_902.Text = "0.01"
        Me.C1ThemeController1.SetTheme(Me.txtamort_902, "(default)")
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(190, 146)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(81, 13)
        Me.Label11.TabIndex = 22
        Me.Label11.Text = "Damping ratio ς"
        Me.C1ThemeController1.SetTheme(Me.Label11, "(default)")
        '
        'txtf1_902
        '
        Me.txtf1_902.Location = New System.Drawing.Point(277, 112)
        Me.txtf1_902.Name = "txtf1_902"
        Me.txtf1_902.Size = New System.Drawing.Size(53, 20)
        Me.txtf1_902.TabIndex = 10
        Me.C1ThemeController1.SetTheme(Me.txtf1_902, "(default)")
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(206, 112)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(65, 26)
        Me.Label10.TabIndex = 20
        Me.Label10.Text = "Natural freq." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "f1 [Hz]"
        Me.C1ThemeController1.SetTheme(Me.Label10, "(default)")
        '
        'txth_902
        '
        Me.txth_902.Location = New System.Drawing.Point(277, 80)
        Me.txth_902.Name = "txth_902"
        Me.txth_902.Size = New System.Drawing.Size(53, 20)
        Me.txth_902.TabIndex = 9
        Me.C1ThemeController1.SetTheme(Me.txth_902, "(default)")
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(207, 83)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(64, 13)
        Me.Label9.TabIndex = 18
        Me.Label9.Text = "Height h [m]"
        Me.C1ThemeController1.SetTheme(Me.Label9, "(default)")
        '
        'txtd_902
        '
        Me.txtd_902.Location = New System.Drawing.Point(277, 49)
        Me.txtd_902.Name = "txtd_902"
        Me.txtd_902.Size = New System.Drawing.Size(53, 20)
        Me.txtd_902.TabIndex = 8
        Me.C1ThemeController1.SetTheme(Me.txtd_902, "(default)")
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(188, 49)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(83, 26)
        Me.Label8.TabIndex = 16
        Me.Label8.Text = "Dimen. d [m]" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(parallel to wind)"
        Me.C1ThemeController1.SetTheme(Me.Label8, "(default)")
        '
        'txtb_902
        '
        Me.txtb_902.Location = New System.Drawing.Point(277, 19)
        Me.txtb_902.Name = "txtb_902"
        Me.txtb_902.Size = New System.Drawing.Size(53, 20)
        Me.txtb_902.TabIndex = 7
        Me.C1ThemeController1.SetTheme(Me.txtb_902, "(default)")
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(190, 19)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(81, 26)
        Me.Label7.TabIndex = 14
        Me.Label7.Text = "Dimen. b [m]" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(normal to wind)"
        Me.C1ThemeController1.SetTheme(Me.Label7, "(default)")
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(578, 19)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(123, 145)
        Me.PictureBox1.TabIndex = 13
        Me.PictureBox1.TabStop = False
        '
        'check1_902
        '
        Me.check1_902.AutoSize = True
        Me.check1_902.Location = New System.Drawing.Point(336, 14)
        Me.check1_902.Name = "check1_902"
        Me.check1_902.Size = New System.Drawing.Size(84, 30)
        Me.check1_902.TabIndex = 6
        Me.check1_902.Text = "Dynamic" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "amplification"
        Me.C1ThemeController1.SetTheme(Me.check1_902, "(default)")
        Me.check1_902.UseVisualStyleBackColor = True
        '
        'txtvel_902
        '
        Me.txtvel_902.Location = New System.Drawing.Point(88, 173)
        Me.txtvel_902.Name = "txtvel_902"
        Me.txtvel_902.Size = New System.Drawing.Size(53, 20)
        Me.txtvel_902.TabIndex = 5
        Me.C1ThemeController1.SetTheme(Me.txtvel_902, "(default)")
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(18, 173)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(64, 26)
        Me.Label6.TabIndex = 10
        Me.Label6.Text = "Wind speed" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "VR [km/hr]"
        Me.C1ThemeController1.SetTheme(Me.Label6, "(default)")
        '
        'comboclase_902
        '
        Me.comboclase_902.FormattingEnabled = True
        Me.comboclase_902.Items.AddRange(New Object() {"A", "B", "C"})
        Me.comboclase_902.Location = New System.Drawing.Point(88, 143)
        Me.comboclase_902.Name = "comboclase_902"
        Me.comboclase_902.Size = New System.Drawing.Size(47, 21)
        Me.comboclase_902.TabIndex = 4
        Me.comboclase_902.Text = "A"
        Me.C1ThemeController1.SetTheme(Me.comboclase_902, "(default)")
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(24, 143)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(58, 26)
        Me.Label5.TabIndex = 8
        Me.Label5.Text = "Structure" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "class (size)"
        Me.C1ThemeController1.SetTheme(Me.Label5, "(default)")
        '
        'comboft_902
        '
        Me.comboft_902.FormattingEnabled = True
        Me.comboft_902.Items.AddRange(New Object() {"0.8", "0.9", "1.0", "1.1", "1.2"})
        Me.comboft_902.Location = New System.Drawing.Point(88, 112)
        Me.comboft_902.Name = "comboft_902"
        Me.comboft_902.Size = New System.Drawing.Size(47, 21)
        Me.comboft_902.TabIndex = 3
        Me.comboft_902.Text = "0.8"
        Me.C1ThemeController1.SetTheme(Me.comboft_902, "(default)")
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(15, 112)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(67, 26)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "Topographic" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "factor FT"
        Me.C1ThemeController1.SetTheme(Me.Label4, "(default)")
        '
        'comboterreno_902
        '
        Me.comboterreno_902.FormattingEnabled = True
        Me.comboterreno_902.Items.AddRange(New Object() {"1", "2", "3", "4"})
        Me.comboterreno_902.Location = New System.Drawing.Point(88, 80)
        Me.comboterreno_902.Name = "comboterreno_902"
        Me.comboterreno_902.Size = New System.Drawing.Size(47, 21)
        Me.comboterreno_902.TabIndex = 2
        Me.comboterreno_902.Text = "1"
        Me.C1ThemeController1.SetTheme(Me.comboterreno_902, "(default)")
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(19, 83)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(63, 13)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Terrain type"
        Me.C1ThemeController1.SetTheme(Me.Label3, "(default)")
        '
        'txttemp_902
        '
        Me.txttemp_902.Location = New System.Drawing.Point(88, 49)
        Me.txttemp_902.Name = "txttemp_902"
        Me.txttemp_902.Size = New System.Drawing.Size(53, 20)
        Me.txttemp_902.TabIndex = 1
        Me.C1ThemeController1.SetTheme(Me.txttemp_902, "(default)")
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(20, 49)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(62, 26)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Ambient" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "temp. τ [°C]"
        Me.C1ThemeController1.SetTheme(Me.Label2, "(default)")
        '
        'txthm_902
        '
        Me.txthm_902.Location = New System.Drawing.Point(88, 19)
        Me.txthm_902.Name = "txthm_902"
        Me.txthm_902.Size = New System.Drawing.Size(53, 20)
        Me.txthm_902.TabIndex = 0
        Me.C1ThemeController1.SetTheme(Me.txthm_902, "(default)")
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(6, 22)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(76, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Altitude hm [m]"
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
        Me.GroupBox4.Controls.Add(Me.btnsave_902)
        Me.GroupBox4.Controls.Add(Me.btncopy_902)
        Me.GroupBox4.Controls.Add(Me.grid2_902)
        Me.GroupBox4.Controls.Add(Me.chart1_902)
        Me.GroupBox4.Location = New System.Drawing.Point(3, 3)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(722, 476)
        Me.GroupBox4.TabIndex = 0
        Me.GroupBox4.TabStop = False
        Me.C1ThemeController1.SetTheme(Me.GroupBox4, "(default)")
        '
        'btnsave_902
        '
        Me.btnsave_902.Image = CType(resources.GetObject("btnsave_902.Image"), System.Drawing.Image)
        Me.btnsave_902.Location = New System.Drawing.Point(542, 397)
        Me.btnsave_902.Name = "btnsave_902"
        Me.btnsave_902.Size = New System.Drawing.Size(31, 35)
        Me.btnsave_902.TabIndex = 1
        Me.C1ThemeController1.SetTheme(Me.btnsave_902, "(default)")
        Me.btnsave_902.UseVisualStyleBackColor = True
        '
        'btncopy_902
        '
        Me.btncopy_902.Image = CType(resources.GetObject("btncopy_902.Image"), System.Drawing.Image)
        Me.btncopy_902.Location = New System.Drawing.Point(505, 397)
        Me.btncopy_902.Name = "btncopy_902"
        Me.btncopy_902.Size = New System.Drawing.Size(31, 35)
        Me.btncopy_902.TabIndex = 0
        Me.C1ThemeController1.SetTheme(Me.btncopy_902, "(default)")
        Me.btncopy_902.UseVisualStyleBackColor = True
        '
        'grid2_902
        '
        Me.grid2_902.AllowDragging = C1.Win.C1FlexGrid.AllowDraggingEnum.None
        Me.grid2_902.AllowEditing = False
        Me.grid2_902.AllowResizing = C1.Win.C1FlexGrid.AllowResizingEnum.None
        Me.grid2_902.AllowSorting = C1.Win.C1FlexGrid.AllowSortingEnum.None
        Me.grid2_902.BackColor = System.Drawing.Color.White
        Me.grid2_902.ColumnInfo = "2,1,0,0,0,95,Columns:0{Width:80;Style:""TextAlign:CenterCenter;"";StyleFixed:""Textal" & _
    "ign:CenterCenter;"";}" & Global.Microsoft.VisualBasic.ChrW(9) & "1{Style:""TextAlign:CenterCenter;"";StyleFixed:""TextAlign:CenterCenter;"";}" & Global.Microsoft.VisualBasic.ChrW(9) & ""
        Me.grid2_902.ForeColor = System.Drawing.Color.Black
        Me.grid2_902.Location = New System.Drawing.Point(505, 19)
        Me.grid2_902.Name = "grid2_902"
        Me.grid2_902.Rows.Count = 2
        Me.grid2_902.Rows.DefaultSize = 19
        Me.grid2_902.ShowThemedHeaders = C1.Win.C1FlexGrid.ShowThemedHeadersEnum.Columns
        Me.grid2_902.Size = New System.Drawing.Size(208, 372)
        Me.grid2_902.StyleInfo = resources.GetString("grid2_902.StyleInfo")
        Me.grid2_902.TabIndex = 1
        Me.C1ThemeController1.SetTheme(Me.grid2_902, "VS2013Light")
        Me.grid2_902.Tree.LineColor = System.Drawing.Color.FromArgb(CType(CType(45, Byte), Integer), CType(CType(45, Byte), Integer), CType(CType(45, Byte), Integer))
        '
        'chart1_902
        '
        Me.chart1_902.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.chart1_902.Location = New System.Drawing.Point(6, 19)
        Me.chart1_902.Name = "chart1_902"
        Me.chart1_902.PropBag = resources.GetString("chart1_902.PropBag")
        Me.chart1_902.Size = New System.Drawing.Size(451, 451)
        Me.chart1_902.TabIndex = 0
        Me.C1ThemeController1.SetTheme(Me.chart1_902, "(default)")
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
        Me.GroupBox5.Controls.Add(Me.txtres_902)
        Me.GroupBox5.Location = New System.Drawing.Point(3, 3)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(722, 476)
        Me.GroupBox5.TabIndex = 0
        Me.GroupBox5.TabStop = False
        Me.C1ThemeController1.SetTheme(Me.GroupBox5, "(default)")
        '
        'txtres_902
        '
        Me.txtres_902.Location = New System.Drawing.Point(15, 19)
        Me.txtres_902.Name = "txtres_902"
        Me.txtres_902.Size = New System.Drawing.Size(388, 341)
        Me.txtres_902.TabIndex = 0
        Me.txtres_902.Text = ""
        '
        'vientocfe93D_902
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(788, 506)
        Me.ControlBox = False
        Me.Controls.Add(Me.tabdatos_902)
        Me.Controls.Add(Me.C1StatusBar1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "vientocfe93D_902"
        Me.Text = "Vientocfe93 D"
        CType(Me.C1StatusBar1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tabdatos_902, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabdatos_902.ResumeLayout(False)
        Me.C1DockingTabPage1.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grid1_902, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.C1DockingTabPage2.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        CType(Me.grid2_902, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chart1_902, System.ComponentModel.ISupportInitialize).EndInit()
        Me.C1DockingTabPage3.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        CType(Me.C1ThemeController1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents C1StatusBar1 As C1.Win.C1Ribbon.C1StatusBar
    Friend WithEvents tabdatos_902 As C1.Win.C1Command.C1DockingTab
    Friend WithEvents C1DockingTabPage1 As C1.Win.C1Command.C1DockingTabPage
    Friend WithEvents C1ThemeController1 As C1.Win.C1Themes.C1ThemeController
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents C1DockingTabPage2 As C1.Win.C1Command.C1DockingTabPage
    Friend WithEvents C1DockingTabPage3 As C1.Win.C1Command.C1DockingTabPage
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents btncalc_902 As C1.Win.C1Ribbon.RibbonButton
    Friend WithEvents RibbonButton1 As C1.Win.C1Ribbon.RibbonButton
    Friend WithEvents RibbonLabel1 As C1.Win.C1Ribbon.RibbonLabel
    Friend WithEvents barra_902 As C1.Win.C1Ribbon.RibbonProgressBar
    Friend WithEvents RibbonLabel2 As C1.Win.C1Ribbon.RibbonLabel
    Friend WithEvents RibbonButton2 As C1.Win.C1Ribbon.RibbonButton
    Friend WithEvents RibbonButton3 As C1.Win.C1Ribbon.RibbonButton
    Friend WithEvents txthm_902 As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txttemp_902 As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents comboterreno_902 As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents comboft_902 As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents comboclase_902 As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtvel_902 As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents check1_902 As System.Windows.Forms.CheckBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents txtb_902 As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtd_902 As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txth_902 As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtf1_902 As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtamort_902 As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents grid1_902 As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents btnadd_902 As System.Windows.Forms.Button
    Friend WithEvents btnclt_902 As System.Windows.Forms.Button
    Friend WithEvents btnedit_902 As System.Windows.Forms.Button
    Friend WithEvents btndel_902 As System.Windows.Forms.Button
    Friend WithEvents txtz_902 As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents chart1_902 As C1.Win.C1Chart.C1Chart
    Friend WithEvents grid2_902 As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents btncopy_902 As System.Windows.Forms.Button
    Friend WithEvents btnsave_902 As System.Windows.Forms.Button
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents txtres_902 As System.Windows.Forms.RichTextBox
End Class
