Imports System.Data.SqlClient
Imports Janus.Windows.GridEX
Imports Janus.Data
Imports Janus.Windows.GridEX.EditControls
Imports Janus.Windows.FilterEditor
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Partial Public Class frmMain
    Inherits Form

#Region " Metodo crea command "

    ''' <summary>
    ''' Builds every SqlCommand once and binds each to the connection object held in its field at
    ''' this moment. The connection fields must already be assigned, because assigning a new
    ''' connection to a field afterwards does not reach commands built here. Parameters are matched
    ''' by name, so the order of the Add calls does not have to follow the SQL text.
    ''' </summary>
    Public Sub creaCommand()

#Region " Command Progressivi "

        ' Reads the counter columns from Progressivo through a connection of its own. There is no
        ' WHERE, so every row of the table is returned.
        cmdCercaProgressivo = New SqlCommand("SELECT Codice, CodiceArticolo, CodiceBarCode, CodiceCliente, CodiceMovimentoOrdine, CodiceOrdine, CodiceDocumento, CodiceMovimentoDocumento, CodicePicking, CodiceClientePicking, CodiceMovimento, CodiceOrdineWeb  FROM Progressivo", MDBConnectionProgressivo)

#End Region

#Region " Command Clienti "

        ' Cliente_1 is the parent record reached through Padre. Both joins are LEFT, so records
        ' without a parent or a price list still appear, with NULL in those columns.
        cmdLeggiClienti = New SqlCommand("SELECT Cliente.Codice, Cliente.CodiceGestionale, Cliente.RagioneSociale, Cliente.Cap, Cliente.Via, Cliente.Citta, Cliente.Provincia, Cliente.Telefono, Cliente.Fax, Cliente.PartitaIva, Cliente.CodiceFiscale, NomeListino.NomeListino AS Listino, Cliente_1.RagioneSociale AS ClienteDi, Cliente.Tipo, Cliente.SyncErwin FROM Cliente LEFT OUTER JOIN Cliente AS Cliente_1 ON Cliente.Padre = Cliente_1.Codice LEFT OUTER JOIN NomeListino ON Cliente.Listino = NomeListino.Codice ORDER BY Cliente.RagioneSociale", MDBConnection)

        ' Same columns, joins and sort as cmdLeggiClienti, narrowed to one Cliente.Tipo, so code
        ' that reads either result can use the same column names. A record whose Tipo is NULL
        ' never equals @Tipo, so it appears only in the unfiltered list.
        cmdLeggiClientiPerTipo = New SqlCommand("SELECT Cliente.Codice, Cliente.CodiceGestionale, Cliente.RagioneSociale, Cliente.Cap, Cliente.Via, Cliente.Citta, Cliente.Provincia, Cliente.Telefono, Cliente.Fax, Cliente.PartitaIva, Cliente.CodiceFiscale, NomeListino.NomeListino AS Listino, Cliente_1.RagioneSociale AS ClienteDi, Cliente.Tipo, Cliente.SyncErwin FROM Cliente LEFT OUTER JOIN Cliente AS Cliente_1 ON Cliente.Padre = Cliente_1.Codice LEFT OUTER JOIN NomeListino ON Cliente.Listino = NomeListino.Codice  WHERE Cliente.Tipo = @Tipo ORDER BY Cliente.RagioneSociale", MDBConnection)
        ' @Tipo has no preset value. The command object is built once and shared, so whatever an
        ' earlier execution left in the parameter is used again unless the caller sets it before
        ' each run.
        cmdLeggiClientiPerTipo.Parameters.Add(New SqlParameter("@Tipo", SqlDbType.Int))

        ' NULL <> 0 is not true, so rows with a NULL Tipo are left out as well as those with Tipo
        ' 0.
        cmdLeggiFornitori = New SqlCommand("SELECT Cliente.Codice, Cliente.CodiceGestionale, Cliente.RagioneSociale, Cliente.Cap, Cliente.Via, Cliente.Citta, Cliente.Provincia, Cliente.Telefono, Cliente.Fax, Cliente.PartitaIva, Cliente.CodiceFiscale, NomeListino.NomeListino AS Listino, Cliente_1.RagioneSociale AS ClienteDi, Cliente.Tipo, Cliente.SyncErwin " & _
                                               " FROM Cliente LEFT OUTER JOIN Cliente AS Cliente_1 ON Cliente.Padre = Cliente_1.Codice LEFT OUTER JOIN" & _
                                               " NomeListino ON Cliente.Listino = NomeListino.Codice  WHERE Cliente.Tipo <> 0 " & _
                                               " ORDER BY Cliente.RagioneSociale", MDBConnection)

        ' Returns the codes of the price list and of the parent as well as their names, so the
        ' edit form can preselect both.
        cmdLeggiCliente = New SqlCommand("SELECT Cliente.Codice, Cliente.CodiceGestionale, Cliente.RagioneSociale, Cliente.Cap, Cliente.Via, Cliente.Citta, Cliente.Provincia, Cliente.Telefono, Cliente.Fax, Cliente.PartitaIva, Cliente.CodiceFiscale, NomeListino.NomeListino AS Listino, NomeListino.Codice AS CodiceListino, Cliente_1.Codice AS CodiceClienteDi, Cliente_1.RagioneSociale AS DescrizioneClienteDi, Cliente.Tipo, Cliente.FilialeDefault, Cliente.Padre FROM Cliente LEFT OUTER JOIN Cliente AS Cliente_1 ON Cliente.Padre = Cliente_1.Codice LEFT OUTER JOIN NomeListino ON Cliente.Listino = NomeListino.Codice WHERE (Cliente.Codice = @Codice)", MDBConnection)
        ' @Codice is the Cliente key. Padre and FilialeDefault come back as stored, next to the
        ' joined names, so one row gives the caller both the keys to preselect and the text to
        ' show.
        cmdLeggiCliente.Parameters.Add(New SqlParameter("@Codice", SqlDbType.Int))

        ' If the same CodiceGestionale appears twice under one Tipo, ExecuteScalar returns only
        ' the first match.
        cmdGetCodiceFromCodiceGestionale = New SqlCommand("SELECT Cliente.Codice FROM Cliente WHERE (Cliente.CodiceGestionale = @CodiceGestionale AND Cliente.Tipo = @Tipo)", MDBConnection)
        ' No size is given, so each execution sizes the NVarChar from the value assigned. The
        ' whole text is compared, without the 50-character cut that the insert parameters apply.
        cmdGetCodiceFromCodiceGestionale.Parameters.Add(New SqlParameter("@CodiceGestionale", SqlDbType.NVarChar))
        ' @Tipo separates records that share a CodiceGestionale under different types, so the same
        ' text code can resolve to a different Codice for each Tipo.
        cmdGetCodiceFromCodiceGestionale.Parameters.Add(New SqlParameter("@Tipo", SqlDbType.Int))

        ' The HAVING filter runs after grouping, so a customer without documents yields no row
        ' rather than 0. ExecuteScalar then returns Nothing.
        cmdLeggiNumeroDocumentiCliente = New SqlCommand("SELECT COUNT(HeaderDocumento.CodiceCliente) AS ConteggioDocumenti FROM Cliente INNER JOIN HeaderDocumento ON Cliente.Codice = HeaderDocumento.CodiceCliente GROUP BY Cliente.Codice HAVING (Cliente.Codice = @CodiceCliente)", MDBConnection)
        ' The count is of HeaderDocumento rows joined to the customer, so it counts document
        ' headers, not document lines.
        cmdLeggiNumeroDocumentiCliente.Parameters.Add(New SqlParameter("@CodiceCliente", SqlDbType.Int))

        ' A customer without orders yields no row rather than 0, so ExecuteScalar returns Nothing.
        cmdLeggiNumeroOrdiniCliente = New SqlCommand("SELECT COUNT(HeaderOrdine.CodiceCliente) AS ConteggioOrdini FROM Cliente INNER JOIN HeaderOrdine ON Cliente.Codice = HeaderOrdine.CodiceCliente GROUP BY Cliente.Codice HAVING (Cliente.Codice = @CodiceCliente)", MDBConnection)
        ' Converting the Nothing returned for a customer with no orders through CInt gives 0, the
        ' same value a real zero count would give.
        cmdLeggiNumeroOrdiniCliente.Parameters.Add(New SqlParameter("@CodiceCliente", SqlDbType.Int))

        ' Codice is supplied by the caller and is not generated by the insert. @ClienteDi is
        ' written to the Padre column.
        cmdInserisciCliente = New SqlCommand("INSERT INTO Cliente ([Codice] ,[CodiceGestionale] ,[RagioneSociale] ,[Cap] ,[Via] ,[Citta] ,[Provincia] ,[Telefono] ,[Fax] ,[Listino] ,[PartitaIva] ,[CodiceFiscale] ,[Padre] ,[Tipo] ,[SyncErwin]) " & _
                                                " VALUES ( @Codice, @CodiceGestionale, @RagioneSociale, @Cap , @Via, @Citta, @Provincia, @Telefono, @Fax, @Listino, @PartitaIva, @CodiceFiscale, @ClienteDi, @Tipo, @SyncErwin)", MDBConnection)
        ' Nothing in this statement generates or checks the code. The Progressivo counters read by
        ' assegnaProgressivo include a CodiceCliente column.
        cmdInserisciCliente.Parameters.Add(New SqlParameter("@Codice", SqlDbType.Int))
        ' These parameters are VarChar, not NVarChar, so text is sent as non-Unicode, and a value
        ' over the given size is cut to that size before sending rather than rejected.
        cmdInserisciCliente.Parameters.Add(New SqlParameter("@CodiceGestionale", SqlDbType.VarChar, 50))
        cmdInserisciCliente.Parameters.Add(New SqlParameter("@RagioneSociale", SqlDbType.VarChar, 50))
        ' @Cap keeps at most 5 characters. A longer entry is cut silently.
        cmdInserisciCliente.Parameters.Add(New SqlParameter("@Cap", SqlDbType.VarChar, 5))
        cmdInserisciCliente.Parameters.Add(New SqlParameter("@Via", SqlDbType.VarChar, 50))
        cmdInserisciCliente.Parameters.Add(New SqlParameter("@Citta", SqlDbType.VarChar, 50))
        cmdInserisciCliente.Parameters.Add(New SqlParameter("@Provincia", SqlDbType.VarChar, 50))
        cmdInserisciCliente.Parameters.Add(New SqlParameter("@Telefono", SqlDbType.VarChar, 50))
        cmdInserisciCliente.Parameters.Add(New SqlParameter("@Fax", SqlDbType.VarChar, 50))
        ' @Listino is the NomeListino code that cmdLeggiClienti joins on to show the list name.
        ' Code 0 is the base list used by cmdCaricaListino as its fallback.
        cmdInserisciCliente.Parameters.Add(New SqlParameter("@Listino", SqlDbType.Int))
        cmdInserisciCliente.Parameters.Add(New SqlParameter("@PartitaIva", SqlDbType.VarChar, 50))
        ' @CodiceFiscale keeps at most 16 characters, while @PartitaIva allows 50.
        cmdInserisciCliente.Parameters.Add(New SqlParameter("@CodiceFiscale", SqlDbType.VarChar, 16))
        ' @ClienteDi holds the parent's Codice. cmdLeggiClienti joins it back to show the parent's
        ' RagioneSociale as ClienteDi. Thanks to the LEFT joins, a record with NULL here still
        ' appears in every list.
        cmdInserisciCliente.Parameters.Add(New SqlParameter("@ClienteDi", SqlDbType.Int))
        ' Tipo 0 is the only value for which cmdRecuperaListino returns a list, and the value
        ' cmdLeggiFornitori leaves out.
        cmdInserisciCliente.Parameters.Add(New SqlParameter("@Tipo", SqlDbType.Int))
        ' @SyncErwin is an Int, and both updates below write it as given.
        cmdInserisciCliente.Parameters.Add(New SqlParameter("@SyncErwin", SqlDbType.Int))


        ' Rewrites all fourteen columns except Codice and FilialeDefault, so callers fill every
        ' parameter first. A value left from the previous customer would be written onto this one.
        ' FilialeDefault changes only through cmdImpostaFilialeCliente.
        cmdModificaCliente = New SqlCommand("UPDATE Cliente SET CodiceGestionale = @CodiceGestionale, RagioneSociale = @RagioneSociale, Cap = @Cap, Via = @Via, Citta = @Citta, Provincia = @Provincia, Telefono = @Telefono, Fax = @Fax, Listino = @Listino, PartitaIva = @PartitaIva, CodiceFiscale = @CodiceFiscale, Padre = @ClienteDi , Tipo = @Tipo, SyncErwin = @SyncErwin WHERE ( Codice = @Codice )", MDBConnection)
        cmdModificaCliente.Parameters.Add(New SqlParameter("@CodiceGestionale", SqlDbType.VarChar, 50))
        cmdModificaCliente.Parameters.Add(New SqlParameter("@RagioneSociale", SqlDbType.VarChar, 50))
        cmdModificaCliente.Parameters.Add(New SqlParameter("@Cap", SqlDbType.VarChar, 5))
        cmdModificaCliente.Parameters.Add(New SqlParameter("@Via", SqlDbType.VarChar, 50))
        cmdModificaCliente.Parameters.Add(New SqlParameter("@Citta", SqlDbType.VarChar, 50))
        cmdModificaCliente.Parameters.Add(New SqlParameter("@Provincia", SqlDbType.VarChar, 50))
        cmdModificaCliente.Parameters.Add(New SqlParameter("@Telefono", SqlDbType.VarChar, 50))
        cmdModificaCliente.Parameters.Add(New SqlParameter("@Fax", SqlDbType.VarChar, 50))
        cmdModificaCliente.Parameters.Add(New SqlParameter("@Listino", SqlDbType.Int))
        cmdModificaCliente.Parameters.Add(New SqlParameter("@PartitaIva", SqlDbType.VarChar, 50))
        cmdModificaCliente.Parameters.Add(New SqlParameter("@CodiceFiscale", SqlDbType.VarChar, 16))
        cmdModificaCliente.Parameters.Add(New SqlParameter("@ClienteDi", SqlDbType.Int))
        cmdModificaCliente.Parameters.Add(New SqlParameter("@Tipo", SqlDbType.Int))
        cmdModificaCliente.Parameters.Add(New SqlParameter("@SyncErwin", SqlDbType.Int))
        ' @Codice selects the row. An unknown code updates nothing and raises no error, so
        ' ExecuteNonQuery returning 0 is the only sign of it.
        cmdModificaCliente.Parameters.Add(New SqlParameter("@Codice", SqlDbType.Int))

        ' Unlike the full update, this one leaves Listino and Padre untouched, so an import does
        ' not overwrite them.
        cmdModificaClienteImport = New SqlCommand("UPDATE Cliente SET CodiceGestionale = @CodiceGestionale, RagioneSociale = @RagioneSociale, Cap = @Cap, Via = @Via, Citta = @Citta, Provincia = @Provincia, Telefono = @Telefono, Fax = @Fax, PartitaIva = @PartitaIva, CodiceFiscale = @CodiceFiscale, Tipo = @Tipo, SyncErwin = @SyncErwin WHERE ( Codice = @Codice )", MDBConnection)
        ' This command holds thirteen parameters, the full update's set without @Listino and
        ' @ClienteDi. Setting Parameters("@Listino") on it fails in the collection lookup, because
        ' that name was never added.
        cmdModificaClienteImport.Parameters.Add(New SqlParameter("@CodiceGestionale", SqlDbType.VarChar, 50))
        cmdModificaClienteImport.Parameters.Add(New SqlParameter("@RagioneSociale", SqlDbType.VarChar, 50))
        cmdModificaClienteImport.Parameters.Add(New SqlParameter("@Cap", SqlDbType.VarChar, 5))
        cmdModificaClienteImport.Parameters.Add(New SqlParameter("@Via", SqlDbType.VarChar, 50))
        cmdModificaClienteImport.Parameters.Add(New SqlParameter("@Citta", SqlDbType.VarChar, 50))
        cmdModificaClienteImport.Parameters.Add(New SqlParameter("@Provincia", SqlDbType.VarChar, 50))
        cmdModificaClienteImport.Parameters.Add(New SqlParameter("@Telefono", SqlDbType.VarChar, 50))
        cmdModificaClienteImport.Parameters.Add(New SqlParameter("@Fax", SqlDbType.VarChar, 50))
        cmdModificaClienteImport.Parameters.Add(New SqlParameter("@PartitaIva", SqlDbType.VarChar, 50))
        cmdModificaClienteImport.Parameters.Add(New SqlParameter("@CodiceFiscale", SqlDbType.VarChar, 16))
        cmdModificaClienteImport.Parameters.Add(New SqlParameter("@Tipo", SqlDbType.Int))
        cmdModificaClienteImport.Parameters.Add(New SqlParameter("@SyncErwin", SqlDbType.Int))
        ' @Codice names the record to overwrite. A code found through
        ' cmdGetCodiceFromCodiceGestionale, for example, fits here.
        cmdModificaClienteImport.Parameters.Add(New SqlParameter("@Codice", SqlDbType.Int))

        ' Deletes only the Cliente row. HeaderDocumento and HeaderOrdine rows that point to it are
        ' not touched. cmdLeggiNumeroDocumentiCliente and cmdLeggiNumeroOrdiniCliente count such
        ' rows.
        cmdCancellaCliente = New SqlCommand("DELETE FROM Cliente WHERE ( Codice = @Codice ) ", MDBConnection)
        ' @Codice is the only filter. An unknown code deletes nothing.
        cmdCancellaCliente.Parameters.Add(New SqlParameter("@Codice", SqlDbType.Int))

        ' The branch is stored on the customer as up to 10 characters. The document header
        ' parameter keeps only 6.
        cmdImpostaFilialeCliente = New SqlCommand("Update Cliente SET FilialeDefault=@FilialeDefault WHERE ( Codice = @Codice ) ", MDBConnection)
        ' Branch codes longer than 10 characters are cut. cmdRigheDocumentiDaEsportare exports
        ' this value as IdFiliale, with an empty string for NULL.
        cmdImpostaFilialeCliente.Parameters.Add(New SqlParameter("@FilialeDefault", SqlDbType.NVarChar, 10))
        cmdImpostaFilialeCliente.Parameters.Add(New SqlParameter("@Codice", SqlDbType.Int))
#End Region

#Region " Command Movimenti "

        ' Movements without a lot are kept, with NULL in Lotto.
        cmdLeggiMovimenti = New SqlCommand("SELECT Movimenti.Codice, Articolo.CodiceGestionale, Articolo.Descrizione, Movimenti.CodiceArticolo, Movimenti.Quantita, Movimenti.Data, Movimenti.Stato, Lotto.Lotto, Movimenti.IDLotto" & _
                                         " FROM Movimenti LEFT OUTER JOIN Articolo ON Movimenti.CodiceArticolo = Articolo.Codice  LEFT JOIN Lotto on Movimenti.IDLotto = Lotto.ID ORDER BY Movimenti.Data DESC", MDBConnection)

        ' The INNER JOIN on Lotto drops movements without a lot. The match is on the article's
        ' CodiceGestionale and the lot's text code, not on the IDs.
        cmdLeggiMovimentiDaLottoArticolo = New SqlCommand("SELECT Movimenti.Codice, Articolo.CodiceGestionale, Articolo.Descrizione, Movimenti.CodiceArticolo, Movimenti.Quantita, Movimenti.Data, Movimenti.Stato, Lotto.Lotto, Movimenti.IDLotto " & _
                                         " FROM Movimenti LEFT OUTER JOIN Articolo ON Movimenti.CodiceArticolo = Articolo.Codice " & _
                                         " INNER JOIN Lotto on Movimenti.IDLotto = Lotto.ID " & _
                                         " WHERE Articolo.CodiceGestionale=@CodiceArticolo AND Lotto.Lotto=@Lotto " & _
                                         " ORDER BY Movimenti.Data DESC", MDBConnection)

        ' The parameter named @CodiceArticolo is NVarChar and is compared with
        ' Articolo.CodiceGestionale, so it takes the text code, not the numeric Articolo.Codice.
        cmdLeggiMovimentiDaLottoArticolo.Parameters.Add(New SqlParameter("@CodiceArticolo", SqlDbType.NVarChar, 50))
        ' @Lotto is compared with Lotto.Lotto. The same text can belong to lots of different
        ' articles, and the article code narrows it.
        cmdLeggiMovimentiDaLottoArticolo.Parameters.Add(New SqlParameter("@Lotto", SqlDbType.NVarChar, 50))

        ' Reads one movement by Codice with the same columns as cmdLeggiMovimenti, so a row from
        ' the list and this result share their column names.
        cmdLeggiMovimento = New SqlCommand("SELECT Movimenti.Codice, Articolo.CodiceGestionale, Articolo.Descrizione, Movimenti.CodiceArticolo, Movimenti.Quantita, Movimenti.Data, Movimenti.Stato, Lotto.Lotto, Movimenti.IDLotto" & _
                                           " FROM Movimenti LEFT OUTER JOIN Articolo ON Movimenti.CodiceArticolo = Articolo.Codice  LEFT JOIN Lotto on Movimenti.IDLotto = Lotto.ID WHERE ( Movimenti.Codice = @Codice )", MDBConnection)
        cmdLeggiMovimento.Parameters.Add(New SqlParameter("@Codice", SqlDbType.Int))

        ' Stato is NChar, so shorter codes come back padded with spaces to 5 characters.
        cmdAggiungiMovimenti = New SqlCommand("INSERT INTO Movimenti (Codice, CodiceArticolo, Quantita, Data, Stato, IDLotto, NoteLotto, IDTrasformazione) VALUES ( @Codice, @CodiceArticolo, @Quantita, @Data, @Stato, @IDLotto, @NoteLotto, @IDTrasformazione)", MDBConnection)
        ' @Codice is supplied by the caller. The Progressivo counters include CodiceMovimento.
        cmdAggiungiMovimenti.Parameters.Add(New SqlParameter("@Codice", SqlDbType.Int))
        ' @CodiceArticolo here is the numeric Articolo.Codice, unlike the same-named text
        ' parameter of cmdLeggiMovimentiDaLottoArticolo.
        cmdAggiungiMovimenti.Parameters.Add(New SqlParameter("@CodiceArticolo", SqlDbType.Int))
        ' @Quantita is Real, a single-precision float, so a value such as 0.1 is stored as its
        ' nearest float. Lot quantities in the Lotto commands use Decimal.
        cmdAggiungiMovimenti.Parameters.Add(New SqlParameter("@Quantita", SqlDbType.Real))
        ' @Data is the movement date. The stock ledger sorts on it, and
        ' cmdLeggiMovimentiMagazzinoDaData filters on it.
        cmdAggiungiMovimenti.Parameters.Add(New SqlParameter("@Data", SqlDbType.DateTime))
        ' The stock ledger negates quantities whose state is SC, S or BL, so the state code, not
        ' only the sign of @Quantita, decides how a movement moves stock. SQL Server ignores
        ' trailing spaces in such comparisons, so a padded 'S' still matches.
        cmdAggiungiMovimenti.Parameters.Add(New SqlParameter("@Stato", SqlDbType.NChar, 5))
        ' @IDLotto links the movement to Lotto.ID. When a lot is deleted, btnCancella_Click in
        ' frmLotti removes that lot's movements by this column.
        cmdAggiungiMovimenti.Parameters.Add(New SqlParameter("@IDLotto", SqlDbType.Int))
        cmdAggiungiMovimenti.Parameters.Add(New SqlParameter("@NoteLotto", SqlDbType.NVarChar, 50))
        ' @NoteLotto and @IDTrasformazione start as Nothing. A parameter whose Value is Nothing is
        ' not sent, so callers set them, to DBNull.Value for a NULL column.
        cmdAggiungiMovimenti.Parameters("@NoteLotto").Value = Nothing
        ' @IDTrasformazione points to a Lotto_Lotto row. frmLotti's delete removes movements whose
        ' link leads into the deleted lot, and cmdEliminaMovimentoTrasformazione deletes by this
        ' column.
        cmdAggiungiMovimenti.Parameters.Add(New SqlParameter("@IDTrasformazione", SqlDbType.Int))
        cmdAggiungiMovimenti.Parameters("@IDTrasformazione").Value = Nothing


        ' Unlike the plain insert, this one also writes the lot code as text in Lotto.
        cmdAggiungiMovimentiPerTrasformazione = New SqlCommand("INSERT INTO Movimenti (Codice, CodiceArticolo, Quantita, Data, Stato, IDLotto, Lotto, NoteLotto, IDTrasformazione) VALUES ( @Codice, @CodiceArticolo, @Quantita, @Data, @Stato, @IDLotto, @Lotto, @NoteLotto, @IDTrasformazione)", MDBConnection)
        cmdAggiungiMovimentiPerTrasformazione.Parameters.Add(New SqlParameter("@Codice", SqlDbType.Int))
        cmdAggiungiMovimentiPerTrasformazione.Parameters.Add(New SqlParameter("@CodiceArticolo", SqlDbType.Int))
        cmdAggiungiMovimentiPerTrasformazione.Parameters.Add(New SqlParameter("@Quantita", SqlDbType.Real))
        cmdAggiungiMovimentiPerTrasformazione.Parameters.Add(New SqlParameter("@Data", SqlDbType.DateTime))
        cmdAggiungiMovimentiPerTrasformazione.Parameters.Add(New SqlParameter("@Stato", SqlDbType.NChar, 5))
        cmdAggiungiMovimentiPerTrasformazione.Parameters.Add(New SqlParameter("@IDLotto", SqlDbType.Int))
        ' @Lotto writes the lot code as text beside @IDLotto. The two are set separately, and the
        ' statement stores whatever each holds.
        cmdAggiungiMovimentiPerTrasformazione.Parameters.Add(New SqlParameter("@Lotto", SqlDbType.NVarChar, 50))
        cmdAggiungiMovimentiPerTrasformazione.Parameters.Add(New SqlParameter("@NoteLotto", SqlDbType.NVarChar, 50))
        ' Unlike cmdAggiungiMovimenti, this command gives @NoteLotto and @IDTrasformazione no
        ' initial value.
        cmdAggiungiMovimentiPerTrasformazione.Parameters.Add(New SqlParameter("@IDTrasformazione", SqlDbType.Int))


        cmdCancellaMovimenti = New SqlCommand("DELETE FROM Movimenti WHERE ( Codice = @Codice )", MDBConnection)
        cmdCancellaMovimenti.Parameters.Add(New SqlParameter("@Codice", SqlDbType.Int))

        ' NoteLotto, IDTrasformazione and the lot text are not touched by this update.
        cmdModificaMovimenti = New SqlCommand("UPDATE Movimenti SET CodiceArticolo=@CodiceArticolo, Quantita=@Quantita, Data=@Data, Stato=@Stato, IDLotto=@IDLotto WHERE ( Codice = @Codice )", MDBConnection)
        ' All six parameters are written on every run. Setting only the changed field would write
        ' stale values, left from the previous call, into the others.
        cmdModificaMovimenti.Parameters.Add(New SqlParameter("@CodiceArticolo", SqlDbType.Int))
        cmdModificaMovimenti.Parameters.Add(New SqlParameter("@Quantita", SqlDbType.Real))
        cmdModificaMovimenti.Parameters.Add(New SqlParameter("@Data", SqlDbType.DateTime))
        cmdModificaMovimenti.Parameters.Add(New SqlParameter("@Stato", SqlDbType.NChar, 5))
        cmdModificaMovimenti.Parameters.Add(New SqlParameter("@IDLotto", SqlDbType.Int))
        cmdModificaMovimenti.Parameters.Add(New SqlParameter("@Codice", SqlDbType.Int))

