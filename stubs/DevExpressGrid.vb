' Stand-in for the DevExpress grid (XtraGrid: GridControl, GridView, GridColumn and what hangs off
' them), written for NorsaTor from the way its forms call them. The GridView keeps the rows: the
' DataView of the bound DataTable, a focused row, a pending new row, cell values and the view's
' events. The GridControl hosts a DataGridView that shows the view's visible columns and lets the
' user move, edit cells (with the column's repository editor) and press a ButtonEdit cell's button.
Imports System.ComponentModel
Imports DevExpress.Data
Imports DevExpress.Utils
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid

Namespace DevExpress.XtraGrid
    Public Class GridControl
        Inherits UserControl
        Implements ISupportInitialize
        Private Const ButtonWidth As Integer = 18
        Private WithEvents mGrid As New DataGridView
        Private mView As BaseView
        Private mSource As Object
        Private mInit, mSync As Boolean
        Private mInEdit As Integer
        Private mFocusQueued As Boolean

        Public Sub New()
            mGrid.Dock = DockStyle.Fill
            mGrid.AllowUserToAddRows = False
            mGrid.AllowUserToDeleteRows = False
            mGrid.MultiSelect = False
            mGrid.BackgroundColor = SystemColors.Window
            Controls.Add(mGrid)
        End Sub

        Public ReadOnly Property ViewCollection As New ItemCollection(Of BaseView)
        Public ReadOnly Property RepositoryItems As New ItemCollection(Of RepositoryItem)
        Public ReadOnly Property EmbeddedNavigator As New XtraEditors.ControlNavigator
        Public ReadOnly Property LookAndFeel As New Global.DevExpress.LookAndFeel.UserLookAndFeel

        ' A DataTable, a DataView or a DataSet (its first table).
        Public Property DataSource As Object
            Get
                Return mSource
            End Get
            Set(ByVal value As Object)
                mSource = value
                If View IsNot Nothing Then View.SetSource(value)
            End Set
        End Property

        Public Property MainView As BaseView
            Get
                Return mView
            End Get
            Set(ByVal value As BaseView)
                mView = value
                If value Is Nothing Then Return
                value.GridControl = Me
                If View IsNot Nothing Then View.SetSource(mSource)
            End Set
        End Property

        Private ReadOnly Property View As ColumnView
            Get
                Return TryCast(mView, ColumnView)
            End Get
        End Property

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
            mInit = True
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            mInit = False
            Rebuild()
        End Sub

        ' Makes the DataGridView's columns from the view's visible columns, then its rows.
        Friend Sub Rebuild()
            If mInit Then Return
            Dim v = View
            mSync = True
            Try
                mGrid.CancelEdit()
                mGrid.Rows.Clear()
                mGrid.Columns.Clear()
                If v Is Nothing Then Return
                Dim table = If(v.DataView Is Nothing, Nothing, v.DataView.Table)
                For Each c In v.Columns.Where(Function(x) x.Visible).OrderBy(Function(x) If(x.VisibleIndex < 0, Integer.MaxValue, x.VisibleIndex))
                    Dim dc As DataGridViewColumn
                    If TypeOf c.ColumnEdit Is RepositoryItemCheckEdit Then
                        dc = New DataGridViewCheckBoxColumn()
                    ElseIf TypeOf c.ColumnEdit Is RepositoryItemComboBox Then
                        Dim cb As New DataGridViewComboBoxColumn With {.DisplayStyleForCurrentCellOnly = True}
                        For Each item In CType(c.ColumnEdit, RepositoryItemComboBox).Items
                            cb.Items.Add(item)
                        Next
                        dc = cb
                    Else
                        dc = New DataGridViewTextBoxColumn()
                        If table IsNot Nothing AndAlso table.Columns.Contains(c.FieldName) Then dc.ValueType = table.Columns(c.FieldName).DataType
                    End If
                    dc.Tag = c
                    dc.Name = c.Name
                    dc.HeaderText = If(String.IsNullOrEmpty(c.Caption), c.FieldName, c.Caption)
                    If c.Width > 0 Then dc.Width = c.Width
                    dc.ReadOnly = Not c.OptionsColumn.AllowEdit OrElse c.OptionsColumn.ReadOnly
                    ' Headers neither sort on a click nor can be dragged to reorder columns, while
                    ' a DevExpress GridView allows both by default.
                    dc.SortMode = DataGridViewColumnSortMode.NotSortable
                    Dim fmt = c.DisplayFormat
                    If fmt.FormatString = "" AndAlso TypeOf c.ColumnEdit Is RepositoryItemTextEdit Then fmt = CType(c.ColumnEdit, RepositoryItemTextEdit).DisplayFormat
                    dc.DefaultCellStyle.Format = fmt.CellFormat
                    If fmt.FormatType = FormatType.Numeric Then dc.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                    mGrid.Columns.Add(dc)
                Next
                Dim gv = TryCast(v, GridView)
                If gv IsNot Nothing Then
                    mGrid.RowHeadersVisible = gv.OptionsView.ShowIndicator
                    mGrid.AllowUserToResizeColumns = gv.OptionsCustomization.AllowColumnResizing
                    Look(mGrid.DefaultCellStyle, gv.Appearance.Row, False)
                    If gv.OptionsView.EnableAppearanceEvenRow Then Look(mGrid.RowsDefaultCellStyle, gv.Appearance.EvenRow, False)
                    If gv.OptionsView.EnableAppearanceOddRow Then Look(mGrid.AlternatingRowsDefaultCellStyle, gv.Appearance.OddRow, False)
                    Look(mGrid.DefaultCellStyle, gv.Appearance.FocusedRow, True)
                    Look(mGrid.ColumnHeadersDefaultCellStyle, gv.Appearance.HeaderPanel, False)
                End If
            Finally
                mSync = False
            End Try
            FillRows()
        End Sub

        ''' <summary>
        ''' Only back color, fore color and font are carried over, and only from the row, even row,
        ''' odd row, focused row and header panel appearances; DevExpress also draws the other
        ''' appearances, BackColor2, gradients and border colors.
        ''' </summary>
        Private Shared Sub Look(ByVal st As DataGridViewCellStyle, ByVal a As AppearanceObject, ByVal selected As Boolean)
            If a.Options.UseBackColor AndAlso Not a.BackColor.IsEmpty Then If selected Then st.SelectionBackColor = a.BackColor Else st.BackColor = a.BackColor
            If a.Options.UseForeColor AndAlso Not a.ForeColor.IsEmpty Then If selected Then st.SelectionForeColor = a.ForeColor Else st.ForeColor = a.ForeColor
            If a.Options.UseFont AndAlso a.Font IsNot Nothing Then st.Font = a.Font
        End Sub

        ' Brings the shown rows in line with the view's rows, refilling from row first on. A change
        ' in the number of rows made while the DataGridView commits a cell waits until that is over.
        Friend Sub FillRows(Optional ByVal first As Integer = 0)
            If mInit Then Return
            Dim n = If(View Is Nothing OrElse mGrid.Columns.Count = 0, 0, View.RowCount)
            If mGrid.Rows.Count <> n Then
                If mInEdit > 0 Then
                    If IsHandleCreated Then BeginInvoke(New MethodInvoker(Sub() FillRows()))
                    n = Math.Min(n, mGrid.Rows.Count)
                Else
                    mSync = True
                    Try
                        mGrid.CancelEdit()
                        Do While mGrid.Rows.Count > n
                            mGrid.Rows.RemoveAt(mGrid.Rows.Count - 1)
                        Loop
                        Dim added As New List(Of DataGridViewRow)
                        For r = mGrid.Rows.Count To n - 1
                            Dim row As New DataGridViewRow
                            row.CreateCells(mGrid, mGrid.Columns.Cast(Of DataGridViewColumn).Select(Function(dc) CellValue(dc, r)).ToArray())
                            added.Add(row)
                        Next
                        mGrid.Rows.AddRange(added.ToArray())
                    Finally
                        mSync = False
                    End Try
                End If
            End If
            For r = Math.Max(0, first) To n - 1
                FillRow(r)
            Next
            ShowFocus()
        End Sub

        Friend Sub FillRow(ByVal r As Integer)
            If mInit OrElse View Is Nothing OrElse r < 0 OrElse r >= mGrid.Rows.Count Then Return
            Dim was = mSync
            mSync = True
            Try
                For Each dc As DataGridViewColumn In mGrid.Columns
                    Dim value = CellValue(dc, r)
                    Dim cell = mGrid.Rows(r).Cells(dc.Index)
                    If Not Object.Equals(cell.Value, value) Then cell.Value = value
                Next
            Finally
                mSync = was
            End Try
        End Sub

        ' Row r's value for a shown column: a check box's True/False, a combo text joins its list.
        Private Function CellValue(ByVal dc As DataGridViewColumn, ByVal r As Integer) As Object
            Dim c = CType(dc.Tag, GridColumn)
            Dim value = View.GetRowCellValue(r, c)
            If IsDBNull(value) Then value = Nothing
            Dim chk = TryCast(c.ColumnEdit, RepositoryItemCheckEdit)
            If chk IsNot Nothing Then value = value IsNot Nothing AndAlso value.ToString().Trim() = CStr(chk.ValueChecked).Trim()
            Dim cb = TryCast(dc, DataGridViewComboBoxColumn)
            If cb IsNot Nothing AndAlso value IsNot Nothing AndAlso Not cb.Items.Contains(value) Then cb.Items.Add(value)
            Return value
        End Function

        ' The view's focused row moved: the DataGridView follows once the code's run is over (a loop
        ' of MoveNext calls need not scroll the grid at every step).
        Friend Sub FocusMoved()
            If mFocusQueued OrElse Not IsHandleCreated Then Return
            mFocusQueued = True
            BeginInvoke(New MethodInvoker(Sub()
                                              mFocusQueued = False
                                              ShowFocus()
                                          End Sub))
        End Sub

        ' Shows the view's focused row as the DataGridView's current row.
        Friend Sub ShowFocus()
            Dim r = If(View Is Nothing, -1, View.FocusedRowHandle)
            If mInit OrElse r < 0 OrElse r >= mGrid.Rows.Count OrElse mGrid.Columns.Count = 0 Then Return
            If mGrid.CurrentCell IsNot Nothing AndAlso mGrid.CurrentCell.RowIndex = r Then Return
            If mGrid.IsCurrentCellInEditMode AndAlso mInEdit = 0 Then mGrid.EndEdit()
            mSync = True
            Try
                mGrid.CurrentCell = mGrid.Rows(r).Cells(If(mGrid.CurrentCell Is Nothing, 0, mGrid.CurrentCell.ColumnIndex))
            Catch ex As InvalidOperationException
                ' The DataGridView refuses while it cannot move; the view keeps its row all the same.
            Finally
                mSync = False
            End Try
        End Sub

        Private Function ColumnAt(ByVal index As Integer) As GridColumn
            Return If(index < 0, Nothing, CType(mGrid.Columns(index).Tag, GridColumn))
        End Function

        ' The column's ButtonEdit (not a calc, date or combo editor), if it has one.
        Private Function ButtonEditAt(ByVal index As Integer) As RepositoryItemButtonEdit
            Dim c = ColumnAt(index)
            If c Is Nothing OrElse c.ColumnEdit Is Nothing OrElse c.ColumnEdit.GetType() IsNot GetType(RepositoryItemButtonEdit) Then Return Nothing
            Return CType(c.ColumnEdit, RepositoryItemButtonEdit)
        End Function

        Private Sub mGrid_HandleCreated(ByVal sender As Object, ByVal e As EventArgs) Handles mGrid.HandleCreated
            ShowFocus()
        End Sub

        Private Sub mGrid_CurrentCellChanged(ByVal sender As Object, ByVal e As EventArgs) Handles mGrid.CurrentCellChanged
            If mSync OrElse View Is Nothing OrElse mGrid.CurrentCell Is Nothing OrElse Not mGrid.ContainsFocus Then Return
            View.MoveTo(mGrid.CurrentCell.RowIndex)
        End Sub

        Private Sub mGrid_CellValueChanged(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles mGrid.CellValueChanged
            If mSync OrElse View Is Nothing OrElse e.RowIndex < 0 OrElse e.RowIndex >= View.RowCount Then Return
            Dim c = ColumnAt(e.ColumnIndex)
            Dim value = mGrid.Rows(e.RowIndex).Cells(e.ColumnIndex).Value
            Dim chk = TryCast(c.ColumnEdit, RepositoryItemCheckEdit)
            If chk IsNot Nothing Then value = If(CBool(If(value, False)), chk.ValueChecked, chk.ValueUnchecked)
            mInEdit += 1
            Try
                View.MoveTo(e.RowIndex)
                View.SetRowCellValue(e.RowIndex, c, value)
            Finally
                mInEdit -= 1
            End Try
        End Sub

        ' Check boxes and combo lists hand their value over at once, not when the cell is left.
        Private Sub mGrid_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As EventArgs) Handles mGrid.CurrentCellDirtyStateChanged
            If mGrid.IsCurrentCellDirty AndAlso (TypeOf mGrid.CurrentCell Is DataGridViewCheckBoxCell OrElse TypeOf mGrid.CurrentCell Is DataGridViewComboBoxCell) Then
                mGrid.CommitEdit(DataGridViewDataErrorContexts.Commit)
            End If
        End Sub

        ' A typed combo text that is not in the list joins it, as a free-text combo allows.
        Private Sub mGrid_CellValidating(ByVal sender As Object, ByVal e As DataGridViewCellValidatingEventArgs) Handles mGrid.CellValidating
            Dim cb = TryCast(mGrid.Columns(e.ColumnIndex), DataGridViewComboBoxColumn)
            If cb IsNot Nothing AndAlso e.FormattedValue IsNot Nothing AndAlso e.FormattedValue.ToString() <> "" AndAlso Not cb.Items.Contains(e.FormattedValue) Then cb.Items.Add(e.FormattedValue)
        End Sub

        Private Sub mGrid_DataError(ByVal sender As Object, ByVal e As DataGridViewDataErrorEventArgs) Handles mGrid.DataError
            e.ThrowException = False
        End Sub

        Private Sub mGrid_EditingControlShowing(ByVal sender As Object, ByVal e As DataGridViewEditingControlShowingEventArgs) Handles mGrid.EditingControlShowing
            Dim item = TryCast(ColumnAt(mGrid.CurrentCell.ColumnIndex).ColumnEdit, RepositoryItemTextEdit)
            If TypeOf e.Control Is TextBox AndAlso item IsNot Nothing Then CType(e.Control, TextBox).CharacterCasing = item.CharacterCasing
            If TypeOf e.Control Is ComboBox Then CType(e.Control, ComboBox).DropDownStyle = ComboBoxStyle.DropDown
        End Sub

        ' Every key pressed in the grid or in its cell editor comes here once: Ctrl+Enter presses a
        ' ButtonEdit cell's button, other keys go to the view's and then the control's KeyDown.
        Protected Overrides Function ProcessCmdKey(ByRef msg As Message, ByVal keyData As Keys) As Boolean
            Dim be = If(mGrid.CurrentCell Is Nothing, Nothing, ButtonEditAt(mGrid.CurrentCell.ColumnIndex))
            If keyData = (Keys.Control Or Keys.Enter) AndAlso be IsNot Nothing Then
                be.PerformClick()
                Return True
            End If
            Dim e As New KeyEventArgs(keyData)
            If mView IsNot Nothing Then mView.RaiseKeyDown(e)
            If Not e.Handled Then OnKeyDown(e)
            Return e.Handled OrElse MyBase.ProcessCmdKey(msg, keyData)
        End Function

        Private Sub mGrid_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mGrid.Click
            If mView IsNot Nothing Then mView.PerformClick()
        End Sub

        Private Sub mGrid_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles mGrid.DoubleClick
            If mView IsNot Nothing Then mView.PerformDoubleClick()
        End Sub

        Protected Overrides Sub OnEnter(ByVal e As EventArgs)
            MyBase.OnEnter(e)
            ShowFocus()
            If mView IsNot Nothing Then mView.RaiseFocus(True)
        End Sub

        Protected Overrides Sub OnLeave(ByVal e As EventArgs)
            MyBase.OnLeave(e)
            If mView IsNot Nothing Then mView.RaiseFocus(False)
        End Sub

        ' A ButtonEdit cell shows a button at its right; pressing it raises the item's ButtonClick.
        Private Sub mGrid_CellPainting(ByVal sender As Object, ByVal e As DataGridViewCellPaintingEventArgs) Handles mGrid.CellPainting
            If e.RowIndex < 0 OrElse ButtonEditAt(e.ColumnIndex) Is Nothing Then Return
            e.Paint(e.ClipBounds, DataGridViewPaintParts.All)
            Dim b As New Rectangle(e.CellBounds.Right - ButtonWidth, e.CellBounds.Top + 1, ButtonWidth - 1, e.CellBounds.Height - 3)
            ControlPaint.DrawButton(e.Graphics, b, ButtonState.Normal)
            TextRenderer.DrawText(e.Graphics, "...", mGrid.Font, b, SystemColors.ControlText)
            e.Handled = True
        End Sub

        Private Sub mGrid_MouseClick(ByVal sender As Object, ByVal e As MouseEventArgs) Handles mGrid.MouseClick
            Dim hit = mGrid.HitTest(e.X, e.Y)
            Dim be = ButtonEditAt(hit.ColumnIndex)
            If be Is Nothing OrElse hit.RowIndex < 0 Then Return
            If e.X < mGrid.GetCellDisplayRectangle(hit.ColumnIndex, hit.RowIndex, False).Right - ButtonWidth Then Return
            View.MoveTo(hit.RowIndex)
            be.PerformClick()
        End Sub
    End Class

    ' A column's total: SummaryValue adds up the column's cells over the view's rows.
    Public Class GridColumnSummaryItem
        Friend Column As GridColumn
        Public Property FieldName As String = ""
        Public Property SummaryType As SummaryItemType

        Public ReadOnly Property SummaryValue As Object
            Get
                ' Only Sum is worked out, at each read, and no footer is drawn, whereas DevExpress
                ' can show a column's summary in the view footer.
                If SummaryType <> SummaryItemType.Sum OrElse Column.View Is Nothing Then Return Nothing
                Dim total As Decimal = 0
                For r = 0 To Column.View.RowCount - 1
                    Dim x = Column.View.GetRowCellValue(r, If(FieldName = "", Column.FieldName, FieldName))
                    If IsNumeric(x) Then total += CDec(x)
                Next
                Return total
            End Get
        End Property
    End Class
End Namespace

Namespace DevExpress.XtraGrid.Columns
    Public Class OptionsColumn
        Public Property AllowEdit As Boolean = True
        Public Property AllowFocus As Boolean = True
        Public Property AllowMove As Boolean = True
        Public Property AllowSort As DefaultBoolean
        Public Property FixedWidth As Boolean
        Public Property [ReadOnly] As Boolean
    End Class

    Public Class OptionsColumnFilter
        Public Property AllowAutoFilter As Boolean = True
        Public Property AllowFilter As Boolean = True
    End Class

    Public Class GridColumn
        Inherits Component
        Public Sub New()
            SummaryItem = New GridColumnSummaryItem With {.Column = Me}
        End Sub
        Public Property Name As String = ""
        Public Property FieldName As String = ""
        Public Property Caption As String = ""
        Public Property Visible As Boolean
        Public Property VisibleIndex As Integer = -1
        Public Property Width As Integer
        Public Property ColumnEdit As RepositoryItem
        Public ReadOnly Property DisplayFormat As New FormatInfo
        Public ReadOnly Property OptionsColumn As New OptionsColumn
        Public ReadOnly Property OptionsFilter As New OptionsColumnFilter
        Public ReadOnly Property SummaryItem As GridColumnSummaryItem
        Public Property View As ColumnView
    End Class

    ' The view's columns; Columns("X") finds a column by its FieldName, else by its Name.
    Public Class GridColumnCollection
        Inherits ItemCollection(Of GridColumn)
        Private ReadOnly mView As ColumnView

        Friend Sub New(ByVal view As ColumnView)
            mView = view
        End Sub

        ''' <summary>
        ''' DevExpress's string indexer finds a column by FieldName only; this one also falls back
        ''' to a match on Name.
        ''' </summary>
        Default Public Overloads ReadOnly Property Item(ByVal fieldName As String) As GridColumn
            Get
                Return If(Me.FirstOrDefault(Function(c) String.Equals(c.FieldName, fieldName, StringComparison.OrdinalIgnoreCase)),
                          Me.FirstOrDefault(Function(c) String.Equals(c.Name, fieldName, StringComparison.OrdinalIgnoreCase)))
            End Get
        End Property

        Protected Overrides Sub InsertItem(ByVal index As Integer, ByVal item As GridColumn)
            item.View = mView
            MyBase.InsertItem(index, item)
        End Sub
    End Class
End Namespace

Namespace DevExpress.XtraGrid.Views.Base
    Public Class CellValueChangedEventArgs
        Inherits EventArgs
        Public Sub New(ByVal rowHandle As Integer, ByVal column As GridColumn, ByVal value As Object)
            Me.RowHandle = rowHandle
            Me.Column = column
            Me.Value = value
        End Sub
        Public ReadOnly Property RowHandle As Integer
        Public ReadOnly Property Column As GridColumn
        Public ReadOnly Property Value As Object
    End Class

    Public Delegate Sub CellValueChangedEventHandler(ByVal sender As Object, ByVal e As CellValueChangedEventArgs)

    Public Class ColumnViewAppearances
        Public ReadOnly Property ColumnFilterButton As New AppearanceObject
        Public ReadOnly Property ColumnFilterButtonActive As New AppearanceObject
        Public ReadOnly Property Empty As New AppearanceObject
        Public ReadOnly Property EvenRow As New AppearanceObject
        Public ReadOnly Property FilterCloseButton As New AppearanceObject
        Public ReadOnly Property FilterPanel As New AppearanceObject
        Public ReadOnly Property FixedLine As New AppearanceObject
        Public ReadOnly Property FocusedCell As New AppearanceObject
        Public ReadOnly Property FocusedRow As New AppearanceObject
        Public ReadOnly Property FooterPanel As New AppearanceObject
        Public ReadOnly Property GroupButton As New AppearanceObject
        Public ReadOnly Property GroupFooter As New AppearanceObject
        Public ReadOnly Property GroupPanel As New AppearanceObject
        Public ReadOnly Property GroupRow As New AppearanceObject
        Public ReadOnly Property HeaderPanel As New AppearanceObject
        Public ReadOnly Property HideSelectionRow As New AppearanceObject
        Public ReadOnly Property HorzLine As New AppearanceObject
        Public ReadOnly Property OddRow As New AppearanceObject
        Public ReadOnly Property Preview As New AppearanceObject
        Public ReadOnly Property Row As New AppearanceObject
        Public ReadOnly Property RowSeparator As New AppearanceObject
        Public ReadOnly Property SelectedRow As New AppearanceObject
        Public ReadOnly Property VertLine As New AppearanceObject
    End Class

    ' A view's events; PerformClick, PerformDoubleClick and PerformKeyDown raise them as the user's
    ' mouse and keys on the grid do (the GridControl calls them; a test may too).
    Public Class BaseView
        Inherits Component
        Implements ISupportInitialize
        Public Property Name As String = ""
        Public Property GridControl As Global.DevExpress.XtraGrid.GridControl
        Public Property PaintStyleName As String = ""
        Public Event Click As EventHandler
        Public Event DoubleClick As EventHandler
        Public Event GotFocus As EventHandler
        Public Event LostFocus As EventHandler
        Public Event KeyDown As KeyEventHandler

        ' The grid that shows this view, if it is that grid's MainView.
        Friend ReadOnly Property Shown As Global.DevExpress.XtraGrid.GridControl
            Get
                Return If(GridControl IsNot Nothing AndAlso GridControl.MainView Is Me, GridControl, Nothing)
            End Get
        End Property

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            If Shown IsNot Nothing Then Shown.Rebuild()
        End Sub

        Public Sub Focus()
            If GridControl IsNot Nothing Then GridControl.Focus()
        End Sub

        Public Sub PerformClick()
            RaiseEvent Click(Me, EventArgs.Empty)
        End Sub

        Public Sub PerformDoubleClick()
            RaiseEvent DoubleClick(Me, EventArgs.Empty)
        End Sub

        Public Sub PerformKeyDown(ByVal key As Keys)
            RaiseKeyDown(New KeyEventArgs(key))
        End Sub

        Friend Sub RaiseKeyDown(ByVal e As KeyEventArgs)
            RaiseEvent KeyDown(Me, e)
        End Sub

        Friend Sub RaiseFocus(ByVal gained As Boolean)
            If gained Then RaiseEvent GotFocus(Me, EventArgs.Empty) Else RaiseEvent LostFocus(Me, EventArgs.Empty)
        End Sub
    End Class

    Public Class ColumnViewOptionsBehavior
        Public Property AutoPopulateColumns As Boolean = True
    End Class

    ' The rows are the bound table's DataView (with no designed columns, one column per field). Row handles are DataView indexes; AddNewRow starts a
    ' pending new row (DataView.AddNew) that is kept once the focus leaves it or another row is
    ' added, and dropped if DeleteRow is given it. SetRowCellValue raises CellValueChanged.
    Public Class ColumnView
        Inherits BaseView
        Private Const NoRow As Integer = Integer.MinValue
        Private mList As DataView
        Private mPending As DataRowView
        Private mFocused As Integer = NoRow
        Private mAutoColumns As Boolean
        Public Event CellValueChanged As CellValueChangedEventHandler

        Public Sub New()
            Columns = New GridColumnCollection(Me)
        End Sub

        Public ReadOnly Property Columns As GridColumnCollection
        Public ReadOnly Property OptionsBehavior As New ColumnViewOptionsBehavior

        Friend ReadOnly Property DataView As DataView
            Get
                Return mList
            End Get
        End Property

        Friend Sub SetSource(ByVal source As Object)
            CommitPending()
            If mList IsNot Nothing Then RemoveHandler mList.ListChanged, AddressOf ListChanged
            If TypeOf source Is DataSet AndAlso CType(source, DataSet).Tables.Count > 0 Then source = CType(source, DataSet).Tables(0)
            If TypeOf source Is DataTable Then source = CType(source, DataTable).DefaultView
            mList = TryCast(source, DataView)
            If mList IsNot Nothing Then
                AddHandler mList.ListChanged, AddressOf ListChanged
                If mAutoColumns OrElse (Columns.Count = 0 AndAlso OptionsBehavior.AutoPopulateColumns) Then
                    Columns.Clear()
                    mAutoColumns = True
                    For Each dc As DataColumn In mList.Table.Columns
                        Columns.Add(New GridColumn With {.FieldName = dc.ColumnName, .Name = dc.ColumnName, .Visible = True})
                    Next
                End If
            End If
            mFocused = If(RowCount > 0, 0, NoRow)
            If Shown IsNot Nothing Then Shown.Rebuild()
        End Sub

        Private Sub ListChanged(ByVal sender As Object, ByVal e As ListChangedEventArgs)
            If RowCount = 0 Then
                mFocused = NoRow
            ElseIf mFocused < 0 OrElse e.ListChangedType = ListChangedType.Reset Then
                mFocused = 0
            ElseIf mFocused >= RowCount Then
                mFocused = RowCount - 1
            End If
            If Shown Is Nothing Then Return
            Select Case e.ListChangedType
                Case ListChangedType.ItemChanged : Shown.FillRow(e.NewIndex)
                Case ListChangedType.ItemAdded, ListChangedType.ItemDeleted : Shown.FillRows(e.NewIndex)
                Case Else : Shown.FillRows()
            End Select
        End Sub

        Private Sub CommitPending()
            If mPending Is Nothing Then Return
            Dim p = mPending
            mPending = Nothing
            p.EndEdit()
        End Sub

        Public ReadOnly Property RowCount As Integer
            Get
                Return If(mList Is Nothing, 0, mList.Count)
            End Get
        End Property

        Public Property FocusedRowHandle As Integer
            Get
                Return mFocused
            End Get
            Set(ByVal value As Integer)
                MoveTo(value)
            End Set
        End Property

        Friend Sub MoveTo(ByVal row As Integer)
            If RowCount = 0 Then
                mFocused = NoRow
                Return
            End If
            row = Math.Max(0, Math.Min(RowCount - 1, row))
            If row <> mFocused Then CommitPending()
            mFocused = row
            If Shown IsNot Nothing Then Shown.FocusMoved()
        End Sub

        Public Sub MoveFirst()
            MoveTo(0)
        End Sub

        Public ReadOnly Property IsFirstRow As Boolean
            Get
                Return mFocused = 0
            End Get
        End Property

        Public Sub MoveNext()
            MoveTo(If(mFocused < 0, 0, mFocused + 1))
        End Sub

        Public Sub MovePrev()
            MoveTo(If(mFocused < 0, 0, mFocused - 1))
        End Sub

        Public Sub MoveLast()
            MoveTo(RowCount - 1)
        End Sub

        Public Sub AddNewRow()
            If mList Is Nothing Then Return
            CommitPending()
            ' Here the new row's handle is its DataView index, whereas DevExpress gives the
            ' focused new row the handle GridControl.NewItemRowHandle.
            mPending = mList.AddNew()
            For i = mList.Count - 1 To 0 Step -1
                If mList(i).Row Is mPending.Row Then mFocused = i : Exit For
            Next
            If Shown IsNot Nothing Then Shown.FillRows(mFocused)
        End Sub

        Public Sub DeleteRow(ByVal rowHandle As Integer)
            If rowHandle < 0 OrElse rowHandle >= RowCount Then Return
            Dim drv = mList(rowHandle)
            If mPending IsNot Nothing AndAlso drv.Row Is mPending.Row Then
                mPending = Nothing
                drv.CancelEdit()
            Else
                CommitPending()
                drv.Row.Delete()
            End If
            MoveTo(Math.Min(mFocused, RowCount - 1))
        End Sub

        ' The totals are worked out when SummaryValue is read, so there is nothing to do here.
        Public Sub UpdateTotalSummary()
        End Sub

        ' The table's column for a field name or for a view column's name; Nothing if neither.
        Private Function FieldOf(ByVal name As String) As String
            If mList Is Nothing OrElse name Is Nothing Then Return Nothing
            If mList.Table.Columns.Contains(name) Then Return name
            Dim c = Columns(name)
            Return If(c IsNot Nothing AndAlso mList.Table.Columns.Contains(c.FieldName), c.FieldName, Nothing)
        End Function

        Public Function GetRowCellValue(ByVal rowHandle As Integer, ByVal fieldName As String) As Object
            Dim f = FieldOf(fieldName)
            If f Is Nothing OrElse rowHandle < 0 OrElse rowHandle >= RowCount Then Return Nothing
            Return mList(rowHandle)(f)
        End Function

        Public Function GetRowCellValue(ByVal rowHandle As Integer, ByVal column As GridColumn) As Object
            Return If(column Is Nothing, Nothing, GetRowCellValue(rowHandle, column.FieldName))
        End Function

        Public Function GetFocusedRowCellValue(ByVal fieldName As String) As Object
            Return GetRowCellValue(mFocused, fieldName)
        End Function

        Public Function GetFocusedRowCellValue(ByVal column As GridColumn) As Object
            Return GetRowCellValue(mFocused, column)
        End Function

        ' Nothing, or a blank text in a non-text column, stores DBNull; a value the column cannot
        ' hold leaves the cell as it was.
        Public Sub SetRowCellValue(ByVal rowHandle As Integer, ByVal column As GridColumn, ByVal value As Object)
            Dim f = If(column Is Nothing, Nothing, FieldOf(column.FieldName))
            If f Is Nothing OrElse rowHandle < 0 OrElse rowHandle >= RowCount Then Return
            Dim stored = value
            If value Is Nothing OrElse (TypeOf value Is String AndAlso CStr(value).Trim() = "" AndAlso mList.Table.Columns(f).DataType IsNot GetType(String)) Then stored = DBNull.Value
            Try
                mList(rowHandle).Row(f) = stored
            Catch ex As Exception When TypeOf ex Is ArgumentException OrElse TypeOf ex Is FormatException OrElse TypeOf ex Is InvalidCastException
                Return
            End Try
            If Shown IsNot Nothing Then Shown.FillRow(rowHandle)
            RaiseEvent CellValueChanged(Me, New CellValueChangedEventArgs(rowHandle, column, value))
        End Sub

        Public Sub SetFocusedRowCellValue(ByVal column As GridColumn, ByVal value As Object)
            SetRowCellValue(mFocused, column, value)
        End Sub
    End Class
End Namespace

Namespace DevExpress.XtraGrid.Views.Grid
    Public Class GridOptionsView
        ''' <summary>
        ''' These options, like OptionsColumn's AllowFocus, AllowMove and FixedWidth and the
        ''' OptionsFilter settings, are stored but not read: this stub shows no group panel or
        ''' filter buttons, which DevExpress shows by default.
        ''' </summary>
        Public Property ShowGroupPanel As Boolean = True
        Public Property ShowIndicator As Boolean = True
        Public Property EnableAppearanceEvenRow As Boolean
        Public Property EnableAppearanceOddRow As Boolean
    End Class

    Public Class GridOptionsCustomization
        Public Property AllowColumnMoving As Boolean = True
        Public Property AllowColumnResizing As Boolean = True
        Public Property AllowFilter As Boolean = True
        Public Property AllowGroup As Boolean = True
    End Class

    Public Class GridOptionsNavigation
        Public Property AutoFocusNewRow As Boolean
    End Class

    Public Class GridView
        Inherits ColumnView
        Public ReadOnly Property Appearance As New ColumnViewAppearances
        Public ReadOnly Property OptionsView As New GridOptionsView
        Public ReadOnly Property OptionsCustomization As New GridOptionsCustomization
        Public ReadOnly Property OptionsNavigation As New GridOptionsNavigation

        ''' <summary>
        ''' No grouping exists here, so this equals RowCount; in DevExpress RowCount also counts
        ''' group rows.
        ''' </summary>
        Public ReadOnly Property DataRowCount As Integer
            Get
                Return RowCount
            End Get
        End Property
    End Class
End Namespace

Namespace DevExpress.XtraGrid.Views.Card
    ''' <summary>
    ''' When set as MainView, a CardView is shown as the same table a GridView gets, not as the
    ''' cards DevExpress draws.
    ''' </summary>
    Public Class CardView
        Inherits ColumnView
    End Class
End Namespace
