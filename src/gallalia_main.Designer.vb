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
        Me.menuUnits = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuMKS = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuUS = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuSI = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.menuSeismic, Me.menuWind, Me.menuUnits})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(800, 24)
        Me.MenuStrip1.TabIndex = 0
        '
        'menuSeismic
        '
        Me.menuSeismic.Name = "menuSeismic"
        Me.menuSeismic.Text = "Seismic spectra"
        '
        'menuWind
        '
        Me.menuWind.Name = "menuWind"
        Me.menuWind.Text = "Wind pressure"
        '
        'menuUnits
        '
        Me.menuUnits.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.menuMKS, Me.menuUS, Me.menuSI})
        Me.menuUnits.Name = "menuUnits"
        Me.menuUnits.Text = "Units"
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
        Me.ClientSize = New System.Drawing.Size(800, 530)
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
End Class
