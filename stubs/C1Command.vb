' Stand-in for ComponentOne C1.Win.C1Command (docking tab only): a TabControl whose pages
' show their Image, and whose SelectedIndex may be set before its pages are added.

Namespace C1.Win.C1Command

    Public Enum ButtonLayoutEnum
        Stack
        StackedVertical
        TextBelow
        TextBelowImage
        TextOnLeft
    End Enum

    Public Enum TabSizeModeEnum
        Fill
        FillToEnd
        Fit
        FitToImage
        Fixed
        Optimal
    End Enum

    Public Enum TabStyleEnum
        Office2007
        Office2010
        VS
        VisualStudio
    End Enum

    Public Class C1DockingTab
        Inherits TabControl
        Implements ISupportInitialize

        Private pending As Integer = -1

        ''' <summary>
        ''' These six settings are only stored and change nothing on screen, whereas C1DockingTab
        ''' uses them to lay out and draw its tabs.
        ''' </summary>
        Public Property TabLayout As ButtonLayoutEnum
        Public Property TabSizeMode As TabSizeModeEnum
        Public Property TabStyle As TabStyleEnum
        Public Property TabsSpacing As Integer
        Public Property TabsShowFocusCues As Boolean = True
        Public Property BorderStyle As BorderStyle

        ' An index past the pages is kept and applied once that page is added.
        Public Shadows Property SelectedIndex As Integer
            Get
                Return MyBase.SelectedIndex
            End Get
            Set(value As Integer)
                If value < TabCount Then
                    pending = -1
                    MyBase.SelectedIndex = value
                Else
                    pending = value
                End If
            End Set
        End Property

        Protected Overrides Sub OnControlAdded(e As ControlEventArgs)
            MyBase.OnControlAdded(e)
            ShowImage(TryCast(e.Control, C1DockingTabPage))
            If pending >= 0 AndAlso pending < TabCount Then SelectedIndex = pending
        End Sub

        Friend Sub ShowImage(page As C1DockingTabPage)
            If page Is Nothing OrElse page.Image Is Nothing Then Return
            If ImageList Is Nothing Then ImageList = New ImageList() With {.ColorDepth = ColorDepth.Depth32Bit}
            ImageList.Images.Add(page.Image)
            page.ImageIndex = ImageList.Images.Count - 1
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class C1DockingTabPage
        Inherits TabPage

        Private img As Image

        Public Property Image As Image
            Get
                Return img
            End Get
            Set(value As Image)
                img = value
                Dim tab = TryCast(Parent, C1DockingTab)
                If tab IsNot Nothing Then tab.ShowImage(Me)
            End Set
        End Property
    End Class

End Namespace
