''' <summary>
''' Lets the user create or edit a production lot, with two sets of fields picked by the article's
''' SottoCategoria: value "32" enables the supplier tab (resold article), any other value enables
''' the origin-lot tab (worked article). A lot ID of -1 means a new lot, and Conferma then inserts
''' instead of updating. Every query runs through the shared frmMain.MDBConnection and frmMain's
''' prepared commands, so each method either opens and closes that connection itself or, when the
''' caller already has it open, leaves it open. Saving a worked lot also rewrites its transformation
''' link to the origin lot and adds a load movement, using the two shared methods
''' CreaTrasformazioneEMovimento and CreaMovimentoCaricoLottoIniziale.
''' </summary>
Public Class frmAddLottoPF
    ''' <summary>
    ''' ID of the lot being edited; -1 means a new lot, so btnConferma_Click calls InserisciLotto.
    ''' CaricaLotto resets it to -1 when the ID finds no row.
    ''' </summary>
    Dim intIDLotto As Integer = -1
    Dim blnInAvvio As Boolean
    ''' <summary>
    ''' Set to True whenever the quantity text changes, including when the code itself fills
    ''' txtQuantita.
    ''' </summary>
    Dim blnValoriModificatiCambiata As Boolean
    ''' <summary>
    ''' Set by CaricaLotto and ImpostaCodiceCorretto from the article's SottoCategoria. It decides
    ''' which validation and which insert or update command InserisciLotto and AggiornaLotto use.
    ''' </summary>
    Dim blnArticoloRivenduto As Boolean

    Private Sub btnAnnulla_Click(sender As Object, e As EventArgs) Handles btnAnnulla.Click
        Me.Close()
    End Sub

    Private Sub btnConferma_Click(sender As Object, e As EventArgs) Handles btnConferma.Click
        ' The same button saves both new and existing lots, and the choice rests only on
        ' intIDLotto.
        If intIDLotto = -1 Then
            InserisciLotto()
        Else
            AggiornaLotto()
        End If
    End Sub

    Private Sub caricaCombi()
        ' Opens the shared connection for the article adapter. It must be closed again at the end,
        ' because CaricaLotto opens it right after this method in the editing constructor.
        frmMain.MDBConnection.Open()

        Dim adpCaricaArticliCarico As New SqlClient.SqlDataAdapter(frmMain.cmdCaricaComboArticoli)

        Dim dtCaricaArticliCarico As New DataTable
        ' The adapter runs frmMain.cmdCaricaComboArticoli and loads every article row into a local
        ' table that only the combo keeps a reference to.
        adpCaricaArticliCarico.Fill(dtCaricaArticliCarico)
        cmbArticolo.Refresh()
        ' Binding to the DefaultView shows Descrizione and makes SelectedValue return the
        ' article's Codice, which InserisciLotto and AggiornaLotto convert with CInt.
        cmbArticolo.DataSource = dtCaricaArticliCarico.DefaultView ' This is an ADO object
        cmbArticolo.DisplayMember = "Descrizione"
        cmbArticolo.ValueMember = "Codice"
        ' Any error in setting the first selection is caught and leaves the combo with nothing
        ' selected, so the form still opens.
        Try
            If Not intIDLotto = -1 Then
                cmbArticolo.SelectedItem = txtGestionale.Text
            Else
                ' A new lot starts with no article, so the save validation (SelectedIndex = -1)
                ' refuses it until one is chosen.
                cmbArticolo.SelectedIndex = -1
            End If
        Catch ex As Exception
            cmbArticolo.SelectedIndex = -1
        End Try


        Dim dsCaricaFornitori As New dbZalsarexTableAdapters.ClienteTableAdapter
        Dim dtCaricaFornitori As New dbZalsarex.ClienteDataTable
        ' Suppliers come from the typed Cliente adapter's GetFornitori query. SelectedValue is
        ' their Codice, which cmbFornitore passes as @IDFornitore on save.
        dsCaricaFornitori.GetFornitori(dtCaricaFornitori)
        cmbFornitore.Refresh()
        cmbFornitore.DataSource = dtCaricaFornitori ' This is an ADO object
        cmbFornitore.DisplayMember = "RagioneSociale"
        cmbFornitore.ValueMember = "Codice"
        Try
            If Not intIDLotto = -1 Then
                cmbFornitore.SelectedItem = txtCodiceFornitore.Text
            Else
                cmbFornitore.SelectedIndex = -1
            End If
        Catch ex As Exception
            cmbFornitore.SelectedIndex = -1
        End Try

        Dim taStado As New dbZalsarexTableAdapters.DesvarTableAdapter
        ' The lot state list comes from the Desvar adapter's GetTipoLavorazioneLotto query, and
        ' its selected value is saved as @TipoLavorazione.
        cmbStato.DataSource = taStado.GetTipoLavorazioneLotto
        ' Selects the entry whose value equals the number of items, for example value 3 when the
        ' list has three rows. CaricaLotto overwrites this with the stored TipoLavorazione when
        ' that is not null.
        cmbStato.SelectedValue = cmbStato.Items.Count
        ' The state combo is read-only on this form, so its value comes only from the default
        ' above or from the loaded lot.
        cmbStato.Enabled = False

        frmMain.MDBConnection.Close()

    End Sub

    ''' <summary>
    ''' Fills every field from the lot row for intIDLotto. It then looks up the article to choose
    ''' the resold or worked layout, and for a worked lot loads the origin lot through
    ''' CaricaDatiLottoOrigine on the same open connection.
    ''' </summary>
    Private Sub CaricaLotto()
        Dim ld As SqlClient.SqlDataReader = Nothing
        Dim ra As SqlClient.SqlDataReader = Nothing
        Try
            frmMain.MDBConnection.Open()
            frmMain.cmdLeggiLottoFromID.Parameters("@IdLotto").Value = intIDLotto
            ld = frmMain.cmdLeggiLottoFromID.ExecuteReader()
            ' Only the first row is read. Nullable columns are checked one by one so that a null
            ' leaves the control's current value, such as Now for the date pickers.
            If ld.Read Then
                If Not ld("Lotto") Is DBNull.Value Then
                    txtLotto.Text = ld("Lotto")
                End If
                ' Works only because caricaCombi has already bound cmbArticolo. The SelectedValue
                ' set here is reused on the next lines as the article lookup key.
                cmbArticolo.SelectedValue = ld("CodArt")
                If Not ld("IDRicetta") Is DBNull.Value Then
                    txtIDRicetta.Text = ld("IDRicetta")
                End If
                If Not ld("DataProd") Is DBNull.Value Then
                    dtaProduzione.Value = ld("DataProd")
                End If


                If Not ld("DataScad") Is DBNull.Value Then
                    dtaScadenza.Value = ld("DataScad")
                End If

                ' Always shown with four decimals, for example 12.5 becomes "12.5000".
                txtQuantita.Text = CDec(ld("Qta")).ToString("0.0000")

                If Not ld("FlagEsaurito") Is DBNull.Value Then
                    chkLottoEsaurito.Checked = CBool(ld("FlagEsaurito"))
                End If


                If Not ld("TipoLavorazione") Is DBNull.Value Then
                    cmbStato.SelectedValue = ld("TipoLavorazione")
                End If

                ' Setting the ID textbox only after a row has been read means a missing lot leaves
                ' it blank.
                txtIDLotto.Text = CStr(intIDLotto)
                frmMain.cmdLeggiArticolo.Parameters("@Codice").Value = cmbArticolo.SelectedValue
                ' The article lookup runs while ld is still open, because the supplier and note
                ' columns are read from ld after this point.
                ra = frmMain.cmdLeggiArticolo.ExecuteReader
                If ra.Read Then
                    txtGestionale.Text = ra("CodiceGestionale")
                    ' CONTROLLO SE IL CODICE GESTIONALE RAPPRESENETA UN ARTICOLO RIVENDUTO O LAVORATO E CARICO I DATI NEI RELATIVI CAMPI

                    Select Case ra("SottoCategoria")
                        ' SottoCategoria "32" is the resold case. Only tab 0 (supplier data) is
                        ' enabled and selected, and the supplier fields are filled from the lot
                        ' row.
                        Case "32"
                            'PRODOTTO RIVENDUTO
                            blnArticoloRivenduto = True
                            Me.UiTab1.TabPages(0).Enabled = True
                            Me.UiTab1.TabPages(1).Enabled = False
                            Me.UiTab1.SelectedIndex = 0

                            ' Each supplier column is copied only when not null, so the date
                            ' pickers keep the values already set.
                            If Not ld("CodiceFornitore") Is DBNull.Value Then
                                txtCodiceFornitore.Text = ld("CodiceFornitore")
                            End If


                            If Not ld("IDFornitore") Is DBNull.Value Then
                                cmbFornitore.SelectedValue = ld("IDFornitore")
                            End If

                            If Not ld("RifCodArtFornitore") Is DBNull.Value Then
                                txtRifCodArtFornitore.Text = ld("RifCodArtFornitore")
                            End If

                            If Not ld("RifLottoFornitore") Is DBNull.Value Then
                                txtRifLottoFornitore.Text = ld("RifLottoFornitore")
                            End If

                            If Not ld("DataConsegna") Is DBNull.Value Then
                                dtaConsegna.Value = ld("DataConsegna")
                            End If

                            If Not ld("RifDDT") Is DBNull.Value Then
                                txtRifDDT.Text = ld("RifDDT")
                            End If

                            If Not ld("RifDataDDT") Is DBNull.Value Then
                                dtaRifDataDDT.Value = ld("RifDataDDT")
                            End If

                        ' Any other SottoCategoria is treated as a worked product. Only tab 1
                        ' (origin lot) is enabled, and the origin data is loaded.
                        Case Else
                            'PRODOTTO LAVORATO
                            blnArticoloRivenduto = False
                            Me.UiTab1.TabPages(0).Enabled = False
                            Me.UiTab1.TabPages(1).Enabled = True
                            Me.UiTab1.SelectedIndex = 1
                            ' ra is closed first because CaricaDatiLottoOrigine runs
                            ' cmdLeggiArticolo again on the same connection.
                            ra.Close()
                            'GET Dati lotto origine
                            CaricaDatiLottoOrigine(intIDLotto)

                    End Select
                    ' Notes are loaded only when the article was found, so an unknown article
                    ' leaves txtNote empty.
                    If Not ld("Note") Is DBNull.Value Then
                        txtNote.Text = ld("Note")
                    End If
                Else
                    ' An unknown article leaves the tabs as the designer set them and
                    ' blnArticoloRivenduto at False.
                    MsgBox("Impossibile aprire il Lotto, l'articolo non è stato riconosciuto!", vbExclamation, "Articolo Sconosciuto")
                End If
            Else
                ' No row for this ID, so the form falls back to insert mode and Conferma will
                ' create a new lot.
                intIDLotto = -1
            End If
        Catch ex As Exception
            ' Errors are logged and shown, and the form stays open with whatever fields were
            ' already filled.
            frmMain.logger.Error("Errore nel caricamento dei campi del lotto", ex)
            MsgBox("Errore nel caricamento dei campi del lotto. Uscire e riprovare a selezionare il lotto", vbExclamation, "Errore")
        Finally
            ' Each close sits in its own Try, so a reader that is still Nothing or already closed
            ' does not stop the connection from closing.
            Try
                ld.Close()
            Catch ex As Exception

            End Try
            Try
                ra.Close()
            Catch ex As Exception

            End Try
            Try
                frmMain.MDBConnection.Close()
            Catch ex As Exception

            End Try

        End Try

    End Sub

    ''' <summary>
    ''' Loads the first origin lot linked to the given destination lot through cmdLeggiLottiOrigine,
    ''' plus its article's description and gestionale code. When the caller already has the
    ''' connection open (CaricaLotto), it leaves it open for that caller to close.
    ''' </summary>
    Private Sub CaricaDatiLottoOrigine(intIDLotto As Integer)
        Dim bln_APConnessoPrecedenza As Boolean = False
        Dim ld As SqlClient.SqlDataReader = Nothing
        Dim ra As SqlClient.SqlDataReader = Nothing

        Try
            ' Remembers whether the connection was already open, so that only a connection opened
            ' here is closed here.
            If frmMain.MDBConnection.State = ConnectionState.Open Then
                bln_APConnessoPrecedenza = True
            Else
                frmMain.MDBConnection.Open()
            End If

            frmMain.cmdLeggiLottiOrigine.Parameters("@IDLottoDestinazione").Value = intIDLotto
            ld = frmMain.cmdLeggiLottiOrigine.ExecuteReader()
            ' Only the first origin row is used. When there is none, the origin fields keep their
            ' current values.
            If ld.Read Then
                txtIDLottoOrigine.Text = ld("ID")
                dtaDataScadenzaLottoOrigine.Value = ld("DataScad")
                txtLottoOrigine.Text = ld("Lotto")

                txtIDArticoloLottoOrigine.Text = ld("CodArt")
                ' The article ID is read back from the textbox just filled and used as the key for
                ' cmdLeggiArticolo.
                frmMain.cmdLeggiArticolo.Parameters("@Codice").Value = txtIDArticoloLottoOrigine.Text
                ra = frmMain.cmdLeggiArticolo.ExecuteReader
                If ra.Read Then
                    txtDescrizioneArticoloLottoOrigine.Text = ra("Descrizione")
                    txtArticoloLottoOrigine.Text = ra("CodiceGestionale")
                End If
                ra.Close()

            End If
            ld.Close()


        Catch ex As Exception
            ' Errors are shown with the exception message but not logged, and the method returns
            ' without rethrowing.
            MsgBox("Errore nel recupero del lotto iniziale." & ex.Message)
            Exit Sub
        Finally
            Try
                ld.Close()
            Catch ex As Exception

            End Try
            Try
                ra.Close()
            Catch ex As Exception

            End Try
            Try
                ' Closes the connection only when this method opened it. When CaricaLotto owns the
                ' connection, it stays open for CaricaLotto's own Finally.
                If bln_APConnessoPrecedenza = False Then frmMain.MDBConnection.Close()
            Catch ex As Exception

            End Try
        End Try
        If bln_APConnessoPrecedenza = False Then frmMain.MDBConnection.Close()

    End Sub


    ''' <summary>
    ''' Inserts a new lot with the resold or worked command set, chosen by blnArticoloRivenduto. It
    ''' then writes the follow-up records and closes the form. Validation failures show a message
    ''' and keep the form open.
    ''' </summary>
    Private Sub InserisciLotto()
        Try
            If blnArticoloRivenduto Then
                ' A resold lot needs a numeric supplier code, a chosen article and a numeric
                ' quantity. And evaluates all three checks, which is harmless because none of them
                ' throws.
                If IsNumeric(txtCodiceFornitore.Text) And Not cmbArticolo.SelectedIndex = -1 And IsNumeric(txtQuantita.Text) Then
                    ' Opened only after validation. The Finally below closes it in every case, and
                    ' closing a connection that was never opened has no effect.
                    frmMain.MDBConnection.Open()
                    frmMain.cmdAggiungiLottoMP.Parameters("@Lotto").Value = txtLotto.Text
                    frmMain.cmdAggiungiLottoMP.Parameters("@CodArt").Value = CInt(cmbArticolo.SelectedValue)
                    ' An empty recipe field is stored as database null, and anything else must
                    ' convert with CInt or the outer Catch reports invalid fields.
                    If txtIDRicetta.Text = "" Then
                        frmMain.cmdAggiungiLottoMP.Parameters("@IDRicetta").Value = DBNull.Value
                    Else
                        frmMain.cmdAggiungiLottoMP.Parameters("@IDRicetta").Value = CInt(txtIDRicetta.Text)
                    End If
                    ' The insert time is the local clock at save time, not the production date.
                    frmMain.cmdAggiungiLottoMP.Parameters("@DataIns").Value = Now
                    frmMain.cmdAggiungiLottoMP.Parameters("@DataProd").Value = dtaProduzione.Value
                    frmMain.cmdAggiungiLottoMP.Parameters("@DataScad").Value = dtaScadenza.Value
                    frmMain.cmdAggiungiLottoMP.Parameters("@Qta").Value = CDec(txtQuantita.Text)
                    ' Expected yield is saved equal to the entered quantity.
                    frmMain.cmdAggiungiLottoMP.Parameters("@ResaAttesa").Value = CDec(txtQuantita.Text)
                    ' CInt of a Boolean gives -1 for True and 0 for False, so a checked box is
                    ' stored as -1.
                    frmMain.cmdAggiungiLottoMP.Parameters("@FlagEsaurito").Value = CInt(chkLottoEsaurito.Checked)
                    frmMain.cmdAggiungiLottoMP.Parameters("@IDFornitore").Value = cmbFornitore.SelectedValue
                    frmMain.cmdAggiungiLottoMP.Parameters("@CodiceFornitore").Value = txtCodiceFornitore.Text
                    frmMain.cmdAggiungiLottoMP.Parameters("@RifCodArtFornitore").Value = txtRifCodArtFornitore.Text
                    frmMain.cmdAggiungiLottoMP.Parameters("@RifLottoFornitore").Value = txtRifLottoFornitore.Text
                    frmMain.cmdAggiungiLottoMP.Parameters("@DataConsegna").Value = dtaConsegna.Value
                    frmMain.cmdAggiungiLottoMP.Parameters("@RifDDT").Value = txtRifDDT.Text
                    frmMain.cmdAggiungiLottoMP.Parameters("@RifDataDDT").Value = dtaRifDataDDT.Value
                    frmMain.cmdAggiungiLottoMP.Parameters("@TipoLavorazione").Value = cmbStato.SelectedValue
                    frmMain.cmdAggiungiLottoMP.Parameters("@Note").Value = txtNote.Text

                    Try
                        ' ExecuteScalar returns the new lot's ID, which is shown and then passed
                        ' on as the lot ID of the load movement.
                        txtIDLotto.Text = CStr(frmMain.cmdAggiungiLottoMP.ExecuteScalar)

                        ' Hiding Conferma right after the insert stops a second click from
                        ' inserting the same lot again if the following steps fail.
                        btnConferma.Visible = False
                        ' Runs on the connection opened above. That method reports its own errors
                        ' and does not rethrow them, so the form closes even if the movement was
                        ' not written.
                        CreaMovimentoCaricoLottoIniziale(CInt(txtIDLotto.Text), txtLotto.Text, dtaProduzione.Value, CInt(cmbArticolo.SelectedValue), CDec(txtQuantita.Text))
                        Me.Close()
                    Catch ex As Exception
                        frmMain.logger.Error("ATTENZIONE! Lotto non inserito", ex)
                        MsgBox("ATTENZIONE! Lotto non inserito!" + vbNewLine & ex.Message, vbCritical, "Errore")

                    End Try
                Else
                    MsgBox("Attenzione, contrallare la scelta dell'articolo, del fornitore e della quantita", vbExclamation, "Campi Errati")
                End If
            Else
                'PRODOTTO LAVORATO
                If IsNumeric(txtIDLottoOrigine.Text) And Not cmbArticolo.SelectedIndex = -1 And IsNumeric(txtQuantita.Text) Then
                    ' A worked lot needs a numeric origin lot ID instead of a supplier code.
                    ' Clearing the origin lot therefore blocks the save.
                    frmMain.MDBConnection.Open()
                    frmMain.cmdAggiungiLotto.Parameters("@Lotto").Value = txtLotto.Text
                    frmMain.cmdAggiungiLotto.Parameters("@CodArt").Value = CInt(cmbArticolo.SelectedValue)
                    If txtIDRicetta.Text = "" Then
                        frmMain.cmdAggiungiLotto.Parameters("@IDRicetta").Value = DBNull.Value
                    Else
                        frmMain.cmdAggiungiLotto.Parameters("@IDRicetta").Value = CInt(txtIDRicetta.Text)
                    End If
                    frmMain.cmdAggiungiLotto.Parameters("@DataIns").Value = Now
                    frmMain.cmdAggiungiLotto.Parameters("@DataProd").Value = dtaProduzione.Value
                    frmMain.cmdAggiungiLotto.Parameters("@DataScad").Value = dtaScadenza.Value
                    frmMain.cmdAggiungiLotto.Parameters("@Qta").Value = CDec(txtQuantita.Text)
                    frmMain.cmdAggiungiLotto.Parameters("@ResaAttesa").Value = CDec(txtQuantita.Text)
                    frmMain.cmdAggiungiLotto.Parameters("@FlagEsaurito").Value = CInt(chkLottoEsaurito.Checked)
                    frmMain.cmdAggiungiLotto.Parameters("@TipoLavorazione").Value = cmbStato.SelectedValue
                    ' The four event flags always start at 0 for a new worked lot.
                    frmMain.cmdAggiungiLotto.Parameters("@Evento1").Value = 0
                    frmMain.cmdAggiungiLotto.Parameters("@Evento2").Value = 0
                    frmMain.cmdAggiungiLotto.Parameters("@Evento3").Value = 0
                    frmMain.cmdAggiungiLotto.Parameters("@Evento4").Value = 0

                    Try
                        txtIDLotto.Text = CStr(frmMain.cmdAggiungiLotto.ExecuteScalar)
                        btnConferma.Visible = False
                        ' Links the new lot to its origin and writes its load movement. A failure
                        ' here is rethrown, so the Catch below shows it and the form stays open,
                        ' with Conferma already hidden.
                        CreaTrasformazioneEMovimento(CInt(txtIDLottoOrigine.Text), CInt(txtIDLotto.Text), CDec(txtQuantita.Text), dtaProduzione.Value, txtLotto.Text, CInt(cmbArticolo.SelectedValue))
                        Me.Close()
                    Catch ex As Exception
                        frmMain.logger.Error("ATTENZIONE! Lotto non inserito", ex)
                        MsgBox("ATTENZIONE! Lotto non inserito!" + vbNewLine & ex.Message, vbCritical, "Errore")
                    End Try
                Else
                    MsgBox("Attenzione, contrllare la scelta dell'articolo, del fornitore e della quantita", vbExclamation, "Campi Errati")
                End If
            End If
        Catch ex As Exception
            frmMain.logger.Error("Modifica i campi: alcuni non sono corretti", ex)
            MsgBox("Modifica i campi: alcuni non sono corretti", vbExclamation, "Campi Errati")

        Finally
            Try
                frmMain.MDBConnection.Close()
            Catch ex As Exception

            End Try

        End Try

    End Sub

    ''' <summary>
    ''' Replaces the transformation link between an origin lot and a new lot, then adds the new
    ''' lot's load movement. It uses frmMain.MDBConnection without opening it, so the caller must
    ''' already have it open, as InserisciLotto and AggiornaLotto do.
    ''' </summary>
    Public Shared Sub CreaTrasformazioneEMovimento(intIDLottoOrigine As Integer, intIdLottoNuovo As Integer, decQuantita As Decimal, dataProduzione As Date, strCodiceLotto As String, intIDArticolo As Integer)
        Try
            ' CREA TRASFORMAZIONE
            frmMain.cmdEliminaMovimentoTrasformazione.Parameters("@IDLotto").Value = intIdLottoNuovo
            ' Deleting the lot's existing movement and transformation first means that calling
            ' this again from AggiornaLotto replaces the records instead of adding duplicates.
            frmMain.cmdEliminaMovimentoTrasformazione.ExecuteNonQuery()
            frmMain.cmdEliminaTrasformazione.Parameters("@IDLottoIN").Value = intIDLottoOrigine
            frmMain.cmdEliminaTrasformazione.Parameters("@IDLottoOUT").Value = intIdLottoNuovo
            frmMain.cmdEliminaTrasformazione.ExecuteNonQuery()


            'Confermo la trasformazione CON AggiungiTrasformazione
            frmMain.cmdAggiungiTrasformazione.Parameters("@IDLottoIN").Value = intIDLottoOrigine
            frmMain.cmdAggiungiTrasformazione.Parameters("@IDLottoOUT").Value = intIdLottoNuovo
            frmMain.cmdAggiungiTrasformazione.Parameters("@Qta").Value = decQuantita
            frmMain.cmdAggiungiTrasformazione.Parameters("@Data").Value = dataProduzione
            ' The transformation records the Windows user name of the current session and the
            ' current time.
            frmMain.cmdAggiungiTrasformazione.Parameters("@UserIns").Value = My.User.Name
            frmMain.cmdAggiungiTrasformazione.Parameters("@DataIns").Value = Now()
            frmMain.cmdAggiungiTrasformazione.ExecuteNonQuery()

            'MOVIMENTO DI CARICO 
            CreaMovimentoCaricoLottoIniziale(intIdLottoNuovo, strCodiceLotto, dataProduzione, intIDArticolo, decQuantita)

        Catch ex As Exception
            ' Failures are logged and rethrown with a user-facing message, so the caller's Catch
            ' decides what the user sees.
            frmMain.logger.Error("ERRORE NELLA CREAZIONE DELLA TRASFORMAZIONE E RELATIVO MOVIMENTO", ex)
            Throw New Exception("Attenzione, non è stato creato il relativo movimento di carico, riprovare con l'operazione.", ex)
        End Try
    End Sub

    ''' <summary>
    ''' Adds one load movement for a lot. It opens the shared connection only when it is closed, and
    ''' closes it afterwards only in that case, so callers that own an open connection keep it.
    ''' </summary>
    Public Shared Sub CreaMovimentoCaricoLottoIniziale(intIDLotto As Integer, strCodiceLotto As String, dtaCarico As Date, intIDArticolo As Integer, decQta As Decimal)
        Dim bln_APConnessoPrecedenza As Boolean = False

        Try
            If frmMain.MDBConnection.State = ConnectionState.Open Then
                bln_APConnessoPrecedenza = True
            Else
                frmMain.MDBConnection.Open()
            End If

            ' The movement code is a progressive number that frmMain.assegnaProgressivo hands out
            ' for the "CodiceMovimento" key.
            frmMain.cmdAggiungiMovimenti.Parameters("@Codice").Value = frmMain.assegnaProgressivo("CodiceMovimento")
            frmMain.cmdAggiungiMovimenti.Parameters("@CodiceArticolo").Value = intIDArticolo
            frmMain.cmdAggiungiMovimenti.Parameters("@Quantita").Value = decQta
            frmMain.cmdAggiungiMovimenti.Parameters("@Data").Value = dtaCarico
            ' The fixed values "C" and "CPF" mark every movement written by this method in the
            ' same way, whatever the lot type.
            frmMain.cmdAggiungiMovimenti.Parameters("@Stato").Value = "C"
            frmMain.cmdAggiungiMovimenti.Parameters("@IDLotto").Value = intIDLotto
            frmMain.cmdAggiungiMovimenti.Parameters("@NoteLotto").Value = "CPF"
            ' The lot ID is also written as the transformation ID, for resold lots as well as
            ' worked ones.
            frmMain.cmdAggiungiMovimenti.Parameters("@IDTrasformazione").Value = intIDLotto
            frmMain.cmdAggiungiMovimenti.ExecuteNonQuery()
        Catch ex As Exception
            ' Errors are only shown, not rethrown or logged, so CreaTrasformazioneEMovimento and
            ' InserisciLotto carry on as if the movement had been written.
            MsgBox("Errore nella creazione del documento di Carico iniziale del lotto " & ex.Message)
            If bln_APConnessoPrecedenza = False Then frmMain.MDBConnection.Close()
            Exit Sub
        End Try
        If bln_APConnessoPrecedenza = False Then frmMain.MDBConnection.Close()

    End Sub

    ''' <summary>
    ''' Updates an existing lot with the same validation as InserisciLotto plus intIDLotto &lt;&gt;
    ''' -1. For worked lots it also rebuilds the transformation and load movement.
    ''' </summary>
    Private Sub AggiornaLotto()
        Try
            If blnArticoloRivenduto Then
                '  PRODOTTO RIVENDUTO

                If IsNumeric(txtCodiceFornitore.Text) And Not cmbArticolo.SelectedIndex = -1 And IsNumeric(txtQuantita.Text) And Not intIDLotto = -1 Then
                    ' The resold update sends the same supplier and document fields as the insert,
                    ' with @IDLotto as the row to change. It creates no movement.
                    frmMain.MDBConnection.Open()
                    frmMain.cmdModificaLottoMP.Parameters("@Lotto").Value = txtLotto.Text
                    frmMain.cmdModificaLottoMP.Parameters("@CodArt").Value = CInt(cmbArticolo.SelectedValue)
                    If txtIDRicetta.Text = "" Then
                        frmMain.cmdModificaLottoMP.Parameters("@IDRicetta").Value = DBNull.Value
                    Else
                        frmMain.cmdModificaLottoMP.Parameters("@IDRicetta").Value = CInt(txtIDRicetta.Text)
                    End If
                    frmMain.cmdModificaLottoMP.Parameters("@DataProd").Value = dtaProduzione.Value
                    frmMain.cmdModificaLottoMP.Parameters("@DataScad").Value = dtaScadenza.Value
                    frmMain.cmdModificaLottoMP.Parameters("@Qta").Value = CDec(txtQuantita.Text)
                    frmMain.cmdModificaLottoMP.Parameters("@ResaAttesa").Value = CDec(txtQuantita.Text)
                    frmMain.cmdModificaLottoMP.Parameters("@FlagEsaurito").Value = CInt(chkLottoEsaurito.Checked)
                    frmMain.cmdModificaLottoMP.Parameters("@IDFornitore").Value = cmbFornitore.SelectedValue
                    frmMain.cmdModificaLottoMP.Parameters("@CodiceFornitore").Value = txtCodiceFornitore.Text
                    frmMain.cmdModificaLottoMP.Parameters("@RifCodArtFornitore").Value = txtRifCodArtFornitore.Text
                    frmMain.cmdModificaLottoMP.Parameters("@RifLottoFornitore").Value = txtRifLottoFornitore.Text
                    frmMain.cmdModificaLottoMP.Parameters("@DataConsegna").Value = dtaConsegna.Value
                    frmMain.cmdModificaLottoMP.Parameters("@RifDDT").Value = txtRifDDT.Text
                    frmMain.cmdModificaLottoMP.Parameters("@RifDataDDT").Value = dtaRifDataDDT.Value
                    frmMain.cmdModificaLottoMP.Parameters("@TipoLavorazione").Value = cmbStato.SelectedValue
                    frmMain.cmdModificaLottoMP.Parameters("@Note").Value = txtNote.Text
                    frmMain.cmdModificaLottoMP.Parameters("@IDLotto").Value = intIDLotto
                    Try
                        ' When the update succeeds the form closes. When it fails the error is
                        ' logged and the form stays open for another try.
                        frmMain.cmdModificaLottoMP.ExecuteNonQuery()

                        Me.Close()
                    Catch ex As Exception
                        frmMain.logger.Error("ATTENZIONE! Lotto non Aggiornato", ex)
                        MsgBox("ATTENZIONE! Lotto non Aggiornato!" + vbNewLine & ex.Message, vbCritical, "Errore")
                    End Try
                Else
                    MsgBox("Attenzione, contrllare la scelta dell'articolo, del fornitore e della quantita", vbExclamation, "Campi Errati")
                End If
            Else
                'PRODOTTO LAVORATO
                If IsNumeric(txtIDLottoOrigine.Text) And Not cmbArticolo.SelectedIndex = -1 And IsNumeric(txtQuantita.Text) And Not intIDLotto = -1 Then
                    frmMain.MDBConnection.Open()
                    ' The worked update sends no supplier fields. LavConclusa and the four event
                    ' flags are reset to 0 on every save.
                    frmMain.cmdModificaLotto.Parameters("@Lotto").Value = txtLotto.Text
                    frmMain.cmdModificaLotto.Parameters("@CodArt").Value = CInt(cmbArticolo.SelectedValue)
                    If txtIDRicetta.Text = "" Then
                        frmMain.cmdModificaLotto.Parameters("@IDRicetta").Value = DBNull.Value
                    Else
                        frmMain.cmdModificaLotto.Parameters("@IDRicetta").Value = CInt(txtIDRicetta.Text)
                    End If
                    frmMain.cmdModificaLotto.Parameters("@DataProd").Value = dtaProduzione.Value
                    frmMain.cmdModificaLotto.Parameters("@DataScad").Value = dtaScadenza.Value
                    frmMain.cmdModificaLotto.Parameters("@Qta").Value = CDec(txtQuantita.Text)
                    frmMain.cmdModificaLotto.Parameters("@FlagEsaurito").Value = CInt(chkLottoEsaurito.Checked)
                    frmMain.cmdModificaLotto.Parameters("@ResaAttesa").Value = CDec(txtQuantita.Text)
                    frmMain.cmdModificaLotto.Parameters("@TipoLavorazione").Value = cmbStato.SelectedValue
                    frmMain.cmdModificaLotto.Parameters("@LavConclusa").Value = 0
                    frmMain.cmdModificaLotto.Parameters("@Evento1").Value = 0
                    frmMain.cmdModificaLotto.Parameters("@Evento2").Value = 0
                    frmMain.cmdModificaLotto.Parameters("@Evento3").Value = 0
                    frmMain.cmdModificaLotto.Parameters("@Evento4").Value = 0
                    frmMain.cmdModificaLotto.Parameters("@IDLotto").Value = intIDLotto
                    Try
                        ' The lot update and the rebuilt transformation run on the same open
                        ' connection. An exception from either shows "Lotto non Aggiornato", even
                        ' when the lot row itself was already saved.
                        frmMain.cmdModificaLotto.ExecuteNonQuery()
                        'qui creo trasf mov carico
                        CreaTrasformazioneEMovimento(CInt(txtIDLottoOrigine.Text), intIDLotto, CDec(txtQuantita.Text), dtaProduzione.Value, txtLotto.Text, CInt(cmbArticolo.SelectedValue))
                        Me.Close()
                    Catch ex As Exception
                        frmMain.logger.Error("ATTENZIONE! Lotto non Aggiornato", ex)
                        MsgBox("ATTENZIONE! Lotto non Aggiornato!" + vbNewLine & ex.Message, vbCritical, "Errore")
                    End Try
                Else
                    MsgBox("Attenzione, contrllare la scelta dell'articolo, del fornitore e della quantita", vbExclamation, "Campi Errati")
                End If
            End If
        Catch ex As Exception
            frmMain.logger.Error("Modifica i campi: alcuni non sono corretti", ex)
            MsgBox("Modifica i campi: alcuni non sono corretti", vbExclamation, "Campi Errati")
        Finally
            Try
                frmMain.MDBConnection.Close()
            Catch ex As Exception

            End Try

        End Try
    End Sub

    ''' <summary>
    ''' Opens the article picker. When it returns an article, it runs the same two steps as pressing
    ''' Enter in txtGestionale.
    ''' </summary>
    Private Sub cmdCercaArticolo_Click(sender As Object, e As EventArgs) Handles cmdCercaArticolo.Click
        Dim fAS As New frmScegliArticolo
        fAS.avvia(3, frmScegliArticolo.TipoVisualizzazioneGrigliaArticolo.Essenziali)
        If fAS.CodiceArticolo Is Nothing Then
            'FORM CHIUSO SENZA SELEZIONE
        Else
            txtGestionale.Text = fAS.CodiceGestionale
            ' ImpostaCodiceCorretto must run first because it selects the article and the layout.
            ' CaricaArticoloECodiceLotto then derives the lot code.
            Call ImpostaCodiceCorretto()
            Call CaricaArticoloECodiceLotto(txtGestionale.Text)
        End If

    End Sub

    ''' <summary>
    ''' Clears only the article selection and the quantity.
    ''' </summary>
    Private Sub pulisciCampi()
        cmbArticolo.SelectedIndex = -1
        txtQuantita.Text = ""
    End Sub

    ''' <summary>
    ''' Finds the article by the gestionale code typed in txtGestionale. It selects it in
    ''' cmbArticolo and sets the resold or worked layout the same way CaricaLotto does. Any error is
    ''' swallowed, with the reader and connection closed in Finally.
    ''' </summary>
    Private Sub ImpostaCodiceCorretto()
        ' DIM ID IDENTIFICATIVO DEL NUHOVO ARTICOLO
        Dim lngIDArticolo As Long = 0
        'eseguo la query per caricare i dati
        Dim ra As SqlClient.SqlDataReader = Nothing

        Try
            frmMain.MDBConnection.Open()
            frmMain.cmdLeggiArticoloDaCodGestionale.Parameters("@CodiceGestionale").Value = txtGestionale.Text
            ra = frmMain.cmdLeggiArticoloDaCodGestionale.ExecuteReader
            If ra.Read Then
                ' Setting SelectedValue needs the article list already bound by caricaCombi.
                cmbArticolo.SelectedValue = ra("Codice")

                ' CONTROLLO SE IL CODICE GESTIONALE RAPPRESENETA UN ARTICOLO RIVENDUTO O LAVORATO E CARICO I DATI NEI RELATIVI CAMPI

                Select Case ra("SottoCategoria")
                    ' Same rule as CaricaLotto: "32" enables the supplier tab, and anything else
                    ' enables the origin-lot tab.
                    Case "32"
                        'PRODOTTO RIVENDUTO
                        blnArticoloRivenduto = True
                        Me.UiTab1.TabPages(0).Enabled = True
                        Me.UiTab1.TabPages(1).Enabled = False
                        Me.UiTab1.SelectedIndex = 0

                    Case Else
                        'PRODOTTO LAVORATO
                        blnArticoloRivenduto = False
                        Me.UiTab1.TabPages(0).Enabled = False
                        Me.UiTab1.TabPages(1).Enabled = True
                        Me.UiTab1.SelectedIndex = 1

                End Select

                ' Moves the cursor to the quantity, which is the next field required for saving.
                txtQuantita.Focus()


            Else
                ' An unknown code clears the selection, which blocks saving until a valid article
                ' is chosen.
                cmbArticolo.SelectedIndex = -1
            End If
            ' The origin article defaults to the chosen article, so cmdScegliLottoOrigine_Click
            ' lists lots of the same article unless the user picks another.
            txtArticoloLottoOrigine.Text = txtGestionale.Text
            txtIDArticoloLottoOrigine.Text = cmbArticolo.SelectedValue
            txtDescrizioneArticoloLottoOrigine.Text = cmbArticolo.Text
        Catch ex As Exception
        Finally
            Try
                ra.Close()
            Catch ex As Exception

            End Try
            Try
                frmMain.MDBConnection.Close()
            Catch ex As Exception

            End Try
        End Try

    End Sub

    ''' <summary>
    ''' The form always opens maximized.
    ''' </summary>
    Private Sub frmAddLottoPF_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.WindowState = FormWindowState.Maximized
    End Sub

    ''' <summary>
    ''' Article lookup by internal ID. It refreshes txtGestionale and txtCodifica but, unlike the
    ''' String overload, does not generate a lot code.
    ''' </summary>
    Private Sub CaricaArticoloECodiceLotto(lngIDArticolo As Long)
        Dim ra As SqlClient.SqlDataReader
        txtCodifica.Text = ""
        frmMain.MDBConnection.Open()
        frmMain.cmdLeggiArticolo.Parameters("@Codice").Value = lngIDArticolo
        ra = frmMain.cmdLeggiArticolo.ExecuteReader
        If ra.Read Then
            txtGestionale.Text = ra("CodiceGestionale")
            ' A null Codifica leaves the field empty instead of failing on the string conversion.
            If ra("Codifica") Is DBNull.Value Then
                txtCodifica.Text = ""
            Else
                txtCodifica.Text = ra("Codifica")
            End If


        End If
        frmMain.MDBConnection.Close()

    End Sub
    ''' <summary>
    ''' Article lookup by gestionale code. It fills txtCodifica and builds a new lot code from it.
    ''' </summary>
    Private Sub CaricaArticoloECodiceLotto(strCodiceGeastionale As String)
        Dim ra As SqlClient.SqlDataReader
        txtCodifica.Text = ""
        frmMain.MDBConnection.Open()
        frmMain.cmdLeggiArticoloDaCodGestionale.Parameters("@CodiceGestionale").Value = strCodiceGeastionale
        ra = frmMain.cmdLeggiArticoloDaCodGestionale.ExecuteReader
        If ra.Read Then
            txtGestionale.Text = ra("CodiceGestionale")
            If ra("Codifica") Is DBNull.Value Then
                txtCodifica.Text = ""
            Else

                txtCodifica.Text = ra("Codifica")
            End If

            ' The lot code comes from frmMain.getCodiceLotto, built from the article's Codifica
            ' and the current production date with an empty string as the last argument.
            txtLotto.Text = frmMain.getCodiceLotto(txtCodifica.Text, dtaProduzione.Value, "")
        End If
        frmMain.MDBConnection.Close()


    End Sub


    ''' <summary>
    ''' Constructor for a new lot. The four date pickers start at the current time, and the combos
    ''' are loaded with nothing selected.
    ''' </summary>
    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        blnInAvvio = False
        dtaConsegna.Value = Now
        dtaProduzione.Value = Now
        dtaScadenza.Value = Now
        dtaRifDataDDT.Value = Now

        caricaCombi()
    End Sub

    ''' <summary>
    ''' Constructor for editing a lot. The ID must be set before caricaCombi so both combos take the
    ''' edit branch, and the combos must be bound before CaricaLotto selects values in them.
    ''' </summary>
    Public Sub New(intLotto As Integer)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        blnInAvvio = False
        intIDLotto = intLotto
        caricaCombi()
        CaricaLotto()

    End Sub

    ''' <summary>
    ''' Prepares a child lot for the given recipe and origin lot, fills the fields and then shows
    ''' the form modally. The parameter intIDLotto shadows the field, so the field stays -1 and
    ''' Conferma inserts a new lot.
    ''' </summary>
    Public Sub Avvia(strCodiceRicetta As String, intTipoRicetta As Integer, intIDLotto As Integer, decQuantita As Decimal)
        'QUI DEVO LEGGERE LA RICETTA X VEDERE DI QUALE ARTOCOLO STIAMO CREANDO IL LOTTO
        'ENTRO QUI DIRETTAMENTE CON LA CHIAMATA DALLA GRIGLIA E NON SONO ISTANZIATI ALCUNI OGGETTI
        Dim ra As SqlClient.SqlDataReader = Nothing
        Try
            Dim IDARTICOLO As Integer
            frmMain.MDBConnection.Open()
            ' The recipe code is passed as text into @IDRicetta, and the recipe's produced article
            ' becomes this lot's article.
            frmMain.cmdLeggiRicetta.Parameters("@IDRicetta").Value = strCodiceRicetta
            ra = frmMain.cmdLeggiRicetta.ExecuteReader
            If ra.Read Then
                ' When no recipe row is found IDARTICOLO stays 0, and the lookups below then find
                ' no article.
                IDARTICOLO = ra("IDArticoloProdotto")
                cmbArticolo.SelectedValue = IDARTICOLO

            End If
            ra.Close()
            frmMain.MDBConnection.Close()
            ' An Integer argument widens to Long but only narrows to String, so this calls the
            ' Long overload. That overload fills txtGestionale, which ImpostaCodiceCorretto reads
            ' next.
            CaricaArticoloECodiceLotto(IDARTICOLO)
            ImpostaCodiceCorretto()
            'QUI RECUPERA I DATI DAL LOTTO DI PARTENZA
            CaricaDateDalottoOrigine(intIDLotto)
            ' After the line above has copied the delivery, production and expiry dates from the
            ' origin lot, this fills the origin-lot fields. The new lot number then reuses the
            ' origin code without its prefix.
            CaricaDatiDalottoOrigine(intIDLotto)
            txtLotto.Text = GetNumeroLottoDaCodiceLottoorigine(txtLottoOrigine.Text, "")
            ' The quantity is assigned as a Decimal and converted to text implicitly, which also
            ' sets blnValoriModificatiCambiata.
            txtQuantita.Text = decQuantita
        Catch ex As Exception
            frmMain.logger.Error("Errore nella creazione di un lotto figlio", ex)
            MsgBox("Errore nella creazione di un lotto figlio", vbExclamation, "Errore recupero dati")
        Finally
            Try
                If ra IsNot Nothing Then
                    ra.Close()
                End If
            Catch ex As Exception

            End Try
            Try
                frmMain.MDBConnection.Close()
            Catch ex As Exception

            End Try
        End Try

        ' The dialog opens even after an error, with whatever fields were filled before it.
        Me.ShowDialog()

    End Sub

    ''' <summary>
    ''' Marks that the quantity was edited.
    ''' </summary>
    Private Sub txtQuantita_TextChanged(sender As Object, e As EventArgs) Handles txtQuantita.TextChanged
        blnValoriModificatiCambiata = True
    End Sub

    ''' <summary>
    ''' Enter in the gestionale code field selects the article and regenerates the lot code, the
    ''' same way as the search button.
    ''' </summary>
    Private Sub txtGestionale_KeyDown(sender As Object, e As KeyEventArgs) Handles txtGestionale.KeyDown
        If e.KeyCode = Keys.Enter Then
            Call ImpostaCodiceCorretto()
            Call CaricaArticoloECodiceLotto(txtGestionale.Text)


        End If
    End Sub

    Private Sub UiButton1_Click(sender As Object, e As EventArgs)
        Dim frmCC As New frmScegliCliente

        frmCC.avvia(True, frmScegliCliente.TipoVisualizzazioneGrigliaCliente.Altro)


        If frmCC.CodiceCliente Is Nothing Then
            'FORM CHIUSO SENZA SELEZIONE
            txtCodiceFornitore.Text = ""
            cmbFornitore.SelectedIndex = -1
        Else
            txtCodiceFornitore.Text = frmCC.CodiceCliente
            cmbFornitore.SelectedValue = frmCC.CodiceCliente
        End If

    End Sub


    ''' <summary>
    ''' Picking an origin lot is possible only after a numeric origin article ID is set, and the
    ''' picker lists lots of that article.
    ''' </summary>
    Private Sub cmdScegliLottoOrigine_Click(sender As Object, e As EventArgs) Handles cmdScegliLottoOrigine.Click
        If IsNumeric(txtIDArticoloLottoOrigine.Text) Then
            Dim frmSceltaLotto As New frmScegliLotto
            frmSceltaLotto.avvia(txtIDArticoloLottoOrigine.Text, False, frmScegliLotto.TipoVisualizzazioneGrigliaSceltaLotto.Compatta, True)

            ' An IDLotto of -1 or less from the picker means nothing was chosen, and the origin
            ' fields are then cleared.
            If frmSceltaLotto.IDLotto > -1 Then
                txtLottoOrigine.Text = frmSceltaLotto.CodiceLotto
                dtaDataScadenzaLottoOrigine.Value = frmSceltaLotto.DataScadenza
                txtIDLottoOrigine.Text = frmSceltaLotto.IDLotto

                ' The chosen origin lot's dates are copied into this lot's dates, and the lot
                ' number is rebuilt from its code.
                CaricaDateDalottoOrigine(frmSceltaLotto.IDLotto)
                txtLotto.Text = GetNumeroLottoDaCodiceLottoorigine(txtLottoOrigine.Text, "")
            Else
                txtLottoOrigine.Text = ""
                ' Clearing txtIDLottoOrigine makes the numeric check in InserisciLotto and
                ' AggiornaLotto fail for worked lots.
                dtaDataScadenzaLottoOrigine.IsNullDate = True
                txtIDLottoOrigine.Text = ""

            End If

        End If

    End Sub
    ''' <summary>
    ''' Strips a three-character prefix "CO.", "SU." or "CF." from an origin lot code. For example
    ''' "CO.1234" gives "1234", while "AB.1234" or a code of three characters or fewer gives
    ''' strAltrimenti.
    ''' </summary>
    Private Function GetNumeroLottoDaCodiceLottoorigine(strCodiceLottoOrigine As String, strAltrimenti As String) As String
        GetNumeroLottoDaCodiceLottoorigine = strAltrimenti

        ' Length must be over 3 so that Substring(0, 3) is valid and something is left after the
        ' prefix.
        If strCodiceLottoOrigine.Length > 3 Then
            Select Case strCodiceLottoOrigine.Substring(0, 3)
                Case "CO.", "SU.", "CF."
                    GetNumeroLottoDaCodiceLottoorigine = strCodiceLottoOrigine.Substring(3)
            End Select
        End If
    End Function

    ''' <summary>
    ''' Sets both the supplier code textbox and the supplier combo from the chosen record. Closing
    ''' without a choice leaves them unchanged.
    ''' </summary>
    Private Sub cmdScegliFornitore_Click(sender As Object, e As EventArgs) Handles cmdScegliFornitore.Click
        Dim frmCC As New frmScegliCliente
        frmCC.avvia(True, frmScegliCliente.TipoVisualizzazioneGrigliaCliente.Altro)
        If frmCC.CodiceCliente Is Nothing Then
            'FORM CHIUSO SENZA SELEZIONE
        Else
            txtCodiceFornitore.Text = frmCC.CodiceCliente
            cmbFornitore.SelectedValue = frmCC.CodiceCliente
        End If

    End Sub

    ''' <summary>
    ''' Changes only the origin article fields. It does not clear an origin lot that was already
    ''' chosen.
    ''' </summary>
    Private Sub cmdScegliArticoloLottoOrigine_Click(sender As Object, e As EventArgs) Handles cmdScegliArticoloLottoOrigine.Click
        Dim frmSA As New frmScegliArticolo
        frmSA.avvia(3, frmScegliArticolo.TipoVisualizzazioneGrigliaArticolo.Altro)

        If frmSA.CodiceArticolo Is Nothing Then
            'FORM CHIUSO SENZA SELEZIONE
        Else
            txtIDArticoloLottoOrigine.Text = frmSA.CodiceArticolo
            txtArticoloLottoOrigine.Text = frmSA.CodiceGestionale
            txtDescrizioneArticoloLottoOrigine.Text = frmSA.Descrizione
        End If
    End Sub

    ''' <summary>
    ''' Copies the delivery, production and expiry dates of the given lot into this form's date
    ''' pickers.
    ''' </summary>
    Private Sub CaricaDateDalottoOrigine(intIDLotto As Integer)
        Dim blnLottoAperto As Boolean
        Dim ld As SqlClient.SqlDataReader
        txtCodifica.Text = ""
        ' blnLottoAperto is True when this method opened the connection itself, and only then does
        ' Finally close it.
        If frmMain.MDBConnection.State = ConnectionState.Open Then
            blnLottoAperto = False
        Else
            blnLottoAperto = True
            frmMain.MDBConnection.Open()
        End If
        Try

            frmMain.cmdLeggiLottoFromID.Parameters("@IDLotto").Value = intIDLotto
            ld = frmMain.cmdLeggiLottoFromID.ExecuteReader()
            If ld.Read Then

                If Not ld("DataConsegna") Is DBNull.Value Then
                    dtaConsegna.Value = ld("DataConsegna")
                End If
                If Not ld("DataProd") Is DBNull.Value Then
                    dtaProduzione.Value = ld("DataProd")
                    ' A null production date unchecks the picker and sets it to the current time
                    ' instead.
                    dtaProduzione.Checked = True

                Else
                    dtaProduzione.Value = Now
                    dtaProduzione.Checked = False
                End If

                If Not ld("DataScad") Is DBNull.Value Then
                    dtaScadenza.Value = ld("DataScad")
                End If
            End If

        Catch ex As Exception
            frmMain.logger.Error("Errore nel recupero delle date associate al lotto", ex)
            MsgBox("Errore nel recupero delle date associate al lotto", vbExclamation, "Lotto non trovato")
        Finally
            If blnLottoAperto Then
                Try
                    frmMain.MDBConnection.Close()
                Catch ex As Exception

                End Try
            End If
        End Try

    End Sub

    ''' <summary>
    ''' Fills the origin-lot fields from the lot with the given ID and its article. The connection
    ''' opened here is closed only when this method opened it, as in CaricaDateDalottoOrigine.
    ''' </summary>
    Private Sub CaricaDatiDalottoOrigine(intIDLotto As Integer)
        Dim blnLottoAperto As Boolean
        Dim ra As SqlClient.SqlDataReader = Nothing
        Dim ld As SqlClient.SqlDataReader = Nothing
        txtCodifica.Text = ""
        If frmMain.MDBConnection.State = ConnectionState.Open Then
            blnLottoAperto = False
        Else
            blnLottoAperto = True
            frmMain.MDBConnection.Open()
        End If

        Try

            frmMain.cmdLeggiLottoFromID.Parameters("@IDLotto").Value = intIDLotto
            ld = frmMain.cmdLeggiLottoFromID.ExecuteReader()
            If ld.Read Then

                ' ID, DataScad and Lotto are copied without null checks. A null raises an
                ' exception that the Catch below reports.
                txtIDLottoOrigine.Text = ld("ID")
                dtaDataScadenzaLottoOrigine.Value = ld("DataScad")
                txtLottoOrigine.Text = ld("Lotto")

                txtIDArticoloLottoOrigine.Text = ld("CodArt")
                frmMain.cmdLeggiArticolo.Parameters("@Codice").Value = txtIDArticoloLottoOrigine.Text
                ra = frmMain.cmdLeggiArticolo.ExecuteReader
                If ra.Read Then
                    txtDescrizioneArticoloLottoOrigine.Text = ra("Descrizione")
                    txtArticoloLottoOrigine.Text = ra("CodiceGestionale")
                End If
                ra.Close()

            End If
        Catch ex As Exception
            frmMain.logger.Error("Errore nel recupero delle date associate al lotto", ex)
            MsgBox("Errore nel recupero delle date associate al lotto", vbExclamation, "Lotto non trovato")
        Finally
            Try
                If ld IsNot Nothing Then
                    ld.Close()
                End If
            Catch ex As Exception

            End Try
            Try
                If ra IsNot Nothing Then
                    ra.Close()
                End If
            Catch ex As Exception

            End Try
            If blnLottoAperto Then
                Try
                    frmMain.MDBConnection.Close()
                Catch ex As Exception

                End Try
            End If
        End Try

    End Sub


    Private Sub txtCodiceFornitore_TextChanged(sender As Object, e As EventArgs) Handles txtCodiceFornitore.TextChanged
    End Sub

    ''' <summary>
    ''' Clearing the supplier code makes the numeric supplier check fail, so a resold lot cannot be
    ''' saved until a supplier is chosen again.
    ''' </summary>
    Private Sub cmdEliminaFornitore_Click(sender As Object, e As EventArgs) Handles cmdEliminaFornitore.Click
        txtCodiceFornitore.Text = ""
        cmbFornitore.SelectedIndex = -1

    End Sub

    ''' <summary>
    ''' Removes the origin lot choice and empties its expiry date. A worked lot then cannot be saved
    ''' until a new origin lot is picked.
    ''' </summary>
    Private Sub cmbCancellaLotto_Click(sender As Object, e As EventArgs) Handles cmbCancellaLotto.Click
        txtLottoOrigine.Text = ""
        txtIDLottoOrigine.Text = ""
        dtaDataScadenzaLottoOrigine.IsNullDate = True
    End Sub

End Class
