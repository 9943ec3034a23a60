<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class gallalia_main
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.menuSeismic = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuWind = New System.Windows.Forms.ToolStripMenuItem()
        Me.menu901 = New System.Windows.Forms.ToolStripMenuItem()
        Me.menu905 = New System.Windows.Forms.ToolStripMenuItem()
        Me.menu906 = New System.Windows.Forms.ToolStripMenuItem()
        Me.menu908 = New System.Windows.Forms.ToolStripMenuItem()
        Me.menu902 = New System.Windows.Forms.ToolStripMenuItem()
        Me.menu904 = New System.Windows.Forms.ToolStripMenuItem()
        Me.menu907 = New System.Windows.Forms.ToolStripMenuItem()
        Me.menu909 = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuTheme = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuUnits = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuMKS = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuUS = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuSI = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.menuSeismic, Me.menuWind, Me.menuUnits, Me.menuTheme})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(800, 24)
        Me.MenuStrip1.TabIndex = 0
        '
        'menuSeismic
        '
        Me.menuSeismic.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.menu901, Me.menu905, Me.menu906, Me.menu908})
        Me.menuSeismic.Name = "menuSeismic"
        Me.menuSeismic.Text = "Seismic spectra"
        '
        'menuWind
        '
        Me.menuWind.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.menu902, Me.menu904, Me.menu907, Me.menu909})
        Me.menuWind.Name = "menuWind"
        Me.menuWind.Text = "Wind pressure"
        '
        'menuUnits
        '
        Me.menuUnits.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.menuMKS, Me.menuUS, Me.menuSI})
        Me.menuUnits.Name = "menuUnits"
        Me.menuUnits.Text = "Units"
        '
        'menu901
        '
        Me.menu901.Name = "menu901"
        Me.menu901.Text = "CFE 1993"
        '
        'menu905
        '
        Me.menu905.Name = "menu905"
        Me.menu905.Text = "CFE 2015"
        '
        'menu906
        '
        Me.menu906.Name = "menu906"
        Me.menu906.Text = "NTC 2004"
        '
        'menu908
        '
        Me.menu908.Name = "menu908"
        Me.menu908.Text = "NTC 2017"
        '
        'menu902
        '
        Me.menu902.Name = "menu902"
        Me.menu902.Text = "CFE 1993"
        '
        'menu904
        '
        Me.menu904.Name = "menu904"
        Me.menu904.Text = "CFE 2008"
        '
        'menu907
        '
        Me.menu907.Name = "menu907"
        Me.menu907.Text = "NTC 2004"
        '
        'menu909
        '
        Me.menu909.Name = "menu909"
        Me.menu909.Text = "NTC 2017"
        '
        'menuTheme
        '
        Me.menuTheme.Name = "menuTheme"
        Me.menuTheme.Text = "Theme"
        '
        'menuMKS
        '
        Me.menuMKS.Checked = True
        Me.menuMKS.Name = "menuMKS"
        Me.menuMKS.Text = "MKS"
        '
        'menuUS
        '
        Me.menuUS.Name = "menuUS"
        Me.menuUS.Text = "US"
        '
        'menuSI
        '
        Me.menuSI.Name = "menuSI"
        Me.menuSI.Text = "SI"
        '
        'gallalia_main
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(810, 560)
        Me.Controls.Add(Me.MenuStrip1)
        Me.IsMdiContainer = True
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "gallalia_main"
        Me.Text = "Gallalia"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents menuSeismic As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuWind As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuUnits As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuMKS As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuUS As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuSI As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menu901 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menu905 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menu906 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menu908 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menu902 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menu904 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menu907 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menu909 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuTheme As System.Windows.Forms.ToolStripMenuItem
End Class
