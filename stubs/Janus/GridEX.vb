' Stand-in for the Janus GridEX grid control (Janus.Windows.GridEX.GridEX): a UserControl hosting a
' DataGridView in virtual mode. It shows the rows of its DataSource (DataTable, DataView, DataSet
' member, BindingSource or list) through the columns of RootTable, with a filter row, sorting,
' grouping, a total row, format conditions, drop-down lookups and, for a layout with child tables,
' the child rows of the current row in tabs below. Written from the way the program calls it.
Imports System.ComponentModel
Imports System.Globalization

Namespace Janus.Windows.GridEX

    ' The inner grid; under Mono setting the first shown row does not scroll, so the scroll bar is moved too.
    Friend Class GridView
        Inherits DataGridView
        Private Shared ReadOnly OnMono As Boolean = Type.GetType("Mono.Runtime") IsNot Nothing
        Public Sub ScrollTo(i As Integer)
            FirstDisplayedScrollingRowIndex = i
            If Not OnMono Then Return
            Dim sb = VerticalScrollBar
            sb.Value = Math.Max(sb.Minimum, Math.Min(i * RowTemplate.Height, sb.Maximum))
            GetType(ScrollBar).GetMethod("OnScroll", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(sb, {New ScrollEventArgs(ScrollEventType.ThumbPosition, sb.Value)})
        End Sub
        ' Mono makes the form's BindingContext at its first use (e.g. when another grid of the form is
        ' bound) and then rebinds this grid, which has no DataSource, moving its current cell to the
        ' first row: the grid's current row would change (and SelectionChanged be raised) by itself.
        Protected Overrides Sub OnBindingContextChanged(e As EventArgs)
        End Sub
        ' Making the handle rebinds the rows, which moves the current cell away and back: not a
        ' move of the user's, so the grid does not report it (Creating), only where it ends.
        Friend Creating As Boolean
        Friend Event Created As EventHandler
        Protected Overrides Sub OnHandleCreated(e As EventArgs)
            Creating = True
            Try
                MyBase.OnHandleCreated(e)
            Finally
                Creating = False
            End Try
            RaiseEvent Created(Me, EventArgs.Empty)
        End Sub
    End Class

    Public Class GridEX
        Inherits UserControl
        Implements ISupportInitialize

        Private WithEvents dgv As New GridView()
        Private split As SplitContainer
        Private tabs As TabControl
        Private ReadOnly childGrids As New List(Of GridEX)
        Private mRoot As GridEXTable
        Private mLayout As GridEXLayout
        Private mDataSource As Object
        Private mDataMember As String = ""
        Private list As IList
        Private bindingList As IBindingList
        Private rowCache As New Dictionary(Of Object, GridEXRow)
        Private ReadOnly groupCache As New Dictionary(Of String, GridEXRow)
        Private allRows As New List(Of GridEXRow)
        Private records As New List(Of GridEXRow)
        Private ReadOnly display As New List(Of GridEXRow)
        Private ReadOnly viewCols As New List(Of GridEXColumn)
        Private ReadOnly checkCols As New HashSet(Of GridEXColumn)
        Private ReadOnly filterValues As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)
        Private ReadOnly totals As New Dictionary(Of GridEXColumn, Object)
        Private ReadOnly fonts As New Dictionary(Of String, Font)
        Private filterRow, sumRow As GridEXRow
        Private editorFilter As Janus.Data.FilterCondition
        Private lastCurrent As GridEXRow
        Private initializing, layoutDirty, dataDirty, syncPosted, syncing, suppress, collapseNew, formatting As Boolean
        Private eventDepth As Integer
        Private mFilterMode As FilterMode
        Private mTotalRow As InheritableBoolean
        Private mFrozen As Integer
        Private mAutoResize As Boolean

        Public Sub New()
            dgv.Dock = DockStyle.Fill
            dgv.VirtualMode = True
            dgv.AllowUserToAddRows = False
            dgv.AllowUserToDeleteRows = False
            dgv.AllowUserToResizeRows = False
            dgv.SelectionMode = DataGridViewSelectionMode.FullRowSelect
            dgv.MultiSelect = False
            dgv.RowHeadersWidth = 24
            dgv.BackgroundColor = SystemColors.Window
            Controls.Add(dgv)
        End Sub

#Region "Properties set by the designers and the forms"
        Public Property DataSource As Object
            Get
                Return mDataSource
            End Get
            Set(value As Object)
                mDataSource = value
                If Not initializing Then Bind()
            End Set
        End Property
        Public Property DataMember As String
            Get
                Return mDataMember
            End Get
            Set(value As String)
                mDataMember = If(value, "")
                If Not initializing Then Bind()
            End Set
        End Property
        Public Sub SetDataBinding(dataSource As Object, dataMember As String)
            mDataSource = dataSource : mDataMember = If(dataMember, "")
            Bind()
        End Sub

        ''' <summary>The layout (LAYOUT.md); setting it replaces RootTable.</summary>
        Public Property DesignTimeLayout As GridEXLayout
            Get
                Return mLayout
            End Get
            Set(value As GridEXLayout)
                mLayout = value
                If Not initializing Then ApplyLayout() : Bind()
            End Set
        End Property

        ''' <summary>Nothing until a layout is set or data is bound.</summary>
        Public ReadOnly Property RootTable As GridEXTable
            Get
                Return mRoot
            End Get
        End Property
        Public ReadOnly Property DropDowns As New GridEXDropDownCollection()

        Public Property FilterMode As FilterMode
            Get
                Return mFilterMode
            End Get
            Set(value As FilterMode)
                mFilterMode = value : TableChanged(False)
            End Set
        End Property
        Public Property TotalRow As InheritableBoolean
            Get
                Return mTotalRow
            End Get
            Set(value As InheritableBoolean)
                mTotalRow = value : TableChanged(False)
            End Set
        End Property
        Public Property FrozenColumns As Integer
            Get
                Return mFrozen
            End Get
            Set(value As Integer)
                mFrozen = value : TableChanged(True)
            End Set
        End Property
        ''' <summary>Columns share the grid's width.</summary>
        Public Property ColumnAutoResize As Boolean
            Get
                Return mAutoResize
            End Get
            Set(value As Boolean)
                mAutoResize = value : TableChanged(True)
            End Set
        End Property
        Public Property SelectionMode As SelectionMode
            Get
                Return If(dgv.MultiSelect, SelectionMode.MultipleSelection, SelectionMode.SingleSelection)
            End Get
            Set(value As SelectionMode)
                dgv.MultiSelect = (value = SelectionMode.MultipleSelection)
            End Set
        End Property
        Public Property Hierarchical As Boolean
        Public Property AllowEdit As InheritableBoolean
        Public Property EditMode As EditMode
        Public Property DefaultFilterRowComparison As FilterConditionOperator
        Public Property AlternatingColors As Boolean
        Public ReadOnly Property AlternatingRowFormatStyle As New GridEXFormatStyle()
        Public ReadOnly Property RowFormatStyle As New GridEXFormatStyle()
        Public ReadOnly Property GroupRowFormatStyle As New GridEXFormatStyle()
        ' Kept for the designers; they only style the grid.
        Public Property FilterRowButtonStyle As FilterRowButtonStyle
        Public Property TotalRowPosition As TotalRowPosition
        Public Property GroupByBoxVisible As Boolean = True
        Public Property GroupTotals As GroupTotals
        Public Property AllowCardSizing As Boolean
        Public Property AllowColumnDrag As Boolean = True
        Public Property AllowChildTableGroups As Boolean
        Public Property ColumnAutoSizeMode As ColumnAutoSizeMode
        Public Property DynamicFiltering As Boolean
        Public Property RecordNavigator As Boolean
        Public Property ScrollBarWidth As Integer
        Public Property GridLineStyle As GridLineStyle
        Public Property VisualStyle As VisualStyle
        Public Property VisualStyleManager As Object
#End Region

#Region "Events"
        Public Event FormattingRow As RowLoadEventHandler
        Public Event SelectionChanged As EventHandler
        Public Event CurrentCellChanged As EventHandler
        Public Event ColumnHeaderClick As ColumnActionEventHandler
        ''' <summary>Raised by a click on the button of a column whose layout gives it a ButtonStyle.</summary>
        Public Event ColumnButtonClick As ColumnActionEventHandler
        ''' <summary>
        ''' Nothing in this grid raises it. No group-by box is drawn whatever GroupByBoxVisible
        ''' says, unlike Janus, which shows a box above the column headers where columns are dragged
        ''' to group the rows.
        ''' </summary>
        Public Event GroupByBoxHeaderClick As GroupActionEventHandler
#End Region

#Region "Rows and positions"
        Public ReadOnly Property CurrentRow As GridEXRow
            Get
                Sync()
                Return CurrentNoSync()
            End Get
        End Property

        ''' <summary>Position of the current row: 0 is the first row under the filter row, -2 the filter row.</summary>
        Public Property Row As Integer
            Get
                Dim r = CurrentRow
                Return If(r Is Nothing, -1, PositionOf(r))
            End Get
            Set(value As Integer)
                Sync()
                Dim i = If(value = -2, If(filterRow IsNot Nothing AndAlso display.Contains(filterRow), 0, -1), value + Offset())
                If i < 0 OrElse i >= display.Count OrElse display(i).Kind = RowType.TotalRow Then Throw New ArgumentOutOfRangeException(NameOf(Row))
                MoveTo(i)
            End Set
        End Property

        Public ReadOnly Property RowCount As Integer
            Get
                Sync()
                Return display.Count - Offset() - If(display.Contains(sumRow), 1, 0)
            End Get
        End Property

        Public Property FirstRow As Integer
            Get
                Sync()
                Return dgv.FirstDisplayedScrollingRowIndex - Offset()
            End Get
            Set(value As Integer)
                Sync()
                dgv.ScrollTo(value + Offset())
            End Set
        End Property

        ''' <summary>Position of the current column.</summary>
        Public Property Col As Integer
            Get
                Sync()
                Dim x = dgv.CurrentCellAddress.X
                Return If(x < 0, -1, viewCols(x).Position)
            End Get
            Set(value As Integer)
                Sync()
                Dim x = viewCols.FindIndex(Function(c) c.Position = value)
                If x < 0 Then Throw New ArgumentOutOfRangeException(NameOf(Col))
                dgv.CurrentCell = dgv(x, Math.Max(dgv.CurrentCellAddress.Y, 0))
            End Set
        End Property

        Public Function GetRow() As GridEXRow
            Return CurrentRow
        End Function
        Public Function GetRow(position As Integer) As GridEXRow
            Sync()
            If position = -2 Then Return filterRow
            Dim i = position + Offset()
            Return If(i >= 0 AndAlso i < display.Count, display(i), Nothing)
        End Function
        ''' <summary>The records the grid shows (after the filters), in display order.</summary>
        Public Function GetRows() As GridEXRow()
            Sync()
            Return records.ToArray()
        End Function
        Public Function GetDataRows() As GridEXRow()
            Return GetRows()
        End Function
        ''' <summary>Every record whose check box is ticked, filtered out or not.</summary>
        Public Function GetCheckedRows() As GridEXRow()
            Sync()
            Return allRows.Where(Function(r) r.CheckState = RowCheckState.Checked).ToArray()
        End Function

        Public Function GetValue(columnKey As String) As Object
            Dim r = CurrentRow
            Return If(r Is Nothing, Nothing, r.Cells(columnKey).Value)
        End Function
        Public Sub SetValue(columnKey As String, value As Object)
            Dim r = CurrentRow
            If r IsNot Nothing Then r.Cells(columnKey).Value = value
        End Sub

        Public Sub MoveFirst()
            Sync()
            Dim i = Offset()
            If i < display.Count AndAlso display(i).Kind <> RowType.TotalRow Then MoveTo(i)
        End Sub

        Public Function ColumnFromPoint(x As Integer, y As Integer) As GridEXColumn
            Sync()
            Dim p = dgv.PointToClient(PointToScreen(New Point(x, y)))
            Dim hit = dgv.HitTest(p.X, p.Y)
            Return If(hit.ColumnIndex >= 0 AndAlso hit.ColumnIndex < viewCols.Count, viewCols(hit.ColumnIndex), Nothing)
        End Function

        Public Sub EnsureVisible()
            Sync()
            If dgv.CurrentCell IsNot Nothing AndAlso Not dgv.CurrentCell.Displayed Then dgv.FirstDisplayedCell = dgv.CurrentCell
        End Sub
#End Region

#Region "Commands"
        ''' <summary>Rebuilds RootTable with one column per field of the data.</summary>
        Public Sub RetrieveStructure()
            Dim t As New GridEXTable() With {.Key = ListName()}
            GenerateColumns(t)
            SetRoot(t)
        End Sub

        Public Sub Refetch()
            dataDirty = True
            Sync()
        End Sub

        Public Overrides Sub Refresh()
            dataDirty = True
            Sync()
            MyBase.Refresh()
        End Sub

        Public Sub AutoSizeColumns()
            Sync()
            If mRoot Is Nothing Then Return
            For Each c In mRoot.Columns.Where(Function(x) x.Visible)
                AutoSizeColumn(c)
            Next
        End Sub

        Public Sub CollapseGroups()
            collapseNew = True
            Sync()
            For Each g In groupCache.Values
                g.Expanded = False
            Next
            dataDirty = True
            Sync()
        End Sub
#End Region

#Region "Binding and layout"
        Private Sub ApplyLayout()
            Dim t = If(mLayout Is Nothing, Nothing, mLayout.ReadRootTable())
            If t IsNot Nothing Then SetRoot(t)
        End Sub

        Private Sub Bind()
            If bindingList IsNot Nothing Then RemoveHandler bindingList.ListChanged, AddressOf OnListChanged
            Dim member = If(mDataMember = "" AndAlso mRoot IsNot Nothing, mRoot.DataMember, mDataMember)
            list = ResolveList(mDataSource, member)
            bindingList = TryCast(list, IBindingList)
            If bindingList IsNot Nothing Then AddHandler bindingList.ListChanged, AddressOf OnListChanged
            rowCache = New Dictionary(Of Object, GridEXRow)
            groupCache.Clear()
            If list IsNot Nothing Then
                If mRoot Is Nothing Then
                    RetrieveStructure()
                ElseIf mRoot.Columns.Count = 0 Then
                    GenerateColumns(mRoot)
                End If
                Dim view = TryCast(list, DataView)
                If Hierarchical AndAlso mRoot.ChildTables.Count = 0 AndAlso view IsNot Nothing AndAlso view.Table.ChildRelations.Count > 0 Then
                    For Each rel As DataRelation In view.Table.ChildRelations
                        mRoot.ChildTables.Add(New GridEXTable() With {.Key = rel.RelationName, .DataMember = rel.RelationName})
                    Next
                    BuildChildArea()
                End If
            End If
            TableChanged(True)
        End Sub

        Private Sub OnListChanged(sender As Object, e As ListChangedEventArgs)
            If e.ListChangedType = ListChangedType.ItemChanged Then
                totals.Clear()
                dgv.Invalidate()
            Else
                TableChanged(False)
            End If
        End Sub

        Private Sub SetRoot(t As GridEXTable)
            mRoot = t
            t.Owner = Me
            BuildChildArea()
            TableChanged(True)
        End Sub

        Private Function ListName() As String
            Dim v = TryCast(list, DataView)
            Return If(v IsNot Nothing, v.Table.TableName, mDataMember)
        End Function

        Private Sub GenerateColumns(t As GridEXTable)
            If list Is Nothing Then Return
            For Each pd As PropertyDescriptor In ListBindingHelper.GetListItemProperties(list)
                If GetType(IList).IsAssignableFrom(pd.PropertyType) Then Continue For
                Dim c As New GridEXColumn(pd.Name)
                If pd.PropertyType Is GetType(Boolean) Then c.ColumnType = ColumnType.CheckBox
                t.Columns.Add(c)
            Next
        End Sub

        ''' <summary>The list a data source and member stand for; Nothing when there is none.</summary>
        Friend Shared Function ResolveList(source As Object, member As String) As IList
            If source Is Nothing Then Return Nothing
            If TypeOf source Is DataTable Then Return DirectCast(source, DataTable).DefaultView
            If TypeOf source Is DataView Then Return DirectCast(source, DataView)
            Dim ds = TryCast(source, DataSet)
            If ds IsNot Nothing Then
                If String.IsNullOrEmpty(member) Then Return If(ds.Tables.Count > 0, ds.Tables(0).DefaultView, Nothing)
                Return If(ds.Tables.Contains(member), ds.Tables(member).DefaultView, Nothing)
            End If
            Dim bs = TryCast(source, BindingSource)
            If bs IsNot Nothing Then
                If Not String.IsNullOrEmpty(member) AndAlso String.IsNullOrEmpty(bs.DataMember) AndAlso TypeOf bs.DataSource Is DataSet Then
                    Return ResolveList(bs.DataSource, member)
                End If
                Return bs
            End If
            Try
                Return TryCast(ListBindingHelper.GetList(source, If(member, "")), IList)
            Catch ex As ArgumentException
                Return TryCast(ListBindingHelper.GetList(source), IList)
            End Try
        End Function

        Private Shared Function AsDataRow(item As Object) As DataRow
            Dim v = TryCast(item, DataRowView)
            Return If(v IsNot Nothing, v.Row, TryCast(item, DataRow))
        End Function
        Private Shared Function HasField(item As Object, name As String) As Boolean
            If item Is Nothing Then Return False
            Dim r = AsDataRow(item)
            If r IsNot Nothing Then Return r.Table.Columns.Contains(name)
            Return TypeDescriptor.GetProperties(item).Find(name, True) IsNot Nothing
        End Function
        ''' <summary>A field of a bound record: DataRow column or object property.</summary>
        Friend Shared Function ReadField(item As Object, name As String) As Object
            Dim r = AsDataRow(item)
            If r IsNot Nothing Then
                Dim i = r.Table.Columns.IndexOf(name)
                If i < 0 OrElse r.RowState = DataRowState.Deleted Then Return DBNull.Value
                If r.RowState = DataRowState.Detached AndAlso Not r.HasVersion(DataRowVersion.Proposed) Then Return DBNull.Value
                Return r(i)
            End If
            Dim pd = TypeDescriptor.GetProperties(item).Find(name, True)
            Return If(pd Is Nothing, Nothing, pd.GetValue(item))
        End Function
        Private Shared Sub WriteField(item As Object, name As String, value As Object)
            Dim r = AsDataRow(item)
            If r IsNot Nothing Then
                Dim c = r.Table.Columns(name)
                If value Is Nothing OrElse (TypeOf value Is String AndAlso CStr(value) = "" AndAlso c.DataType IsNot GetType(String)) Then value = DBNull.Value
                ' Writing back the value the record holds (a cell passed ByRef) leaves the record alone.
                If Object.Equals(r(c), value) Then Return
                r(c) = value
                Return
            End If
            Dim pd = TypeDescriptor.GetProperties(item).Find(name, True)
            If value IsNot Nothing AndAlso Not IsDBNull(value) AndAlso Not pd.PropertyType.IsInstanceOfType(value) Then
                value = pd.Converter.ConvertFrom(Nothing, CultureInfo.CurrentCulture, value)
            ElseIf IsDBNull(value) Then
                value = Nothing
            End If
            pd.SetValue(item, value)
        End Sub
#End Region

#Region "Child tables"
        ' A grid whose root table has child tables shows, below its rows, one tab per child table
        ' holding the child rows of the current row.
        Private Sub BuildChildArea()
            ' Janus's hierarchical view expands child rows under each parent row in the same grid.
            ' Here only the current row's children are shown, one grid per tab, and UpdateChildren
            ' refills them as the current row moves.
            For Each g In childGrids
                g.Dispose()
            Next
            childGrids.Clear()
            If mRoot.ChildTables.Count = 0 Then
                If split IsNot Nothing Then
                    split.Panel1.Controls.Remove(dgv)
                    Controls.Add(dgv)
                    split.Dispose() : split = Nothing
                End If
                Return
            End If
            If split Is Nothing Then
                split = New SplitContainer() With {.Dock = DockStyle.Fill, .Orientation = Orientation.Horizontal}
                Controls.Remove(dgv)
                split.Panel1.Controls.Add(dgv)
                tabs = New TabControl() With {.Dock = DockStyle.Fill}
                split.Panel2.Controls.Add(tabs)
                Controls.Add(split)
                Try
                    If Height > 100 Then split.SplitterDistance = Height * 3 \ 5
                Catch ex As Exception
                End Try
            End If
            tabs.TabPages.Clear()
            For Each ct In mRoot.ChildTables
                Dim g As New GridEX() With {.Dock = DockStyle.Fill, .AllowEdit = InheritableBoolean.False, .AlternatingColors = True}
                g.SetRoot(ct)
                Dim page As New TabPage(If(ct.Caption <> "", ct.Caption, ct.Key))
                page.Controls.Add(g)
                tabs.TabPages.Add(page)
                childGrids.Add(g)
            Next
        End Sub

        Private Shared Function FindRelation(table As DataTable, child As GridEXTable) As DataRelation
            Dim member = child.DataMember.Substring(child.DataMember.LastIndexOf("."c) + 1)
            For Each rel As DataRelation In table.ChildRelations
                For Each n As String In {member, child.Key}
                    If n <> "" AndAlso (String.Equals(rel.RelationName, n, StringComparison.OrdinalIgnoreCase) OrElse
                        String.Equals(rel.ChildTable.TableName, n, StringComparison.OrdinalIgnoreCase)) Then Return rel
                Next
            Next
            Return Nothing
        End Function

        Private Sub UpdateChildren()
            Dim cur = CurrentNoSync()
            Dim r = If(cur IsNot Nothing AndAlso cur.Kind = RowType.Record, AsDataRow(cur.Item), Nothing)
            For i = 0 To childGrids.Count - 1
                Dim rel = If(r Is Nothing, Nothing, FindRelation(r.Table, mRoot.ChildTables(i)))
                childGrids(i).DataSource = If(rel Is Nothing, Nothing, New DataView(rel.ChildTable) With {
                    .RowFilter = String.Join(" AND ", rel.ChildColumns.Select(Function(c, k) "[" & c.ColumnName & "] = " & Literal(r(rel.ParentColumns(k)))))})
            Next
        End Sub

        Private Shared Function Literal(v As Object) As String
            If IsDBNull(v) Then Return "NULL"
            If TypeOf v Is String Then Return "'" & CStr(v).Replace("'", "''") & "'"
            If TypeOf v Is Date Then Return "#" & CDate(v).ToString("MM/dd/yyyy HH:mm:ss", CultureInfo.InvariantCulture) & "#"
            Return Convert.ToString(v, CultureInfo.InvariantCulture)
        End Function

        Friend Function ChildRecordsOf(row As GridEXRow) As GridEXRow()
            Dim r = AsDataRow(row.Item)
            If r Is Nothing OrElse childGrids.Count = 0 Then Return New GridEXRow() {}
            Dim rel = FindRelation(r.Table, mRoot.ChildTables(0))
            If rel Is Nothing Then Return New GridEXRow() {}
            Return r.GetChildRows(rel).Select(Function(c) New GridEXRow(childGrids(0), c, RowType.Record)).ToArray()
        End Function
#End Region

#Region "Building the rows"
        Friend Sub TableChanged(layout As Boolean)
            If layout Then layoutDirty = True
            dataDirty = True
            totals.Clear()
            ScheduleSync()
        End Sub

        Private Sub ScheduleSync()
            If syncPosted OrElse initializing OrElse Not IsHandleCreated Then Return
            syncPosted = True
            BeginInvoke(New MethodInvoker(AddressOf PostedSync))
        End Sub
        Private Sub PostedSync()
            syncPosted = False
            Sync()
        End Sub

        Protected Overrides Sub OnHandleCreated(e As EventArgs)
            MyBase.OnHandleCreated(e)
            syncPosted = False
            ScheduleSync()
        End Sub

        ' Brings the DataGridView up to date with RootTable and the data.
        Private Sub Sync()
            If syncing OrElse initializing OrElse Not (layoutDirty OrElse dataDirty) Then Return
            If eventDepth > 0 Then ScheduleSync() : Return
            syncing = True
            suppress = True
            Try
                If layoutDirty Then BuildColumns()
                If dataDirty Then BuildRows()
            Finally
                suppress = False
                syncing = False
            End Try
            CurrentMaybeChanged(False)
        End Sub

        Private Sub BuildColumns()
            layoutDirty = False
            dataDirty = True
            dgv.Rows.Clear()
            dgv.Columns.Clear()
            viewCols.Clear()
            checkCols.Clear()
            If mRoot Is Nothing Then Return
            If list IsNot Nothing AndAlso mRoot.Columns.Count = 0 Then GenerateColumns(mRoot)
            Dim props = If(list Is Nothing, Nothing, ListBindingHelper.GetListItemProperties(list))
            For Each c In mRoot.Columns
                Dim pd = If(props Is Nothing, Nothing, props.Find(c.DataMember, True))
                If c.IsCheck OrElse (pd IsNot Nothing AndAlso pd.PropertyType Is GetType(Boolean)) Then checkCols.Add(c)
            Next
            dgv.AutoSizeColumnsMode = If(mAutoResize, DataGridViewAutoSizeColumnsMode.Fill, DataGridViewAutoSizeColumnsMode.None)
            For Each c In mRoot.Columns.Ordered().Where(Function(x) x.Visible)
                Dim dc As DataGridViewColumn = If(checkCols.Contains(c), New DataGridViewCheckBoxColumn(),
                    If(c.HasButton, CType(New DataGridViewButtonColumn(), DataGridViewColumn), New DataGridViewTextBoxColumn()))
                dc.HeaderText = c.Caption
                dc.Width = Math.Max(c.Width, 5)
                dc.SortMode = DataGridViewColumnSortMode.Programmatic
                dc.DefaultCellStyle.Alignment = If(c.TextAlignment = TextAlignment.Far, DataGridViewContentAlignment.MiddleRight,
                    If(c.TextAlignment = TextAlignment.Center OrElse checkCols.Contains(c), DataGridViewContentAlignment.MiddleCenter, DataGridViewContentAlignment.MiddleLeft))
                dgv.Columns.Add(dc)
                viewCols.Add(c)
            Next
            For i = 0 To Math.Min(mFrozen, viewCols.Count) - 1
                dgv.Columns(i).Frozen = True
            Next
            Dim rowFont = If(RowFormatStyle.Font IsNot Nothing OrElse RowFormatStyle.FontSize > 0, GetFont(If(RowFormatStyle.Font, Font), RowFormatStyle.FontSize, TriState.Empty), Font)
            dgv.RowTemplate.Height = If(mRoot.RowHeight > 0, mRoot.RowHeight, rowFont.Height + 9)
        End Sub

        Private Sub BuildRows()
            dataDirty = False
            totals.Clear()
            Dim cur = CurrentNoSync()
            Dim curCol = Math.Max(dgv.CurrentCellAddress.X, 0)
            Dim first = dgv.FirstDisplayedScrollingRowIndex
            Dim newCache As New Dictionary(Of Object, GridEXRow)
            allRows = New List(Of GridEXRow)
            If list IsNot Nothing AndAlso mRoot IsNot Nothing Then
                For Each item In list
                    Dim key = If(AsDataRow(item), item)
                    Dim r As GridEXRow = Nothing
                    If Not rowCache.TryGetValue(key, r) Then r = New GridEXRow(Me, item, RowType.Record)
                    newCache(key) = r
                    allRows.Add(r)
                Next
            End If
            rowCache = newCache
            records = SortRows(allRows.Where(AddressOf PassesFilters).ToList())
            For Each r In records
                RaiseFormatting(r)
            Next

            display.Clear()
            If mFilterMode = FilterMode.Automatic AndAlso mRoot IsNot Nothing Then
                If filterRow Is Nothing Then filterRow = New GridEXRow(Me, Nothing, RowType.FilterRow)
                display.Add(filterRow)
            End If
            ' Only one level of grouping is built, by the single GroupBy column, while Janus can
            ' nest several group levels. SortRows has already put that column first among the sort
            ' keys, so each group's rows are adjacent.
            Dim groupCol = If(mRoot Is Nothing OrElse mRoot.GroupBy = "", Nothing, mRoot.Columns(mRoot.GroupBy))
            If groupCol Is Nothing Then
                display.AddRange(records)
            Else
                Dim header As GridEXRow = Nothing
                For Each r In records
                    Dim v = GetCellValue(r, groupCol)
                    Dim k = Convert.ToString(v)
                    If header Is Nothing OrElse Convert.ToString(header.GroupValue) <> k Then
                        If Not groupCache.TryGetValue(k, header) Then
                            header = New GridEXRow(Me, Nothing, RowType.GroupHeader) With {.Expanded = Not collapseNew}
                            groupCache(k) = header
                        End If
                        header.GroupValue = v
                        header.Children.Clear()
                        display.Add(header)
                    End If
                    header.Children.Add(r)
                    If header.Expanded Then display.Add(r)
                Next
            End If
            If mTotalRow = InheritableBoolean.True AndAlso mRoot IsNot Nothing Then
                If sumRow Is Nothing Then sumRow = New GridEXRow(Me, Nothing, RowType.TotalRow)
                display.Add(sumRow)
            End If

            If dgv.Columns.Count = 0 Then Return
            If dgv.RowCount <> display.Count Then dgv.RowCount = display.Count
            If display.Count > 0 Then dgv.Rows(0).Frozen = (display(0) Is filterRow)
            dgv.Invalidate()
            For i = 0 To viewCols.Count - 1
                Dim vc = viewCols(i)
                Dim key = mRoot.SortKeys.FirstOrDefault(Function(k) k.Column Is vc)
                dgv.Columns(i).HeaderCell.SortGlyphDirection = If(key Is Nothing, System.Windows.Forms.SortOrder.None,
                    If(key.SortOrder = SortOrder.Descending, System.Windows.Forms.SortOrder.Descending, System.Windows.Forms.SortOrder.Ascending))
            Next
            Dim idx = If(cur Is Nothing, -1, display.IndexOf(cur))
            If idx < 0 Then idx = If(display.Count > Offset() AndAlso display(Offset()) IsNot sumRow, Offset(), -1)
            If idx >= 0 Then
                If dgv.CurrentCellAddress.Y <> idx Then dgv.CurrentCell = dgv(Math.Min(curCol, viewCols.Count - 1), idx)
            Else
                dgv.CurrentCell = Nothing
            End If
            Try
                If first > 0 AndAlso first < display.Count AndAlso dgv.FirstDisplayedScrollingRowIndex <> first Then dgv.ScrollTo(first)
            Catch ex As InvalidOperationException
            End Try
        End Sub

        Private Function Offset() As Integer
            Return If(display.Count > 0 AndAlso display(0) Is filterRow, 1, 0)
        End Function

        Private Function PositionOf(row As GridEXRow) As Integer
            If row Is filterRow Then Return -2
            Dim i = display.IndexOf(row)
            Return If(i < 0, -1, i - Offset())
        End Function

        Private Function CurrentNoSync() As GridEXRow
            Dim y = dgv.CurrentCellAddress.Y
            Return If(y >= 0 AndAlso y < display.Count, display(y), Nothing)
        End Function

        Private Sub MoveTo(i As Integer)
            If viewCols.Count = 0 Then Return
            dgv.CurrentCell = dgv(Math.Max(dgv.CurrentCellAddress.X, 0), i)
            CurrentMaybeChanged(False)
        End Sub

        ' Raises the grid's events when the current row is no longer the one last reported.
        Private Sub CurrentMaybeChanged(cellMoved As Boolean)
            Dim cur = CurrentNoSync()
            If cur Is lastCurrent AndAlso Not cellMoved Then Return
            Dim rowMoved = cur IsNot lastCurrent
            lastCurrent = cur
            eventDepth += 1
            Try
                If rowMoved Then UpdateChildren()
                RaiseEvent CurrentCellChanged(Me, EventArgs.Empty)
                If rowMoved Then RaiseEvent SelectionChanged(Me, EventArgs.Empty)
            Finally
                eventDepth -= 1
            End Try
        End Sub

        Private Sub RaiseFormatting(r As GridEXRow)
            If formatting Then Return
            formatting = True
            Try
                RaiseEvent FormattingRow(Me, New RowLoadEventArgs(r))
            Finally
                formatting = False
            End Try
        End Sub

        Friend Sub RowChanged(row As GridEXRow)
            totals.Clear()
            If row.Kind = RowType.Record AndAlso Not syncing Then RaiseFormatting(row)
            Dim i = display.IndexOf(row)
            If i >= 0 AndAlso i < dgv.RowCount Then dgv.InvalidateRow(i)
            If sumRow IsNot Nothing AndAlso display.Count = dgv.RowCount AndAlso display.Contains(sumRow) Then dgv.InvalidateRow(display.Count - 1)
        End Sub
#End Region

#Region "Filtering and sorting"
        Friend Sub SetEditorFilter(condition As Janus.Data.FilterCondition)
            editorFilter = condition
            TableChanged(False)
        End Sub

        Private Function PassesFilters(r As GridEXRow) As Boolean
            For Each kv In filterValues
                Dim col = mRoot.Columns(kv.Key)
                If col IsNot Nothing AndAlso Not MatchesFilterValue(r, col, kv.Value) Then Return False
            Next
            For Each f In {mRoot.Filter, editorFilter}
                If f Is Nothing Then Continue For
                Dim col = FindColumn(r, f.ColumnKey)
                If col IsNot Nothing AndAlso Not Meets(r, col, f.ConditionOperator, f.Value1) Then Return False
            Next
            Return True
        End Function

        ' A value typed in (or written to) the filter row: matched against the shown text and the
        ' stored value, as DefaultFilterRowComparison says; a drop-down value matches exactly.
        Private Function MatchesFilterValue(r As GridEXRow, col As GridEXColumn, fv As Object) As Boolean
            Dim f = If(fv Is Nothing OrElse IsDBNull(fv), "", Convert.ToString(fv).Trim())
            If f = "" Then Return True
            Dim v = GetCellValue(r, col)
            Dim raw = If(v Is Nothing OrElse IsDBNull(v), "", Convert.ToString(v))
            If col.DropDown IsNot Nothing AndAlso col.DropDown.HasValue(f) Then Return String.Equals(raw, f, StringComparison.OrdinalIgnoreCase)
            Dim shown = CellText(r, col)
            ' Any DefaultFilterRowComparison other than Contains falls through to a whole-text
            ' match on the shown or stored value, unlike Janus, which applies the operator chosen.
            If DefaultFilterRowComparison = FilterConditionOperator.Contains Then
                Return shown.IndexOf(f, StringComparison.OrdinalIgnoreCase) >= 0 OrElse raw.IndexOf(f, StringComparison.OrdinalIgnoreCase) >= 0
            End If
            Return String.Equals(shown, f, StringComparison.OrdinalIgnoreCase) OrElse String.Equals(raw, f, StringComparison.OrdinalIgnoreCase)
        End Function

        ''' <summary>Whether a row's value in a column meets a condition (format conditions, filters).</summary>
        Friend Function Meets(r As GridEXRow, col As GridEXColumn, op As ConditionOperator, value1 As Object) As Boolean
            Dim v = GetCellValue(r, col)
            Select Case op
                Case ConditionOperator.Equal
                    Return CompareValues(v, value1) = 0 OrElse String.Equals(CellText(r, col), Convert.ToString(value1), StringComparison.OrdinalIgnoreCase)
                Case ConditionOperator.NotEqual
                    Return Not Meets(r, col, ConditionOperator.Equal, value1)
                Case ConditionOperator.GreaterThan
                    Return CompareValues(v, value1) > 0
                Case ConditionOperator.LessThan
                    Return CompareValues(v, value1) < 0
                ' Every operator not handled above is tested as text containment, unlike Janus,
                ' where each condition operator has its own test.
                Case Else
                    Return CellText(r, col).IndexOf(Convert.ToString(value1), StringComparison.OrdinalIgnoreCase) >= 0
            End Select
        End Function

        Private Shared Function IsNull(v As Object) As Boolean
            Return v Is Nothing OrElse IsDBNull(v)
        End Function
        Private Shared Function TryNumber(v As Object, ByRef d As Decimal) As Boolean
            If TypeOf v Is String Then Return Decimal.TryParse(CStr(v), NumberStyles.Any, CultureInfo.CurrentCulture, d)
            If TypeOf v Is Boolean OrElse TypeOf v Is Date OrElse TypeOf v Is Char OrElse Not TypeOf v Is IConvertible Then Return False
            Try
                d = Convert.ToDecimal(v) : Return True
            Catch ex As Exception
                Return False
            End Try
        End Function
        Friend Shared Function CompareValues(a As Object, b As Object) As Integer
            If IsNull(a) OrElse IsNull(b) Then Return If(IsNull(a), 0, 1) - If(IsNull(b), 0, 1)
            If a.GetType() Is b.GetType() AndAlso TypeOf a Is IComparable Then Return DirectCast(a, IComparable).CompareTo(b)
            Dim da, db As Decimal
            If TryNumber(a, da) AndAlso TryNumber(b, db) Then Return da.CompareTo(db)
            Dim ta, tb As Date
            If Date.TryParse(Convert.ToString(a), ta) AndAlso Date.TryParse(Convert.ToString(b), tb) Then Return ta.CompareTo(tb)
            Return String.Compare(Convert.ToString(a), Convert.ToString(b), StringComparison.CurrentCultureIgnoreCase)
        End Function

        Private Function SortRows(rows As List(Of GridEXRow)) As List(Of GridEXRow)
            If mRoot Is Nothing Then Return rows
            Dim keys = mRoot.SortKeys.Where(Function(k) k.Column IsNot Nothing).Select(Function(k) Tuple.Create(k.Column, k.SortOrder)).ToList()
            Dim groupCol = If(mRoot.GroupBy = "", Nothing, mRoot.Columns(mRoot.GroupBy))
            If groupCol IsNot Nothing Then keys.Insert(0, Tuple.Create(groupCol, SortOrder.Ascending))
            If keys.Count = 0 Then Return rows
            Dim items = rows.Select(Function(r, i) Tuple.Create(r, i, keys.Select(Function(k) GetCellValue(r, k.Item1)).ToArray())).ToList()
            items.Sort(Function(x, y)
                           For k = 0 To keys.Count - 1
                               Dim c = CompareValues(x.Item3(k), y.Item3(k))
                               If c <> 0 Then Return If(keys(k).Item2 = SortOrder.Descending, -c, c)
                           Next
                           Return x.Item2.CompareTo(y.Item2)
                       End Function)
            Return items.Select(Function(t) t.Item1).ToList()
        End Function
#End Region

#Region "Cell values and text"
        ' The column of a key; for a field the data has but the table lacks, a column made for it.
        Friend Function FindColumn(row As GridEXRow, key As String) As GridEXColumn
            Dim c = If(mRoot Is Nothing, Nothing, mRoot.Columns(key))
            If c Is Nothing AndAlso HasField(row.Item, key) Then c = New GridEXColumn(key)
            Return c
        End Function

        Friend Function GetCellValue(row As GridEXRow, col As GridEXColumn) As Object
            Dim v As Object = Nothing
            Select Case row.Kind
                Case RowType.FilterRow
                    filterValues.TryGetValue(col.Key, v)
                Case RowType.TotalRow
                    If Not totals.TryGetValue(col, v) Then
                        Dim vals = records.Select(Function(r) GetCellValue(r, col)).Where(Function(x) Not IsNull(x))
                        Dim d As Decimal
                        ' Only Sum and Count are worked out, and any other aggregate leaves the
                        ' total cell empty, unlike Janus, which also gives averages, minimums and
                        ' maximums. Null cells are skipped, and Sum counts text that is no number
                        ' as 0: cells 3, DBNull and "x" sum to 3 with a count of 2.
                        Select Case col.AggregateFunction
                            Case AggregateFunction.Sum : v = vals.Sum(Function(x) If(TryNumber(x, d), d, 0D))
                            Case AggregateFunction.Count : v = vals.Count()
                        End Select
                        totals(col) = v
                    End If
                Case RowType.GroupHeader
                    If mRoot.GroupBy <> "" AndAlso mRoot.Columns(mRoot.GroupBy) Is col Then v = row.GroupValue
                Case Else
                    If col.ActAsSelector Then Return row.CheckState = RowCheckState.Checked
                    If col.BoundMode = ColumnBoundMode.Bound AndAlso HasField(row.Item, col.DataMember) Then Return ReadField(row.Item, col.DataMember)
                    row.Unbound.TryGetValue(col.Key, v)
            End Select
            Return v
        End Function

        Friend Sub SetCellValue(row As GridEXRow, col As GridEXColumn, value As Object)
            Select Case row.Kind
                Case RowType.FilterRow
                    filterValues(col.Key) = value
                    TableChanged(False)
                Case RowType.Record
                    If col.ActAsSelector Then
                        row.CheckState = If(Not IsNull(value) AndAlso CBool(value), RowCheckState.Checked, RowCheckState.Unchecked)
                        Return
                    End If
                    If col.BoundMode = ColumnBoundMode.Bound AndAlso HasField(row.Item, col.DataMember) Then
                        ' The value the cell holds written back (as VB does with a cell passed ByRef)
                        ' changes nothing, a read-only column included.
                        If Object.Equals(ReadField(row.Item, col.DataMember), value) Then Return
                        WriteField(row.Item, col.DataMember, value)
                    Else
                        row.Unbound(col.Key) = value
                    End If
                    RowChanged(row)
            End Select
        End Sub

        ''' <summary>The text shown for a cell: drop-down text, FormatString, Italian dates and numbers.</summary>
        Friend Function CellText(row As GridEXRow, col As GridEXColumn) As String
            Dim v = GetCellValue(row, col)
            If IsNull(v) Then Return ""
            If row.Kind = RowType.FilterRow Then Return Convert.ToString(v)
            Dim fmt = col.FormatString
            If row.Kind = RowType.TotalRow Then
                If col.TotalFormatString <> "" Then fmt = col.TotalFormatString
                If col.AggregateFunction = AggregateFunction.Count Then fmt = ""
            ElseIf col.DropDown IsNot Nothing Then
                Return col.DropDown.DisplayText(v)
            End If
            If fmt <> "" AndAlso TypeOf v Is IFormattable AndAlso Not TypeOf v Is String Then Return DirectCast(v, IFormattable).ToString(fmt, CultureInfo.CurrentCulture)
            If TypeOf v Is Date Then Return If(CDate(v).TimeOfDay = TimeSpan.Zero, CDate(v).ToShortDateString(), CDate(v).ToString("g"))
            Return Convert.ToString(v, CultureInfo.CurrentCulture)
        End Function

        Private Function HeaderText(h As GridEXRow) As String
            Dim col = mRoot.Columns(mRoot.GroupBy)
            Dim shown = If(h.Children.Count > 0, CellText(h.Children(0), col), "")
            Return If(h.Expanded, "[-] ", "[+] ") & col.Caption.Trim() & ": " & shown & " (" & h.Children.Count & ")"
        End Function

        Friend Sub ColumnWidthSet(col As GridEXColumn)
            Dim i = viewCols.IndexOf(col)
            If i >= 0 AndAlso i < dgv.Columns.Count Then dgv.Columns(i).Width = Math.Max(col.Width, 5)
        End Sub

        Friend Sub AutoSizeColumn(col As GridEXColumn)
            Sync()
            Dim w = TextRenderer.MeasureText(col.Caption, Font).Width + 24
            Dim bold = GetFont(Font, 0, TriState.True)
            For Each r In display.Take(500)
                If r.Kind = RowType.Record OrElse r.Kind = RowType.TotalRow Then
                    w = Math.Max(w, TextRenderer.MeasureText(CellText(r, col), If(r.Kind = RowType.TotalRow, bold, Font)).Width + 12)
                End If
            Next
            col.Width = Math.Min(w, 600)
        End Sub

        ' The bound columns and records, for the exporter.
        Friend Function ExportColumns() As List(Of GridEXColumn)
            Sync()
            Return viewCols.ToList()
        End Function
        Friend Function ExportRecords() As List(Of GridEXRow)
            Sync()
            Return records.ToList()
        End Function
#End Region

#Region "DataGridView handlers"
        Private Function RowAt(i As Integer) As GridEXRow
            Return If(i >= 0 AndAlso i < display.Count, display(i), Nothing)
        End Function

        Private Sub dgv_CellValueNeeded(sender As Object, e As DataGridViewCellValueEventArgs) Handles dgv.CellValueNeeded
            Dim r = RowAt(e.RowIndex)
            If r Is Nothing OrElse e.ColumnIndex >= viewCols.Count Then Return
            Dim col = viewCols(e.ColumnIndex)
            If r.Kind = RowType.GroupHeader Then
                e.Value = If(e.ColumnIndex = 0, HeaderText(r), Nothing)
            ElseIf checkCols.Contains(col) Then
                Dim v = If(r.Kind = RowType.Record, GetCellValue(r, col), Nothing)
                e.Value = Not IsNull(v) AndAlso CBool(v)
            Else
                e.Value = CellText(r, col)
            End If
        End Sub

        Private Sub dgv_CellValuePushed(sender As Object, e As DataGridViewCellValueEventArgs) Handles dgv.CellValuePushed
            Dim r = RowAt(e.RowIndex)
            If r Is Nothing OrElse e.ColumnIndex >= viewCols.Count Then Return
            SetCellValue(r, viewCols(e.ColumnIndex), e.Value)
        End Sub

        Private Sub dgv_CellBeginEdit(sender As Object, e As DataGridViewCellCancelEventArgs) Handles dgv.CellBeginEdit
            Dim r = RowAt(e.RowIndex)
            Dim col = If(e.ColumnIndex >= 0 AndAlso e.ColumnIndex < viewCols.Count, viewCols(e.ColumnIndex), Nothing)
            Dim ok = False
            If r IsNot Nothing AndAlso col IsNot Nothing Then
                If r.Kind = RowType.FilterRow Then
                    ok = Not checkCols.Contains(col)
                ElseIf r.Kind = RowType.Record Then
                    ok = col.ActAsSelector OrElse (AllowEdit <> InheritableBoolean.False AndAlso mRoot.AllowEdit <> InheritableBoolean.False AndAlso col.EditType <> EditType.NoEdit)
                End If
            End If
            e.Cancel = Not ok
        End Sub

        Private Sub dgv_CurrentCellDirtyStateChanged(sender As Object, e As EventArgs) Handles dgv.CurrentCellDirtyStateChanged
            If dgv.IsCurrentCellDirty AndAlso TypeOf dgv.CurrentCell Is DataGridViewCheckBoxCell Then dgv.CommitEdit(DataGridViewDataErrorContexts.Commit)
        End Sub

        Private Sub dgv_CellFormatting(sender As Object, e As DataGridViewCellFormattingEventArgs) Handles dgv.CellFormatting
            Dim r = RowAt(e.RowIndex)
            If r Is Nothing Then Return
            Dim cs = e.CellStyle
            Select Case r.Kind
                Case RowType.FilterRow
                    cs.BackColor = Color.FromArgb(255, 255, 225)
                Case RowType.TotalRow
                    cs.BackColor = Color.Gainsboro
                    cs.Font = GetFont(cs.Font, 0, TriState.True)
                Case RowType.GroupHeader
                    cs.BackColor = Color.FromArgb(221, 231, 242)
                    ApplyStyle(cs, GroupRowFormatStyle)
                    cs.Font = GetFont(cs.Font, 0, TriState.True)
                    cs.WrapMode = DataGridViewTriState.False
                Case Else
                    ApplyStyle(cs, RowFormatStyle)
                    If AlternatingColors AndAlso (e.RowIndex - Offset()) Mod 2 = 1 Then
                        cs.BackColor = If(AlternatingRowFormatStyle.BackColor.IsEmpty, Color.FromArgb(240, 240, 240), AlternatingRowFormatStyle.BackColor)
                    End If
                    For Each fc In mRoot.FormatConditions
                        If fc.Enabled AndAlso fc.Column IsNot Nothing AndAlso Meets(r, fc.Column, fc.ConditionOperator, fc.Value1) Then ApplyStyle(cs, fc.FormatStyle)
                    Next
                    If r.RowStyle IsNot Nothing Then ApplyStyle(cs, r.RowStyle)
            End Select
        End Sub

        ' Group headers are painted across the row; texts holding "&" are drawn as they are.
        Private Sub dgv_CellPainting(sender As Object, e As DataGridViewCellPaintingEventArgs) Handles dgv.CellPainting
            Dim r = RowAt(e.RowIndex)
            If r Is Nothing OrElse e.ColumnIndex < 0 Then Return
            Dim selected = (e.State And DataGridViewElementStates.Selected) <> 0
            If r.Kind = RowType.GroupHeader Then
                Using b As New SolidBrush(If(selected, e.CellStyle.SelectionBackColor, e.CellStyle.BackColor))
                    e.Graphics.FillRectangle(b, e.CellBounds)
                End Using
                e.Handled = True
            ElseIf r.Kind <> RowType.Record AndAlso TypeOf dgv.Columns(e.ColumnIndex) Is DataGridViewCheckBoxColumn Then
                e.PaintBackground(e.ClipBounds, selected)
                e.Handled = True
            ElseIf TypeOf dgv.Columns(e.ColumnIndex) Is DataGridViewTextBoxColumn AndAlso TypeOf e.FormattedValue Is String AndAlso CStr(e.FormattedValue).Contains("&") Then
                e.PaintBackground(e.ClipBounds, selected)
                Dim a = e.CellStyle.Alignment
                Dim flags = TextFormatFlags.NoPrefix Or TextFormatFlags.VerticalCenter Or TextFormatFlags.EndEllipsis Or
                    If(a = DataGridViewContentAlignment.MiddleRight, TextFormatFlags.Right, If(a = DataGridViewContentAlignment.MiddleCenter, TextFormatFlags.HorizontalCenter, TextFormatFlags.Left))
                Dim rect = Rectangle.Inflate(e.CellBounds, -1, 0)
                TextRenderer.DrawText(e.Graphics, CStr(e.FormattedValue), e.CellStyle.Font, rect, If(selected, e.CellStyle.SelectionForeColor, e.CellStyle.ForeColor), flags)
                e.Handled = True
            End If
        End Sub

        Private Sub dgv_RowPostPaint(sender As Object, e As DataGridViewRowPostPaintEventArgs) Handles dgv.RowPostPaint
            Dim r = RowAt(e.RowIndex)
            If r Is Nothing OrElse r.Kind <> RowType.GroupHeader Then Return
            Dim selected = (e.State And DataGridViewElementStates.Selected) <> 0
            Dim left = e.RowBounds.Left + If(dgv.RowHeadersVisible, dgv.RowHeadersWidth, 0) + 4
            Dim rect As New Rectangle(left, e.RowBounds.Top, e.RowBounds.Right - left, e.RowBounds.Height)
            TextRenderer.DrawText(e.Graphics, HeaderText(r), GetFont(Font, GroupRowFormatStyle.FontSize, TriState.True), rect,
                                  If(selected, SystemColors.HighlightText, ForeColor), TextFormatFlags.NoPrefix Or TextFormatFlags.VerticalCenter Or TextFormatFlags.Left)
        End Sub

        Private Sub ApplyStyle(cs As DataGridViewCellStyle, st As GridEXFormatStyle)
            If Not st.BackColor.IsEmpty Then cs.BackColor = st.BackColor
            If Not st.ForeColor.IsEmpty Then cs.ForeColor = st.ForeColor : cs.SelectionForeColor = st.ForeColor
            If st.Font IsNot Nothing OrElse st.FontSize > 0 OrElse st.FontBold <> TriState.Empty Then
                cs.Font = GetFont(If(st.Font, cs.Font), st.FontSize, st.FontBold)
            End If
        End Sub

        Private Function GetFont(baseFont As Font, size As Single, bold As TriState) As Font
            If baseFont Is Nothing Then baseFont = Font
            Dim style = baseFont.Style
            If bold = TriState.True Then style = style Or FontStyle.Bold
            If bold = TriState.False Then style = style And Not FontStyle.Bold
            If size <= 0 Then size = baseFont.Size
            Dim key = baseFont.FontFamily.Name & "|" & size & "|" & CInt(style)
            Dim f As Font = Nothing
            If Not fonts.TryGetValue(key, f) Then f = New Font(baseFont.FontFamily, size, style) : fonts(key) = f
            Return f
        End Function

        Private Sub dgv_CurrentCellChanged(sender As Object, e As EventArgs) Handles dgv.CurrentCellChanged
            If Not suppress AndAlso Not dgv.Creating Then CurrentMaybeChanged(True)
        End Sub

        Private Sub dgv_Created(sender As Object, e As EventArgs) Handles dgv.Created
            If Not suppress Then CurrentMaybeChanged(False)
        End Sub

        Private Sub dgv_ColumnHeaderMouseClick(sender As Object, e As DataGridViewCellMouseEventArgs) Handles dgv.ColumnHeaderMouseClick
            If e.ColumnIndex < 0 OrElse e.ColumnIndex >= viewCols.Count Then Return
            Dim col = viewCols(e.ColumnIndex)
            eventDepth += 1
            Try
                RaiseEvent ColumnHeaderClick(Me, New ColumnActionEventArgs(col))
            Finally
                eventDepth -= 1
            End Try
            If e.Button <> MouseButtons.Left OrElse checkCols.Contains(col) Then Return
            Dim order = SortOrder.Ascending
            If mRoot.SortKeys.Count = 1 AndAlso mRoot.SortKeys(0).Column Is col AndAlso mRoot.SortKeys(0).SortOrder = SortOrder.Ascending Then order = SortOrder.Descending
            mRoot.SortKeys.Clear()
            mRoot.SortKeys.Add(col, order)
        End Sub

        Private Sub dgv_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgv.CellClick
            Dim r = RowAt(e.RowIndex)
            If r IsNot Nothing AndAlso r.Kind = RowType.GroupHeader AndAlso e.ColumnIndex <= 0 Then
                r.Expanded = Not r.Expanded
                TableChanged(False)
            End If
        End Sub

        Private Sub dgv_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgv.CellDoubleClick
            Dim r = RowAt(e.RowIndex)
            If r Is Nothing Then Return
            If r.Kind = RowType.GroupHeader AndAlso e.ColumnIndex > 0 Then
                r.Expanded = Not r.Expanded
                TableChanged(False)
            End If
        End Sub

        Private Sub dgv_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgv.CellContentClick
            Dim r = RowAt(e.RowIndex)
            ' A check box click counts at once, not when the cell is left.
            If r IsNot Nothing AndAlso e.ColumnIndex >= 0 AndAlso checkCols.Contains(viewCols(e.ColumnIndex)) AndAlso IsHandleCreated Then
                BeginInvoke(New MethodInvoker(Sub() dgv.EndEdit()))
            End If
            If r IsNot Nothing AndAlso r.Kind = RowType.Record AndAlso e.ColumnIndex >= 0 AndAlso viewCols(e.ColumnIndex).HasButton Then
                RaiseEvent ColumnButtonClick(Me, New ColumnActionEventArgs(viewCols(e.ColumnIndex)))
            End If
        End Sub

        Private Sub dgv_ColumnWidthChanged(sender As Object, e As DataGridViewColumnEventArgs) Handles dgv.ColumnWidthChanged
            If e.Column.Index < viewCols.Count Then viewCols(e.Column.Index).RawWidth = e.Column.Width
        End Sub

        Private Sub dgv_DataError(sender As Object, e As DataGridViewDataErrorEventArgs) Handles dgv.DataError
            e.ThrowException = False
        End Sub

        ' The inner grid's mouse and focus events are the control's own.
        Private Function Outer(e As MouseEventArgs) As MouseEventArgs
            Dim p = PointToClient(dgv.PointToScreen(e.Location))
            Return New MouseEventArgs(e.Button, e.Clicks, p.X, p.Y, e.Delta)
        End Function
        Private Sub dgv_MouseDown(sender As Object, e As MouseEventArgs) Handles dgv.MouseDown
            OnMouseDown(Outer(e))
        End Sub
        Private Sub dgv_MouseMove(sender As Object, e As MouseEventArgs) Handles dgv.MouseMove
            OnMouseMove(Outer(e))
        End Sub
        Private Sub dgv_MouseUp(sender As Object, e As MouseEventArgs) Handles dgv.MouseUp
            OnMouseUp(Outer(e))
        End Sub
        Private Sub dgv_MouseClick(sender As Object, e As MouseEventArgs) Handles dgv.MouseClick
            OnMouseClick(Outer(e))
        End Sub
        Private Sub dgv_DoubleClick(sender As Object, e As EventArgs) Handles dgv.DoubleClick
            OnDoubleClick(e)
        End Sub
        Private Sub dgv_GotFocus(sender As Object, e As EventArgs) Handles dgv.GotFocus
            OnGotFocus(e)
        End Sub
        Private Sub dgv_LostFocus(sender As Object, e As EventArgs) Handles dgv.LostFocus
            OnLostFocus(e)
        End Sub
#End Region

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
            initializing = True
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
            initializing = False
            ApplyLayout()
            Bind()
        End Sub

    End Class

End Namespace
