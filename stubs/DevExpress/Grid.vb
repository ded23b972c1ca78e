' Stands in for DevExpress.XtraGrid (GridControl, GridView, GridColumn): a UserControl holding a Windows Forms
' DataGridView that shows the bound DataTable through the view's columns, sort, filter and cell editors.
Imports DevExpress.Data
Imports DevExpress.Data.Filtering
Imports DevExpress.Utils
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid

Namespace DevExpress.XtraGrid

    Public Class GridControl
        Inherits UserControl
        Implements ISupportInitialize

        Friend ReadOnly Grid As New DataGridView With {
            .Dock = DockStyle.Fill, .AutoGenerateColumns = False, .AllowUserToAddRows = False,
            .AllowUserToDeleteRows = False, .MultiSelect = False, .SelectionMode = DataGridViewSelectionMode.FullRowSelect,
            .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill, .BackgroundColor = SystemColors.Window}
        Private _mainView As BaseView
        Private _dataSource As Object

        Public Sub New()
            Controls.Add(Grid)
            AddHandler Grid.DataError, Sub(s, e) e.ThrowException = False
            AddHandler Grid.Click, Sub(s, e) OnClick(e)
        End Sub

        Public ReadOnly Property RepositoryItems As New List(Of RepositoryItem)
        Public ReadOnly Property ViewCollection As New List(Of BaseView)

        Public Property MainView As BaseView
            Get
                Return _mainView
            End Get
            Set(value As BaseView)
                _mainView = value
                ' A DataSource set before this view is attached is not passed to it, so the view
                ' shows rows only after the next DataSource assignment. DevExpress shows the
                ' control's data in whichever order the two are set.
                If value IsNot Nothing Then value.GridControl = Me
            End Set
        End Property

        ''' <summary>A DataTable, or a DataView or BindingSource of one.</summary>
        Public Property DataSource As Object
            Get
                Return _dataSource
            End Get
            Set(value As Object)
                _dataSource = value
                _mainView?.SetDataSource(value)
            End Set
        End Property

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

End Namespace

Namespace DevExpress.XtraGrid.Views.Base

    Public MustInherit Class BaseView
        Inherits Component
        Implements ISupportInitialize

        Private _gridControl As GridControl

        Public Property Name As String

        Public Property GridControl As GridControl
            Get
                Return _gridControl
            End Get
            Set(value As GridControl)
                If value Is _gridControl Then Return
                _gridControl = value
                If value Is Nothing Then Return
                value.MainView = Me
                Attach(value.Grid)
            End Set
        End Property

        Friend MustOverride Sub Attach(grid As DataGridView)
        Friend MustOverride Sub SetDataSource(source As Object)

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

End Namespace

Namespace DevExpress.XtraGrid.Views.Grid

    Public Class GridOptionsView
        Public Property RowAutoHeight As Boolean
        Public Property ShowIndicator As Boolean = True
    End Class

    Public Class GridOptionsBehavior
        Public Property Editable As Boolean = True
    End Class

    Public Class GridViewAppearances
        Public ReadOnly Property Row As New AppearanceObject
    End Class

    ''' <summary>
    ''' Rows are those of a DataView of the bound table (sorted by SortInfo, filtered by ActiveFilterCriteria); a row
    ''' handle is an index into it, as the DataGridView shows it. The focused row is kept here, so it holds while the
    ''' grid is not shown and when a new DataSource comes (moved to the last row if it is out of range then).
    ''' </summary>
    Public Class GridView
        Inherits BaseView

        Private _view As DataView
        Private _filter As CriteriaOperator
        Private _focusedRow As Integer
        Private _focusedColumn As GridColumn
        Private _editor, _oldEditor As ComboBoxEdit
        Private _editRow As Integer
        Private _editColumn As GridColumn
        Private _editText As String
        Private _syncing As Boolean
        Private Shared ReadOnly NoPicture As New Bitmap(1, 1)

        Public Sub New()
            Columns = New GridColumnCollection(Me)
        End Sub

        Public ReadOnly Property Columns As GridColumnCollection
        Public ReadOnly Property SortInfo As New List(Of GridColumnSortInfo)
        Public ReadOnly Property Appearance As New GridViewAppearances
        Public ReadOnly Property OptionsView As New GridOptionsView
        Public ReadOnly Property OptionsBehavior As New GridOptionsBehavior

        Private ReadOnly Property Grid As DataGridView
            Get
                Return GridControl?.Grid
            End Get
        End Property

        Public ReadOnly Property RowCount As Integer
            Get
                Return If(_view Is Nothing, 0, _view.Count)
            End Get
        End Property

        Public Function GetRowCellValue(rowHandle As Integer, fieldName As String) As Object
            If _view Is Nothing OrElse rowHandle < 0 OrElse rowHandle >= _view.Count OrElse Not _view.Table.Columns.Contains(fieldName) Then Return Nothing
            Return _view(rowHandle).Row(fieldName)
        End Function

        Public Sub SetRowCellValue(rowHandle As Integer, fieldName As String, value As Object)
            If _view Is Nothing OrElse rowHandle < 0 OrElse rowHandle >= _view.Count OrElse Not _view.Table.Columns.Contains(fieldName) Then Return
            _view(rowHandle).Row(fieldName) = If(value, DBNull.Value)
        End Sub

        Public Function GetFocusedRowCellValue(fieldName As String) As Object
            Return GetRowCellValue(_focusedRow, fieldName)
        End Function

        Public Property FocusedRowHandle As Integer
            Get
                Return _focusedRow
            End Get
            Set(value As Integer)
                If value <> _focusedRow Then HideEditor()
                _focusedRow = value
                SyncCurrentCell()
            End Set
        End Property

        Public Property FocusedColumn As GridColumn
            Get
                Return _focusedColumn
            End Get
            Set(value As GridColumn)
                If value IsNot _focusedColumn Then HideEditor()
                _focusedColumn = value
                SyncCurrentCell()
            End Set
        End Property

        Public Property ActiveFilterCriteria As CriteriaOperator
            Get
                Return _filter
            End Get
            Set(value As CriteriaOperator)
                _filter = value
                If _view Is Nothing Then Return
                HideEditor()
                _syncing = True
                _view.RowFilter = If(value Is Nothing, "", value.ToString())
                _syncing = False
                SyncCurrentCell()
            End Set
        End Property

        ''' <summary>The open in-place editor of a combo cell, or Nothing.</summary>
        Public ReadOnly Property ActiveEditor As ComboBoxEdit
            Get
                Return _editor
            End Get
        End Property

        ''' <summary>Opens the in-place editor on the focused row's focused column when it is an editable combo.</summary>
        Public Sub ShowEditor()
            Dim col = _focusedColumn
            Dim item = TryCast(col?.ColumnEdit, RepositoryItemComboBox)
            Dim index = ColumnIndex(col)
            If item Is Nothing OrElse index < 0 OrElse Not IsEditable(col) OrElse _focusedRow < 0 OrElse _focusedRow >= RowCount Then Return
            HideEditor()
            _oldEditor?.Dispose()
            _oldEditor = Nothing
            Dim ed As New ComboBoxEdit(item)
            ed.EditValue = GetRowCellValue(_focusedRow, col.FieldName)
            If _focusedRow < Grid.Rows.Count Then ed.Bounds = Grid.GetCellDisplayRectangle(index, _focusedRow, False)
            AddHandler ed.SelectedIndexChanged, Sub(s, e) EditorChanged(ed)
            ' In Buffered mode the change is raised only on a new selection, on Enter or on
            ' leaving the editor, not after a pause in typing as in DevExpress.
            AddHandler ed.TextChanged, Sub(s, e) If item.EditValueChangedFiringMode = EditValueChangedFiringMode.Default Then EditorChanged(ed)
            AddHandler ed.KeyDown, Sub(s, e) If e.KeyCode = Keys.Enter Then EditorChanged(ed)
            AddHandler ed.Leave, Sub(s, e) EditorChanged(ed)
            _editor = ed
            _editRow = _focusedRow
            _editColumn = col
            _editText = Convert.ToString(ed.EditValue)
            Grid.Controls.Add(ed)
            ed.Focus()
        End Sub

        ''' <summary>
        ''' Writes the in-place editor's value into its row, inside the row's edit: as in the real grid, the row stays
        ''' where it is, even when it no longer matches the filter or sort, until the rows are reloaded.
        ''' </summary>
        Public Sub PostEditor()
            If _editor Is Nothing OrElse _editRow >= RowCount Then Return
            _view(_editRow).BeginEdit()
            _view(_editRow)(_editColumn.FieldName) = If(_editor.EditValue, DBNull.Value)
        End Sub

        Private Sub EditorChanged(ed As ComboBoxEdit)
            If ed IsNot _editor OrElse Convert.ToString(ed.EditValue) = _editText Then Return
            _editText = Convert.ToString(ed.EditValue)
            ed.Properties.RaiseEditValueChanged(ed)
        End Sub

        ''' <summary>
        ''' The editor's value is dropped, not posted, when the focus moves, the filter changes or
        ''' the layout is rebuilt. Only PostEditor writes it to the row, whereas DevExpress posts
        ''' the value when the focused cell changes.
        ''' </summary>
        Private Sub HideEditor()
            If _editor Is Nothing Then Return
            _oldEditor = _editor
            _editor = Nothing
            _oldEditor.Visible = False
        End Sub

        Private Function IsEditable(col As GridColumn) As Boolean
            Return OptionsBehavior.Editable AndAlso col.OptionsColumn.AllowEdit AndAlso Not col.OptionsColumn.ReadOnly AndAlso
                Not (col.ColumnEdit IsNot Nothing AndAlso col.ColumnEdit.ReadOnly)
        End Function

        Private Function ColumnIndex(col As GridColumn) As Integer
            If Grid Is Nothing OrElse col Is Nothing Then Return -1
            For i = 0 To Grid.Columns.Count - 1
                If Grid.Columns(i).Tag Is col Then Return i
            Next
            Return -1
        End Function

        Friend Overrides Sub SetDataSource(source As Object)
            If TypeOf source Is BindingSource Then source = CType(source, BindingSource).List
            ' Only a DataTable, a DataView or a BindingSource over one binds here. Any other list
            ' leaves the view with no rows, while DevExpress binds any IList.
            Dim table = If(TypeOf source Is DataView, CType(source, DataView).Table, TryCast(source, DataTable))
            _view = If(table Is Nothing, Nothing, New DataView(table))
            If _view IsNot Nothing Then
                If Columns.Count = 0 Then
                    For Each c As DataColumn In table.Columns
                        Columns.Add(New GridColumn With {.FieldName = c.ColumnName, .Name = c.ColumnName, .Caption = c.ColumnName, .Visible = True, .VisibleIndex = c.Ordinal})
                    Next
                End If
                ' The sort is built only here, so SortInfo changes made after binding take effect
                ' at the next DataSource; DevExpress re-sorts at once. For example, entries for
                ' Name descending and for Date with no order give "[Name] DESC".
                _view.Sort = String.Join(", ", From s In SortInfo Where s.SortOrder <> ColumnSortOrder.None AndAlso table.Columns.Contains(s.Column.FieldName)
                                               Select "[" & s.Column.FieldName & "]" & If(s.SortOrder = ColumnSortOrder.Descending, " DESC", ""))
                _view.RowFilter = If(_filter Is Nothing, "", _filter.ToString())
                ' Out-of-range focus is clamped: with 3 rows a focus of 5 becomes 2, and with no
                ' rows it becomes 0 (Max(0, -1)) rather than the invalid handle DevExpress uses.
                ' GetFocusedRowCellValue still gives Nothing in that case.
                _focusedRow = Math.Max(0, Math.Min(_focusedRow, _view.Count - 1))
            End If
            LayoutChanged()
        End Sub

        ''' <summary>Builds the grid's columns from the visible GridColumns in VisibleIndex order and binds the rows.</summary>
        Friend Sub LayoutChanged()
            HideEditor()
            If Grid Is Nothing OrElse _view Is Nothing Then Return
            _syncing = True
            Grid.DataSource = Nothing
            Grid.Columns.Clear()
            Grid.ReadOnly = Not OptionsBehavior.Editable
            Grid.RowHeadersVisible = OptionsView.ShowIndicator
            Grid.AutoSizeRowsMode = If(OptionsView.RowAutoHeight, DataGridViewAutoSizeRowsMode.AllCells, DataGridViewAutoSizeRowsMode.None)
            ' A visible column whose VisibleIndex is below 0 is still shown, after the others. In
            ' DevExpress, a VisibleIndex of -1 hides a column, and Visible and VisibleIndex change
            ' together.
            For Each col In Columns.Where(Function(c) c.Visible).OrderBy(Function(c) If(c.VisibleIndex < 0, Integer.MaxValue, c.VisibleIndex))
                Grid.Columns.Add(MakeColumn(col))
            Next
            Grid.DataSource = _view
            _syncing = False
            SyncCurrentCell()
        End Sub

        Private Function MakeColumn(col As GridColumn) As DataGridViewColumn
            Dim dc As DataGridViewColumn
            Dim buttons = TryCast(col.ColumnEdit, RepositoryItemButtonEdit)
            If buttons IsNot Nothing AndAlso Not TypeOf buttons Is RepositoryItemComboBox Then
                Dim caption = If(buttons.Buttons.Count > 0, buttons.Buttons(0).Caption, "")
                dc = New DataGridViewButtonColumn With {.Text = If(String.IsNullOrEmpty(caption), col.Caption, caption), .UseColumnTextForButtonValue = True}
            ElseIf _view.Table.Columns.Contains(col.FieldName) AndAlso _view.Table.Columns(col.FieldName).DataType Is GetType(Byte()) Then
                dc = New DataGridViewImageColumn With {.ImageLayout = DataGridViewImageCellLayout.Zoom}
            Else
                dc = New DataGridViewTextBoxColumn With {.DataPropertyName = col.FieldName}
            End If
            dc.Name = If(col.Name, col.FieldName)
            dc.HeaderText = col.Caption
            dc.Tag = col
            dc.FillWeight = If(col.Width > 0, col.Width, 75)
            dc.ReadOnly = Not IsEditable(col) OrElse TypeOf col.ColumnEdit Is RepositoryItemComboBox
            If col.AppearanceCell.Options.UseBackColor Then dc.DefaultCellStyle.BackColor = col.AppearanceCell.BackColor
            If TypeOf col.ColumnEdit Is RepositoryItemMemoEdit OrElse col.AppearanceCell.TextOptions.WordWrap = WordWrap.Wrap OrElse
                Appearance.Row.TextOptions.WordWrap = WordWrap.Wrap Then dc.DefaultCellStyle.WrapMode = DataGridViewTriState.True
            Return dc
        End Function

        ''' <summary>Shows the focused row as the grid's current cell.</summary>
        Private Sub SyncCurrentCell()
            If Grid Is Nothing OrElse _focusedRow < 0 OrElse _focusedRow >= Grid.Rows.Count OrElse Grid.Columns.Count = 0 Then Return
            _syncing = True
            Grid.CurrentCell = Grid(Math.Max(ColumnIndex(_focusedColumn), 0), _focusedRow)
            _syncing = False
        End Sub

        Friend Overrides Sub Attach(grid As DataGridView)
            AddHandler grid.CellMouseDown, Sub(s, e) If e.RowIndex >= 0 AndAlso e.ColumnIndex >= 0 Then FocusCell(e.RowIndex, e.ColumnIndex)
            AddHandler grid.CellClick, AddressOf CellClick
            AddHandler grid.CellContentClick, AddressOf CellContentClick
            AddHandler grid.CurrentCellChanged, AddressOf CurrentCellChanged
            AddHandler grid.DataBindingComplete, AddressOf DataBindingComplete
            AddHandler grid.Scroll, Sub(s, e) If _editor IsNot Nothing Then _editor.Bounds = grid.GetCellDisplayRectangle(ColumnIndex(_editColumn), _editRow, False)
        End Sub

        ''' <summary>Fills the unbound picture columns (byte() fields, e.g. a logo), empty where the bytes are no picture.</summary>
        Private Sub DataBindingComplete(sender As Object, e As EventArgs)
            For Each dc In Grid.Columns.OfType(Of DataGridViewImageColumn)()
                For i = 0 To Grid.Rows.Count - 1
                    Dim bytes = TryCast(GetRowCellValue(i, CType(dc.Tag, GridColumn).FieldName), Byte())
                    Grid(dc.Index, i).Value = NoPicture
                    Try
                        If bytes IsNot Nothing Then Grid(dc.Index, i).Value = Image.FromStream(New IO.MemoryStream(bytes))
                    Catch ex As ArgumentException
                    End Try
                Next
            Next
            SyncCurrentCell()
        End Sub

        Private Sub FocusCell(row As Integer, column As Integer)
            Dim col = TryCast(Grid.Columns(column).Tag, GridColumn)
            If row <> _focusedRow OrElse col IsNot _focusedColumn Then HideEditor()
            _focusedRow = row
            _focusedColumn = col
        End Sub

        Private Sub CurrentCellChanged(sender As Object, e As EventArgs)
            If Not _syncing AndAlso Grid.Focused AndAlso Grid.CurrentCell IsNot Nothing Then FocusCell(Grid.CurrentCell.RowIndex, Grid.CurrentCell.ColumnIndex)
        End Sub

        Private Sub CellClick(sender As Object, e As DataGridViewCellEventArgs)
            If e.RowIndex < 0 OrElse e.ColumnIndex < 0 Then Return
            FocusCell(e.RowIndex, e.ColumnIndex)
            If TypeOf _focusedColumn?.ColumnEdit Is RepositoryItemComboBox Then ShowEditor()
        End Sub

        ''' <summary>A click on a button cell focuses its row and raises the item's ButtonClick.</summary>
        Private Sub CellContentClick(sender As Object, e As DataGridViewCellEventArgs)
            ' Button cells raise ButtonClick even when the view or column is not editable; the
            ' repository item is the sender, and the first button is always passed. In DevExpress
            ' the click comes from the open in-place editor, which is the sender, so it needs an
            ' editable column.
            If e.RowIndex < 0 OrElse e.ColumnIndex < 0 OrElse Not TypeOf Grid.Columns(e.ColumnIndex) Is DataGridViewButtonColumn Then Return
            FocusCell(e.RowIndex, e.ColumnIndex)
            SyncCurrentCell()
            Dim item = CType(_focusedColumn.ColumnEdit, RepositoryItemButtonEdit)
            item.RaiseButtonClick(New ButtonPressedEventArgs(If(item.Buttons.Count > 0, item.Buttons(0), Nothing)))
        End Sub
    End Class

End Namespace

Namespace DevExpress.XtraGrid.Columns

    Public Class OptionsColumn
        Public Property AllowEdit As Boolean = True
        Public Property [ReadOnly] As Boolean
    End Class

    Public Class OptionsColumnFilter
        Public Property AllowAutoFilter As Boolean = True
        Public Property AllowFilter As Boolean = True
    End Class

    Public Class GridColumn
        Private _visible As Boolean
        Private _visibleIndex As Integer = -1
        Friend View As GridView

        Public Property Caption As String = ""
        Public Property FieldName As String = ""
        Public Property Name As String
        Public Property Width As Integer
        Public Property ColumnEdit As RepositoryItem
        Public ReadOnly Property OptionsColumn As New OptionsColumn
        Public ReadOnly Property OptionsFilter As New OptionsColumnFilter
        Public ReadOnly Property AppearanceCell As New AppearanceObject
        Public ReadOnly Property DisplayFormat As New FormatInfo

        ''' <summary>Shows or hides the column at once.</summary>
        Public Property Visible As Boolean
            Get
                Return _visible
            End Get
            Set(value As Boolean)
                _visible = value
                View?.LayoutChanged()
            End Set
        End Property

        Public Property VisibleIndex As Integer
            Get
                Return _visibleIndex
            End Get
            Set(value As Integer)
                _visibleIndex = value
                View?.LayoutChanged()
            End Set
        End Property
    End Class

    Public Class GridColumnCollection
        Inherits Collection(Of GridColumn)

        Private ReadOnly _view As GridView

        Friend Sub New(view As GridView)
            _view = view
        End Sub

        ''' <summary>The column with this FieldName, else with this Name, else Nothing.</summary>
        Default Public Overloads ReadOnly Property Item(fieldName As String) As GridColumn
            Get
                Return If(Me.FirstOrDefault(Function(c) c.FieldName = fieldName), Me.FirstOrDefault(Function(c) c.Name = fieldName))
            End Get
        End Property

        Public Sub AddRange(columns As GridColumn())
            For Each c In columns
                Add(c)
            Next
            _view.LayoutChanged()
        End Sub

        ''' <summary>
        ''' A single Add does not rebuild the layout, only AddRange does, so a column added alone
        ''' appears at the next LayoutChanged. DevExpress shows it at once.
        ''' </summary>
        Protected Overrides Sub InsertItem(index As Integer, item As GridColumn)
            item.View = _view
            MyBase.InsertItem(index, item)
        End Sub
    End Class

    Public Class GridColumnSortInfo
        Public Sub New(column As GridColumn, sortOrder As ColumnSortOrder)
            Me.Column = column
            Me.SortOrder = sortOrder
        End Sub
        Public ReadOnly Property Column As GridColumn
        Public ReadOnly Property SortOrder As ColumnSortOrder
    End Class

End Namespace
