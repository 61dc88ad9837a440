' Stands in for ComponentOne's C1FlexGrid (C1.Win.C1FlexGrid): MainForm's record list, built on
' a read-only, full-row-select DataGridView. Row 0 is the fixed header (the column headers),
' so grid row r is DataGridView row r - 1.
Namespace Global.C1.Win.C1FlexGrid

    Public Enum AllowSortingEnum
        None
    End Enum

    Public Enum AutoSearchEnum
        None
        FromTop
    End Enum

    Public Enum FocusRectEnum
        None
    End Enum

    Public Enum SelectionModeEnum
        ListBox
    End Enum

    Public Class C1FlexGrid
        Inherits DataGridView

        Public Event SelChange As EventHandler

        Private ReadOnly _rows As RowCollection
        Private ReadOnly _cols As ColumnCollection

        ' Settings the designer writes; kept, the grid always works as a read-only row list.
        Public Property AllowSorting As AllowSortingEnum
        Public Property AutoSearch As AutoSearchEnum
        Public Property AutoSearchDelay As Double
        Public Property ColumnInfo As String
        Public Property FocusRect As FocusRectEnum
        Public Shadows Property SelectionMode As SelectionModeEnum
        Public Property ShowSort As Boolean
        Public Property StyleInfo As String

        Public Sub New()
            _rows = New RowCollection(Me)
            _cols = New ColumnCollection(Me)
            MyBase.SelectionMode = DataGridViewSelectionMode.FullRowSelect
            Me.ReadOnly = True
            AllowUserToAddRows = False
            AllowUserToDeleteRows = False
            AllowUserToResizeRows = False
            RowHeadersVisible = False
        End Sub

        Public Property AllowEditing As Boolean
            Get
                Return Not Me.ReadOnly
            End Get
            Set(ByVal value As Boolean)
                Me.ReadOnly = Not value
            End Set
        End Property

        Public Shadows ReadOnly Property Rows As RowCollection
            Get
                Return _rows
            End Get
        End Property

        Public ReadOnly Property Cols As ColumnCollection
            Get
                Return _cols
            End Get
        End Property

        Default Public Shadows Property Item(ByVal row As Integer, ByVal col As Integer) As Object
            Get
                If row = 0 Then Return Columns(col).HeaderText
                Return MyBase.Rows(row - 1).Cells(col).Value
            End Get
            Set(ByVal value As Object)
                If row = 0 Then
                    Columns(col).HeaderText = CStr(value)
                Else
                    MyBase.Rows(row - 1).Cells(col).Value = value
                End If
            End Set
        End Property

        Public Sub SetData(ByVal row As Integer, ByVal col As Integer, ByVal value As Object)
            Item(row, col) = value
        End Sub

        ' Adds a data row from tab-separated fields, filling from column 0.
        Public Sub AddItem(ByVal item As String)
            Dim fields() As String = item.Split(ControlChars.Tab)
            If fields.Length > ColumnCount Then ReDim Preserve fields(ColumnCount - 1)
            MyBase.Rows.Add(fields)
        End Sub

        ' The row that takes the removed one's place becomes current and selected (Mono leaves
        ' the current cell at its old index).
        Public Sub RemoveItem(ByVal row As Integer)
            Dim col As Integer = CurrentCellAddress.X
            MyBase.Rows.RemoveAt(row - 1)
            CurrentCell = Nothing
            If col >= 0 AndAlso RowCount > 0 Then CurrentCell = MyBase.Rows(Math.Min(row - 1, RowCount - 1)).Cells(col)
        End Sub

        ' The row the user moved to last (the moving end of the selection).
        Public ReadOnly Property RowSel As Integer
            Get
                If CurrentCellAddress.Y < 0 Then Return -1
                Return CurrentCellAddress.Y + 1
            End Get
        End Property

        ' The other end of the contiguous selection that ends at RowSel.
        Public ReadOnly Property Row As Integer
            Get
                Dim lo As Integer = Integer.MaxValue, hi As Integer = -1
                For Each r As DataGridViewRow In SelectedRows
                    lo = Math.Min(lo, r.Index + 1)
                    hi = Math.Max(hi, r.Index + 1)
                Next
                If hi < 0 Then Return RowSel
                If RowSel = lo Then Return hi
                Return lo
            End Get
        End Property

        Protected Overrides Sub OnSelectionChanged(ByVal e As EventArgs)
            MyBase.OnSelectionChanged(e)
            RaiseEvent SelChange(Me, e)
        End Sub

        ' The DataGridView's own rows and columns, which Rows and Cols hide.
        Friend ReadOnly Property GridRows As DataGridViewRowCollection
            Get
                Return MyBase.Rows
            End Get
        End Property

    End Class

    ' Rows.Count counts the header row; setting it adds or drops data rows at the end.
    Public Class RowCollection
        Private ReadOnly g As C1FlexGrid

        Friend Sub New(ByVal grid As C1FlexGrid)
            g = grid
        End Sub

        Public Property Count As Integer
            Get
                Return g.GridRows.Count + 1
            End Get
            Set(ByVal value As Integer)
                If value <= 1 Then
                    g.GridRows.Clear()
                    Exit Property
                End If
                Do While g.GridRows.Count > value - 1
                    g.GridRows.RemoveAt(g.GridRows.Count - 1)
                Loop
                If g.GridRows.Count < value - 1 Then g.GridRows.Add(value - 1 - g.GridRows.Count)
            End Set
        End Property

        ' Mono paints no cell text unless a whole line fits in the row less 4 pixels of
        ' border and padding (17 is too short for Arial 8), so rows keep room for the font.
        Public Property DefaultSize As Integer
            Get
                Return g.RowTemplate.Height
            End Get
            Set(ByVal value As Integer)
                g.RowTemplate.Height = Math.Max(value, g.Font.Height + 5)
            End Set
        End Property
    End Class

    ' Cols.Count adds or drops columns at the end; existing columns keep width and visibility.
    Public Class ColumnCollection
        Private ReadOnly g As C1FlexGrid

        Friend Sub New(ByVal grid As C1FlexGrid)
            g = grid
        End Sub

        Public Property Count As Integer
            Get
                Return g.Columns.Count
            End Get
            Set(ByVal value As Integer)
                Do While g.Columns.Count > value
                    g.Columns.RemoveAt(g.Columns.Count - 1)
                Loop
                Do While g.Columns.Count < value
                    g.Columns.Add(New DataGridViewTextBoxColumn With {.SortMode = DataGridViewColumnSortMode.NotSortable})
                Loop
            End Set
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As DataGridViewColumn
            Get
                Return g.Columns(index)
            End Get
        End Property
    End Class

End Namespace
