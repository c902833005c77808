' Stand-in for the Janus GridEX grid control's object model (tables, columns, rows, cells,
' drop-downs, format conditions, layout and event arguments): written from the way the program
' calls it; the control itself is in GridEX.vb.
Imports System.ComponentModel
Imports System.Xml

Namespace Janus.Windows.GridEX

    Public Enum InheritableBoolean
        [Default]
        [True]
        [False]
    End Enum
    Public Enum TriState
        Empty
        [True]
        [False]
    End Enum
    Public Enum RowType
        Record
        RecordRoot
        GroupHeader
        FilterRow
        TotalRow
    End Enum
    Public Enum RowCheckState
        Unchecked
        Checked
    End Enum
    Public Enum FilterMode
        None
        Automatic
        Manual
    End Enum
    Public Enum FilterRowButtonStyle
        None
        AutoComplete
        ConditionalOperator
        ConditionOperatorDropDown
    End Enum
    Public Enum FilterConditionOperator
        Equal
        Contains
    End Enum
    Public Enum ConditionOperator
        Equal
        NotEqual
        GreaterThan
        LessThan
        Contains
    End Enum
    Public Enum TextAlignment
        Empty
        Near
        Center
        Far
    End Enum
    Public Enum EditType
        TextBox
        NoEdit
        CheckBox
    End Enum
    Public Enum ColumnType
        Text
        CheckBox
    End Enum
    Public Enum ColumnBoundMode
        Bound
        Unbound
        UnboundFetch
    End Enum
    Public Enum ColumnAutoSizeMode
        [Default]
        AllCells
        AllCellsAndHeader
        AllDataAndHeader
        DataWidth
        DisplayedCellsAndColumnHeader
        DisplayedCellsAndHeader
        DisplayedDataAndHeader
    End Enum
    Public Enum ColumnCompareTarget
        Value
        Text
        ListText
    End Enum
    Public Enum AggregateFunction
        None
        Sum
        Count
    End Enum
    Public Enum SortOrder
        Ascending
        Descending
    End Enum
    Public Enum SelectionMode
        SingleSelection
        MultipleSelection
    End Enum
    Public Enum EditMode
        EditOff
        EditOn
    End Enum
    Public Enum VisualStyle
        Standard
        Office2003
        Office2007
        Office2010
        VS2005
    End Enum
    Public Enum GridLineStyle
        Solid
        Dotted
    End Enum
    Public Enum TotalRowPosition
        BottomFixed
    End Enum
    Public Enum GroupTotals
        [Default]
        ExpandedGroupOnly
        Always
    End Enum
    Public Enum ExportMode
        AllRows
    End Enum
    Public Enum SelectableCells
        [Default]
        SingleCell
    End Enum
    Public Enum FilterEditType
        [Default]
        Combo
        DropDownList
        MultipleValues
        Advanced
    End Enum

    ''' <summary>Colours and font of a row, a cell or a format condition.</summary>
    Public Class GridEXFormatStyle
        Public Property BackColor As Color = Color.Empty
        Public Property ForeColor As Color = Color.Empty
        Public Property FontBold As TriState = TriState.Empty
        Public Property FontSize As Single
        Public Property Font As Font
    End Class

    ''' <summary>A layout: the XML described in the project's LAYOUT.md.</summary>
    Public Class GridEXLayout
        Public Property LayoutString As String = ""

        ' Reads the root table of the layout; Nothing when the string holds none.
        Friend Function ReadRootTable() As GridEXTable
            If String.IsNullOrWhiteSpace(LayoutString) Then Return Nothing
            Dim doc As New XmlDocument()
            doc.LoadXml(LayoutString)
            Dim root = doc.DocumentElement.SelectSingleNode("RootTable")
            Return If(root Is Nothing, Nothing, ReadTable(root))
        End Function

        Private Shared Function ReadTable(node As XmlNode) As GridEXTable
            Dim t As New GridEXTable()
            t.Key = Text(node, "Key")
            t.DataMember = Text(node, "DataMember")
            t.Caption = Text(node, "Caption")
            Dim g = node.SelectSingleNode("Groups/Group")
            If g IsNot Nothing Then t.GroupBy = If(Attr(g, "ColumnKey"), "")
            t.AllowEdit = Bool(Text(node, "AllowEdit"))
            For Each c As XmlNode In node.SelectNodes("Columns/Column")
                Dim col As New GridEXColumn(If(Attr(c, "Key"), ""))
                If Attr(c, "DataMember") <> "" Then col.DataMember = Attr(c, "DataMember")
                If Attr(c, "Caption") IsNot Nothing Then col.Caption = Attr(c, "Caption")
                If Attr(c, "Visible") <> "" Then col.Visible = CBool(Attr(c, "Visible"))
                If Attr(c, "Width") <> "" Then col.Width = CInt(Attr(c, "Width"))
                col.FormatString = If(Attr(c, "FormatString"), "")
                If Attr(c, "TextAlignment") <> "" Then col.TextAlignment = CType([Enum].Parse(GetType(TextAlignment), Attr(c, "TextAlignment"), True), TextAlignment)
                If Attr(c, "EditType") <> "" Then col.EditType = CType([Enum].Parse(GetType(EditType), Attr(c, "EditType"), True), EditType)
                If Attr(c, "ColumnType") <> "" Then col.ColumnType = CType([Enum].Parse(GetType(ColumnType), Attr(c, "ColumnType"), True), ColumnType)
                col.DropDownKey = If(Attr(c, "DropDown"), "")
                If Attr(c, "ActAsSelector") <> "" Then col.ActAsSelector = CBool(Attr(c, "ActAsSelector"))
                col.HasButton = Attr(c, "ButtonStyle") <> "" AndAlso Attr(c, "ButtonStyle") <> "NoButton"
                t.Columns.Add(col)
            Next
            For Each c As XmlNode In node.SelectNodes("ChildTables/Table")
                t.ChildTables.Add(ReadTable(c))
            Next
            Return t
        End Function

        Private Shared Function Text(node As XmlNode, name As String) As String
            Dim n = node.SelectSingleNode(name)
            Return If(n Is Nothing, "", n.InnerText.Trim())
        End Function
        Private Shared Function Attr(node As XmlNode, name As String) As String
            Dim a = node.Attributes(name)
            Return If(a Is Nothing, Nothing, a.Value)
        End Function
        Private Shared Function Bool(s As String) As InheritableBoolean
            If s = "" Then Return InheritableBoolean.Default
            Return If(CBool(s), InheritableBoolean.True, InheritableBoolean.False)
        End Function
    End Class

    ''' <summary>A table of the grid: the root table or a child table.</summary>
    Public Class GridEXTable
        Friend Owner As GridEX
        Friend GroupBy As String = ""
        Friend Filter As Janus.Data.FilterCondition
        Private mRowHeight As Integer

        Public Sub New()
            Columns = New GridEXColumnCollection(Me)
            SortKeys = New GridEXSortKeyCollection(Me)
            FormatConditions = New GridEXFormatConditionCollection(Me)
            ChildTables = New GridEXTableCollection()
        End Sub

        Public Property Key As String = ""
        Public Property DataMember As String = ""
        Public Property Caption As String = ""
        Public Property AllowEdit As InheritableBoolean
        Public ReadOnly Property Columns As GridEXColumnCollection
        Public ReadOnly Property SortKeys As GridEXSortKeyCollection
        Public ReadOnly Property FormatConditions As GridEXFormatConditionCollection
        Public ReadOnly Property ChildTables As GridEXTableCollection

        Public Property RowHeight As Integer
            Get
                Return mRowHeight
            End Get
            Set(value As Integer)
                mRowHeight = value
                Changed(True)
            End Set
        End Property

        ''' <summary>Shows only the rows meeting the condition; Nothing shows all rows.</summary>
        Public Sub ApplyFilter(condition As Janus.Data.FilterCondition)
            Filter = condition
            Changed(False)
        End Sub

        ' Tells the grid showing this table that its columns (layout) or rows need redoing.
        Friend Sub Changed(layout As Boolean)
            If Owner IsNot Nothing Then Owner.TableChanged(layout)
        End Sub
    End Class

    Public Class GridEXTableCollection
        Inherits System.Collections.ObjectModel.Collection(Of GridEXTable)
        Default Public Overloads ReadOnly Property Item(key As String) As GridEXTable
            Get
                Return Me.FirstOrDefault(Function(t) String.Equals(t.Key, key, StringComparison.OrdinalIgnoreCase))
            End Get
        End Property
    End Class

    ''' <summary>A column: where its value comes from and how it is shown.</summary>
    Public Class GridEXColumn
        Friend Table As GridEXTable
        Friend DropDownKey As String = ""
        Friend HasButton As Boolean
        Private mKey, mCaption, mFormat As String
        Private mDataMember As String
        Private mVisible As Boolean = True
        Private mWidth As Integer = 100
        Private mPosition As Integer
        Private mAlign As TextAlignment
        Private mEditType As EditType
        Private mColumnType As ColumnType
        Private mSelector As Boolean
        Private mDropDown As GridEXDropDown

        Public Sub New()
            Me.New("")
        End Sub
        Public Sub New(key As String)
            mKey = key : mCaption = key : mFormat = ""
        End Sub

        Public Property Key As String
            Get
                Return mKey
            End Get
            Set(value As String)
                If mCaption = mKey Then mCaption = value
                mKey = value
                Changed(True)
            End Set
        End Property
        ''' <summary>The data field read; the Key when not set.</summary>
        Public Property DataMember As String
            Get
                Return If(String.IsNullOrEmpty(mDataMember), mKey, mDataMember)
            End Get
            Set(value As String)
                mDataMember = value
            End Set
        End Property
        Public Property Caption As String
            Get
                Return mCaption
            End Get
            Set(value As String)
                mCaption = value : Changed(True)
            End Set
        End Property
        Public Property Visible As Boolean
            Get
                Return mVisible
            End Get
            Set(value As Boolean)
                mVisible = value : Changed(True)
            End Set
        End Property
        Public Property Width As Integer
            Get
                Return mWidth
            End Get
            Set(value As Integer)
                mWidth = value
                If Table IsNot Nothing AndAlso Table.Owner IsNot Nothing Then Table.Owner.ColumnWidthSet(Me)
            End Set
        End Property
        ''' <summary>Place among the table's columns in display order; setting it moves the column.</summary>
        Public Property Position As Integer
            Get
                Return mPosition
            End Get
            Set(value As Integer)
                If Table Is Nothing Then mPosition = value : Return
                Table.Columns.MoveTo(Me, value)
                Changed(True)
            End Set
        End Property
        Friend WriteOnly Property RawWidth As Integer
            Set(value As Integer)
                mWidth = value
            End Set
        End Property
        Friend WriteOnly Property RawPosition As Integer
            Set(value As Integer)
                mPosition = value
            End Set
        End Property
        ''' <summary>Place in the Columns collection, in the order columns were added.</summary>
        Public ReadOnly Property Index As Integer
            Get
                Return If(Table Is Nothing, -1, Table.Columns.IndexOf(Me))
            End Get
        End Property
        Public Property FormatString As String
            Get
                Return mFormat
            End Get
            Set(value As String)
                mFormat = If(value, "") : Changed(False)
            End Set
        End Property
        Public Property TextAlignment As TextAlignment
            Get
                Return mAlign
            End Get
            Set(value As TextAlignment)
                mAlign = value : Changed(True)
            End Set
        End Property
        Public Property EditType As EditType
            Get
                Return mEditType
            End Get
            Set(value As EditType)
                mEditType = value : Changed(True)
            End Set
        End Property
        Public Property ColumnType As ColumnType
            Get
                Return mColumnType
            End Get
            Set(value As ColumnType)
                mColumnType = value : Changed(True)
            End Set
        End Property
        ''' <summary>The column's check box is the row's check state (GetCheckedRows).</summary>
        Public Property ActAsSelector As Boolean
            Get
                Return mSelector
            End Get
            Set(value As Boolean)
                mSelector = value : Changed(True)
            End Set
        End Property
        ''' <summary>Values are shown as the drop-down's DisplayMember of the row whose ValueMember matches.</summary>
        Public Property DropDown As GridEXDropDown
            Get
                If mDropDown Is Nothing AndAlso DropDownKey <> "" AndAlso Table IsNot Nothing AndAlso Table.Owner IsNot Nothing Then
                    Return Table.Owner.DropDowns(DropDownKey)
                End If
                Return mDropDown
            End Get
            Set(value As GridEXDropDown)
                mDropDown = value : Changed(False)
            End Set
        End Property
        Public Property BoundMode As ColumnBoundMode
        Public Property FilterEditType As FilterEditType
        Public Property CompareTarget As ColumnCompareTarget
        Public Property AggregateFunction As AggregateFunction
        Public Property TotalFormatString As String = ""
        Public Property DefaultGroupFormatString As String = ""
        Public Property AutoSizeMode As ColumnAutoSizeMode
        Public Property SelectableCells As SelectableCells

        Friend ReadOnly Property IsCheck As Boolean
            Get
                Return mSelector OrElse mColumnType = ColumnType.CheckBox OrElse mEditType = EditType.CheckBox
            End Get
        End Property

        ''' <summary>Fits the width to the caption and the shown values.</summary>
        Public Sub AutoSize()
            If Table IsNot Nothing AndAlso Table.Owner IsNot Nothing Then Table.Owner.AutoSizeColumn(Me)
        End Sub

        Private Sub Changed(layout As Boolean)
            If Table IsNot Nothing Then Table.Changed(layout)
        End Sub
    End Class

    Public Class GridEXColumnCollection
        Implements IEnumerable(Of GridEXColumn)
        Private ReadOnly table As GridEXTable
        Private ReadOnly items As New List(Of GridEXColumn)

        Friend Sub New(t As GridEXTable)
            table = t
        End Sub

        ''' <summary>The column of that key (any case), or Nothing.</summary>
        Default Public ReadOnly Property Item(key As String) As GridEXColumn
            Get
                Return items.FirstOrDefault(Function(c) String.Equals(c.Key, key, StringComparison.OrdinalIgnoreCase))
            End Get
        End Property
        Default Public ReadOnly Property Item(index As Integer) As GridEXColumn
            Get
                Return items(index)
            End Get
        End Property
        Public ReadOnly Property Count As Integer
            Get
                Return items.Count
            End Get
        End Property

        Public Function Add() As GridEXColumn
            Return Add(New GridEXColumn(""))
        End Function
        Public Function Add(key As String) As GridEXColumn
            Return Add(New GridEXColumn(key))
        End Function
        Public Function Add(column As GridEXColumn) As GridEXColumn
            column.Table = table
            column.RawPosition = items.Count
            items.Add(column)
            table.Changed(True)
            Return column
        End Function
        Friend Function IndexOf(column As GridEXColumn) As Integer
            Return items.IndexOf(column)
        End Function

        ' Columns in display order.
        Friend Function Ordered() As List(Of GridEXColumn)
            Return items.OrderBy(Function(c) c.Position).ToList()
        End Function
        Friend Sub MoveTo(column As GridEXColumn, position As Integer)
            Dim order = Ordered()
            order.Remove(column)
            order.Insert(Math.Max(0, Math.Min(position, order.Count)), column)
            For i = 0 To order.Count - 1
                order(i).RawPosition = i
            Next
        End Sub

        Public Function GetEnumerator() As IEnumerator(Of GridEXColumn) Implements IEnumerable(Of GridEXColumn).GetEnumerator
            Return items.ToList().GetEnumerator()
        End Function
        Private Function GetEnumerator1() As IEnumerator Implements IEnumerable.GetEnumerator
            Return GetEnumerator()
        End Function
    End Class

    Public Class GridEXSortKey
        Public Sub New(column As GridEXColumn, order As SortOrder)
            Me.Column = column : Me.SortOrder = order
        End Sub
        Public Property Column As GridEXColumn
        Public Property SortOrder As SortOrder
    End Class

    Public Class GridEXSortKeyCollection
        Inherits System.Collections.ObjectModel.Collection(Of GridEXSortKey)
        Private ReadOnly table As GridEXTable
        Friend Sub New(t As GridEXTable)
            table = t
        End Sub
        Public Overloads Function Add(columnKey As String) As GridEXSortKey
            Return Add(table.Columns(columnKey), SortOrder.Ascending)
        End Function
        Public Overloads Function Add(column As GridEXColumn, order As SortOrder) As GridEXSortKey
            If column Is Nothing Then Throw New ArgumentNullException(NameOf(column))
            Dim k As New GridEXSortKey(column, order)
            Add(k)
            Return k
        End Function
        Protected Overrides Sub InsertItem(index As Integer, item As GridEXSortKey)
            MyBase.InsertItem(index, item) : table.Changed(False)
        End Sub
        Protected Overrides Sub ClearItems()
            MyBase.ClearItems() : table.Changed(False)
        End Sub
    End Class

    ''' <summary>Rows whose Column value meets the condition get FormatStyle.</summary>
    Public Class GridEXFormatCondition
        Public Property Column As GridEXColumn
        Public Property ConditionOperator As ConditionOperator
        Public Property Value1 As Object
        Public Property Enabled As Boolean = True
        Public Property FormatStyle As New GridEXFormatStyle()
    End Class

    Public Class GridEXFormatConditionCollection
        Inherits System.Collections.ObjectModel.Collection(Of GridEXFormatCondition)
        Private ReadOnly table As GridEXTable
        Friend Sub New(t As GridEXTable)
            table = t
        End Sub
        Protected Overrides Sub InsertItem(index As Integer, item As GridEXFormatCondition)
            MyBase.InsertItem(index, item) : table.Changed(False)
        End Sub
    End Class

    ''' <summary>A value list: a column showing it shows DisplayMember for the stored ValueMember.</summary>
    Public Class GridEXDropDown
        Private map As Dictionary(Of String, String)
        Private mDisplay, mValue As String

        Public Sub New(key As String)
            Me.Key = key
        End Sub
        Public Property Key As String
        Public Property DataSource As Object
        Public Property DataMember As String = ""
        Public Property DisplayMember As String
            Get
                Return mDisplay
            End Get
            Set(value As String)
                mDisplay = value : map = Nothing
            End Set
        End Property
        Public Property ValueMember As String
            Get
                Return mValue
            End Get
            Set(value As String)
                mValue = value : map = Nothing
            End Set
        End Property
        Public Sub SetDataBinding(dataSource As Object, dataMember As String)
            Me.DataSource = dataSource : Me.DataMember = dataMember : map = Nothing
        End Sub

        ''' <summary>The DisplayMember text for a value; the value itself when no row matches.</summary>
        Friend Function DisplayText(value As Object) As String
            If value Is Nothing OrElse IsDBNull(value) Then Return ""
            If map Is Nothing Then map = BuildMap()
            Dim s As String = Nothing
            If map.TryGetValue(Convert.ToString(value), s) Then Return s
            Return Convert.ToString(value)
        End Function
        ' Whether the text is one of the ValueMember values.
        Friend Function HasValue(text As String) As Boolean
            If map Is Nothing Then map = BuildMap()
            Return map.ContainsKey(text)
        End Function

        Private Function BuildMap() As Dictionary(Of String, String)
            Dim m As New Dictionary(Of String, String)
            Dim list = GridEX.ResolveList(DataSource, DataMember)
            If list Is Nothing OrElse String.IsNullOrEmpty(mValue) Then Return m
            For Each item In list
                Dim v = GridEX.ReadField(item, mValue)
                Dim d = If(String.IsNullOrEmpty(mDisplay), v, GridEX.ReadField(item, mDisplay))
                Dim k = Convert.ToString(v)
                If Not m.ContainsKey(k) Then m(k) = If(IsDBNull(d), "", Convert.ToString(d))
            Next
            Return m
        End Function
    End Class

    Public Class GridEXDropDownCollection
        Inherits System.Collections.ObjectModel.Collection(Of GridEXDropDown)
        ''' <summary>Adds a drop-down; a second Add of the same key gives back the one already there.</summary>
        Public Overloads Function Add(key As String) As GridEXDropDown
            Dim d = Item(key)
            If d Is Nothing Then d = New GridEXDropDown(key) : Add(d)
            Return d
        End Function
        Default Public Overloads ReadOnly Property Item(key As String) As GridEXDropDown
            Get
                Return Me.FirstOrDefault(Function(d) String.Equals(d.Key, key, StringComparison.OrdinalIgnoreCase))
            End Get
        End Property
    End Class

    ''' <summary>A row shown by the grid: a record, a group header, the filter row or the total row.</summary>
    Public Class GridEXRow
        Friend ReadOnly Grid As GridEX
        Friend ReadOnly Item As Object
        Friend ReadOnly Kind As RowType
        Friend ReadOnly Unbound As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)
        Friend Children As New List(Of GridEXRow)
        Friend GroupValue As Object
        Friend Expanded As Boolean = True
        Private mCheck As RowCheckState

        Friend Sub New(grid As GridEX, item As Object, kind As RowType)
            Me.Grid = grid : Me.Item = item : Me.Kind = kind
            Cells = New GridEXCellCollection(Me)
        End Sub

        Public ReadOnly Property RowType As RowType
            Get
                Return Kind
            End Get
        End Property
        Public ReadOnly Property Cells As GridEXCellCollection
        Public Property RowStyle As GridEXFormatStyle
        Public Property CheckState As RowCheckState
            Get
                Return mCheck
            End Get
            Set(value As RowCheckState)
                mCheck = value
                Grid.RowChanged(Me)
            End Set
        End Property

        ''' <summary>A group's records, or a record's rows in the first child table.</summary>
        Public Function GetChildRecords() As GridEXRow()
            If Kind = RowType.GroupHeader Then Return Children.ToArray()
            Return Grid.ChildRecordsOf(Me)
        End Function
        ''' <summary>
        ''' BeginEdit has an empty body in this stub, so no edit is started on the bound record. In
        ''' Janus GridEX, BeginEdit puts the row into edit mode. EndEdit below still closes a
        ''' DataRowView edit if one is open.
        ''' </summary>
        Public Sub BeginEdit()
        End Sub
        Public Sub EndEdit()
            Dim v = TryCast(Item, DataRowView)
            If v IsNot Nothing AndAlso v.IsEdit Then v.EndEdit()
            Grid.RowChanged(Me)
        End Sub
    End Class

    Public Class GridEXCell
        Friend ReadOnly Row As GridEXRow
        Public ReadOnly Property Column As GridEXColumn
        Friend Sub New(row As GridEXRow, column As GridEXColumn)
            Me.Row = row : Me.Column = column
        End Sub
        ''' <summary>Read from and written to the bound record (the filter value on the filter row).</summary>
        Public Property Value As Object
            Get
                Return Row.Grid.GetCellValue(Row, Column)
            End Get
            Set(value As Object)
                Row.Grid.SetCellValue(Row, Column, value)
            End Set
        End Property
    End Class

    Public Class GridEXCellCollection
        Private ReadOnly row As GridEXRow
        Friend Sub New(r As GridEXRow)
            row = r
        End Sub
        Default Public ReadOnly Property Item(key As String) As GridEXCell
            Get
                Dim col = row.Grid.FindColumn(row, key)
                If col Is Nothing Then Throw New ArgumentException("Colonna '" & key & "' non presente nella griglia.")
                Return New GridEXCell(row, col)
            End Get
        End Property
    End Class

    Public Class RowLoadEventArgs
        Inherits EventArgs
        Public Sub New(row As GridEXRow)
            Me.Row = row
        End Sub
        Public ReadOnly Property Row As GridEXRow
    End Class

    Public Class ColumnActionEventArgs
        Inherits EventArgs
        Public Sub New(column As GridEXColumn)
            Me.Column = column
        End Sub
        Public ReadOnly Property Column As GridEXColumn
    End Class

    Public Class GroupActionEventArgs
        Inherits EventArgs
    End Class

    Public Delegate Sub RowLoadEventHandler(sender As Object, e As RowLoadEventArgs)
    Public Delegate Sub ColumnActionEventHandler(sender As Object, e As ColumnActionEventArgs)
    Public Delegate Sub GroupActionEventHandler(sender As Object, e As GroupActionEventArgs)

End Namespace
