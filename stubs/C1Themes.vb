' Stand-in for ComponentOne C1.Win.C1Themes: a theme is a name and two colours; applying it
' sets a control's BackColor and ForeColor. "(default)" has empty colours, which give the
' control back its own default colours.

Namespace C1.Win.C1Themes

    Public Class C1Theme
        Public Sub New(name As String, back As Color, fore As Color)
            Me.Name = name
            BackColor = back
            ForeColor = fore
        End Sub

        Public ReadOnly Property Name As String
        Public ReadOnly Property BackColor As Color
        Public ReadOnly Property ForeColor As Color
    End Class

    Public Class C1ThemeController
        Inherits Component
        Implements ISupportInitialize

        ''' <summary>
        ''' Only these two themes are listed, whereas C1ThemeController.GetThemes lists the
        ''' library's many built-in themes.
        ''' </summary>
        Private Shared ReadOnly themes As C1Theme() = {
            New C1Theme("(default)", Color.Empty, Color.Empty),
            New C1Theme("VS2013Light", Color.FromArgb(238, 238, 242), Color.FromArgb(30, 30, 30))}

        Public Shared Function GetThemes() As String()
            Return Array.ConvertAll(themes, Function(t) t.Name)
        End Function

        Public Shared Function GetThemeByName(name As String, createCopy As Boolean) As C1Theme
            Return Array.Find(themes, Function(t) t.Name = name)
        End Function

        Public Shared Sub ApplyThemeToObject(control As Control, theme As C1Theme)
            If theme Is Nothing Then Return
            control.BackColor = theme.BackColor
            control.ForeColor = theme.ForeColor
        End Sub

        Public Sub SetTheme(control As Control, themeName As String)
            ApplyThemeToObject(control, GetThemeByName(themeName, False))
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

End Namespace
