' Stand-in for ComponentOne C1.Framework and C1.Win.C1Ribbon (status bar only): a StatusStrip
' with left and right panes of buttons, labels and a progress bar.

Namespace C1.Framework

    Public Enum AutoSizeElement
        Width
    End Enum

    Public Class XView
        Inherits StatusStrip

        Public Property AutoSizeElement As AutoSizeElement
    End Class

End Namespace

Namespace C1.Win.C1Ribbon

    Public Enum VisualStyle
        Custom
    End Enum

    ' The status bar: left items sit before a spring label, right items after it.
    Public Class C1StatusBar
        Inherits C1.Framework.XView
        Implements ISupportInitialize

        Private ReadOnly spring As New ToolStripStatusLabel() With {.Spring = True}

        Public Sub New()
            Items.Add(spring)
            LeftPaneItems = New RibbonItemCollection(Me, True)
            RightPaneItems = New RibbonItemCollection(Me, False)
        End Sub

        Public ReadOnly Property LeftPaneItems As RibbonItemCollection
        Public ReadOnly Property RightPaneItems As RibbonItemCollection
        ''' <summary>
        ''' VisualStyle is only stored and does not restyle the bar, unlike C1StatusBar, which draws
        ''' itself by its visual style.
        ''' </summary>
        Public Property VisualStyle As VisualStyle

        Friend Sub AddItem(item As ToolStripItem, left As Boolean)
            If left Then Items.Insert(Items.IndexOf(spring), item) Else Items.Add(item)
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class RibbonItemCollection
        Private ReadOnly bar As C1StatusBar
        Private ReadOnly left As Boolean

        Friend Sub New(bar As C1StatusBar, left As Boolean)
            Me.bar = bar
            Me.left = left
        End Sub

        Public Sub Add(item As ToolStripItem)
            bar.AddItem(item, left)
        End Sub
    End Class

    Public Class RibbonButton
        Inherits ToolStripButton

        Public Property SmallImage As Image
            Get
                Return Image
            End Get
            Set(value As Image)
                Image = value
            End Set
        End Property
    End Class

    Public Class RibbonLabel
        Inherits ToolStripStatusLabel
    End Class

    Public Class RibbonProgressBar
        Inherits ToolStripProgressBar
    End Class

End Namespace
