' Drives a form for a sales document made of a header and movement lines. `avvia` is the entry
' point: it either reserves a new code or loads an existing header, fills the combos, refreshes
' the line grid and then opens the form modally. A new document's header is written only when the
' first line is confirmed: `btnConfermaModifica_Click` calls `aggiungiDocumento` while
' `DocumentoCreato` is False, then updates the line inside a transaction. Every method shares
' `frmMain.MDBConnection`, and most of them open and close it themselves, so each expects it to be
' closed on entry. `CaricaComboFiliale` is the exception, since it only closes the connection if
' it opened it.
Partial Public Class frmDocumento
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Sets up the form for a new document (`nuovo` True, `Codice` ignored) or an existing one
    ''' (`Codice` is its header code), then blocks in `ShowDialog` until the user closes the form.
    ''' The picking rows and the originating order are saved in fields before anything else, so the
    ''' rest of the form can use them.
    ''' </summary>
    Public Sub avvia(ByVal Codice As Long, ByVal nuovo As Boolean, Optional righePicking As List(Of frmRilevaPicking.picking) = Nothing, Optional ByVal CreatoDaOrdine As String = "")
        'guardo se devo fare vedere il bottone per il ripristino del picking (mi devo portare dietro questa scelta con una variabile dichiarata appositamente)
        If righePicking IsNot Nothing Then
            ' The reload-picking button is shown only when picking rows were passed in. `Nothing`
            ' hides it.
            btnRicaricaPicking.Visible = True
        Else
            btnRicaricaPicking.Visible = False
        End If
        Me.righePicking = righePicking
        Me.CreatodaOrdine = CreatoDaOrdine

        ' The lookup combos are bound before any branch assigns `SelectedValue` to them. Otherwise
        ' the header values read below would have no list to match against.
        CaricaComboAltro()

        ' This clears only the line-entry fields, not the header fields.
        pulisciCampi()
        Dim rsLeggiHeaderDocumento As SqlClient.SqlDataReader

        If nuovo Then
            DocumentoCreato = False
            Modifica = False

            ' A new document gets its code from the shared progressive counter before any header
            ' row exists. If the form is closed without confirming a line, the code is consumed
            ' but no header is written.
            CodiceDocumento = frmMain.assegnaProgressivo("CodiceDocumento")
            txtCodiceDocumento.Text = CodiceDocumento
            ' The connection is opened only around the customer table fill. It is closed again
            ' before `aggiornaDataGrid`, which opens it itself and would fail on an already open
            ' connection.
            frmMain.MDBConnection.Open()
            txtData.Value = Now
            txtNote.Text = ""
            txtNoteStampa.Text = ""
            Dim TabellaLoad As New SqlClient.SqlDataAdapter(frmMain.cmdLeggiClienti)
            Dim TabellaOUT As New DataTable
            TabellaLoad.Fill(TabellaOUT)
            cmbCodiceCliente.DisplayMember = "RagioneSociale"
            cmbCodiceCliente.ValueMember = "Codice"
            cmbCodiceCliente.DataSource = TabellaOUT

            frmMain.MDBConnection.Close()
            ' For a new code the grid query finds no movements yet, so the grid starts empty.
            aggiornaDataGrid()
            ' A new document defaults to receipt mode, which has no customer, so the customer
            ' combo and picker stay disabled until another type is chosen.
            rdbScontrino.Checked = True
            cmbCodiceCliente.Enabled = False
            btnSceltaCliente.Enabled = False
            rdbBolla.Enabled = True
            rdbScontrino.Enabled = True
            rdbReso.Enabled = True
            txtData.Enabled = True
            txtDDTAttrezzature.Text = ""

            'impostazione dei parametri di testata provenienti dal default del fornitore
            'visto che non ho ancora un campo nella tabella dei clienti che mi riferisce il default, non lo tratto
            cmbPagamento.SelectedValue = Nothing
            cmbVettore.SelectedValue = Nothing
            cmbTrasporto.SelectedValue = Nothing
            cmbImballo.SelectedValue = Nothing
            txtNumeroColli.Text = ""
            ' The transport date starts out equal to the document date.
            dtaDataTrasporto.Value = txtData.Value

            cmbFiliale.SelectedValue = Nothing

            ' `ShowDialog` returns only when the form closes. Everything after it runs once the
            ' user is done.
            Me.ShowDialog()
        Else
            ' An existing document already has a header row, so confirming a line skips
            ' `aggiungiDocumento` and only updates movements.
            DocumentoCreato = True
            Modifica = True
            ' The connection stays open from here until the header reader is closed below. The
            ' reader needs an open connection for every field access.
            frmMain.MDBConnection.Open()
            CodiceDocumento = Codice
            txtCodiceDocumento.Text = Codice
            Dim TabellaLoad As New SqlClient.SqlDataAdapter(frmMain.cmdLeggiClienti)
            Dim TabellaOUT As New DataTable
            TabellaLoad.Fill(TabellaOUT)
            cmbCodiceCliente.DisplayMember = "RagioneSociale"
            cmbCodiceCliente.ValueMember = "Codice"
            cmbCodiceCliente.DataSource = TabellaOUT

            ' Only the display and value member names are set for the branch combo here; no data
            ' source is assigned in this method. Whether `IDFiliale` can be selected below depends
            ' on what the combo is already bound to.
            Me.cmbFiliale.DisplayMember = "Descrizione"
            Me.cmbFiliale.ValueMember = "IDFiliale"

            'recupero l'header del documento da caricare e lo metto nei giusti campi
            frmMain.cmdLeggiHeaderDocumento.Parameters("@Codice").Value = Codice
            rsLeggiHeaderDocumento = frmMain.cmdLeggiHeaderDocumento.ExecuteReader
            ' If no header row matches `Codice`, every header field keeps whatever it held before
            ' and the method goes on to lock the controls.
            If rsLeggiHeaderDocumento.Read Then
                txtData.Value = rsLeggiHeaderDocumento("Data")
                If rsLeggiHeaderDocumento("Note") IsNot Convert.DBNull Then
                    txtNote.Text = rsLeggiHeaderDocumento("Note")
                Else
                    txtNote.Text = ""
                End If
                If rsLeggiHeaderDocumento("NoteStampa") IsNot Convert.DBNull Then
                    txtNoteStampa.Text = rsLeggiHeaderDocumento("NoteStampa")
                Else
                    txtNoteStampa.Text = ""
                End If
                If rsLeggiHeaderDocumento("CodiceHeaderOrdine") IsNot Convert.DBNull Then
                    txtRiferimentoOrdine.Text = rsLeggiHeaderDocumento("CodiceHeaderOrdine")
                Else
                    txtRiferimentoOrdine.Text = ""
                End If
                ' The stored type picks the radio button: "BL" means delivery note and "RS" means
                ' return, and both carry a customer. Any other value is shown as a receipt with no
                ' customer selected.
                If rsLeggiHeaderDocumento("TipoDocumento") = "BL" Then
                    rdbBolla.Checked = True
                    cmbCodiceCliente.Enabled = True
                    btnSceltaCliente.Enabled = True
                    cmbCodiceCliente.SelectedValue = rsLeggiHeaderDocumento("CodiceCliente")
                    ' `RecuperaNumeroDDT` fills `txtDDTAttrezzature` for delivery notes. A
                    ' non-empty result switches the form to the equipment-DDT option and reveals
                    ' the number box.
                    RecuperaNumeroDDT(CInt(Codice))
                    If txtDDTAttrezzature.Text <> "" Then
                        rdbDDTAttrezzature1.Checked = True
                        txtDDTAttrezzature.Visible = True
                    End If
                ElseIf rsLeggiHeaderDocumento("TipoDocumento") = "RS" Then
                    rdbReso.Checked = True
                    cmbCodiceCliente.Enabled = True
                    btnSceltaCliente.Enabled = True
                    cmbCodiceCliente.SelectedValue = rsLeggiHeaderDocumento("CodiceCliente")
                Else
                    rdbScontrino.Checked = True
                    cmbCodiceCliente.SelectedIndex = -1
                    cmbCodiceCliente.Enabled = False
                    btnSceltaCliente.Enabled = False
                End If

                'faccio la stessa cosa per tutti gli altri 
                If rsLeggiHeaderDocumento("IDPagamento") IsNot Convert.DBNull Then
                    Try
                        cmbPagamento.SelectedValue = rsLeggiHeaderDocumento("IDPagamento")
                    Catch ex As Exception
                        cmbPagamento.SelectedValue = Nothing
                    End Try
                Else
                    cmbPagamento.SelectedValue = Nothing
                End If


                If rsLeggiHeaderDocumento("IDVettore") IsNot Convert.DBNull Then
                    Try
                        cmbVettore.SelectedValue = rsLeggiHeaderDocumento("IDVettore")
                    Catch ex As Exception
                        cmbVettore.SelectedValue = Nothing
                    End Try
                Else
                    cmbVettore.SelectedValue = Nothing
                End If

                If rsLeggiHeaderDocumento("IDTrasporto") IsNot Convert.DBNull Then
                    Try
                        cmbTrasporto.SelectedValue = rsLeggiHeaderDocumento("IDTrasporto")
                    Catch ex As Exception
                        cmbTrasporto.SelectedValue = Nothing
                    End Try
                Else
                    cmbTrasporto.SelectedValue = Nothing
                End If

                If rsLeggiHeaderDocumento("IDImballo") IsNot Convert.DBNull Then
                    Try
                        cmbImballo.SelectedValue = rsLeggiHeaderDocumento("IDImballo")
                    Catch ex As Exception
                        cmbImballo.SelectedValue = Nothing
                    End Try
                Else
                    cmbImballo.SelectedValue = Nothing
                End If

                ' The package count read here is only temporary. `aggiornaDataGrid`, called after
                ' the reader closes, overwrites `txtNumeroColli` with the total from
                ' `CalcolaImballiTotali`.
                If rsLeggiHeaderDocumento("Colli") IsNot Convert.DBNull Then
                    Try
                        txtNumeroColli.Text = rsLeggiHeaderDocumento("Colli")
                    Catch ex As Exception
                        txtNumeroColli.Text = ""
                    End Try
                Else
                    txtNumeroColli.Text = ""
                End If


                ' With no stored transport date, or one the picker rejects, the document date is
                ' used instead.
                If rsLeggiHeaderDocumento("DataTrasporto") IsNot Convert.DBNull Then
                    Try
                        dtaDataTrasporto.Value = rsLeggiHeaderDocumento("DataTrasporto")
                    Catch ex As Exception
                        dtaDataTrasporto.Value = txtData.Value
                    End Try
                Else
                    dtaDataTrasporto.Value = txtData.Value
                End If

                If rsLeggiHeaderDocumento("IDFiliale") IsNot Convert.DBNull Then
                    Try
                        cmbFiliale.SelectedValue = rsLeggiHeaderDocumento("IDFiliale")
                    Catch ex As Exception
                        cmbFiliale.SelectedValue = Nothing
                    End Try
                Else
                    cmbFiliale.SelectedValue = Nothing
                End If
            End If

            ' The reader must be closed before the connection. `aggiornaDataGrid` then reopens the
            ' connection for its own query.
            rsLeggiHeaderDocumento.Close()
            frmMain.MDBConnection.Close()
            ' Once a document exists, its type and customer are locked; only the date stays
            ' editable. `aggiungiDocumento` locks the same controls after creating a header.
            rdbBolla.Enabled = False
            rdbScontrino.Enabled = False
            rdbReso.Enabled = False
            cmbCodiceCliente.Enabled = False
            btnSceltaCliente.Enabled = False
            txtData.Enabled = True

            aggiornaDataGrid()
            Me.ShowDialog()
        End If

    End Sub

    ''' <summary>
    ''' Binds the transport-type, carrier, payment and packaging combos from one
    ''' `DesvarTableAdapter`. Each starts with no selection, so a new document leaves these fields
    ''' empty unless the user picks one.
    ''' </summary>
    Private Sub CaricaComboAltro()
        Dim dbTableAdapter As New dbZalsarexTableAdapters.DesvarTableAdapter

        Me.cmbTrasporto.DataSource = dbTableAdapter.GetTipoTrasporto
        Me.cmbTrasporto.SelectedValue = Nothing

        Me.cmbVettore.DataSource = dbTableAdapter.GetVettoreTrasporto
        Me.cmbVettore.SelectedValue = Nothing

        Me.cmbPagamento.DataSource = dbTableAdapter.GetPagamento
        Me.cmbPagamento.SelectedValue = Nothing

        Me.cmbImballo.DataSource = dbTableAdapter.GetImballo
        Me.cmbImballo.SelectedValue = Nothing

    End Sub

    ''' <summary>
    ''' Fills the branch combo for a customer and preselects its default branch. If the customer has
    ''' a parent (`Padre`), the list comes from the parent's branches. For example, customer 57 with
    ''' parent 12 lists the branches of 12. A missing default, or `blnReimpostaFilialeDefault` True,
    ''' makes the user choose one, and the choice is saved on the customer.
    ''' </summary>
    Private Sub CaricaComboFiliale(ByVal intIDCliente As Integer, ByVal blnReimpostaFilialeDefault As Boolean)
        Dim flagChiudiConessione As Boolean = False
        Dim dba As New dbZalsarexTableAdapters.FilialeTableAdapter
        Dim rstCliente As SqlClient.SqlDataReader
        Dim intCodicePadre As Integer
        Dim FilialeSelezionata As String = Nothing

        Try
            ' The connection is opened only if it is not already open, and the flag records that.
            ' The `Finally` block then closes it only in that case, so a caller that already holds
            ' it open keeps it open.
            If frmMain.MDBConnection.State <> ConnectionState.Open Then
                frmMain.MDBConnection.Open()
                flagChiudiConessione = True
            End If

            'leggo il codice padre
            intCodicePadre = intIDCliente
            frmMain.cmdLeggiCliente.Parameters("@Codice").Value = intIDCliente
            rstCliente = frmMain.cmdLeggiCliente.ExecuteReader

            If rstCliente.Read Then
                If rstCliente("Padre") IsNot DBNull.Value Then
                    'se la filiale è una filale, allora cerco la filiale di default della filial
                    intCodicePadre = rstCliente("Padre")
                    ' A customer with a parent must end up with a default branch. If it has none,
                    ' or a reset is requested, the user is warned and asked to pick one.
                    If rstCliente("FilialeDefault") Is DBNull.Value Or blnReimpostaFilialeDefault Then
                        'è necessario impostare il campo
                        'avviso ed apro il dialog per la scelta della filiale di default
                        MsgBox("Verrà richiesto di impostare la filiale di defult per il cliente selezionato!", MsgBoxStyle.Information, "Imposta Filiale")

                        Dim frmGetFiliale As New frmScegliFiliale
                        frmGetFiliale.avvia(intCodicePadre)

                        ' If the picker returns `Nothing`, nothing is saved and
                        ' `FilialeSelezionata` stays `Nothing`, so the combo ends up with no
                        ' selection.
                        If frmGetFiliale.CodiceFiliale IsNot Nothing Then
                            'memorizzo la filiale di default
                            frmMain.cmdImpostaFilialeCliente.Parameters("@Codice").Value = intIDCliente
                            frmMain.cmdImpostaFilialeCliente.Parameters("@FilialeDefault").Value = frmGetFiliale.CodiceFiliale
                            frmMain.cmdImpostaFilialeCliente.ExecuteNonQuery()

                            FilialeSelezionata = frmGetFiliale.CodiceFiliale
                        End If
                    Else
                        FilialeSelezionata = rstCliente("FilialeDefault")
                    End If
                Else
                    ' A customer without a parent is never prompted; its stored default is used
                    ' only if present.
                    If rstCliente("FilialeDefault") IsNot DBNull.Value Then
                        FilialeSelezionata = rstCliente("FilialeDefault")
                    End If
                End If
            End If
            ' The reader is closed before the combo is rebound.
            rstCliente.Close()


            ' Clearing the members and data source first drops any previous binding, so the new
            ' `ValueMember` applies cleanly to the new list.
            cmbFiliale.DisplayMember = Nothing
            cmbFiliale.ValueMember = Nothing
            cmbFiliale.DataSource = Nothing

            cmbFiliale.DisplayMember = "Descrizione"
            cmbFiliale.ValueMember = "IDFiliale"
            ' The list is always the branches of `intCodicePadre`, meaning the parent when one
            ' exists and otherwise the customer itself.
            Dim tabellaFiliali As List(Of dbZalsarex.FilialeRow) = dba.GetFilialiDaCliente(intCodicePadre).ToList()
            cmbFiliale.DataSource = tabellaFiliali

            'imposto la filiale di default
            cmbFiliale.SelectedValue = FilialeSelezionata

        Catch ex As Exception
            ' Any failure is shown to the user and logged with the exception. The combo may then
            ' be left half-bound.
            MsgBox("Errore nella selezione delle filiali")
            frmMain.logger.Error("Errore nella selezione delle filiali", ex)
        Finally
            If flagChiudiConessione Then
                Try
                    ' Errors while closing are swallowed so they cannot hide the original outcome.
                    frmMain.MDBConnection.Close()
                Catch ex2 As Exception

                End Try
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Clears the line-entry fields after a line is saved or when a document opens, and resets the
    ''' price box colour to white.
    ''' </summary>
    Private Sub pulisciCampi()
        txtCodiceGenerale.Text = ""
        txtDescrizione.Text = ""
        txtQuantita.Text = ""
        txtPrezzo.Text = ""
        txtPrezzo.BackColor = Color.White
        txtQuantitaConfermata.Text = ""
        txtCodice.Text = ""
        txtUnitaMisura.Text = ""
        txtPeso.Text = ""
        txtLotto.Text = ""
    End Sub

    ''' <summary>
    ''' Reloads the movement lines of `CodiceDocumento` into the grid, hides the key and flag
    ''' columns, and sets the package count from the stored packaging total. This method opens the
    ''' connection itself, so callers must have closed it first.
    ''' </summary>
    Public Sub aggiornaDataGrid()
        Dim TabellaLoad As New SqlClient.SqlDataAdapter(frmMain.cmdLeggiMovimentiDocumento)
        Dim TabellaOUT As New DataTable

        frmMain.MDBConnection.Open()
        frmMain.cmdLeggiMovimentiDocumento.Parameters("@CodiceDocumento").Value = CodiceDocumento
        TabellaLoad.Fill(TabellaOUT)
        DataGridArticoliOrdinati.DataSource = TabellaOUT
        DataGridArticoliOrdinati.Refresh()
        frmMain.MDBConnection.Close()
        ' Columns are looked up by name. Each name must be a column returned by the movements
        ' query, or the lookup yields `Nothing` and setting `Visible` throws.
        DataGridArticoliOrdinati.Columns("Codice").Visible = False
        DataGridArticoliOrdinati.Columns("CodiceHeaderDocumento").Visible = False
        DataGridArticoliOrdinati.Columns("CodiceArticolo").Visible = False
        DataGridArticoliOrdinati.Columns("Trasferito").Visible = False
        DataGridArticoliOrdinati.Columns("Confermato").Visible = False

        ' `Convert.ToInt32` rounds a fractional total to the nearest integer, with halves going to
        ' the even neighbour: 2.5 becomes 2 and 3.5 becomes 4.
        txtNumeroColli.Text = Convert.ToInt32(CalcolaImballiTotali(CInt(CodiceDocumento)))
    End Sub

    ''' <summary>
    ''' Inserts the header row for a new document from the current form values. On success it sets
    ''' `DocumentoCreato` and locks the type and customer. On any failure it shows a message and
    ''' leaves `DocumentoCreato` False, which `btnConfermaModifica_Click` checks before going on.
    ''' </summary>
    Private Sub aggiungiDocumento()
        Dim TipoDocumento As String

        'se il documento è nuovo faccio le seguenti query
        frmMain.MDBConnection.Open()
        Try
        frmMain.cmdInserisciHeaderDocumento.Parameters("@Codice").Value = CodiceDocumento
        frmMain.cmdInserisciHeaderDocumento.Parameters("@CodiceHeaderDocumento").Value = Convert.DBNull
        ' Both the delivery-note and equipment-DDT options are stored as "BL" with the chosen
        ' customer. Return is "RS". Anything else is "SC" with a DBNull customer.
        If rdbBolla.Checked Or rdbDDTAttrezzature1.Checked Then
            TipoDocumento = "BL"
            frmMain.cmdInserisciHeaderDocumento.Parameters("@CodiceCliente").Value = cmbCodiceCliente.SelectedValue
        ElseIf rdbReso.Checked Then
            TipoDocumento = "RS"
            frmMain.cmdInserisciHeaderDocumento.Parameters("@CodiceCliente").Value = cmbCodiceCliente.SelectedValue
        Else
            TipoDocumento = "SC"
            frmMain.cmdInserisciHeaderDocumento.Parameters("@CodiceCliente").Value = Convert.DBNull
        End If


        frmMain.cmdInserisciHeaderDocumento.Parameters("@TipoDocumento").Value = TipoDocumento
        ' Only the date part is stored, so the time picked up from `Now` when the form opened is
        ' dropped.
        frmMain.cmdInserisciHeaderDocumento.Parameters("@Data").Value = txtData.Value.Date
        frmMain.cmdInserisciHeaderDocumento.Parameters("@Note").Value = txtNote.Text
        frmMain.cmdInserisciHeaderDocumento.Parameters("@NoteStampa").Value = txtNoteStampa.Text
        frmMain.cmdInserisciHeaderDocumento.Parameters("@InfoPicking").Value = ""
        ' A combo with no selection returns `Nothing`, which is sent as DBNull so the column stays
        ' empty.
        If cmbTrasporto.SelectedValue IsNot Nothing Then
            frmMain.cmdInserisciHeaderDocumento.Parameters("@IDTrasporto").Value = cmbTrasporto.SelectedValue
        Else
            frmMain.cmdInserisciHeaderDocumento.Parameters("@IDTrasporto").Value = Convert.DBNull
        End If
        If cmbVettore.SelectedValue IsNot Nothing Then
            frmMain.cmdInserisciHeaderDocumento.Parameters("@IDVettore").Value = cmbVettore.SelectedValue
        Else
            frmMain.cmdInserisciHeaderDocumento.Parameters("@IDVettore").Value = Convert.DBNull
        End If

        If cmbPagamento.SelectedValue IsNot Nothing Then
            frmMain.cmdInserisciHeaderDocumento.Parameters("@IDPagamento").Value = cmbPagamento.SelectedValue
        Else
            frmMain.cmdInserisciHeaderDocumento.Parameters("@IDPagamento").Value = Convert.DBNull
        End If

        If cmbImballo.SelectedValue IsNot Nothing Then
            frmMain.cmdInserisciHeaderDocumento.Parameters("@IDImballo").Value = cmbImballo.SelectedValue
        Else
            frmMain.cmdInserisciHeaderDocumento.Parameters("@IDImballo").Value = Convert.DBNull
        End If

        ' A blank package count is saved as 0. Non-numeric text makes `CInt` throw, and the
        ' `Catch` below turns that into the "check the fields" message.
        If txtNumeroColli.Text = "" Then
            frmMain.cmdInserisciHeaderDocumento.Parameters("@Colli").Value = 0
        Else
            frmMain.cmdInserisciHeaderDocumento.Parameters("@Colli").Value = CInt(txtNumeroColli.Text)
        End If

        frmMain.cmdInserisciHeaderDocumento.Parameters("@DataTrasporto").Value = dtaDataTrasporto.Value

        If cmbFiliale.SelectedValue IsNot Nothing Then
            frmMain.cmdInserisciHeaderDocumento.Parameters("@IDFiliale").Value = cmbFiliale.SelectedValue
        Else
            frmMain.cmdInserisciHeaderDocumento.Parameters("@IDFiliale").Value = Convert.DBNull
        End If


            frmMain.cmdInserisciHeaderDocumento.ExecuteNonQuery()
            ' The equipment-DDT data is written only after the header insert has succeeded, under
            ' the same document code.
            ImpostaDDTAttrezzature(CInt(CodiceDocumento))
            DocumentoCreato = True

            rdbBolla.Enabled = False
            rdbScontrino.Enabled = False
            rdbReso.Enabled = False
            cmbCodiceCliente.Enabled = False
            btnSceltaCliente.Enabled = False
            txtData.Enabled = True
        Catch ex As Exception
            MsgBox("Modifica i campi: alcuni non sono corretti")
            ' The connection is closed before returning because the normal close at the end is
            ' skipped by `Exit Sub`.
            frmMain.MDBConnection.Close()
            Exit Sub
        End Try

        frmMain.MDBConnection.Close()
    End Sub

    ''' <summary>
    ''' Saves the line being edited. If the header has not been created yet it is inserted first,
    ''' and the method stops when that insert fails, so no movement refers to a missing header.
    ''' </summary>
    Private Sub btnConfermaModifica_Click(sender As System.Object, e As System.EventArgs)
        If Not DocumentoCreato Then
            aggiungiDocumento()
            If Not DocumentoCreato Then Exit Sub
        End If
        Dim decImporto As Decimal
        Try
            ' Only the quantity is checked up front. An empty or invalid price makes `CDec` throw,
            ' which is caught below.
            If txtQuantita.Text <> "" Then
                ' The value sent as `@Prezzo` is the line total, unit price times quantity. For
                ' example, 2.50 times 4 gives 10.00. `CDec` parses using the current culture's
                ' decimal separator.
                decImporto = CDec(txtPrezzo.Text) * CDec(txtQuantita.Text)
            Else
                MsgBox("Devi prima inserire una quantità!", MsgBoxStyle.Exclamation)
                Exit Sub
            End If
            ' The connection is opened only after the amount is computed, so the early exit for a
            ' missing quantity never leaves it open.
            frmMain.MDBConnection.Open()

            ' avvio la transazione di modifica dell'articolo
            frmMain.TransactionReadCommitted = frmMain.MDBConnection.BeginTransaction(IsolationLevel.ReadCommitted)


            ' `CodiceMovimentoDaAggiornare` picks the movement row to update. It must have been
            ' set when the line was selected for editing.
            frmMain.cmdModificaMovimentoDocumento.Parameters("@Codice").Value = CodiceMovimentoDaAggiornare
            frmMain.cmdModificaMovimentoDocumento.Parameters("@CodiceHeaderDocumento").Value = CodiceDocumento
            frmMain.cmdModificaMovimentoDocumento.Parameters("@CodiceArticolo").Value = txtCodice.Text
            frmMain.cmdModificaMovimentoDocumento.Parameters("@Quantita").Value = txtQuantita.Text

            If txtQuantitaConfermata.Text = "" Then
                ' A blank confirmed quantity is stored as DBNull rather than zero.
                frmMain.cmdModificaMovimentoDocumento.Parameters("@QuantitaConfermata").Value = Convert.DBNull
            Else
                frmMain.cmdModificaMovimentoDocumento.Parameters("@QuantitaConfermata").Value = txtQuantitaConfermata.Text
            End If

            frmMain.cmdModificaMovimentoDocumento.Parameters("@Prezzo").Value = decImporto
            ' Saving an edited line always resets its transferred and confirmed flags to DBNull.
            frmMain.cmdModificaMovimentoDocumento.Parameters("@Trasferito").Value = Convert.DBNull
            frmMain.cmdModificaMovimentoDocumento.Parameters("@Confermato").Value = Convert.DBNull
            frmMain.cmdModificaMovimentoDocumento.Parameters("@Lotto").Value = txtLotto.Text

            'incapsulo tutte le modifche al database sotto transazione
            frmMain.cmdModificaMovimentoDocumento.Transaction = frmMain.TransactionReadCommitted
            frmMain.cmdModificaMovimentoDocumento.ExecuteNonQuery()

            ' If any step before the commit throws, the `Catch` closes the connection. Closing an
            ' `SqlConnection` with a pending transaction rolls that transaction back, so a partial
            ' update is not kept.
            frmMain.TransactionReadCommitted.Commit()
        Catch ex As Exception
            ' The raw exception text is shown first, followed by the generic field message.
            MsgBox(ex.Message)
            MsgBox("Modifica i campi: alcuni non sono corretti")
            frmMain.MDBConnection.Close()
            Exit Sub
        End Try
        frmMain.MDBConnection.Close()
        ' The grid is refreshed only after the connection has been closed, because
        ' `aggiornaDataGrid` opens it again.
        aggiornaDataGrid()
        pulisciCampi()
        txtCodiceGenerale.Focus()
        ' The form goes back to add mode: the confirm-edit button is hidden and the add button is
        ' shown again.
        btnConfermaModifica.Visible = False
        btnAggiungi.Visible = True
    End Sub

End Class
