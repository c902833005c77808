Option Strict Off
Option Explicit On

'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("dbZalsarex"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet")>  _
Partial Public Class dbZalsarex
    Inherits Global.System.Data.DataSet
    
    Private tableDesvar As DesvarDataTable
    
    Private tableLotto_Lotto As Lotto_LottoDataTable
    
    Private tablevwGiacenza As vwGiacenzaDataTable
    
    Private tableRicettaDettaglio As RicettaDettaglioDataTable
    
    Private tableRicetta As RicettaDataTable
    
    Private tableGetTotaliLottiConRicetta As GetTotaliLottiConRicettaDataTable
    
    Private tableLottoNonUsato As LottoNonUsatoDataTable
    
    Private tableCliente As ClienteDataTable
    
    Private tableLotto As LottoDataTable
    
    Private tablevwTrasfLottoArt As vwTrasfLottoArtDataTable
    
    Private tableComboPadre As ComboPadreDataTable
    
    Private tableComboListino As ComboListinoDataTable
    
    Private tableRicalcolaVolumeOrdine As RicalcolaVolumeOrdineDataTable
    
    Private tableFiliale As FilialeDataTable
    
    Private relationTrasformazioniLottiDiOrigine As Global.System.Data.DataRelation
    
    Private relationLotto_Ingresso As Global.System.Data.DataRelation
    
    Private relationTrasformazioniConDati As Global.System.Data.DataRelation
    
    Private relationLotto_Destinazione As Global.System.Data.DataRelation
    
    Private _schemaSerializationMode As Global.System.Data.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Sub New()
        MyBase.New
        Me.BeginInit
        Me.InitClass
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler MyBase.Relations.CollectionChanged, schemaChangedHandler
        Me.EndInit
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
        MyBase.New(info, context, false)
        If (Me.IsBinarySerialized(info, context) = true) Then
            Me.InitVars(false)
            Dim schemaChangedHandler1 As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
            AddHandler Me.Tables.CollectionChanged, schemaChangedHandler1
            AddHandler Me.Relations.CollectionChanged, schemaChangedHandler1
            Return
        End If
        Dim strSchema As String = CType(info.GetValue("XmlSchema", GetType(String)),String)
        If (Me.DetermineSchemaSerializationMode(info, context) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
            ds.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
            If (Not (ds.Tables("Desvar")) Is Nothing) Then
                MyBase.Tables.Add(New DesvarDataTable(ds.Tables("Desvar")))
            End If
            If (Not (ds.Tables("Lotto_Lotto")) Is Nothing) Then
                MyBase.Tables.Add(New Lotto_LottoDataTable(ds.Tables("Lotto_Lotto")))
            End If
            If (Not (ds.Tables("vwGiacenza")) Is Nothing) Then
                MyBase.Tables.Add(New vwGiacenzaDataTable(ds.Tables("vwGiacenza")))
            End If
            If (Not (ds.Tables("RicettaDettaglio")) Is Nothing) Then
                MyBase.Tables.Add(New RicettaDettaglioDataTable(ds.Tables("RicettaDettaglio")))
            End If
            If (Not (ds.Tables("Ricetta")) Is Nothing) Then
                MyBase.Tables.Add(New RicettaDataTable(ds.Tables("Ricetta")))
            End If
            If (Not (ds.Tables("GetTotaliLottiConRicetta")) Is Nothing) Then
                MyBase.Tables.Add(New GetTotaliLottiConRicettaDataTable(ds.Tables("GetTotaliLottiConRicetta")))
            End If
            If (Not (ds.Tables("LottoNonUsato")) Is Nothing) Then
                MyBase.Tables.Add(New LottoNonUsatoDataTable(ds.Tables("LottoNonUsato")))
            End If
            If (Not (ds.Tables("Cliente")) Is Nothing) Then
                MyBase.Tables.Add(New ClienteDataTable(ds.Tables("Cliente")))
            End If
            If (Not (ds.Tables("Lotto")) Is Nothing) Then
                MyBase.Tables.Add(New LottoDataTable(ds.Tables("Lotto")))
            End If
            If (Not (ds.Tables("vwTrasfLottoArt")) Is Nothing) Then
                MyBase.Tables.Add(New vwTrasfLottoArtDataTable(ds.Tables("vwTrasfLottoArt")))
            End If
            If (Not (ds.Tables("ComboPadre")) Is Nothing) Then
                MyBase.Tables.Add(New ComboPadreDataTable(ds.Tables("ComboPadre")))
            End If
            If (Not (ds.Tables("ComboListino")) Is Nothing) Then
                MyBase.Tables.Add(New ComboListinoDataTable(ds.Tables("ComboListino")))
            End If
            If (Not (ds.Tables("RicalcolaVolumeOrdine")) Is Nothing) Then
                MyBase.Tables.Add(New RicalcolaVolumeOrdineDataTable(ds.Tables("RicalcolaVolumeOrdine")))
            End If
            If (Not (ds.Tables("Filiale")) Is Nothing) Then
                MyBase.Tables.Add(New FilialeDataTable(ds.Tables("Filiale")))
            End If
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            Me.Merge(ds, false, Global.System.Data.MissingSchemaAction.Add)
            Me.InitVars
        Else
            Me.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
        End If
        Me.GetSerializationData(info, context)
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler Me.Relations.CollectionChanged, schemaChangedHandler
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Desvar() As DesvarDataTable
        Get
            Return Me.tableDesvar
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Lotto_Lotto() As Lotto_LottoDataTable
        Get
            Return Me.tableLotto_Lotto
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property vwGiacenza() As vwGiacenzaDataTable
        Get
            Return Me.tablevwGiacenza
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property RicettaDettaglio() As RicettaDettaglioDataTable
        Get
            Return Me.tableRicettaDettaglio
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Ricetta() As RicettaDataTable
        Get
            Return Me.tableRicetta
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property GetTotaliLottiConRicetta() As GetTotaliLottiConRicettaDataTable
        Get
            Return Me.tableGetTotaliLottiConRicetta
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property LottoNonUsato() As LottoNonUsatoDataTable
        Get
            Return Me.tableLottoNonUsato
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Cliente() As ClienteDataTable
        Get
            Return Me.tableCliente
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Lotto() As LottoDataTable
        Get
            Return Me.tableLotto
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property vwTrasfLottoArt() As vwTrasfLottoArtDataTable
        Get
            Return Me.tablevwTrasfLottoArt
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property ComboPadre() As ComboPadreDataTable
        Get
            Return Me.tableComboPadre
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property ComboListino() As ComboListinoDataTable
        Get
            Return Me.tableComboListino
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property RicalcolaVolumeOrdine() As RicalcolaVolumeOrdineDataTable
        Get
            Return Me.tableRicalcolaVolumeOrdine
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Filiale() As FilialeDataTable
        Get
            Return Me.tableFiliale
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.BrowsableAttribute(true),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Visible)>  _
    Public Overrides Property SchemaSerializationMode() As Global.System.Data.SchemaSerializationMode
        Get
            Return Me._schemaSerializationMode
        End Get
        Set
            Me._schemaSerializationMode = value
        End Set
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public Shadows ReadOnly Property Tables() As Global.System.Data.DataTableCollection
        Get
            Return MyBase.Tables
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public Shadows ReadOnly Property Relations() As Global.System.Data.DataRelationCollection
        Get
            Return MyBase.Relations
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Protected Overrides Sub InitializeDerivedDataSet()
        Me.BeginInit
        Me.InitClass
        Me.EndInit
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As dbZalsarex = CType(MyBase.Clone,dbZalsarex)
        cln.InitVars
        cln.SchemaSerializationMode = Me.SchemaSerializationMode
        Return cln
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Protected Overrides Function ShouldSerializeTables() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Protected Overrides Function ShouldSerializeRelations() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Protected Overrides Sub ReadXmlSerializable(ByVal reader As Global.System.Xml.XmlReader)
        If (Me.DetermineSchemaSerializationMode(reader) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            Me.Reset
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
            ds.ReadXml(reader)
            If (Not (ds.Tables("Desvar")) Is Nothing) Then
                MyBase.Tables.Add(New DesvarDataTable(ds.Tables("Desvar")))
            End If
            If (Not (ds.Tables("Lotto_Lotto")) Is Nothing) Then
                MyBase.Tables.Add(New Lotto_LottoDataTable(ds.Tables("Lotto_Lotto")))
            End If
            If (Not (ds.Tables("vwGiacenza")) Is Nothing) Then
                MyBase.Tables.Add(New vwGiacenzaDataTable(ds.Tables("vwGiacenza")))
            End If
            If (Not (ds.Tables("RicettaDettaglio")) Is Nothing) Then
                MyBase.Tables.Add(New RicettaDettaglioDataTable(ds.Tables("RicettaDettaglio")))
            End If
            If (Not (ds.Tables("Ricetta")) Is Nothing) Then
                MyBase.Tables.Add(New RicettaDataTable(ds.Tables("Ricetta")))
            End If
            If (Not (ds.Tables("GetTotaliLottiConRicetta")) Is Nothing) Then
                MyBase.Tables.Add(New GetTotaliLottiConRicettaDataTable(ds.Tables("GetTotaliLottiConRicetta")))
            End If
            If (Not (ds.Tables("LottoNonUsato")) Is Nothing) Then
                MyBase.Tables.Add(New LottoNonUsatoDataTable(ds.Tables("LottoNonUsato")))
            End If
            If (Not (ds.Tables("Cliente")) Is Nothing) Then
                MyBase.Tables.Add(New ClienteDataTable(ds.Tables("Cliente")))
            End If
            If (Not (ds.Tables("Lotto")) Is Nothing) Then
                MyBase.Tables.Add(New LottoDataTable(ds.Tables("Lotto")))
            End If
            If (Not (ds.Tables("vwTrasfLottoArt")) Is Nothing) Then
                MyBase.Tables.Add(New vwTrasfLottoArtDataTable(ds.Tables("vwTrasfLottoArt")))
            End If
            If (Not (ds.Tables("ComboPadre")) Is Nothing) Then
                MyBase.Tables.Add(New ComboPadreDataTable(ds.Tables("ComboPadre")))
            End If
            If (Not (ds.Tables("ComboListino")) Is Nothing) Then
                MyBase.Tables.Add(New ComboListinoDataTable(ds.Tables("ComboListino")))
            End If
            If (Not (ds.Tables("RicalcolaVolumeOrdine")) Is Nothing) Then
                MyBase.Tables.Add(New RicalcolaVolumeOrdineDataTable(ds.Tables("RicalcolaVolumeOrdine")))
            End If
            If (Not (ds.Tables("Filiale")) Is Nothing) Then
                MyBase.Tables.Add(New FilialeDataTable(ds.Tables("Filiale")))
            End If
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            Me.Merge(ds, false, Global.System.Data.MissingSchemaAction.Add)
            Me.InitVars
        Else
            Me.ReadXml(reader)
            Me.InitVars
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Protected Overrides Function GetSchemaSerializable() As Global.System.Xml.Schema.XmlSchema
        Dim stream As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
        Me.WriteXmlSchema(New Global.System.Xml.XmlTextWriter(stream, Nothing))
        stream.Position = 0
        Return Global.System.Xml.Schema.XmlSchema.Read(New Global.System.Xml.XmlTextReader(stream), Nothing)
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Friend Overloads Sub InitVars()
        Me.InitVars(true)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Friend Overloads Sub InitVars(ByVal initTable As Boolean)
        Me.tableDesvar = CType(MyBase.Tables("Desvar"),DesvarDataTable)
        If (initTable = true) Then
            If (Not (Me.tableDesvar) Is Nothing) Then
                Me.tableDesvar.InitVars
            End If
        End If
        Me.tableLotto_Lotto = CType(MyBase.Tables("Lotto_Lotto"),Lotto_LottoDataTable)
        If (initTable = true) Then
            If (Not (Me.tableLotto_Lotto) Is Nothing) Then
                Me.tableLotto_Lotto.InitVars
            End If
        End If
        Me.tablevwGiacenza = CType(MyBase.Tables("vwGiacenza"),vwGiacenzaDataTable)
        If (initTable = true) Then
            If (Not (Me.tablevwGiacenza) Is Nothing) Then
                Me.tablevwGiacenza.InitVars
            End If
        End If
        Me.tableRicettaDettaglio = CType(MyBase.Tables("RicettaDettaglio"),RicettaDettaglioDataTable)
        If (initTable = true) Then
            If (Not (Me.tableRicettaDettaglio) Is Nothing) Then
                Me.tableRicettaDettaglio.InitVars
            End If
        End If
        Me.tableRicetta = CType(MyBase.Tables("Ricetta"),RicettaDataTable)
        If (initTable = true) Then
            If (Not (Me.tableRicetta) Is Nothing) Then
                Me.tableRicetta.InitVars
            End If
        End If
        Me.tableGetTotaliLottiConRicetta = CType(MyBase.Tables("GetTotaliLottiConRicetta"),GetTotaliLottiConRicettaDataTable)
        If (initTable = true) Then
            If (Not (Me.tableGetTotaliLottiConRicetta) Is Nothing) Then
                Me.tableGetTotaliLottiConRicetta.InitVars
            End If
        End If
        Me.tableLottoNonUsato = CType(MyBase.Tables("LottoNonUsato"),LottoNonUsatoDataTable)
        If (initTable = true) Then
            If (Not (Me.tableLottoNonUsato) Is Nothing) Then
                Me.tableLottoNonUsato.InitVars
            End If
        End If
        Me.tableCliente = CType(MyBase.Tables("Cliente"),ClienteDataTable)
        If (initTable = true) Then
            If (Not (Me.tableCliente) Is Nothing) Then
                Me.tableCliente.InitVars
            End If
        End If
        Me.tableLotto = CType(MyBase.Tables("Lotto"),LottoDataTable)
        If (initTable = true) Then
            If (Not (Me.tableLotto) Is Nothing) Then
                Me.tableLotto.InitVars
            End If
        End If
        Me.tablevwTrasfLottoArt = CType(MyBase.Tables("vwTrasfLottoArt"),vwTrasfLottoArtDataTable)
        If (initTable = true) Then
            If (Not (Me.tablevwTrasfLottoArt) Is Nothing) Then
                Me.tablevwTrasfLottoArt.InitVars
            End If
        End If
        Me.tableComboPadre = CType(MyBase.Tables("ComboPadre"),ComboPadreDataTable)
        If (initTable = true) Then
            If (Not (Me.tableComboPadre) Is Nothing) Then
                Me.tableComboPadre.InitVars
            End If
        End If
        Me.tableComboListino = CType(MyBase.Tables("ComboListino"),ComboListinoDataTable)
        If (initTable = true) Then
            If (Not (Me.tableComboListino) Is Nothing) Then
                Me.tableComboListino.InitVars
            End If
        End If
        Me.tableRicalcolaVolumeOrdine = CType(MyBase.Tables("RicalcolaVolumeOrdine"),RicalcolaVolumeOrdineDataTable)
        If (initTable = true) Then
            If (Not (Me.tableRicalcolaVolumeOrdine) Is Nothing) Then
                Me.tableRicalcolaVolumeOrdine.InitVars
            End If
        End If
        Me.tableFiliale = CType(MyBase.Tables("Filiale"),FilialeDataTable)
        If (initTable = true) Then
            If (Not (Me.tableFiliale) Is Nothing) Then
                Me.tableFiliale.InitVars
            End If
        End If
        Me.relationTrasformazioniLottiDiOrigine = Me.Relations("TrasformazioniLottiDiOrigine")
        Me.relationLotto_Ingresso = Me.Relations("Lotto_Ingresso")
        Me.relationTrasformazioniConDati = Me.Relations("TrasformazioniConDati")
        Me.relationLotto_Destinazione = Me.Relations("Lotto_Destinazione")
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Sub InitClass()
        Me.DataSetName = "dbZalsarex"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/dbZalsarex.xsd"
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tableDesvar = New DesvarDataTable()
        MyBase.Tables.Add(Me.tableDesvar)
        Me.tableLotto_Lotto = New Lotto_LottoDataTable()
        MyBase.Tables.Add(Me.tableLotto_Lotto)
        Me.tablevwGiacenza = New vwGiacenzaDataTable()
        MyBase.Tables.Add(Me.tablevwGiacenza)
        Me.tableRicettaDettaglio = New RicettaDettaglioDataTable()
        MyBase.Tables.Add(Me.tableRicettaDettaglio)
        Me.tableRicetta = New RicettaDataTable()
        MyBase.Tables.Add(Me.tableRicetta)
        Me.tableGetTotaliLottiConRicetta = New GetTotaliLottiConRicettaDataTable()
        MyBase.Tables.Add(Me.tableGetTotaliLottiConRicetta)
        Me.tableLottoNonUsato = New LottoNonUsatoDataTable()
        MyBase.Tables.Add(Me.tableLottoNonUsato)
        Me.tableCliente = New ClienteDataTable()
        MyBase.Tables.Add(Me.tableCliente)
        Me.tableLotto = New LottoDataTable()
        MyBase.Tables.Add(Me.tableLotto)
        Me.tablevwTrasfLottoArt = New vwTrasfLottoArtDataTable()
        MyBase.Tables.Add(Me.tablevwTrasfLottoArt)
        Me.tableComboPadre = New ComboPadreDataTable()
        MyBase.Tables.Add(Me.tableComboPadre)
        Me.tableComboListino = New ComboListinoDataTable()
        MyBase.Tables.Add(Me.tableComboListino)
        Me.tableRicalcolaVolumeOrdine = New RicalcolaVolumeOrdineDataTable()
        MyBase.Tables.Add(Me.tableRicalcolaVolumeOrdine)
        Me.tableFiliale = New FilialeDataTable()
        MyBase.Tables.Add(Me.tableFiliale)
        Me.relationTrasformazioniLottiDiOrigine = New Global.System.Data.DataRelation("TrasformazioniLottiDiOrigine", New Global.System.Data.DataColumn() {Me.tableLotto_Lotto.IDLottoOutColumn}, New Global.System.Data.DataColumn() {Me.tableLotto_Lotto.IDLottoINColumn}, false)
        Me.Relations.Add(Me.relationTrasformazioniLottiDiOrigine)
        Me.relationLotto_Ingresso = New Global.System.Data.DataRelation("Lotto_Ingresso", New Global.System.Data.DataColumn() {Me.tableLotto.IDColumn}, New Global.System.Data.DataColumn() {Me.tablevwTrasfLottoArt.IDLottoINColumn}, false)
        Me.Relations.Add(Me.relationLotto_Ingresso)
        Me.relationTrasformazioniConDati = New Global.System.Data.DataRelation("TrasformazioniConDati", New Global.System.Data.DataColumn() {Me.tablevwTrasfLottoArt.IDLottoINColumn}, New Global.System.Data.DataColumn() {Me.tablevwTrasfLottoArt.IDLottoOutColumn}, false)
        Me.Relations.Add(Me.relationTrasformazioniConDati)
        Me.relationLotto_Destinazione = New Global.System.Data.DataRelation("Lotto_Destinazione", New Global.System.Data.DataColumn() {Me.tableLotto.IDColumn}, New Global.System.Data.DataColumn() {Me.tablevwTrasfLottoArt.IDLottoOutColumn}, false)
        Me.Relations.Add(Me.relationLotto_Destinazione)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializeDesvar() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializeLotto_Lotto() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializevwGiacenza() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializeRicettaDettaglio() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializeRicetta() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializeGetTotaliLottiConRicetta() As Boolean
        Return false
    End Function
    
End Class