#End Region

#Region " Command HeaderOrdine "

        ' Order list, newest first. The LEFT JOIN keeps orders whose customer row is missing, with
        ' NULL customer columns. The volumes come from the stored HeaderOrdine columns.
        cmdLeggiHeadersOrdine = New SqlCommand("SELECT HeaderOrdine.Data, HeaderOrdine.NoteStampa, HeaderOrdine.Codice, Cliente.CodiceGestionale, Cliente.RagioneSociale, Cliente.Citta, HeaderOrdine.Note, Cliente.Codice as CodiceCliente, HeaderOrdine.RifOrdineCliente , HeaderOrdine.DataConsegnaCliente , HeaderOrdine.VolumeSurg , HeaderOrdine.VolumeNonS FROM HeaderOrdine LEFT JOIN Cliente ON HeaderOrdine.CodiceCliente = Cliente.Codice ORDER BY HeaderOrdine.Data DESC", MDBConnection)
        ' Unlike the list query, this one also returns DataOrdineCliente.
        cmdLeggiHeaderOrdine = New SqlCommand("SELECT HeaderOrdine.Data, HeaderOrdine.Codice, HeaderOrdine.Note, HeaderOrdine.NoteStampa, Cliente.CodiceGestionale, Cliente.RagioneSociale, HeaderOrdine.CodiceCliente, HeaderOrdine.RifOrdineCliente , HeaderOrdine.DataOrdineCliente, HeaderOrdine.DataConsegnaCliente , HeaderOrdine.VolumeSurg , HeaderOrdine.VolumeNonS FROM HeaderOrdine LEFT JOIN Cliente ON HeaderOrdine.CodiceCliente = Cliente.Codice WHERE ( HeaderOrdine.Codice = @Codice )", MDBConnection)
        ' The single read returns HeaderOrdine.CodiceCliente directly, so the key survives when
        ' the customer row is missing. The list query returns Cliente.Codice instead, which is
        ' NULL in that case.
        cmdLeggiHeaderOrdine.Parameters.Add(New SqlParameter("@Codice", SqlDbType.Int))


        ' @Codice is supplied by the caller. The Progressivo counters include CodiceOrdine.
        cmdInserisciHeaderOrdine = New SqlCommand("INSERT INTO HeaderOrdine (Codice, CodiceCliente, Data, Note, NoteStampa, RifOrdineCliente , DataOrdineCliente, DataConsegnaCliente, VolumeNonS, VolumeSurg ) VALUES ( @Codice, @CodiceCliente, @Data, @Note, @NoteStampa, @RifOrdineCliente, @DataOrdineCliente, @DataConsegnaCliente, @VolumeNonS, @VolumeSurg)", MDBConnection)
        cmdInserisciHeaderOrdine.Parameters.Add(New SqlParameter("@Codice", SqlDbType.Int))
        cmdInserisciHeaderOrdine.Parameters.Add(New SqlParameter("@CodiceCliente", SqlDbType.Int))
        cmdInserisciHeaderOrdine.Parameters.Add(New SqlParameter("@Data", SqlDbType.DateTime))
        ' Note and NoteStampa each keep at most 2000 characters. Longer text is cut before
        ' sending.
        cmdInserisciHeaderOrdine.Parameters.Add(New SqlParameter("@Note", SqlDbType.NVarChar, 2000))
        cmdInserisciHeaderOrdine.Parameters.Add(New SqlParameter("@NoteStampa", SqlDbType.NVarChar, 2000))
        cmdInserisciHeaderOrdine.Parameters.Add(New SqlParameter("@RifOrdineCliente", SqlDbType.NVarChar, 50))
        cmdInserisciHeaderOrdine.Parameters.Add(New SqlParameter("@DataOrdineCliente", SqlDbType.DateTime))
        cmdInserisciHeaderOrdine.Parameters.Add(New SqlParameter("@DataConsegnaCliente", SqlDbType.DateTime))
        ' The stored volumes written here are what cmdReportPropostaOrdine prints. cmdReportOrdine
        ' recomputes its own volumes from the quantities still to deliver.
        cmdInserisciHeaderOrdine.Parameters.Add(New SqlParameter("@VolumeNonS", SqlDbType.Decimal))
        cmdInserisciHeaderOrdine.Parameters.Add(New SqlParameter("@VolumeSurg", SqlDbType.Decimal))

        ' Removes only the header row. Its lines in MovimentoOrdine are not touched by this
        ' statement.
        cmdCancellaHeaderOrdine = New SqlCommand("DELETE FROM HeaderOrdine WHERE ( Codice = @Codice )", MDBConnection)
        ' Lines left under a deleted code are still returned by cmdLeggiMovimentiOrdine for that
        ' code. The order reports drop them, because they INNER JOIN HeaderOrdine.
        cmdCancellaHeaderOrdine.Parameters.Add(New SqlParameter("@Codice", SqlDbType.Int))

        ' Every header field except Codice is overwritten, including NoteStampa and both customer
        ' dates, so callers pass the current values for anything they are not changing.
        cmdModificaHeaderOrdine = New SqlCommand("UPDATE HeaderOrdine SET CodiceCliente = @CodiceCliente , Data = @Data, Note = @Note, NoteStampa = @NoteStampa , RifOrdineCliente = @RifOrdineCliente , DataOrdineCliente = @DataOrdineCliente, DataConsegnaCliente = @DataConsegnaCliente  , VolumeSurg=@VolumeSurg , VolumeNonS=@VolumeNonS WHERE ( Codice = @Codice )", MDBConnection)
        cmdModificaHeaderOrdine.Parameters.Add(New SqlParameter("@CodiceCliente", SqlDbType.Int))
        cmdModificaHeaderOrdine.Parameters.Add(New SqlParameter("@Data", SqlDbType.DateTime))
        cmdModificaHeaderOrdine.Parameters.Add(New SqlParameter("@Note", SqlDbType.NVarChar, 2000))
        cmdModificaHeaderOrdine.Parameters.Add(New SqlParameter("@NoteStampa", SqlDbType.NVarChar, 2000))
        cmdModificaHeaderOrdine.Parameters.Add(New SqlParameter("@RifOrdineCliente", SqlDbType.NVarChar, 50))
        cmdModificaHeaderOrdine.Parameters.Add(New SqlParameter("@DataOrdineCliente", SqlDbType.DateTime))
        cmdModificaHeaderOrdine.Parameters.Add(New SqlParameter("@DataConsegnaCliente", SqlDbType.DateTime))
        cmdModificaHeaderOrdine.Parameters.Add(New SqlParameter("@VolumeSurg", SqlDbType.Decimal))
        cmdModificaHeaderOrdine.Parameters.Add(New SqlParameter("@VolumeNonS", SqlDbType.Decimal))
        cmdModificaHeaderOrdine.Parameters.Add(New SqlParameter("@Codice", SqlDbType.Int))


#End Region

#Region " Command Movimenti Ordine "

        ' Lines of one order. The LEFT JOIN keeps lines whose article is gone, with NULL code and
        ' description. With no ORDER BY, the server decides the row order.
        cmdLeggiMovimentiOrdine = New SqlCommand("SELECT MovimentoOrdine.CodiceHeaderOrdine, MovimentoOrdine.Codice, MovimentoOrdine.CodiceArticolo, Articolo.CodiceGestionale, Articolo.Descrizione, MovimentoOrdine.Quantita, MovimentoOrdine.QuantitaConsegnata, MovimentoOrdine.Prezzo FROM MovimentoOrdine LEFT JOIN Articolo ON MovimentoOrdine.CodiceArticolo = Articolo.Codice WHERE (((MovimentoOrdine.CodiceHeaderOrdine)= @CodiceOrdine ))", MDBConnection)
        ' @CodiceOrdine is compared with MovimentoOrdine.CodiceHeaderOrdine, that is with
        ' HeaderOrdine.Codice.
        cmdLeggiMovimentiOrdine.Parameters.Add(New SqlParameter("@CodiceOrdine", SqlDbType.Int))

        ' Matches by order and article, so an order holding the same article on several lines
        ' returns all of them. Runs on MDBConnectionAssociaOrdine.
        cmdLeggiMovimentoOrdinePerCodiceArticolo = New SqlCommand("SELECT Quantita, Prezzo, QuantitaConsegnata FROM MovimentoOrdine WHERE ( CodiceHeaderOrdine = @CodiceHeaderOrdine ) AND ( CodiceArticolo = @CodiceArticolo )", MDBConnectionAssociaOrdine)
        ' The read, the two updates by article and the insert are bound to
        ' MDBConnectionAssociaOrdine. The update by Codice, the delete and the line read use
        ' MDBConnection, so using both groups together needs both connections open.
        cmdLeggiMovimentoOrdinePerCodiceArticolo.Parameters.Add(New SqlParameter("@CodiceHeaderOrdine", SqlDbType.Int))
        cmdLeggiMovimentoOrdinePerCodiceArticolo.Parameters.Add(New SqlParameter("@CodiceArticolo", SqlDbType.Int))

        ' Every line of the order with that article is updated, not just one.
        cmdModificaMovimentoOrdinePerCodiceArticolo = New SqlCommand("UPDATE MovimentoOrdine SET Quantita = @Quantita, QuantitaConsegnata = @QuantitaConsegnata, Prezzo = @Prezzo WHERE ( CodiceHeaderOrdine = @CodiceHeaderOrdine AND MovimentoOrdine.CodiceArticolo = @CodiceArticolo ) ", MDBConnectionAssociaOrdine)
        ' @Quantita, @QuantitaConsegnata and @Prezzo replace the values on each matching line.
        ' With two matching lines, both end up holding the same three values.
        cmdModificaMovimentoOrdinePerCodiceArticolo.Parameters.Add(New SqlParameter("@Quantita", SqlDbType.Real))
        cmdModificaMovimentoOrdinePerCodiceArticolo.Parameters.Add(New SqlParameter("@QuantitaConsegnata", SqlDbType.Real))
        cmdModificaMovimentoOrdinePerCodiceArticolo.Parameters.Add(New SqlParameter("@Prezzo", SqlDbType.Money))
        cmdModificaMovimentoOrdinePerCodiceArticolo.Parameters.Add(New SqlParameter("@CodiceHeaderOrdine", SqlDbType.Int))
        cmdModificaMovimentoOrdinePerCodiceArticolo.Parameters.Add(New SqlParameter("@CodiceArticolo", SqlDbType.Int))

        ' Changes only the delivered quantity, on every line of the order with that article.
        cmdModificaQuatitaConfermataMovimentoOrdinePerCodiceArticolo = New SqlCommand("UPDATE MovimentoOrdine SET QuantitaConsegnata = @QuantitaConsegnata WHERE ( CodiceHeaderOrdine = @CodiceHeaderOrdine AND MovimentoOrdine.CodiceArticolo = @CodiceArticolo ) ", MDBConnectionAssociaOrdine)
        ' Example: order 12 with two lines of article 5, at 3 and 4 delivered, and
        ' @QuantitaConsegnata 7 gives 7 on both lines. The amount is not split between them.
        cmdModificaQuatitaConfermataMovimentoOrdinePerCodiceArticolo.Parameters.Add(New SqlParameter("@QuantitaConsegnata", SqlDbType.Real))
        cmdModificaQuatitaConfermataMovimentoOrdinePerCodiceArticolo.Parameters.Add(New SqlParameter("@CodiceHeaderOrdine", SqlDbType.Int))
        cmdModificaQuatitaConfermataMovimentoOrdinePerCodiceArticolo.Parameters.Add(New SqlParameter("@CodiceArticolo", SqlDbType.Int))

        ' The INSERT has no column list, so the six values fill the table columns in their table
        ' order. A column added to or reordered in MovimentoOrdine breaks this statement. This
        ' command runs on MDBConnectionAssociaOrdine, not on the main connection.
        cmdInserisciMovimentoOrdine = New SqlCommand("INSERT INTO MovimentoOrdine VALUES ( @Codice, @CodiceHeaderOrdine, @CodiceArticolo, @Quantita, @QuantitaConsegnata, @Prezzo)", MDBConnectionAssociaOrdine)
        ' @Codice is supplied by the caller. The Progressivo counters include
        ' CodiceMovimentoOrdine.
        cmdInserisciMovimentoOrdine.Parameters.Add(New SqlParameter("@Codice", SqlDbType.Int))
        cmdInserisciMovimentoOrdine.Parameters.Add(New SqlParameter("@CodiceHeaderOrdine", SqlDbType.Int))
        cmdInserisciMovimentoOrdine.Parameters.Add(New SqlParameter("@CodiceArticolo", SqlDbType.Int))
        cmdInserisciMovimentoOrdine.Parameters.Add(New SqlParameter("@Quantita", SqlDbType.Real))
        cmdInserisciMovimentoOrdine.Parameters.Add(New SqlParameter("@QuantitaConsegnata", SqlDbType.Real))
        cmdInserisciMovimentoOrdine.Parameters.Add(New SqlParameter("@Prezzo", SqlDbType.Money))

        ' Updates a single line by its Codice, and can also move it to another order or article.
        cmdModificaMovimentoOrdine = New SqlCommand("UPDATE MovimentoOrdine SET CodiceHeaderOrdine = @CodiceHeaderOrdine, CodiceArticolo = @CodiceArticolo, Quantita = @Quantita, QuantitaConsegnata = @QuantitaConsegnata, Prezzo = @Prezzo WHERE ( Codice = @Codice ) ", MDBConnection)
        cmdModificaMovimentoOrdine.Parameters.Add(New SqlParameter("@CodiceHeaderOrdine", SqlDbType.Int))
        cmdModificaMovimentoOrdine.Parameters.Add(New SqlParameter("@CodiceArticolo", SqlDbType.Int))
        cmdModificaMovimentoOrdine.Parameters.Add(New SqlParameter("@Quantita", SqlDbType.Real))
        cmdModificaMovimentoOrdine.Parameters.Add(New SqlParameter("@QuantitaConsegnata", SqlDbType.Real))
        cmdModificaMovimentoOrdine.Parameters.Add(New SqlParameter("@Prezzo", SqlDbType.Money))
        cmdModificaMovimentoOrdine.Parameters.Add(New SqlParameter("@Codice", SqlDbType.Int))

        cmdCancellaMovimentoOrdine = New SqlCommand("DELETE FROM MovimentoOrdine WHERE Codice = @Codice ", MDBConnection)
        cmdCancellaMovimentoOrdine.Parameters.Add("@Codice", SqlDbType.Int)

#End Region

