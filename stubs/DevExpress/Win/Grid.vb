' Stand-in for DevExpress v14.2 (DevExpress.XtraGrid and .Views.Base, .Views.Grid, .Columns), written
' from the callers and public documentation (not DevExpress sources). A GridControl is a DataGridView
' (virtual mode) with a row of filter text boxes above it and a footer line of sums below it.
Imports System.Globalization
Imports DevExpress.Data
Imports DevExpress.Utils
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid

Namespace DevExpress.XtraGrid
    Public Class GridControl
        Inherits UserControl
        Implements ISupportInitialize
        Public Const AutoFilterRowHandle As Integer = -999997
        Public Const InvalidRowHandle As Integer = -2147483648
        Friend ReadOnly Grid As New DataGridView
        Friend ReadOnly FilterStrip As New Panel
        Friend ReadOnly FooterStrip As New Panel
        Private _view As GridView, _source As Object
        Public ReadOnly Property ViewCollection As New List(Of BaseView)
        Public ReadOnly Property LookAndFeel As New LookAndFeel.UserLookAndFeel

        Public Sub New()
            Grid.Dock = DockStyle.Fill
            FilterStrip.Dock = DockStyle.Top
            FooterStrip.Dock = DockStyle.Bottom
            Controls.Add(Grid)
            Controls.Add(FilterStrip)
            Controls.Add(FooterStrip)
            AddHandler Grid.KeyDown, Sub(s, e) OnKeyDown(e)
            AddHandler Grid.MouseDoubleClick, Sub(s, e) OnMouseDoubleClick(e)
        End Sub

        Public Property MainView As GridView
            Get
                Return _view
            End Get
            Set(value As GridView)
                _view = value
                If value.GridControl IsNot Me Then value.GridControl = Me
            End Set
        End Property

        ''' <summary>A DataView or DataTable; the main view shows its rows.</summary>
        Public Property DataSource As Object
            Get
                Return _source
            End Get
            Set(value As Object)
                _source = value
                If _view IsNot Nothing Then _view.Bind(value)
            End Set
        End Property

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class
End Namespace

Namespace DevExpress.XtraGrid.Views.Base
    Public Class BaseView
        Inherits Component
        Implements ISupportInitialize
        Public Property Name As String

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class FocusedRowChangedEventArgs
        Inherits EventArgs
        Public ReadOnly Property PrevFocusedRowHandle As Integer
        Public ReadOnly Property FocusedRowHandle As Integer

        Public Sub New(prev As Integer, focused As Integer)
            PrevFocusedRowHandle = prev
            FocusedRowHandle = focused
        End Sub
    End Class

    Public Delegate Sub FocusedRowChangedEventHandler(sender As Object, e As FocusedRowChangedEventArgs)
End Namespace

Namespace DevExpress.XtraGrid.Views.Grid
    Public Enum DrawFocusRectStyle
        CellFocus
        RowFocus
        RowFullFocus
    End Enum

    Public Class RowClickEventArgs
        Inherits MouseEventArgs
        Public ReadOnly Property RowHandle As Integer

        Public Sub New(e As MouseEventArgs, rowHandle As Integer)
            MyBase.New(e.Button, e.Clicks, e.X, e.Y, e.Delta)
            Me.RowHandle = rowHandle
        End Sub
    End Class

    Public Delegate Sub RowClickEventHandler(sender As Object, e As RowClickEventArgs)

    Public Class RowIndicatorCustomDrawEventArgs
        Inherits EventArgs
        Public ReadOnly Property RowHandle As Integer
        Public ReadOnly Property Info As New Utils.Drawing.IndicatorObjectInfoArgs

        Public Sub New(rowHandle As Integer)
            Me.RowHandle = rowHandle
        End Sub
    End Class

    Public Delegate Sub RowIndicatorCustomDrawEventHandler(sender As Object, e As RowIndicatorCustomDrawEventArgs)

    Public Class GridOptionsView
        Friend View As GridView
        Private _filterRow, _footer As Boolean
        ''' <summary>
        ''' ShowGroupPanel, ColumnAutoWidth and RowAutoHeight are only stored, and nothing reads
        ''' them. In DevExpress they show the group panel, stretch columns to the view width and
        ''' size rows to their content.
        ''' </summary>
        Public Property ShowGroupPanel As Boolean = True
        Public Property ColumnAutoWidth As Boolean = True
        Public Property RowAutoHeight As Boolean

        Public Property ShowAutoFilterRow As Boolean
            Get
                Return _filterRow
            End Get
            Set(value As Boolean)
                _filterRow = value
                View.LayoutStrips()
            End Set
        End Property

        Public Property ShowFooter As Boolean
            Get
                Return _footer
            End Get
            Set(value As Boolean)
                _footer = value
                View.LayoutStrips()
            End Set
        End Property
    End Class

    Public Class GridOptionsBehavior
        Public Property Editable As Boolean = True
    End Class

    Public Class GridViewAppearances
        ''' <summary>
        ''' The stub stores these appearances but never applies them to the DataGridView. DevExpress
        ''' paints rows, headers and footers with them.
        ''' </summary>
        Public ReadOnly Property FocusedRow As New AppearanceObject
        Public ReadOnly Property FocusedCell As New AppearanceObject
        Public ReadOnly Property FooterPanel As New AppearanceObject
        Public ReadOnly Property GroupFooter As New AppearanceObject
        Public ReadOnly Property GroupPanel As New AppearanceObject
        Public ReadOnly Property GroupRow As New AppearanceObject
        Public ReadOnly Property HeaderPanel As New AppearanceObject
        Public ReadOnly Property HideSelectionRow As New AppearanceObject
        Public ReadOnly Property OddRow As New AppearanceObject
        Public ReadOnly Property Row As New AppearanceObject
        Public ReadOnly Property SelectedRow As New AppearanceObject
        Public ReadOnly Property HorzLine As New AppearanceObject
        Public ReadOnly Property VertLine As New AppearanceObject
    End Class

    ''' <summary>
    ''' Rows of the bound DataView that pass the auto-filter row. A row handle is the index in that
    ''' list (0..RowCount-1); negative handles are GridControl.AutoFilterRowHandle and InvalidRowHandle.
    ''' </summary>
    Public Class GridView
        Inherits BaseView
        Private _grid As GridControl
        Private WithEvents Dgv As DataGridView
        Private WithEvents _source As DataView
        Private ReadOnly _rows As New List(Of DataRowView)
        Private _focused As Integer = GridControl.InvalidRowHandle
        Private _focusedRow As DataRow
        Private _syncing, _clearing As Boolean
        Private _indicatorWidth As Integer = 40, _headerHeight As Integer
        Public ReadOnly Property Columns As GridColumnCollection
        Public ReadOnly Property OptionsView As New GridOptionsView
        Public ReadOnly Property OptionsBehavior As New GridOptionsBehavior
        Public ReadOnly Property Appearance As New GridViewAppearances
        ''' <summary>
        ''' FocusRectStyle and HorzScrollStep are only stored. DevExpress uses them to draw the
        ''' focus frame and to set the horizontal scroll step.
        ''' </summary>
        Public Property FocusRectStyle As DrawFocusRectStyle
        Public Property HorzScrollStep As Integer
        Public Property FocusedColumn As GridColumn
        Public Event FocusedRowChanged As FocusedRowChangedEventHandler
        Public Event RowClick As RowClickEventHandler
        Public Event ColumnFilterChanged As EventHandler
        Public Event CustomDrawRowIndicator As RowIndicatorCustomDrawEventHandler
        Public Event KeyUp As KeyEventHandler

        Public Sub New()
            Columns = New GridColumnCollection(Me)
            OptionsView.View = Me
        End Sub

        Public Property GridControl As GridControl
            Get
                Return _grid
            End Get
            Set(value As GridControl)
                _grid = value
                Dgv = value.Grid
                Dgv.VirtualMode = True
                ' The grid is always read-only, whatever OptionsBehavior.Editable holds.
                ' DevExpress lets cells be edited in place while Editable is True, which is its
                ' default.
                Dgv.ReadOnly = True
                Dgv.AllowUserToAddRows = False
                Dgv.AllowUserToDeleteRows = False
                Dgv.AllowUserToResizeRows = False
                Dgv.SelectionMode = DataGridViewSelectionMode.FullRowSelect
                Dgv.MultiSelect = False
                IndicatorWidth = _indicatorWidth
                ColumnPanelRowHeight = _headerHeight
                LayoutStrips()
                If value.MainView IsNot Me Then value.MainView = Me
            End Set
        End Property

        Public Property IndicatorWidth As Integer
            Get
                Return _indicatorWidth
            End Get
            Set(value As Integer)
                _indicatorWidth = value
                If Dgv IsNot Nothing Then Dgv.RowHeadersWidth = Math.Max(value, 4)
            End Set
        End Property

        Public Property ColumnPanelRowHeight As Integer
            Get
                Return _headerHeight
            End Get
            Set(value As Integer)
                _headerHeight = value
                If Dgv IsNot Nothing AndAlso value > 0 Then
                    Dgv.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.DisableResizing
                    Dgv.ColumnHeadersHeight = value
                End If
            End Set
        End Property

        Friend Sub Bind(ds As Object)
            ' A source that is neither a DataTable nor a DataView leaves the view with no columns
            ' or rows in this stub. DevExpress binds any IList or IListSource.
            _source = If(TypeOf ds Is DataTable, DirectCast(ds, DataTable).DefaultView, TryCast(ds, DataView))
            ' Columns are kept when the new data has the same fields, else made anew in the data's order.
            Dim names = If(_source Is Nothing, New List(Of String), _source.Table.Columns.Cast(Of DataColumn).Select(Function(c) c.ColumnName).ToList())
            If Not names.SequenceEqual(Columns.Select(Function(c) c.FieldName)) Then
                _syncing = True
                Columns.Clear()
                Dgv.Rows.Clear()
                Dgv.Columns.Clear()
                _grid.FilterStrip.Controls.Clear()
                _grid.FooterStrip.Controls.Clear()
                For Each n In names
                    Dim col As New GridColumn(Me, n)
                    Columns.Add(col)
                    Dgv.Columns.Add(col.DgvColumn)
                    _grid.FilterStrip.Controls.Add(col.FilterBox)
                    _grid.FooterStrip.Controls.Add(col.FooterLabel)
                    AddHandler col.FilterBox.TextChanged, AddressOf FilterTextChanged
                    AddHandler col.FilterBox.Enter, Sub() SetFocused(GridControl.AutoFilterRowHandle)
                    AddHandler col.FilterBox.KeyDown, AddressOf FilterKeyDown
                Next
                _syncing = False
            End If
            Rebuild(True)
            LayoutStrips()
        End Sub

        Private Sub _source_ListChanged(sender As Object, e As ListChangedEventArgs) Handles _source.ListChanged
            Rebuild()
        End Sub

        ''' <summary>
        ''' Refills the row list from the source and the filters, keeping the focused row if it is still
        ''' shown (else the row now at its place); a new data source focuses the first row.
        ''' </summary>
        Private Sub Rebuild(Optional toFirst As Boolean = False)
            _rows.Clear()
            If _source IsNot Nothing Then
                For Each r As DataRowView In _source
                    If Columns.All(Function(c) c.Matches(r)) Then _rows.Add(r)
                Next
            End If
            _syncing = True
            If _rows.Count = 0 Then Dgv.Rows.Clear() Else Dgv.RowCount = _rows.Count
            _syncing = False
            Dgv.Invalidate()
            UpdateSummary()
            If _focused = GridControl.AutoFilterRowHandle Then Return
            Dim h = If(toFirst, -1, _rows.FindIndex(Function(r) r.Row Is _focusedRow))
            If h < 0 Then h = Math.Min(If(toFirst, 0, Math.Max(_focused, 0)), _rows.Count - 1)
            SetFocused(If(h < 0, GridControl.InvalidRowHandle, h))
        End Sub

        Public ReadOnly Property RowCount As Integer
            Get
                Return _rows.Count
            End Get
        End Property

        Public Property FocusedRowHandle As Integer
            Get
                Return _focused
            End Get
            Set(value As Integer)
                SetFocused(If(value = GridControl.AutoFilterRowHandle OrElse (value >= 0 AndAlso value < _rows.Count), value, GridControl.InvalidRowHandle))
            End Set
        End Property

        Private Sub SetFocused(h As Integer)
            Dim prev = _focused, prevRow = _focusedRow
            _focused = h
            _focusedRow = If(h >= 0, _rows(h).Row, Nothing)
            If h >= 0 Then
                Dim col = Columns.FirstOrDefault(Function(c) c.Visible)
                _syncing = True
                If col IsNot Nothing AndAlso h < Dgv.RowCount Then Dgv.CurrentCell = Dgv(col.DgvColumn.Index, h)
                _syncing = False
            End If
            If prev <> h OrElse prevRow IsNot _focusedRow Then RaiseEvent FocusedRowChanged(Me, New FocusedRowChangedEventArgs(prev, h))
        End Sub

        Public Function GetRowCellValue(rowHandle As Integer, fieldName As String) As Object
            If rowHandle < 0 OrElse rowHandle >= _rows.Count OrElse Not _source.Table.Columns.Contains(fieldName) Then Return Nothing
            Return _rows(rowHandle)(fieldName)
        End Function

        Public Function GetRowCellValue(rowHandle As Integer, column As GridColumn) As Object
            Return GetRowCellValue(rowHandle, column.FieldName)
        End Function

        Public Sub SetRowCellValue(rowHandle As Integer, column As GridColumn, value As Object)
            SetRowCellValue(rowHandle, column.FieldName, value)
        End Sub

        Public Sub SetRowCellValue(rowHandle As Integer, fieldName As String, value As Object)
            If rowHandle >= 0 AndAlso rowHandle < _rows.Count Then _rows(rowHandle).Row(fieldName) = If(value, DBNull.Value)
        End Sub

        ''' <summary>Deletes the row from the data source; focus moves to the row now at that place.</summary>
        Public Sub DeleteRow(rowHandle As Integer)
            If rowHandle >= 0 AndAlso rowHandle < _rows.Count Then _rows(rowHandle).Delete()
        End Sub

        ''' <summary>Cell values are written straight to the rows, so there is nothing pending.</summary>
        Public Sub UpdateCurrentRow()
        End Sub

        Public Sub UpdateSummary()
            For Each c In Columns
                ' Only Sum produces footer text here. Count, Average, Min, Max and the other
                ' summary types show an empty footer, whereas DevExpress computes each of them.
                c.FooterLabel.Text = If(c.SummaryItem.SummaryType = SummaryItemType.Sum, String.Format(If(c.SummaryItem.DisplayFormat = "", "{0}", c.SummaryItem.DisplayFormat), c.SummaryItem.SummaryValue), "")
            Next
        End Sub

        Friend Function SumOf(fieldName As String) As Decimal
            SumOf = 0D
            For Each r In _rows
                If Not IsDBNull(r(fieldName)) Then SumOf += Convert.ToDecimal(r(fieldName))
            Next
        End Function

        Public Sub Focus()
            Dgv.Focus()
        End Sub

        ''' <summary>With the auto filter row focused, puts the caret in FocusedColumn's filter cell.</summary>
        Public Sub ShowEditor()
            If _focused <> GridControl.AutoFilterRowHandle OrElse FocusedColumn Is Nothing Then Return
            Dim f = _grid.FindForm()
            If f IsNot Nothing Then f.ActiveControl = FocusedColumn.FilterBox
            FocusedColumn.FilterBox.Focus()
        End Sub

        Public Sub BestFitColumns()
            Dgv.AutoResizeColumns(DataGridViewAutoSizeColumnsMode.AllCells)
            LayoutStrips()
        End Sub

        ''' <summary>Sets a column's auto filter row text (Contains, case-insensitive), as typing in it does.</summary>
        Public Sub SetAutoFilterValue(column As GridColumn, value As Object, condition As AutoFilterCondition)
            ' The condition argument and each column's OptionsFilter are ignored: every filter box
            ' matches case-insensitively anywhere in the cell's display text. DevExpress applies
            ' the condition it is given, so a condition other than Contains filters differently
            ' there.
            column.FilterBox.Text = Convert.ToString(value)
        End Sub

        Public Sub ClearColumnsFilter()
            If Columns.All(Function(c) c.FilterBox.Text = "") Then Return
            _clearing = True
            For Each c In Columns
                c.FilterBox.Text = ""
            Next
            _clearing = False
            FilterTextChanged(Nothing, EventArgs.Empty)
        End Sub

        ''' <summary>The column filters as criteria text on the field names, e.g. Contains([Tên khách hàng], 'an').</summary>
        Public ReadOnly Property ActiveFilterString As String
            Get
                Return String.Join(" And ", Columns.Where(Function(c) c.FilterBox.Text <> "").Select(Function(c) "Contains([" & c.FieldName & "], '" & c.FilterBox.Text.Replace("'", "''") & "')"))
            End Get
        End Property

        ''' <summary>The filter panel's display text: as ActiveFilterString, with the column captions.</summary>
        Public ReadOnly Property FilterPanelText As String
            Get
                Return String.Join(" And ", Columns.Where(Function(c) c.FilterBox.Text <> "").Select(Function(c) "Contains([" & c.Caption & "], '" & c.FilterBox.Text & "')"))
            End Get
        End Property

        ''' <summary>Focuses the row and raises RowClick, as a mouse click on it does.</summary>
        Public Sub PerformRowClick(rowHandle As Integer)
            FocusedRowHandle = rowHandle
            RaiseEvent RowClick(Me, New RowClickEventArgs(New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0), rowHandle))
        End Sub

        Private Sub FilterTextChanged(sender As Object, e As EventArgs)
            If _clearing Then Return
            Rebuild()
            RaiseEvent ColumnFilterChanged(Me, EventArgs.Empty)
        End Sub

        Private Sub FilterKeyDown(sender As Object, e As KeyEventArgs)
            If e.KeyCode = Keys.Down AndAlso _rows.Count > 0 Then
                Dgv.Focus()
                SetFocused(0)
            End If
        End Sub

        ''' <summary>Places the filter boxes and footer sums over their columns.</summary>
        Friend Sub LayoutStrips()
            If _grid Is Nothing Then Return
            _grid.FilterStrip.Visible = OptionsView.ShowAutoFilterRow
            _grid.FooterStrip.Visible = OptionsView.ShowFooter
            If Columns.Count > 0 Then _grid.FilterStrip.Height = Columns(0).FilterBox.PreferredHeight
            _grid.FooterStrip.Height = _grid.Font.Height + 8
            Dim x = If(Dgv.RowHeadersVisible, Dgv.RowHeadersWidth, 0) - Dgv.HorizontalScrollingOffset
            For Each c In Columns
                c.FilterBox.Visible = c.Visible
                c.FooterLabel.Visible = c.Visible
                If c.Visible Then
                    c.FilterBox.SetBounds(x, 0, c.Width, _grid.FilterStrip.Height)
                    c.FooterLabel.SetBounds(x, 0, c.Width, _grid.FooterStrip.Height)
                    x += c.Width
                End If
            Next
            Dgv.Invalidate()
        End Sub

        Private Sub Dgv_CellValueNeeded(sender As Object, e As DataGridViewCellValueEventArgs) Handles Dgv.CellValueNeeded
            If e.RowIndex < _rows.Count AndAlso e.ColumnIndex < Columns.Count Then e.Value = Columns(e.ColumnIndex).DisplayText(_rows(e.RowIndex))
        End Sub

        Private Sub Dgv_CurrentCellChanged(sender As Object, e As EventArgs) Handles Dgv.CurrentCellChanged
            If Not _syncing AndAlso Dgv.ContainsFocus AndAlso Dgv.CurrentCell IsNot Nothing AndAlso Dgv.CurrentCell.RowIndex < _rows.Count Then SetFocused(Dgv.CurrentCell.RowIndex)
        End Sub

        Private Sub Dgv_CellMouseDown(sender As Object, e As DataGridViewCellMouseEventArgs) Handles Dgv.CellMouseDown
            If e.RowIndex >= 0 AndAlso e.RowIndex < _rows.Count Then SetFocused(e.RowIndex)
        End Sub

        Private Sub Dgv_CellMouseClick(sender As Object, e As DataGridViewCellMouseEventArgs) Handles Dgv.CellMouseClick
            If e.RowIndex >= 0 AndAlso e.RowIndex < _rows.Count Then RaiseEvent RowClick(Me, New RowClickEventArgs(e, e.RowIndex))
        End Sub

        Private Sub Dgv_KeyUp(sender As Object, e As KeyEventArgs) Handles Dgv.KeyUp
            RaiseEvent KeyUp(Me, e)
        End Sub

        Private Sub Dgv_RowPostPaint(sender As Object, e As DataGridViewRowPostPaintEventArgs) Handles Dgv.RowPostPaint
            Dim a As New RowIndicatorCustomDrawEventArgs(e.RowIndex)
            RaiseEvent CustomDrawRowIndicator(Me, a)
            If a.Info.DisplayText <> "" Then TextRenderer.DrawText(e.Graphics, a.Info.DisplayText, Dgv.Font, New Rectangle(e.RowBounds.Left, e.RowBounds.Top, Dgv.RowHeadersWidth, e.RowBounds.Height), Dgv.ForeColor)
        End Sub

        Private Sub Dgv_Layout(sender As Object, e As EventArgs) Handles Dgv.ColumnWidthChanged, Dgv.Scroll
            LayoutStrips()
        End Sub
    End Class
