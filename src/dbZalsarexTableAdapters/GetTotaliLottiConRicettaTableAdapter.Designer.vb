Option Strict Off
Option Explicit On

Namespace dbZalsarexTableAdapters
    
    ' One row per recipe ingredient and linked origin lot. QtaRichiesta is the ingredient quantity times the
    ' runs of the lot (its expected yield over the recipe yield per run); idLottoIn is 0 when nothing is linked.
    ' Linked lots whose article is not in the recipe follow with QtaRichiesta 0.
    '''<summary>
    '''Represents the connection and commands used to retrieve and save data.
    '''</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
     Global.System.ComponentModel.ToolboxItem(true),  _
     Global.System.ComponentModel.DataObjectAttribute(true),  _
     Global.System.ComponentModel.DesignerAttribute("Microsoft.VSDesigner.DataSource.Design.TableAdapterDesigner, Microsoft.VSDesigner"& _ 
        ", Version=10.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a"),  _
     Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
    Public Class GetTotaliLottiConRicettaTableAdapter
        Inherits Global.System.ComponentModel.Component
        
        Private WithEvents _adapter As Global.System.Data.SqlClient.SqlDataAdapter
        
        Private _connection As Global.System.Data.SqlClient.SqlConnection
        
        Private _commandCollection() As Global.System.Data.SqlClient.SqlCommand
        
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
        Private Sub InitAdapter()
            Me._adapter = New Global.System.Data.SqlClient.SqlDataAdapter()
            Dim tableMapping As Global.System.Data.Common.DataTableMapping = New Global.System.Data.Common.DataTableMapping()
            tableMapping.SourceTable = "Table"
            tableMapping.DataSetTable = "GetTotaliLottiConRicetta"
            tableMapping.ColumnMappings.Add("IDArticolo", "IDArticolo")
            tableMapping.ColumnMappings.Add("CodiceGestionale", "CodiceGestionale")
            tableMapping.ColumnMappings.Add("Descrizione", "Descrizione")
            tableMapping.ColumnMappings.Add("QtaRichiesta", "QtaRichiesta")
            tableMapping.ColumnMappings.Add("idLottoIn", "idLottoIn")
            tableMapping.ColumnMappings.Add("Lotto", "Lotto")
            tableMapping.ColumnMappings.Add("Qta", "Qta")
            tableMapping.ColumnMappings.Add("Fornitore", "Fornitore")
            Me._adapter.TableMappings.Add(tableMapping)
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
            Me._commandCollection = New Global.System.Data.SqlClient.SqlCommand(0) {}
            Me._commandCollection(0) = New Global.System.Data.SqlClient.SqlCommand()
            Me._commandCollection(0).Connection = Me.Connection
            Me._commandCollection(0).CommandText = "SELECT RicettaDettaglio.IDArticolo, Articolo.CodiceGestionale, "& _ 
                "Articolo.Descrizione, ISNULL(RicettaDettaglio.Quantita * Lotto.ResaAttesa / "& _ 
                "NULLIF(Ricetta.ResaAttesa, 0), 0) AS QtaRichiesta, ISNULL(Origine.IDLottoIN, 0) "& _ 
                "AS idLottoIn, Origine.Lotto, ISNULL(Origine.Qta, 0) AS Qta, Origine.IDFornitore "& _ 
                "AS Fornitore FROM Lotto INNER JOIN Ricetta ON Lotto.IDRicetta = Ricetta.ID "& _ 
                "INNER JOIN RicettaDettaglio ON Ricetta.ID = RicettaDettaglio.IDRicetta LEFT "& _ 
                "OUTER JOIN Articolo ON RicettaDettaglio.IDArticolo = Articolo.Codice LEFT OUTER "& _ 
                "JOIN (SELECT Lotto_Lotto.IDLottoIN, Lotto_Lotto.IDLottoOut, Lotto_Lotto.Qta, "& _ 
                "LottoIn.CodArt, LottoIn.Lotto, LottoIn.IDFornitore FROM Lotto_Lotto INNER JOIN "& _ 
                "Lotto AS LottoIn ON Lotto_Lotto.IDLottoIN = LottoIn.ID) AS Origine ON "& _ 
                "Origine.IDLottoOut = Lotto.ID AND Origine.CodArt = RicettaDettaglio.IDArticolo "& _ 
                "WHERE (Lotto.ID = @IDLotto) UNION ALL SELECT LottoIn.CodArt, "& _ 
                "Articolo.CodiceGestionale, Articolo.Descrizione, 0, Lotto_Lotto.IDLottoIN, "& _ 
                "LottoIn.Lotto, Lotto_Lotto.Qta, LottoIn.IDFornitore FROM Lotto_Lotto INNER JOIN "& _ 
                "Lotto AS LottoIn ON Lotto_Lotto.IDLottoIN = LottoIn.ID INNER JOIN Lotto ON "& _ 
                "Lotto_Lotto.IDLottoOut = Lotto.ID LEFT OUTER JOIN Articolo ON LottoIn.CodArt = "& _ 
                "Articolo.Codice WHERE (Lotto_Lotto.IDLottoOut = @IDLotto) AND NOT EXISTS "& _ 
                "(SELECT RicettaDettaglio.ID FROM RicettaDettaglio WHERE "& _ 
                "RicettaDettaglio.IDRicetta = Lotto.IDRicetta AND RicettaDettaglio.IDArticolo = "& _ 
                "LottoIn.CodArt)"
            Me._commandCollection(0).CommandType = Global.System.Data.CommandType.Text
            Me._commandCollection(0).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IDLotto", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.[Select], true)>  _
        Public Overloads Overridable Function GetData(ByVal IDLotto As Integer) As dbZalsarex.GetTotaliLottiConRicettaDataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(0)
            Me.Adapter.SelectCommand.Parameters(0).Value = CType(IDLotto,Integer)
            Dim dataTable As dbZalsarex.GetTotaliLottiConRicettaDataTable = New dbZalsarex.GetTotaliLottiConRicettaDataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
    End Class
    
End Namespace
