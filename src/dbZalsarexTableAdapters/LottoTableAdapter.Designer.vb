Option Strict Off
Option Explicit On

Namespace dbZalsarexTableAdapters
    
    ' Qta is the residual quantity of the lot (0 once it is flagged exhausted) and QtaProdotta is Lotto.Qta.
    ' @Disponibilita is the residual quantity a lot must exceed: 0 leaves out exhausted lots, -1 keeps them.
    ' DaMagazzino: only lots with stock movements. Updates write the Lotto table by ID.
    '''<summary>
    '''Represents the connection and commands used to retrieve and save data.
    '''</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
     Global.System.ComponentModel.ToolboxItem(true),  _
     Global.System.ComponentModel.DataObjectAttribute(true),  _
     Global.System.ComponentModel.DesignerAttribute("Microsoft.VSDesigner.DataSource.Design.TableAdapterDesigner, Microsoft.VSDesigner"& _ 
        ", Version=10.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a"),  _
     Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
    Public Class LottoTableAdapter
        Inherits Global.System.ComponentModel.Component
        
        Private WithEvents _adapter As Global.System.Data.SqlClient.SqlDataAdapter
        
        Private _connection As Global.System.Data.SqlClient.SqlConnection
        
        Private _commandCollection() As Global.System.Data.SqlClient.SqlCommand
        
        Private _clearBeforeFill As Boolean
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.ClearBeforeFill = true
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Friend ReadOnly Property Adapter() As Global.System.Data.SqlClient.SqlDataAdapter
            Get
                If (Me._adapter Is Nothing) Then
                    Me.InitAdapter
                End If
                Return Me._adapter
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Property Connection() As Global.System.Data.SqlClient.SqlConnection
            Get
                If (Me._connection Is Nothing) Then
                    Me.InitConnection
                End If
                Return Me._connection
            End Get
            Set
                Me._connection = value
                If (Not (Me.Adapter.InsertCommand) Is Nothing) Then
                    Me.Adapter.InsertCommand.Connection = value
                End If
                If (Not (Me.Adapter.DeleteCommand) Is Nothing) Then
                    Me.Adapter.DeleteCommand.Connection = value
                End If
                If (Not (Me.Adapter.UpdateCommand) Is Nothing) Then
                    Me.Adapter.UpdateCommand.Connection = value
                End If
                Dim i As Integer = 0
                Do While (i < Me.CommandCollection.Length)
                    If (Not (Me.CommandCollection(i)) Is Nothing) Then
                        CType(Me.CommandCollection(i),Global.System.Data.SqlClient.SqlCommand).Connection = value
                    End If
                    i = (i + 1)
                Loop
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected ReadOnly Property CommandCollection() As Global.System.Data.SqlClient.SqlCommand()
            Get
                If (Me._commandCollection Is Nothing) Then
                    Me.InitCommandCollection
                End If
                Return Me._commandCollection
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ClearBeforeFill() As Boolean
            Get
                Return Me._clearBeforeFill
            End Get
            Set
                Me._clearBeforeFill = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitAdapter()
            Me._adapter = New Global.System.Data.SqlClient.SqlDataAdapter()
            Dim tableMapping As Global.System.Data.Common.DataTableMapping = New Global.System.Data.Common.DataTableMapping()
            tableMapping.SourceTable = "Table"
            tableMapping.DataSetTable = "Lotto"
            tableMapping.ColumnMappings.Add("Lotto", "Lotto")
            tableMapping.ColumnMappings.Add("CodArt", "CodArt")
            tableMapping.ColumnMappings.Add("DataIns", "DataIns")
            tableMapping.ColumnMappings.Add("DataProd", "DataProd")
            tableMapping.ColumnMappings.Add("DataScad", "DataScad")
            tableMapping.ColumnMappings.Add("FlagEsaurito", "FlagEsaurito")
            tableMapping.ColumnMappings.Add("ID", "ID")
            tableMapping.ColumnMappings.Add("IDRicetta", "IDRicetta")
            tableMapping.ColumnMappings.Add("ResaAttesa", "ResaAttesa")
            tableMapping.ColumnMappings.Add("Note", "Note")
            tableMapping.ColumnMappings.Add("IDFornitore", "IDFornitore")
            tableMapping.ColumnMappings.Add("CodiceFornitore", "CodiceFornitore")
            tableMapping.ColumnMappings.Add("RifCodArtFornitore", "RifCodArtFornitore")
            tableMapping.ColumnMappings.Add("RifLottoFornitore", "RifLottoFornitore")
            tableMapping.ColumnMappings.Add("DataConsegna", "DataConsegna")
            tableMapping.ColumnMappings.Add("RifDDT", "RifDDT")
            tableMapping.ColumnMappings.Add("RifDataDDT", "RifDataDDT")
            tableMapping.ColumnMappings.Add("TipoLavorazione", "TipoLavorazione")
            tableMapping.ColumnMappings.Add("CodGestionale", "CodGestionale")
            tableMapping.ColumnMappings.Add("DesArticolo", "DesArticolo")
            tableMapping.ColumnMappings.Add("QtaProdotta", "QtaProdotta")
            tableMapping.ColumnMappings.Add("Qta", "Qta")
            tableMapping.ColumnMappings.Add("Incompleto", "Incompleto")
            tableMapping.ColumnMappings.Add("LavConclusa", "LavConclusa")
            tableMapping.ColumnMappings.Add("Stato", "Stato")
            Me._adapter.TableMappings.Add(tableMapping)
            Me._adapter.DeleteCommand = New Global.System.Data.SqlClient.SqlCommand()
            Me._adapter.DeleteCommand.Connection = Me.Connection
            Me._adapter.DeleteCommand.CommandText = "DELETE FROM [Lotto] WHERE (([ID] = @Original_ID))"
            Me._adapter.DeleteCommand.CommandType = Global.System.Data.CommandType.Text
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_ID", Global.System.Data.SqlDbType.BigInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand = New Global.System.Data.SqlClient.SqlCommand()
            Me._adapter.InsertCommand.Connection = Me.Connection
            Me._adapter.InsertCommand.CommandText = "INSERT INTO [Lotto] ([Lotto], [CodArt], [DataIns], [DataProd], [DataScad], "& _ 
                "[FlagEsaurito], [IDRicetta], [ResaAttesa], [Note], [IDFornitore], "& _ 
                "[CodiceFornitore], [RifCodArtFornitore], [RifLottoFornitore], [DataConsegna], "& _ 
                "[RifDDT], [RifDataDDT], [TipoLavorazione], [Qta], [LavConclusa], [Stato]) "& _ 
                "VALUES (@Lotto, @CodArt, @DataIns, @DataProd, @DataScad, @FlagEsaurito, "& _ 
                "@IDRicetta, @ResaAttesa, @Note, @IDFornitore, @CodiceFornitore, "& _ 
                "@RifCodArtFornitore, @RifLottoFornitore, @DataConsegna, @RifDDT, @RifDataDDT, "& _ 
                "@TipoLavorazione, @Qta, @LavConclusa, @Stato)"
            Me._adapter.InsertCommand.CommandType = Global.System.Data.CommandType.Text
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Lotto", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Lotto", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@CodArt", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "CodArt", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@DataIns", Global.System.Data.SqlDbType.DateTime, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "DataIns", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@DataProd", Global.System.Data.SqlDbType.DateTime, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "DataProd", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@DataScad", Global.System.Data.SqlDbType.DateTime, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "DataScad", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@FlagEsaurito", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "FlagEsaurito", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IDRicetta", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IDRicetta", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ResaAttesa", Global.System.Data.SqlDbType.Decimal, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ResaAttesa", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Note", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Note", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IDFornitore", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IDFornitore", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@CodiceFornitore", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "CodiceFornitore", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@RifCodArtFornitore", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "RifCodArtFornitore", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@RifLottoFornitore", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "RifLottoFornitore", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@DataConsegna", Global.System.Data.SqlDbType.DateTime, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "DataConsegna", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@RifDDT", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "RifDDT", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@RifDataDDT", Global.System.Data.SqlDbType.DateTime, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "RifDataDDT", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@TipoLavorazione", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "TipoLavorazione", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Qta", Global.System.Data.SqlDbType.Decimal, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "QtaProdotta", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@LavConclusa", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LavConclusa", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Stato", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Stato", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand = New Global.System.Data.SqlClient.SqlCommand()
            Me._adapter.UpdateCommand.Connection = Me.Connection
            Me._adapter.UpdateCommand.CommandText = "UPDATE [Lotto] SET [Lotto] = @Lotto, [CodArt] = @CodArt, [DataIns] = @DataIns, "& _ 
                "[DataProd] = @DataProd, [DataScad] = @DataScad, [FlagEsaurito] = @FlagEsaurito, "& _ 
                "[IDRicetta] = @IDRicetta, [ResaAttesa] = @ResaAttesa, [Note] = @Note, "& _ 
                "[IDFornitore] = @IDFornitore, [CodiceFornitore] = @CodiceFornitore, "& _ 
                "[RifCodArtFornitore] = @RifCodArtFornitore, [RifLottoFornitore] = "& _ 
                "@RifLottoFornitore, [DataConsegna] = @DataConsegna, [RifDDT] = @RifDDT, "& _ 
                "[RifDataDDT] = @RifDataDDT, [TipoLavorazione] = @TipoLavorazione, [Qta] = @Qta, "& _ 
                "[LavConclusa] = @LavConclusa, [Stato] = @Stato WHERE (([ID] = @Original_ID))"
            Me._adapter.UpdateCommand.CommandType = Global.System.Data.CommandType.Text
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Lotto", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Lotto", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@CodArt", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "CodArt", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@DataIns", Global.System.Data.SqlDbType.DateTime, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "DataIns", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@DataProd", Global.System.Data.SqlDbType.DateTime, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "DataProd", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@DataScad", Global.System.Data.SqlDbType.DateTime, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "DataScad", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@FlagEsaurito", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "FlagEsaurito", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IDRicetta", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IDRicetta", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@ResaAttesa", Global.System.Data.SqlDbType.Decimal, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ResaAttesa", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Note", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Note", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IDFornitore", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "IDFornitore", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@CodiceFornitore", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "CodiceFornitore", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@RifCodArtFornitore", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "RifCodArtFornitore", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@RifLottoFornitore", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "RifLottoFornitore", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@DataConsegna", Global.System.Data.SqlDbType.DateTime, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "DataConsegna", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@RifDDT", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "RifDDT", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@RifDataDDT", Global.System.Data.SqlDbType.DateTime, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "RifDataDDT", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@TipoLavorazione", Global.System.Data.SqlDbType.NVarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "TipoLavorazione", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Qta", Global.System.Data.SqlDbType.Decimal, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "QtaProdotta", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@LavConclusa", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "LavConclusa", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Stato", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Stato", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_ID", Global.System.Data.SqlDbType.BigInt, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "ID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitConnection()
            Me._connection = New Global.System.Data.SqlClient.SqlConnection()
            Me._connection.ConnectionString = Global.Zalsarex.My.MySettings.Default.DBSTRConnection
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitCommandCollection()
            Me._commandCollection = New Global.System.Data.SqlClient.SqlCommand(7) {}
            Me._commandCollection(0) = New Global.System.Data.SqlClient.SqlCommand()
            Me._commandCollection(0).Connection = Me.Connection
            Me._commandCollection(0).CommandText = "SELECT Lotto.Lotto, Lotto.CodArt, Lotto.DataIns, Lotto.DataProd, "& _ 
                "Lotto.DataScad, Lotto.FlagEsaurito, Lotto.ID, Lotto.IDRicetta, "& _ 
                "Lotto.ResaAttesa, Lotto.Note, Lotto.IDFornitore, Lotto.CodiceFornitore, "& _ 
                "Lotto.RifCodArtFornitore, Lotto.RifLottoFornitore, Lotto.DataConsegna, "& _ 
                "Lotto.RifDDT, Lotto.RifDataDDT, Lotto.TipoLavorazione, "& _ 
                "Articolo.CodiceGestionale AS CodGestionale, Articolo.Descrizione AS "& _ 
                "DesArticolo, Lotto.Qta AS QtaProdotta, CASE WHEN ISNULL(Lotto.FlagEsaurito, 0) "& _ 
                "= 0 THEN ISNULL(vwGiacenzaLotti.QtaRimanente, 0) ELSE 0 END AS Qta, CASE WHEN "& _ 
                "Lotto.Stato = 0 THEN 1 ELSE 0 END AS Incompleto, ISNULL(Lotto.LavConclusa, 0) "& _ 
                "AS LavConclusa, Lotto.Stato FROM Lotto LEFT OUTER JOIN Articolo ON Lotto.CodArt "& _ 
                "= Articolo.Codice LEFT OUTER JOIN vwGiacenzaLotti ON Lotto.ID = "& _ 
                "vwGiacenzaLotti.IDLotto"
            Me._commandCollection(0).CommandType = Global.System.Data.CommandType.Text
            Me._commandCollection(1) = New Global.System.Data.SqlClient.SqlCommand()
            Me._commandCollection(1).Connection = Me.Connection
            Me._commandCollection(1).CommandText = "SELECT Lotto.Lotto, Lotto.CodArt, Lotto.DataIns, Lotto.DataProd, "& _ 
                "Lotto.DataScad, Lotto.FlagEsaurito, Lotto.ID, Lotto.IDRicetta, "& _ 
                "Lotto.ResaAttesa, Lotto.Note, Lotto.IDFornitore, Lotto.CodiceFornitore, "& _ 
                "Lotto.RifCodArtFornitore, Lotto.RifLottoFornitore, Lotto.DataConsegna, "& _ 
                "Lotto.RifDDT, Lotto.RifDataDDT, Lotto.TipoLavorazione, "& _ 
                "Articolo.CodiceGestionale AS CodGestionale, Articolo.Descrizione AS "& _ 
                "DesArticolo, Lotto.Qta AS QtaProdotta, CASE WHEN ISNULL(Lotto.FlagEsaurito, 0) "& _ 
                "= 0 THEN ISNULL(vwGiacenzaLotti.QtaRimanente, 0) ELSE 0 END AS Qta, CASE WHEN "& _ 
                "Lotto.Stato = 0 THEN 1 ELSE 0 END AS Incompleto, ISNULL(Lotto.LavConclusa, 0) "& _ 
                "AS LavConclusa, Lotto.Stato FROM Lotto LEFT OUTER JOIN Articolo ON Lotto.CodArt "& _ 
                "= Articolo.Codice LEFT OUTER JOIN vwGiacenzaLotti ON Lotto.ID = "& _ 
                "vwGiacenzaLotti.IDLotto WHERE (Lotto.TipoLavorazione IN (@TipoMP, @TipoSL1, "& _ 
                "@TipoSL2, @TipoSL3, @TipoPF))"
            Me._commandCollection(1).CommandType = Global.System.Data.CommandType.Text
            Me._commandCollection(1).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@TipoMP", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(1).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@TipoSL1", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(1).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@TipoSL2", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(1).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@TipoSL3", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(1).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@TipoPF", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(2) = New Global.System.Data.SqlClient.SqlCommand()
            Me._commandCollection(2).Connection = Me.Connection
            Me._commandCollection(2).CommandText = "SELECT Lotto.Lotto, Lotto.CodArt, Lotto.DataIns, Lotto.DataProd, "& _ 
                "Lotto.DataScad, Lotto.FlagEsaurito, Lotto.ID, Lotto.IDRicetta, "& _ 
                "Lotto.ResaAttesa, Lotto.Note, Lotto.IDFornitore, Lotto.CodiceFornitore, "& _ 
                "Lotto.RifCodArtFornitore, Lotto.RifLottoFornitore, Lotto.DataConsegna, "& _ 
                "Lotto.RifDDT, Lotto.RifDataDDT, Lotto.TipoLavorazione, "& _ 
                "Articolo.CodiceGestionale AS CodGestionale, Articolo.Descrizione AS "& _ 
                "DesArticolo, Lotto.Qta AS QtaProdotta, CASE WHEN ISNULL(Lotto.FlagEsaurito, 0) "& _ 
                "= 0 THEN ISNULL(vwGiacenzaLotti.QtaRimanente, 0) ELSE 0 END AS Qta, CASE WHEN "& _ 
                "Lotto.Stato = 0 THEN 1 ELSE 0 END AS Incompleto, ISNULL(Lotto.LavConclusa, 0) "& _ 
                "AS LavConclusa, Lotto.Stato FROM Lotto LEFT OUTER JOIN Articolo ON Lotto.CodArt "& _ 
                "= Articolo.Codice LEFT OUTER JOIN vwGiacenzaLotti ON Lotto.ID = "& _ 
                "vwGiacenzaLotti.IDLotto WHERE (Lotto.TipoLavorazione IN (@TipoMP, @TipoSL1, "& _ 
                "@TipoSL2, @TipoSL3, @TipoPF)) AND (Lotto.FlagEsaurito IS NULL OR "& _ 
                "Lotto.FlagEsaurito = 0)"
            Me._commandCollection(2).CommandType = Global.System.Data.CommandType.Text
            Me._commandCollection(2).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@TipoMP", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(2).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@TipoSL1", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(2).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@TipoSL2", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(2).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@TipoSL3", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(2).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@TipoPF", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(3) = New Global.System.Data.SqlClient.SqlCommand()
            Me._commandCollection(3).Connection = Me.Connection
            Me._commandCollection(3).CommandText = "SELECT Lotto.Lotto, Lotto.CodArt, Lotto.DataIns, Lotto.DataProd, "& _ 
                "Lotto.DataScad, Lotto.FlagEsaurito, Lotto.ID, Lotto.IDRicetta, "& _ 
                "Lotto.ResaAttesa, Lotto.Note, Lotto.IDFornitore, Lotto.CodiceFornitore, "& _ 
                "Lotto.RifCodArtFornitore, Lotto.RifLottoFornitore, Lotto.DataConsegna, "& _ 
                "Lotto.RifDDT, Lotto.RifDataDDT, Lotto.TipoLavorazione, "& _ 
                "Articolo.CodiceGestionale AS CodGestionale, Articolo.Descrizione AS "& _ 
                "DesArticolo, Lotto.Qta AS QtaProdotta, CASE WHEN ISNULL(Lotto.FlagEsaurito, 0) "& _ 
                "= 0 THEN ISNULL(vwGiacenzaLotti.QtaRimanente, 0) ELSE 0 END AS Qta, CASE WHEN "& _ 
                "Lotto.Stato = 0 THEN 1 ELSE 0 END AS Incompleto, ISNULL(Lotto.LavConclusa, 0) "& _ 
                "AS LavConclusa, Lotto.Stato FROM Lotto LEFT OUTER JOIN Articolo ON Lotto.CodArt "& _ 
                "= Articolo.Codice LEFT OUTER JOIN vwGiacenzaLotti ON Lotto.ID = "& _ 
                "vwGiacenzaLotti.IDLotto WHERE (Lotto.CodArt = @CodArt) AND (CASE WHEN "& _ 
                "ISNULL(Lotto.FlagEsaurito, 0) = 0 THEN ISNULL(vwGiacenzaLotti.QtaRimanente, 0) "& _ 
                "ELSE 0 END > @Disponibilita)"
            Me._commandCollection(3).CommandType = Global.System.Data.CommandType.Text
            Me._commandCollection(3).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@CodArt", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "CodArt", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(3).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Disponibilita", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(4) = New Global.System.Data.SqlClient.SqlCommand()
            Me._commandCollection(4).Connection = Me.Connection
            Me._commandCollection(4).CommandText = "SELECT Lotto.Lotto, Lotto.CodArt, Lotto.DataIns, Lotto.DataProd, "& _ 
                "Lotto.DataScad, Lotto.FlagEsaurito, Lotto.ID, Lotto.IDRicetta, "& _ 
                "Lotto.ResaAttesa, Lotto.Note, Lotto.IDFornitore, Lotto.CodiceFornitore, "& _ 
                "Lotto.RifCodArtFornitore, Lotto.RifLottoFornitore, Lotto.DataConsegna, "& _ 
                "Lotto.RifDDT, Lotto.RifDataDDT, Lotto.TipoLavorazione, "& _ 
                "Articolo.CodiceGestionale AS CodGestionale, Articolo.Descrizione AS "& _ 
                "DesArticolo, Lotto.Qta AS QtaProdotta, CASE WHEN ISNULL(Lotto.FlagEsaurito, 0) "& _ 
                "= 0 THEN ISNULL(vwGiacenzaLotti.QtaRimanente, 0) ELSE 0 END AS Qta, CASE WHEN "& _ 
                "Lotto.Stato = 0 THEN 1 ELSE 0 END AS Incompleto, ISNULL(Lotto.LavConclusa, 0) "& _ 
                "AS LavConclusa, Lotto.Stato FROM Lotto LEFT OUTER JOIN Articolo ON Lotto.CodArt "& _ 
                "= Articolo.Codice LEFT OUTER JOIN vwGiacenzaLotti ON Lotto.ID = "& _ 
                "vwGiacenzaLotti.IDLotto WHERE (CASE WHEN ISNULL(Lotto.FlagEsaurito, 0) = 0 THEN "& _ 
                "ISNULL(vwGiacenzaLotti.QtaRimanente, 0) ELSE 0 END > @Disponibilita)"
            Me._commandCollection(4).CommandType = Global.System.Data.CommandType.Text
            Me._commandCollection(4).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Disponibilita", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(5) = New Global.System.Data.SqlClient.SqlCommand()
            Me._commandCollection(5).Connection = Me.Connection
            Me._commandCollection(5).CommandText = "SELECT Lotto.Lotto, Lotto.CodArt, Lotto.DataIns, Lotto.DataProd, "& _ 
                "Lotto.DataScad, Lotto.FlagEsaurito, Lotto.ID, Lotto.IDRicetta, "& _ 
                "Lotto.ResaAttesa, Lotto.Note, Lotto.IDFornitore, Lotto.CodiceFornitore, "& _ 
                "Lotto.RifCodArtFornitore, Lotto.RifLottoFornitore, Lotto.DataConsegna, "& _ 
                "Lotto.RifDDT, Lotto.RifDataDDT, Lotto.TipoLavorazione, "& _ 
                "Articolo.CodiceGestionale AS CodGestionale, Articolo.Descrizione AS "& _ 
                "DesArticolo, Lotto.Qta AS QtaProdotta, CASE WHEN ISNULL(Lotto.FlagEsaurito, 0) "& _ 
                "= 0 THEN ISNULL(vwGiacenzaLotti.QtaRimanente, 0) ELSE 0 END AS Qta, CASE WHEN "& _ 
                "Lotto.Stato = 0 THEN 1 ELSE 0 END AS Incompleto, ISNULL(Lotto.LavConclusa, 0) "& _ 
                "AS LavConclusa, Lotto.Stato FROM Lotto LEFT OUTER JOIN Articolo ON Lotto.CodArt "& _ 
                "= Articolo.Codice LEFT OUTER JOIN vwGiacenzaLotti ON Lotto.ID = "& _ 
                "vwGiacenzaLotti.IDLotto WHERE (Lotto.CodArt = @CodArt) AND (CASE WHEN "& _ 
                "ISNULL(Lotto.FlagEsaurito, 0) = 0 THEN ISNULL(vwGiacenzaLotti.QtaRimanente, 0) "& _ 
                "ELSE 0 END > @Disponibilita) AND EXISTS (SELECT Movimenti.IDLotto FROM "& _ 
                "Movimenti WHERE Movimenti.IDLotto = Lotto.ID)"
            Me._commandCollection(5).CommandType = Global.System.Data.CommandType.Text
            Me._commandCollection(5).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@CodArt", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "CodArt", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(5).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Disponibilita", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(6) = New Global.System.Data.SqlClient.SqlCommand()
            Me._commandCollection(6).Connection = Me.Connection
            Me._commandCollection(6).CommandText = "SELECT Lotto.Lotto, Lotto.CodArt, Lotto.DataIns, Lotto.DataProd, "& _ 
                "Lotto.DataScad, Lotto.FlagEsaurito, Lotto.ID, Lotto.IDRicetta, "& _ 
                "Lotto.ResaAttesa, Lotto.Note, Lotto.IDFornitore, Lotto.CodiceFornitore, "& _ 
                "Lotto.RifCodArtFornitore, Lotto.RifLottoFornitore, Lotto.DataConsegna, "& _ 
                "Lotto.RifDDT, Lotto.RifDataDDT, Lotto.TipoLavorazione, "& _ 
                "Articolo.CodiceGestionale AS CodGestionale, Articolo.Descrizione AS "& _ 
                "DesArticolo, Lotto.Qta AS QtaProdotta, CASE WHEN ISNULL(Lotto.FlagEsaurito, 0) "& _ 
                "= 0 THEN ISNULL(vwGiacenzaLotti.QtaRimanente, 0) ELSE 0 END AS Qta, CASE WHEN "& _ 
                "Lotto.Stato = 0 THEN 1 ELSE 0 END AS Incompleto, ISNULL(Lotto.LavConclusa, 0) "& _ 
                "AS LavConclusa, Lotto.Stato FROM Lotto LEFT OUTER JOIN Articolo ON Lotto.CodArt "& _ 
                "= Articolo.Codice LEFT OUTER JOIN vwGiacenzaLotti ON Lotto.ID = "& _ 
                "vwGiacenzaLotti.IDLotto WHERE (CASE WHEN ISNULL(Lotto.FlagEsaurito, 0) = 0 THEN "& _ 
                "ISNULL(vwGiacenzaLotti.QtaRimanente, 0) ELSE 0 END > @Disponibilita) AND EXISTS "& _ 
                "(SELECT Movimenti.IDLotto FROM Movimenti WHERE Movimenti.IDLotto = Lotto.ID)"
            Me._commandCollection(6).CommandType = Global.System.Data.CommandType.Text
            Me._commandCollection(6).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Disponibilita", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(7) = New Global.System.Data.SqlClient.SqlCommand()
            Me._commandCollection(7).Connection = Me.Connection
            Me._commandCollection(7).CommandText = "SELECT Lotto.Lotto, Lotto.CodArt, Lotto.DataIns, Lotto.DataProd, "& _ 
                "Lotto.DataScad, Lotto.FlagEsaurito, Lotto.ID, Lotto.IDRicetta, "& _ 
                "Lotto.ResaAttesa, Lotto.Note, Lotto.IDFornitore, Lotto.CodiceFornitore, "& _ 
                "Lotto.RifCodArtFornitore, Lotto.RifLottoFornitore, Lotto.DataConsegna, "& _ 
                "Lotto.RifDDT, Lotto.RifDataDDT, Lotto.TipoLavorazione, "& _ 
                "Articolo.CodiceGestionale AS CodGestionale, Articolo.Descrizione AS "& _ 
                "DesArticolo, Lotto.Qta AS QtaProdotta, CASE WHEN ISNULL(Lotto.FlagEsaurito, 0) "& _ 
                "= 0 THEN ISNULL(vwGiacenzaLotti.QtaRimanente, 0) ELSE 0 END AS Qta, CASE WHEN "& _ 
                "Lotto.Stato = 0 THEN 1 ELSE 0 END AS Incompleto, ISNULL(Lotto.LavConclusa, 0) "& _ 
                "AS LavConclusa, Lotto.Stato FROM Lotto LEFT OUTER JOIN Articolo ON Lotto.CodArt "& _ 
                "= Articolo.Codice LEFT OUTER JOIN vwGiacenzaLotti ON Lotto.ID = "& _ 
                "vwGiacenzaLotti.IDLotto WHERE (ISNULL(Lotto.LavConclusa, 0) = 0) AND "& _ 
                "(Lotto.TipoLavorazione > 1) AND (Lotto.TipoLavorazione < 5)"
            Me._commandCollection(7).CommandType = Global.System.Data.CommandType.Text
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, true)>  _
        Public Overloads Overridable Function Fill(ByVal dataTable As dbZalsarex.LottoDataTable) As Integer
            Me.Adapter.SelectCommand = Me.CommandCollection(0)
            If (Me.ClearBeforeFill = true) Then
                dataTable.Clear
            End If
            Dim returnValue As Integer = Me.Adapter.Fill(dataTable)
            Return returnValue
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.[Select], true)>  _
        Public Overloads Overridable Function GetData() As dbZalsarex.LottoDataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(0)
            Dim dataTable As dbZalsarex.LottoDataTable = New dbZalsarex.LottoDataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, false)>  _
        Public Overloads Overridable Function FillConFiltroTipoLotto(ByVal dataTable As dbZalsarex.LottoDataTable, ByVal tipoMP As Integer, ByVal tipoSL1 As Integer, ByVal tipoSL2 As Integer, ByVal tipoSL3 As Integer, ByVal tipoPF As Integer) As Integer
            Me.Adapter.SelectCommand = Me.CommandCollection(1)
            Me.Adapter.SelectCommand.Parameters(0).Value = CType(tipoMP,Integer)
            Me.Adapter.SelectCommand.Parameters(1).Value = CType(tipoSL1,Integer)
            Me.Adapter.SelectCommand.Parameters(2).Value = CType(tipoSL2,Integer)
            Me.Adapter.SelectCommand.Parameters(3).Value = CType(tipoSL3,Integer)
            Me.Adapter.SelectCommand.Parameters(4).Value = CType(tipoPF,Integer)
            If (Me.ClearBeforeFill = true) Then
                dataTable.Clear
            End If
            Dim returnValue As Integer = Me.Adapter.Fill(dataTable)
            Return returnValue
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, false)>  _
        Public Overloads Overridable Function FillNonEsauritiConFiltroTipoLotto(ByVal dataTable As dbZalsarex.LottoDataTable, ByVal tipoMP As Integer, ByVal tipoSL1 As Integer, ByVal tipoSL2 As Integer, ByVal tipoSL3 As Integer, ByVal tipoPF As Integer) As Integer
            Me.Adapter.SelectCommand = Me.CommandCollection(2)
            Me.Adapter.SelectCommand.Parameters(0).Value = CType(tipoMP,Integer)
            Me.Adapter.SelectCommand.Parameters(1).Value = CType(tipoSL1,Integer)
            Me.Adapter.SelectCommand.Parameters(2).Value = CType(tipoSL2,Integer)
            Me.Adapter.SelectCommand.Parameters(3).Value = CType(tipoSL3,Integer)
            Me.Adapter.SelectCommand.Parameters(4).Value = CType(tipoPF,Integer)
            If (Me.ClearBeforeFill = true) Then
                dataTable.Clear
            End If
            Dim returnValue As Integer = Me.Adapter.Fill(dataTable)
            Return returnValue
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, false)>  _
        Public Overloads Overridable Function FillConArticolo(ByVal dataTable As dbZalsarex.LottoDataTable, ByVal CodArt As Integer, ByVal Disponibilita As Integer) As Integer
            Me.Adapter.SelectCommand = Me.CommandCollection(3)
            Me.Adapter.SelectCommand.Parameters(0).Value = CType(CodArt,Integer)
            Me.Adapter.SelectCommand.Parameters(1).Value = CType(Disponibilita,Integer)
            If (Me.ClearBeforeFill = true) Then
                dataTable.Clear
            End If
            Dim returnValue As Integer = Me.Adapter.Fill(dataTable)
            Return returnValue
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, false)>  _
        Public Overloads Overridable Function FillNonEsauriti(ByVal dataTable As dbZalsarex.LottoDataTable, ByVal Disponibilita As Integer) As Integer
            Me.Adapter.SelectCommand = Me.CommandCollection(4)
            Me.Adapter.SelectCommand.Parameters(0).Value = CType(Disponibilita,Integer)
            If (Me.ClearBeforeFill = true) Then
                dataTable.Clear
            End If
            Dim returnValue As Integer = Me.Adapter.Fill(dataTable)
            Return returnValue
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, false)>  _
        Public Overloads Overridable Function FillConArticoloDaMagazzino(ByVal dataTable As dbZalsarex.LottoDataTable, ByVal CodArt As Integer, ByVal Disponibilita As Integer) As Integer
            Me.Adapter.SelectCommand = Me.CommandCollection(5)
            Me.Adapter.SelectCommand.Parameters(0).Value = CType(CodArt,Integer)
            Me.Adapter.SelectCommand.Parameters(1).Value = CType(Disponibilita,Integer)
            If (Me.ClearBeforeFill = true) Then
                dataTable.Clear
            End If
            Dim returnValue As Integer = Me.Adapter.Fill(dataTable)
            Return returnValue
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, false)>  _
        Public Overloads Overridable Function FillDaMagazzino(ByVal dataTable As dbZalsarex.LottoDataTable, ByVal Disponibilita As Integer) As Integer
            Me.Adapter.SelectCommand = Me.CommandCollection(6)
            Me.Adapter.SelectCommand.Parameters(0).Value = CType(Disponibilita,Integer)
            If (Me.ClearBeforeFill = true) Then
                dataTable.Clear
            End If
            Dim returnValue As Integer = Me.Adapter.Fill(dataTable)
            Return returnValue
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, false)>  _
        Public Overloads Overridable Function FillSoloLottiInLavorazione(ByVal dataTable As dbZalsarex.LottoDataTable) As Integer
            Me.Adapter.SelectCommand = Me.CommandCollection(7)
            If (Me.ClearBeforeFill = true) Then
                dataTable.Clear
            End If
            Dim returnValue As Integer = Me.Adapter.Fill(dataTable)
            Return returnValue
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function Update(ByVal dataTable As dbZalsarex.LottoDataTable) As Integer
            Return Me.Adapter.Update(dataTable)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function Update(ByVal dataSet As dbZalsarex) As Integer
            Return Me.Adapter.Update(dataSet, "Lotto")
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function Update(ByVal dataRow As Global.System.Data.DataRow) As Integer
            Return Me.Adapter.Update(New Global.System.Data.DataRow() {dataRow})
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function Update(ByVal dataRows() As Global.System.Data.DataRow) As Integer
            Return Me.Adapter.Update(dataRows)
        End Function
    End Class
    
End Namespace
