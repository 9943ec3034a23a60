' Stand-in for ComponentOne C1.Win.C1FlexGrid: a DataGridView whose column headers are row 0.
' grid(r, c) reads and writes cells, Rows.Count counts the header too, a click on a cell
' makes it the current cell and raises Click.

Namespace C1.Win.C1FlexGrid

    Public Enum AllowDraggingEnum
        None
    End Enum

    Public Enum AllowResizingEnum
        None
    End Enum

    Public Enum AllowSortingEnum
        None
    End Enum

    Public Enum ShowThemedHeadersEnum
        Columns
        Rows
    End Enum

    Public Class C1FlexGrid
        Inherits Control
        Implements ISupportInitialize

        Friend ReadOnly view As New DataGridView() With {
            .Dock = DockStyle.Fill, .RowHeadersVisible = False, .AllowUserToAddRows = False,
            .AllowUserToDeleteRows = False, .AllowUserToResizeRows = False, .MultiSelect = False,
            .SelectionMode = DataGridViewSelectionMode.CellSelect,
            .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill,
            .BackgroundColor = SystemColors.Window}
        Private heads As Object()
        Private colInfo As String

        Public Sub New()
            view.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            view.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            Controls.Add(view)
            SetCols(2)
            Rows = New RowCollection(Me)
            AddHandler view.CellClick, AddressOf CellClicked
        End Sub

        Private Sub SetCols(n As Integer)
            view.Columns.Clear()
            heads = New Object(n - 1) {}
            For c = 0 To n - 1
                view.Columns.Add("c" & c, "")
                view.Columns(c).SortMode = DataGridViewColumnSortMode.NotSortable
            Next
        End Sub

        Private Sub CellClicked(sender As Object, e As DataGridViewCellEventArgs)
            If e.RowIndex >= 0 Then OnClick(EventArgs.Empty)
        End Sub

        ' Row 0 is the header row.
        Default Public Property Item(row As Integer, col As Integer) As Object
            Get
                If row = 0 Then Return heads(col)
                Return view.Rows(row - 1).Cells(col).Value
            End Get
            Set(value As Object)
                If row = 0 Then
                    heads(col) = value
                    view.Columns(col).HeaderText = If(value Is Nothing, "", value.ToString())
                Else
                    view.Rows(row - 1).Cells(col).Value = value
                End If
            End Set
        End Property

        Public ReadOnly Property Rows As RowCollection

        ' The selected cell is the view's current cell (-1 when there is none).
        Public ReadOnly Property RowSel As Integer
            Get
                Return If(view.CurrentCell Is Nothing, -1, view.CurrentCell.RowIndex + 1)
            End Get
        End Property

        Public ReadOnly Property Selection As CellRange
            Get
                Return New CellRange(If(view.CurrentCell Is Nothing, -1, view.CurrentCell.ColumnIndex))
            End Get
        End Property

        Public Property AllowEditing As Boolean
            Get
                Return Not view.ReadOnly
            End Get
            Set(value As Boolean)
                view.ReadOnly = Not value
            End Set
        End Property

        ' The first number is the column count; the rest is kept as it came.
        Public Property ColumnInfo As String
            Get
                Return colInfo
            End Get
            Set(value As String)
                colInfo = value
                ' SetCols rebuilds the columns from the count alone, so the other fields of the
                ' string, which C1FlexGrid applies to its columns, have no effect.
                SetCols(CInt(value.Split(","c)(0)))
            End Set
        End Property

        ''' <summary>
        ''' AllowDragging, AllowResizing, AllowSorting, ShowThemedHeaders, StyleInfo and Tree are
        ''' stored without effect. The view itself blocks sorting and row resizing but still lets
        ''' columns be resized, whereas C1FlexGrid acts on each of these settings.
        ''' </summary>
        Public Property AllowDragging As AllowDraggingEnum
        Public Property AllowResizing As AllowResizingEnum
        Public Property AllowSorting As AllowSortingEnum
        Public Property ShowThemedHeaders As ShowThemedHeadersEnum
        Public Property StyleInfo As String
        Public ReadOnly Property Tree As New GridTree()

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class RowCollection
        Private ReadOnly grid As C1FlexGrid

        Friend Sub New(grid As C1FlexGrid)
            Me.grid = grid
        End Sub

        ' Rows including the header row.
        Public Property Count As Integer
            Get
                Return grid.view.Rows.Count + 1
            End Get
            Set(value As Integer)
                Dim rows = grid.view.Rows
                While rows.Count > value - 1
                    rows.RemoveAt(rows.Count - 1)
                End While
                While rows.Count < value - 1
                    rows.Add()
                End While
            End Set
        End Property

        Public Property DefaultSize As Integer
            Get
                Return grid.view.RowTemplate.Height
            End Get
            Set(value As Integer)
                grid.view.RowTemplate.Height = value
            End Set
        End Property

        Public Sub Add()
            grid.view.Rows.Add()
        End Sub
    End Class

    Public Class CellRange
        Private ReadOnly col As Integer

        Friend Sub New(col As Integer)
            Me.col = col
        End Sub

        Public Function ContainsCol(c As Integer) As Boolean
            Return c = col
        End Function
    End Class

    Public Class GridTree
        Public Property LineColor As Color
    End Class

End Namespace
