<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class espectrosntc17D_908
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(espectrosntc17D_908))
        Me.C1StatusBar1 = New C1.Win.C1Ribbon.C1StatusBar()
        Me.btncalc_908 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonButton1 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonLabel1 = New C1.Win.C1Ribbon.RibbonLabel()
        Me.barra_908 = New C1.Win.C1Ribbon.RibbonProgressBar()
        Me.RibbonLabel2 = New C1.Win.C1Ribbon.RibbonLabel()
        Me.RibbonButton2 = New C1.Win.C1Ribbon.RibbonButton()
        Me.RibbonButton3 = New C1.Win.C1Ribbon.RibbonButton()
        Me.tabdatos_908 = New C1.Win.C1Command.C1DockingTab()
        Me.C1DockingTabPage1 = New C1.Win.C1Command.C1DockingTabPage()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.txtfactor_908 = New System.Windows.Forms.TextBox()
        Me.check3_908 = New System.Windows.Forms.CheckBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.txtdeltat_908 = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txttmax_908 = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtk_908 = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txttb_908 = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtta_908 = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtc_908 = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtao_908 = New System.Windows.Forms.TextBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtts_908 = New System.Windows.Forms.TextBox()
        Me.check2_908 = New System.Windows.Forms.CheckBox()
        Me.txtamort_908 = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.combok1_908 = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.combofirreg_908 = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.check1_908 = New System.Windows.Forms.CheckBox()
        Me.comboq_908 = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.combogrupo_908 = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.C1DockingTabPage2 = New C1.Win.C1Command.C1DockingTabPage()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.check4_908 = New System.Windows.Forms.CheckBox()
        Me.comboespectro_908 = New System.Windows.Forms.ComboBox()
        Me.btnsave_908 = New System.Windows.Forms.Button()
        Me.btncopy_908 = New System.Windows.Forms.Button()
        Me.grid1_908 = New C1.Win.C1FlexGrid.C1FlexGrid()
        Me.chart1_908 = New C1.Win.C1Chart.C1Chart()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.C1ThemeController1 = New C1.Win.C1Themes.C1ThemeController()
        CType(Me.C1StatusBar1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tabdatos_908, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabdatos_908.SuspendLayout()
        Me.C1DockingTabPage1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.C1DockingTabPage2.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        CType(Me.grid1_908, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chart1_908, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1ThemeController1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'C1StatusBar1
        '
        CType(Me.C1StatusBar1, C1.Framework.XView).AutoSizeElement = C1.Framework.AutoSizeElement.Width
        Me.C1StatusBar1.LeftPaneItems.Add(Me.btncalc_908)
        Me.C1StatusBar1.LeftPaneItems.Add(Me.RibbonButton1)
        Me.C1StatusBar1.LeftPaneItems.Add(Me.RibbonLabel1)
        Me.C1StatusBar1.LeftPaneItems.Add(Me.barra_908)
        Me.C1StatusBar1.Location = New System.Drawing.Point(0, 484)
        Me.C1StatusBar1.Name = "C1StatusBar1"
        Me.C1StatusBar1.RightPaneItems.Add(Me.RibbonLabel2)
        Me.C1StatusBar1.RightPaneItems.Add(Me.RibbonButton2)
        Me.C1StatusBar1.RightPaneItems.Add(Me.RibbonButton3)
        Me.C1StatusBar1.Size = New System.Drawing.Size(788, 22)
        Me.C1ThemeController1.SetTheme(Me.C1StatusBar1, "VS2013Light")
        Me.C1StatusBar1.VisualStyle = C1.Win.C1Ribbon.VisualStyle.Custom
        '
        'btncalc_908
        '
        Me.btncalc_908.Name = "btncalc_908"
        Me.btncalc_908.SmallImage = CType(resources.GetObject("btncalc_908.SmallImage"), System.Drawing.Image)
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
        'barra_908
        '
        Me.barra_908.Name = "barra_908"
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
        'tabdatos_908
        '
        Me.tabdatos_908.Alignment = System.Windows.Forms.TabAlignment.Left
        Me.tabdatos_908.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.tabdatos_908.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tabdatos_908.Controls.Add(Me.C1DockingTabPage1)
        Me.tabdatos_908.Controls.Add(Me.C1DockingTabPage2)
        Me.tabdatos_908.HotTrack = True
        Me.tabdatos_908.Location = New System.Drawing.Point(0, 0)
        Me.tabdatos_908.Name = "tabdatos_908"
        Me.tabdatos_908.Size = New System.Drawing.Size(788, 485)
        Me.tabdatos_908.TabIndex = 1
        Me.tabdatos_908.TabLayout = C1.Win.C1Command.ButtonLayoutEnum.TextBelowImage
        Me.tabdatos_908.TabSizeMode = C1.Win.C1Command.TabSizeModeEnum.FillToEnd
        Me.tabdatos_908.TabsShowFocusCues = False
        Me.tabdatos_908.TabsSpacing = 2
        Me.tabdatos_908.TabStyle = C1.Win.C1Command.TabStyleEnum.Office2010
        Me.C1ThemeController1.SetTheme(Me.tabdatos_908, "VS2013Light")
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
        Me.GroupBox3.Controls.Add(Me.Label14)
        Me.GroupBox3.Controls.Add(Me.txtfactor_908)
        Me.GroupBox3.Controls.Add(Me.check3_908)
        Me.GroupBox3.Controls.Add(Me.Label13)
        Me.GroupBox3.Controls.Add(Me.txtdeltat_908)
        Me.GroupBox3.Controls.Add(Me.Label12)
        Me.GroupBox3.Controls.Add(Me.txttmax_908)
        Me.GroupBox3.Controls.Add(Me.Label11)
        Me.GroupBox3.Controls.Add(Me.txtk_908)
        Me.GroupBox3.Controls.Add(Me.Label10)
        Me.GroupBox3.Controls.Add(Me.txttb_908)
        Me.GroupBox3.Controls.Add(Me.Label9)
        Me.GroupBox3.Controls.Add(Me.txtta_908)
        Me.GroupBox3.Controls.Add(Me.Label8)
        Me.GroupBox3.Controls.Add(Me.txtc_908)
        Me.GroupBox3.Controls.Add(Me.Label7)
        Me.GroupBox3.Controls.Add(Me.txtao_908)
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
        Me.PictureBox2.TabIndex = 31
        Me.PictureBox2.TabStop = False
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(136, 82)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(34, 13)
        Me.Label14.TabIndex = 30
        Me.Label14.Text = "factor"
        Me.C1ThemeController1.SetTheme(Me.Label14, "(default)")
        '
        'txtfactor_908
        '
        Me.txtfactor_908.Location = New System.Drawing.Point(176, 79)
        Me.txtfactor_908.Name = "txtfactor_908"
        Me.txtfactor_908.Size = New System.Drawing.Size(53, 20)
        Me.txtfactor_908.TabIndex = 8
        Me.C1ThemeController1.SetTheme(Me.txtfactor_908, "(default)")
        '
        'check3_908
        '
        Me.check3_908.AutoSize = True
        Me.check3_908.Location = New System.Drawing.Point(235, 51)
        Me.check3_908.Name = "check3_908"
        Me.check3_908.Size = New System.Drawing.Size(54, 17)
        Me.check3_908.TabIndex = 7
        Me.check3_908.Text = "points"
        Me.C1ThemeController1.SetTheme(Me.check3_908, "(default)")
        Me.check3_908.UseVisualStyleBackColor = True
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(135, 52)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(35, 13)
        Me.Label13.TabIndex = 27
        Me.Label13.Text = "∆T [s]"
        Me.C1ThemeController1.SetTheme(Me.Label13, "(default)")
        '
        'txtdeltat_908
        '
        Me.txtdeltat_908.Location = New System.Drawing.Point(176, 49)
        Me.txtdeltat_908.Name = "txtdeltat_908"
        Me.txtdeltat_908.Size = New System.Drawing.Size(53, 20)
        Me.txtdeltat_908.TabIndex = 6
        Me.C1ThemeController1.SetTheme(Me.txtdeltat_908, "(default)")
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(123, 22)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(47, 13)
        Me.Label12.TabIndex = 25
        Me.Label12.Text = "Tmax [s]"
        Me.C1ThemeController1.SetTheme(Me.Label12, "(default)")
        '
        'txttmax_908
        '
        Me.txttmax_908.Location = New System.Drawing.Point(176, 19)
        Me.txttmax_908.Name = "txttmax_908"
        Me.txttmax_908.Size = New System.Drawing.Size(53, 20)
        Me.txttmax_908.TabIndex = 5
        Me.txttmax_908.Text = "5.0"
        Me.C1ThemeController1.SetTheme(Me.txttmax_908, "(default)")
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(27, 142)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(13, 13)
        Me.Label11.TabIndex = 23
        Me.Label11.Text = "k"
        Me.C1ThemeController1.SetTheme(Me.Label11, "(default)")
        '
        'txtk_908
        '
        Me.txtk_908.Location = New System.Drawing.Point(46, 139)
        Me.txtk_908.Name = "txtk_908"
        Me.txtk_908.Size = New System.Drawing.Size(53, 20)
        Me.txtk_908.TabIndex = 4
        Me.txtk_908.Text = "Sasid"
        Me.C1ThemeController1.SetTheme(Me.txtk_908, "(default)")
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(6, 112)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(34, 13)
        Me.Label10.TabIndex = 21
        Me.Label10.Text = "Tb [s]"
        Me.C1ThemeController1.SetTheme(Me.Label10, "(default)")
        '
        'txttb_908
        '
        Me.txttb_908.Location = New System.Drawing.Point(46, 109)
        Me.txttb_908.Name = "txttb_908"
        Me.txttb_908.Size = New System.Drawing.Size(53, 20)
        Me.txttb_908.TabIndex = 3
        Me.txttb_908.Text = "Sasid"
        Me.C1ThemeController1.SetTheme(Me.txttb_908, "(default)")
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(6, 82)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(34, 13)
        Me.Label9.TabIndex = 19
        Me.Label9.Text = "Ta [s]"
        Me.C1ThemeController1.SetTheme(Me.Label9, "(default)")
        '
        'txtta_908
        '
        Me.txtta_908.Location = New System.Drawing.Point(46, 79)
        Me.txtta_908.Name = "txtta_908"
        Me.txtta_908.Size = New System.Drawing.Size(53, 20)
        Me.txtta_908.TabIndex = 2
        Me.txtta_908.Text = "Sasid"
        Me.C1ThemeController1.SetTheme(Me.txtta_908, "(default)")
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(27, 52)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(13, 13)
        Me.Label8.TabIndex = 17
        Me.Label8.Text = "c"
        Me.C1ThemeController1.SetTheme(Me.Label8, "(default)")
        '
        'txtc_908
        '
        Me.txtc_908.Location = New System.Drawing.Point(46, 49)
        Me.txtc_908.Name = "txtc_908"
        Me.txtc_908.Size = New System.Drawing.Size(53, 20)
        Me.txtc_908.TabIndex = 1
        Me.txtc_908.Text = "Sasid"
        Me.C1ThemeController1.SetTheme(Me.txtc_908, "(default)")
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(21, 22)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(19, 13)
        Me.Label7.TabIndex = 15
        Me.Label7.Text = "ao"
        Me.C1ThemeController1.SetTheme(Me.Label7, "(default)")
        '
        'txtao_908
        '
        Me.txtao_908.Location = New System.Drawing.Point(46, 19)
        Me.txtao_908.Name = "txtao_908"
        Me.txtao_908.Size = New System.Drawing.Size(53, 20)
        Me.txtao_908.TabIndex = 0
        Me.txtao_908.Text = "Sasid"
        Me.C1ThemeController1.SetTheme(Me.txtao_908, "(default)")
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.PictureBox1)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Controls.Add(Me.txtts_908)
        Me.GroupBox2.Controls.Add(Me.check2_908)
        Me.GroupBox2.Controls.Add(Me.txtamort_908)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Controls.Add(Me.combok1_908)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.combofirreg_908)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.check1_908)
        Me.GroupBox2.Controls.Add(Me.comboq_908)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.combogrupo_908)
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
        Me.PictureBox1.TabIndex = 14
        Me.PictureBox1.TabStop = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(229, 112)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(56, 26)
        Me.Label6.TabIndex = 13
        Me.Label6.Text = "Soil period" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Ts [s]"
        Me.C1ThemeController1.SetTheme(Me.Label6, "(default)")
        '
        'txtts_908
        '
        Me.txtts_908.Location = New System.Drawing.Point(291, 112)
        Me.txtts_908.Name = "txtts_908"
        Me.txtts_908.Size = New System.Drawing.Size(53, 20)
        Me.txtts_908.TabIndex = 7
        Me.txtts_908.Text = "Sasid"
        Me.C1ThemeController1.SetTheme(Me.txtts_908, "(default)")
        '
        'check2_908
        '
        Me.check2_908.AutoSize = True
        Me.check2_908.Location = New System.Drawing.Point(350, 85)
        Me.check2_908.Name = "check2_908"
        Me.check2_908.Size = New System.Drawing.Size(15, 14)
        Me.check2_908.TabIndex = 5
        Me.C1ThemeController1.SetTheme(Me.check2_908, "(default)")
        Me.check2_908.UseVisualStyleBackColor = True
        '
        'txtamort_908
        '
        Me.txtamort_908.Location = New System.Drawing.Point(291, 82)
        Me.txtamort_908.Name = "txtamort_908"
        Me.txtamort_908.Size = New System.Drawing.Size(53, 20)
        Me.txtamort_908.TabIndex = 6
        Me.txtamort_908.Text = "5"
        Me.C1ThemeController1.SetTheme(Me.txtamort_908, "(default)")
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(213, 82)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(72, 26)
        Me.Label5.TabIndex = 9
        Me.Label5.Text = "Structural" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "damping ζ [%]" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.C1ThemeController1.SetTheme(Me.Label5, "(default)")
        '
        'combok1_908
        '
        Me.combok1_908.FormattingEnabled = True
        Me.combok1_908.Items.AddRange(New Object() {"1.25", "1.0", "0.8"})
        Me.combok1_908.Location = New System.Drawing.Point(291, 51)
        Me.combok1_908.Name = "combok1_908"
        Me.combok1_908.Size = New System.Drawing.Size(47, 21)
        Me.combok1_908.TabIndex = 4
        Me.combok1_908.Text = "1.25"
        Me.C1ThemeController1.SetTheme(Me.combok1_908, "(default)")
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(212, 54)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(73, 13)
        Me.Label4.TabIndex = 7
        Me.Label4.Text = "hyperstatic k1"
        Me.C1ThemeController1.SetTheme(Me.Label4, "(default)")
        '
        'combofirreg_908
        '
        Me.combofirreg_908.FormattingEnabled = True
        Me.combofirreg_908.Items.AddRange(New Object() {"1.0", "0.8", "0.7"})
        Me.combofirreg_908.Location = New System.Drawing.Point(291, 19)
        Me.combofirreg_908.Name = "combofirreg_908"
        Me.combofirreg_908.Size = New System.Drawing.Size(47, 21)
        Me.combofirreg_908.TabIndex = 3
        Me.combofirreg_908.Text = "1.0"
        Me.C1ThemeController1.SetTheme(Me.combofirreg_908, "(default)")
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(196, 22)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(89, 13)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "Irregular structure"
        Me.C1ThemeController1.SetTheme(Me.Label3, "(default)")
        '
        'check1_908
        '
        Me.check1_908.AutoSize = True
        Me.check1_908.Location = New System.Drawing.Point(161, 54)
        Me.check1_908.Name = "check1_908"
        Me.check1_908.Size = New System.Drawing.Size(15, 14)
        Me.check1_908.TabIndex = 2
        Me.C1ThemeController1.SetTheme(Me.check1_908, "(default)")
        Me.check1_908.UseVisualStyleBackColor = True
        '
        'comboq_908
        '
        Me.comboq_908.FormattingEnabled = True
        Me.comboq_908.Items.AddRange(New Object() {"4", "3", "2", "1.5", "1"})
        Me.comboq_908.Location = New System.Drawing.Point(108, 51)
        Me.comboq_908.Name = "comboq_908"
        Me.comboq_908.Size = New System.Drawing.Size(47, 21)
        Me.comboq_908.TabIndex = 1
        Me.comboq_908.Text = "4"
        Me.C1ThemeController1.SetTheme(Me.comboq_908, "(default)")
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 54)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(90, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Behavior factor Q"
        Me.C1ThemeController1.SetTheme(Me.Label2, "(default)")
        '
        'combogrupo_908
        '
        Me.combogrupo_908.FormattingEnabled = True
        Me.combogrupo_908.Items.AddRange(New Object() {"A1", "A2", "B"})
        Me.combogrupo_908.Location = New System.Drawing.Point(108, 19)
        Me.combogrupo_908.Name = "combogrupo_908"
        Me.combogrupo_908.Size = New System.Drawing.Size(47, 21)
        Me.combogrupo_908.TabIndex = 0
        Me.combogrupo_908.Text = "A1"
        Me.C1ThemeController1.SetTheme(Me.combogrupo_908, "(default)")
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
        Me.C1DockingTabPage2.Text = "Spectrum"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.check4_908)
        Me.GroupBox4.Controls.Add(Me.comboespectro_908)
        Me.GroupBox4.Controls.Add(Me.btnsave_908)
        Me.GroupBox4.Controls.Add(Me.btncopy_908)
        Me.GroupBox4.Controls.Add(Me.grid1_908)
        Me.GroupBox4.Controls.Add(Me.chart1_908)
        Me.GroupBox4.Location = New System.Drawing.Point(3, 3)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(722, 476)
        Me.GroupBox4.TabIndex = 0
        Me.GroupBox4.TabStop = False
        Me.C1ThemeController1.SetTheme(Me.GroupBox4, "(default)")
        '
        'check4_908
        '
        Me.check4_908.AutoSize = True
        Me.check4_908.Location = New System.Drawing.Point(668, 397)
        Me.check4_908.Name = "check4_908"
        Me.check4_908.Size = New System.Drawing.Size(43, 17)
        Me.check4_908.TabIndex = 3
        Me.check4_908.Text = "a/g"
        Me.C1ThemeController1.SetTheme(Me.check4_908, "(default)")
        Me.check4_908.UseVisualStyleBackColor = True
        '
        'comboespectro_908
        '
        Me.comboespectro_908.FormattingEnabled = True
        Me.comboespectro_908.Items.AddRange(New Object() {"Elastic", "Design"})
        Me.comboespectro_908.Location = New System.Drawing.Point(602, 397)
        Me.comboespectro_908.Name = "comboespectro_908"
        Me.comboespectro_908.Size = New System.Drawing.Size(60, 21)
        Me.comboespectro_908.TabIndex = 2
        Me.comboespectro_908.Text = "Elastic"
        Me.C1ThemeController1.SetTheme(Me.comboespectro_908, "(default)")
        '
        'btnsave_908
        '
        Me.btnsave_908.Image = CType(resources.GetObject("btnsave_908.Image"), System.Drawing.Image)
        Me.btnsave_908.Location = New System.Drawing.Point(542, 397)
        Me.btnsave_908.Name = "btnsave_908"
        Me.btnsave_908.Size = New System.Drawing.Size(31, 35)
        Me.btnsave_908.TabIndex = 1
        Me.C1ThemeController1.SetTheme(Me.btnsave_908, "(default)")
        Me.btnsave_908.UseVisualStyleBackColor = True
        '
        'btncopy_908
        '
        Me.btncopy_908.Image = CType(resources.GetObject("btncopy_908.Image"), System.Drawing.Image)
        Me.btncopy_908.Location = New System.Drawing.Point(505, 397)
        Me.btncopy_908.Name = "btncopy_908"
        Me.btncopy_908.Size = New System.Drawing.Size(31, 35)
        Me.btncopy_908.TabIndex = 0
        Me.C1ThemeController1.SetTheme(Me.btncopy_908, "(default)")
        Me.btncopy_908.UseVisualStyleBackColor = True
        '
        'grid1_908
        '
        Me.grid1_908.AllowDragging = C1.Win.C1FlexGrid.AllowDraggingEnum.None
        Me.grid1_908.AllowEditing = False
        Me.grid1_908.AllowResizing = C1.Win.C1FlexGrid.AllowResizingEnum.None
        Me.grid1_908.AllowSorting = C1.Win.C1FlexGrid.AllowSortingEnum.None
        Me.grid1_908.BackColor = System.Drawing.Color.White
        Me.grid1_908.ColumnInfo = "2,1,0,0,0,95,Columns:0{Width:80;Style:""TextAlign:CenterCenter;"";StyleFixed:""Tex" & _
            "tAlign:CenterCenter;"";}" & Global.Microsoft.VisualBasic.ChrW(9) & "1{Style:""TextAlign:CenterCenter;"";StyleFixed:""TextAlign:CenterC" & _
            "enter;"";}" & Global.Microsoft.VisualBasic.ChrW(9)
        Me.grid1_908.ForeColor = System.Drawing.Color.Black
        Me.grid1_908.Location = New System.Drawing.Point(505, 19)
        Me.grid1_908.Name = "grid1_908"
        Me.grid1_908.Rows.Count = 2
        Me.grid1_908.Rows.DefaultSize = 19
        Me.grid1_908.ShowThemedHeaders = C1.Win.C1FlexGrid.ShowThemedHeadersEnum.Columns
        Me.grid1_908.Size = New System.Drawing.Size(208, 372)
        Me.grid1_908.StyleInfo = resources.GetString("grid1_908.StyleInfo")
        Me.grid1_908.TabIndex = 2
        Me.C1ThemeController1.SetTheme(Me.grid1_908, "VS2013Light")
        Me.grid1_908.Tree.LineColor = System.Drawing.Color.FromArgb(CType(CType(45, Byte), Integer), CType(CType(45, Byte), Integer), CType(CType(45, Byte), Integer))
        '
        'chart1_908
        '
        Me.chart1_908.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.chart1_908.Location = New System.Drawing.Point(6, 19)
        Me.chart1_908.Name = "chart1_908"
        Me.chart1_908.PropBag = resources.GetString("chart1_908.PropBag")
        Me.chart1_908.Size = New System.Drawing.Size(451, 451)
        Me.chart1_908.TabIndex = 1
        Me.C1ThemeController1.SetTheme(Me.chart1_908, "(default)")
        '
        'Timer1
        '
        '
        'C1ThemeController1
        '
        '
        'espectrosntc17D_908
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(788, 506)
        Me.ControlBox = False
        Me.Controls.Add(Me.tabdatos_908)
        Me.Controls.Add(Me.C1StatusBar1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "espectrosntc17D_908"
        Me.Text = "Espectrosntc17 D"
        CType(Me.C1StatusBar1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tabdatos_908, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabdatos_908.ResumeLayout(False)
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
        CType(Me.grid1_908, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chart1_908, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1ThemeController1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents C1StatusBar1 As C1.Win.C1Ribbon.C1StatusBar
    Friend WithEvents tabdatos_908 As C1.Win.C1Command.C1DockingTab
    Friend WithEvents C1DockingTabPage1 As C1.Win.C1Command.C1DockingTabPage
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents C1ThemeController1 As C1.Win.C1Themes.C1ThemeController
    Friend WithEvents C1DockingTabPage2 As C1.Win.C1Command.C1DockingTabPage
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents combogrupo_908 As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents comboq_908 As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents check1_908 As System.Windows.Forms.CheckBox
    Friend WithEvents combofirreg_908 As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents combok1_908 As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtamort_908 As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtts_908 As System.Windows.Forms.TextBox
    Friend WithEvents check2_908 As System.Windows.Forms.CheckBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtao_908 As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtta_908 As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtc_908 As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtk_908 As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txttb_908 As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txttmax_908 As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txtdeltat_908 As System.Windows.Forms.TextBox
    Friend WithEvents check3_908 As System.Windows.Forms.CheckBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txtfactor_908 As System.Windows.Forms.TextBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents chart1_908 As C1.Win.C1Chart.C1Chart
    Friend WithEvents grid1_908 As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents btncalc_908 As C1.Win.C1Ribbon.RibbonButton
    Friend WithEvents RibbonButton1 As C1.Win.C1Ribbon.RibbonButton
    Friend WithEvents RibbonLabel1 As C1.Win.C1Ribbon.RibbonLabel
    Friend WithEvents barra_908 As C1.Win.C1Ribbon.RibbonProgressBar
    Friend WithEvents RibbonLabel2 As C1.Win.C1Ribbon.RibbonLabel
    Friend WithEvents RibbonButton2 As C1.Win.C1Ribbon.RibbonButton
    Friend WithEvents RibbonButton3 As C1.Win.C1Ribbon.RibbonButton
    Friend WithEvents btncopy_908 As System.Windows.Forms.Button
    Friend WithEvents btnsave_908 As System.Windows.Forms.Button
    Friend WithEvents check4_908 As System.Windows.Forms.CheckBox
    Friend WithEvents comboespectro_908 As System.Windows.Forms.ComboBox
End Class
