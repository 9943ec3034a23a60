<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class espectroscfe15D_905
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(espectroscfe15D_905))
        Me.C1StatusBar1 = New C1.Win.C1Ribbon.C1StatusBar()
        Me.btncalc_905 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonButton1 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonLabel1 = New C1.Win.C1Ribbon.RibbonLabel()
        Me.barra_905 = New C1.Win.C1Ribbon.RibbonProgressBar()
        Me.RibbonLabel2 = New C1.Win.C1Ribbon.RibbonLabel()
        Me.RibbonButton2 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonButton3 = New C1.Win.C1Ribbon.RibbonButton()
        Me.tabdatos_905 = New C1.Win.C1Command.C1DockingTab()
        Me.C1DockingTabPage1 = New C1.Win.C1Command.C1DockingTabPage()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.txtts_905 = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtamort_905 = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.check2_905 = New System.Windows.Forms.CheckBox()
        Me.combofredun_905 = New System.Windows.Forms.ComboBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.comboro_905 = New System.Windows.Forms.ComboBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.combofirreg_905 = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.check1_905 = New System.Windows.Forms.CheckBox()
        Me.comboq_905 = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.combosuelo_905 = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.combozona_905 = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.combogrupo_905 = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.check3_905 = New System.Windows.Forms.CheckBox()
        Me.txtfactor_905 = New System.Windows.Forms.TextBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.txtdeltat_905 = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.txttmax_905 = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.txtk_905 = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.txtr_905 = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.txttc_905 = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.txttb_905 = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.txtta_905 = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.txtc_905 = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.txtao_905 = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.txtfres_905 = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtfsit_905 = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtaor_905 = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.C1DockingTabPage2 = New C1.Win.C1Command.C1DockingTabPage()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.btnsave_905 = New System.Windows.Forms.Button()
        Me.btncopy_905 = New System.Windows.Forms.Button()
        Me.comboespectro_905 = New System.Windows.Forms.ComboBox()
        Me.check4_905 = New System.Windows.Forms.CheckBox()
        Me.chart1_905 = New C1.Win.C1Chart.C1Chart()
        Me.grid1_905 = New C1.Win.C1FlexGrid.C1FlexGrid()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.C1ThemeController1 = New C1.Win.C1Themes.C1ThemeController()
        CType(Me.C1StatusBar1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tabdatos_905, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabdatos_905.SuspendLayout()
        Me.C1DockingTabPage1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox3.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.C1DockingTabPage2.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        CType(Me.chart1_905, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grid1_905, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1ThemeController1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'C1StatusBar1
        '
        Me.C1StatusBar1.AutoSizeElement = C1.Framework.AutoSizeElement.Width
        Me.C1StatusBar1.LeftPaneItems.Add(Me.btncalc_905)
        Me.C1StatusBar1.LeftPaneItems.Add(Me.RibbonButton1)
        Me.C1StatusBar1.LeftPaneItems.Add(Me.RibbonLabel1)
        Me.C1StatusBar1.LeftPaneItems.Add(Me.barra_905)
        Me.C1StatusBar1.Location = New System.Drawing.Point(0, 484)
        Me.C1StatusBar1.Name = "C1StatusBar1"
        Me.C1StatusBar1.RightPaneItems.Add(Me.RibbonLabel2)
        Me.C1StatusBar1.RightPaneItems.Add(Me.RibbonButton2)
        Me.C1StatusBar1.RightPaneItems.Add(Me.RibbonButton3)
        Me.C1StatusBar1.Size = New System.Drawing.Size(788, 22)
        Me.C1ThemeController1.SetTheme(Me.C1StatusBar1, "VS2013Light")
        Me.C1StatusBar1.VisualStyle = C1.Win.C1Ribbon.VisualStyle.Custom
        '
        'btncalc_905
        '
        Me.btncalc_905.Name = "btncalc_905"
        Me.btncalc_905.SmallImage = CType(resources.GetObject("btncalc_905.SmallImage"), System.Drawing.Image)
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
        'barra_905
        '
        Me.barra_905.Name = "barra_905"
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
        'tabdatos_905
        '
        Me.tabdatos_905.Alignment = System.Windows.Forms.TabAlignment.Left
        Me.tabdatos_905.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.tabdatos_905.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tabdatos_905.Controls.Add(Me.C1DockingTabPage1)
        Me.tabdatos_905.Controls.Add(Me.C1DockingTabPage2)
        Me.tabdatos_905.HotTrack = True
        Me.tabdatos_905.Location = New System.Drawing.Point(0, 0)
        Me.tabdatos_905.Name = "tabdatos_905"
        Me.tabdatos_905.Size = New System.Drawing.Size(788, 485)
        Me.tabdatos_905.TabIndex = 1
        Me.tabdatos_905.TabLayout = CType(2, C1.Win.C1Command.ButtonLayoutEnum)
        Me.tabdatos_905.TabSizeMode = CType(2, C1.Win.C1Command.TabSizeModeEnum)
        Me.tabdatos_905.TabsShowFocusCues = False
        Me.tabdatos_905.TabsSpacing = 2
        Me.tabdatos_905.TabStyle = CType(6, C1.Win.C1Command.TabStyleEnum)
        Me.C1ThemeController1.SetTheme(Me.tabdatos_905, "VS2013Light")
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
        Me.GroupBox1.Controls.Add(Me.GroupBox2)
        Me.GroupBox1.Controls.Add(Me.GroupBox3)
        Me.GroupBox1.Location = New System.Drawing.Point(3, 3)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(722, 476)
        Me.GroupBox1.TabIndex = 2
        Me.GroupBox1.TabStop = False
        Me.C1ThemeController1.SetTheme(Me.GroupBox1, "(default)")
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.txtts_905)
        Me.GroupBox2.Controls.Add(Me.Label9)
        Me.GroupBox2.Controls.Add(Me.txtamort_905)
        Me.GroupBox2.Controls.Add(Me.Label8)
        Me.GroupBox2.Controls.Add(Me.check2_905)
        Me.GroupBox2.Controls.Add(Me.combofredun_905)
        Me.GroupBox2.Controls.Add(Me.Label7)
        Me.GroupBox2.Controls.Add(Me.comboro_905)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Controls.Add(Me.combofirreg_905)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Controls.Add(Me.check1_905)
        Me.GroupBox2.Controls.Add(Me.comboq_905)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.combosuelo_905)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.combozona_905)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.combogrupo_905)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Controls.Add(Me.PictureBox1)
        Me.GroupBox2.Location = New System.Drawing.Point(6, 19)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(707, 210)
        Me.GroupBox2.TabIndex = 0
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Structure"
        Me.C1ThemeController1.SetTheme(Me.GroupBox2, "(default)")
        '
        'txtts_905
        '
        Me.txtts_905.Location = New System.Drawing.Point(301, 145)
        Me.txtts_905.Name = "txtts_905"
        Me.txtts_905.Size = New System.Drawing.Size(53, 20)
        Me.txtts_905.TabIndex = 10
        Me.C1ThemeController1.SetTheme(Me.txtts_905, "(default)")
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(239, 145)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(56, 26)
        Me.Label9.TabIndex = 40
        Me.Label9.Text = "Soil period" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Ts [s]"
        Me.C1ThemeController1.SetTheme(Me.Label9, "(default)")
        '
        'txtamort_905
        '
        Me.txtamort_905.Location = New System.Drawing.Point(301, 115)
        Me.txtamort_905.Name = "txtamort_905"
        Me.txtamort_905.Size = New System.Drawing.Size(53, 20)
        Me.txtamort_905.TabIndex = 8
        Me.txtamort_905.Text = "5"
        Me.C1ThemeController1.SetTheme(Me.txtamort_905, "(default)")
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(217, 115)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(78, 26)
        Me.Label8.TabIndex = 38
        Me.Label8.Text = "Structural" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "damping ζe [%]"
        Me.C1ThemeController1.SetTheme(Me.Label8, "(default)")
        '
        'check2_905
        '
        Me.check2_905.AutoSize = True
        Me.check2_905.Location = New System.Drawing.Point(360, 140)
        Me.check2_905.Name = "check2_905"
        Me.check2_905.Size = New System.Drawing.Size(89, 30)
        Me.check2_905.TabIndex = 9
        Me.check2_905.Text = "Degrading" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "behavior Acd" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.C1ThemeController1.SetTheme(Me.check2_905, "(default)")
        Me.check2_905.UseVisualStyleBackColor = True
        '
        'combofredun_905
        '
        Me.combofredun_905.FormattingEnabled = True
        Me.combofredun_905.Items.AddRange(New Object() {"1.25", "1.0", "0.8"})
        Me.combofredun_905.Location = New System.Drawing.Point(301, 83)
        Me.combofredun_905.Name = "combofredun_905"
        Me.combofredun_905.Size = New System.Drawing.Size(47, 21)
        Me.combofredun_905.TabIndex = 7
        Me.combofredun_905.Text = "1.25"
        Me.C1ThemeController1.SetTheme(Me.combofredun_905, "(default)")
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(218, 86)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(77, 13)
        Me.Label7.TabIndex = 36
        Me.Label7.Text = "Redundancy ρ"
        Me.C1ThemeController1.SetTheme(Me.Label7, "(default)")
        '
        'comboro_905
        '
        Me.comboro_905.FormattingEnabled = True
        Me.comboro_905.Items.AddRange(New Object() {"3", "2.5", "2"})
        Me.comboro_905.Location = New System.Drawing.Point(301, 51)
        Me.comboro_905.Name = "comboro_905"
        Me.comboro_905.Size = New System.Drawing.Size(47, 21)
        Me.comboro_905.TabIndex = 6
        Me.comboro_905.Text = "3"
        Me.C1ThemeController1.SetTheme(Me.comboro_905, "(default)")
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(210, 54)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(85, 13)
        Me.Label6.TabIndex = 35
        Me.Label6.Text = "Overstrength Ro"
        Me.C1ThemeController1.SetTheme(Me.Label6, "(default)")
        '
        'combofirreg_905
        '
        Me.combofirreg_905.FormattingEnabled = True
        Me.combofirreg_905.Items.AddRange(New Object() {"1.0", "0.9", "0.8", "0.7"})
        Me.combofirreg_905.Location = New System.Drawing.Point(301, 19)
        Me.combofirreg_905.Name = "combofirreg_905"
        Me.combofirreg_905.Size = New System.Drawing.Size(47, 21)
        Me.combofirreg_905.TabIndex = 5
        Me.combofirreg_905.Text = "1.0"
        Me.C1ThemeController1.SetTheme(Me.combofirreg_905, "(default)")
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(196, 22)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(99, 13)
        Me.Label5.TabIndex = 34
        Me.Label5.Text = "Irregular structure α"
        Me.C1ThemeController1.SetTheme(Me.Label5, "(default)")
        '
        'check1_905
        '
        Me.check1_905.AutoSize = True
        Me.check1_905.Location = New System.Drawing.Point(161, 118)
        Me.check1_905.Name = "check1_905"
        Me.check1_905.Size = New System.Drawing.Size(15, 14)
        Me.check1_905.TabIndex = 4
        Me.C1ThemeController1.SetTheme(Me.check1_905, "(default)")
        Me.check1_905.UseVisualStyleBackColor = True
        '
        'comboq_905
        '
        Me.comboq_905.FormattingEnabled = True
        Me.comboq_905.Items.AddRange(New Object() {"4", "3", "2", "1.5", "1.25", "1"})
        Me.comboq_905.Location = New System.Drawing.Point(108, 115)
        Me.comboq_905.Name = "comboq_905"
        Me.comboq_905.Size = New System.Drawing.Size(47, 21)
        Me.comboq_905.TabIndex = 3
        Me.comboq_905.Text = "4"
        Me.C1ThemeController1.SetTheme(Me.comboq_905, "(default)")
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(12, 118)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(90, 13)
        Me.Label4.TabIndex = 31
        Me.Label4.Text = "Behavior factor Q"
        Me.C1ThemeController1.SetTheme(Me.Label4, "(default)")
        '
        'combosuelo_905
        '
        Me.combosuelo_905.FormattingEnabled = True
        Me.combosuelo_905.Items.AddRange(New Object() {"I", "II", "III"})
        Me.combosuelo_905.Location = New System.Drawing.Point(108, 83)
        Me.combosuelo_905.Name = "combosuelo_905"
        Me.combosuelo_905.Size = New System.Drawing.Size(47, 21)
        Me.combosuelo_905.TabIndex = 2
        Me.combosuelo_905.Text = "I"
        Me.C1ThemeController1.SetTheme(Me.combosuelo_905, "(default)")
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(55, 86)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(47, 13)
        Me.Label3.TabIndex = 27
        Me.Label3.Text = "Soil type"
        Me.C1ThemeController1.SetTheme(Me.Label3, "(default)")
        '
        'combozona_905
        '
        Me.combozona_905.FormattingEnabled = True
        Me.combozona_905.Items.AddRange(New Object() {"A", "B", "C", "D"})
        Me.combozona_905.Location = New System.Drawing.Point(108, 51)
        Me.combozona_905.Name = "combozona_905"
        Me.combozona_905.Size = New System.Drawing.Size(47, 21)
        Me.combozona_905.TabIndex = 1
        Me.combozona_905.Text = "A"
        Me.C1ThemeController1.SetTheme(Me.combozona_905, "(default)")
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(33, 54)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(69, 13)
        Me.Label2.TabIndex = 24
        Me.Label2.Text = "Seismic zone"
        Me.C1ThemeController1.SetTheme(Me.Label2, "(default)")
        '
        'combogrupo_905
        '
        Me.combogrupo_905.FormattingEnabled = True
        Me.combogrupo_905.Items.AddRange(New Object() {"A2", "B1"})
        Me.combogrupo_905.Location = New System.Drawing.Point(108, 19)
        Me.combogrupo_905.Name = "combogrupo_905"
        Me.combogrupo_905.Size = New System.Drawing.Size(47, 21)
        Me.combogrupo_905.TabIndex = 0
        Me.combogrupo_905.Text = "A2"
        Me.C1ThemeController1.SetTheme(Me.combogrupo_905, "(default)")
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(6, 22)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(96, 13)
        Me.Label1.TabIndex = 22
        Me.Label1.Text = "Importance (group)"
        Me.C1ThemeController1.SetTheme(Me.Label1, "(default)")
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(496, 19)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(205, 131)
        Me.PictureBox1.TabIndex = 19
        Me.PictureBox1.TabStop = False
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.check3_905)
        Me.GroupBox3.Controls.Add(Me.txtfactor_905)
        Me.GroupBox3.Controls.Add(Me.Label22)
        Me.GroupBox3.Controls.Add(Me.txtdeltat_905)
        Me.GroupBox3.Controls.Add(Me.Label21)
        Me.GroupBox3.Controls.Add(Me.PictureBox2)
        Me.GroupBox3.Controls.Add(Me.txttmax_905)
        Me.GroupBox3.Controls.Add(Me.Label20)
        Me.GroupBox3.Controls.Add(Me.txtk_905)
        Me.GroupBox3.Controls.Add(Me.Label19)
        Me.GroupBox3.Controls.Add(Me.txtr_905)
        Me.GroupBox3.Controls.Add(Me.Label18)
        Me.GroupBox3.Controls.Add(Me.txttc_905)
        Me.GroupBox3.Controls.Add(Me.Label17)
        Me.GroupBox3.Controls.Add(Me.txttb_905)
        Me.GroupBox3.Controls.Add(Me.Label16)
        Me.GroupBox3.Controls.Add(Me.txtta_905)
        Me.GroupBox3.Controls.Add(Me.Label15)
        Me.GroupBox3.Controls.Add(Me.txtc_905)
        Me.GroupBox3.Controls.Add(Me.Label14)
        Me.GroupBox3.Controls.Add(Me.txtao_905)
        Me.GroupBox3.Controls.Add(Me.Label13)
        Me.GroupBox3.Controls.Add(Me.txtfres_905)
        Me.GroupBox3.Controls.Add(Me.Label12)
        Me.GroupBox3.Controls.Add(Me.txtfsit_905)
        Me.GroupBox3.Controls.Add(Me.Label11)
        Me.GroupBox3.Controls.Add(Me.txtaor_905)
        Me.GroupBox3.Controls.Add(Me.Label10)
        Me.GroupBox3.Location = New System.Drawing.Point(6, 235)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(707, 235)
        Me.GroupBox3.TabIndex = 1
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Parameters"
        Me.C1ThemeController1.SetTheme(Me.GroupBox3, "(default)")
        '
        'check3_905
        '
        Me.check3_905.AutoSize = True
        Me.check3_905.Location = New System.Drawing.Point(399, 51)
        Me.check3_905.Name = "check3_905"
        Me.check3_905.Size = New System.Drawing.Size(54, 17)
        Me.check3_905.TabIndex = 12
        Me.check3_905.Text = "points"
        Me.C1ThemeController1.SetTheme(Me.check3_905, "(default)")
        Me.check3_905.UseVisualStyleBackColor = True
        '
        'txtfactor_905
        '
        Me.txtfactor_905.Location = New System.Drawing.Point(340, 79)
        Me.txtfactor_905.Name = "txtfactor_905"
        Me.txtfactor_905.Size = New System.Drawing.Size(53, 20)
        Me.txtfactor_905.TabIndex = 13
        Me.C1ThemeController1.SetTheme(Me.txtfactor_905, "(default)")
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(300, 82)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(34, 13)
        Me.Label22.TabIndex = 27
        Me.Label22.Text = "factor"
        Me.C1ThemeController1.SetTheme(Me.Label22, "(default)")
        '
        'txtdeltat_905
        '
        Me.txtdeltat_905.Location = New System.Drawing.Point(340, 49)
        Me.txtdeltat_905.Name = "txtdeltat_905"
        Me.txtdeltat_905.Size = New System.Drawing.Size(53, 20)
        Me.txtdeltat_905.TabIndex = 11
        Me.C1ThemeController1.SetTheme(Me.txtdeltat_905, "(default)")
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(299, 52)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(35, 13)
        Me.Label21.TabIndex = 25
        Me.Label21.Text = "∆T [s]"
        Me.C1ThemeController1.SetTheme(Me.Label21, "(default)")
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(496, 19)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(205, 131)
        Me.PictureBox2.TabIndex = 24
        Me.PictureBox2.TabStop = False
        '
        'txttmax_905
        '
        Me.txttmax_905.Location = New System.Drawing.Point(340, 19)
        Me.txttmax_905.Name = "txttmax_905"
        Me.txttmax_905.Size = New System.Drawing.Size(53, 20)
        Me.txttmax_905.TabIndex = 10
        Me.txttmax_905.Text = "5.0"
        Me.C1ThemeController1.SetTheme(Me.txttmax_905, "(default)")
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(287, 22)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(47, 13)
        Me.Label20.TabIndex = 22
        Me.Label20.Text = "Tmax [s]"
        Me.C1ThemeController1.SetTheme(Me.Label20, "(default)")
        '
        'txtk_905
        '
        Me.txtk_905.Location = New System.Drawing.Point(214, 199)
        Me.txtk_905.Name = "txtk_905"
        Me.txtk_905.Size = New System.Drawing.Size(53, 20)
        Me.txtk_905.TabIndex = 9
        Me.C1ThemeController1.SetTheme(Me.txtk_905, "(default)")
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(195, 202)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(13, 13)
        Me.Label19.TabIndex = 20
        Me.Label19.Text = "k"
        Me.C1ThemeController1.SetTheme(Me.Label19, "(default)")
        '
        'txtr_905
        '
        Me.txtr_905.Location = New System.Drawing.Point(214, 169)
        Me.txtr_905.Name = "txtr_905"
        Me.txtr_905.Size = New System.Drawing.Size(53, 20)
        Me.txtr_905.TabIndex = 8
        Me.C1ThemeController1.SetTheme(Me.txtr_905, "(default)")
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(198, 172)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(10, 13)
        Me.Label18.TabIndex = 18
        Me.Label18.Text = "r"
        Me.C1ThemeController1.SetTheme(Me.Label18, "(default)")
        '
        'txttc_905
        '
        Me.txttc_905.Location = New System.Drawing.Point(214, 139)
        Me.txttc_905.Name = "txttc_905"
        Me.txttc_905.Size = New System.Drawing.Size(53, 20)
        Me.txttc_905.TabIndex = 7
        Me.C1ThemeController1.SetTheme(Me.txttc_905, "(default)")
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(174, 142)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(34, 13)
        Me.Label17.TabIndex = 16
        Me.Label17.Text = "Tc [s]"
        Me.C1ThemeController1.SetTheme(Me.Label17, "(default)")
        '
        'txttb_905
        '
        Me.txttb_905.Location = New System.Drawing.Point(214, 109)
        Me.txttb_905.Name = "txttb_905"
        Me.txttb_905.Size = New System.Drawing.Size(53, 20)
        Me.txttb_905.TabIndex = 6
        Me.C1ThemeController1.SetTheme(Me.txttb_905, "(default)")
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(174, 112)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(34, 13)
        Me.Label16.TabIndex = 14
        Me.Label16.Text = "Tb [s]"
        Me.C1ThemeController1.SetTheme(Me.Label16, "(default)")
        '
        'txtta_905
        '
        Me.txtta_905.Location = New System.Drawing.Point(214, 79)
        Me.txtta_905.Name = "txtta_905"
        Me.txtta_905.Size = New System.Drawing.Size(53, 20)
        Me.txtta_905.TabIndex = 5
        Me.C1ThemeController1.SetTheme(Me.txtta_905, "(default)")
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(174, 82)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(34, 13)
        Me.Label15.TabIndex = 12
        Me.Label15.Text = "Ta [s]"
        Me.C1ThemeController1.SetTheme(Me.Label15, "(default)")
        '
        'txtc_905
        '
        Me.txtc_905.Location = New System.Drawing.Point(214, 49)
        Me.txtc_905.Name = "txtc_905"
        Me.txtc_905.Size = New System.Drawing.Size(53, 20)
        Me.txtc_905.TabIndex = 4
        Me.C1ThemeController1.SetTheme(Me.txtc_905, "(default)")
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(156, 52)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(52, 13)
        Me.Label14.TabIndex = 10
        Me.Label14.Text = "c [cm/s2]"
        Me.C1ThemeController1.SetTheme(Me.Label14, "(default)")
        '
        'txtao_905
        '
        Me.txtao_905.Location = New System.Drawing.Point(214, 19)
        Me.txtao_905.Name = "txtao_905"
        Me.txtao_905.Size = New System.Drawing.Size(53, 20)
        Me.txtao_905.TabIndex = 3
        Me.C1ThemeController1.SetTheme(Me.txtao_905, "(default)")
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(150, 22)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(58, 13)
        Me.Label13.TabIndex = 8
        Me.Label13.Text = "ao [cm/s2]"
        Me.C1ThemeController1.SetTheme(Me.Label13, "(default)")
        '
        'txtfres_905
        '
        Me.txtfres_905.Location = New System.Drawing.Point(77, 79)
        Me.txtfres_905.Name = "txtfres_905"
        Me.txtfres_905.Size = New System.Drawing.Size(53, 20)
        Me.txtfres_905.TabIndex = 2
        Me.C1ThemeController1.SetTheme(Me.txtfres_905, "(default)")
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(6, 79)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(65, 26)
        Me.Label12.TabIndex = 4
        Me.Label12.Text = "Resp. factor" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Fres"
        Me.C1ThemeController1.SetTheme(Me.Label12, "(default)")
        '
        'txtfsit_905
        '
        Me.txtfsit_905.Location = New System.Drawing.Point(77, 49)
        Me.txtfsit_905.Name = "txtfsit_905"
        Me.txtfsit_905.Size = New System.Drawing.Size(53, 20)
        Me.txtfsit_905.TabIndex = 1
        Me.C1ThemeController1.SetTheme(Me.txtfsit_905, "(default)")
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(16, 49)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(55, 26)
        Me.Label11.TabIndex = 2
        Me.Label11.Text = "Site factor" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Fsit"
        Me.C1ThemeController1.SetTheme(Me.Label11, "(default)")
        '
        'txtaor_905
        '
        Me.txtaor_905.Location = New System.Drawing.Point(77, 19)
        Me.txtaor_905.Name = "txtaor_905"
        Me.txtaor_905.Size = New System.Drawing.Size(53, 20)
        Me.txtaor_905.TabIndex = 0
        Me.txtaor_905.Text = "Prodisis"
        Me.C1ThemeController1.SetTheme(Me.txtaor_905, "(default)")
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(6, 19)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(65, 26)
        Me.Label10.TabIndex = 0
        Me.Label10.Text = "Rock accel." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "aor [cm/s2]"
        Me.C1ThemeController1.SetTheme(Me.Label10, "(default)")
        '
        'C1DockingTabPage2
        '
        Me.C1DockingTabPage2.Controls.Add(Me.GroupBox4)
        Me.C1DockingTabPage2.Image = CType(resources.GetObject("C1DockingTabPage2.Image"), System.Drawing.Image)
        Me.C1DockingTabPage2.Location = New System.Drawing.Point(60, 1)
        Me.C1DockingTabPage2.Name = "C1DockingTabPage2"
        Me.C1DockingTabPage2.Size = New System.Drawing.Size(727, 483)
        Me.C1DockingTabPage2.TabIndex = 1
        Me.C1DockingTabPage2.Text = "Spectrum"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.btnsave_905)
        Me.GroupBox4.Controls.Add(Me.btncopy_905)
        Me.GroupBox4.Controls.Add(Me.comboespectro_905)
        Me.GroupBox4.Controls.Add(Me.check4_905)
        Me.GroupBox4.Controls.Add(Me.chart1_905)
        Me.GroupBox4.Controls.Add(Me.grid1_905)
        Me.GroupBox4.Location = New System.Drawing.Point(3, 3)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(722, 476)
        Me.GroupBox4.TabIndex = 0
        Me.GroupBox4.TabStop = False
        Me.C1ThemeController1.SetTheme(Me.GroupBox4, "(default)")
        '
        'btnsave_905
        '
        Me.btnsave_905.Image = CType(resources.GetObject("btnsave_905.Image"), System.Drawing.Image)
        Me.btnsave_905.Location = New System.Drawing.Point(542, 397)
        Me.btnsave_905.Name = "btnsave_905"
        Me.btnsave_905.Size = New System.Drawing.Size(31, 35)
        Me.btnsave_905.TabIndex = 1
        Me.C1ThemeController1.SetTheme(Me.btnsave_905, "(default)")
        Me.btnsave_905.UseVisualStyleBackColor = True
        '
        'btncopy_905
        '
        Me.btncopy_905.Image = CType(resources.GetObject("btncopy_905.Image"), System.Drawing.Image)
        Me.btncopy_905.Location = New System.Drawing.Point(505, 397)
        Me.btncopy_905.Name = "btncopy_905"
        Me.btncopy_905.Size = New System.Drawing.Size(31, 35)
        Me.btncopy_905.TabIndex = 0
        Me.C1ThemeController1.SetTheme(Me.btncopy_905, "(default)")
        Me.btncopy_905.UseVisualStyleBackColor = True
        '
        'comboespectro_905
        '
        Me.comboespectro_905.FormattingEnabled = True
        Me.comboespectro_905.Items.AddRange(New Object() {"Elastic", "Design"})
        Me.comboespectro_905.Location = New System.Drawing.Point(602, 397)
        Me.comboespectro_905.Name = "comboespectro_905"
        Me.comboespectro_905.Size = New System.Drawing.Size(60, 21)
        Me.comboespectro_905.TabIndex = 2
        Me.comboespectro_905.Text = "Elastic"
        Me.C1ThemeController1.SetTheme(Me.comboespectro_905, "(default)")
        '
        'check4_905
        '
        Me.check4_905.AutoSize = True
        Me.check4_905.Location = New System.Drawing.Point(668, 397)
        Me.check4_905.Name = "check4_905"
        Me.check4_905.Size = New System.Drawing.Size(43, 17)
        Me.check4_905.TabIndex = 3
        Me.check4_905.Text = "a/g"
        Me.C1ThemeController1.SetTheme(Me.check4_905, "(default)")
        Me.check4_905.UseVisualStyleBackColor = True
        '
        'chart1_905
        '
        Me.chart1_905.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.chart1_905.Location = New System.Drawing.Point(6, 19)
        Me.chart1_905.Name = "chart1_905"
        Me.chart1_905.PropBag = resources.GetString("chart1_905.PropBag")
        Me.chart1_905.Size = New System.Drawing.Size(451, 451)
        Me.chart1_905.TabIndex = 1
        Me.C1ThemeController1.SetTheme(Me.chart1_905, "(default)")
        '
        'grid1_905
        '
        Me.grid1_905.AllowDragging = C1.Win.C1FlexGrid.AllowDraggingEnum.None
        Me.grid1_905.AllowEditing = False
        Me.grid1_905.AllowResizing = C1.Win.C1FlexGrid.AllowResizingEnum.None
        Me.grid1_905.AllowSorting = C1.Win.C1FlexGrid.AllowSortingEnum.None
        Me.grid1_905.BackColor = System.Drawing.Color.White
        Me.grid1_905.ColumnInfo = "2,1,0,0,0,95,Columns:0{Width:80;Style:""TextAlign:CenterCenter;"";StyleFixed:""Text" & _
    "Align:CenterCenter;"";}" & Global.Microsoft.VisualBasic.ChrW(9) & "1{Style:""TextAlign:CenterCenter;"";StyleFixed:""TextAlign:CenterCenter;"";}" & Global.Microsoft.VisualBasic.ChrW(9)
        Me.grid1_905.ForeColor = System.Drawing.Color.Black
        Me.grid1_905.Location = New System.Drawing.Point(505, 19)
        Me.grid1_905.Name = "grid1_905"
        Me.grid1_905.Rows.Count = 2
        Me.grid1_905.Rows.DefaultSize = 19
        Me.grid1_905.ShowThemedHeaders = C1.Win.C1FlexGrid.ShowThemedHeadersEnum.Columns
        Me.grid1_905.Size = New System.Drawing.Size(208, 372)
        Me.grid1_905.StyleInfo = resources.GetString("grid1_905.StyleInfo")
        Me.grid1_905.TabIndex = 0
        Me.C1ThemeController1.SetTheme(Me.grid1_905, "VS2013Light")
        Me.grid1_905.Tree.LineColor = System.Drawing.Color.FromArgb(CType(CType(45, Byte), Integer), CType(CType(45, Byte), Integer), CType(CType(45, Byte), Integer))
        '
        'Timer1
        '
        '
        'espectroscfe15D_905
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(788, 506)
        Me.ControlBox = False
        Me.Controls.Add(Me.tabdatos_905)
        Me.Controls.Add(Me.C1StatusBar1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "espectroscfe15D_905"
        Me.Text = "Espectroscfe15 D"
        CType(Me.C1StatusBar1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tabdatos_905, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabdatos_905.ResumeLayout(False)
        Me.C1DockingTabPage1.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.C1DockingTabPage2.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        CType(Me.chart1_905, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grid1_905, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1ThemeController1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents C1StatusBar1 As C1.Win.C1Ribbon.C1StatusBar
    Friend WithEvents tabdatos_905 As C1.Win.C1Command.C1DockingTab
    Friend WithEvents C1DockingTabPage1 As C1.Win.C1Command.C1DockingTabPage
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents C1ThemeController1 As C1.Win.C1Themes.C1ThemeController
    Friend WithEvents btncalc_905 As C1.Win.C1Ribbon.RibbonButton
    Friend WithEvents RibbonButton1 As C1.Win.C1Ribbon.RibbonButton
    Friend WithEvents RibbonLabel1 As C1.Win.C1Ribbon.RibbonLabel
    Friend WithEvents barra_905 As C1.Win.C1Ribbon.RibbonProgressBar
    Friend WithEvents RibbonLabel2 As C1.Win.C1Ribbon.RibbonLabel
    Friend WithEvents RibbonButton2 As C1.Win.C1Ribbon.RibbonButton
    Friend WithEvents RibbonButton3 As C1.Win.C1Ribbon.RibbonButton
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents C1DockingTabPage2 As C1.Win.C1Command.C1DockingTabPage
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents btnsave_905 As System.Windows.Forms.Button
    Friend WithEvents btncopy_905 As System.Windows.Forms.Button
    Friend WithEvents comboespectro_905 As System.Windows.Forms.ComboBox
    Friend WithEvents check4_905 As System.Windows.Forms.CheckBox
    Friend WithEvents chart1_905 As C1.Win.C1Chart.C1Chart
    Friend WithEvents grid1_905 As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents check3_905 As System.Windows.Forms.CheckBox
    Friend WithEvents txtfactor_905 As System.Windows.Forms.TextBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents txtdeltat_905 As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents txttmax_905 As System.Windows.Forms.TextBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents txtk_905 As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents txtr_905 As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents txttc_905 As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents txttb_905 As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents txtta_905 As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents txtc_905 As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txtao_905 As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txtfres_905 As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtfsit_905 As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtaor_905 As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents txtamort_905 As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents check2_905 As System.Windows.Forms.CheckBox
    Friend WithEvents combofredun_905 As System.Windows.Forms.ComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents comboro_905 As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents combofirreg_905 As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents check1_905 As System.Windows.Forms.CheckBox
    Friend WithEvents comboq_905 As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents combosuelo_905 As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents combozona_905 As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents combogrupo_905 As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents txtts_905 As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
End Class
