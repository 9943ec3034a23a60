<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class espectroscfe93D_901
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(espectroscfe93D_901))
        Me.C1StatusBar1 = New C1.Win.C1Ribbon.C1StatusBar()
        Me.btncalc_901 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonButton1 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonLabel1 = New C1.Win.C1Ribbon.RibbonLabel()
        Me.barra_901 = New C1.Win.C1Ribbon.RibbonProgressBar()
        Me.RibbonLabel2 = New C1.Win.C1Ribbon.RibbonLabel()
        Me.RibbonButton2 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonButton3 = New C1.Win.C1Ribbon.RibbonButton()
        Me.tabdatos_901 = New C1.Win.C1Command.C1DockingTab()
        Me.C1DockingTabPage1 = New C1.Win.C1Command.C1DockingTabPage()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.check1_901 = New System.Windows.Forms.CheckBox()
        Me.combofirreg_901 = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.comboq_901 = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.combosuelo_901 = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.combozona_901 = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.combogrupo_901 = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.check2_901 = New System.Windows.Forms.CheckBox()
        Me.txtfactor_901 = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.txtdeltat_901 = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txttmax_901 = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtr_901 = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txttb_901 = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtta_901 = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtc_901 = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtao_901 = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.C1DockingTabPage2 = New C1.Win.C1Command.C1DockingTabPage()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.check3_901 = New System.Windows.Forms.CheckBox()
        Me.btnsave_901 = New System.Windows.Forms.Button()
        Me.btncopy_901 = New System.Windows.Forms.Button()
        Me.grid1_901 = New C1.Win.C1FlexGrid.C1FlexGrid()
        Me.chart1_901 = New C1.Win.C1Chart.C1Chart()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.C1ThemeController1 = New C1.Win.C1Themes.C1ThemeController()
        CType(Me.C1StatusBar1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tabdatos_901, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabdatos_901.SuspendLayout()
        Me.C1DockingTabPage1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox3.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.C1DockingTabPage2.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        CType(Me.grid1_901, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chart1_901, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1ThemeController1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'C1StatusBar1
        '
        Me.C1StatusBar1.AutoSizeElement = C1.Framework.AutoSizeElement.Width
        Me.C1StatusBar1.LeftPaneItems.Add(Me.btncalc_901)
        Me.C1StatusBar1.LeftPaneItems.Add(Me.RibbonButton1)
        Me.C1StatusBar1.LeftPaneItems.Add(Me.RibbonLabel1)
        Me.C1StatusBar1.LeftPaneItems.Add(Me.barra_901)
        Me.C1StatusBar1.Location = New System.Drawing.Point(0, 484)
        Me.C1StatusBar1.Name = "C1StatusBar1"
        Me.C1StatusBar1.RightPaneItems.Add(Me.RibbonLabel2)
        Me.C1StatusBar1.RightPaneItems.Add(Me.RibbonButton2)
        Me.C1StatusBar1.RightPaneItems.Add(Me.RibbonButton3)
        Me.C1StatusBar1.Size = New System.Drawing.Size(788, 22)
        Me.C1ThemeController1.SetTheme(Me.C1StatusBar1, "VS2013Light")
        Me.C1StatusBar1.VisualStyle = C1.Win.C1Ribbon.VisualStyle.Custom
        '
        'btncalc_901
        '
        Me.btncalc_901.Name = "btncalc_901"
        Me.btncalc_901.SmallImage = CType(resources.GetObject("btncalc_901.SmallImage"), System.Drawing.Image)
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
        'barra_901
        '
        Me.barra_901.Name = "barra_901"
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
        'tabdatos_901
        '
        Me.tabdatos_901.Alignment = System.Windows.Forms.TabAlignment.Left
        Me.tabdatos_901.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.tabdatos_901.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tabdatos_901.Controls.Add(Me.C1DockingTabPage1)
        Me.tabdatos_901.Controls.Add(Me.C1DockingTabPage2)
        Me.tabdatos_901.HotTrack = True
        Me.tabdatos_901.Location = New System.Drawing.Point(0, 0)
        Me.tabdatos_901.Name = "tabdatos_901"
        Me.tabdatos_901.Size = New System.Drawing.Size(788, 485)
        Me.tabdatos_901.TabIndex = 1
        Me.tabdatos_901.TabLayout = C1.Win.C1Command.ButtonLayoutEnum.TextBelow
        Me.tabdatos_901.TabSizeMode = C1.Win.C1Command.TabSizeModeEnum.Fill
        Me.tabdatos_901.TabsShowFocusCues = False
        Me.tabdatos_901.TabsSpacing = 2
        Me.tabdatos_901.TabStyle = C1.Win.C1Command.TabStyleEnum.VisualStudio
        Me.C1ThemeController1.SetTheme(Me.tabdatos_901, "VS2013Light")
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
        Me.GroupBox2.Controls.Add(Me.PictureBox1)
        Me.GroupBox2.Controls.Add(Me.check1_901)
        Me.GroupBox2.Controls.Add(Me.combofirreg_901)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Controls.Add(Me.comboq_901)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.combosuelo_901)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.combozona_901)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.combogrupo_901)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Location = New System.Drawing.Point(6, 19)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(707, 210)
        Me.GroupBox2.TabIndex = 0
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Structure"
        Me.C1ThemeController1.SetTheme(Me.GroupBox2, "(default)")
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(496, 19)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(205, 131)
        Me.PictureBox1.TabIndex = 20
        Me.PictureBox1.TabStop = False
        '
        'check1_901
        '
        Me.check1_901.AutoSize = True
        Me.check1_901.Location = New System.Drawing.Point(161, 118)
        Me.check1_901.Name = "check1_901"
        Me.check1_901.Size = New System.Drawing.Size(15, 14)
        Me.check1_901.TabIndex = 4
        Me.C1ThemeController1.SetTheme(Me.check1_901, "(default)")
        Me.check1_901.UseVisualStyleBackColor = True
        '
        'combofirreg_901
        '
        Me.combofirreg_901.FormattingEnabled = True
        Me.combofirreg_901.Items.AddRange(New Object() {"1.0", "0.8"})
        Me.combofirreg_901.Location = New System.Drawing.Point(291, 19)
        Me.combofirreg_901.Name = "combofirreg_901"
        Me.combofirreg_901.Size = New System.Drawing.Size(47, 21)
        Me.combofirreg_901.TabIndex = 5
        Me.combofirreg_901.Text = "1.0"
        Me.C1ThemeController1.SetTheme(Me.combofirreg_901, "(default)")
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(196, 22)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(89, 13)
        Me.Label5.TabIndex = 19
        Me.Label5.Text = "Irregular structure"
        Me.C1ThemeController1.SetTheme(Me.Label5, "(default)")
        '
        'comboq_901
        '
        Me.comboq_901.FormattingEnabled = True
        Me.comboq_901.Items.AddRange(New Object() {"4", "3", "2", "1.5", "1"})
        Me.comboq_901.Location = New System.Drawing.Point(108, 115)
        Me.comboq_901.Name = "comboq_901"
        Me.comboq_901.Size = New System.Drawing.Size(47, 21)
        Me.comboq_901.TabIndex = 3
        Me.comboq_901.Text = "4"
        Me.C1ThemeController1.SetTheme(Me.comboq_901, "(default)")
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(12, 118)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(90, 13)
        Me.Label4.TabIndex = 18
        Me.Label4.Text = "Behavior factor Q"
        Me.C1ThemeController1.SetTheme(Me.Label4, "(default)")
        '
        'combosuelo_901
        '
        Me.combosuelo_901.FormattingEnabled = True
        Me.combosuelo_901.Items.AddRange(New Object() {"I", "II", "III"})
        Me.combosuelo_901.Location = New System.Drawing.Point(108, 83)
        Me.combosuelo_901.Name = "combosuelo_901"
        Me.combosuelo_901.Size = New System.Drawing.Size(47, 21)
        Me.combosuelo_901.TabIndex = 2
        Me.combosuelo_901.Text = "I"
        Me.C1ThemeController1.SetTheme(Me.combosuelo_901, "(default)")
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(55, 86)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(47, 13)
        Me.Label3.TabIndex = 16
        Me.Label3.Text = "Soil type"
        Me.C1ThemeController1.SetTheme(Me.Label3, "(default)")
        '
        'combozona_901
        '
        Me.combozona_901.FormattingEnabled = True
        Me.combozona_901.Items.AddRange(New Object() {"A", "B", "C", "D"})
        Me.combozona_901.Location = New System.Drawing.Point(108, 51)
        Me.combozona_901.Name = "combozona_901"
        Me.combozona_901.Size = New System.Drawing.Size(47, 21)
        Me.combozona_901.TabIndex = 1
        Me.combozona_901.Text = "A"
        Me.C1ThemeController1.SetTheme(Me.combozona_901, "(default)")
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(33, 54)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(69, 13)
        Me.Label2.TabIndex = 13
        Me.Label2.Text = "Seismic zone"
        Me.C1ThemeController1.SetTheme(Me.Label2, "(default)")
        '
        'combogrupo_901
        '
        Me.combogrupo_901.FormattingEnabled = True
        Me.combogrupo_901.Items.AddRange(New Object() {"A", "B"})
        Me.combogrupo_901.Location = New System.Drawing.Point(108, 19)
        Me.combogrupo_901.Name = "combogrupo_901"
        Me.combogrupo_901.Size = New System.Drawing.Size(47, 21)
        Me.combogrupo_901.TabIndex = 0
        Me.combogrupo_901.Text = "A"
        Me.C1ThemeController1.SetTheme(Me.combogrupo_901, "(default)")
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(6, 22)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(96, 13)
        Me.Label1.TabIndex = 10
        Me.Label1.Text = "Importance (group)"
        Me.C1ThemeController1.SetTheme(Me.Label1, "(default)")
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.PictureBox2)
        Me.GroupBox3.Controls.Add(Me.check2_901)
        Me.GroupBox3.Controls.Add(Me.txtfactor_901)
        Me.GroupBox3.Controls.Add(Me.Label13)
        Me.GroupBox3.Controls.Add(Me.txtdeltat_901)
        Me.GroupBox3.Controls.Add(Me.Label12)
        Me.GroupBox3.Controls.Add(Me.txttmax_901)
        Me.GroupBox3.Controls.Add(Me.Label11)
        Me.GroupBox3.Controls.Add(Me.txtr_901)
        Me.GroupBox3.Controls.Add(Me.Label10)
        Me.GroupBox3.Controls.Add(Me.txttb_901)
        Me.GroupBox3.Controls.Add(Me.Label9)
        Me.GroupBox3.Controls.Add(Me.txtta_901)
        Me.GroupBox3.Controls.Add(Me.Label8)
        Me.GroupBox3.Controls.Add(Me.txtc_901)
        Me.GroupBox3.Controls.Add(Me.Label7)
        Me.GroupBox3.Controls.Add(Me.txtao_901)
        Me.GroupBox3.Controls.Add(Me.Label6)
        Me.GroupBox3.Location = New System.Drawing.Point(6, 235)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(707, 235)
        Me.GroupBox3.TabIndex = 1
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Parameters"
        Me.C1ThemeController1.SetTheme(Me.GroupBox3, "(default)")
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(496, 19)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(205, 131)
        Me.PictureBox2.TabIndex = 17
        Me.PictureBox2.TabStop = False
        '
        'check2_901
        '
        Me.check2_901.AutoSize = True
        Me.check2_901.Location = New System.Drawing.Point(235, 51)
        Me.check2_901.Name = "check2_901"
        Me.check2_901.Size = New System.Drawing.Size(54, 17)
        Me.check2_901.TabIndex = 7
        Me.check2_901.Text = "points"
        Me.C1ThemeController1.SetTheme(Me.check2_901, "(default)")
        Me.check2_901.UseVisualStyleBackColor = True
        '
        'txtfactor_901
        '
        Me.txtfactor_901.Location = New System.Drawing.Point(176, 79)
        Me.txtfactor_901.Name = "txtfactor_901"
        Me.txtfactor_901.Size = New System.Drawing.Size(53, 20)
        Me.txtfactor_901.TabIndex = 8
        Me.C1ThemeController1.SetTheme(Me.txtfactor_901, "(default)")
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(136, 82)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(34, 13)
        Me.Label13.TabIndex = 14
        Me.Label13.Text = "factor"
        Me.C1ThemeController1.SetTheme(Me.Label13, "(default)")
        '
        'txtdeltat_901
        '
        Me.txtdeltat_901.Location = New System.Drawing.Point(176, 49)
        Me.txtdeltat_901.Name = "txtdeltat_901"
        Me.txtdeltat_901.Size = New System.Drawing.Size(53, 20)
        Me.txtdeltat_901.TabIndex = 6
        Me.C1ThemeController1.SetTheme(Me.txtdeltat_901, "(default)")
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(135, 52)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(35, 13)
        Me.Label12.TabIndex = 12
        Me.Label12.Text = "∆T [s]"
        Me.C1ThemeController1.SetTheme(Me.Label12, "(default)")
        '
        'txttmax_901
        '
        Me.txttmax_901.Location = New System.Drawing.Point(176, 19)
        Me.txttmax_901.Name = "txttmax_901"
        Me.txttmax_901.Size = New System.Drawing.Size(53, 20)
        Me.txttmax_901.TabIndex = 5
        Me.txttmax_901.Text = "5.0"
        Me.C1ThemeController1.SetTheme(Me.txttmax_901, "(default)")
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(123, 22)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(47, 13)
        Me.Label11.TabIndex = 10
        Me.Label11.Text = "Tmax [s]"
        Me.C1ThemeController1.SetTheme(Me.Label11, "(default)")
        '
        'txtr_901
        '
        Me.txtr_901.Location = New System.Drawing.Point(46, 139)
        Me.txtr_901.Name = "txtr_901"
        Me.txtr_901.Size = New System.Drawing.Size(53, 20)
        Me.txtr_901.TabIndex = 4
        Me.C1ThemeController1.SetTheme(Me.txtr_901, "(default)")
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(30, 142)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(10, 13)
        Me.Label10.TabIndex = 8
        Me.Label10.Text = "r"
        Me.C1ThemeController1.SetTheme(Me.Label10, "(default)")
        '
        'txttb_901
        '
        Me.txttb_901.Location = New System.Drawing.Point(46, 109)
        Me.txttb_901.Name = "txttb_901"
        Me.txttb_901.Size = New System.Drawing.Size(53, 20)
        Me.txttb_901.TabIndex = 3
        Me.C1ThemeController1.SetTheme(Me.txttb_901, "(default)")
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(6, 112)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(34, 13)
        Me.Label9.TabIndex = 6
        Me.Label9.Text = "Tb [s]"
        Me.C1ThemeController1.SetTheme(Me.Label9, "(default)")
        '
        'txtta_901
        '
        Me.txtta_901.Location = New System.Drawing.Point(46, 79)
        Me.txtta_901.Name = "txtta_901"
        Me.txtta_901.Size = New System.Drawing.Size(53, 20)
        Me.txtta_901.TabIndex = 2
        Me.C1ThemeController1.SetTheme(Me.txtta_901, "(default)")
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(6, 82)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(34, 13)
        Me.Label8.TabIndex = 4
        Me.Label8.Text = "Ta [s]"
        Me.C1ThemeController1.SetTheme(Me.Label8, "(default)")
        '
        'txtc_901
        '
        Me.txtc_901.Location = New System.Drawing.Point(46, 49)
        Me.txtc_901.Name = "txtc_901"
        Me.txtc_901.Size = New System.Drawing.Size(53, 20)
        Me.txtc_901.TabIndex = 1
        Me.C1ThemeController1.SetTheme(Me.txtc_901, "(default)")
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(27, 52)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(13, 13)
        Me.Label7.TabIndex = 2
        Me.Label7.Text = "c"
        Me.C1ThemeController1.SetTheme(Me.Label7, "(default)")
        '
        'txtao_901
        '
        Me.txtao_901.Location = New System.Drawing.Point(46, 19)
        Me.txtao_901.Name = "txtao_901"
        Me.txtao_901.Size = New System.Drawing.Size(53, 20)
        Me.txtao_901.TabIndex = 0
        Me.C1ThemeController1.SetTheme(Me.txtao_901, "(default)")
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(21, 22)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(19, 13)
        Me.Label6.TabIndex = 0
        Me.Label6.Text = "ao"
        Me.C1ThemeController1.SetTheme(Me.Label6, "(default)")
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
        Me.GroupBox4.Controls.Add(Me.check3_901)
        Me.GroupBox4.Controls.Add(Me.btnsave_901)
        Me.GroupBox4.Controls.Add(Me.btncopy_901)
        Me.GroupBox4.Controls.Add(Me.grid1_901)
        Me.GroupBox4.Controls.Add(Me.chart1_901)
        Me.GroupBox4.Location = New System.Drawing.Point(3, 3)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(722, 476)
        Me.GroupBox4.TabIndex = 0
        Me.GroupBox4.TabStop = False
        Me.C1ThemeController1.SetTheme(Me.GroupBox4, "(default)")
        '
        'check3_901
        '
        Me.check3_901.AutoSize = True
        Me.check3_901.Location = New System.Drawing.Point(668, 397)
        Me.check3_901.Name = "check3_901"
        Me.check3_901.Size = New System.Drawing.Size(43, 17)
        Me.check3_901.TabIndex = 2
        Me.check3_901.Text = "a/g"
        Me.C1ThemeController1.SetTheme(Me.check3_901, "(default)")
        Me.check3_901.UseVisualStyleBackColor = True
        '
        'btnsave_901
        '
        Me.btnsave_901.Image = CType(resources.GetObject("btnsave_901.Image"), System.Drawing.Image)
        Me.btnsave_901.Location = New System.Drawing.Point(542, 397)
        Me.btnsave_901.Name = "btnsave_901"
        Me.btnsave_901.Size = New System.Drawing.Size(31, 35)
        Me.btnsave_901.TabIndex = 1
        Me.C1ThemeController1.SetTheme(Me.btnsave_901, "(default)")
        Me.btnsave_901.UseVisualStyleBackColor = True
        '
        'btncopy_901
        '
        Me.btncopy_901.Image = CType(resources.GetObject("btncopy_901.Image"), System.Drawing.Image)
        Me.btncopy_901.Location = New System.Drawing.Point(505, 397)
        Me.btncopy_901.Name = "btncopy_901"
        Me.btncopy_901.Size = New System.Drawing.Size(31, 35)
        Me.btncopy_901.TabIndex = 0
        Me.C1ThemeController1.SetTheme(Me.btncopy_901, "(default)")
        Me.btncopy_901.UseVisualStyleBackColor = True
        '
        'grid1_901
        '
        Me.grid1_901.AllowDragging = C1.Win.C1FlexGrid.AllowDraggingEnum.None
        Me.grid1_901.AllowEditing = False
        Me.grid1_901.AllowResizing = C1.Win.C1FlexGrid.AllowResizingEnum.None
        Me.grid1_901.AllowSorting = C1.Win.C1FlexGrid.AllowSortingEnum.None
        Me.grid1_901.BackColor = System.Drawing.Color.White
        Me.grid1_901.ColumnInfo = "2,1,0,0,0,95,Columns:0{Width:80;Style:""TextAlign:CenterCenter;"";StyleFixed:""Text" & _
    "Align:CenterCenter;"";}" & Global.Microsoft.VisualBasic.ChrW(9) & "1{Style:""TextAlign:CenterCenter;"";StyleFixed:""TextAlign:Ce" & _
    "nterCenter;"";}" & Global.Microsoft.VisualBasic.ChrW(9)
        Me.grid1_901.ForeColor = System.Drawing.Color.Black
        Me.grid1_901.Location = New System.Drawing.Point(505, 19)
        Me.grid1_901.Name = "grid1_901"
        Me.grid1_901.Rows.Count = 2
        Me.grid1_901.Rows.DefaultSize = 19
        Me.grid1_901.ShowThemedHeaders = C1.Win.C1FlexGrid.ShowThemedHeadersEnum.Columns
        Me.grid1_901.Size = New System.Drawing.Size(208, 372)
        Me.grid1_901.StyleInfo = resources.GetString("grid1_901.StyleInfo")
        Me.grid1_901.TabIndex = 3
        Me.C1ThemeController1.SetTheme(Me.grid1_901, "VS2013Light")
        Me.grid1_901.Tree.LineColor = System.Drawing.Color.FromArgb(CType(CType(45, Byte), Integer), CType(CType(45, Byte), Integer), CType(CType(45, Byte), Integer))
        '
        'chart1_901
        '
        Me.chart1_901.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.chart1_901.Location = New System.Drawing.Point(6, 19)
        Me.chart1_901.Name = "chart1_901"
        Me.chart1_901.PropBag = resources.GetString("chart1_901.PropBag")
        Me.chart1_901.Size = New System.Drawing.Size(451, 451)
        Me.chart1_901.TabIndex = 2
        Me.C1ThemeController1.SetTheme(Me.chart1_901, "(default)")
        '
        'Timer1
        '
        '
        'espectroscfe93D_901
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(788, 506)
        Me.ControlBox = False
        Me.Controls.Add(Me.tabdatos_901)
        Me.Controls.Add(Me.C1StatusBar1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "espectroscfe93D_901"
        Me.Text = "Espectroscfe93 D"
        CType(Me.C1StatusBar1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tabdatos_901, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabdatos_901.ResumeLayout(False)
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
        CType(Me.grid1_901, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chart1_901, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1ThemeController1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents C1StatusBar1 As C1.Win.C1Ribbon.C1StatusBar
    Friend WithEvents C1ThemeController1 As C1.Win.C1Themes.C1ThemeController
    Friend WithEvents tabdatos_901 As C1.Win.C1Command.C1DockingTab
    Friend WithEvents C1DockingTabPage1 As C1.Win.C1Command.C1DockingTabPage
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents btncalc_901 As C1.Win.C1Ribbon.RibbonButton
    Friend WithEvents RibbonButton1 As C1.Win.C1Ribbon.RibbonButton
    Friend WithEvents RibbonLabel1 As C1.Win.C1Ribbon.RibbonLabel
    Friend WithEvents barra_901 As C1.Win.C1Ribbon.RibbonProgressBar
    Friend WithEvents RibbonLabel2 As C1.Win.C1Ribbon.RibbonLabel
    Friend WithEvents RibbonButton2 As C1.Win.C1Ribbon.RibbonButton
    Friend WithEvents RibbonButton3 As C1.Win.C1Ribbon.RibbonButton
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents C1DockingTabPage2 As C1.Win.C1Command.C1DockingTabPage
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents check3_901 As System.Windows.Forms.CheckBox
    Friend WithEvents btnsave_901 As System.Windows.Forms.Button
    Friend WithEvents btncopy_901 As System.Windows.Forms.Button
    Friend WithEvents grid1_901 As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents chart1_901 As C1.Win.C1Chart.C1Chart
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents check2_901 As System.Windows.Forms.CheckBox
    Friend WithEvents txtfactor_901 As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txtdeltat_901 As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txttmax_901 As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtr_901 As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txttb_901 As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtta_901 As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtc_901 As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtao_901 As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents check1_901 As System.Windows.Forms.CheckBox
    Friend WithEvents combofirreg_901 As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents comboq_901 As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents combosuelo_901 As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents combozona_901 As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents combogrupo_901 As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
End Class