#Region " Command Documento "

        ' Builds the flat rows for the export of BL and RS documents. Text columns are cut to the
        ' widths in the CONVERT calls. DataAAAAMMGG uses style 112, which gives year, month and
        ' day with no separators. DataGGMMAAAA uses style 105, which gives day-month-year, and
        ' then strips the dashes. Colli is the quantity divided by pieces per case, rounded up: 25
        ' pieces at 12 per case gives 3. A NULL PezziXCollo yields an empty string, and a
        ' PezziXCollo of 0 stops the whole query with a divide-by-zero error. ImportoNetto is
        ' price times quantity, for example 2.50 * 4 = 10.00. DataTrasporto falls back to the
        ' document date. The COALESCE of DataOrdineCliente with '' gives the datetime base value,
        ' not an empty text.
        cmdRigheDocumentiDaEsportare = New SqlCommand("SELECT Articolo.Codice AS IDArticolo, CONVERT(varchar(20), Articolo.CodiceGestionale) AS CodiceArticolo, CONVERT(varchar(60), Articolo.Descrizione) AS DescrizioneArticolo, CONVERT(varchar(6), Articolo.UnitaMisura) AS UM, CONVERT(varchar(13), MovimentoDocumento.Quantita) AS Quantita, '' AS QuantitaUM2, CONVERT(varchar(8), CONVERT(varchar(60), HeaderDocumento.Data, 112)) AS DataAAAAMMGG, CONVERT(varchar(8), REPLACE(CONVERT(varchar(60), HeaderDocumento.Data, 105), '-', '')) AS DataGGMMAAAA, CONVERT(varchar(8), Cliente.CodiceGestionale) AS Nominativo, '' AS Lotto, CONVERT(varchar(30), HeaderDocumento.Codice) AS RifNumOrdine_NostraBL, CONVERT(varchar(30), MovimentoDocumento.Codice) AS RifRigaOrdine, 'S' AS FlagSaldoAcconto, CONVERT(varchar(13), MovimentoDocumento.Quantita) AS NumConfezioni, '' AS DescrizioneImballo, '' AS LottoProdottoCollegato, '' AS DataScadenzaLotto, '' AS LottoFornitore, COALESCE (CONVERT(varchar(6), CEILING(MovimentoDocumento.Quantita / Articolo.PezziXCollo)), '') AS Colli, MovimentoDocumento.Prezzo AS PrezzoUM1, CONVERT(money, MovimentoDocumento.Prezzo * MovimentoDocumento.Quantita) AS ImportoNetto, 0 AS ImportoSconto, MovimentoDocumento.Lotto AS LottoInterno, COALESCE (HeaderOrdine.RifOrdineCliente, '') AS RifOrdineCliente, COALESCE (HeaderOrdine.DataOrdineCliente, '') AS DataOrdineCliente, Cliente.Padre AS CodicePadre, COALESCE(ClientePadre.CodiceGestionale,'') AS CodiceGestionalePadre  , Coalesce(IDTrasporto,'') as IDTrasporto, Coalesce(IDVettore,'') as IDVettore, Coalesce(IDPagamento,'') as IDPagamento, Coalesce(IDImballo,'') as IDImballo, Coalesce(Colli,0) as ColliTot, coalesce(DataTrasporto,HeaderDocumento.Data)  as DataTrasporto, Coalesce(Cliente.FilialeDefault,'') as IdFiliale " & _
                                        " FROM (SELECT Codice, CodiceGestionale, FilialeDefault FROM Cliente AS Cliente_1) AS ClientePadre RIGHT OUTER JOIN Cliente ON ClientePadre.Codice = Cliente.Padre RIGHT OUTER JOIN HeaderDocumento INNER JOIN MovimentoDocumento ON HeaderDocumento.Codice = MovimentoDocumento.CodiceHeaderDocumento ON Cliente.Codice = HeaderDocumento.CodiceCliente LEFT OUTER JOIN Articolo ON MovimentoDocumento.CodiceArticolo = Articolo.Codice LEFT OUTER JOIN HeaderOrdine ON HeaderDocumento.CodiceHeaderOrdine = HeaderOrdine.Codice  WHERE (HeaderDocumento.TipoDocumento = N'BL' or HeaderDocumento.TipoDocumento = N'RS') ", MDBConnection)
        ' Marks every line of the document as transferred. From then on the document drops out of
        ' the list of headers still to export.
        cmdAggiornaStatoBolle = New SqlCommand("UPDATE MovimentoDocumento SET Trasferito = 1 WHERE CodiceHeaderDocumento = @ID", MDBConnection)
        ' @ID is HeaderDocumento.Codice. Every line of that document is set, including lines
        ' already at 1. cmdRigheDocumentiDaEsportare has no Trasferito filter, so it also returns
        ' lines already marked by this command.
        cmdAggiornaStatoBolle.Parameters.Add(New SqlParameter("@ID", SqlDbType.Int))

        ' A header is listed while any of its lines has Trasferito NULL or different from 1. The
        ' inner query groups by both document and Trasferito. A document whose lines hold both
        ' NULL and 0 therefore appears twice in the result.
        cmdLeggiHeadersDocumentoDaEsportare = New SqlCommand("SELECT HeaderDocumento.Data, HeaderDocumento.Codice, HeaderDocumento.CodiceHeaderOrdine, HeaderDocumento.NoteStampa, Cliente.CodiceGestionale, Cliente.RagioneSociale, HeaderDocumento.Note, HeaderDocumento.TipoDocumento, HeaderDocumento.InfoPicking, trasferito.Trasferito" & _
                                                           " FROM HeaderDocumento INNER JOIN ( SELECT CodiceHeaderDocumento, Trasferito FROM MovimentoDocumento WHERE ( Trasferito IS NULL ) OR ( Trasferito <> 1 ) GROUP BY CodiceHeaderDocumento, Trasferito) AS trasferito ON HeaderDocumento.Codice = trasferito.CodiceHeaderDocumento LEFT OUTER JOIN Cliente ON HeaderDocumento.CodiceCliente = Cliente.Codice" & _
                                                           " WHERE (TipoDocumento ='BL'  or TipoDocumento = 'RS') ORDER BY HeaderDocumento.Data DESC", MDBConnection)

        ' The order code appears twice. Ordine comes from the join and is NULL when the linked
        ' order is missing. CodiceHeaderOrdine keeps the stored value. The sort is date then code,
        ' both descending, so documents of one day list the highest code first.
        cmdLeggiHeadersDocumento = New SqlCommand("SELECT HeaderDocumento.Data, HeaderDocumento.Codice, HeaderOrdine.Codice as Ordine, HeaderDocumento.CodiceHeaderOrdine, HeaderDocumento.NoteStampa, Cliente.CodiceGestionale, Cliente.RagioneSociale, Cliente.Citta, HeaderDocumento.Note , HeaderDocumento.TipoDocumento, HeaderDocumento.InfoPicking , HeaderOrdine.RifOrdineCliente, HeaderDocumento.DDTAttrezzature FROM HeaderDocumento LEFT JOIN Cliente ON HeaderDocumento.CodiceCliente = Cliente.Codice  LEFT OUTER JOIN HeaderOrdine ON HeaderDocumento.CodiceHeaderOrdine = HeaderOrdine.Codice ORDER BY HeaderDocumento.Data DESC, HeaderDocumento.Codice DESC", MDBConnection)

        ' IDFiliale here is the document's own branch, not Cliente.FilialeDefault. The transport
        ' fields come back as stored, without the fallbacks the export applies.
        cmdLeggiHeaderDocumento = New SqlCommand("SELECT HeaderDocumento.Data, HeaderDocumento.Codice, HeaderDocumento.CodiceHeaderOrdine, HeaderDocumento.CodiceCliente, HeaderDocumento.Note, HeaderDocumento.NoteStampa, Cliente.CodiceGestionale, Cliente.RagioneSociale, HeaderDocumento.TipoDocumento, HeaderDocumento.InfoPicking,  IDTrasporto, IDVettore, IDPagamento, IDImballo, Colli, DataTrasporto, IDFiliale  " & _
                                                "FROM HeaderDocumento LEFT JOIN Cliente ON HeaderDocumento.CodiceCliente = Cliente.Codice  WHERE HeaderDocumento.Codice = @Codice", MDBConnection)
        cmdLeggiHeaderDocumento.Parameters.Add(New SqlParameter("@Codice", SqlDbType.Int))

        ' ExecuteScalar returns the TipoDocumento text, or Nothing when no header has that code.
        cmdGetTipoDocumento = New SqlCommand("SELECT HeaderDocumento.TipoDocumento " & _
                                                " FROM HeaderDocumento  WHERE HeaderDocumento.Codice = @Codice", MDBConnection)
        cmdGetTipoDocumento.Parameters.Add(New SqlParameter("@Codice", SqlDbType.Int))


        ' @CodiceHeaderDocumento fills the CodiceHeaderOrdine column, so callers put the linked
        ' order code in it. Codice is supplied by the caller and is not generated by the insert.
        ' Parameter sizes cut longer text before sending, so IDFiliale keeps at most 6 characters.
        cmdInserisciHeaderDocumento = New SqlCommand("INSERT INTO HeaderDocumento ([Codice],[CodiceHeaderOrdine],[CodiceCliente],[TipoDocumento],[Data],[Note],[NoteStampa],[InfoPicking],  IDTrasporto, IDVettore, IDPagamento, IDImballo, Colli, DataTrasporto, IDFiliale  ) " & _
                                     " VALUES ( @Codice, @CodiceHeaderDocumento, @CodiceCliente, @TipoDocumento, @Data, @Note, @NoteStampa, @InfoPicking,  @IDTrasporto, @IDVettore, @IDPagamento, @IDImballo, @Colli, @DataTrasporto, @IDFiliale  )", MDBConnection)
        ' @Codice is supplied by the caller. The Progressivo counters include CodiceDocumento.
        cmdInserisciHeaderDocumento.Parameters.Add(New SqlParameter("@Codice", SqlDbType.Int))
        ' cmdSettaHeaderOrdineAssociato can change this order link later without touching the
        ' other header fields.
        cmdInserisciHeaderDocumento.Parameters.Add(New SqlParameter("@CodiceHeaderDocumento", SqlDbType.Int))
        cmdInserisciHeaderDocumento.Parameters.Add(New SqlParameter("@CodiceCliente", SqlDbType.Int))
        ' @TipoDocumento keeps two characters. Codes used in this file, such as BL, RS and SC,
        ' fit. A longer code is cut to its first two.
        cmdInserisciHeaderDocumento.Parameters.Add(New SqlParameter("@TipoDocumento", SqlDbType.VarChar, 2))
        ' @Data is the document date. The export falls back to it for DataTrasporto, and
        ' cmdLeggiUltimoDDTAttrezzatureperAnno groups numbers by its year.
        cmdInserisciHeaderDocumento.Parameters.Add(New SqlParameter("@Data", SqlDbType.DateTime))
        cmdInserisciHeaderDocumento.Parameters.Add(New SqlParameter("@Note", SqlDbType.NVarChar, 2000))
        cmdInserisciHeaderDocumento.Parameters.Add(New SqlParameter("@NoteStampa", SqlDbType.NVarChar, 2000))
        ' InfoPicking is returned by the document list and reports, and by both receipt queries
        ' next to each amount.
        cmdInserisciHeaderDocumento.Parameters.Add(New SqlParameter("@InfoPicking", SqlDbType.NVarChar, 50))
        cmdInserisciHeaderDocumento.Parameters.Add(New SqlParameter("@IDTrasporto", SqlDbType.NVarChar, 50))
        cmdInserisciHeaderDocumento.Parameters.Add(New SqlParameter("@IDVettore", SqlDbType.NVarChar, 50))
        cmdInserisciHeaderDocumento.Parameters.Add(New SqlParameter("@IDPagamento", SqlDbType.NVarChar, 50))
        cmdInserisciHeaderDocumento.Parameters.Add(New SqlParameter("@IDImballo", SqlDbType.NVarChar, 50))
        ' Colli is sent as NVarChar 50 here and in the full update, but as Int by
        ' cmdSettaColliTotaliDocumento. The export reads it through Coalesce(Colli,0) as ColliTot.
        cmdInserisciHeaderDocumento.Parameters.Add(New SqlParameter("@Colli", SqlDbType.NVarChar, 50))
        ' When @DataTrasporto is NULL, the export uses the document date in its place.
        cmdInserisciHeaderDocumento.Parameters.Add(New SqlParameter("@DataTrasporto", SqlDbType.DateTime))
        cmdInserisciHeaderDocumento.Parameters.Add(New SqlParameter("@IDFiliale", SqlDbType.NVarChar, 6))


        ' Removes only the header row. Its lines in MovimentoDocumento are not touched by this
        ' statement.
        cmdCancellaHeaderDocumento = New SqlCommand("DELETE FROM HeaderDocumento WHERE ( Codice = @Codice )", MDBConnection)
        ' Lines left behind still appear in cmdLeggiMovimentiMagazzino with NULL date and state,
        ' because that ledger reaches headers by LEFT JOIN. The export, which uses INNER JOIN,
        ' drops them.
        cmdCancellaHeaderDocumento.Parameters.Add(New SqlParameter("@Codice", SqlDbType.Int))

        ' InfoPicking is not in the SET list, so it keeps its stored value.
        cmdModificaHeaderDocumento = New SqlCommand("UPDATE HeaderDocumento SET CodiceHeaderOrdine = @CodiceHeaderOrdine, CodiceCliente = @CodiceCliente ,  TipoDocumento = @TipoDocumento, Data = @Data, Note = @Note, NoteStampa = @NoteStampa,  IDTrasporto  = @IDTrasporto, IDVettore = @IDVettore, IDPagamento = @IDPagamento, IDImballo = @IDImballo, Colli = @Colli, DataTrasporto = @DataTrasporto,  IDFiliale = @IDFiliale  WHERE ( Codice = @Codice )", MDBConnection)
        cmdModificaHeaderDocumento.Parameters.Add(New SqlParameter("@CodiceHeaderOrdine", SqlDbType.Int))
        cmdModificaHeaderDocumento.Parameters.Add(New SqlParameter("@CodiceCliente", SqlDbType.Int))
        cmdModificaHeaderDocumento.Parameters.Add(New SqlParameter("@TipoDocumento", SqlDbType.VarChar, 2))
        cmdModificaHeaderDocumento.Parameters.Add(New SqlParameter("@Data", SqlDbType.DateTime))
        cmdModificaHeaderDocumento.Parameters.Add(New SqlParameter("@Note", SqlDbType.NVarChar, 2000))
        cmdModificaHeaderDocumento.Parameters.Add(New SqlParameter("@NoteStampa", SqlDbType.NVarChar, 2000))
        cmdModificaHeaderDocumento.Parameters.Add(New SqlParameter("@IDTrasporto", SqlDbType.NVarChar, 50))
        cmdModificaHeaderDocumento.Parameters.Add(New SqlParameter("@IDVettore", SqlDbType.NVarChar, 50))
        cmdModificaHeaderDocumento.Parameters.Add(New SqlParameter("@IDPagamento", SqlDbType.NVarChar, 50))
        cmdModificaHeaderDocumento.Parameters.Add(New SqlParameter("@IDImballo", SqlDbType.NVarChar, 50))
        cmdModificaHeaderDocumento.Parameters.Add(New SqlParameter("@Colli", SqlDbType.NVarChar, 50))
        cmdModificaHeaderDocumento.Parameters.Add(New SqlParameter("@DataTrasporto", SqlDbType.DateTime))
        cmdModificaHeaderDocumento.Parameters.Add(New SqlParameter("@IDFiliale", SqlDbType.NVarChar, 6))
        cmdModificaHeaderDocumento.Parameters.Add(New SqlParameter("@Codice", SqlDbType.Int))

        ' Changes only the customer of a document. Lines, prices and the linked order stay as they
        ' are.
        cmdModificaClienteHeaderDocumento = New SqlCommand("UPDATE HeaderDocumento SET CodiceCliente = @CodiceCliente WHERE ( Codice = @Codice )", MDBConnection)
        cmdModificaClienteHeaderDocumento.Parameters.Add(New SqlParameter("@CodiceCliente", SqlDbType.Int))
        cmdModificaClienteHeaderDocumento.Parameters.Add(New SqlParameter("@Codice", SqlDbType.Int))

        ' Renames the picking key on every terminal at once, matching the old key exactly.
        cmdModificaClientePicking = New SqlCommand("UPDATE Picking SET IDCliente = @NuovoCliente WHERE ( IDCliente = @VecchioCliente )", MDBConnection)
        ' Both parameters hold the text key stored in Picking.IDCliente, the value cmdLeggiPicking
        ' returns as Chiave, not a Cliente.Codice number.
        cmdModificaClientePicking.Parameters.Add(New SqlParameter("@NuovoCliente", SqlDbType.NVarChar, 50))
        cmdModificaClientePicking.Parameters.Add(New SqlParameter("@VecchioCliente", SqlDbType.NVarChar, 50))

        ' Replaces the whole Note text, up to 2000 characters. NoteStampa is a separate column and
        ' stays as it is.
        cmdModificaNoteHeaderDocumento = New SqlCommand("UPDATE HeaderDocumento SET Note = @Note WHERE ( Codice = @Codice )", MDBConnection)
        cmdModificaNoteHeaderDocumento.Parameters.Add(New SqlParameter("@Note", SqlDbType.NVarChar, 2000))
        cmdModificaNoteHeaderDocumento.Parameters.Add(New SqlParameter("@Codice", SqlDbType.Int))

        ' cmdReportDocumento and the export both reach HeaderOrdine through this column to print
        ' RifOrdineCliente, so changing it changes the order reference printed on the document.
        cmdSettaHeaderOrdineAssociato = New SqlCommand("UPDATE HeaderDocumento SET CodiceHeaderOrdine = @CodiceHeaderOrdine WHERE Codice = @Codice ", MDBConnection)
        cmdSettaHeaderOrdineAssociato.Parameters.Add(New SqlParameter("@CodiceHeaderOrdine", SqlDbType.Int))
        cmdSettaHeaderOrdineAssociato.Parameters.Add(New SqlParameter("@Codice", SqlDbType.Int))

        ' @NumeroColli is Int here, while the insert and full update send Colli as text. The
        ' export reads it as ColliTot, with 0 for NULL.
        cmdSettaColliTotaliDocumento = New SqlCommand("UPDATE HeaderDocumento SET Colli = @NumeroColli WHERE Codice = @Codice ", MDBConnection)
        cmdSettaColliTotaliDocumento.Parameters.Add(New SqlParameter("@NumeroColli", SqlDbType.Int))
        cmdSettaColliTotaliDocumento.Parameters.Add(New SqlParameter("@Codice", SqlDbType.Int))

        ' Returns the document's DDTAttrezzature number. The value is DBNull when none has been
        ' assigned, and ExecuteScalar returns Nothing when the document code does not exist.
        cmdLeggiDDTAttrezzatureDocumento = New SqlCommand("SELECT DDTAttrezzature FROM HeaderDocumento WHERE Codice = @Codice ", MDBConnection)
        cmdLeggiDDTAttrezzatureDocumento.Parameters.Add(New SqlParameter("@Codice", SqlDbType.Int))

        ' The number written here is usually the one read with
        ' cmdLeggiUltimoDDTAttrezzatureperAnno, the year's highest plus one.
        cmdImpostaDDTAttrezzatureDocumento = New SqlCommand("UPDATE HeaderDocumento SET DDTAttrezzature=@CodiceDDT WHERE Codice = @Codice ", MDBConnection)
        cmdImpostaDDTAttrezzatureDocumento.Parameters.Add(New SqlParameter("@CodiceDDT", SqlDbType.Int))
        cmdImpostaDDTAttrezzatureDocumento.Parameters.Add(New SqlParameter("@Codice", SqlDbType.Int))

        ' Returns the next DDTAttrezzature number for the given year as the highest number plus
        ' one. If the highest is 41 it returns 42. With no document in that year, COALESCE makes
        ' it 0 + 1 = 1. Documents with a NULL DDTAttrezzature do not affect the result.
        cmdLeggiUltimoDDTAttrezzatureperAnno = New SqlCommand("SELECT coalesce(max([DDTAttrezzature]),0)+1 as Num FROM [dbo].[HeaderDocumento] where year([data])=@Anno", MDBConnection)
        ' year([data]) yields a four-digit year, so @Anno takes a value such as 2024, not 24.
        cmdLeggiUltimoDDTAttrezzatureperAnno.Parameters.Add(New SqlParameter("@Anno", SqlDbType.Int))

#End Region

#Region " Command Movimenti Documento "

        ' Lines of one document with their transfer and confirmation flags and lot text. The LEFT
        ' JOIN keeps lines whose article is gone.
        cmdLeggiMovimentiDocumento = New SqlCommand("SELECT MovimentoDocumento.Codice, MovimentoDocumento.CodiceHeaderDocumento, MovimentoDocumento.CodiceArticolo, Articolo.CodiceGestionale, Articolo.Descrizione, MovimentoDocumento.Quantita, MovimentoDocumento.QuantitaConfermata, MovimentoDocumento.Prezzo, MovimentoDocumento.Trasferito, MovimentoDocumento.Confermato, MovimentoDocumento.Lotto " & _
                                           " FROM MovimentoDocumento LEFT JOIN Articolo ON MovimentoDocumento.CodiceArticolo = Articolo.Codice  WHERE (((MovimentoDocumento.CodiceHeaderDocumento)= @CodiceDocumento ))", MDBConnection)
        cmdLeggiMovimentiDocumento.Parameters.Add(New SqlParameter("@CodiceDocumento", SqlDbType.Int))

        ' Merges manual stock movements with document lines into one stock ledger. Quantities with
        ' state SC, S or BL are negated, so summing Quantita per article gives the balance. Column
        ' names come from the first SELECT. In the second branch the slot named ScadenzaLotto
        ' holds an empty string, and the alias NoteLotto is ignored. UNION rather than UNION ALL
        ' drops rows that match in every column. The final ORDER BY sorts the merged set.
        cmdLeggiMovimentiMagazzino = New SqlCommand("SELECT Movimenti.Codice, Articolo.CodiceGestionale, Articolo.Descrizione, Movimenti.CodiceArticolo, CASE WHEN Movimenti.Stato  IN ('SC','S','BL') THEN Movimenti.Quantita * -1 ELSE Movimenti.Quantita END as Quantita, Movimenti.Data, Movimenti.Stato, Lotto.Lotto, Lotto.DataScad as ScadenzaLotto,'' as CodCli,'' as RagSoc " & _
                                                    " FROM Movimenti LEFT OUTER JOIN Articolo ON Movimenti.CodiceArticolo = Articolo.Codice LEFT JOIN LOTTO ON Movimenti.IDLotto = LOTTO.ID UNION SELECT MovimentoDocumento.Codice, Articolo_1.CodiceGestionale, Articolo_1.Descrizione, MovimentoDocumento.CodiceArticolo, CASE WHEN HeaderDocumento.TipoDocumento IN ('SC','S','BL') THEN MovimentoDocumento.Quantita * -1 ELSE MovimentoDocumento.Quantita END, HeaderDocumento.Data, HeaderDocumento.TipoDocumento AS Stato, MovimentoDocumento.Lotto, '' AS NoteLotto, HeaderDocumento.CodiceCliente as CodCli, Cliente.RagioneSociale as RagSoc" & _
                                                    " FROM MovimentoDocumento LEFT OUTER JOIN HeaderDocumento ON MovimentoDocumento.CodiceHeaderDocumento = HeaderDocumento.Codice LEFT OUTER JOIN Articolo AS Articolo_1 ON MovimentoDocumento.CodiceArticolo = Articolo_1.Codice  LEFT OUTER JOIN Cliente on HeaderDocumento.CodiceCliente=Cliente.codice ORDER BY Data DESC", MDBConnection)

        ' Same ledger as the query above, with @DaData applied to each branch separately. The
        ' bound is inclusive, and a time part on @DaData excludes earlier hours of that day.
        cmdLeggiMovimentiMagazzinoDaData = New SqlCommand("SELECT Movimenti.Codice, Articolo.CodiceGestionale, Articolo.Descrizione, Movimenti.CodiceArticolo, CASE WHEN Movimenti.Stato  IN ('SC','S','BL') THEN Movimenti.Quantita * -1 ELSE Movimenti.Quantita END as Quantita, Movimenti.Data, Movimenti.Stato, Lotto.Lotto, Lotto.DataScad as ScadenzaLotto,'' as CodCli,'' as RagSoc " & _
                                                         " FROM Movimenti LEFT OUTER JOIN Articolo ON Movimenti.CodiceArticolo = Articolo.Codice LEFT JOIN LOTTO ON Movimenti.IDLotto = LOTTO.ID " & _
                                                         " WHERE Movimenti.Data>=@DaData UNION SELECT MovimentoDocumento.Codice, Articolo_1.CodiceGestionale, Articolo_1.Descrizione, MovimentoDocumento.CodiceArticolo, CASE WHEN HeaderDocumento.TipoDocumento IN ('SC','S','BL') THEN MovimentoDocumento.Quantita * -1 ELSE MovimentoDocumento.Quantita END, HeaderDocumento.Data, HeaderDocumento.TipoDocumento AS Stato, MovimentoDocumento.Lotto, '' AS NoteLotto, HeaderDocumento.CodiceCliente as CodCli, Cliente.RagioneSociale as RagSoc" & _
                                                         " FROM MovimentoDocumento LEFT OUTER JOIN HeaderDocumento ON MovimentoDocumento.CodiceHeaderDocumento = HeaderDocumento.Codice LEFT OUTER JOIN Articolo AS Articolo_1 ON MovimentoDocumento.CodiceArticolo = Articolo_1.Codice  LEFT OUTER JOIN Cliente on HeaderDocumento.CodiceCliente=Cliente.codice " & _
                                                         " WHERE HeaderDocumento.Data>=@DaData ORDER BY Data DESC", MDBConnection)
        ' The single @DaData parameter serves both branches, so movements and document lines are
        ' cut at the same moment.
        cmdLeggiMovimentiMagazzinoDaData.Parameters.Add(New SqlParameter("@DaData", SqlDbType.DateTime))

        ' The INSERT has no column list, so the nine values must follow the column order of
        ' MovimentoDocumento. This command runs on its own connection, MDBConnectionInsMovDoc.
        cmdInserisciMovimentoDocumento = New SqlCommand("INSERT INTO MovimentoDocumento VALUES ( @Codice, @CodiceHeaderDocumento, @CodiceArticolo, @Quantita, @QuantitaConfermata, @Prezzo, @Trasferito, @Confermato, @Lotto)", MDBConnectionInsMovDoc)
        ' @Codice is supplied by the caller. The Progressivo counters include
        ' CodiceMovimentoDocumento.
        cmdInserisciMovimentoDocumento.Parameters.Add(New SqlParameter("@Codice", SqlDbType.Int))
        ' @CodiceHeaderDocumento is HeaderDocumento.Codice. The line reads, the export and
        ' cmdCheckDocumentoTrasferito all find lines by it.
        cmdInserisciMovimentoDocumento.Parameters.Add(New SqlParameter("@CodiceHeaderDocumento", SqlDbType.Int))
        cmdInserisciMovimentoDocumento.Parameters.Add(New SqlParameter("@CodiceArticolo", SqlDbType.Int))
        cmdInserisciMovimentoDocumento.Parameters.Add(New SqlParameter("@Quantita", SqlDbType.Real))
        cmdInserisciMovimentoDocumento.Parameters.Add(New SqlParameter("@QuantitaConfermata", SqlDbType.Real))
        ' @Prezzo is the unit price. ImportoNetto in the export and the receipt totals multiply it
        ' by Quantita.
        cmdInserisciMovimentoDocumento.Parameters.Add(New SqlParameter("@Prezzo", SqlDbType.Money))
        ' A line inserted with @Trasferito 1 counts as already transferred. Its document then
        ' shows in cmdLeggiHeadersDocumentoDaEsportare only if another of its lines is not.
        cmdInserisciMovimentoDocumento.Parameters.Add(New SqlParameter("@Trasferito", SqlDbType.Bit))
        cmdInserisciMovimentoDocumento.Parameters.Add(New SqlParameter("@Confermato", SqlDbType.Bit))
        ' @Lotto is the lot code as text, not Lotto.ID. The export returns it as LottoInterno, and
        ' the stock ledger shows it in the Lotto column.
        cmdInserisciMovimentoDocumento.Parameters.Add(New SqlParameter("@Lotto", SqlDbType.NVarChar, 50))

        ' Rewrites the whole line, Trasferito included. Writing 0 or NULL there puts a BL or RS
        ' document back among those listed for export.
        cmdModificaMovimentoDocumento = New SqlCommand("UPDATE MovimentoDocumento SET CodiceHeaderDocumento = @CodiceHeaderDocumento, CodiceArticolo = @CodiceArticolo, Quantita = @Quantita, QuantitaConfermata = @QuantitaConfermata, Prezzo = @Prezzo, Trasferito = @Trasferito, Confermato = @Confermato, Lotto = @Lotto WHERE ( Codice = @Codice ) ", MDBConnection)
        cmdModificaMovimentoDocumento.Parameters.Add(New SqlParameter("@CodiceHeaderDocumento", SqlDbType.Int))
        cmdModificaMovimentoDocumento.Parameters.Add(New SqlParameter("@CodiceArticolo", SqlDbType.Int))
        cmdModificaMovimentoDocumento.Parameters.Add(New SqlParameter("@Quantita", SqlDbType.Real))
        cmdModificaMovimentoDocumento.Parameters.Add(New SqlParameter("@QuantitaConfermata", SqlDbType.Real))
        cmdModificaMovimentoDocumento.Parameters.Add(New SqlParameter("@Prezzo", SqlDbType.Money))
        cmdModificaMovimentoDocumento.Parameters.Add(New SqlParameter("@Trasferito", SqlDbType.Bit))
        cmdModificaMovimentoDocumento.Parameters.Add(New SqlParameter("@Confermato", SqlDbType.Bit))
        cmdModificaMovimentoDocumento.Parameters.Add(New SqlParameter("@Lotto", SqlDbType.NVarChar, 50))
        cmdModificaMovimentoDocumento.Parameters.Add(New SqlParameter("@Codice", SqlDbType.Int))

        ' Moves every line of the document @Codice under the header @CodiceHeaderDocumento.
        cmdModificaHeaderMovimentoDocumento = New SqlCommand("UPDATE MovimentoDocumento SET CodiceHeaderDocumento = @CodiceHeaderDocumento WHERE ( CodiceHeaderDocumento = @Codice ) ", MDBConnection)
        ' Example: @Codice 10 and @CodiceHeaderDocumento 12 move every line of document 10 under
        ' document 12. The header of document 10 stays, with no lines.
        cmdModificaHeaderMovimentoDocumento.Parameters.Add(New SqlParameter("@CodiceHeaderDocumento", SqlDbType.Int))
        cmdModificaHeaderMovimentoDocumento.Parameters.Add(New SqlParameter("@Codice", SqlDbType.Int))

        cmdCancellaMovimentoDocumento = New SqlCommand("DELETE FROM MovimentoDocumento WHERE Codice = @Codice ", MDBConnection)
        cmdCancellaMovimentoDocumento.Parameters.Add("@Codice", SqlDbType.Int)

        ' Only the price changes. Quantities and transfer state are left as they are.
        cmdModificaPrezzoMovimentoDocumento = New SqlCommand("UPDATE MovimentoDocumento SET Prezzo = @Prezzo WHERE ( Codice = @Codice ) ", MDBConnection)
        cmdModificaPrezzoMovimentoDocumento.Parameters.Add(New SqlParameter("@Prezzo", SqlDbType.Money))
        cmdModificaPrezzoMovimentoDocumento.Parameters.Add(New SqlParameter("@Codice", SqlDbType.Int))

