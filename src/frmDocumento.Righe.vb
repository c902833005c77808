' Edits one document's movement rows and header in this form and writes them through parameterized
' commands and connections shared on frmMain. Each row action first makes sure the document exists
' by calling aggiungiDocumento, then fills the matching frmMain command, runs it, and reloads the
' grid with aggiornaDataGrid. Editing a row takes two steps: btnModifica copies the selected grid
' row into the input fields, stores CodiceMovimentoDaAggiornare and puts the Confirm button in
' place of the Add button, and btnConfermaModifica writes the row back and swaps the buttons
' again. Salva either creates and prints a new document or updates the header of an existing one,
' then refreshes frmDocumenti and closes the form. The lot fields are filled by GetIDLotto and
' CaricaLotto, which read lots by code or by ID.
Partial Public Class frmDocumento
    Inherits System.Windows.Forms.Form


    Private Sub btnAggiungi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAggiungi.Click
        ' Set only when this handler opens the connection itself, so the Finally closes only a
        ' connection it opened and leaves an already open one as it found it.
        Dim closeConnection As Boolean = False
        Try

            ' And binds tighter than Or in VB, so this reads as (no customer and rdbBolla) or (no
            ' customer and rdbReso); the other document types may be saved without a customer.
            If cmbCodiceCliente.SelectedValue = Nothing And rdbBolla.Checked Or cmbCodiceCliente.SelectedValue = Nothing And rdbReso.Checked Then
                MsgBox("selezionare un cliente")
                Exit Sub
            End If

            'Se sono qui e il documento non è stato ancora creato, lo creo
            If Not DocumentoCreato Then
                ' aggiungiDocumento is expected to set DocumentoCreato; if it is still False
                ' afterwards, creating the header failed and no row is added.
                aggiungiDocumento()
                If Not DocumentoCreato Then Exit Sub
            End If

            Dim lngCodiceProgressivoMovimento As Long
            Dim curPrezzo As Decimal
            'aggiungo movimento
            If txtQuantita.Text <> "" Then
                ' Dots are turned into commas before conversion, so a typed 12.5 becomes 12,5; the
                ' quantity texts are passed to the command as strings, while the price is
                ' converted to Decimal here.
                txtQuantita.Text = Replace(txtQuantita.Text, ".", ",")
                txtQuantitaConfermata.Text = Replace(txtQuantitaConfermata.Text, ".", ",")
                txtPrezzo.Text = Replace(txtPrezzo.Text, ".", ",")
                If txtPrezzo.Text = "" Then
                    MsgBox("Devi prima inserire un prezzo!", MsgBoxStyle.Exclamation)
                    Exit Sub
                End If
                ' Runs only after the empty check above; text that is not a number still throws
                ' here and reaches the outer Catch, which logs it and rethrows.
                curPrezzo = CType(txtPrezzo.Text, Decimal)
            Else
                MsgBox("Devi prima inserire una quantità!", MsgBoxStyle.Exclamation)
                Exit Sub
            End If
            ' The movement key is taken from the progressive counter before the insert, so each
            ' added row gets a new code even when the insert later fails.
            lngCodiceProgressivoMovimento = frmMain.assegnaProgressivo("CodiceMovimentoDocumento")

            If frmMain.MDBConnectionInsMovDoc.State <> ConnectionState.Open Then
                closeConnection = True
                frmMain.MDBConnectionInsMovDoc.Open()
            End If

            frmMain.cmdInserisciMovimentoDocumento.Parameters("@Codice").Value = lngCodiceProgressivoMovimento
            ' CodiceDocumento links the row to the header that was created or loaded above.
            frmMain.cmdInserisciMovimentoDocumento.Parameters("@CodiceHeaderDocumento").Value = CodiceDocumento
            frmMain.cmdInserisciMovimentoDocumento.Parameters("@CodiceArticolo").Value = txtCodice.Text
            frmMain.cmdInserisciMovimentoDocumento.Parameters("@Quantita").Value = txtQuantita.Text
            If txtQuantitaConfermata.Text = "" Then
                ' An empty confirmed quantity is stored as a database null, not as zero.
                frmMain.cmdInserisciMovimentoDocumento.Parameters("@QuantitaConfermata").Value = Convert.DBNull
            Else
                frmMain.cmdInserisciMovimentoDocumento.Parameters("@QuantitaConfermata").Value = txtQuantitaConfermata.Text
            End If

            frmMain.cmdInserisciMovimentoDocumento.Parameters("@Prezzo").Value = curPrezzo
            ' A new row always starts with null Trasferito and Confermato flags.
            frmMain.cmdInserisciMovimentoDocumento.Parameters("@Trasferito").Value = Convert.DBNull
            frmMain.cmdInserisciMovimentoDocumento.Parameters("@Confermato").Value = Convert.DBNull
            'gestione lotto
            If txtIDLotto.Text <> "" Then frmMain.cmdInserisciMovimentoDocumento.Parameters("@Lotto").Value = txtLotto.Text Else frmMain.cmdInserisciMovimentoDocumento.Parameters("@Lotto").Value = DBNull.Value
            ' A failed insert is reported to the user and ends the handler without reaching the
            ' outer Catch, so it is neither logged nor rethrown; the input fields keep their
            ' values so they can be corrected.
            Try
                frmMain.cmdInserisciMovimentoDocumento.ExecuteNonQuery()
            Catch ex As Exception
                ' se il tentativo di connessione al databse fallisce, segnalo una eccezione
                MsgBox(ex.Message)
                MsgBox("Modifica i campi: alcuni non sono corretti")
                'ripristino connessione no transazione
                frmMain.MDBConnectionInsMovDoc.Close()
                ' Exit Sub still passes through the outer Finally.
                Exit Sub
            End Try

            ' Reloading the grid, clearing the fields and focusing the code box in this order
            ' readies the form for the next row.
            aggiornaDataGrid() ' visualizzo i movimenti cambiati
            pulisciCampi()
            txtCodiceGenerale.Focus()

        Catch ex As Exception
            frmMain.logger.Error("Errore nell'aggiunta dei movimenti al documento." + vbCrLf + ex.Message, ex)
            ' Errors that are not from the insert itself are logged and then rethrown wrapped with
            ' the same message, so the caller of the event sees them.
            Throw New Exception("Errore nell'aggiunta dei movimenti al documento.", ex)
        Finally
            If closeConnection Then
                frmMain.MDBConnectionInsMovDoc.Close()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' La funzione salva il documento 
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub Salva()

        ' se è un nuovo documento, non ancora creato da una riga (altrimenti la testata si
        ' aggiorna come per un documento esistente)
        If Modifica = False And DocumentoCreato = False Then

            ' Same customer rule as the row buttons: only the two customer-based document types
            ' need a customer.
            If cmbCodiceCliente.SelectedValue = Nothing And rdbBolla.Checked Or cmbCodiceCliente.SelectedValue = Nothing And rdbReso.Checked Then
                MsgBox("selezionare un cliente")
                Exit Sub
            End If

            'Se sono qui e il documento non è stato ancora creato, lo creo
            If DocumentoCreato = False Then
                ' A new document is created and printed only here, when no row has created it yet.
                aggiungiDocumento()
                If Not DocumentoCreato Then Exit Sub
                ' Printing follows creation straight away and happens only on this path; an
                ' existing document is not reprinted by Salva.
                StampaDaInterfaccia()
            End If

            frmDocumenti.aggiornaDatagrid() ' aggiorno il datagrid dei documenti nella form principale
            ' The form closes without running the header update below, since aggiungiDocumento has
            ' just written the header.
            Me.Close()
            Exit Sub


        Else


            'CodicheHeaderOrdine
            If txtRiferimentoOrdine.Text = "" Then
                ' An empty order reference is stored as null.
                frmMain.cmdModificaHeaderDocumento.Parameters("@CodiceHeaderOrdine").Value = Convert.DBNull
            Else
                frmMain.cmdModificaHeaderDocumento.Parameters("@CodiceHeaderOrdine").Value = txtRiferimentoOrdine.Text
            End If

            Dim TipoDocumento_ As String
            ' rdbDDTAttrezzature1 is saved with the same type code "BL" as rdbBolla; when neither
            ' the customer nor the return option is checked the type is "SC" and the customer is
            ' cleared to null.
            If rdbBolla.Checked = True Or rdbDDTAttrezzature1.Checked Then
                TipoDocumento_ = "BL"
                frmMain.cmdModificaHeaderDocumento.Parameters("@CodiceCliente").Value = cmbCodiceCliente.SelectedValue
            ElseIf rdbReso.Checked Then
                TipoDocumento_ = "RS"
                frmMain.cmdModificaHeaderDocumento.Parameters("@CodiceCliente").Value = cmbCodiceCliente.SelectedValue  'è il cliente senza la L davanti!
            Else
                TipoDocumento_ = "SC"
                frmMain.cmdModificaHeaderDocumento.Parameters("@CodiceCliente").Value = Convert.DBNull
            End If


            frmMain.cmdModificaHeaderDocumento.Parameters("@TipoDocumento").Value = TipoDocumento_
            ' Only the date part of the picker is kept for the document date, while the transport
            ' date below keeps the full value.
            frmMain.cmdModificaHeaderDocumento.Parameters("@Data").Value = txtData.Value.Date
            frmMain.cmdModificaHeaderDocumento.Parameters("@Note").Value = txtNote.Text
            frmMain.cmdModificaHeaderDocumento.Parameters("@NoteStampa").Value = txtNoteStampa.Text
            frmMain.cmdModificaHeaderDocumento.Parameters("@Codice").Value = CodiceDocumento       ' aggiorno l'id del documento da modificare
            ' Each optional lookup combo without a selection writes a database null instead of a
            ' value.
            If cmbTrasporto.SelectedValue IsNot Nothing Then
                frmMain.cmdModificaHeaderDocumento.Parameters("@IDTrasporto").Value = cmbTrasporto.SelectedValue
            Else
                frmMain.cmdModificaHeaderDocumento.Parameters("@IDTrasporto").Value = Convert.DBNull
            End If
            If cmbVettore.SelectedValue IsNot Nothing Then
                frmMain.cmdModificaHeaderDocumento.Parameters("@IDVettore").Value = cmbVettore.SelectedValue
            Else
                frmMain.cmdModificaHeaderDocumento.Parameters("@IDVettore").Value = Convert.DBNull
            End If
            If cmbPagamento.SelectedValue IsNot Nothing Then
                frmMain.cmdModificaHeaderDocumento.Parameters("@IDPagamento").Value = cmbPagamento.SelectedValue
            Else
                frmMain.cmdModificaHeaderDocumento.Parameters("@IDPagamento").Value = Convert.DBNull
            End If
            If cmbImballo.SelectedValue IsNot Nothing Then
                frmMain.cmdModificaHeaderDocumento.Parameters("@IDImballo").Value = cmbImballo.SelectedValue
            Else
                frmMain.cmdModificaHeaderDocumento.Parameters("@IDImballo").Value = Convert.DBNull
            End If
            If txtNumeroColli.Text = "" Then
                ' An empty package count is saved as 0; text that is not an integer throws in the
                ' conversion below.
                frmMain.cmdModificaHeaderDocumento.Parameters("@Colli").Value = 0
            Else
                frmMain.cmdModificaHeaderDocumento.Parameters("@Colli").Value = CType(txtNumeroColli.Text, Integer)
            End If

            frmMain.cmdModificaHeaderDocumento.Parameters("@DataTrasporto").Value = dtaDataTrasporto.Value
            If Not cmbFiliale.SelectedValue Is Nothing Then
                frmMain.cmdModificaHeaderDocumento.Parameters("@IDFiliale").Value = cmbFiliale.SelectedValue
            Else
                frmMain.cmdModificaHeaderDocumento.Parameters("@IDFiliale").Value = Convert.DBNull
            End If

            ' The connection is opened only after every parameter is set, so a conversion error
            ' above leaves it closed.
            frmMain.MDBConnection.Open()

            Try
                frmMain.cmdModificaHeaderDocumento.ExecuteNonQuery()
            Catch ex As Exception
                ' On failure the user is told, the error is logged, the connection is closed and
                ' the form stays open for correction.
                MsgBox("Modifica la testata dell'ordine: alcuni valori non sono corretti")
                MsgBox(ex.Message)
                frmMain.logger.Error("Modifica la testata dell'ordine: alcuni valori non sono corretti", ex)
                frmMain.MDBConnection.Close()
                Exit Sub
            End Try

            ' ImpostaDDTAttrezzature runs while the connection is still open and after the header
            ' update.
            ImpostaDDTAttrezzature(CodiceDocumento)
            frmMain.MDBConnection.Close()
            frmDocumenti.aggiornaDatagrid()

            ' When the document came from an order, it is linked to that order only after the
            ' header has been saved.
            If CreatodaOrdine <> "" Then
                ' Associo il documento all'ordine associato
                frmDocumenti.AssociaDocumento_Ordine(CodiceDocumento, CreatodaOrdine)
            End If

            Me.Close()

            ' When the form was opened from picking rows, focus goes back to the picking form.
            If Not righePicking Is Nothing Then
                frmRilevaPicking.Focus()
            End If


        End If

    End Sub


    Private Sub btnConfermaModifica_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnConfermaModifica.Click

        ' Same customer rule as in btnAggiungi_Click.
        If cmbCodiceCliente.SelectedValue = Nothing And rdbBolla.Checked Or cmbCodiceCliente.SelectedValue = Nothing And rdbReso.Checked Then
            MsgBox("selezionare un cliente")
            Exit Sub
        End If

        ' A missing header is created before confirming a row, as in btnAggiungi_Click.
        If DocumentoCreato = False Then
            aggiungiDocumento()
            If Not DocumentoCreato Then Exit Sub
        End If


        Try
            ' modifico il movimento
            Dim curPrezzo As Decimal
            If txtQuantita.Text <> "" Then
                ' The same dot-to-comma step as in btnAggiungi_Click; here an empty price is not
                ' checked first, so its conversion throws and lands in the Catch below.
                txtQuantita.Text = Replace(txtQuantita.Text, ".", ",")
                txtQuantitaConfermata.Text = Replace(txtQuantitaConfermata.Text, ".", ",")
                txtPrezzo.Text = Replace(txtPrezzo.Text, ".", ",")
                curPrezzo = CType(txtPrezzo.Text, Decimal)
            Else
                MsgBox("Devi prima inserire una quantità!", MsgBoxStyle.Exclamation)
                Exit Sub
            End If

            ' apro la connessione con il database con delle vere impostazioni transazionali
            frmMain.MDBConnection.Open()
            ' The update runs inside a ReadCommitted transaction that is committed only after
            ' ExecuteNonQuery succeeds.
            frmMain.TransactionReadCommitted = frmMain.MDBConnection.BeginTransaction(IsolationLevel.ReadCommitted)

            ' preparo il comando per la modifica
            frmMain.cmdModificaMovimentoDocumento.Parameters("@Codice").Value = CodiceMovimentoDaAggiornare
            ' CodiceMovimentoDaAggiornare was stored by btnModifica_Click when the row was loaded
            ' into the fields.
            frmMain.cmdModificaMovimentoDocumento.Parameters("@CodiceHeaderDocumento").Value = CodiceDocumento
            frmMain.cmdModificaMovimentoDocumento.Parameters("@CodiceArticolo").Value = txtCodice.Text
            frmMain.cmdModificaMovimentoDocumento.Parameters("@Quantita").Value = txtQuantita.Text
            If txtQuantitaConfermata.Text = "" Then
                frmMain.cmdModificaMovimentoDocumento.Parameters("@QuantitaConfermata").Value = Convert.DBNull
            Else
                txtQuantitaConfermata.Text = Replace(txtQuantitaConfermata.Text, ".", ",")
                frmMain.cmdModificaMovimentoDocumento.Parameters("@QuantitaConfermata").Value = txtQuantitaConfermata.Text
            End If
            frmMain.cmdModificaMovimentoDocumento.Parameters("@Prezzo").Value = curPrezzo
            ' Saving an edited row clears Trasferito and Confermato again.
            frmMain.cmdModificaMovimentoDocumento.Parameters("@Trasferito").Value = Convert.DBNull
            frmMain.cmdModificaMovimentoDocumento.Parameters("@Confermato").Value = Convert.DBNull
            'gestione lotto
            If txtIDLotto.Text <> "" Then frmMain.cmdModificaMovimentoDocumento.Parameters("@Lotto").Value = txtLotto.Text Else frmMain.cmdModificaMovimentoDocumento.Parameters("@Lotto").Value = DBNull.Value

            ' eseguo il comando sul database
            frmMain.cmdModificaMovimentoDocumento.Transaction = frmMain.TransactionReadCommitted
            frmMain.cmdModificaMovimentoDocumento.ExecuteNonQuery()

            ' confermo la transazione
            frmMain.TransactionReadCommitted.Commit()
        Catch ex As Exception
            ' se il tentativo di connessione al databse fallisce, segnalo una eccezione
            MsgBox(ex.Message)
            ' Any failure, from the price conversion to the commit, ends here: the connection is
            ' closed and the fields stay filled, so the edit can be retried.
            MsgBox("Modifica i campi: alcuni non sono corretti")
            'connessione non transazionale
            frmMain.MDBConnection.Close()
            Exit Sub
        End Try

        ' chiudo la connessione con il database
        frmMain.MDBConnection.Close()

        aggiornaDataGrid() ' visualizzo il movimento cambiato
        pulisciCampi()
        ' Restores the button layout that btnModifica_Click changed, so the next entry adds a new
        ' row.
        btnConfermaModifica.Visible = False
        btnAggiungi.Visible = True

        Exit Sub

    End Sub

    Private Sub btnStampa_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Stampa = Nothing
        Stampa.avvia(CodiceDocumento, "LSDC")

    End Sub

    Private Sub frmDocumento_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' Runs every time the form becomes active, so coming back to it maximizes it again and
        ' puts the cursor in the code box.
        WindowState = FormWindowState.Maximized
        txtCodiceGenerale.Focus()
    End Sub


    Private Sub frmDocumento_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The grid is filled when the form loads, so the rows of an existing document show at
        ' once.
        aggiornaDataGrid()
    End Sub

    ''' <summary>
    ''' Closes without saving the header; the document list is refreshed anyway so rows already
    ''' added from this form appear there.
    ''' </summary>
    Private Sub btnAnnulla_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAnnulla.Click
        ' aggiorno il datagrid dei documenti nella form principale
        frmDocumenti.aggiornaDatagrid()
        Me.Close()

        If Not righePicking Is Nothing Then
            frmRilevaPicking.Focus()
        End If

    End Sub


    Private Sub btnTogli_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTogli.Click

        Dim lngCodice As Long

        ' The input fields are cleared before the selection is checked, so a half-typed entry is
        ' lost even when no row is selected.
        pulisciCampi()
        txtCodiceGenerale.Focus()
        ' recupero il codice del movimento della riga selezionata del datagrid
        If Not DataGridArticoliOrdinati.CurrentRow Is Nothing Then
            ' The Codice column of the grid holds the movement key used by the delete command.
            lngCodice = DataGridArticoliOrdinati.CurrentRow.Cells.Item("Codice").Value
        Else
            MsgBox("Nessuna riga selezionata!")
            Exit Sub
        End If

        If MsgBox("Vuoi davvero togliere l'articolo dal documento?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            ' apro la connessione con il database 
            frmMain.MDBConnection.Open()

            ' The Finally closes the connection even when the delete fails; the error itself is
            ' not caught here.
            Try
                ' elimino la riga selezionata
                frmMain.cmdCancellaMovimentoDocumento.Parameters("@Codice").Value = lngCodice
                frmMain.cmdCancellaMovimentoDocumento.ExecuteNonQuery()
            Finally
                ' chiudo la connessione con il database
                frmMain.MDBConnection.Close()
            End Try


        End If

        ' The grid is reloaded whatever the answer to the question.
        aggiornaDataGrid() ' visualizzo la riga cancellata


    End Sub


    Private Sub btnModifica_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnModifica.Click

        ' Same customer rule as the other row buttons.
        If cmbCodiceCliente.SelectedValue = Nothing And rdbBolla.Checked Or cmbCodiceCliente.SelectedValue = Nothing And rdbReso.Checked Then
            MsgBox("selezionare un cliente")
            Exit Sub
        End If

        If DataGridArticoliOrdinati.CurrentRow Is Nothing Then
            MsgBox("Nessuna riga selezionata!")
            Exit Sub
        End If

        Dim IDArticolo As Long
        Dim IDLotto As Long
        IDArticolo = DataGridArticoliOrdinati.CurrentRow.Cells.Item("CodiceArticolo").Value   ' ID dell'articolo
        ' Keeps the key of the row being edited for btnConfermaModifica_Click_1.
        CodiceMovimentoDaAggiornare = DataGridArticoliOrdinati.CurrentRow.Cells.Item("Codice").Value
        txtQuantita.Text = DataGridArticoliOrdinati.CurrentRow.Cells.Item("Quantita").Value
        ' txtQtaPrecedente keeps the quantity as it was before the edit.
        txtQtaPrecedente.Text = DataGridArticoliOrdinati.CurrentRow.Cells.Item("Quantita").Value
        caricaDatiArticolo(IDArticolo, CType(txtQuantita.Text, Decimal))
        ' The DBNull test comes first, so the empty-string comparison below sees only a non-null
        ' value.
        If DataGridArticoliOrdinati.CurrentRow.Cells.Item("Lotto").Value Is Convert.DBNull Then
            txtLotto.Text = ""
            txtIDLotto.Text = ""
        ElseIf DataGridArticoliOrdinati.CurrentRow.Cells.Item("Lotto").Value = "" Then
            txtLotto.Text = ""
            txtIDLotto.Text = ""
        Else
            ' The article code is read from txtCodice after caricaDatiArticolo has run; GetIDLotto
            ' returns -1 both when no lot matches and when the lookup fails.
            IDLotto = GetIDLotto(CLng(txtCodice.Text), DataGridArticoliOrdinati.CurrentRow.Cells.Item("Lotto").Value)
            If IDLotto = -1 Then
                txtLotto.Text = ""
                txtIDLotto.Text = ""
                MsgBox("Impossibile caricare i dati del lotto di riferimento (" & CStr(DataGridArticoliOrdinati.CurrentRow.Cells.Item("Lotto").Value) & ")", MsgBoxStyle.Critical, "Errore dati nel lotto")
            Else
                CaricaLotto(IDLotto)
            End If

        End If

        btnAggiungi.Visible = False
        ' The Confirm button takes the Add button's place until the edit is confirmed.
        btnConfermaModifica.Location = btnAggiungi.Location
        btnConfermaModifica.Visible = True

    End Sub

    ''' <summary>
    ''' Looks up a lot's ID by article and lot code and returns the ID of the first row read, or -1
    ''' when no row matches or any error occurs.
    ''' </summary>
    Private Function GetIDLotto(ByVal lngCodiceArticolo As Long, ByVal strCodiceLotto As String) As Long
        Try
            frmMain.MDBConnection.Open()

            ' imposto ,leggo lotto i parametri di leggi lotto
            frmMain.cmdLeggiLotto.Parameters("@Lotto").Value = strCodiceLotto
            frmMain.cmdLeggiLotto.Parameters("@IDArticolo").Value = lngCodiceArticolo

            Dim dtrLetto As SqlClient.SqlDataReader = frmMain.cmdLeggiLotto.ExecuteReader
            If dtrLetto.Read Then
                ' Return inside the Try still runs the Finally, so the connection is closed before
                ' the caller gets the ID.
                Return CLng(dtrLetto("ID"))
            Else
                Return -1
            End If
        Catch exp As Exception
            ' After an error the function returns -1, the same as when no lot is found.
            MsgBox("Impossibile caricare i dati del lotto di riferimento" & vbCrLf & exp.Message, MsgBoxStyle.Critical, "Errore dati nel lotto")
            Return -1
        Finally
            ' Errors while closing are ignored, so a failed Close cannot replace the value already
            ' returned.
            Try
                frmMain.MDBConnection.Close()
            Catch exp As Exception
                'non fare niente
            End Try
        End Try

    End Function

    ''' <summary>
    ''' Fills the lot fields from a lot ID and, when the article code box is empty, loads that lot's
    ''' article as well; if no row matches, the fields are left as they were.
    ''' </summary>
    Private Sub CaricaLotto(ByVal lngIDLotto As Long)

        ' Cerco il lotto a partire dall'ID
        Try
            frmMain.MDBConnection.Open()

            ' imposto , leggo il lotto i parametri di leggi lotto
            frmMain.cmdLeggiLottoFromID.Parameters("@IDLotto").Value = lngIDLotto

            Dim dtrLetto As SqlClient.SqlDataReader = frmMain.cmdLeggiLottoFromID.ExecuteReader
            If dtrLetto.Read Then
                ' txtIDLotto gets the ID that was asked for, while txtLotto gets the lot code read
                ' back from the database.
                txtIDLotto.Text = CStr(lngIDLotto)
                txtLotto.Text = CStr(dtrLetto("Lotto"))
                Dim lngCodiceArticolo As Long = CLng(dtrLetto("CodArt"))

                ' The reader and the connection are closed before caricaDatiArticolo runs, so that
                ' call starts with the shared connection closed.
                dtrLetto.Close()
                frmMain.MDBConnection.Close()

                ' Se serve, carico i dati dell'articolo
                If txtCodiceGenerale.Text = "" Then
                    ' With no quantity entered the article is loaded for a quantity of 0;
                    ' otherwise for the quantity typed, for example 3 for "3".
                    If txtQuantita.Text = "" Then
                        caricaDatiArticolo(lngCodiceArticolo, 0)
                    Else
                        caricaDatiArticolo(lngCodiceArticolo, CType(txtQuantita.Text, Decimal))
                    End If
                End If
            End If

        Catch exp As Exception
            MsgBox("Impossibile caricare i dati del lotto di riferimento" & vbCrLf & exp.Message, MsgBoxStyle.Critical, "Errore dati nel lotto")
        Finally
            Try
                ' Closing again covers the paths that leave before the close above, such as no row
                ' found or an error; an error here is ignored.
                frmMain.MDBConnection.Close()
            Catch exp As Exception
                'non fare niente
            End Try
        End Try

    End Sub

End Class