End Namespace

Namespace DevExpress.XtraGrid.Columns
    Public Enum AutoFilterCondition
        [Default]
        Contains
    End Enum

    Public Class OptionsColumnFilter
        Public Property AutoFilterCondition As AutoFilterCondition
    End Class

    Public Class GridColumnSummaryItem
        Private ReadOnly _col As GridColumn
        Private _type As SummaryItemType = SummaryItemType.None
        Private _format As String = ""

        Friend Sub New(col As GridColumn)
            _col = col
        End Sub

        Public Property SummaryType As SummaryItemType
            Get
                Return _type
            End Get
            Set(value As SummaryItemType)
                _type = value
                _col.View.UpdateSummary()
            End Set
        End Property

        Public Property DisplayFormat As String
            Get
                Return _format
            End Get
            Set(value As String)
                _format = value
                _col.View.UpdateSummary()
            End Set
        End Property

        ''' <summary>The Sum over the rows now shown; Nothing without a summary type.</summary>
        Public ReadOnly Property SummaryValue As Object
            Get
                If _type <> SummaryItemType.Sum Then Return Nothing
                Return _col.View.SumOf(_col.FieldName)
            End Get
        End Property
    End Class

    Public Class GridColumn
        Friend ReadOnly View As GridView
        ''' <summary>
        ''' Columns are NotSortable, so clicking a header never sorts. DevExpress sorts a grid
        ''' column on a header click by default.
        ''' </summary>
        Friend ReadOnly DgvColumn As New DataGridViewTextBoxColumn With {.SortMode = DataGridViewColumnSortMode.NotSortable}
        Friend ReadOnly FilterBox As New TextBox
        Friend ReadOnly FooterLabel As New Label With {.TextAlign = ContentAlignment.MiddleRight}
        Public ReadOnly Property FieldName As String
        Public ReadOnly Property DisplayFormat As New FormatInfo
        Public ReadOnly Property OptionsFilter As New OptionsColumnFilter
        Public ReadOnly Property SummaryItem As GridColumnSummaryItem
        ''' <summary>
        ''' ColumnEdit is only stored, and cells here are always plain text. DevExpress edits and
        ''' draws a cell with the assigned repository item.
        ''' </summary>
        Public Property ColumnEdit As XtraEditors.Repository.RepositoryItem

        Friend Sub New(view As GridView, fieldName As String)
            Me.View = view
            Me.FieldName = fieldName
            ' The caption starts as the raw field name. DevExpress derives a default caption by
            ' splitting a PascalCase field name into words.
            DgvColumn.HeaderText = fieldName
            SummaryItem = New GridColumnSummaryItem(Me)
        End Sub

        Public Property Caption As String
            Get
                Return DgvColumn.HeaderText
            End Get
            Set(value As String)
                DgvColumn.HeaderText = value
            End Set
        End Property

        Public Property Width As Integer
            Get
                Return DgvColumn.Width
            End Get
            Set(value As Integer)
                DgvColumn.Width = value
                View.LayoutStrips()
            End Set
        End Property

        ''' <summary>A hidden column keeps its index and its values.</summary>
        Public Property Visible As Boolean
            Get
                Return DgvColumn.Visible
            End Get
            Set(value As Boolean)
                DgvColumn.Visible = value
                View.LayoutStrips()
            End Set
        End Property

        Friend Function DisplayText(r As DataRowView) As String
            Return DisplayFormat.GetDisplayText(r(FieldName))
        End Function

        Friend Function Matches(r As DataRowView) As Boolean
            Return FilterBox.Text = "" OrElse CultureInfo.CurrentCulture.CompareInfo.IndexOf(DisplayText(r), FilterBox.Text, CompareOptions.IgnoreCase) >= 0
        End Function
    End Class

    Public Class GridColumnCollection
        Inherits ObjectModel.Collection(Of GridColumn)
        Public ReadOnly Property View As GridView

        Friend Sub New(view As GridView)
            Me.View = view
        End Sub

        Default Public Overloads ReadOnly Property Item(fieldName As String) As GridColumn
            Get
                Return Me.FirstOrDefault(Function(c) c.FieldName = fieldName)
            End Get
        End Property
    End Class
End Namespace