#End Region

#Region " Command Articoli "

        ' Export, Surgelato, Volume and UsaListinoAutomatico are not in this list. The
        ' three-category read adds all of them except Surgelato, and the single-article reads add
        ' all four.
        cmdLeggiArticoli = New SqlCommand("SELECT Codice, CodiceGestionale, Descrizione, Note, Ubicazione, Prezzo, UnitaMisura, Peso, IVA, PezziXCollo, UnitaMisura2, QtaXConf, QtaMinima, TipoFiscale, Codifica, Categoria, Sottocategoria FROM Articolo ORDER BY CodiceGestionale,Descrizione", MDBConnection)

        cmdLeggiArticoliSingoloTipo = New SqlCommand("SELECT Codice, CodiceGestionale, Descrizione, Note, Ubicazione, Prezzo, UnitaMisura, Peso, IVA, PezziXCollo, UnitaMisura2, QtaXConf, QtaMinima, TipoFiscale, Codifica, Categoria, Sottocategoria FROM Articolo WHERE Categoria = @Categoria1 ORDER BY CodiceGestionale,Descrizione", MDBConnection)
        ' @Categoria1 is typed Int, while the article insert and update send Categoria as NVarChar
        ' 10.
        cmdLeggiArticoliSingoloTipo.Parameters.Add(New SqlParameter("@Categoria1", SqlDbType.Int))

        cmdLeggiArticoliDoppioTipo = New SqlCommand("SELECT Codice, CodiceGestionale, Descrizione, Note, Ubicazione, Prezzo, UnitaMisura, Peso, IVA, PezziXCollo, UnitaMisura2, QtaXConf, QtaMinima, TipoFiscale, Codifica, Categoria, Sottocategoria FROM Articolo WHERE Categoria = @Categoria1 OR Categoria = @Categoria2 ORDER BY CodiceGestionale,Descrizione", MDBConnection)
        ' Returns rows matching either category. Giving both parameters the same value behaves
        ' like the single-category read.
        cmdLeggiArticoliDoppioTipo.Parameters.Add(New SqlParameter("@Categoria1", SqlDbType.Int))
        cmdLeggiArticoliDoppioTipo.Parameters.Add(New SqlParameter("@Categoria2", SqlDbType.Int))

        ' Takes exactly three categories. To filter on fewer, repeat a value.
        cmdLeggiArticoliPerCategoriaSottocategoria = New SqlCommand("SELECT Codice, CodiceGestionale, Descrizione, Note, Ubicazione, Prezzo, UnitaMisura, Peso, IVA, PezziXCollo, UnitaMisura2, QtaXConf, QtaMinima, TipoFiscale, Codifica, Categoria, Sottocategoria, Export, Volume,UsaListinoAutomatico FROM Articolo " & _
                                                                    " WHERE Categoria = @Categoria1  OR Categoria = @Categoria2 OR Categoria = @Categoria3 " & _
                                                                    " ORDER BY CodiceGestionale,Descrizione", MDBConnection)
        cmdLeggiArticoliPerCategoriaSottocategoria.Parameters.Add(New SqlParameter("@Categoria1", SqlDbType.Int))
        cmdLeggiArticoliPerCategoriaSottocategoria.Parameters.Add(New SqlParameter("@Categoria2", SqlDbType.Int))
        cmdLeggiArticoliPerCategoriaSottocategoria.Parameters.Add(New SqlParameter("@Categoria3", SqlDbType.Int))

        ' Only code and description, sorted by description.
        cmdCaricaComboArticoli = New SqlCommand("SELECT Codice, Descrizione FROM Articolo ORDER BY Descrizione", MDBConnection)

        ' Also returns Surgelato, which the list queries above do not.
        cmdLeggiArticolo = New SqlCommand("SELECT Codice, CodiceGestionale, Descrizione, Note, Ubicazione, Prezzo, UnitaMisura, Peso, IVA, PezziXCollo, UnitaMisura2, QtaXConf, QtaMinima, TipoFiscale, Codifica, Categoria, Sottocategoria, Export, Surgelato, Volume,UsaListinoAutomatico " & _
                                           " FROM Articolo WHERE Codice = @Codice ", MDBConnection)
        cmdLeggiArticolo.Parameters.Add(New SqlParameter("@Codice", SqlDbType.Int))

        ' Looks an article up by its text code. If two articles share that CodiceGestionale, both
        ' rows come back.
        cmdLeggiArticoloDaCodGestionale = New SqlCommand("SELECT Codice, CodiceGestionale, Descrizione, Note, Ubicazione, Prezzo, UnitaMisura, Peso, IVA, PezziXCollo, UnitaMisura2, QtaXConf, QtaMinima, TipoFiscale, Codifica, Categoria, Sottocategoria, Export, Surgelato, Volume,UsaListinoAutomatico " & _
                                           " FROM Articolo WHERE CodiceGestionale = @CodiceGestionale ", MDBConnection)
        cmdLeggiArticoloDaCodGestionale.Parameters.Add(New SqlParameter("@CodiceGestionale", SqlDbType.NVarChar, 50))

        ' Deletes the article row only. Barcodes, list rows, recipe lines and the document and
        ' order lines that refer to it are not touched. cmdNumeroDocumentiAssociati and
        ' cmdNumeroOrdiniAssociati count the last two.
        cmdCancellaArticoli = New SqlCommand("DELETE FROM Articolo WHERE Codice = @Codice ", MDBConnection)
        cmdCancellaArticoli.Parameters.Add(New SqlParameter("@Codice", SqlDbType.Int))

        cmdInserisciArticoli = New SqlCommand("INSERT INTO Articolo ([Codice],[CodiceGestionale],[Descrizione],[Note],[Ubicazione],[Prezzo],[UnitaMisura],[Peso],[IVA],[PezziXCollo],[UnitaMisura2],[QtaXConf],[TipoFiscale],[QtaMinima],[Codifica],[Categoria],[SottoCategoria],[Export],[Surgelato],[Volume],[UsaListinoAutomatico]) " & _
                                              " VALUES ( @Codice , @CodiceGestionale , @Descrizione , @Note , @Ubicazione , @Prezzo , @UnitaMisura, @Peso, @IVA, @PezziXCollo, @UnitaMisura2, @QtaXConf, @TipoFiscale, @QtaMinima, @Codifica, @Categoria, @Sottocategoria,@Export,@Surgelato,@Volume,@UsaListinoAutomatico  )", MDBConnection)

        ' @Codice is supplied by the caller. The Progressivo counters include CodiceArticolo.
        cmdInserisciArticoli.Parameters.Add(New SqlParameter("@Codice", SqlDbType.Int))
        ' @CodiceGestionale keeps up to 50 characters. cmdLeggiArticoloDaCodGestionale and
        ' cmdTrovaCodiceArticoloDaCodiceGestionale match on it, and the export cuts it to 20.
        cmdInserisciArticoli.Parameters.Add(New SqlParameter("@CodiceGestionale", SqlDbType.VarChar, 50))
        ' @Descrizione allows 255 characters. The export cuts it to 60 with varchar(60).
        cmdInserisciArticoli.Parameters.Add(New SqlParameter("@Descrizione", SqlDbType.VarChar, 255))
        cmdInserisciArticoli.Parameters.Add(New SqlParameter("@Note", SqlDbType.VarChar, 100))
        cmdInserisciArticoli.Parameters.Add(New SqlParameter("@Ubicazione", SqlDbType.VarChar, 50))
        ' @Prezzo is the article's own price. cmdCreaListinoBase and cmdAggiornaListinoBase copy
        ' it into list 0, and cmdCaricaListino returns it as PrzAnagrafica.
        cmdInserisciArticoli.Parameters.Add(New SqlParameter("@Prezzo", SqlDbType.Money))
        cmdInserisciArticoli.Parameters.Add(New SqlParameter("@UnitaMisura", SqlDbType.VarChar, 50))
        cmdInserisciArticoli.Parameters.Add(New SqlParameter("@Peso", SqlDbType.Real))
        cmdInserisciArticoli.Parameters.Add(New SqlParameter("@IVA", SqlDbType.Int))
        ' PezziXCollo comes back as Qta2 from cmdCaricaListino and under its own name from both
        ' order reports.
        cmdInserisciArticoli.Parameters.Add(New SqlParameter("@PezziXCollo", SqlDbType.Int))
        cmdInserisciArticoli.Parameters.Add(New SqlParameter("@UnitaMisura2", SqlDbType.NVarChar, 50))
        cmdInserisciArticoli.Parameters.Add(New SqlParameter("@QtaXConf", SqlDbType.Real))
        ' TipoFiscale is joined to DESVAR.Codice under key 'TFS' in the reports to print its
        ' description. The insert limits it to 10 characters, the update to 50.
        cmdInserisciArticoli.Parameters.Add(New SqlParameter("@TipoFiscale", SqlDbType.NVarChar, 10))

        cmdInserisciArticoli.Parameters.Add(New SqlParameter("@QtaMinima", SqlDbType.Decimal))
        cmdInserisciArticoli.Parameters.Add(New SqlParameter("@Categoria", SqlDbType.NVarChar, 10))
        cmdInserisciArticoli.Parameters.Add(New SqlParameter("@SottoCategoria", SqlDbType.NVarChar, 10))
        cmdInserisciArticoli.Parameters.Add(New SqlParameter("@Codifica", SqlDbType.NVarChar, 10))
        cmdInserisciArticoli.Parameters.Add(New SqlParameter("@Export", SqlDbType.Int))
        cmdInserisciArticoli.Parameters.Add(New SqlParameter("@Surgelato", SqlDbType.Int))
        cmdInserisciArticoli.Parameters.Add(New SqlParameter("@Volume", SqlDbType.Decimal))
        ' A value of 1 lets cmdSistemaListinoBase copy the automatic list into band 2 of list 0. A
        ' value of 0 lets cmdSistemaListinoBaseAzzeramentoSeNoAutomatico clear that band. Any
        ' other value matches neither.
        cmdInserisciArticoli.Parameters.Add(New SqlParameter("@UsaListinoAutomatico", SqlDbType.Int))


        ' Rewrites all twenty article columns except Codice, so callers set every parameter. A
        ' price change here does not reach list 0 until cmdAggiornaListinoBase runs for the
        ' article.
        cmdModificaArticolo = New SqlCommand("UPDATE Articolo SET CodiceGestionale = @CodiceGestionale, Descrizione = @Descrizione, Note=@Note, Ubicazione = @Ubicazione, Prezzo = @Prezzo, UnitaMisura = @UnitaMisura, Peso = @Peso, IVA = @IVA, PezziXCollo = @PezziXCollo, UnitaMisura2 = @UnitaMisura2, QtaXConf = @QtaXConf, TipoFiscale = @TipoFiscale, QtaMinima = @QtaMinima , Codifica=@Codifica,  Categoria=@Categoria, Sottocategoria=@SottoCategoria, Surgelato=@Surgelato, Volume=@Volume, Export=@Export, UsaListinoAutomatico=@UsaListinoAutomatico WHERE Codice = @Codice ", MDBConnection)


        cmdModificaArticolo.Parameters.Add(New SqlParameter("@CodiceGestionale", SqlDbType.VarChar, 50))
        cmdModificaArticolo.Parameters.Add(New SqlParameter("@Descrizione", SqlDbType.VarChar, 255))
        cmdModificaArticolo.Parameters.Add(New SqlParameter("@Note", SqlDbType.VarChar, 100))
        cmdModificaArticolo.Parameters.Add(New SqlParameter("@Ubicazione", SqlDbType.VarChar, 50))
        cmdModificaArticolo.Parameters.Add(New SqlParameter("@Prezzo", SqlDbType.Money))
        cmdModificaArticolo.Parameters.Add(New SqlParameter("@UnitaMisura", SqlDbType.VarChar, 50))
        cmdModificaArticolo.Parameters.Add(New SqlParameter("@Peso", SqlDbType.Real))
        ' @IVA is the rate as a whole number. The receipt queries gross prices up by (IVA + 100) /
        ' 100 and look the rate up in Desvar under key 'IVA'.
        cmdModificaArticolo.Parameters.Add(New SqlParameter("@IVA", SqlDbType.Int))
        cmdModificaArticolo.Parameters.Add(New SqlParameter("@PezziXCollo", SqlDbType.Int))
        cmdModificaArticolo.Parameters.Add(New SqlParameter("@UnitaMisura2", SqlDbType.NVarChar, 50))
        cmdModificaArticolo.Parameters.Add(New SqlParameter("@QtaXConf", SqlDbType.Real))
        cmdModificaArticolo.Parameters.Add(New SqlParameter("@TipoFiscale", SqlDbType.NVarChar, 50))
        cmdModificaArticolo.Parameters.Add(New SqlParameter("@QtaMinima", SqlDbType.Decimal))
        cmdModificaArticolo.Parameters.Add(New SqlParameter("@Codifica", SqlDbType.NVarChar, 10))
        cmdModificaArticolo.Parameters.Add(New SqlParameter("@Categoria", SqlDbType.NVarChar, 10))
        cmdModificaArticolo.Parameters.Add(New SqlParameter("@SottoCategoria", SqlDbType.NVarChar, 10))
        cmdModificaArticolo.Parameters.Add(New SqlParameter("@Surgelato", SqlDbType.Int))
        cmdModificaArticolo.Parameters.Add(New SqlParameter("@Volume", SqlDbType.Decimal))
        cmdModificaArticolo.Parameters.Add(New SqlParameter("@Export", SqlDbType.Int))
        cmdModificaArticolo.Parameters.Add(New SqlParameter("@UsaListinoAutomatico", SqlDbType.Int))
        cmdModificaArticolo.Parameters.Add(New SqlParameter("@Codice", SqlDbType.Int))

        ' The parameter size matches the 50 characters that inserts accept. With several rows for
        ' one barcode, ExecuteScalar returns the first one.
        cmdTrovaCodiceArticoloDaBarCode = New SqlCommand("SELECT CodiceArticolo FROM Barcode WHERE Barcode = @Barcode", MDBConnection)
        cmdTrovaCodiceArticoloDaBarCode.Parameters.Add(New SqlParameter("@Barcode", SqlDbType.VarChar, 50))

        ' Returns the numeric Codice for a text code. With duplicates, ExecuteScalar returns the
        ' first match, and an unknown code gives Nothing.
        cmdTrovaCodiceArticoloDaCodiceGestionale = New SqlCommand("SELECT Codice FROM Articolo WHERE CodiceGestionale = @CodiceGestionale", MDBConnection)
        ' With a size of 50, a longer code is cut before the match.
        cmdTrovaCodiceArticoloDaCodiceGestionale.Parameters.Add(New SqlParameter("@CodiceGestionale", SqlDbType.VarChar, 50))

        ' An article on no document line returns no row rather than a count of 0.
        cmdNumeroDocumentiAssociati = New SqlCommand("SELECT COUNT(CodiceArticolo) AS ConteggioArticoli FROM MovimentoDocumento GROUP BY CodiceArticolo HAVING (CodiceArticolo = @CodiceArticolo)", MDBConnection)
        ' Counts document lines, not distinct documents. An article on three lines of one document
        ' gives 3.
        cmdNumeroDocumentiAssociati.Parameters.Add(New SqlParameter("@CodiceArticolo", SqlDbType.Int))

        ' An article on no order line returns no row rather than a count of 0.
        cmdNumeroOrdiniAssociati = New SqlCommand("SELECT COUNT(CodiceArticolo) AS ConteggioArticoli FROM MovimentoOrdine GROUP BY CodiceArticolo HAVING (CodiceArticolo = @CodiceArticolo)", MDBConnection)
        ' Counts order lines. Two lines of the same article in one order give 2.
        cmdNumeroOrdiniAssociati.Parameters.Add(New SqlParameter("@CodiceArticolo", SqlDbType.Int))

#End Region

#Region " Command Listini "

        ' Reads Cliente.Listino, the NomeListino code of the customer's prices. The value is
        ' DBNull when unset, and ExecuteScalar returns Nothing when no Tipo 0 record has that
        ' code.
        cmdRecuperaListino = New SqlCommand("SELECT Cliente.Listino " & _
                                            " FROM Cliente  WHERE Codice = @CodiceCliente and Tipo=@Tipo", MDBConnection)
        cmdRecuperaListino.Parameters.Add(New SqlParameter("@CodiceCliente", SqlDbType.Int))
        cmdRecuperaListino.Parameters.Add(New SqlParameter("@Tipo", SqlDbType.Int))
        ' Tipo is fixed to 0, so only records of that type return a list. Callers set only
        ' @CodiceCliente.
        cmdRecuperaListino.Parameters("@Tipo").Value = 0


        ' mioIndice is 0 for the row from the customer's own list and 1 for the row from the base
        ' list. ORDER BY mioIndice therefore puts the customer price first and the base price as
        ' fallback. When the customer has no row for the article, the first row returned is the
        ' base one. When both list codes are 0, the same row comes back twice with indices 0 and
        ' 1. The INNER JOIN on Articolo returns nothing for an article code that is not in
        ' Articolo. QtaListino repeats Listino.Qta under a name that does not clash with
        ' Listino.*.
        cmdCaricaListino = New SqlCommand("SELECT 0 as mioIndice, Articolo.Prezzo as PrzAnagrafica, Articolo.PezziXCollo as Qta2, Articolo.UsaListinoAutomatico, " & _
                                                                 " Listino.Qta as QtaListino, Listino.* " & _
                                                            " FROM Listino INNER JOIN Articolo ON Articolo.Codice=Listino.CodiceArticolo " & _
                                                            " WHERE (Listino.Codice = @CodiceListino) AND (Listino.CodiceArticolo = @CodiceArticolo) " & _
                                                            " UNION ALL " & _
                                                            " SELECT 1 as mioIndice, Articolo.Prezzo as PrzAnagrafica, Articolo.PezziXCollo as Qta2, Articolo.UsaListinoAutomatico, " & _
                                                                 " Listino.Qta as QtaListino, Listino.* " & _
                                                            " FROM Listino INNER JOIN Articolo ON Articolo.Codice=Listino.CodiceArticolo " & _
                                                            " WHERE (Listino.Codice = @CodiceListinoBase) AND (Listino.CodiceArticolo = @CodiceArticolo) " & _
                                                            " ORDER BY mioIndice ", MDBConnection)

        ' @CodiceListino is the customer's list code, for example the value read with
        ' cmdRecuperaListino.
        cmdCaricaListino.Parameters.Add(New SqlParameter("@CodiceListino", SqlDbType.Int))
        ' @CodiceArticolo is used by both branches of the UNION ALL, so both rows concern the same
        ' article.
        cmdCaricaListino.Parameters.Add(New SqlParameter("@CodiceArticolo", SqlDbType.Int))
        ' @CodiceListinoBase is preset below. Setting another code would make that list the
        ' fallback instead of list 0.
        cmdCaricaListino.Parameters.Add(New SqlParameter("@CodiceListinoBase", SqlDbType.Int))
        ' List code 0 is the base list, the same code the base-list statements below write to.
        ' Callers that set only @CodiceListino and @CodiceArticolo get the customer price compared
        ' against the base one.
        cmdCaricaListino.Parameters("@CodiceListinoBase").Value = 0L

        ' Copies the article's current price into list 0. It changes only an existing base row;
        ' when none exists, nothing happens.
        cmdAggiornaListinoBase = New SqlCommand("UPDATE LISTINO SET Listino.Prezzo1=Articolo.Prezzo FROM Listino inner join Articolo ON Listino.CodiceArticolo = Articolo.Codice WHERE Listino.Codice=0 and Articolo.Codice=@Codice ", MDBConnection)

        ' @Codice is the article. When the article has no list 0 row yet, this update changes
        ' nothing, and cmdCreaListinoBase is what adds such a row.
        cmdAggiornaListinoBase.Parameters.Add(New SqlParameter("@Codice", SqlDbType.Int))

        ' Nothing in the statement checks for an existing base row, so it inserts one every time
        ' it runs. An unknown article code inserts nothing. Percentages, surcharges and the band 2
        ' price start at 0, with an empty note.
        cmdCreaListinoBase = New SqlCommand("INSERT INTO [Listino] ([Codice],[CodiceArticolo],[Prezzo1],[Perc1],[Magg1],[Prezzo2],[Perc2],[Magg2],[Note],[DataMod]) " & _
                                            " SELECT 0,Codice,Prezzo,0,0,0,0,0,'',GETDATE() FROM ARTICOLO WHERE Articolo.Codice=@Codice ", MDBConnection)
        ' Running it twice for one article leaves two rows in list 0, and cmdCaricaListino then
        ' returns both of them with mioIndice 1.
        cmdCreaListinoBase.Parameters.Add(New SqlParameter("@Codice", SqlDbType.Int))

#End Region

