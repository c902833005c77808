' Defines the Ricetta table of the dbZalsarex DataSet as a typed DataTable with 17 columns, and
' gives both RicettaDataTable and RicettaDettaglioDataTable a shared method that describes the
' table as an XML schema type. A new RicettaDataTable builds its columns and primary key in
' InitClass. A copy made by Clone or by deserialization instead re-binds its cached column fields
' by name in InitVars. Rows come from NewRow through NewRowFromBuilder, so every row is a
' RicettaRow, and the untyped row-change notifications are passed on as typed events. Each
' GetTypedTableSchema call adds the DataSet's schema to the caller's XmlSchemaSet, unless a schema
' matching it byte for byte is already there.
Option Strict Off
Option Explicit On

Partial Public Class dbZalsarex
    Inherits Global.System.Data.DataSet
    
    Partial Public Class RicettaDettaglioDataTable
        Inherits Global.System.Data.TypedTableBase(Of RicettaDettaglioRow)
        
        ''' <summary>
        ''' Returns a complex type that wraps the table's XML content in two wildcards and two fixed
        ''' attributes. It also makes sure the schema set xs holds the whole DataSet schema, by
        ''' writing the schema to memory and comparing it with each schema already in xs under the
        ''' same target namespace. The type object is returned on both exit paths; only the side
        ''' effect on xs differs between them.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            ' A whole dbZalsarex is built on every call, only to read its Namespace and its
            ' serializable schema.
            Dim ds As dbZalsarex = New dbZalsarex()
            ' The first wildcard allows zero or more elements from the XML Schema namespace, such
            ' as an inline schema. Setting MaxOccurs to Decimal.MaxValue is how an
            ' XmlSchemaParticle expresses an unbounded count, and Lax validates these elements
            ' only where a declaration for them is known.
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            ' The second wildcard requires a diffgram element to be present at least once.
            ' MaxOccurs keeps its default of 1, so exactly one such element is expected.
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            ' Both attributes carry fixed values, the DataSet's namespace and this table's type
            ' name, so every valid instance must repeat exactly those strings.
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "RicettaDettaglioDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            ' The whole DataSet's schema is produced here, and its TargetNamespace is the key for
            ' the lookup in xs that follows.
            Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
            ' When xs has no schema under that namespace yet, the comparison is skipped and the
            ' code goes straight to adding dsSchema.
            If xs.Contains(dsSchema.TargetNamespace) Then
                ' s1 receives the text of dsSchema once. s2 is a single buffer reused for each
                ' candidate schema, so only two streams exist however many schemas the namespace
                ' holds.
                Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Try 
                    Dim schema As Global.System.Xml.Schema.XmlSchema = Nothing
                    dsSchema.Write(s1)
                    Dim schemas As Global.System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                    Do While schemas.MoveNext
                        schema = CType(schemas.Current,Global.System.Xml.Schema.XmlSchema)
                        ' Truncating s2 before each write matters. Without it, a shorter candidate
                        ' written over a longer earlier one would leave old bytes behind, and both
                        ' the length test and the byte comparison would see stale data.
                        s2.SetLength(0)
                        schema.Write(s2)
                        ' Comparing lengths first is a cheap filter. For example, a 1200-byte
                        ' dsSchema against a 1180-byte candidate skips the byte loop entirely and
                        ' moves to the next schema.
                        If (s1.Length = s2.Length) Then
                            ' Both streams sit at their ends after being written, so they are
                            ' rewound before being read.
                            s1.Position = 0
                            s2.Position = 0
                            
                            ' The loop has no body because each ReadByte advances its stream. It
                            ' stops at the first pair of unequal bytes read, or when s1 reaches
                            ' its end.
                            Do While ((s1.Position <> s1.Length)  _
                                        AndAlso (s1.ReadByte = s2.ReadByte))
                                
                                
                            Loop
                            ' Reaching the end of s1 counts as a match. The method then returns
                            ' without adding dsSchema, so xs does not receive a second copy of the
                            ' same schema text.
                            If (s1.Position = s1.Length) Then
                                Return type
                            End If
                        End If
                        
                    Loop
                Finally
                    ' The Finally block closes both buffers on every exit, including the early
                    ' Return inside the loop and any exception thrown by Write.
                    If (Not (s1) Is Nothing) Then
                        s1.Close
                    End If
                    If (Not (s2) Is Nothing) Then
                        s2.Close
                    End If
                End Try
            End If
            ' Reached when xs had no schema for the namespace or when no candidate matched. Adding
            ' dsSchema here lets a later call that produces the same schema text find it and
            ' return early.
            xs.Add(dsSchema)
            Return type
        End Function
    End Class
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class RicettaDataTable
        Inherits Global.System.Data.TypedTableBase(Of RicettaRow)
        
        ''' <summary>
        ''' Column fields cached so the typed properties return them without a lookup by name.
        ''' InitClass sets them on a newly built table, and InitVars sets them on a clone or a
        ''' deserialized copy. They stay Nothing until one of the two has run.
        ''' </summary>
        Private columnID As Global.System.Data.DataColumn
        
        Private columnDescrizione As Global.System.Data.DataColumn
        
        Private columnTipologia As Global.System.Data.DataColumn
        
        Private columnNote As Global.System.Data.DataColumn
        
        Private columnIDArticoloProdotto As Global.System.Data.DataColumn
        
        Private columnDataIns As Global.System.Data.DataColumn
        
        Private columnUserIns As Global.System.Data.DataColumn
        
        Private columnDataMod As Global.System.Data.DataColumn
        
        Private columnUserMod As Global.System.Data.DataColumn
        
        Private columnGiriStandard As Global.System.Data.DataColumn
        
        Private columnResaAttesa As Global.System.Data.DataColumn
        
        Private columnDurataMesi As Global.System.Data.DataColumn
        
        Private columnEtichettaTipo As Global.System.Data.DataColumn
        
        Private columnEvento1 As Global.System.Data.DataColumn
        
        Private columnEvento2 As Global.System.Data.DataColumn
        
        Private columnEvento3 As Global.System.Data.DataColumn
        
        Private columnEvento4 As Global.System.Data.DataColumn
        
        ''' <summary>
        ''' Creates an empty table named "Ricetta". BeginInit and EndInit put the table into
        ''' initialization mode while InitClass adds the columns and the primary-key constraint.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "Ricetta"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        ''' <summary>
        ''' Copies only table-level settings from another DataTable and adds no columns.
        ''' CaseSensitive, Locale and Namespace are copied only when they differ from the source's
        ''' DataSet, so settings the source merely inherits stay inherited here. table.DataSet is
        ''' read, so the source must belong to a DataSet.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New
            Me.TableName = table.TableName
            If (table.CaseSensitive <> table.DataSet.CaseSensitive) Then
                Me.CaseSensitive = table.CaseSensitive
            End If
            ' Locales are compared by their culture names. For example, "it-IT" in the table
            ' against "en-US" in its DataSet counts as a difference, so the table's locale is
            ' copied.
            If (table.Locale.ToString <> table.DataSet.Locale.ToString) Then
                Me.Locale = table.Locale
            End If
            If (table.Namespace <> table.DataSet.Namespace) Then
                Me.Namespace = table.Namespace
            End If
            ' Prefix and MinimumCapacity are copied unconditionally, because they have no
            ' DataSet-level value to inherit.
            Me.Prefix = table.Prefix
            Me.MinimumCapacity = table.MinimumCapacity
        End Sub
        
        ''' <summary>
        ''' The base constructor restores the columns from the serialized data. InitVars must
        ''' follow, or every column property would return Nothing.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        ''' <summary>
        ''' Each column property returns its cached field, so it reflects whichever of InitClass or
        ''' InitVars ran last on this instance.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property DescrizioneColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDescrizione
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property TipologiaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTipologia
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property NoteColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNote
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property IDArticoloProdottoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIDArticoloProdotto
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property DataInsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDataIns
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property UserInsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnUserIns
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property DataModColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDataMod
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property UserModColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnUserMod
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property GiriStandardColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnGiriStandard
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property ResaAttesaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnResaAttesa
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property DurataMesiColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDurataMesi
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property EtichettaTipoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEtichettaTipo
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Evento1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnEvento1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Evento2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnEvento2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Evento3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnEvento3
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Evento4Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnEvento4
            End Get
        End Property
        
        ''' <summary>
        ''' Rows.Count also includes rows marked Deleted whose changes have not been accepted yet.
        ''' Browsable(false) hides this property from designer property grids.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        ''' <summary>
        ''' The cast always succeeds for rows this table created, because NewRowFromBuilder builds
        ''' only RicettaRow. An index outside 0 to Count-1 throws from Rows.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As RicettaRow
            Get
                Return CType(Me.Rows(index),RicettaRow)
            End Get
        End Property
        
        ''' <summary>
        ''' These four events are raised from the On* overrides further down, and only when at least
        ''' one handler is attached. The Changing and Deleting events come before the change takes
        ''' effect; the Changed and Deleted events come after it.
        ''' </summary>
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event RicettaRowChanging As RicettaRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event RicettaRowChanged As RicettaRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event RicettaRowDeleting As RicettaRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event RicettaRowDeleted As RicettaRowChangeEventHandler
        
        ''' <summary>
        ''' The row must be detached and created by this table, for example through NewRicettaRow.
        ''' Rows.Add rejects a row that belongs to another table or is already in this one, and it
        ''' enforces the primary key and the non-null columns.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Sub AddRicettaRow(ByVal row As RicettaRow)
            Me.Rows.Add(row)
        End Sub
        
        ''' <summary>
        ''' Builds, fills and adds a row in one call, returning the added row so the caller can read
        ''' its generated ID. On a new table, the first call gives ID -1 and the second gives ID -2,
        ''' following the seed and step set in InitClass.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Function AddRicettaRow(ByVal Descrizione As String, ByVal Tipologia As String, ByVal Note As String, ByVal IDArticoloProdotto As Integer, ByVal DataIns As Date, ByVal UserIns As String, ByVal DataMod As Date, ByVal UserMod As String, ByVal GiriStandard As Decimal, ByVal ResaAttesa As Decimal, ByVal DurataMesi As Integer, ByVal EtichettaTipo As String, ByVal Evento1 As String, ByVal Evento2 As String, ByVal Evento3 As String, ByVal Evento4 As String) As RicettaRow
            Dim rowRicettaRow As RicettaRow = CType(Me.NewRow,RicettaRow)
            ' The array order must match the column order in InitClass, with slot 0 for ID through
            ' slot 16 for Evento4. Nothing in slot 0 supplies no value, so ID keeps the
            ' auto-increment value.
            Dim columnValuesArray() As Object = New Object() {Nothing, Descrizione, Tipologia, Note, IDArticoloProdotto, DataIns, UserIns, DataMod, UserMod, GiriStandard, ResaAttesa, DurataMesi, EtichettaTipo, Evento1, Evento2, Evento3, Evento4}
            ' Values are checked as they are assigned to ItemArray. A Tipologia of 11 characters
            ' exceeds its MaxLength of 10 and throws before the row is added.
            rowRicettaRow.ItemArray = columnValuesArray
            ' A Nothing Descrizione or UserIns leaves a non-null column without a value, so this
            ' Add throws.
            Me.Rows.Add(rowRicettaRow)
            Return rowRicettaRow
        End Function
        
        ''' <summary>
        ''' Rows.Find searches by the primary key, which Constraint1 sets to ID, and returns Nothing
        ''' when no row has that ID. A row added locally carries a negative ID, for example
        ''' FindByID(-1) for the first row of a new table.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function FindByID(ByVal ID As Integer) As RicettaRow
            Return CType(Me.Rows.Find(New Object() {ID}),RicettaRow)
        End Function
        
        ''' <summary>
        ''' The base Clone copies the schema into a new instance created through CreateInstance.
        ''' InitVars then binds the clone's column fields to its own columns.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As RicettaDataTable = CType(MyBase.Clone,RicettaDataTable)
            cln.InitVars
            Return cln
        End Function
        
        ''' <summary>
        ''' The base class creates copies through this method, so clones and similar copies are
        ''' RicettaDataTable instances rather than plain DataTables.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New RicettaDataTable()
        End Function
        
        ''' <summary>
        ''' Looks columns up by name and creates nothing. A name missing from the table leaves its
        ''' field Nothing, and every later access through that property then returns Nothing.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnID = MyBase.Columns("ID")
            Me.columnDescrizione = MyBase.Columns("Descrizione")
            Me.columnTipologia = MyBase.Columns("Tipologia")
            Me.columnNote = MyBase.Columns("Note")
            Me.columnIDArticoloProdotto = MyBase.Columns("IDArticoloProdotto")
            Me.columnDataIns = MyBase.Columns("DataIns")
            Me.columnUserIns = MyBase.Columns("UserIns")
            Me.columnDataMod = MyBase.Columns("DataMod")
            Me.columnUserMod = MyBase.Columns("UserMod")
            Me.columnGiriStandard = MyBase.Columns("GiriStandard")
            Me.columnResaAttesa = MyBase.Columns("ResaAttesa")
            Me.columnDurataMesi = MyBase.Columns("DurataMesi")
            Me.columnEtichettaTipo = MyBase.Columns("EtichettaTipo")
            Me.columnEvento1 = MyBase.Columns("Evento1")
            Me.columnEvento2 = MyBase.Columns("Evento2")
            Me.columnEvento3 = MyBase.Columns("Evento3")
            Me.columnEvento4 = MyBase.Columns("Evento4")
        End Sub
        
        ''' <summary>
        ''' The order of the columns added here defines the ItemArray order that AddRicettaRow
        ''' relies on.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitClass()
            Me.columnID = New Global.System.Data.DataColumn("ID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnID)
            Me.columnDescrizione = New Global.System.Data.DataColumn("Descrizione", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDescrizione)
            Me.columnTipologia = New Global.System.Data.DataColumn("Tipologia", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTipologia)
            Me.columnNote = New Global.System.Data.DataColumn("Note", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNote)
            Me.columnIDArticoloProdotto = New Global.System.Data.DataColumn("IDArticoloProdotto", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIDArticoloProdotto)
            Me.columnDataIns = New Global.System.Data.DataColumn("DataIns", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDataIns)
            Me.columnUserIns = New Global.System.Data.DataColumn("UserIns", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUserIns)
            Me.columnDataMod = New Global.System.Data.DataColumn("DataMod", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDataMod)
            Me.columnUserMod = New Global.System.Data.DataColumn("UserMod", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUserMod)
            Me.columnGiriStandard = New Global.System.Data.DataColumn("GiriStandard", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGiriStandard)
            Me.columnResaAttesa = New Global.System.Data.DataColumn("ResaAttesa", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnResaAttesa)
            Me.columnDurataMesi = New Global.System.Data.DataColumn("DurataMesi", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDurataMesi)
            Me.columnEtichettaTipo = New Global.System.Data.DataColumn("EtichettaTipo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEtichettaTipo)
            Me.columnEvento1 = New Global.System.Data.DataColumn("Evento1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEvento1)
            Me.columnEvento2 = New Global.System.Data.DataColumn("Evento2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEvento2)
            Me.columnEvento3 = New Global.System.Data.DataColumn("Evento3", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEvento3)
            Me.columnEvento4 = New Global.System.Data.DataColumn("Evento4", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEvento4)
            ' The final True makes Constraint1 the primary key on ID, which Rows.Find in FindByID
            ' requires.
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnID}, true))
            ' With a seed of -1 and a step of -1, the generated IDs run -1, -2, -3 and so on.
            ' ReadOnly blocks changing ID once a row is in the table.
            Me.columnID.AutoIncrement = true
            Me.columnID.AutoIncrementSeed = -1
            Me.columnID.AutoIncrementStep = -1
            Me.columnID.AllowDBNull = false
            Me.columnID.ReadOnly = true
            Me.columnID.Unique = true
            ' Only ID, Descrizione, DataIns and UserIns refuse DBNull; every other column accepts
            ' it. MaxLength applies only to the string columns, and the Decimal and Integer
            ' columns have no limits here.
            Me.columnDescrizione.AllowDBNull = false
            Me.columnDescrizione.MaxLength = 50
            Me.columnTipologia.MaxLength = 10
            Me.columnNote.MaxLength = 200
            Me.columnDataIns.AllowDBNull = false
            Me.columnUserIns.AllowDBNull = false
            Me.columnUserIns.MaxLength = 50
            Me.columnUserMod.MaxLength = 50
            Me.columnEtichettaTipo.MaxLength = 50
            Me.columnEvento1.MaxLength = 50
            Me.columnEvento2.MaxLength = 50
            Me.columnEvento3.MaxLength = 50
            Me.columnEvento4.MaxLength = 50
        End Sub
        
        ''' <summary>
        ''' The returned row is detached, so it has no effect on Rows, Count or the events until it
        ''' is passed to AddRicettaRow.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function NewRicettaRow() As RicettaRow
            Return CType(Me.NewRow,RicettaRow)
        End Function
        
        ''' <summary>
        ''' DataTable.NewRow calls this method, which is why every row of this table is a RicettaRow
        ''' and the typed casts elsewhere hold.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New RicettaRow(builder)
        End Function
        
        ''' <summary>
        ''' Tells the base DataTable which row type to use, so that it matches the rows
        ''' NewRowFromBuilder builds.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(RicettaRow)
        End Function
        
        ''' <summary>
        ''' The base handler runs first, and the typed event follows with the same row cast to
        ''' RicettaRow and the same action.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.RicettaRowChangedEvent) Is Nothing) Then
                RaiseEvent RicettaRowChanged(Me, New RicettaRowChangeEvent(CType(e.Row,RicettaRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.RicettaRowChangingEvent) Is Nothing) Then
                RaiseEvent RicettaRowChanging(Me, New RicettaRowChangeEvent(CType(e.Row,RicettaRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.RicettaRowDeletedEvent) Is Nothing) Then
                RaiseEvent RicettaRowDeleted(Me, New RicettaRowChangeEvent(CType(e.Row,RicettaRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.RicettaRowDeletingEvent) Is Nothing) Then
                RaiseEvent RicettaRowDeleting(Me, New RicettaRowChangeEvent(CType(e.Row,RicettaRow), e.Action))
            End If
        End Sub
        
        ''' <summary>
        ''' Rows.Remove takes the row out of the table entirely instead of marking it Deleted, so
        ''' Count drops at once and the row is no longer found by FindByID.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub RemoveRicettaRow(ByVal row As RicettaRow)
            Me.Rows.Remove(row)
        End Sub
        
        ''' <summary>
        ''' Uses the same steps as the RicettaDettaglioDataTable version, and this class names it
        ''' through XmlSchemaProviderAttribute. A call for either table adds the same DataSet schema
        ''' to xs, so calling both against one set adds it once when the comparison finds a match.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            ' A new dbZalsarex is built on each call to supply the namespace and the schema
            ' compared against xs.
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
            ' This fixed type name is the only value that differs from the
            ' RicettaDettaglioDataTable version of this method.
            attribute2.FixedValue = "RicettaDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
            ' The byte comparison runs only when xs already has schemas under the DataSet's target
            ' namespace.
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
                        ' Candidates whose written length differs from dsSchema are skipped
                        ' without reading any bytes.
                        If (s1.Length = s2.Length) Then
                            s1.Position = 0
                            s2.Position = 0
                            
                            ' Each ReadByte moves its stream forward, so the loop advances until a
                            ' pair of unequal bytes is read or s1 is used up.
                            Do While ((s1.Position <> s1.Length)  _
                                        AndAlso (s1.ReadByte = s2.ReadByte))
                                
                                
                            Loop
                            ' Ending at the end of s1 counts as a match, and the method returns
                            ' early so the matching schema in xs is not duplicated.
                            If (s1.Position = s1.Length) Then
                                Return type
                            End If
                        End If
                        
                    Loop
                Finally
                    ' The streams are closed here whether the method returned a match, finished
                    ' the loop, or threw.
                    If (Not (s1) Is Nothing) Then
                        s1.Close
                    End If
                    If (Not (s2) Is Nothing) Then
                        s2.Close
                    End If
                End Try
            End If
            ' No matching schema was found, so dsSchema joins xs, and a later call with the same
            ' schema text then returns early.
            xs.Add(dsSchema)
            Return type
        End Function
    End Class
    
End Class
