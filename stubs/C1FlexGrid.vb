' Stands in for ComponentOne's C1.Win.C1FlexGrid (the C1FlexGrid list used by gridMain and
' gridMaster): a DataGridView whose row 0 is the column header row.
Namespace Global.C1.Win.C1FlexGrid

    Public Enum AutoSearchEnum
        FromTop
    End Enum

    Public Enum FocusRectEnum
        None
    End Enum

    Public Enum SelectionModeEnum
        ListBox
    End Enum

    Namespace Util.BaseControls
        Public Enum BorderStyleEnum
            FixedSingle
        End Enum
    End Namespace

    ''' <summary>
    ''' Rows are numbered as the callers count them: row 0 is the header, row 1 the first data row.
    ''' Selection works as a list box (click, Ctrl+click, Shift+click); Row and RowSel are the
    ''' cursor row.
    ''' </summary>
    Public Class C1FlexGrid
        Inherits DataGridView

        Public Event SelChange As EventHandler

        Private ReadOnly _rows As RowCollection
        Private _columnInfo As String = ""
        Private _redraw As Boolean = True
        ' Above zero while code changes the base grid, so its own events do not raise SelChange.
        Private _quiet As Integer
        Private _pending As Boolean
        Private _searchText As String = ""
        Private _searchTime As Date

        Public Sub New()
            _rows = New RowCollection(Me)
            MyBase.SelectionMode = DataGridViewSelectionMode.FullRowSelect
            MultiSelect = True
            [ReadOnly] = True
            RowHeadersVisible = False
            AllowUserToAddRows = False
            AllowUserToDeleteRows = False
            AllowUserToResizeRows = False
            BackgroundColor = SystemColors.Window
        End Sub

        Public Property AllowEditing As Boolean
            Get
                Return Not [ReadOnly]
            End Get
            Set(value As Boolean)
                [ReadOnly] = Not value
            End Set
        End Property

        Public Property AutoSearch As AutoSearchEnum = AutoSearchEnum.FromTop
        Public Property AutoSearchDelay As Double = 2
        Public Property FocusRect As FocusRectEnum = FocusRectEnum.None
        Public Shadows Property SelectionMode As SelectionModeEnum = SelectionModeEnum.ListBox
        Public Shadows Property BorderStyle As Util.BaseControls.BorderStyleEnum = Util.BaseControls.BorderStyleEnum.FixedSingle
        Public Property StyleInfo As String = ""

        ''' <summary>Only the leading number, the column count, is read.</summary>
        Public Property ColumnInfo As String
            Get
                Return _columnInfo
            End Get
            Set(value As String)
                _columnInfo = value
                ColumnCount = CInt(value.Split(","c)(0))
                For Each c As DataGridViewColumn In Columns
                    c.SortMode = DataGridViewColumnSortMode.NotSortable
                Next
            End Set
        End Property

        Public Shadows ReadOnly Property Rows As RowCollection
            Get
                Return _rows
            End Get
        End Property

        Friend ReadOnly Property BaseRows As DataGridViewRowCollection
            Get
                Return MyBase.Rows
            End Get
        End Property

        Public ReadOnly Property Cols(index As Integer) As DataGridViewColumn
            Get
                Return Columns(index)
            End Get
        End Property

        Public Property Redraw As Boolean
            Get
                Return _redraw
            End Get
            Set(value As Boolean)
                _redraw = value
                If value Then Invalidate()
            End Set
        End Property

        Public Property Row As Integer
            Get
                If CurrentCell Is Nothing Then Return -1
                Return CurrentCell.RowIndex + 1
            End Get
            Set(value As Integer)
                MoveTo(value)
            End Set
        End Property

        Public Property RowSel As Integer
            Get
                Return Row
            End Get
            Set(value As Integer)
                MoveTo(value)
            End Set
        End Property

        Public Sub AddItem(item As String)
            Quiet(Sub() BaseRows(BaseRows.Add()).Cells(0).Value = item)
        End Sub

        ''' <summary>The other rows keep their selection; Mono's grid would leave only the cursor row selected.</summary>
        Public Sub RemoveItem(index As Integer)
            Quiet(Sub()
                      Dim keep As New List(Of Integer)
                      For Each r As DataGridViewRow In SelectedRows
                          If r.Index < index - 1 Then keep.Add(r.Index)
                          If r.Index > index - 1 Then keep.Add(r.Index - 1)
                      Next
                      BaseRows.RemoveAt(index - 1)
                      ClearSelection()
                      For Each i As Integer In keep
                          BaseRows(i).Selected = True
                      Next
                  End Sub)
        End Sub

        ''' <summary>Row 0 sets the header text. The last argument is accepted and not used.</summary>
        Public Sub SetData(row As Integer, col As Integer, value As Object, Optional coerce As Boolean = True)
            If row = 0 Then
                Columns(col).HeaderText = CStr(value)
            Else
                MyBase.Rows(row - 1).Cells(col).Value = value
            End If
        End Sub

        Public Function GetData(row As Integer, col As Integer) As Object
            If row = 0 Then Return Columns(col).HeaderText
            Return MyBase.Rows(row - 1).Cells(col).Value
        End Function

        ''' <summary>The first row from rowStart whose cell in col equals text, or -1.</summary>
        Public Function FindRow(text As String, rowStart As Integer, col As Integer, caseSensitive As Boolean) As Integer
            Dim how As StringComparison = If(caseSensitive, StringComparison.Ordinal, StringComparison.OrdinalIgnoreCase)
            For r As Integer = rowStart To _rows.Count - 1
                If String.Equals(Convert.ToString(GetData(r, col)), text, how) Then Return r
            Next
            Return -1
        End Function

        Friend Sub Quiet(change As Action)
            _quiet += 1
            Try
                change()
            Finally
                _quiet -= 1
            End Try
        End Sub

        ''' <summary>Makes row r the cursor row and the only selected one (none for r below 1).</summary>
        Private Sub MoveTo(r As Integer)
            Dim unchanged As Boolean = Row = r AndAlso SelectedRows.Count = If(r < 1, 0, 1) AndAlso
                (r < 1 OrElse MyBase.Rows(r - 1).Selected)
            Quiet(Sub()
                      If r < 1 Then
                          CurrentCell = Nothing
                          ClearSelection()
                      Else
                          Dim c As Integer = 0
                          Do Until Columns(c).Visible
                              c += 1
                          Loop
                          CurrentCell = MyBase.Rows(r - 1).Cells(c)
                          ClearSelection()
                          MyBase.Rows(r - 1).Selected = True
                      End If
                  End Sub)
            If Not unchanged Then RaiseEvent SelChange(Me, EventArgs.Empty)
        End Sub

        ' A click or key changes the cursor and selection in several steps; SelChange is raised
        ' once, after they are done. Changes made from code raise it in MoveTo or not at all.
        Private Sub BaseSelectionChanged()
            If _quiet > 0 OrElse _pending OrElse Not IsHandleCreated Then Return
            _pending = True
            BeginInvoke(New MethodInvoker(Sub()
                                              _pending = False
                                              RaiseEvent SelChange(Me, EventArgs.Empty)
                                          End Sub))
        End Sub

        Protected Overrides Sub OnSelectionChanged(e As EventArgs)
            MyBase.OnSelectionChanged(e)
            BaseSelectionChanged()
        End Sub

        Protected Overrides Sub OnCurrentCellChanged(e As EventArgs)
            MyBase.OnCurrentCellChanged(e)
            BaseSelectionChanged()
        End Sub

        ' Mono gives no focus back on a click when the grid is still its form's ActiveControl
        ' (after a modal dialog has closed), so keys and menu shortcuts would go elsewhere.
        Protected Overrides Sub OnMouseDown(e As MouseEventArgs)
            If Not Focused Then Focus()
            MyBase.OnMouseDown(e)
        End Sub

        ' Mono draws a cell's "&" as a mnemonic prefix; doubled, it shows as saved.
        Protected Overrides Sub OnCellFormatting(e As DataGridViewCellFormattingEventArgs)
            If TypeOf e.Value Is String Then e.Value = CStr(e.Value).Replace("&", "&&") : e.FormattingApplied = True
            MyBase.OnCellFormatting(e)
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            If _redraw Then MyBase.OnPaint(e)
        End Sub

        ' AutoSearch: typed letters move the cursor to the first row, from the top, whose first
        ' column starts with them; a pause longer than AutoSearchDelay seconds starts anew.
        Protected Overrides Sub OnKeyPress(e As KeyPressEventArgs)
            MyBase.OnKeyPress(e)
            If Char.IsControl(e.KeyChar) Then Return
            If (Now - _searchTime).TotalSeconds > AutoSearchDelay Then _searchText = ""
            _searchTime = Now
            _searchText &= e.KeyChar
            For r As Integer = 1 To _rows.Count - 1
                If Convert.ToString(GetData(r, 0)).StartsWith(_searchText, StringComparison.CurrentCultureIgnoreCase) Then
                    MoveTo(r)
                    Exit For
                End If
            Next
        End Sub
    End Class

    Public Class RowCollection
        Private ReadOnly _grid As C1FlexGrid

        Friend Sub New(grid As C1FlexGrid)
            _grid = grid
        End Sub

        ''' <summary>Data rows plus the header row; setting 1 keeps only the header.</summary>
        Public Property Count As Integer
            Get
                Return _grid.BaseRows.Count + 1
            End Get
            Set(value As Integer)
                _grid.Quiet(Sub() _grid.RowCount = value - 1)
            End Set
        End Property

        Public Property DefaultSize As Integer
            Get
                Return _grid.RowTemplate.Height
            End Get
            ' Mono's grid draws no cell text in rows shorter than the font height plus 5 pixels.
            Set(value As Integer)
                _grid.RowTemplate.Height = Math.Max(value, _grid.Font.Height + 5)
                _grid.ColumnHeadersHeight = _grid.RowTemplate.Height
            End Set
        End Property

        Default Public ReadOnly Property Item(index As Integer) As Row
            Get
                Return New Row(_grid, index)
            End Get
        End Property

        Public ReadOnly Property Selected As List(Of Row)
            Get
                Dim list As New List(Of Row)
                For Each r As DataGridViewRow In _grid.BaseRows
                    If r.Selected Then list.Add(New Row(_grid, r.Index + 1))
                Next
                Return list
            End Get
        End Property

        Public Sub Remove(index As Integer)
            _grid.RemoveItem(index)
        End Sub
    End Class

    Public Class Row
        Private ReadOnly _grid As C1FlexGrid
        Private ReadOnly _index As Integer

        Friend Sub New(grid As C1FlexGrid, index As Integer)
            _grid = grid
            _index = index
        End Sub

        ''' <summary>The header row (0) is never selected. Setting it leaves the cursor row alone.</summary>
        Public Property Selected As Boolean
            Get
                Return _index > 0 AndAlso _grid.BaseRows(_index - 1).Selected
            End Get
            Set(value As Boolean)
                If _index > 0 Then _grid.Quiet(Sub() _grid.BaseRows(_index - 1).Selected = value)
            End Set
        End Property
    End Class

End Namespace
