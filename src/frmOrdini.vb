' Shows a list of order headers together with the detail rows of the selected order, and imports
' new orders from a web service. aggiornaDatagrid reloads the headers, then loads and highlights
' the selected order's rows. The guard field blnInCaricamento stops the detail load from running
' while the header grid is being rebound. All database work runs through commands and connections
' owned by frmMain, which this form opens and closes around each use. The import asks the user
' which downloaded orders to accept, writes a header and its rows for each, then confirms each one
' back to the server.
Imports System.Data.SqlClient
Imports Janus.Windows.GridEX
Imports System.IO
Imports Newtonsoft.Json
Imports System.Net

Public Class frmOrdini
    ''' <summary>
    ''' True only while aggiornaDatagrid is rebinding the header grid, so that
    ''' caricaMovimentiOrdine, raised by selection changes during the rebind, returns at once
    ''' instead of opening the shared connection a second time.
    ''' </summary>
    Dim blnInCaricamento As Boolean

    Private Sub frmOrdini_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' Activated fires every time the form regains focus, so the list is reloaded after
        ' returning from frmOrdine or the document window and shows their changes.
        Me.WindowState = FormWindowState.Maximized
        aggiornaDatagrid()
    End Sub

    Private Sub btnNuovo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNuovo.Click
        ' A code of 0 with True opens the order window for a new order, where btnModifica passes
        ' an existing code with False.
        frmOrdine.avvia(0, True)
    End Sub
    Public Sub aggiornaDatagrid()
        Try
            Dim tabella As DataTable
            Dim dataAdapter As SqlDataAdapter

            ' The flag must be set before DataSource changes, because rebinding can raise
            ' SelectionChanged and reach caricaMovimentiOrdine while the connection below is still
            ' open.
            blnInCaricamento = True
            dataAdapter = New SqlDataAdapter(frmMain.cmdLeggiHeadersOrdine)
            tabella = New DataTable
            frmMain.MDBConnection.Open()
            dataAdapter.Fill(tabella)
            grdListaOrdini.DataSource = tabella
            ' RetrieveStructure rebuilds the columns from the new table, so the hiding, formats
            ' and caption below are set again after each reload.
            grdListaOrdini.RetrieveStructure()
            grdListaOrdini.RootTable.Columns("CodiceGestionale").Visible = False
            grdListaOrdini.RootTable.Columns("NoteStampa").Visible = False
            grdListaOrdini.RootTable.Columns("CodiceCliente").Visible = False
            grdListaOrdini.RootTable.Columns("VolumeSurg").FormatString = "#,##0.0000"
            grdListaOrdini.RootTable.Columns("VolumeSurg").TextAlignment = TextAlignment.Far
            grdListaOrdini.RootTable.Columns("VolumeNonS").FormatString = "#,##0.0000"
            grdListaOrdini.RootTable.Columns("VolumeNonS").TextAlignment = TextAlignment.Far
            grdListaOrdini.RootTable.Columns("Codice").Caption = "Numero Ordine"
            grdListaOrdini.FilterMode = FilterMode.Automatic
            grdListaOrdini.RootTable.SortKeys.Clear()
            ' Newest orders come first, and orders with the same date are ordered by
            ' CodiceGestionale, which is still usable as a sort key although its column is hidden.
            grdListaOrdini.RootTable.SortKeys.Add(grdListaOrdini.RootTable.Columns("Data"), Janus.Windows.GridEX.SortOrder.Descending)
            grdListaOrdini.RootTable.SortKeys.Add(grdListaOrdini.RootTable.Columns("CodiceGestionale"), Janus.Windows.GridEX.SortOrder.Ascending)
            grdListaOrdini.AutoSizeColumns()
            frmMain.MDBConnection.Close()
            ' The flag is cleared only after the connection is closed, so the detail load that
            ' follows can open the connection itself.
            blnInCaricamento = False
            'Adesso carichiamo le righe...
            caricaMovimentiOrdine()
            'Se una o più righe è stata già consegnata segnaliamola...
            segnalaRigheQuantitaZero()
        Catch ex As Exception
            ' If any step fails, including a missing column name, the user sees the message and
            ' the whole form is closed.
            MsgBox("Errore nel caricamento degli ordini. " & vbCrLf &
                   ex.Message, MsgBoxStyle.Critical, "Errore")
            Me.Close()
        End Try

    End Sub
    ''' <summary>
    ''' Paints a detail row red when nothing is left to deliver: Quantita 5 and QuantitaConsegnata 5
    ''' give 0, so the row turns red, while 5 and 3 give 2 and the row keeps its colour.
    ''' </summary>
    Private Sub segnalaRigheQuantitaZero()
        'Controlla se le quantita == 0 e segnala
        For i As Long = 0 To DataGridMovimentiOrdine.RowCount - 1
            ' An over-delivered row, such as 5 ordered and 6 delivered, gives -1 and is also
            ' marked by the <= test.
            If DataGridMovimentiOrdine.Rows(i).Cells("Quantita").Value - DataGridMovimentiOrdine.Rows(i).Cells("QuantitaConsegnata").Value <= 0 Then
                DataGridMovimentiOrdine.Rows(i).DefaultCellStyle.BackColor = Color.Red
            End If
        Next
    End Sub
    ''' <summary>
    ''' Loads the detail rows of the header currently selected in grdListaOrdini into the lower
    ''' grid, using the order's Codice as the query parameter.
    ''' </summary>
    Private Sub caricaMovimentiOrdine()
        Dim dataAdapter As SqlDataAdapter
        Dim tabella As DataTable
        Dim lngCodiceOrdine As Long


        If blnInCaricamento = True Then
            Exit Sub
        End If

        'Leggiamo il codice della testata selezionata
        dataAdapter = New SqlDataAdapter(frmMain.cmdLeggiMovimentiOrdine)
        tabella = New DataTable

        ' With an empty header list there is no current row, and the lower grid keeps whatever it
        ' showed before.
        If grdListaOrdini.GetRow Is Nothing Then
            Exit Sub
        Else
            lngCodiceOrdine = CInt(grdListaOrdini.GetValue("Codice"))
        End If

        frmMain.MDBConnection.Open()
        ' The parameter is set on the shared command object, so its value stays set until the next
        ' call.
        frmMain.cmdLeggiMovimentiOrdine.Parameters("@CodiceOrdine").Value = lngCodiceOrdine
        dataAdapter.Fill(tabella)
        DataGridMovimentiOrdine.DataSource = tabella
        frmMain.MDBConnection.Close()
        ' The key columns are hidden after binding because the grid creates its columns from the
        ' loaded table.
        DataGridMovimentiOrdine.Columns("Codice").Visible = False 'Solo il codice QT....
        DataGridMovimentiOrdine.Columns("CodiceHeaderOrdine").Visible = False 'Solo il codice QT....
        DataGridMovimentiOrdine.Columns("CodiceArticolo").Visible = False 'Solo il codice QT....
        DataGridMovimentiOrdine.Columns("Quantita").DefaultCellStyle.Format = "0.000"
        DataGridMovimentiOrdine.Columns("QuantitaConsegnata").DefaultCellStyle.Format = "0.000"
        ' The price format puts a euro sign in front with four decimals, for example 12.5 is shown
        ' as € 12.5000.
        DataGridMovimentiOrdine.Columns("Prezzo").DefaultCellStyle.Format = "€ 0.0000"

    End Sub

    Private Sub btnStampa_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStampa.Click
        Try
            Dim intCodiceOrdine As Long

            Me.Cursor = Cursors.WaitCursor

            'Controlliamo se abbiamo selezionato un ordine...
            If grdListaOrdini.GetRow Is Nothing Then
                MsgBox("Nessun Ordine selezionato !", MsgBoxStyle.Exclamation)
                Me.Cursor = Cursors.Default
                Exit Sub
            End If
            ' The report is started for the selected order's Codice, and any failure is shown with
            ' its inner exception's message when there is one.
            intCodiceOrdine = CInt(grdListaOrdini.GetValue("Codice"))


            'Iniziamo con l'azzeramento della stampa... ;-)
            Stampa = Nothing
            ' btnPropostaOrdine uses the same steps with a different type string as its second
            ' argument.
            Stampa.avvia(intCodiceOrdine, "LSOR")

            Me.Cursor = Cursors.Default
        Catch ex As Exception
            MsgBox("C'è stato un errore durante la stampa dell'ordine" & vbCrLf &
                   If(ex.InnerException IsNot Nothing, ex.InnerException.Message, ex.Message), MsgBoxStyle.Critical, "Errore in stampa")
        End Try

    End Sub

    Private Sub btnCancella_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancella.Click
        Dim intCodiceOrdine As Long

        'Recuperiamo il codice dell'ordine selezionato...
        If grdListaOrdini.GetRow Is Nothing Then
            MsgBox("Devi selezionare un Ordine!", MsgBoxStyle.Information)
            Exit Sub
        End If
        ' The code is read before asking for confirmation, so the order deleted is the one that
        ' was selected when the button was pressed.
        intCodiceOrdine = CInt(grdListaOrdini.GetValue("Codice"))

        'Prima di cancellare un ordine in definitiva... è sempre meglio controllare che sia proprio voluto! ;-)
        If MsgBox("Vuoi davvero eliminare l'ordine?" & vbCrLf &
                  "In questo modo elimini in modo definitivo l'ordine fatto dal cliente!",
                  MsgBoxStyle.YesNo, "ATTENZIONE!") = MsgBoxResult.Yes Then
            ' Only the header delete command is run here, with the order's Codice as its
            ' parameter.
            frmMain.MDBConnection.Open()
            frmMain.cmdCancellaHeaderOrdine.Parameters("@Codice").Value = intCodiceOrdine
            frmMain.cmdCancellaHeaderOrdine.ExecuteNonQuery()
            frmMain.MDBConnection.Close()
        End If

        ' The list is reloaded whether or not the user confirmed the delete.
        aggiornaDatagrid()
    End Sub

    Private Sub btnModifica_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnModifica.Click
        Dim intCodiceOrdine As Long
        'Recuperiamo il codice dell'ordine selezionato...
        If grdListaOrdini.GetRow Is Nothing Then
            MsgBox("Devi selezionare un Ordine!", MsgBoxStyle.Information)
            Exit Sub
        End If
        intCodiceOrdine = CInt(grdListaOrdini.GetValue("Codice"))

        'e richiamiamo il tutto per modificare il documento....
        frmOrdine.avvia(intCodiceOrdine, False)

    End Sub

    Private Sub btnAnnulla_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAnnulla.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' After the user sorts the detail grid, the red highlight is applied again to the rows in
    ''' their new order.
    ''' </summary>
    Private Sub DataGridMovimentiOrdine_Sorted(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGridMovimentiOrdine.Sorted
        segnalaRigheQuantitaZero()
    End Sub

    ''' <summary>
    ''' Unlike btnStampa, this handler has no Try block, so an error from the report is not caught
    ''' here.
    ''' </summary>
    Private Sub btnPropostaOrdine_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPropostaOrdine.Click
        Dim intCodiceOrdine As Long

        Me.Cursor = Cursors.WaitCursor

        'Controlliamo se abbiamo selezionato un ordine...
        If grdListaOrdini.GetRow Is Nothing Then
            MsgBox("Nessun Ordine selezionato !", MsgBoxStyle.Exclamation)
            Me.Cursor = Cursors.Default
            Exit Sub
        End If
        intCodiceOrdine = CInt(grdListaOrdini.GetValue("Codice"))


        'Iniziamo con l'azzeramento della stampa... ;-)
        Stampa = Nothing
        Stampa.avvia(intCodiceOrdine, "PROR")

        Me.Cursor = Cursors.Default
    End Sub
    Private Sub DataGridHeaderOrdine_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        caricaMovimentiOrdine()
        'Controlla se le quantita == 0 e segnala
        segnalaRigheQuantitaZero()
    End Sub
    Private Sub btnCreaDocumento_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCreaDocumento.Click
        Dim strCodiceOrdine As String
        Dim strCodiceCliente As String
        Dim intCodiceOrdine As Integer
        Dim intCodiceCliente As Integer

        'Recuperiamo il codice dell'ordine selezionato...
        If grdListaOrdini.GetRow Is Nothing Then
            MsgBox("Devi selezionare un Ordine!", MsgBoxStyle.Information)
            Exit Sub
        End If

        'Qui bisogna richiamare una finestra per selezionare tipo documento, causale e tipo di pagamento per cominciare...
        intCodiceOrdine = CInt(grdListaOrdini.GetValue("Codice"))
        strCodiceOrdine = CStr(intCodiceOrdine)
        intCodiceCliente = CInt(grdListaOrdini.GetValue("CodiceCliente"))
        strCodiceCliente = CStr(intCodiceCliente)

        'Fatto questo apriamo la finsetra di creazione del documento partendo dunque dai dettagli...
        frmCreaDocumentoDaOrdine.avvia(strCodiceOrdine, strCodiceCliente)

    End Sub

    ''' <summary>
    ''' Downloads the pending web orders as JSON, lets the user pick which to accept, and for each
    ''' accepted order with a customer and fully known articles inserts a header and its rows, then
    ''' sends a confirmation request for it.
    ''' </summary>
    Private Sub cmdImportaHTTP_Click(sender As Object, e As EventArgs) Handles cmdImportaHTTP.Click
        Dim theWebClient As New WebClient()
        Dim r As Stream
        Dim lettoreOrdini As StreamReader
        Dim strNumeroOrdine As String
        Dim strClienteNonCodificato As String
        Dim datiOrdini As Ordini
        Dim ordineJson As String
        Dim listOfordini As List(Of OrdineWebAPP)
        Dim thisOrdineWeb As OrdineWebAPP
        Dim theRigaOrdineWeb As OrdineWeb.RigaWeb
        Dim CodiceArticolo As String
        Dim decPrezzo As Decimal
        Dim intCodiceCliente As Integer
        Dim lngCodiceOrdine As Long
        Dim strLog As String = ""

        Try
            ' The first request reads the address stored in My.Settings.WSPath; the confirmation
            ' below reuses the same address with "&o=" and the order number added.
            r = theWebClient.OpenRead(My.Settings.WSPath)
            lettoreOrdini = New StreamReader(r)

            strClienteNonCodificato = ""
            listOfordini = New List(Of OrdineWebAPP)
            ordineJson = lettoreOrdini.ReadToEnd()
            lettoreOrdini.Close()
            ' The JSON root is read into the private Ordini class, whose list h holds the
            ' downloaded orders.
            datiOrdini = JsonConvert.DeserializeObject(ordineJson, GetType(Ordini))
            If datiOrdini.h.Count > 0 Then
                ' Only the orders returned by the confirmation window are processed, not the full
                ' downloaded list.
                listOfordini = frmConfermaOrdiniWeb.Apri(datiOrdini.h)
                ' Both connections stay open for the whole loop, and every exit path shown here
                ' closes both.
                frmMain.MDBConnection.Open()
                frmMain.MDBConnectionAssociaOrdine.Open()
                For Each thisOrdineWeb In listOfordini
                    ' Orders without a customer ID are skipped and collected in
                    ' strClienteNonCodificato for one message at the end.
                    If thisOrdineWeb.IDCliente IsNot Nothing Then
                        ' The log is reset for each order, so a warning lists only the unknown
                        ' articles of that order.
                        strLog = ""
                        'Prima di tutto controlliamo se ci sono degli articoli non codificati... se ci sono sarà proposta una segnalazione a video accettando un solo ordine web per volta...
                        'Facciamo valutare all'utente le magioni poi.... :-)
                        If controllaRigheOrdine(thisOrdineWeb, strLog) = True Then

                            ' Penso sia da prendere il codice Progressivo dell'ordine
                            ' perchè in caso di ordini dalla stessa ditta altrimenti
                            ' si sovrapponererebbero i movimenti unici, poi si dovrebbe
                            ' accertare che il numero dell'ordine sia ad annum e per
                            ' clientem altrimenti si sovrapponere le testate con la 
                            ' relativa perdita di dati.
                            ' Possiamo trattare la creazione degli ordini web come fatto di natura temporale
                            ' così facendo le testate ed i movimenti degli ordini
                            ' web saranno ben distiguibili per serie cronologica di
                            ' data cosa che invece non esite nei programmi di linea
                            ' in cui gli ordini sono riferito su serie numerica di 
                            ' appartenenza contata depositata in tabella.
                            ' Per ora sarà così
                            ' In uscita dovremmo valutare di mantenere lo stesso 
                            ' concetto nei confronti dei documenti da cliente in modo
                            ' che l'invio di ordini ed.i. correttamente processati
                            ' non creino confusione...

                            lngCodiceOrdine = frmMain.assegnaProgressivo("CodiceOrdine")
                            intCodiceCliente = CInt(thisOrdineWeb.IDCliente)
                            frmMain.cmdInserisciHeaderOrdine.Parameters("@Codice").Value = lngCodiceOrdine
                            frmMain.cmdInserisciHeaderOrdine.Parameters("@CodiceCliente").Value = intCodiceCliente
                            ' The web order's creation date is used both as the order date and as
                            ' the customer order date.
                            frmMain.cmdInserisciHeaderOrdine.Parameters("@Data").Value = thisOrdineWeb.dataCreazione
                            frmMain.cmdInserisciHeaderOrdine.Parameters("@Note").Value = "Ordine WEB numero: " & thisOrdineWeb.OrdineN
                            frmMain.cmdInserisciHeaderOrdine.Parameters("@NoteStampa").Value = ""
                            frmMain.cmdInserisciHeaderOrdine.Parameters("@RifOrdineCliente").Value = DBNull.Value
                            frmMain.cmdInserisciHeaderOrdine.Parameters("@DataOrdineCliente").Value = thisOrdineWeb.dataCreazione
                            frmMain.cmdInserisciHeaderOrdine.Parameters("@DataConsegnaCliente").Value = DBNull.Value
                            frmMain.cmdInserisciHeaderOrdine.Parameters("@VolumeNonS").Value = 0
                            frmMain.cmdInserisciHeaderOrdine.Parameters("@VolumeSurg").Value = 0
                            Try
                                ' A failed header insert stops the whole import: orders already
                                ' written stay saved, and the rest of the list is not processed.
                                frmMain.cmdInserisciHeaderOrdine.ExecuteNonQuery()
                            Catch ex As Exception
                                MsgBox("Errore durante la creazioen della testata per l'ordine " & thisOrdineWeb.OrdineN, MsgBoxStyle.Critical)
                                frmMain.MDBConnection.Close()
                                frmMain.MDBConnectionAssociaOrdine.Close()
                                Exit Sub
                            End Try
                            For Each theRigaOrdineWeb In thisOrdineWeb.righe
                                frmMain.cmdTrovaCodiceArticoloDaCodiceGestionale.Parameters("@CodiceGestionale").Value = theRigaOrdineWeb.codice
                                ' Each web article code is turned into the local article code;
                                ' controllaRigheOrdine has already checked that every code is
                                ' known.
                                CodiceArticolo = frmMain.cmdTrovaCodiceArticoloDaCodiceGestionale.ExecuteScalar
                                If CodiceArticolo IsNot Nothing Then
                                    ' The price is looked up from the local article code, the
                                    ' customer and the ordered quantity.
                                    decPrezzo = caricaPrezzo(CodiceArticolo, intCodiceCliente, theRigaOrdineWeb.qta)
                                    ' Each detail row gets its own progressive number, separate
                                    ' from the one used for the header.
                                    frmMain.cmdInserisciMovimentoOrdine.Parameters("@Codice").Value = frmMain.assegnaProgressivo("CodiceMovimentoOrdine")
                                    frmMain.cmdInserisciMovimentoOrdine.Parameters("@CodiceHeaderOrdine").Value = lngCodiceOrdine
                                    frmMain.cmdInserisciMovimentoOrdine.Parameters("@CodiceArticolo").Value = CodiceArticolo
                                    frmMain.cmdInserisciMovimentoOrdine.Parameters("@Quantita").Value = theRigaOrdineWeb.qta
                                    ' New rows start with nothing delivered, so they are not
                                    ' marked red by segnalaRigheQuantitaZero.
                                    frmMain.cmdInserisciMovimentoOrdine.Parameters("@QuantitaConsegnata").Value = 0
                                    frmMain.cmdInserisciMovimentoOrdine.Parameters("@Prezzo").Value = decPrezzo
                                End If
                                Try
                                    frmMain.cmdInserisciMovimentoOrdine.ExecuteNonQuery()
                                Catch ex As Exception
                                    MsgBox("Errore durante l'inseriemnto dei dati per l'articolo " & CodiceArticolo, MsgBoxStyle.Critical)
                                    frmMain.MDBConnection.Close()
                                    frmMain.MDBConnectionAssociaOrdine.Close()
                                    Exit Sub
                                End Try

                            Next
                            Try
                                ' The confirmation request is sent only after the header and all
                                ' its rows are written.
                                r = theWebClient.OpenRead(My.Settings.WSPath & "&o=" & thisOrdineWeb.OrdineN)
                                lettoreOrdini = New StreamReader(r)
                                ordineJson = lettoreOrdini.ReadToEnd()
                                lettoreOrdini.Close()
                                ' The reply is trimmed and upper-cased before the comparison, so
                                ' for order 123 a reply of "Ordine 123 eseguito." is accepted and
                                ' anything else is shown to the user.
                                If ordineJson.Trim.ToUpper <> "ORDINE " & thisOrdineWeb.OrdineN & " ESEGUITO." Then
                                    MsgBox("Attenzione! Nella conferma dell'avvenuta elaborazione dell'ordine: " & thisOrdineWeb.OrdineN & " il server ha risposto:" & ordineJson, MsgBoxStyle.Exclamation)
                                End If

                            Catch ex As Exception
                                ' A failed confirmation is only reported; the order already
                                ' written stays saved and the loop moves on to the next order.
                                MsgBox("Attenzione! C'è stato un errore durante la conferma di avvenuta registrazione dell'ordine: " & thisOrdineWeb.OrdineN, MsgBoxStyle.Critical)
                            End Try

                        Else
                            ' An order with unknown articles is not written at all; the message
                            ' lists the article codes gathered in strLog.
                            MsgBox("Attenzione l'ordine WEB numero '" & thisOrdineWeb.OrdineN & "' contiene articoli non presenti in anagrafica." & vbCrLf &
                                   "Controllare l'anagrafica articoli e ritentare con l'operazione:" & strLog, MsgBoxStyle.Exclamation)
                        End If

                    Else
                        ' Skipped order numbers are joined with commas, for example "12, 15, ".
                        strClienteNonCodificato = strClienteNonCodificato & thisOrdineWeb.OrdineN & ", "
                    End If
                Next
                frmMain.MDBConnection.Close()
                frmMain.MDBConnectionAssociaOrdine.Close()
                ' The list is reloaded after both connections are closed, because aggiornaDatagrid
                ' opens MDBConnection itself.
                Call aggiornaDatagrid()
                If strClienteNonCodificato <> "" Then
                    MsgBox("Ordini non importati per clienti non associati: " & vbCrLf & strClienteNonCodificato, MsgBoxStyle.Information, "Ordini non importati")
                End If
            Else
                MsgBox("Nessun ordine Web da processare.", MsgBoxStyle.Information)
            End If
        Catch ex As Exception
            ' Errors raised outside the inner Try blocks, such as a failed download or bad JSON,
            ' end here, and both connections are closed.
            MsgBox("Attenzione! C'è stato un errore durante il controllo degli ordini da processare!" & vbCrLf &
                   "Impossibile contattare il web server." & vbCrLf &
                   strLog & vbCrLf &
                   If(ex.InnerException IsNot Nothing, ex.InnerException.Message, ex.Message), MsgBoxStyle.Critical)
            frmMain.MDBConnection.Close()
            frmMain.MDBConnectionAssociaOrdine.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Returns True when every row's article code is found by the lookup command; otherwise it
    ''' appends the missing codes to strLog and returns False, for example " A1, B2, " for two
    ''' unknown codes.
    ''' </summary>
    Private Function controllaRigheOrdine(ByRef appOrdine As OrdineWebAPP, ByRef strLog As String) As Boolean
        'Per ogni giro ricorda di azzercare le variabili... ;-)
        Dim theRigaOrdineWeb As OrdineWeb.RigaWeb
        Dim strCodArticoli As String = ""

        'prima analizziamo le righe, poi inseriamo il contenuto della testata....
        For Each theRigaOrdineWeb In appOrdine.righe
            ' The lookup runs on the shared command, so MDBConnection must already be open when
            ' this function is called.
            frmMain.cmdTrovaCodiceArticoloDaCodiceGestionale.Parameters("@CodiceGestionale").Value = theRigaOrdineWeb.codice
            ' ExecuteScalar gives Nothing when the query returns no rows, which is what marks an
            ' article code as unknown.
            If frmMain.cmdTrovaCodiceArticoloDaCodiceGestionale.ExecuteScalar Is Nothing Then
                strCodArticoli = strCodArticoli & theRigaOrdineWeb.codice & ", "
            End If
        Next
        If strCodArticoli = "" Then
            'Tutti gli articoli sono codificati
            Return True
        Else
            'Alcuni articoli non sono codificati...
            strLog = strLog & " " & strCodArticoli
            Return False
        End If
    End Function
    ''' <summary>
    ''' Hands the price lookup to frmListino.caricaPrezzo with the fixed True argument and a local
    ''' decimal that starts at zero.
    ''' </summary>
    Private Function caricaPrezzo(ByVal CodiceArticolo As Long, ByVal CodiceCliente As Long, decQuantita As Decimal) As Decimal
        Dim decPrezzoUnivoco As Decimal = Nothing
        ' The string code from the import loop arrives here already converted to Long by the call.
        Return frmListino.caricaPrezzo(CodiceArticolo, CodiceCliente, True, decQuantita, decPrezzoUnivoco)
    End Function

    ''' <summary>
    ''' Each change of header selection reloads the detail rows and applies the red highlight again.
    ''' </summary>
    Private Sub grdListaOrdini_SelectionChanged(sender As Object, e As EventArgs) Handles grdListaOrdini.SelectionChanged
        caricaMovimentiOrdine()
        segnalaRigheQuantitaZero()
    End Sub

    Private Sub grdListaOrdini_FormattingRow(sender As Object, e As RowLoadEventArgs) Handles grdListaOrdini.FormattingRow

    End Sub

    ''' <summary>
    ''' The wait cursor is reset in Finally, so it goes back to normal even when the reload fails.
    ''' </summary>
    Private Sub btnAggiorna_Click(sender As Object, e As EventArgs) Handles btnAggiorna.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            aggiornaDatagrid()
        Catch ex As Exception

        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub
    ''' <summary>
    ''' Matches the root of the downloaded JSON, where the orders are listed under the key h.
    ''' </summary>
    Private Class Ordini
        Public h As List(Of OrdineWeb)
    End Class
End Class
