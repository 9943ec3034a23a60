<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class espectrosntc04D_906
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(espectrosntc04D_906))
        Me.C1StatusBar1 = New C1.Win.C1Ribbon.C1StatusBar()
        Me.btncalc_906 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonButton1 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonLabel1 = New C1.Win.C1Ribbon.RibbonLabel()
        Me.barra_906 = New C1.Win.C1Ribbon.RibbonProgressBar()
        Me.RibbonLabel2 = New C1.Win.C1Ribbon.RibbonLabel()
        Me.RibbonButton2 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonButton3 = New C1.Win.C1Ribbon.RibbonButton()
        Me.tabdatos_906 = New C1.Win.C1Command.C1DockingTab()
        Me.C1DockingTabPage1 = New C1.Win.C1Command.C1DockingTabPage()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.txtfactor_906 = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.check2_906 = New System.Windows.Forms.CheckBox()
        Me.txtdeltat_906 = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txttmax_906 = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtr_906 = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txttb_906 = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtta_906 = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtc_906 = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtao_906 = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.combofirreg_906 = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.check1_906 = New System.Windows.Forms.CheckBox()
        Me.comboq_906 = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.combozona_906 = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.combogrupo_906 = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.C1DockingTabPage2 = New C1.Win.C1Command.C1DockingTabPage()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.check3_906 = New System.Windows.Forms.CheckBox()
        Me.btnsave_906 = New System.Windows.Forms.Button()
        Me.btncopy_906 = New System.Windows.Forms.Button()
        Me.grid1_906 = New C1.Win.C1FlexGrid.C1FlexGrid()
        Me.chart1_906 = New C1.Win.C1Chart.C1Chart()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.C1ThemeController1 = New C1.Win.C1Themes.C1ThemeController()
        CType(Me.C1StatusBar1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tabdatos_906, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabdatos_906.SuspendLayout()
        Me.C1DockingTabPage1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.C1DockingTabPage2.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        CType(Me.grid1_906, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chart1_906, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1ThemeController1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'C1StatusBar1
        '
        Me.C1StatusBar1.AutoSizeElement = C1.Framework.AutoSizeElement.Width
        Me.C1StatusBar1.LeftPaneItems.Add(Me.btncalc_906)
        Me.C1StatusBar1.LeftPaneItems.Add(Me.RibbonButton1)
        Me.C1StatusBar1.LeftPaneItems.Add(Me.RibbonLabel1)
        Me.C1StatusBar1.LeftPaneItems.Add(Me.barra_906)
        Me.C1StatusBar1.Location = New System.Drawing.Point(0, 484)
        Me.C1StatusBar1.Name = "C1StatusBar1"
        Me.C1StatusBar1.RightPaneItems.Add(Me.RibbonLabel2)
        Me.C1StatusBar1.RightPaneItems.Add(Me.RibbonButton2)
        Me.C1StatusBar1.RightPaneItems.Add(Me.RibbonButton3)
        Me.C1StatusBar1.Size = New System.Drawing.Size(788, 22)
        Me.C1ThemeController1.SetTheme(Me.C1StatusBar1, "VS2013Light")
        Me.C1StatusBar1.VisualStyle = C1.Win.C1Ribbon.VisualStyle.Custom
        '
        'btncalc_906
        '
        Me.btncalc_906.Name = "btncalc_906"
        Me.btncalc_906.SmallImage = CType(resources.GetObject("btncalc_906.SmallImage"), System.Drawing.Image)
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
        'barra_906
        '
        Me.barra_906.Name = "barra_906"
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
        'tabdatos_906
        '
        Me.tabdatos_906.Alignment = System.Windows.Forms.TabAlignment.Left
        Me.tabdatos_906.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.tabdatos_906.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tabdatos_906.Controls.Add(Me.C1DockingTabPage1)
        Me.tabdatos_906.Controls.Add(Me.C1DockingTabPage2)
        Me.tabdatos_906.HotTrack = True
        Me.tabdatos_906.Location = New System.Drawing.Point(0, 0)
        Me.tabdatos_906.Name = "tabdatos_906"
        Me.tabdatos_906.Size = New System.Drawing.Size(788, 485)
        Me.tabdatos_906.TabIndex = 1
        Me.tabdatos_906.TabLayout = C1.Win.C1Command.ButtonLayoutEnum.StackedVertical
        Me.tabdatos_906.TabSizeMode = C1.Win.C1Command.TabSizeModeEnum.FitToImage
        Me.tabdatos_906.TabsShowFocusCues = False
        Me.tabdatos_906.TabsSpacing = 2
        Me.tabdatos_906.TabStyle = C1.Win.C1Command.TabStyleEnum.Office2007
        Me.C1ThemeController1.SetTheme(Me.tabdatos_906, "VS2013Light")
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
        Me.GroupBox3.Controls.Add(Me.txtfactor_906)
        Me.GroupBox3.Controls.Add(Me.Label12)
        Me.GroupBox3.Controls.Add(Me.check2_906)
        Me.GroupBox3.Controls.Add(Me.txtdeltat_906)
        Me.GroupBox3.Controls.Add(Me.Label11)
        Me.GroupBox3.Controls.Add(Me.txttmax_906)
        Me.GroupBox3.Controls.Add(Me.Label10)
        Me.GroupBox3.Controls.Add(Me.txtr_906)
        Me.GroupBox3.Controls.Add(Me.Label9)
        Me.GroupBox3.Controls.Add(Me.txttb_906)
        Me.GroupBox3.Controls.Add(Me.Label8)
        Me.GroupBox3.Controls.Add(Me.txtta_906)
        Me.GroupBox3.Controls.Add(Me.Label7)
        Me.GroupBox3.Controls.Add(Me.txtc_906)
        Me.GroupBox3.Controls.Add(Me.Label6)
        Me.GroupBox3.Controls.Add(Me.txtao_906)
        Me.GroupBox3.Controls.Add(Me.Label5)
        Me.GroupBox3.Controls.Add(Me.PictureBox2)
        Me.GroupBox3.Location = New System.Drawing.Point(6, 235)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(707, 235)
        Me.GroupBox3.TabIndex = 1
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Parameters"
        Me.C1ThemeController1.SetTheme(Me.GroupBox3, "(default)")
        '
        'txtfactor_906
        '
        Me.txtfactor_906.Location = New System.Drawing.Point(176, 79)
        Me.txtfactor_906.Name = "txtfactor_906"
        Me.txtfactor_906.Size = New System.Drawing.Size(53, 20)
        Me.txtfactor_906.TabIndex = 8
        Me.C1ThemeController1.SetTheme(Me.txtfactor_906, "(default)")
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(136, 82)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(34, 13)
        Me.Label12.TabIndex = 16
        Me.Label12.Text = "factor"
        Me.C1ThemeController1.SetTheme(Me.Label12, "(default)")
        '
        'check2_906
        '
        Me.check2_906.AutoSize = True
        Me.check2_906.Location = New System.Drawing.Point(235, 51)
        Me.check2_906.Name = "check2_906"
        Me.check2_906.Size = New System.Drawing.Size(54, 17)
        Me.check2_906.TabIndex = 7
        Me.check2_906.Text = "points"
        Me.C1ThemeController1.SetTheme(Me.check2_906, "(default)")
        Me.check2_906.UseVisualStyleBackColor = True
        '
        'txtdeltat_906
        '
        Me.txtdeltat_906.Location = New System.Drawing.Point(176, 49)
        Me.txtdeltat_906.Name = "txtdeltat_906"
        Me.txtdeltat_906.Size = New System.Drawing.Size(53, 20)
        Me.txtdeltat_906.TabIndex = 6
        Me.C1ThemeController1.SetTheme(Me.txtdeltat_906, "(default)")
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(135, 52)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(35, 13)
        Me.Label11.TabIndex = 13
        Me.Label11.Text = "∆T [s]"
        Me.C1ThemeController1.SetTheme(Me.Label11, "(default)")
        '
        'txttmax_906
        '
        Me.txttmax_906.Location = New System.Drawing.Point(176, 19)
        Me.txttmax_906.Name = "txttmax_906"
        Me.txttmax_906.Size = New System.Drawing.Size(53, 20)
        Me.txttmax_906.TabIndex = 5
        Me.txttmax_906.Text = "5.0"
        Me.C1ThemeController1.SetTheme(Me.txttmax_906, "(default)")
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(123, 22)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(47, 13)
        Me.Label10.TabIndex = 11
        Me.Label10.Text = "Tmax [s]"
        Me.C1ThemeController1.SetTheme(Me.Label10, "(default)")
        '
        'txtr_906
        '
        Me.txtr_906.Location = New System.Drawing.Point(46, 139)
        Me.txtr_906.Name = "txtr_906"
        Me.txtr_906.Size = New System.Drawing.Size(53, 20)
        Me.txtr_906.TabIndex = 4
        Me.C1ThemeController1.SetTheme(Me.txtr_906, "(default)")
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(30, 142)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(10, 13)
        Me.Label9.TabIndex = 9
        Me.Label9.Text = "r"
        Me.C1ThemeController1.SetTheme(Me.Label9, "(default)")
        '
        'txttb_906
        '
        Me.txttb_906.Location = New System.Drawing.Point(46, 109)
        Me.txttb_906.Name = "txttb_906"
        Me.txttb_906.Size = New System.Drawing.Size(53, 20)
        Me.txttb_906.TabIndex = 3
        Me.C1ThemeController1.SetTheme(Me.txttb_906, "(default)")
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(6, 112)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(34, 13)
        Me.Label8.TabIndex = 7
        Me.Label8.Text = "Tb [s]"
        Me.C1ThemeController1.SetTheme(Me.Label8, "(default)")
        '
        'txtta_906
        '
        Me.txtta_906.Location = New System.Drawing.Point(46, 79)
        Me.txtta_906.Name = "txtta_906"
        Me.txtta_906.Size = New System.Drawing.Size(53, 20)
        Me.txtta_906.TabIndex = 2
        Me.C1ThemeController1.SetTheme(Me.txtta_906, "(default)")
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(6, 82)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(34, 13)
        Me.Label7.TabIndex = 5
        Me.Label7.Text = "Ta [s]"
        Me.C1ThemeController1.SetTheme(Me.Label7, "(default)")
        '
        'txtc_906
        '
        Me.txtc_906.Location = New System.Drawing.Point(46, 49)
        Me.txtc_906.Name = "txtc_906"
        Me.txtc_906.Size = New System.Drawing.Size(53, 20)
        Me.txtc_906.TabIndex = 1
        Me.C1ThemeController1.SetTheme(Me.txtc_906, "(default)")
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(27, 52)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(13, 13)
        Me.Label6.TabIndex = 3
        Me.Label6.Text = "c"
        Me.C1ThemeController1.SetTheme(Me.Label6, "(default)")
        '
        'txtao_906
        '
        Me.txtao_906.Location = New System.Drawing.Point(46, 19)
        Me.txtao_906.Name = "txtao_906"
        Me.txtao_906.Size = New System.Drawing.Size(53, 20)
        Me.txtao_906.TabIndex = 0
        Me.C1ThemeController1.SetTheme(Me.txtao_906, "(default)")
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(21, 22)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(19, 13)
        Me.Label5.TabIndex = 1
        Me.Label5.Text = "ao"
        Me.C1ThemeController1.SetTheme(Me.Label5, "(default)")
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(496, 19)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(205, 131)
        Me.PictureBox2.TabIndex = 0
        Me.PictureBox2.TabStop = False
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.combofirreg_906)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.check1_906)
        Me.GroupBox2.Controls.Add(Me.comboq_906)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.combozona_906)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.combogrupo_906)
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
        'combofirreg_906
        '
        Me.combofirreg_906.FormattingEnabled = True
        Me.combofirreg_906.Items.AddRange(New Object() {"1.0", "0.9", "0.8", "0.7"})
        Me.combofirreg_906.Location = New System.Drawing.Point(291, 19)
        Me.combofirreg_906.Name = "combofirreg_906"
        Me.combofirreg_906.Size = New System.Drawing.Size(47, 21)
        Me.combofirreg_906.TabIndex = 4
        Me.combofirreg_906.Text = "1.0"
        Me.C1ThemeController1.SetTheme(Me.combofirreg_906, "(default)")
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(196, 22)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(89, 13)
        Me.Label4.TabIndex = 8
        Me.Label4.Text = "Irregular structure"
        Me.C1ThemeController1.SetTheme(Me.Label4, "(default)")
        '
        'check1_906
        '
        Me.check1_906.AutoSize = True
        Me.check1_906.Location = New System.Drawing.Point(161, 86)
        Me.check1_906.Name = "check1_906"
        Me.check1_906.Size = New System.Drawing.Size(15, 14)
        Me.check1_906.TabIndex = 3
        Me.C1ThemeController1.SetTheme(Me.check1_906, "(default)")
        Me.check1_906.UseVisualStyleBackColor = True
        '
        'comboq_906
        '
        Me.comboq_906.FormattingEnabled = True
        Me.comboq_906.Items.AddRange(New Object() {"4", "3", "2", "1.5", "1"})
        Me.comboq_906.Location = New System.Drawing.Point(108, 83)
        Me.comboq_906.Name = "comboq_906"
        Me.comboq_906.Size = New System.Drawing.Size(47, 21)
        Me.comboq_906.TabIndex = 2
        Me.comboq_906.Text = "4"
        Me.C1ThemeController1.SetTheme(Me.comboq_906, "(default)")
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(12, 86)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(90, 13)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "Behavior factor Q"
        Me.C1ThemeController1.SetTheme(Me.Label3, "(default)")
        '
        'combozona_906
        '
        Me.combozona_906.FormattingEnabled = True
        Me.combozona_906.Items.AddRange(New Object() {"I", "II", "IIIa", "IIIb", "IIIc", "IIId"})
        Me.combozona_906.Location = New System.Drawing.Point(108, 51)
        Me.combozona_906.Name = "combozona_906"
        Me.combozona_906.Size = New System.Drawing.Size(47, 21)
        Me.combozona_906.TabIndex = 1
        Me.combozona_906.Text = "I"
        Me.C1ThemeController1.SetTheme(Me.combozona_906, "(default)")
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(33, 54)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(69, 13)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Seismic zone"
        Me.C1ThemeController1.SetTheme(Me.Label2, "(default)")
        '
        'combogrupo_906
        '
        Me.combogrupo_906.FormattingEnabled = True
        Me.combogrupo_906.Items.AddRange(New Object() {"A", "B"})
        Me.combogrupo_906.Location = New System.Drawing.Point(108, 19)
        Me.combogrupo_906.Name = "combogrupo_906"
        Me.combogrupo_906.Size = New System.Drawing.Size(47, 21)
        Me.combogrupo_906.TabIndex = 0
        Me.combogrupo_906.Text = "A"
        Me.C1ThemeController1.SetTheme(Me.combogrupo_906, "(default)")
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(6, 22)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(96, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Importance (group)"
        Me.C1ThemeController1.SetTheme(Me.Label1, "(default)")
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(496, 19)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(205, 131)
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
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
        Me.GroupBox4.Controls.Add(Me.check3_906)
        Me.GroupBox4.Controls.Add(Me.btnsave_906)
        Me.GroupBox4.Controls.Add(Me.btncopy_906)
        Me.GroupBox4.Controls.Add(Me.grid1_906)
        Me.GroupBox4.Controls.Add(Me.chart1_906)
        Me.GroupBox4.Location = New System.Drawing.Point(3, 3)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(722, 476)
        Me.GroupBox4.TabIndex = 0
        Me.GroupBox4.TabStop = False
        Me.C1ThemeController1.SetTheme(Me.GroupBox4, "(default)")
        '
        'check3_906
        '
        Me.check3_906.AutoSize = True
        Me.check3_906.Location = New System.Drawing.Point(668, 397)
        Me.check3_906.Name = "check3_906"
        Me.check3_906.Size = New System.Drawing.Size(43, 17)
        Me.check3_906.TabIndex = 2
        Me.check3_906.Text = "a/g"
        Me.C1ThemeController1.SetTheme(Me.check3_906, "(default)")
        Me.check3_906.UseVisualStyleBackColor = True
        '
        'btnsave_906
        '
        Me.btnsave_906.Image = CType(resources.GetObject("btnsave_906.Image"), System.Drawing.Image)
        Me.btnsave_906.Location = New System.Drawing.Point(542, 397)
        Me.btnsave_906.Name = "btnsave_906"
        Me.btnsave_906.Size = New System.Drawing.Size(31, 35)
        Me.btnsave_906.TabIndex = 1
        Me.C1ThemeController1.SetTheme(Me.btnsave_906, "(default)")
        Me.btnsave_906.UseVisualStyleBackColor = True
        '
        'btncopy_906
        '
        Me.btncopy_906.Image = CType(resources.GetObject("btncopy_906.Image"), System.Drawing.Image)
        Me.btncopy_906.Location = New System.Drawing.Point(505, 397)
        Me.btncopy_906.Name = "btncopy_906"
        Me.btncopy_906.Size = New System.Drawing.Size(31, 35)
        Me.btncopy_906.TabIndex = 0
        Me.C1ThemeController1.SetTheme(Me.btncopy_906, "(default)")
        Me.btncopy_906.UseVisualStyleBackColor = True
        '
        'grid1_906
        '
        Me.grid1_906.AllowDragging = C1.Win.C1FlexGrid.AllowDraggingEnum.None
        Me.grid1_906.AllowEditing = False
        Me.grid1_906.AllowResizing = C1.Win.C1FlexGrid.AllowResizingEnum.None
        Me.grid1_906.AllowSorting = C1.Win.C1FlexGrid.AllowSortingEnum.None
        Me.grid1_906.BackColor = System.Drawing.Color.White
        Me.grid1_906.ColumnInfo = "2,1,0,0,0,95,Columns:0{Width:80;Style:""TextAlign:CenterCenter;"";StyleFixed:""Text" & _
    "Align:CenterCenter;"";}" & Global.Microsoft.VisualBasic.ChrW(9) & "1{Style:""TextAlign:CenterCenter;"";StyleFixed:""TextAlign:CenterCenter;"";}" & Global.Microsoft.VisualBasic.ChrW(9) & ""
        Me.grid1_906.ForeColor = System.Drawing.Color.Black
        Me.grid1_906.Location = New System.Drawing.Point(505, 19)
        Me.grid1_906.Name = "grid1_906"
        Me.grid1_906.Rows.Count = 2
        Me.grid1_906.Rows.DefaultSize = 19
        Me.grid1_906.ShowThemedHeaders = C1.Win.C1FlexGrid.ShowThemedHeadersEnum.Rows
        Me.grid1_906.Size = New System.Drawing.Size(208, 372)
        Me.grid1_906.StyleInfo = resources.GetString("grid1_906.StyleInfo")
        Me.grid1_906.TabIndex = 1
        Me.C1ThemeController1.SetTheme(Me.grid1_906, "VS2013Light")
        Me.grid1_906.Tree.LineColor = System.Drawing.Color.FromArgb(CType(CType(45, Byte), Integer), CType(CType(45, Byte), Integer), CType(CType(45, Byte), Integer))
        '
        'chart1_906
        '
        Me.chart1_906.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.chart1_906.Location = New System.Drawing.Point(6, 19)
        Me.chart1_906.Name = "chart1_906"
        Me.chart1_906.PropBag = resources.GetString("chart1_906.PropBag")
        Me.chart1_906.Size = New System.Drawing.Size(451, 451)
        Me.chart1_906.TabIndex = 0
        Me.C1ThemeController1.SetTheme(Me.chart1_906, "(default)")
        '
        'Timer1
        '
        '
        'C1ThemeController1
        '
        '
        'espectrosntc04D_906
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(788, 506)
        Me.ControlBox = False
        Me.Controls.Add(Me.tabdatos_906)
        Me.Controls.Add(Me.C1StatusBar1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "espectrosntc04D_906"
        Me.Text = "Espectrosntc04 D"
        CType(Me.C1StatusBar1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tabdatos_906, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabdatos_906.ResumeLayout(False)
        Me.C1DockingTabPage1.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.C1DockingTabPage2.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        CType(Me.grid1_906, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chart1_906, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1ThemeController1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents C1StatusBar1 As C1.Win.C1Ribbon.C1StatusBar
    Friend WithEvents tabdatos_906 As C1.Win.C1Command.C1DockingTab
    Friend WithEvents C1DockingTabPage1 As C1.Win.C1Command.C1DockingTabPage
    Friend WithEvents C1ThemeController1 As C1.Win.C1Themes.C1ThemeController
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents C1DockingTabPage2 As C1.Win.C1Command.C1DockingTabPage
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents combogrupo_906 As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents combozona_906 As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents comboq_906 As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents check1_906 As System.Windows.Forms.CheckBox
    Friend WithEvents combofirreg_906 As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtao_906 As System.Windows.Forms.TextBox
    Friend WithEvents txtta_906 As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtc_906 As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txttb_906 As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtr_906 As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txttmax_906 As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtdeltat_906 As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents check2_906 As System.Windows.Forms.CheckBox
    Friend WithEvents txtfactor_906 As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents btncalc_906 As C1.Win.C1Ribbon.RibbonButton
    Friend WithEvents RibbonButton1 As C1.Win.C1Ribbon.RibbonButton
    Friend WithEvents RibbonLabel1 As C1.Win.C1Ribbon.RibbonLabel
    Friend WithEvents barra_906 As C1.Win.C1Ribbon.RibbonProgressBar
    Friend WithEvents RibbonLabel2 As C1.Win.C1Ribbon.RibbonLabel
    Friend WithEvents RibbonButton2 As C1.Win.C1Ribbon.RibbonButton
    Friend WithEvents RibbonButton3 As C1.Win.C1Ribbon.RibbonButton
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents chart1_906 As C1.Win.C1Chart.C1Chart
    Friend WithEvents grid1_906 As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents btnsave_906 As System.Windows.Forms.Button
    Friend WithEvents btncopy_906 As System.Windows.Forms.Button
    Friend WithEvents check3_906 As System.Windows.Forms.CheckBox
End Class