#Region " Command BarCodes "

        ' All barcodes with the article's code and description, unfiltered and unsorted.
        cmdLeggiBarCodes = New SqlCommand("SELECT Articolo.CodiceGestionale, Articolo.Descrizione, Barcode.Codice, Barcode.Barcode, Barcode.CodiceArticolo" & _
                                          " FROM Barcode LEFT JOIN Articolo ON Barcode.CodiceArticolo = Articolo.Codice ", MDBConnection)

        cmdLeggiBarCode = New SqlCommand("SELECT Barcode.Codice, Barcode.Barcode, Barcode.CodiceArticolo, Articolo.Descrizione" & _
                                         " FROM Barcode LEFT JOIN Articolo ON Barcode.CodiceArticolo = Articolo.Codice WHERE ( BarCode.Codice = @Codice ) ", MDBConnection)
        cmdLeggiBarCode.Parameters.Add(New SqlParameter("@Codice", SqlDbType.Int))

        ' The INSERT has no column list. Values map to the BarCode columns by position: code,
        ' barcode, article.
        cmdInserisciBarCode = New SqlCommand("INSERT INTO BarCode VALUES ( @Codice, @BarCode, @CodiceArticolo )", MDBConnection)
        ' @Codice is supplied by the caller. The Progressivo counters include CodiceBarCode.
        cmdInserisciBarCode.Parameters.Add(New SqlParameter("@Codice", SqlDbType.Int))
        ' @BarCode allows 50 characters here, but cmdEsisteBarCode compares only the first 13, so
        ' two barcodes that share their first 13 characters look alike to it.
        cmdInserisciBarCode.Parameters.Add(New SqlParameter("@BarCode", SqlDbType.VarChar, 50))
        ' @CodiceArticolo is the Articolo.Codice that cmdTrovaCodiceArticoloDaBarCode returns for
        ' this barcode.
        cmdInserisciBarCode.Parameters.Add(New SqlParameter("@CodiceArticolo", SqlDbType.Int))

        ' It can also reassign a barcode to another article. cmdTrovaCodiceArticoloDaBarCode then
        ' returns the new one.
        cmdModificaBarCode = New SqlCommand("UPDATE BarCode SET Barcode = @BarCode , CodiceArticolo = @CodiceArticolo WHERE ( Codice = @Codice)", MDBConnection)
        cmdModificaBarCode.Parameters.Add(New SqlParameter("@BarCode", SqlDbType.VarChar, 50))
        cmdModificaBarCode.Parameters.Add(New SqlParameter("@CodiceArticolo", SqlDbType.Int))
        cmdModificaBarCode.Parameters.Add(New SqlParameter("@Codice", SqlDbType.Int))

        cmdCancellaBarCode = New SqlCommand("DELETE FROM BarCode WHERE ( Codice = @Codice ) ", MDBConnection)
        cmdCancellaBarCode.Parameters.Add(New SqlParameter("@Codice", SqlDbType.Int))

        ' COUNT always returns one row, 0 when the barcode is unknown. The parameter size cuts a
        ' longer barcode to 13 characters before the comparison.
        cmdEsisteBarCode = New SqlCommand("SELECT COUNT(Codice) FROM Barcode WHERE ( Barcode = @Barcode )", MDBConnection)
        cmdEsisteBarCode.Parameters.Add(New SqlParameter("@Barcode", SqlDbType.NVarChar, 13))

#End Region

#Region " Command Report "

        ' Returns one row per article still open on the order. DaConsegnare is ordered minus
        ' delivered. The HAVING keeps rows where that is zero or more, so over-delivered articles
        ' drop out and fully delivered ones stay. VolumeSurg and VolumeNonS are computed here from
        ' the remaining quantity rather than read from HeaderOrdine. For example, an article with
        ' Volume 0.5, 10 ordered and 4 delivered adds (10 - 4) * 0.5 = 3 to VolumeNonS when
        ' Surgelato is 0. Articles whose Surgelato is neither 0 nor 1 add to neither volume. The
        ' two UNION ALL branches each fill one volume column and put 0 in the other, and the outer
        ' GROUP BY folds them into one row per order. The single @Codice parameter serves every
        ' place it appears.
        cmdReportOrdine = New SqlCommand("SELECT HeaderOrdine.Codice, HeaderOrdine.CodiceCliente, HeaderOrdine.Data, MovimentoOrdine.CodiceArticolo, SUM(MovimentoOrdine.Quantita) AS SommaDiQuantita, SUM(MovimentoOrdine.QuantitaConsegnata) AS SommaDiQuantitaConsegnata, SUM(MovimentoOrdine.Prezzo) AS SommaDiPrezzo, Articolo.CodiceGestionale, Articolo.Descrizione, Articolo.Ubicazione, Articolo.UnitaMisura, SUM(Articolo.Peso) AS SommaDiPeso, DESVAR.Descrizione as TipoFiscale, Cliente.CodiceGestionale AS CodiceGestionaleCliente, Cliente.RagioneSociale, Cliente.Cap + N' ' + Cliente.Citta + N' ' + Cliente.Provincia AS Indirizzo, Cliente.Via, Cliente.Telefono, Cliente.Fax, Cliente.Listino, Cliente.PartitaIva, Cliente.CodiceFiscale, SUM(MovimentoOrdine.Quantita) - SUM(MovimentoOrdine.QuantitaConsegnata) AS DaConsegnare, Articolo.PezziXCollo, HeaderOrdine.NoteStampa, HeaderOrdine.DataConsegnaCliente, Articolo.Peso, VR.VolumeSurg, VR.VolumeNonS" & _
                                              " FROM MovimentoOrdine INNER JOIN HeaderOrdine ON MovimentoOrdine.CodiceHeaderOrdine = HeaderOrdine.Codice LEFT OUTER JOIN Cliente ON HeaderOrdine.CodiceCliente = Cliente.Codice LEFT OUTER JOIN Articolo ON MovimentoOrdine.CodiceArticolo = Articolo.Codice " & _
                                                          " LEFT OUTER JOIN DESVAR ON Articolo.TipoFiscale = DESVAR.Codice AND DESVAR.Chiave='TFS' " & _
                                                          " LEFT JOIN  (select Codice, sum(TotNS) as VolumeNonS ,sum(TotS) as VolumeSurg " & _
                                                          " from (SELECT Volumi.codice, TotNS,0 as TotS FROM [HeaderOrdine] inner join   (SELECT CodiceHeaderOrdine as codice,  COALESCE (SUM((Coalesce(NS.Quantita,0)-Coalesce(NS.QuantitaConsegnata,0)) * coalesce(ArtNS.Volume,0)), 0) AS TotNS " & _
                                                                                                                                " FROM MovimentoOrdine AS NS INNER JOIN Articolo AS ArtNS ON NS.CodiceArticolo = ArtNS.Codice AND ArtNS.Surgelato = 0 WHERE NS.CodiceHeaderOrdine=@Codice " & _
                                                                                                                                " GROUP BY CodiceHeaderOrdine) as Volumi on [HeaderOrdine].Codice=Volumi.Codice WHERE [HeaderOrdine].Codice=@Codice " & _
                                                                                                                                " UNION ALL " & _
                                                                                                                                " SELECT" & vbTab & "Volumi.codice, 0, TotS FROM [HeaderOrdine] inner join   (SELECT    CodiceHeaderOrdine as codice,  COALESCE (SUM((Coalesce(S.Quantita,0)-Coalesce(S.QuantitaConsegnata,0)) * coalesce(ArtS.Volume,0)), 0) AS TotS " & _
                                                                                                                                " FROM MovimentoOrdine as S INNER JOIN Articolo AS ArtS ON S.CodiceArticolo = ArtS.Codice AND ArtS.Surgelato = 1 WHERE S.CodiceHeaderOrdine=@Codice " & _
                                                                                                                                " GROUP by S.CodiceHeaderOrdine) as Volumi on [HeaderOrdine].Codice=Volumi.Codice WHERE [HeaderOrdine].Codice=@Codice  ) as Qta GROUP BY Codice) As VR on VR.Codice = HeaderOrdine.Codice" & _
                                              " GROUP BY HeaderOrdine.Codice, HeaderOrdine.CodiceCliente, HeaderOrdine.Data, MovimentoOrdine.CodiceArticolo, Articolo.CodiceGestionale, Articolo.Descrizione, Articolo.Ubicazione, Articolo.UnitaMisura, DESVAR.Descrizione, Cliente.CodiceGestionale, Cliente.RagioneSociale, Cliente.Cap + ' ' + Cliente.Citta + ' ' + Cliente.Provincia, Cliente.Via, Cliente.Telefono, Cliente.Fax, Cliente.Listino, Cliente.PartitaIva, Cliente.CodiceFiscale, Articolo.PezziXCollo, HeaderOrdine.NoteStampa, HeaderOrdine.DataConsegnaCliente, Articolo.Peso, VR.VolumeSurg, VR.VolumeNonS" & _
                                              " HAVING ( HeaderOrdine.Codice = @Codice ) AND ( SUM(MovimentoOrdine.Quantita) - SUM(MovimentoOrdine.QuantitaConsegnata) >= 0) ORDER BY Articolo.CodiceGestionale", MDBConnection)
        ' Indirizzo is built with +, so under SQL Server's default NULL concatenation a NULL Cap,
        ' Citta or Provincia makes the whole address NULL.
        cmdReportOrdine.Parameters.Add(New SqlParameter("@Codice", SqlDbType.Int))

        ' Cliente_1 is the customer on the document, and Cliente is its parent, exposed with the
        ' _P suffix. The parent columns are NULL when there is no parent. Price and lot are
        ' grouped on, so the same article at two prices or from two lots prints as separate lines.
        cmdReportDocumento = New SqlCommand("SELECT HeaderDocumento.Codice, HeaderDocumento.CodiceCliente, HeaderDocumento.Data, HeaderDocumento.TipoDocumento, MovimentoDocumento.CodiceArticolo, SUM(MovimentoDocumento.Quantita) AS SommaDiQuantita, SUM(MovimentoDocumento.QuantitaConfermata) AS SommaDiQuantitaConfermata, MovimentoDocumento.Prezzo, Articolo.CodiceGestionale, Articolo.Descrizione, Articolo.Ubicazione, Articolo.UnitaMisura, SUM(Articolo.Peso) AS SommaDiPeso,DESVAR.Descrizione as TipoFiscale, " & _
                                                " Cliente_1.CodiceGestionale AS CodiceGestionaleCliente, Cliente_1.RagioneSociale, Cliente_1.Via, Cliente_1.Cap + N' ' + Cliente_1.Citta + N' ' + Cliente_1.Provincia AS Indirizzo, Cliente_1.Telefono, Cliente_1.Fax, Cliente_1.Listino, Cliente_1.PartitaIva, Cliente_1.CodiceFiscale, Articolo.IVA, Cliente.CodiceGestionale AS CodiceGestionaleCliente_P, Cliente.RagioneSociale AS RagioneSociale_P, Cliente.Via AS Via_P, Cliente.Cap + N' ' + Cliente.Citta + N' ' +" & _
                                                " Cliente.Provincia AS Indirizzo_P, Cliente.Telefono AS Telefono_P, Cliente.Fax AS Fax_P, Cliente.PartitaIva AS PartitaIva_P, Cliente.CodiceFiscale AS CodiceFiscale_P, HeaderDocumento.NoteStampa, HeaderDocumento.InfoPicking, MovimentoDocumento.Lotto, HeaderOrdine.RifOrdineCliente, HeaderDocumento.CodiceHeaderOrdine" & _
                                                " FROM Cliente AS Cliente_1 RIGHT OUTER JOIN HeaderDocumento INNER JOIN MovimentoDocumento ON HeaderDocumento.Codice = MovimentoDocumento.CodiceHeaderDocumento ON Cliente_1.Codice = HeaderDocumento.CodiceCliente LEFT OUTER JOIN Articolo ON MovimentoDocumento.CodiceArticolo = Articolo.Codice LEFT OUTER JOIN Cliente ON Cliente_1.Padre = Cliente.Codice " & _
                                                        " LEFT OUTER JOIN DESVAR ON Articolo.TipoFiscale = DESVAR.Codice AND DESVAR.Chiave='TFS' " & _
                                                        " LEFT OUTER JOIN HeaderOrdine ON HeaderDocumento.CodiceHeaderOrdine = HeaderOrdine.Codice " & _
                                                " WHERE (HeaderDocumento.Codice = @Codice) GROUP BY HeaderDocumento.Codice, HeaderDocumento.CodiceCliente, HeaderDocumento.Data, HeaderDocumento.TipoDocumento, MovimentoDocumento.CodiceArticolo, Articolo.CodiceGestionale, Articolo.Descrizione, Articolo.Ubicazione, Articolo.UnitaMisura,DESVAR.Descrizione ,  Cliente_1.CodiceGestionale, Cliente_1.RagioneSociale, Cliente_1.Via, Cliente_1.Cap + N' ' + Cliente_1.Citta + N' ' + Cliente_1.Provincia, Cliente_1.Telefono, Cliente_1.Fax, Cliente_1.Listino, Cliente_1.PartitaIva, Cliente_1.CodiceFiscale, Articolo.IVA, MovimentoDocumento.Prezzo, Cliente.CodiceGestionale, Cliente.RagioneSociale, Cliente.Via, Cliente.Telefono, Cliente.Fax, Cliente.PartitaIva, Cliente.CodiceFiscale, Cliente.Cap + N' ' + Cliente.Citta + N' ' + Cliente.Provincia, HeaderDocumento.NoteStampa, HeaderDocumento.InfoPicking, MovimentoDocumento.Lotto, HeaderOrdine.RifOrdineCliente, HeaderDocumento.CodiceHeaderOrdine" & _
                                                " ORDER BY Articolo.CodiceGestionale", MDBConnection)
        ' SUM(Articolo.Peso) adds the article weight once per merged line, not per unit. Two lines
        ' of one article at the same price and lot give twice its Peso, while SommaDiQuantita adds
        ' their quantities.
        cmdReportDocumento.Parameters.Add(New SqlParameter("@Codice", SqlDbType.Int))

        ' The cross join with the numbers 1 to 6 repeats every document line six times, with
        ' Pagina numbered 1 to 6. Sorting by Pagina first prints each full copy in turn. For
        ' example, a document with 4 lines returns 24 rows. Conteggio.ID sits in the GROUP BY so
        ' the six copies are not merged back into one.
        cmdReportDocumentoDDTAttrezzature = New SqlCommand("SELECT Conteggio.ID as Pagina, HeaderDocumento.Codice, HeaderDocumento.CodiceCliente, HeaderDocumento.Data, HeaderDocumento.TipoDocumento, MovimentoDocumento.CodiceArticolo, SUM(MovimentoDocumento.Quantita) AS SommaDiQuantita, SUM(MovimentoDocumento.QuantitaConfermata) AS SommaDiQuantitaConfermata, MovimentoDocumento.Prezzo, Articolo.CodiceGestionale, Articolo.Descrizione, Articolo.Ubicazione, Articolo.UnitaMisura, SUM(Articolo.Peso) AS SommaDiPeso,DESVAR.Descrizione as TipoFiscale, " & _
                                                " Cliente_1.CodiceGestionale AS CodiceGestionaleCliente, Cliente_1.RagioneSociale, Cliente_1.Via, Cliente_1.Cap + N' ' + Cliente_1.Citta + N' ' + Cliente_1.Provincia AS Indirizzo, Cliente_1.Telefono, Cliente_1.Fax, Cliente_1.Listino, Cliente_1.PartitaIva, Cliente_1.CodiceFiscale, Articolo.IVA, Cliente.CodiceGestionale AS CodiceGestionaleCliente_P, Cliente.RagioneSociale AS RagioneSociale_P, Cliente.Via AS Via_P, Cliente.Cap + N' ' + Cliente.Citta + N' ' +" & _
                                                " Cliente.Provincia AS Indirizzo_P, Cliente.Telefono AS Telefono_P, Cliente.Fax AS Fax_P, Cliente.PartitaIva AS PartitaIva_P, Cliente.CodiceFiscale AS CodiceFiscale_P, HeaderDocumento.NoteStampa, HeaderDocumento.InfoPicking, MovimentoDocumento.Lotto, HeaderOrdine.RifOrdineCliente, HeaderDocumento.CodiceHeaderOrdine, HeaderDocumento.DDTAttrezzature" & _
                                                " FROM Cliente AS Cliente_1 RIGHT OUTER JOIN HeaderDocumento INNER JOIN MovimentoDocumento ON HeaderDocumento.Codice = MovimentoDocumento.CodiceHeaderDocumento ON Cliente_1.Codice = HeaderDocumento.CodiceCliente LEFT OUTER JOIN Articolo ON MovimentoDocumento.CodiceArticolo = Articolo.Codice LEFT OUTER JOIN Cliente ON Cliente_1.Padre = Cliente.Codice " & _
                                                        " LEFT OUTER JOIN DESVAR ON Articolo.TipoFiscale = DESVAR.Codice AND DESVAR.Chiave='TFS' " & _
                                                        " LEFT OUTER JOIN HeaderOrdine ON HeaderDocumento.CodiceHeaderOrdine = HeaderOrdine.Codice " & _
                                                        " CROSS JOIN (Select 1 as ID union Select 2 as ID union Select 3 as ID union Select 4 as ID " & _
                                                        " union Select 5 as ID union Select 6 as ID ) as Conteggio" & _
                                                " WHERE (HeaderDocumento.Codice = @Codice) GROUP BY Conteggio.ID, HeaderDocumento.Codice, HeaderDocumento.CodiceCliente, HeaderDocumento.Data, HeaderDocumento.TipoDocumento, MovimentoDocumento.CodiceArticolo, Articolo.CodiceGestionale, Articolo.Descrizione, Articolo.Ubicazione, Articolo.UnitaMisura,DESVAR.Descrizione ,  Cliente_1.CodiceGestionale, Cliente_1.RagioneSociale, Cliente_1.Via, Cliente_1.Cap + N' ' + Cliente_1.Citta + N' ' + Cliente_1.Provincia, Cliente_1.Telefono, Cliente_1.Fax, Cliente_1.Listino, Cliente_1.PartitaIva, Cliente_1.CodiceFiscale, Articolo.IVA, MovimentoDocumento.Prezzo, Cliente.CodiceGestionale, Cliente.RagioneSociale, Cliente.Via, Cliente.Telefono, Cliente.Fax, Cliente.PartitaIva, Cliente.CodiceFiscale, Cliente.Cap + N' ' + Cliente.Citta + N' ' + Cliente.Provincia, HeaderDocumento.NoteStampa, HeaderDocumento.InfoPicking, MovimentoDocumento.Lotto, HeaderOrdine.RifOrdineCliente, HeaderDocumento.CodiceHeaderOrdine, HeaderDocumento.DDTAttrezzature" & _
                                                " ORDER BY Conteggio.ID, Articolo.CodiceGestionale", MDBConnection)
        ' Apart from Pagina and DDTAttrezzature, the columns and grouping match
        ' cmdReportDocumento.
        cmdReportDocumentoDDTAttrezzature.Parameters.Add(New SqlParameter("@Codice", SqlDbType.Int))

        ' Uses the volumes stored on HeaderOrdine, not volumes recomputed from the lines. Grouping
        ' on the line price splits one article sold at two prices into two rows.
        cmdReportPropostaOrdine = New SqlCommand("SELECT Articolo.CodiceGestionale, Articolo.Descrizione, Articolo.UnitaMisura, SUM(Articolo.Peso) AS SommaDiPeso, Cliente.CodiceGestionale AS CodiceGestionaleCliente, Cliente.RagioneSociale, Cliente.Via, Cliente.Cap + N' ' + Cliente.Citta + N' ' + Cliente.Provincia AS Indirizzo, Cliente.Telefono, Cliente.Fax, Cliente.Listino, Cliente.PartitaIva, Cliente.CodiceFiscale, Articolo.IVA, HeaderOrdine.Data, MovimentoOrdine.Prezzo, Articolo.Ubicazione, SUM(MovimentoOrdine.Quantita) AS SommaDiQuantita, HeaderOrdine.Codice, HeaderOrdine.NoteStampa, Articolo.PezziXCollo, HeaderOrdine.VolumeSurg, HeaderOrdine.VolumeNonS " & _
                                                " FROM HeaderOrdine INNER JOIN MovimentoOrdine ON HeaderOrdine.Codice = MovimentoOrdine.CodiceHeaderOrdine" & _
                                                " LEFT OUTER JOIN Articolo ON MovimentoOrdine.CodiceArticolo = Articolo.Codice" & _
                                                " LEFT OUTER JOIN Cliente ON HeaderOrdine.CodiceCliente = Cliente.Codice GROUP BY Articolo.CodiceGestionale, Articolo.Descrizione, Articolo.Ubicazione, Articolo.UnitaMisura, Cliente.CodiceGestionale, Cliente.RagioneSociale, Cliente.Via, Cliente.Cap + N' '" & _
                                                " + Cliente.Citta + N' ' + Cliente.Provincia, Cliente.Telefono, Cliente.Fax, Cliente.Listino, Cliente.PartitaIva, Cliente.CodiceFiscale, Articolo.IVA, HeaderOrdine.Data, MovimentoOrdine.Prezzo, HeaderOrdine.Codice, HeaderOrdine.NoteStampa, Articolo.PezziXCollo, HeaderOrdine.VolumeSurg, HeaderOrdine.VolumeNonS " & _
                                                " HAVING(HeaderOrdine.Codice = @Codice) ORDER BY Articolo.CodiceGestionale", MDBConnection)
        ' The HAVING on HeaderOrdine.Codice filters after grouping and gives the same rows a WHERE
        ' would. Unlike cmdReportOrdine, nothing is subtracted for deliveries, so SommaDiQuantita
        ' is the full ordered amount.
        cmdReportPropostaOrdine.Parameters.Add(New SqlParameter("@Codice", SqlDbType.Int))

        ' Tel and Fax get their labels in SQL. Under the default NULL concatenation, a NULL number
        ' gives NULL rather than the bare label.
        cmdReportClienti = New SqlCommand("SELECT Cliente.Codice, Cliente.CodiceGestionale, Cliente.RagioneSociale, Cliente.Via, Cliente.Cap + ' ' + Cliente.Citta + ' ' + Cliente.Provincia AS Indirizzo, 'Tel.: ' + Cliente.Telefono AS Tel, 'Fax.: '+ Cliente.Fax as Fax, Cliente.PartitaIva, Cliente.CodiceFiscale, NomeListino.NomeListino" & _
                                          " FROM Cliente" & _
                                          " LEFT OUTER JOIN NomeListino ON Cliente.Listino = NomeListino.Codice ORDER BY RagioneSociale", MDBConnection)

        cmdReportArticoli = New SqlCommand("SELECT CodiceGestionale, Descrizione, Ubicazione, Prezzo, UnitaMisura, Peso, IVA" & _
                                           " FROM Articolo ORDER BY CodiceGestionale", MDBConnection)

        ' The LEFT JOIN keeps barcodes whose article is gone. Their NULL code sorts first in the
        ' ascending ORDER BY.
        cmdReportBarCodes = New SqlCommand("SELECT Articolo.CodiceGestionale, Articolo.Descrizione, Barcode.Barcode" & _
                                           " FROM Barcode LEFT OUTER JOIN Articolo ON Barcode.CodiceArticolo = Articolo.Codice ORDER BY CodiceGestionale", MDBConnection)

        ' The RIGHT JOIN keeps list rows whose article no longer exists, with NULL code and
        ' description.
        cmdReportListino = New SqlCommand("SELECT NomeListino.NomeListino, Articolo.CodiceGestionale, Articolo.Descrizione, Listino.Prezzo1 AS PREZZO, Listino.Prezzo2, NomeListino.Codice" & _
                                          " FROM Articolo RIGHT OUTER JOIN Listino ON Articolo.Codice = Listino.CodiceArticolo LEFT OUTER JOIN NomeListino ON Listino.Codice = NomeListino.Codice WHERE(Listino.Codice = @Codice) ORDER BY CodiceGestionale ", MDBConnection)
        ' @Codice is the list code. Code 0 prints the base list that the list-0 commands maintain.
        cmdReportListino.Parameters.Add(New SqlParameter("@Codice", SqlDbType.Int))

        ' Both report commands run the same SQL.
        cmdReportMagazzinodetails = New SqlCommand("SELECT Movimenti_View.CodiceArticolo, Articolo.CodiceGestionale, Articolo.Descrizione, Movimenti_View.Quantita, Movimenti_View.Stato, Movimenti_View.TipoDocumento, Movimenti_View.NumeroDocumento, Movimenti_View.Data FROM Movimenti_View LEFT OUTER JOIN Articolo ON Movimenti_View.CodiceArticolo = Articolo.Codice", MDBConnection)
        cmdReportMagazzino = New SqlCommand("SELECT Movimenti_View.CodiceArticolo, Articolo.CodiceGestionale, Articolo.Descrizione, Movimenti_View.Quantita, Movimenti_View.Stato, Movimenti_View.TipoDocumento, Movimenti_View.NumeroDocumento, Movimenti_View.Data FROM Movimenti_View LEFT OUTER JOIN Articolo ON Movimenti_View.CodiceArticolo = Articolo.Codice", MDBConnection)

