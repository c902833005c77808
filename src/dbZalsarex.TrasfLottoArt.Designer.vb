Option Strict Off
Option Explicit On

Partial Public Class dbZalsarex
    Inherits Global.System.Data.DataSet
    
    Partial Public Class LottoDataTable
        Inherits Global.System.Data.TypedTableBase(Of LottoRow)
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.LottoRowDeletedEvent) Is Nothing) Then
                RaiseEvent LottoRowDeleted(Me, New LottoRowChangeEvent(CType(e.Row,LottoRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.LottoRowDeletingEvent) Is Nothing) Then
                RaiseEvent LottoRowDeleting(Me, New LottoRowChangeEvent(CType(e.Row,LottoRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub RemoveLottoRow(ByVal row As LottoRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As dbZalsarex = New dbZalsarex()
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "LottoDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
            If xs.Contains(dsSchema.TargetNamespace) Then
                Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Try 
                    Dim schema As Global.System.Xml.Schema.XmlSchema = Nothing
                    dsSchema.Write(s1)
                    Dim schemas As Global.System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                    Do While schemas.MoveNext
                        schema = CType(schemas.Current,Global.System.Xml.Schema.XmlSchema)
                        s2.SetLength(0)
                        schema.Write(s2)
                        If (s1.Length = s2.Length) Then
                            s1.Position = 0
                            s2.Position = 0
                            
                            Do While ((s1.Position <> s1.Length)  _
                                        AndAlso (s1.ReadByte = s2.ReadByte))
                                
                                
                            Loop
                            If (s1.Position = s1.Length) Then
                                Return type
                            End If
                        End If
                        
                    Loop
                Finally
                    If (Not (s1) Is Nothing) Then
                        s1.Close
                    End If
                    If (Not (s2) Is Nothing) Then
                        s2.Close
                    End If
                End Try
            End If
            xs.Add(dsSchema)
            Return type
        End Function
        
        Private Sub LottoDataTable_LottoRowChanging(ByVal sender As System.Object, ByVal e As LottoRowChangeEvent) Handles Me.LottoRowChanging
            
        End Sub
        
    End Class
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class vwTrasfLottoArtDataTable
        Inherits Global.System.Data.TypedTableBase(Of vwTrasfLottoArtRow)
        
        Private columnID As Global.System.Data.DataColumn
        
        Private columnIDLottoIN As Global.System.Data.DataColumn
        
        Private columnIDLottoOut As Global.System.Data.DataColumn
        
        Private columnQta As Global.System.Data.DataColumn
        
        Private columnData As Global.System.Data.DataColumn
        
        Private columnLottoIn As Global.System.Data.DataColumn
        
        Private columnCodArtIn As Global.System.Data.DataColumn
        
        Private columnCodGestIn As Global.System.Data.DataColumn
        
        Private columnDescArtIn As Global.System.Data.DataColumn
        
        Private columnNoteArtIn As Global.System.Data.DataColumn
        
        Private columnPrezzoArtIn As Global.System.Data.DataColumn
        
        Private columnUMArtIn As Global.System.Data.DataColumn
        
        Private columnLottoOut As Global.System.Data.DataColumn
        
        Private columnCodArtOut As Global.System.Data.DataColumn
        
        Private columnCodGestOut As Global.System.Data.DataColumn
        
        Private columnDesArtOut As Global.System.Data.DataColumn
        
        Private columnNoteArtOut As Global.System.Data.DataColumn
        
        Private columnPrezzoArtOut As Global.System.Data.DataColumn
        
        Private columnUMArtOut As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "vwTrasfLottoArt"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New
            Me.TableName = table.TableName
            If (table.CaseSensitive <> table.DataSet.CaseSensitive) Then
                Me.CaseSensitive = table.CaseSensitive
            End If
            If (table.Locale.ToString <> table.DataSet.Locale.ToString) Then
                Me.Locale = table.Locale
            End If
            If (table.Namespace <> table.DataSet.Namespace) Then
                Me.Namespace = table.Namespace
            End If
            Me.Prefix = table.Prefix
            Me.MinimumCapacity = table.MinimumCapacity
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property IDLottoINColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIDLottoIN
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property IDLottoOutColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIDLottoOut
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property QtaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnQta
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property DataColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnData
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property LottoInColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLottoIn
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property CodArtInColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCodArtIn
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property CodGestInColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCodGestIn
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property DescArtInColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDescArtIn
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property NoteArtInColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNoteArtIn
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property PrezzoArtInColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPrezzoArtIn
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property UMArtInColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnUMArtIn
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property LottoOutColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLottoOut
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property CodArtOutColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCodArtOut
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property CodGestOutColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCodGestOut
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property DesArtOutColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDesArtOut
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property NoteArtOutColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNoteArtOut
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property PrezzoArtOutColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPrezzoArtOut
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property UMArtOutColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnUMArtOut
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As vwTrasfLottoArtRow
            Get
                Return CType(Me.Rows(index),vwTrasfLottoArtRow)
            End Get
        End Property
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event vwTrasfLottoArtRowChanging As vwTrasfLottoArtRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event vwTrasfLottoArtRowChanged As vwTrasfLottoArtRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event vwTrasfLottoArtRowDeleting As vwTrasfLottoArtRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event vwTrasfLottoArtRowDeleted As vwTrasfLottoArtRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Sub AddvwTrasfLottoArtRow(ByVal row As vwTrasfLottoArtRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Function AddvwTrasfLottoArtRow( _
                    ByVal ID As Integer,  _
                    ByVal parentLottoRowByLotto_Ingresso As LottoRow,  _
                    ByVal parentvwTrasfLottoArtRowByTrasformazioniConDati As vwTrasfLottoArtRow,  _
                    ByVal Qta As Decimal,  _
                    ByVal Data As Date,  _
                    ByVal LottoIn As String,  _
                    ByVal CodArtIn As Integer,  _
                    ByVal CodGestIn As String,  _
                    ByVal DescArtIn As String,  _
                    ByVal NoteArtIn As String,  _
                    ByVal PrezzoArtIn As Decimal,  _
                    ByVal UMArtIn As String,  _
                    ByVal LottoOut As String,  _
                    ByVal CodArtOut As Integer,  _
                    ByVal CodGestOut As String,  _
                    ByVal DesArtOut As String,  _
                    ByVal NoteArtOut As String,  _
                    ByVal PrezzoArtOut As Decimal,  _
                    ByVal UMArtOut As String) As vwTrasfLottoArtRow
            Dim rowvwTrasfLottoArtRow As vwTrasfLottoArtRow = CType(Me.NewRow,vwTrasfLottoArtRow)
            Dim columnValuesArray() As Object = New Object() {ID, Nothing, Nothing, Qta, Data, LottoIn, CodArtIn, CodGestIn, DescArtIn, NoteArtIn, PrezzoArtIn, UMArtIn, LottoOut, CodArtOut, CodGestOut, DesArtOut, NoteArtOut, PrezzoArtOut, UMArtOut}
            If (Not (parentLottoRowByLotto_Ingresso) Is Nothing) Then
                columnValuesArray(1) = parentLottoRowByLotto_Ingresso(6)
            End If
            If (Not (parentvwTrasfLottoArtRowByTrasformazioniConDati) Is Nothing) Then
                columnValuesArray(2) = parentvwTrasfLottoArtRowByTrasformazioniConDati(1)
            End If
            rowvwTrasfLottoArtRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowvwTrasfLottoArtRow)
            Return rowvwTrasfLottoArtRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function FindByID(ByVal ID As Integer) As vwTrasfLottoArtRow
            Return CType(Me.Rows.Find(New Object() {ID}),vwTrasfLottoArtRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As vwTrasfLottoArtDataTable = CType(MyBase.Clone,vwTrasfLottoArtDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New vwTrasfLottoArtDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnID = MyBase.Columns("ID")
            Me.columnIDLottoIN = MyBase.Columns("IDLottoIN")
            Me.columnIDLottoOut = MyBase.Columns("IDLottoOut")
            Me.columnQta = MyBase.Columns("Qta")
            Me.columnData = MyBase.Columns("Data")
            Me.columnLottoIn = MyBase.Columns("LottoIn")
            Me.columnCodArtIn = MyBase.Columns("CodArtIn")
            Me.columnCodGestIn = MyBase.Columns("CodGestIn")
            Me.columnDescArtIn = MyBase.Columns("DescArtIn")
            Me.columnNoteArtIn = MyBase.Columns("NoteArtIn")
            Me.columnPrezzoArtIn = MyBase.Columns("PrezzoArtIn")
            Me.columnUMArtIn = MyBase.Columns("UMArtIn")
            Me.columnLottoOut = MyBase.Columns("LottoOut")
            Me.columnCodArtOut = MyBase.Columns("CodArtOut")
            Me.columnCodGestOut = MyBase.Columns("CodGestOut")
            Me.columnDesArtOut = MyBase.Columns("DesArtOut")
            Me.columnNoteArtOut = MyBase.Columns("NoteArtOut")
            Me.columnPrezzoArtOut = MyBase.Columns("PrezzoArtOut")
            Me.columnUMArtOut = MyBase.Columns("UMArtOut")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitClass()
            Me.columnID = New Global.System.Data.DataColumn("ID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnID)
            Me.columnIDLottoIN = New Global.System.Data.DataColumn("IDLottoIN", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIDLottoIN)
            Me.columnIDLottoOut = New Global.System.Data.DataColumn("IDLottoOut", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIDLottoOut)
            Me.columnQta = New Global.System.Data.DataColumn("Qta", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnQta)
            Me.columnData = New Global.System.Data.DataColumn("Data", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnData)
            Me.columnLottoIn = New Global.System.Data.DataColumn("LottoIn", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLottoIn)
            Me.columnCodArtIn = New Global.System.Data.DataColumn("CodArtIn", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCodArtIn)
            Me.columnCodGestIn = New Global.System.Data.DataColumn("CodGestIn", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCodGestIn)
            Me.columnDescArtIn = New Global.System.Data.DataColumn("DescArtIn", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDescArtIn)
            Me.columnNoteArtIn = New Global.System.Data.DataColumn("NoteArtIn", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNoteArtIn)
            Me.columnPrezzoArtIn = New Global.System.Data.DataColumn("PrezzoArtIn", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPrezzoArtIn)
            Me.columnUMArtIn = New Global.System.Data.DataColumn("UMArtIn", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUMArtIn)
            Me.columnLottoOut = New Global.System.Data.DataColumn("LottoOut", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLottoOut)
            Me.columnCodArtOut = New Global.System.Data.DataColumn("CodArtOut", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCodArtOut)
            Me.columnCodGestOut = New Global.System.Data.DataColumn("CodGestOut", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCodGestOut)
            Me.columnDesArtOut = New Global.System.Data.DataColumn("DesArtOut", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDesArtOut)
            Me.columnNoteArtOut = New Global.System.Data.DataColumn("NoteArtOut", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNoteArtOut)
            Me.columnPrezzoArtOut = New Global.System.Data.DataColumn("PrezzoArtOut", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPrezzoArtOut)
            Me.columnUMArtOut = New Global.System.Data.DataColumn("UMArtOut", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUMArtOut)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnID}, true))
            Me.columnID.AllowDBNull = false
            Me.columnID.Unique = true
            Me.columnIDLottoIN.AllowDBNull = false
            Me.columnIDLottoOut.AllowDBNull = false
            Me.columnQta.AllowDBNull = false
            Me.columnData.AllowDBNull = false
            Me.columnLottoIn.AllowDBNull = false
            Me.columnLottoIn.MaxLength = 50
            Me.columnCodArtIn.AllowDBNull = false
            Me.columnCodGestIn.MaxLength = 50
            Me.columnDescArtIn.MaxLength = 255
            Me.columnNoteArtIn.MaxLength = 100
            Me.columnPrezzoArtIn.AllowDBNull = false
            Me.columnUMArtIn.MaxLength = 50
            Me.columnLottoOut.AllowDBNull = false
            Me.columnLottoOut.MaxLength = 50
            Me.columnCodArtOut.AllowDBNull = false
            Me.columnCodGestOut.MaxLength = 50
            Me.columnDesArtOut.MaxLength = 255
            Me.columnNoteArtOut.MaxLength = 100
            Me.columnPrezzoArtOut.AllowDBNull = false
            Me.columnUMArtOut.MaxLength = 50
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function NewvwTrasfLottoArtRow() As vwTrasfLottoArtRow
            Return CType(Me.NewRow,vwTrasfLottoArtRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New vwTrasfLottoArtRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(vwTrasfLottoArtRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.vwTrasfLottoArtRowChangedEvent) Is Nothing) Then
                RaiseEvent vwTrasfLottoArtRowChanged(Me, New vwTrasfLottoArtRowChangeEvent(CType(e.Row,vwTrasfLottoArtRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.vwTrasfLottoArtRowChangingEvent) Is Nothing) Then
                RaiseEvent vwTrasfLottoArtRowChanging(Me, New vwTrasfLottoArtRowChangeEvent(CType(e.Row,vwTrasfLottoArtRow), e.Action))
            End If
        End Sub
        
    End Class
    
End Class