#End Region

#Region " Command NomeListino "

        ' All list names, unsorted.
        cmdLeggiNomeListini = New SqlCommand("SELECT [Codice],[NomeListino] FROM [NomeListino]", MDBConnection)

        cmdLeggiNomeListino = New SqlCommand("SELECT [Codice],[NomeListino] FROM [NomeListino] WHERE [Codice] = @Codice", MDBConnection)
        cmdLeggiNomeListino.Parameters.Add(New SqlParameter("@Codice", SqlDbType.Int))

        ' cmdReportListino shows a NomeListino only for codes that have a row here, and that
        ' includes code 0.
        cmdAggiungiNomeListino = New SqlCommand("INSERT INTO NomeListino ( Codice, NomeListino ) VALUES ( @Codice, @NomeListino )", MDBConnection)
        cmdAggiungiNomeListino.Parameters.Add(New SqlParameter("@Codice", SqlDbType.Int))
        cmdAggiungiNomeListino.Parameters.Add(New SqlParameter("@NomeListino", SqlDbType.NVarChar, 50))

        ' Deletes the name only. The list's price rows are removed by cmdCancellaListino with the
        ' same code.
        cmdCancellaNomeListino = New SqlCommand("DELETE FROM NomeListino WHERE ( Codice = @Codice )", MDBConnection)
        cmdCancellaNomeListino.Parameters.Add("@Codice", SqlDbType.Int)

        cmdModificaNomeListino = New SqlCommand("UPDATE  NomeListino SET NomeListino = @NomeListino WHERE  (Codice = @Codice)", MDBConnection)
        cmdModificaNomeListino.Parameters.Add(New SqlParameter("@NomeListino", SqlDbType.NVarChar, 50))
        cmdModificaNomeListino.Parameters.Add(New SqlParameter("@Codice", SqlDbType.Int))

#End Region

#Region " Command Listino "

        ' Copies every row of one list under a new code, keeping DataMod as it was. Rows already
        ' under the new code are left in place, so copying onto a code in use mixes both sets.
        cmdCopiaListino = New SqlCommand("INSERT INTO Listino ([Codice],[CodiceArticolo],[ListinoRif],[Prezzo1],[Perc1],[Magg1] " & _
                                               ",[Prezzo2],[Perc2],[Magg2],[Note],[DataMod],[AttivaFascia2],[Qta] " & _
                                               ") SELECT @NuovoCodice,[CodiceArticolo],[ListinoRif],[Prezzo1],[Perc1],[Magg1] " & _
                                               ",[Prezzo2],[Perc2],[Magg2] " & _
                                               ",[Note],[DataMod],[AttivaFascia2],[Qta] " & _
                                                " FROM Listino WHERE Codice=@VecchioCodice", MDBConnection)

        cmdCopiaListino.Parameters.Add(New SqlParameter("@NuovoCodice", SqlDbType.NVarChar, 50))
        ' Example: @VecchioCodice 3 and @NuovoCodice 7 copy every row of list 3 under code 7,
        ' keeping prices, percentages, Qta and band 2 settings.
        cmdCopiaListino.Parameters.Add(New SqlParameter("@VecchioCodice", SqlDbType.Int))

        ' Rows of one list with article code and description. The LEFT JOIN keeps rows whose
        ' article is no longer in Articolo.
        cmdLeggiListino = New SqlCommand("SELECT Listino.Codice, Listino.CodiceArticolo,Articolo.CodiceGestionale, Articolo.Descrizione, [ListinoRif], " & _
                                         " Listino.Prezzo1, Listino.Perc1, Listino.Magg1, " & _
                                         " Listino.Prezzo2, Listino.Perc2, Listino.Magg2, " & _
                                         " Listino.Qta, Listino.AttivaFascia2 " & _
                                         " FROM Listino LEFT OUTER JOIN Articolo ON Listino.CodiceArticolo = Articolo.Codice " & _
                                         " WHERE (Listino.Codice = @Codice)", MDBConnection)
        cmdLeggiListino.Parameters.Add(New SqlParameter("@Codice", SqlDbType.Int))

        ' Returns nothing when the list has no row for the article.
        cmdTrovaPrezzoPersonalizzato = New SqlCommand("SELECT Prezzo1,[ListinoRif], Listino.Perc1, Listino.Magg1," & _
                                                      "Prezzo2, Listino.Perc2 , Listino.Magg2, Note, Listino.Qta, Listino.AttivaFascia2 " & _
                                                      " FROM Listino WHERE ( Codice = @Codice AND CodiceArticolo = @CodiceArticolo ) ", MDBConnection)
        ' @Codice is the list code and @CodiceArticolo the article, so only rows for that pair
        ' come back.
        cmdTrovaPrezzoPersonalizzato.Parameters.Add(New SqlParameter("@Codice", SqlDbType.Int))
        cmdTrovaPrezzoPersonalizzato.Parameters.Add(New SqlParameter("@CodiceArticolo", SqlDbType.Int))

        ' Inserts a new row without checking for an existing one for the same list and article.
        ' cmdModificaListino is the command that changes an existing row.
        cmdAggiungiListino = New SqlCommand("INSERT INTO Listino (Codice, CodiceArticolo, ListinoRif,Prezzo1, Listino.Perc1, Listino.Magg1, Prezzo2, Listino.Perc2, Listino.Magg2 ,Note ,DataMod, AttivaFascia2, Qta) " & _
                                            "VALUES ( @Codice, @CodiceArticolo, @ListinoRif, @Prezzo1, @Perc1 ,@Magg1 , @Prezzo2 , @Perc2, @Magg2 ,@Note, @DataMod, @AttivaFascia2, @Qta )", MDBConnection)
        cmdAggiungiListino.Parameters.Add(New SqlParameter("@Codice", SqlDbType.Int))
        cmdAggiungiListino.Parameters.Add(New SqlParameter("@CodiceArticolo", SqlDbType.Int))
        cmdAggiungiListino.Parameters.Add(New SqlParameter("@ListinoRif", SqlDbType.Int))
        cmdAggiungiListino.Parameters.Add(New SqlParameter("@Prezzo1", SqlDbType.Money))
        cmdAggiungiListino.Parameters.Add(New SqlParameter("@Perc1", SqlDbType.Decimal))
        cmdAggiungiListino.Parameters.Add(New SqlParameter("@Magg1", SqlDbType.Decimal))
        cmdAggiungiListino.Parameters.Add(New SqlParameter("@Prezzo2", SqlDbType.Money))
        cmdAggiungiListino.Parameters.Add(New SqlParameter("@Perc2", SqlDbType.Decimal))
        cmdAggiungiListino.Parameters.Add(New SqlParameter("@Magg2", SqlDbType.Decimal))
        cmdAggiungiListino.Parameters.Add(New SqlParameter("@Note", SqlDbType.NVarChar, 50))
        cmdAggiungiListino.Parameters.Add(New SqlParameter("@DataMod", SqlDbType.DateTime))
        ' The values written to AttivaFascia2 elsewhere in this file are -1, by
        ' cmdSistemaListinoBase, and 0, by the clearing command.
        cmdAggiungiListino.Parameters.Add(New SqlParameter("@AttivaFascia2", SqlDbType.Int))
        cmdAggiungiListino.Parameters.Add(New SqlParameter("@Qta", SqlDbType.Decimal))

        ' Deletes every row of one list, all articles at once.
        cmdCancellaListino = New SqlCommand("DELETE FROM Listino WHERE ( Codice = @Codice )", MDBConnection)
        ' Passing 0 removes the whole base list, the rows that cmdAggiornaListinoBase and
        ' cmdSistemaListinoBase work on.
        cmdCancellaListino.Parameters.Add(New SqlParameter("@Codice", SqlDbType.Int))

        ' Removes one article from one list. The same article stays in every other list.
        cmdCancellaArticoloListino = New SqlCommand("DELETE FROM Listino WHERE ( Codice = @Codice AND CodiceArticolo = @CodiceArticolo)", MDBConnection)
        cmdCancellaArticoloListino.Parameters.Add(New SqlParameter("@Codice", SqlDbType.Int))
        cmdCancellaArticoloListino.Parameters.Add(New SqlParameter("@CodiceArticolo", SqlDbType.Int))

        ' Copies band 1 of the automatic list into band 2 of base list 0 and switches band 2 on
        ' with -1. It acts only on articles with UsaListinoAutomatico = 1. The automatic list code
        ' is read from My.Settings once, when this method runs. A later change to the setting is
        ' not seen until @Codice is set again.
        cmdSistemaListinoBase = New SqlCommand("UPDATE LISTINO SET Listino.Prezzo2 = Nuovo.Prezzo1, Listino.Magg2=Nuovo.Magg1, Listino.Perc2=Nuovo.Perc1, Listino.AttivaFascia2=-1, Listino.DataMod=GetDate() " & _
                                               " FROM Listino INNER JOIN Listino as Nuovo on Nuovo.CodiceArticolo=Listino.CodiceArticolo INNER JOIN Articolo on Listino.CodiceArticolo = Articolo.Codice " & _
                                               " WHERE ( Nuovo.Codice = @Codice AND Listino.Codice = 0 and Articolo.UsaListinoAutomatico=1) AND Nuovo.CodiceArticolo=@CodiceArticolo", MDBConnection)
        cmdSistemaListinoBase.Parameters.Add(New SqlParameter("@Codice", SqlDbType.Int))
        ' @CodiceArticolo limits the copy to one article, so covering several articles takes one
        ' execution per article.
        cmdSistemaListinoBase.Parameters.Add(New SqlParameter("@CodiceArticolo", SqlDbType.Int))
        cmdSistemaListinoBase.Parameters("@Codice").Value = My.Settings.CodiceListinoAutomatico

        ' Clears band 2 and sets AttivaFascia2 to 0 when the article does not use the automatic
        ' list. The WHERE restricts Listino.Codice to 0, so only the base list row of that article
        ' is cleared.
        cmdSistemaListinoBaseAzzeramentoSeNoAutomatico = New SqlCommand("UPDATE LISTINO SET Listino.Prezzo2 = 0, Listino.Magg2=0, Listino.Perc2=0, Listino.AttivaFascia2=0, Listino.DataMod=GetDate() " & _
                                               " FROM Listino INNER JOIN Articolo on Listino.CodiceArticolo = Articolo.Codice " & _
                                               " WHERE Articolo.UsaListinoAutomatico=0 AND Listino.Codice = 0 AND Listino.CodiceArticolo=@CodiceArticolo", MDBConnection)
        cmdSistemaListinoBaseAzzeramentoSeNoAutomatico.Parameters.Add(New SqlParameter("@CodiceArticolo", SqlDbType.Int))

        ' Turns the automatic-list flag off on the article itself. After that, the clearing
        ' statement above matches the article and the base-list copy no longer does.
        cmdSistemaAnagraficaCancellazioneListinoAutomatico = New SqlCommand("UPDATE Articolo SET Articolo.UsaListinoAutomatico=0 " & _
                                                                     " FROM Articolo " & _
                                                                     " WHERE Articolo.Codice=@CodiceArticolo", MDBConnection)
        ' A plain flag update. Band 2 of list 0 keeps its values until
        ' cmdSistemaListinoBaseAzzeramentoSeNoAutomatico runs for the same article.
        cmdSistemaAnagraficaCancellazioneListinoAutomatico.Parameters.Add(New SqlParameter("@CodiceArticolo", SqlDbType.Int))


        ' Matches on list and article together. A pair with no row is not changed, and no row is
        ' created for it.
        cmdModificaListino = New SqlCommand("UPDATE Listino SET ListinoRif = @ListinoRif, Prezzo1 = @Prezzo1, Perc1 = @Perc1, Magg1=@Magg1, " & _
                                            " Prezzo2=@Prezzo2, Perc2=@Perc2, Magg2=@Magg2, Note=@Note, DataMod=@DataMod, " & _
                                            " AttivaFascia2 = @AttivaFascia2, Qta = @Qta " & _
                                            " WHERE ( Codice = @Codice AND CodiceArticolo = @CodiceArticolo )", MDBConnection)
        cmdModificaListino.Parameters.Add(New SqlParameter("@ListinoRif", SqlDbType.Int))
        cmdModificaListino.Parameters.Add(New SqlParameter("@Prezzo1", SqlDbType.Money))
        cmdModificaListino.Parameters.Add(New SqlParameter("@Perc1", SqlDbType.Decimal))
        cmdModificaListino.Parameters.Add(New SqlParameter("@Magg1", SqlDbType.Decimal))
        cmdModificaListino.Parameters.Add(New SqlParameter("@Prezzo2", SqlDbType.Money))
        cmdModificaListino.Parameters.Add(New SqlParameter("@Perc2", SqlDbType.Decimal))
        cmdModificaListino.Parameters.Add(New SqlParameter("@Magg2", SqlDbType.Decimal))
        cmdModificaListino.Parameters.Add(New SqlParameter("@Note", SqlDbType.NVarChar, 50))
        ' @DataMod is supplied by the caller here, while the list-0 maintenance commands stamp
        ' GETDATE() themselves.
        cmdModificaListino.Parameters.Add(New SqlParameter("@DataMod", SqlDbType.DateTime))
        cmdModificaListino.Parameters.Add(New SqlParameter("@AttivaFascia2", SqlDbType.Int))
        cmdModificaListino.Parameters.Add(New SqlParameter("@Qta", SqlDbType.Decimal))
        cmdModificaListino.Parameters.Add(New SqlParameter("@Codice", SqlDbType.Int))
        cmdModificaListino.Parameters.Add(New SqlParameter("@CodiceArticolo", SqlDbType.Int))

        ' PrezzoOriginale is Articolo.Prezzo, so each row carries both the list price and the
        ' article's own price. The INNER JOIN drops rows whose article is gone.
        cmdListinoInVistaCliente = New SqlCommand("SELECT Listino.CodiceArticolo, Articolo.Descrizione, Listino.Prezzo1, Articolo.Prezzo AS PrezzoOriginale FROM Listino INNER JOIN Articolo ON Listino.CodiceArticolo = Articolo.Codice WHERE Listino.Codice=@CodiceListino", MDBConnection)
        cmdListinoInVistaCliente.Parameters.Add(New SqlParameter("@CodiceListino", SqlDbType.Int))

#End Region

#Region " Command Picking "

        ' One row per terminal and client key pair, that is one per open picking session.
        cmdLeggiPicking = New SqlCommand("SELECT IDTerminale, IDCliente as Chiave FROM Picking GROUP BY IDTerminale, IDCliente", MDBConnection)

        ' The RIGHT JOINs keep picking rows whose barcode is unknown, with NULL in the article
        ' columns.
        cmdLeggiPickingCliente = New SqlCommand("SELECT Picking.Codice, Picking.IDTerminale, Picking.IDCliente, Picking.DataOra, Picking.BarCode, Picking.Quantita, Barcode.CodiceArticolo, Articolo.Prezzo, Articolo.Descrizione, Articolo.Codice as IDArticolo, Picking.Lotto" & _
                                                " FROM Articolo RIGHT OUTER JOIN Barcode ON Articolo.Codice = Barcode.CodiceArticolo RIGHT OUTER JOIN Picking ON Barcode.Barcode = Picking.BarCode" & _
                                                " WHERE (Picking.IDTerminale = @IDTerminale)" & _
                                                " AND (Picking.IDCliente = @IDCliente)", MDBConnection)
        ' @IDTerminale keeps two characters in every picking command. A longer value is cut to its
        ' first two before the match.
        cmdLeggiPickingCliente.Parameters.Add(New SqlParameter("@IDTerminale", SqlDbType.NVarChar, 2))
        ' @IDCliente is the text session key. Keys ending in 'SC' are also picked up by
        ' cmdLeggiCodiceScontriniPicking.
        cmdLeggiPickingCliente.Parameters.Add(New SqlParameter("@IDCliente", SqlDbType.NVarChar, 50))

        ' With no rows, NumRighe is 0 and Qta is NULL.
        cmdLeggiQuantitaPickingCliente = New SqlCommand("SELECT COUNT(*) AS NumRighe, SUM(Quantita) AS Qta FROM Picking WHERE ( IDTerminale = @IDTerminale) AND (IDCliente = @IDCliente)", MDBConnection)
        cmdLeggiQuantitaPickingCliente.Parameters.Add(New SqlParameter("@IDTerminale", SqlDbType.NVarChar, 2))
        cmdLeggiQuantitaPickingCliente.Parameters.Add(New SqlParameter("@IDCliente", SqlDbType.NVarChar, 50))

        ' Gives one row per line of one document, with quantity, lot and one barcode of its
        ' article. MAX picks the highest barcode text when there are several, and NULL when there
        ' is none, a case the RIGHT JOIN keeps. Filtering in HAVING after grouping gives the same
        ' rows a WHERE would.
        cmdLeggiMovimentiDocumentoPerPicking = New SqlCommand("SELECT   MovimentoDocumento.Quantita, MAX(Barcode.Barcode) AS BarCode, MovimentoDocumento.Lotto" & _
                                                              " FROM  Barcode RIGHT OUTER JOIN" & _
                                                              "  MovimentoDocumento ON Barcode.CodiceArticolo = MovimentoDocumento.CodiceArticolo" & _
                                                              " GROUP BY MovimentoDocumento.Codice, MovimentoDocumento.CodiceHeaderDocumento, MovimentoDocumento.CodiceArticolo, MovimentoDocumento.Quantita, MovimentoDocumento.Lotto" & _
                                                              " HAVING  (MovimentoDocumento.CodiceHeaderDocumento = @CodiceDocumento)", MDBConnection)
        cmdLeggiMovimentiDocumentoPerPicking.Parameters.Add(New SqlParameter("@CodiceDocumento", SqlDbType.Int))

        ' @Codice is supplied by the caller. The Progressivo counters include CodicePicking.
        cmdInserisciPicking = New SqlCommand("INSERT INTO Picking ( [Codice], [IDTerminale], [IDCliente], [DataOra], [BarCode], [Quantita],[Lotto] )" & _
                                             " VALUES ( @Codice, @IDTerminale, @IDCliente, @DataOra, @BarCode, @Quantita,@Lotto )", MDBConnection)
        cmdInserisciPicking.Parameters.Add(New SqlParameter("@Codice", SqlDbType.Int))
        cmdInserisciPicking.Parameters.Add(New SqlParameter("@IDTerminale", SqlDbType.NVarChar, 2))
        cmdInserisciPicking.Parameters.Add(New SqlParameter("@IDCliente", SqlDbType.NVarChar, 50))
        ' @DataOra stores the full date and time. cmdLeggiPickingCliente has no ORDER BY, so it
        ' does not sort on it.
        cmdInserisciPicking.Parameters.Add(New SqlParameter("@DataOra", SqlDbType.DateTime))
        ' @BarCode keeps 13 characters. cmdLeggiPickingCliente joins it to Barcode.Barcode on the
        ' full text, so a longer barcode stored in Barcode does not match its cut copy.
        cmdInserisciPicking.Parameters.Add(New SqlParameter("@BarCode", SqlDbType.NVarChar, 13))
        cmdInserisciPicking.Parameters.Add(New SqlParameter("@Quantita", SqlDbType.Real))
        cmdInserisciPicking.Parameters.Add(New SqlParameter("@Lotto", SqlDbType.NVarChar, 50))

        ' Deletes the whole session of one terminal for one client key.
        cmdCancellaPickingCliente = New SqlCommand("DELETE FROM Picking WHERE (IDTerminale = @IDTerminale) AND (IDCliente = @IDCliente)", MDBConnection)
        ' Both keys must match, so the same client key on other terminals is left in place.
        cmdCancellaPickingCliente.Parameters.Add(New SqlParameter("@IDTerminale", SqlDbType.NVarChar, 2))
        cmdCancellaPickingCliente.Parameters.Add(New SqlParameter("@IDCliente", SqlDbType.NVarChar, 50))

        ' Returns one row per distinct Trasferito value of the document's lines. NULL is shown as
        ' 0 only after grouping, so lines with NULL and 0 give two rows that both read 0. A single
        ' row with 1 means every line is transferred. A document with no lines returns no rows.
        cmdCheckDocumentoTrasferito = New SqlCommand("SELECT COALESCE(Trasferito,0) as Trasferito FROM MovimentoDocumento WHERE CodiceHeaderDocumento = @Codice GROUP BY Trasferito", MDBConnection)
        ' Example: lines with Trasferito 1, 1 and NULL give two rows, reading 1 and 0, so the
        ' document is not fully transferred.
        cmdCheckDocumentoTrasferito.Parameters.Add(New SqlParameter("@Codice", SqlDbType.Int))
#End Region

#Region " Command Cassa "
        ' Picks the picking sessions whose client key ends in 'SC'. The match is on the last two
        ' characters only.
        cmdLeggiCodiceScontriniPicking = New SqlCommand("SELECT IDTerminale, IDCliente FROM Picking GROUP BY IDTerminale, IDCliente HAVING right(IDCliente, 2)= 'SC'", MDBConnection)
        ' Groups the receipt lines into fiscal departments by VAT rate. Each group's net total is
        ' grossed up by (IVA + 100) / 100. For example, 10.00 net at IVA 22 gives 10.00 * 122 /
        ' 100 = 12.20. Lines of article 'F 764' are left out here and read one by one by the next
        ' command. Rates with no Desvar row under key 'IVA' get a NULL department, which sorts
        ' first.
        cmdRepartiFiscaliDaScontrino = New SqlCommand("SELECT sum([MovimentoDocumento].Prezzo * [MovimentoDocumento].Quantita) * " & _
                                                "(articolo.IVA+100) / 100 as Importo, Desvar.Descrizione, desvar.Sequenza as Reparto, [HeaderDocumento].InfoPicking " & _
                                                " FROM [dbo].[MovimentoDocumento] inner join articolo on MovimentoDocumento.CodiceArticolo=Articolo.Codice" & _
                                                " left join DesVar on articolo.IVA=desvar.Codice and desvar.Chiave='IVA' " & _
                                                " INNER JOIN [HeaderDocumento] ON MovimentoDocumento.CodiceHeaderDocumento = [HeaderDocumento].Codice " & _
                                                " where [dbo].[MovimentoDocumento].CodiceHeaderDocumento=@idTestata  AND Articolo.CodiceGestionale <> 'F 764'" & _
                                                " group by Desvar.Descrizione, articolo.IVA, desvar.Sequenza, [HeaderDocumento].InfoPicking " & _
                                                " order by desvar.Sequenza", MDBConnection)
        ' @idTestata is the document Codice. Example: two lines of 5.00, quantity 1, at IVA 10 and
        ' one of 10.00 at IVA 22 give two rows, 11.00 and 12.20. Lines whose article is missing
        ' are dropped by the INNER JOIN.
        cmdRepartiFiscaliDaScontrino.Parameters.Add(New SqlParameter("@idTestata", SqlDbType.Int))

        ' Returns the 'F 764' lines of the document one by one. Importo is the gross unit price,
        ' not multiplied by the quantity. For example, 0.10 at IVA 22 gives 0.122 for each unit.
        cmdSacchettiPerScontrino = New SqlCommand("SELECT [MovimentoDocumento].Prezzo * (articolo.IVA+100) / 100 as Importo, [MovimentoDocumento].Quantita, Articolo.Descrizione, desvar.Sequenza as Reparto, [HeaderDocumento].InfoPicking " & _
                                                " FROM [dbo].[MovimentoDocumento] inner join articolo on MovimentoDocumento.CodiceArticolo=Articolo.Codice" & _
                                                " left join DesVar on articolo.IVA=desvar.Codice and desvar.Chiave='IVA' " & _
                                                " INNER JOIN [HeaderDocumento] ON MovimentoDocumento.CodiceHeaderDocumento = [HeaderDocumento].Codice " & _
                                                " where [dbo].[MovimentoDocumento].CodiceHeaderDocumento=@idTestata  AND Articolo.CodiceGestionale = 'F 764'", MDBConnection)
        ' With no GROUP BY, every 'F 764' line gives its own row, even when several share the same
        ' price.
        cmdSacchettiPerScontrino.Parameters.Add(New SqlParameter("@idTestata", SqlDbType.Int))

#End Region

#Region " Command Lotti "

        ' The same lot code can exist for different articles, so both the code and the article are
        ' needed.
        cmdLeggiLotto = New SqlCommand("SELECT [ID],[Lotto],[CodArt],[IDRicetta],[DataIns],[DataProd],[DataScad],[Qta],[FlagEsaurito],[ResaAttesa],[IDFornitore],[CodiceFornitore],[RifCodArtFornitore],[RifLottoFornitore],[DataConsegna],[RifDDT],[RifDataDDT],[TipoLavorazione], [LavConclusa], [Evento1], [Evento2], [Evento3], [Evento4] FROM [Lotto] WHERE Lotto=@Lotto AND CodArt=@IDArticolo", MDBConnection)
        ' @Lotto is the text code and @IDArticolo the Articolo.Codice stored in CodArt.
        cmdLeggiLotto.Parameters.Add(New SqlParameter("@Lotto", SqlDbType.NVarChar, 50))
        cmdLeggiLotto.Parameters.Add(New SqlParameter("@IDArticolo", SqlDbType.Int))

        ' Unlike the lookup by code, this one also returns Note.
        cmdLeggiLottoFromID = New SqlCommand("SELECT [ID],[Lotto],[CodArt],[IDRicetta],[DataIns],[DataProd],[DataScad],[Qta],[FlagEsaurito],[ResaAttesa],[IDFornitore],[CodiceFornitore],[RifCodArtFornitore],[RifLottoFornitore],[DataConsegna],[RifDDT],[RifDataDDT],[TipoLavorazione],[Note], [LavConclusa], [Evento1], [Evento2], [Evento3], [Evento4] FROM [Lotto] WHERE ID=@IDLotto", MDBConnection)
        cmdLeggiLottoFromID.Parameters.Add(New SqlParameter("@IdLotto", SqlDbType.Int))

        ' Lists the lots of the article not marked exhausted, oldest first. The order is expiry
        ' date, then production date, then ID. A NULL FlagEsaurito counts as not exhausted. Lots
        ' with a NULL expiry date sort before every dated lot.
        cmdRecuperaLottoPiuVecchio = New SqlCommand("SELECT [ID],[Lotto],[CodArt],[IDRicetta],[DataIns],[DataProd],[DataScad],[Qta],[FlagEsaurito],[ResaAttesa],[IDFornitore],[CodiceFornitore],[RifCodArtFornitore],[RifLottoFornitore],[DataConsegna],[RifDDT],[RifDataDDT],[TipoLavorazione] " & _
                                            "FROM [Lotto]  " & _
                                            "WHERE CodArt=@IDArticolo AND (FlagEsaurito is null or FlagEsaurito=0) " & _
                                            "ORDER BY DataScad, DataProd, ID", MDBConnection)
        cmdRecuperaLottoPiuVecchio.Parameters.Add(New SqlParameter("@IDArticolo", SqlDbType.Int))

        ' The trailing SELECT returns SCOPE_IDENTITY() after the insert, so ExecuteScalar
        ' yields the lot identity as a number. SCOPE_IDENTITY gives the identity produced by this
        ' insert.
        cmdAggiungiLotto = New SqlCommand("INSERT INTO [Lotto] ([Lotto],[CodArt],[IDRicetta],[DataIns],[DataProd],[DataScad],[Qta],[FlagEsaurito],[ResaAttesa],[TipoLavorazione],[Stato], [Evento1], [Evento2], [Evento3], [Evento4]) " & _
                                          " VALUES (@Lotto,@CodArt,@IDRicetta,@DataIns,@DataProd,@DataScad,@Qta,@FlagEsaurito,@ResaAttesa,@TipoLavorazione,@Stato,@Evento1,@Evento2,@Evento3,@Evento4)" & _
                                          "SELECT SCOPE_IDENTITY()", MDBConnection)

        ' @Lotto is the text code, for example one built by getCodiceLotto, capped at 50
        ' characters.
        cmdAggiungiLotto.Parameters.Add(New SqlParameter("@Lotto", SqlDbType.NVarChar, 50))
        ' @CodArt is the Articolo.Codice. cmdLeggiLotto and cmdRecuperaLottoPiuVecchio find lots
        ' through this column.
        cmdAggiungiLotto.Parameters.Add(New SqlParameter("@CodArt", SqlDbType.Int))
        cmdAggiungiLotto.Parameters.Add(New SqlParameter("@IDRicetta", SqlDbType.Int))
        cmdAggiungiLotto.Parameters.Add(New SqlParameter("@DataIns", SqlDbType.DateTime))
        cmdAggiungiLotto.Parameters.Add(New SqlParameter("@DataProd", SqlDbType.DateTime))
        cmdAggiungiLotto.Parameters.Add(New SqlParameter("@DataScad", SqlDbType.DateTime))
        ' @Qta is the lot quantity written at insert. cmdAggiornaQtaRealelotto later adds
        ' differences to the same column.
        cmdAggiungiLotto.Parameters.Add(New SqlParameter("@Qta", SqlDbType.Decimal))
        ' A @FlagEsaurito of 0 or NULL keeps the lot in cmdRecuperaLottoPiuVecchio's list. Any
        ' other value drops it.
        cmdAggiungiLotto.Parameters.Add(New SqlParameter("@FlagEsaurito", SqlDbType.Int))
        cmdAggiungiLotto.Parameters.Add(New SqlParameter("@ResaAttesa", SqlDbType.Decimal))
        ' TipoLavorazione allows 10 characters here and in cmdModificaLotto, but 50 in the MP
        ' insert and update.
        cmdAggiungiLotto.Parameters.Add(New SqlParameter("@TipoLavorazione", SqlDbType.NVarChar, 10))
        cmdAggiungiLotto.Parameters.Add(New SqlParameter("@Stato", SqlDbType.Int))
        ' The lot Evento columns are sent as Int, while the recipe Evento columns are sent as
        ' NVarChar 50.
        cmdAggiungiLotto.Parameters.Add(New SqlParameter("@Evento1", SqlDbType.Int))
        cmdAggiungiLotto.Parameters.Add(New SqlParameter("@Evento2", SqlDbType.Int))
        cmdAggiungiLotto.Parameters.Add(New SqlParameter("@Evento3", SqlDbType.Int))
        cmdAggiungiLotto.Parameters.Add(New SqlParameter("@Evento4", SqlDbType.Int))
        ' New lots always start with Stato 0, so callers do not set it.
        cmdAggiungiLotto.Parameters("@Stato").Value = 0

        ' Unlike the insert above, this one leaves Stato and the Evento columns out, so the table
        ' defaults apply to them. The trailing SELECT returns the identity the same way.
        cmdAggiungiLottoMP = New SqlCommand("INSERT INTO [Lotto] ([Lotto],[CodArt],[IDRicetta],[DataIns],[DataProd],[DataScad],[Qta],[FlagEsaurito],[ResaAttesa],[IDFornitore],[CodiceFornitore],[RifCodArtFornitore],[RifLottoFornitore],[DataConsegna],[RifDDT],[RifDataDDT],[TipoLavorazione],[Note])" & _
                                          " VALUES (@Lotto,@CodArt,@IDRicetta,@DataIns,@DataProd,@DataScad,@Qta,@FlagEsaurito,@ResaAttesa,@IDFornitore, @CodiceFornitore, @RifCodArtFornitore, @RifLottoFornitore, @DataConsegna, @RifDDT, @RifDataDDT, @TipoLavorazione, @Note)" & _
                                          "SELECT SCOPE_IDENTITY()", MDBConnection)

        cmdAggiungiLottoMP.Parameters.Add(New SqlParameter("@Lotto", SqlDbType.NVarChar, 50))
        cmdAggiungiLottoMP.Parameters.Add(New SqlParameter("@CodArt", SqlDbType.Int))
        cmdAggiungiLottoMP.Parameters.Add(New SqlParameter("@IDRicetta", SqlDbType.Int))
        cmdAggiungiLottoMP.Parameters.Add(New SqlParameter("@DataIns", SqlDbType.DateTime))
        cmdAggiungiLottoMP.Parameters.Add(New SqlParameter("@DataProd", SqlDbType.DateTime))
        cmdAggiungiLottoMP.Parameters.Add(New SqlParameter("@DataScad", SqlDbType.DateTime))
        cmdAggiungiLottoMP.Parameters.Add(New SqlParameter("@Qta", SqlDbType.Decimal))
        cmdAggiungiLottoMP.Parameters.Add(New SqlParameter("@FlagEsaurito", SqlDbType.Int))
        cmdAggiungiLottoMP.Parameters.Add(New SqlParameter("@ResaAttesa", SqlDbType.Decimal))
        ' @IDFornitore is an Int key, while @CodiceFornitore holds a text code of up to 50
        ' characters. Both are written as given.
        cmdAggiungiLottoMP.Parameters.Add(New SqlParameter("@IDFornitore", SqlDbType.Int))
        cmdAggiungiLottoMP.Parameters.Add(New SqlParameter("@CodiceFornitore", SqlDbType.NVarChar, 50))
        cmdAggiungiLottoMP.Parameters.Add(New SqlParameter("@RifCodArtFornitore", SqlDbType.NVarChar, 50))
        cmdAggiungiLottoMP.Parameters.Add(New SqlParameter("@RifLottoFornitore", SqlDbType.NVarChar, 50))
        cmdAggiungiLottoMP.Parameters.Add(New SqlParameter("@DataConsegna", SqlDbType.DateTime))
        cmdAggiungiLottoMP.Parameters.Add(New SqlParameter("@RifDDT", SqlDbType.NVarChar, 50))
        cmdAggiungiLottoMP.Parameters.Add(New SqlParameter("@RifDataDDT", SqlDbType.DateTime))
        cmdAggiungiLottoMP.Parameters.Add(New SqlParameter("@TipoLavorazione", SqlDbType.NVarChar, 50))
        ' @Note keeps 150 characters. cmdLeggiLottoFromID and the origin and destination queries
        ' return it.
        cmdAggiungiLottoMP.Parameters.Add(New SqlParameter("@Note", SqlDbType.NVarChar, 150))

        ' Returns the last identity generated on this connection, i.e. the Lotto just inserted on it;
        ' inserts from other sessions do not change it.
        cmdLeggiUltimoIDLotto = New SqlCommand("SELECT ID FROM Lotto WHERE ID = @@IDENTITY", MDBConnection)

        ' Rewrites a lot's main fields by ID. DataIns, Stato, Note and the supplier fields stay as
        ' they are, and cmdModificaLottoMP is the update that writes supplier data and Note.
        cmdModificaLotto = New SqlCommand("Update [Lotto] SET [Lotto] = @Lotto, [CodArt] = @CodArt, [IDRicetta] = @IDRicetta, [DataProd] = @DataProd, [DataScad] = @DataScad, [Qta] = @Qta, [FlagEsaurito] = @FlagEsaurito  " & _
            ", [ResaAttesa] = @ResaAttesa, [TipoLavorazione] = @TipoLavorazione, [LavConclusa]=@LavConclusa, [Evento1]=@Evento1, [Evento2]=@Evento2, [Evento3]=@Evento3, [Evento4]=@Evento4 WHERE ID=@IDLotto", MDBConnection)
        cmdModificaLotto.Parameters.Add(New SqlParameter("@Lotto", SqlDbType.NVarChar, 50))
        ' @CodArt can move the lot to another article. cmdLeggiLotto then finds it only under the
        ' new article.
        cmdModificaLotto.Parameters.Add(New SqlParameter("@CodArt", SqlDbType.Int))
        cmdModificaLotto.Parameters.Add(New SqlParameter("@IDRicetta", SqlDbType.Int))
        cmdModificaLotto.Parameters.Add(New SqlParameter("@DataProd", SqlDbType.DateTime))
        cmdModificaLotto.Parameters.Add(New SqlParameter("@DataScad", SqlDbType.DateTime))
        ' @Qta overwrites the quantity outright, unlike cmdAggiornaQtaRealelotto, which adds a
        ' difference.
        cmdModificaLotto.Parameters.Add(New SqlParameter("@Qta", SqlDbType.Decimal))
        ' @FlagEsaurito works as in the insert: 0 or NULL keep the lot among the open ones.
        cmdModificaLotto.Parameters.Add(New SqlParameter("@FlagEsaurito", SqlDbType.Int))
        cmdModificaLotto.Parameters.Add(New SqlParameter("@ResaAttesa", SqlDbType.Decimal))
        cmdModificaLotto.Parameters.Add(New SqlParameter("@TipoLavorazione", SqlDbType.NVarChar, 10))
        ' LavConclusa is written only by this update. The MP update leaves it as it is.
        cmdModificaLotto.Parameters.Add(New SqlParameter("@LavConclusa", SqlDbType.Int))
        cmdModificaLotto.Parameters.Add(New SqlParameter("@IDLotto", SqlDbType.Int))
        cmdModificaLotto.Parameters.Add(New SqlParameter("@Evento1", SqlDbType.Int))
        cmdModificaLotto.Parameters.Add(New SqlParameter("@Evento2", SqlDbType.Int))
        cmdModificaLotto.Parameters.Add(New SqlParameter("@Evento3", SqlDbType.Int))
        cmdModificaLotto.Parameters.Add(New SqlParameter("@Evento4", SqlDbType.Int))

        ' Renames only the Lotto row. Text copies of the code in Movimenti.Lotto, written by
        ' cmdAggiungiMovimentiPerTrasformazione, and in MovimentoDocumento.Lotto are not changed
        ' by this statement.
        cmdCambiaCodiceLotto = New SqlCommand("Update [Lotto] SET [Lotto] = @Lotto WHERE ID=@IDLotto", MDBConnection)
        cmdCambiaCodiceLotto.Parameters.Add(New SqlParameter("@Lotto", SqlDbType.NVarChar, 50))
        cmdCambiaCodiceLotto.Parameters.Add(New SqlParameter("@IDLotto", SqlDbType.Int))

        ' Changes only the expiry date. Because cmdRecuperaLottoPiuVecchio sorts on DataScad
        ' first, this can change the lot's place in that list.
        cmdCambiaDataScadLotto = New SqlCommand("Update [Lotto] SET [DataScad] = @DataScad WHERE ID=@IDLotto", MDBConnection)
        cmdCambiaDataScadLotto.Parameters.Add(New SqlParameter("@DataScad", SqlDbType.DateTime))
        cmdCambiaDataScadLotto.Parameters.Add(New SqlParameter("@IDLotto", SqlDbType.Int))

        ' Rewrites a lot together with supplier data and Note. LavConclusa and the Evento columns
        ' keep their values.
        cmdModificaLottoMP = New SqlCommand("Update [Lotto] SET [CodArt] = @CodArt, [Lotto] = @Lotto, [IDRicetta] = @IDRicetta, [DataProd] = @DataProd, [DataScad] = @DataScad, [Qta] = @Qta, [FlagEsaurito] = @FlagEsaurito  " & _
            ", [ResaAttesa] = @ResaAttesa,  IDFornitore = @IDFornitore, CodiceFornitore=@CodiceFornitore, RifCodArtFornitore=@RifCodArtFornitore, RifLottoFornitore=@RifLottoFornitore, DataConsegna=@DataConsegna, RifDDT=@RifDDT, RifDataDDT=@RifDataDDT,  " & _
            " [TipoLavorazione] = @TipoLavorazione, [Note] = @Note WHERE ID=@IDLotto", MDBConnection)
        cmdModificaLottoMP.Parameters.Add(New SqlParameter("@Lotto", SqlDbType.NVarChar, 50))
        cmdModificaLottoMP.Parameters.Add(New SqlParameter("@CodArt", SqlDbType.Int))
        cmdModificaLottoMP.Parameters.Add(New SqlParameter("@IDRicetta", SqlDbType.Int))
        cmdModificaLottoMP.Parameters.Add(New SqlParameter("@DataProd", SqlDbType.DateTime))
        cmdModificaLottoMP.Parameters.Add(New SqlParameter("@DataScad", SqlDbType.DateTime))
        cmdModificaLottoMP.Parameters.Add(New SqlParameter("@Qta", SqlDbType.Decimal))
        cmdModificaLottoMP.Parameters.Add(New SqlParameter("@FlagEsaurito", SqlDbType.Int))
        cmdModificaLottoMP.Parameters.Add(New SqlParameter("@ResaAttesa", SqlDbType.Decimal))
        cmdModificaLottoMP.Parameters.Add(New SqlParameter("@IDFornitore", SqlDbType.Int))
        cmdModificaLottoMP.Parameters.Add(New SqlParameter("@CodiceFornitore", SqlDbType.NVarChar, 50))
        cmdModificaLottoMP.Parameters.Add(New SqlParameter("@RifCodArtFornitore", SqlDbType.NVarChar, 50))
        cmdModificaLottoMP.Parameters.Add(New SqlParameter("@RifLottoFornitore", SqlDbType.NVarChar, 50))
        cmdModificaLottoMP.Parameters.Add(New SqlParameter("@DataConsegna", SqlDbType.DateTime))
        cmdModificaLottoMP.Parameters.Add(New SqlParameter("@RifDDT", SqlDbType.NVarChar, 50))
        cmdModificaLottoMP.Parameters.Add(New SqlParameter("@RifDataDDT", SqlDbType.DateTime))
        cmdModificaLottoMP.Parameters.Add(New SqlParameter("@TipoLavorazione", SqlDbType.NVarChar, 50))
        cmdModificaLottoMP.Parameters.Add(New SqlParameter("@Note", SqlDbType.NVarChar, 150))
        cmdModificaLottoMP.Parameters.Add(New SqlParameter("@IDLotto", SqlDbType.Int))

        ' Passes @IdPadre and @Qta to the stored procedure parameters @IdLottoPadre and @Quantita.
        cmdAggiornaLottiSuccessivi = New SqlCommand("EXEC [ImpostaNuoveQtaLottiCaricoProdottoFinito]  @IdLottoPadre = @IdPadre, @Quantita = @Qta", MDBConnection)
        cmdAggiornaLottiSuccessivi.Parameters.Add(New SqlParameter("@IdPadre", SqlDbType.Int))
        cmdAggiornaLottiSuccessivi.Parameters.Add(New SqlParameter("@Qta", SqlDbType.Decimal))

        ' Reads the link rows whose IDLottoOut equals @Lotto, with their quantity and audit
        ' fields.
        cmdOrigineLotti = New SqlCommand("Select [ID],[IDLottoIN],[IDLottoOut],[Qta],[Data],[UserIns],[DataIns] FROM [Lotto_Lotto] WHERE IDLottoOut=@Lotto", MDBConnection)
        cmdOrigineLotti.Parameters.Add(New SqlParameter("@Lotto", SqlDbType.NVarChar, 50))

        ' Adds @Differenza to the lot quantity. A negative value lowers it, and a NULL leaves Qta
        ' NULL.
        cmdAggiornaQtaRealelotto = New SqlCommand("UPDATE LOTTO SET Qta=Qta+@Differenza WHERE ID=@IDLotto", MDBConnection)
        ' Example: Qta 100 with @Differenza -15 leaves 85, and @Differenza 0 leaves it unchanged.
        cmdAggiornaQtaRealelotto.Parameters.Add(New SqlParameter("@Differenza", SqlDbType.Decimal))
        cmdAggiornaQtaRealelotto.Parameters.Add(New SqlParameter("@IDLotto", SqlDbType.Int))

        ' Records that quantity Qta of lot IDLottoIN went into lot IDLottoOut. ExecuteScalar
        ' returns the identity of the new link row.
        cmdAggiungiTrasformazione = New SqlCommand("INSERT INTO [Lotto_Lotto] ([IDLottoIN],[IDLottoOut],[Qta],[Data],[UserIns],[DataIns]) VALUES (@IDLottoIN,@IDLottoOut,@Qta,@Data,@UserIns,@DataIns)" & vbNewLine &
                                          "SELECT SCOPE_IDENTITY()", MDBConnection)
        ' @IDLottoIN is the lot the quantity comes from and @IDLottoOut the lot it goes into.
        ' cmdLeggiLottiOrigine and cmdLeggiLottiDestinazione read the link in the two directions.
        cmdAggiungiTrasformazione.Parameters.Add(New SqlParameter("@IDLottoIN", SqlDbType.Int))
        cmdAggiungiTrasformazione.Parameters.Add(New SqlParameter("@IDLottoOut", SqlDbType.Int))
        ' @Qta is the quantity moved along the link. The origin and destination queries read it
        ' back as QtaUtilizzata.
        cmdAggiungiTrasformazione.Parameters.Add(New SqlParameter("@Qta", SqlDbType.Decimal))
        cmdAggiungiTrasformazione.Parameters.Add(New SqlParameter("@Data", SqlDbType.DateTime))
        ' UserIns and DataIns record the creation. cmdModificaQtaATrasformazione fills UserMod and
        ' DataMod.
        cmdAggiungiTrasformazione.Parameters.Add(New SqlParameter("@UserIns", SqlDbType.NVarChar, 50))
        cmdAggiungiTrasformazione.Parameters.Add(New SqlParameter("@DataIns", SqlDbType.DateTime))

        ' When more than one link exists for the pair, ExecuteScalar gives the first ID. A found
        ' ID can be passed to cmdModificaQtaATrasformazione, and with no row
        ' cmdAggiungiTrasformazione creates one.
        cmdCercaTrasformazione = New SqlCommand("select ID FROM [Lotto_Lotto] WHERE IDLottoIN = @IDLottoIN AND IDLottoOUT = @IDLottoOUT ", MDBConnection)
        cmdCercaTrasformazione.Parameters.Add(New SqlParameter("@IDLottoIN", SqlDbType.Int))
        cmdCercaTrasformazione.Parameters.Add(New SqlParameter("@IDLottoOUT", SqlDbType.Int))

        ' Adds @Qta to the quantity already on the link rather than replacing it. A negative @Qta
        ' reduces it.
        cmdModificaQtaATrasformazione = New SqlCommand("UPDATE [Lotto_Lotto] SET [Qta]=([Qta] + @Qta), [UserMod]=@UserMod, [DataMod]=@DataMod WHERE ID=@IDTrasformazione", MDBConnection)
        ' Example: a link at 30 with @Qta 5 becomes 35, and @Qta -30 brings it to 0 without
        ' deleting the row.
        cmdModificaQtaATrasformazione.Parameters.Add(New SqlParameter("@Qta", SqlDbType.Decimal))
        cmdModificaQtaATrasformazione.Parameters.Add(New SqlParameter("@UserMod", SqlDbType.NVarChar, 50))
        cmdModificaQtaATrasformazione.Parameters.Add(New SqlParameter("@DataMod", SqlDbType.DateTime))
        ' @IDTrasformazione is the link ID, as returned by cmdAggiungiTrasformazione or
        ' cmdCercaTrasformazione.
        cmdModificaQtaATrasformazione.Parameters.Add(New SqlParameter("@IDTrasformazione", SqlDbType.Int))

        ' Reads the lots that fed the destination lot, following links from IDLottoOut back to
        ' IDLottoIN. QtaUtilizzata is the quantity on the link, not the lot quantity.
        cmdLeggiLottiOrigine = New SqlCommand("SELECT Lotto.Lotto, Lotto.CodArt, Lotto.DataIns, Lotto.DataProd, Lotto.DataScad, Lotto.Qta, Lotto.FlagEsaurito, Lotto.ID, Lotto.IDRicetta, Lotto.ResaAttesa, Lotto.Note, " & _
                                            " Lotto.IDFornitore, Lotto.CodiceFornitore, Lotto.RifCodArtFornitore, Lotto.RifLottoFornitore, Lotto.DataConsegna, Lotto.RifDDT, Lotto.RifDataDDT, " & _
                                            " Lotto.TipoLavorazione, Lotto_Lotto.Qta AS QtaUtilizzata " & _
                                            " FROM Lotto_Lotto INNER JOIN Lotto ON Lotto_Lotto.IDLottoIN = Lotto.ID " & _
                                            " WHERE Lotto_Lotto.IDLottoOut=@IDLottoDestinazione", MDBConnection)
        ' btnCancella_Click in frmLotti reads only the ID column of these rows, to count the
        ' origin lots in its confirmation.
        cmdLeggiLottiOrigine.Parameters.Add(New SqlParameter("@IDLottoDestinazione", SqlDbType.Int))

        ' The opposite direction from the query above: reads the lots produced from the origin
        ' lot.
        cmdLeggiLottiDestinazione = New SqlCommand("SELECT Lotto.Lotto, Lotto.CodArt, Lotto.DataIns, Lotto.DataProd, Lotto.DataScad, Lotto.Qta, Lotto.FlagEsaurito, Lotto.ID, Lotto.IDRicetta, Lotto.ResaAttesa, Lotto.Note, " & _
                                            " Lotto.IDFornitore, Lotto.CodiceFornitore, Lotto.RifCodArtFornitore, Lotto.RifLottoFornitore, Lotto.DataConsegna, Lotto.RifDDT, Lotto.RifDataDDT, " & _
                                            " Lotto.TipoLavorazione, Lotto_Lotto.Qta AS QtaUtilizzata " & _
                                            " FROM Lotto_Lotto INNER JOIN Lotto ON Lotto_Lotto.IDLottoOUT = Lotto.ID " & _
                                            " WHERE Lotto_Lotto.IDLottoIN=@IDLottoOrigine", MDBConnection)
        ' btnCancella_Click in frmLotti collects these IDs before deleting a lot, then runs
        ' cmdImpostaStatoLotto for each one after the commit.
        cmdLeggiLottiDestinazione.Parameters.Add(New SqlParameter("@IDLottoOrigine", SqlDbType.Int))

        ' Removes every link between the two lots, however many there are.
        cmdEliminaTrasformazione = New SqlCommand("DELETE FROM Lotto_Lotto WHERE IDLottoIn=@IDlottoIN and IDLottoOUT=@IDlottoOUT", MDBConnection)
        ' Deletes the links only. To remove the movements tied to a link as well, its ID has to be
        ' read first, for example with cmdCercaTrasformazione, since
        ' cmdEliminaMovimentoTrasformazione matches on that ID.
        cmdEliminaTrasformazione.Parameters.Add(New SqlParameter("@IDLottoIN", SqlDbType.Int))
        cmdEliminaTrasformazione.Parameters.Add(New SqlParameter("@IDLottoOUT", SqlDbType.Int))

        ' Deletes the movements whose IDTrasformazione equals the value passed as @IDLotto.
        cmdEliminaMovimentoTrasformazione = New SqlCommand("DELETE FROM Movimenti WHERE IDTrasformazione=@IDlotto", MDBConnection)
        ' @IDLotto here carries a Lotto_Lotto.ID. For example, running it with 17 removes the
        ' movements written with IDTrasformazione 17.
        cmdEliminaMovimentoTrasformazione.Parameters.Add(New SqlParameter("@IDLotto", SqlDbType.Int))
        ' No Transaction is set on this command. SqlClient rejects such a command while a
        ' transaction is pending on the connection, so frmLotti runs it only after Commit, once
        ' per destination lot.
        cmdImpostaStatoLotto = New SqlCommand("EXECUTE ImpostaStatoLotto @IDLotto", MDBConnection)
        cmdImpostaStatoLotto.Parameters.Add("@IDLotto", SqlDbType.Int)
        ' A lot with a NULL remaining quantity gives 0. A lot missing from the view returns no
        ' row, and ExecuteScalar then gives Nothing.
        cmdQtaRimanenteLotto = New SqlCommand("SELECT coalesce([QtaRimanente],0) FROM [dbo].[vwGiacenzaLotti]  WHERE IDLotto=@IDLotto", MDBConnection)
        ' Unlike GiacenzaLottoAttuale, which runs its own query on vwGiacenzaLotti without
        ' coalesce, this command returns 0 for a NULL QtaRimanente.
        cmdQtaRimanenteLotto.Parameters.Add("@IDLotto", SqlDbType.Int)
#End Region

#Region " Command Ricette "
        ' All recipes, sorted by description. Stato and the Evento columns come only from
        ' cmdLeggiRicetta.
        cmdLeggiRicette = New SqlCommand("SELECT [ID],[Descrizione],[Tipologia],[Note],IDArticoloProdotto,GiriStandard, ResaAttesa, DurataMesi, [DataIns],[UserIns],[DataMod],[UserMod], EtichettaTipo FROM [Ricetta] ORDER BY Descrizione", MDBConnection)

        ' Reads one recipe with Stato and the four Evento columns, which the list query leaves
        ' out.
        cmdLeggiRicetta = New SqlCommand("SELECT [ID],[Descrizione],[Tipologia],[Note],IDArticoloProdotto,GiriStandard, ResaAttesa, DurataMesi, EtichettaTipo, Stato, Evento1, Evento2, Evento3, Evento4, " & _
                                         " [DataIns],[UserIns],[DataMod],[UserMod] FROM [Ricetta] WHERE ID=@IDRicetta ", MDBConnection)
        cmdLeggiRicetta.Parameters.Add(New SqlParameter("@IDRicetta", SqlDbType.Int))

        ' Ingredients of one recipe without article data. cmdLeggiRicettaDettaglioPerGriglia adds
        ' the article columns.
        cmdLeggiRicettaDettaglio = New SqlCommand("SELECT [ID],[IDRicetta],[IDArticolo],[Quantita],[Note], [DataIns],[UserIns],[DataMod],[UserMod]" & _
                                                  " FROM [RicettaDettaglio] WHERE IDRicetta=@IDRicetta", MDBConnection)
        cmdLeggiRicettaDettaglio.Parameters.Add(New SqlParameter("@IDRicetta", SqlDbType.Int))

        ' One ingredient of one recipe. ChiediQuantitaDaConfezionare runs a similar query of its
        ' own to read the ingredient quantity.
        cmdLeggiRicettaDettaglioSingoloIngrediente = New SqlCommand("SELECT [ID],[IDRicetta],[IDArticolo],[Quantita],[Note], [DataIns],[UserIns],[DataMod],[UserMod]" & _
                                                       " FROM [RicettaDettaglio] WHERE IDRicetta=@IDRicetta and IDArticolo=@IDArticolo", MDBConnection)
        cmdLeggiRicettaDettaglioSingoloIngrediente.Parameters.Add(New SqlParameter("@IDRicetta", SqlDbType.Int))
        cmdLeggiRicettaDettaglioSingoloIngrediente.Parameters.Add(New SqlParameter("@IDArticolo", SqlDbType.Int))

        ' Reads a single ingredient row by its own ID.
        cmdLeggiSingoloDettaglio = New SqlCommand("SELECT [ID],[IDRicetta],[IDArticolo],[Quantita],[Note], [DataIns],[UserIns],[DataMod],[UserMod]" & _
                                                   " FROM [RicettaDettaglio] WHERE ID=@IDDettaglio", MDBConnection)
        cmdLeggiSingoloDettaglio.Parameters.Add(New SqlParameter("@IDDettaglio", SqlDbType.Int))


        ' ID comes from the table, and cmdLeggiUtlimoIDRicetta reads it back on the same
        ' connection. DataMod and UserMod start NULL, so cmdLeggiRicettaPerGriglia shows DataIns
        ' as UltimaModifica.
        cmdCreaRicetta = New SqlCommand("INSERT INTO [Ricetta] ([Descrizione] ,[Tipologia],[Note],[IDArticoloProdotto],[GiriStandard],[ResaAttesa],[DurataMesi], [EtichettaTipo],[Stato],[Evento1],[Evento2],[Evento3],[Evento4],[DataIns],[UserIns]) " & _
                                         " VALUES(@Descrizione,@Tipologia,@Note,@IDArticoloProdotto,@GiriStandard,@ResaAttesa,@DurataMesi, @EtichettaTipo,@Stato, @Evento1, @Evento2, @Evento3, @Evento4, @DataIns,@UserIns)", MDBConnection)
        cmdCreaRicetta.Parameters.Add(New SqlParameter("@Descrizione", SqlDbType.NVarChar, 50))
        cmdCreaRicetta.Parameters.Add(New SqlParameter("@Tipologia", SqlDbType.NVarChar, 10))
        ' LARGHEZZA_COLONNA_MEDIA sizes Note here, in the recipe update and in the ingredient
        ' insert and update, so changing it affects all four commands.
        cmdCreaRicetta.Parameters.Add(New SqlParameter("@Note", SqlDbType.NVarChar, LARGHEZZA_COLONNA_MEDIA))
        cmdCreaRicetta.Parameters.Add(New SqlParameter("@IDArticoloProdotto", SqlDbType.Int))
        cmdCreaRicetta.Parameters.Add(New SqlParameter("@GiriStandard", SqlDbType.Decimal))
        cmdCreaRicetta.Parameters.Add(New SqlParameter("@ResaAttesa", SqlDbType.Decimal))
        cmdCreaRicetta.Parameters.Add(New SqlParameter("@DurataMesi", SqlDbType.Int))
        cmdCreaRicetta.Parameters.Add(New SqlParameter("@EtichettaTipo", SqlDbType.NVarChar, 50))
        ' Recipe Stato is text up to 5 characters, unlike lot Stato, which is an integer.
        cmdCreaRicetta.Parameters.Add(New SqlParameter("@Stato", SqlDbType.NVarChar, 5))
        cmdCreaRicetta.Parameters.Add(New SqlParameter("@Evento1", SqlDbType.NVarChar, 50))
        cmdCreaRicetta.Parameters.Add(New SqlParameter("@Evento2", SqlDbType.NVarChar, 50))
        cmdCreaRicetta.Parameters.Add(New SqlParameter("@Evento3", SqlDbType.NVarChar, 50))
        cmdCreaRicetta.Parameters.Add(New SqlParameter("@Evento4", SqlDbType.NVarChar, 50))
        cmdCreaRicetta.Parameters.Add(New SqlParameter("@DataIns", SqlDbType.DateTime))
        cmdCreaRicetta.Parameters.Add(New SqlParameter("@UserIns", SqlDbType.NVarChar, 50))

        ' Returns the last identity generated on this connection, i.e. the Ricetta just inserted on
        ' it; inserts from other sessions do not change it.
        cmdLeggiUtlimoIDRicetta = New SqlCommand("SELECT ID FROM Ricetta WHERE ID = @@IDENTITY", MDBConnection)

        ' Rewrites every recipe field except ID and the creation audit. Stato is written here as
        ' well as by cmdImpostaStatoRicetta.
        cmdModificaRicetta = New SqlCommand("UPDATE [Ricetta] SET [Descrizione]=@Descrizione ,[Tipologia]=@Tipologia,[Note]=@Note, [IDArticoloProdotto]=@IDArticoloProdotto,GiriStandard=@GiriStandard,ResaAttesa=@ResaAttesa,DurataMesi=@DurataMesi, EtichettaTipo=@EtichettaTipo, Stato=@Stato, Evento1=@Evento1, Evento2=@Evento2, Evento3=@Evento3, Evento4=@Evento4, [DataMod]=@DataMod,[UserMod]=@UserMod " & _
                                            " WHERE ID=@IDRicetta", MDBConnection)
        cmdModificaRicetta.Parameters.Add(New SqlParameter("@Descrizione", SqlDbType.NVarChar, 50))
        cmdModificaRicetta.Parameters.Add(New SqlParameter("@Tipologia", SqlDbType.NVarChar, 10))
        cmdModificaRicetta.Parameters.Add(New SqlParameter("@Note", SqlDbType.NVarChar, LARGHEZZA_COLONNA_MEDIA))
        cmdModificaRicetta.Parameters.Add(New SqlParameter("@IDArticoloProdotto", SqlDbType.Int))
        cmdModificaRicetta.Parameters.Add(New SqlParameter("@GiriStandard", SqlDbType.Decimal))
        cmdModificaRicetta.Parameters.Add(New SqlParameter("@ResaAttesa", SqlDbType.Decimal))
        cmdModificaRicetta.Parameters.Add(New SqlParameter("@DurataMesi", SqlDbType.Int))
        cmdModificaRicetta.Parameters.Add(New SqlParameter("@EtichettaTipo", SqlDbType.NVarChar, 50))
        cmdModificaRicetta.Parameters.Add(New SqlParameter("@Stato", SqlDbType.NVarChar, 5))
        cmdModificaRicetta.Parameters.Add(New SqlParameter("@Evento1", SqlDbType.NVarChar, 50))
        cmdModificaRicetta.Parameters.Add(New SqlParameter("@Evento2", SqlDbType.NVarChar, 50))
        cmdModificaRicetta.Parameters.Add(New SqlParameter("@Evento3", SqlDbType.NVarChar, 50))
        cmdModificaRicetta.Parameters.Add(New SqlParameter("@Evento4", SqlDbType.NVarChar, 50))
        cmdModificaRicetta.Parameters.Add(New SqlParameter("@DataMod", SqlDbType.DateTime))
        cmdModificaRicetta.Parameters.Add(New SqlParameter("@UserMod", SqlDbType.NVarChar, 50))
        ' @IDRicetta selects the recipe. DataIns and UserIns keep their first values.
        cmdModificaRicetta.Parameters.Add(New SqlParameter("@IDRicetta", SqlDbType.Int))

        ' The INNER JOIN hides recipes whose product article does not exist. UltimaModifica falls
        ' back to the creation date.
        cmdLeggiRicettaPerGriglia = New SqlCommand(" SELECT Ricetta.ID, Ricetta.Descrizione, Ricetta.Tipologia, Ricetta.Note, Articolo.Codice, Articolo.CodiceGestionale, Articolo.Descrizione AS Articolo, " & _
                                                    " Articolo.UnitaMisura, Articolo.Categoria AS Categoria, " & _
                                                    " Articolo.TipoFiscale, Ricetta.Stato, Coalesce(Ricetta.DataMod,Ricetta.DataIns) as UltimaModifica " & _
                                                    " FROM Ricetta INNER JOIN Articolo ON Ricetta.IDArticoloProdotto = Articolo.Codice ORDER BY Ricetta.Descrizione", MDBConnection)

        ' Each run adds one ingredient row, even when the recipe already has that article, and the
        ' detail reads then return both rows.
        cmdCreaRicettaDettaglio = New SqlCommand("INSERT INTO [RicettaDettaglio] ([IDRicetta],[IDArticolo],[Quantita],[Note],[DataIns],[UserIns]) " & _
                                                 " VALUES (@IDRicetta,@IDArticolo,@Quantita,@Note,@DataIns,@UserIns) ", MDBConnection)
        cmdCreaRicettaDettaglio.Parameters.Add(New SqlParameter("@IDRicetta", SqlDbType.Int))
        cmdCreaRicettaDettaglio.Parameters.Add(New SqlParameter("@IDArticolo", SqlDbType.Int))
        cmdCreaRicettaDettaglio.Parameters.Add(New SqlParameter("@Quantita", SqlDbType.Decimal))
        cmdCreaRicettaDettaglio.Parameters.Add(New SqlParameter("@Note", SqlDbType.NVarChar, LARGHEZZA_COLONNA_MEDIA))
        cmdCreaRicettaDettaglio.Parameters.Add(New SqlParameter("@DataIns", SqlDbType.DateTime))
        cmdCreaRicettaDettaglio.Parameters.Add(New SqlParameter("@UserIns", SqlDbType.NVarChar, 50))

        ' Changing @IDRicetta moves the ingredient to another recipe.
        cmdModificaRicettaDettaglio = New SqlCommand("UPDATE [RicettaDettaglio] SET [IDRicetta]=@IDRicetta,[IDArticolo]=@IDArticolo,[Quantita]=@Quantita,[Note]=@Note,[DataMod]=@DataMod,[UserMod]=@UserMod " & _
                                                    " WHERE ID=@IDDettaglio ", MDBConnection)
        cmdModificaRicettaDettaglio.Parameters.Add(New SqlParameter("@IDRicetta", SqlDbType.Int))
        cmdModificaRicettaDettaglio.Parameters.Add(New SqlParameter("@IDArticolo", SqlDbType.Int))
        cmdModificaRicettaDettaglio.Parameters.Add(New SqlParameter("@Quantita", SqlDbType.Decimal))
        cmdModificaRicettaDettaglio.Parameters.Add(New SqlParameter("@Note", SqlDbType.NVarChar, LARGHEZZA_COLONNA_MEDIA))
        cmdModificaRicettaDettaglio.Parameters.Add(New SqlParameter("@DataMod", SqlDbType.DateTime))
        cmdModificaRicettaDettaglio.Parameters.Add(New SqlParameter("@UserMod", SqlDbType.NVarChar, 50))
        ' @IDDettaglio is RicettaDettaglio.ID, not the recipe ID.
        cmdModificaRicettaDettaglio.Parameters.Add(New SqlParameter("@IDDettaglio", SqlDbType.Int))

        cmdEliminaRicettaDettaglio = New SqlCommand("DELETE FROM [RicettaDettaglio]  " & _
                                                     " WHERE ID=@IDDettaglio ", MDBConnection)
        cmdEliminaRicettaDettaglio.Parameters.Add(New SqlParameter("@IDDettaglio", SqlDbType.Int))

        ' Removes all ingredients of a recipe. Running it before deleting the recipe leaves no
        ' detail rows pointing at a missing recipe.
        cmdEliminaRicettaTuttiiDettagli = New SqlCommand("DELETE FROM [RicettaDettaglio]  " & _
                                                     " WHERE IDRicetta=@IDRicetta ", MDBConnection)
        cmdEliminaRicettaTuttiiDettagli.Parameters.Add(New SqlParameter("@IDRicetta", SqlDbType.Int))

        ' Deletes the recipe row only. Its ingredients go with cmdEliminaRicettaTuttiiDettagli,
        ' and lots whose IDRicetta holds it are not touched.
        cmdEliminaRicetta = New SqlCommand("DELETE FROM [Ricetta]  " & _
                                                     " WHERE ID=@IDRicetta ", MDBConnection)
        cmdEliminaRicetta.Parameters.Add(New SqlParameter("@IDRicetta", SqlDbType.Int))


        ' Copies every ingredient of the old recipe to the new one, with fresh creation audit
        ' values and no modification values.
        cmdDuplicaRicettaDettaglio = New SqlCommand("INSERT INTO [RicettaDettaglio] " & _
                                                    " ([IDRicetta],[IDArticolo],[Quantita],[Note],[DataIns],[UserIns]) " & _
                                                    " SELECT @NewIDRicetta,[IDArticolo],[Quantita],[Note],@DataIns,@UserIns " & _
                                                    " FROM [RicettaDettaglio] WHERE IDRicetta=@OldIDRicetta", MDBConnection)
        ' @NewIDRicetta is a recipe already created, for example read back with
        ' cmdLeggiUtlimoIDRicetta after cmdCreaRicetta. @OldIDRicetta is the source.
        cmdDuplicaRicettaDettaglio.Parameters.Add(New SqlParameter("@NewIDRicetta", SqlDbType.Int))
        cmdDuplicaRicettaDettaglio.Parameters.Add(New SqlParameter("@DataIns", SqlDbType.DateTime))
        cmdDuplicaRicettaDettaglio.Parameters.Add(New SqlParameter("@UserIns", SqlDbType.NVarChar, 50))
        cmdDuplicaRicettaDettaglio.Parameters.Add(New SqlParameter("@OldIDRicetta", SqlDbType.Int))


        ' Changes the state and stamps DataMod and UserMod. Every other recipe field stays as it
        ' is.
        cmdImpostaStatoRicetta = New SqlCommand("UPDATE [Ricetta] SET Stato=@Stato, DataMod=@DataMod, UserMod=@UserMod " & _
                                                     " WHERE ID=@IDRicetta ", MDBConnection)
        cmdImpostaStatoRicetta.Parameters.Add(New SqlParameter("@Stato", SqlDbType.NVarChar, 5))
        cmdImpostaStatoRicetta.Parameters.Add(New SqlParameter("@DataMod", SqlDbType.DateTime))
        cmdImpostaStatoRicetta.Parameters.Add(New SqlParameter("@UserMod", SqlDbType.NVarChar, 50))
        cmdImpostaStatoRicetta.Parameters.Add(New SqlParameter("@IDRicetta", SqlDbType.Int))

        ' Ingredients of one recipe, sorted by article code, with the article's note as
        ' NoteArticolo beside the line's own Note. The INNER JOIN hides lines whose article is
        ' gone.
        cmdLeggiRicettaDettaglioPerGriglia = New SqlCommand("SELECT ID,Articolo.Codice, Articolo.CodiceGestionale, Articolo.Descrizione, Articolo.Note as NoteArticolo, " & _
                                                            " RicettaDettaglio.Quantita, Articolo.UnitaMisura, RicettaDettaglio.Note " & _
                                                            " FROM RicettaDettaglio INNER JOIN Articolo ON RicettaDettaglio.IDArticolo = Articolo.Codice " & _
                                                            " WHERE IDRicetta=@IDRicetta ORDER BY Articolo.CodiceGestionale", MDBConnection)
        cmdLeggiRicettaDettaglioPerGriglia.Parameters.Add(New SqlParameter("@IDRicetta", SqlDbType.Int))

        ' Returns each Tipologia once, for the recipes that use the article as an ingredient.
        cmdLeggiTipoRicettaPerArticolo = New SqlCommand("SELECT Ricetta.[Tipologia] FROM [Ricetta] INNER JOIN RicettaDettaglio on Ricetta.ID=RicettaDettaglio.IDRicetta WHERE RicettaDettaglio.IDArticolo=@IDArticolo GROUP BY Ricetta.Tipologia", MDBConnection)
        ' Example: an article used in two recipes of Tipologia A and one of Tipologia B returns
        ' two rows, A and B.
        cmdLeggiTipoRicettaPerArticolo.Parameters.Add(New SqlParameter("@IDArticolo", SqlDbType.Int))

        ' Returns each recipe ID once, even when the article appears on several of its lines.
        cmdLeggiRicettePerArticoloTipologia = New SqlCommand("SELECT Ricetta.ID FROM [Ricetta] INNER JOIN RicettaDettaglio on Ricetta.ID=RicettaDettaglio.IDRicetta WHERE RicettaDettaglio.IDArticolo=@IDArticolo and Tipologia=@Tipologia  " & _
                                                             " GROUP BY Ricetta.ID", MDBConnection)
        cmdLeggiRicettePerArticoloTipologia.Parameters.Add(New SqlParameter("@IDArticolo", SqlDbType.Int))
        ' Takes a Tipologia such as those returned by cmdLeggiTipoRicettaPerArticolo, so the two
        ' queries can be chained.
        cmdLeggiRicettePerArticoloTipologia.Parameters.Add(New SqlParameter("@Tipologia", SqlDbType.NVarChar, 50))


        ' Lettura delle destinazioni d uso
        cmdLeggiDesVar = New SqlCommand("SELECT [Codice] ,[Descrizione] FROM [Desvar] where Chiave = @Chiave", MDBConnection)
        ' @Chiave selects one group of Desvar rows. The keys used elsewhere in this file are 'TFS'
        ' and 'IVA'.
        cmdLeggiDesVar.Parameters.Add(New SqlParameter("@Chiave", SqlDbType.NVarChar, 10))

#End Region

    End Sub

#End Region

End Class
