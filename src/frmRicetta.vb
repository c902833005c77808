''' <summary>
''' Edits one recipe in a modal form: a header and a grid of ingredient lines, each line being an
''' article with a quantity and notes. The constructor binds the combos, then the caller runs avvia;
''' a real ID loads the header through caricaRicetta, which in turn refreshes the ingredient grid.
''' All database work uses the shared connection and prebuilt commands on frmMain, and the helpers
''' check the connection state so they can run inside a caller that already opened it. The text of
''' txtID acts as form state: while it is empty the header is unsaved, adding an ingredient first
''' saves the header, and once it is filled saves go to the update command. Duplication inserts a
''' copy of the header and its lines under a new ID, can deprecate the old recipe, and then reloads
''' the form on the copy.
''' </summary>
Public Class frmRicetta

    ''' <summary>
    ''' A negative ID opens a blank form for a new recipe, keeping the defaults set in the
    ''' constructor and showing "--" as the last-change stamp. Any other ID, for example avvia(15),
    ''' loads recipe 15 first. In both cases ShowDialog blocks the caller until the form is closed.
    ''' </summary>
    Public Sub avvia(ByVal intID As Integer)
        If intID < 0 Then
            lblUltimaModifica.Text = "--"
            Me.ShowDialog()
        Else
            caricaRicetta(intID)
            Me.ShowDialog()
        End If
    End Sub

    ''' <summary>
    ''' Opens the shared connection, reads at most one header row for the ID and copies its columns
    ''' into the controls, replacing nulls with defaults. If no row matches, the header controls
    ''' keep their current values, but the ingredient grid is still reloaded before the connection
    ''' is closed.
    ''' </summary>
    Private Sub caricaRicetta(ByVal intID As Integer)
        Dim drRead As SqlClient.SqlDataReader

        ' The connection stays open while the lookup helper and caricaDettaglioRicetta run. Both
        ' see it already open, so they leave the final Close to this method.
        frmMain.MDBConnection.Open()
        frmMain.cmdLeggiRicetta.Parameters("@IDRicetta").Value = intID
        drRead = frmMain.cmdLeggiRicetta.ExecuteReader()

        If drRead.Read() Then
            ' Carico i campi
            txtID.Text = drRead.Item("ID")
            ' The description is the only nullable-looking text column that is cast without a
            ' DBNull check.
            txtRicetta.Text = CType(drRead.Item("Descrizione"), String)
            If drRead.Item("Note") Is DBNull.Value Then
                txtNote.Text = ""
            Else
                txtNote.Text = CType(drRead.Item("Note"), String)
            End If
            If drRead.Item("Tipologia") Is DBNull.Value Then
                cmbTipologia.SelectedItem = Nothing
            Else
                ' Selecting by value only works because caricaCombi already bound cmbTipologia in
                ' the constructor, before avvia could call this method.
                cmbTipologia.SelectedValue = CType(drRead.Item("Tipologia"), String)
            End If
            If drRead.Item("IDArticoloProdotto") Is DBNull.Value Then
                cmbArticolo.SelectedValue = Nothing
            Else
                ' Once the article combo is set, ImpostaCodiceCorrettoRicetta fills txtGestionale
                ' from that article. It runs while this reader is still open on the same
                ' connection.
                cmbArticolo.SelectedValue = CType(drRead.Item("IDArticoloProdotto"), Integer)
                ImpostaCodiceCorrettoRicetta()
            End If

            ' A null column falls back to a default: 1 standard turn, 1 expected yield and 12
            ' months of duration. The save path later converts these boxes to Decimal and Integer.
            If drRead.Item("GiriStandard") Is DBNull.Value Then
                txtGiriStandard.Text = 1
            Else
                txtGiriStandard.Text = CType(drRead.Item("GiriStandard"), String)
            End If
            If drRead.Item("ResaAttesa") Is DBNull.Value Then
                txtResaAttesa.Text = 1
            Else
                txtResaAttesa.Text = CType(drRead.Item("ResaAttesa"), String)
            End If
            If drRead.Item("DurataMesi") Is DBNull.Value Then
                txtDurataMesi.Text = 12
            Else
                txtDurataMesi.Text = CType(drRead.Item("DurataMesi"), String)
            End If
            If drRead.Item("EtichettaTipo") Is DBNull.Value Then
                txtEtichettaTipo.Text = ""
            Else
                txtEtichettaTipo.Text = CType(drRead.Item("EtichettaTipo"), String)
            End If
            If drRead.Item("Evento1") Is DBNull.Value Then
                txtEvento1.Text = ""
            Else
                txtEvento1.Text = CType(drRead.Item("Evento1"), String)
            End If
            If drRead.Item("Evento2") Is DBNull.Value Then
                txtEvento2.Text = ""
            Else
                txtEvento2.Text = CType(drRead.Item("Evento2"), String)
            End If
            If drRead.Item("Evento3") Is DBNull.Value Then
                txtEvento3.Text = ""
            Else
                txtEvento3.Text = CType(drRead.Item("Evento3"), String)
            End If
            If drRead.Item("Evento4") Is DBNull.Value Then
                txtEvento4.Text = ""
            Else
                txtEvento4.Text = CType(drRead.Item("Evento4"), String)
            End If

            ' Status is selected by value from the bound status combo.
            cmbStatoRicetta.SelectedValue = CType(drRead.Item("Stato"), String)

            ' The stamp prefers the last modification date, falls back to the insert date, and is
            ' blank when both are null. It is shown as day/month/year with 24-hour hours and
            ' minutes.
            If drRead.Item("DataMod") Is DBNull.Value Then
                If drRead.Item("DataIns") Is DBNull.Value Then
                    lblUltimaModifica.Text = ""
                Else
                    lblUltimaModifica.Text = CDate(drRead.Item("DataIns")).ToString("dd/MM/yyyy HH:mm")
                End If
            Else
                lblUltimaModifica.Text = CDate(drRead.Item("DataMod")).ToString("dd/MM/yyyy HH:mm")
            End If

        End If

        ' This loader reads txtID. If no header row was found and txtID is empty, the conversion
        ' fails inside the loader, which reports the failure in its own message box.
        caricaDettaglioRicetta()

        frmMain.MDBConnection.Close()
    End Sub

    ''' <summary>
    ''' Runs the same article query twice, into two separate tables. This gives the header combo and
    ''' the ingredient combo independent binding positions, so choosing an article in one does not
    ''' move the other. In both combos ValueMember is Codice, so SelectedValue returns the article
    ''' code used by the save and lookup commands.
    ''' </summary>
    Private Sub caricaCombi()
        Dim adpCombo As SqlClient.SqlDataAdapter
        Dim dtCombo As New DataTable
        Dim dtComboDett As New DataTable

        frmMain.MDBConnection.Open()
        adpCombo = New SqlClient.SqlDataAdapter(frmMain.cmdCaricaComboArticoli)
        adpCombo.Fill(dtCombo)
        adpCombo.Fill(dtComboDett)

        ' Combo Articoli Prodotto
        cmbArticolo.DataSource = dtCombo.DefaultView
        cmbArticolo.DisplayMember = "Descrizione"
        cmbArticolo.ValueMember = "Codice"

        cmbArticoloDettaglio.DataSource = dtComboDett.DefaultView
        cmbArticoloDettaglio.DisplayMember = "Descrizione"
        cmbArticoloDettaglio.ValueMember = "Codice"

        ' The recipe types come from a typed table adapter instead of a command on frmMain.
        Dim tp As New Zalsarex.dbZalsarexTableAdapters.DesvarTableAdapter()
        cmbTipologia.DataSource = tp.GetTipologiaRicetta()

        frmMain.MDBConnection.Close()
    End Sub

    ''' <summary>
    ''' Opens the article chooser and narrows it by the current recipe type: production passes 2 and
    ''' packaging passes 3 as the first argument, while any other type uses the overload with no
    ''' number. The chooser's properties are read after avvia returns.
    ''' </summary>
    Private Sub cmdCercaArticolo_Click(sender As Object, e As EventArgs) Handles cmdCercaArticolo.Click
        Dim frm = New frmScegliArticolo()

        Select Case cmbTipologia.SelectedValue
            Case frmMain.TipoRicette.Produzione
                frm.avvia(2, frmScegliArticolo.TipoVisualizzazioneGrigliaArticolo.Altro)
            Case frmMain.TipoRicette.Confezionamento
                frm.avvia(3, frmScegliArticolo.TipoVisualizzazioneGrigliaArticolo.Altro)
            Case Else
                frm.avvia(frmScegliArticolo.TipoVisualizzazioneGrigliaArticolo.Altro)
        End Select

        ' A chooser that returns no article code clears both the code box and the header article
        ' selection.
        If frm.CodiceArticolo Is Nothing Then
            txtGestionale.Text = ""
            Call pulisciCampi()
        Else
            txtGestionale.Text = frm.CodiceGestionale
            cmbArticolo.SelectedValue = frm.CodiceArticolo
        End If
    End Sub

    ''' <summary>
    ''' Resets only the header article combo; each caller clears the code box itself.
    ''' </summary>
    Private Sub pulisciCampi()
        cmbArticolo.SelectedIndex = -1
    End Sub

    ''' <summary>
    ''' On failure SalvaRicetta has already shown its own error, so only success needs a message
    ''' here.
    ''' </summary>
    Private Sub cmdConferma_Click(sender As Object, e As EventArgs) Handles cmdConferma.Click
        If SalvaRicetta() Then
            MsgBox("Ricetta salvata.", MsgBoxStyle.Information, "")
        End If
    End Sub

    ''' <summary>
    ''' Saves the header and returns True on success. An empty txtID chooses the insert command,
    ''' stamped with creation time and user; a filled one chooses the update command, stamped with
    ''' modification time and user. Any exception is shown to the user and turned into False. The
    ''' Finally block closes the shared connection whoever opened it, so callers must reopen it
    ''' before running further commands.
    ''' </summary>
    Private Function SalvaRicetta() As Boolean
        Dim cmd As SqlClient.SqlCommand

        Try
            ' Apro la connessione
            If Not frmMain.MDBConnection.State = ConnectionState.Open Then
                frmMain.MDBConnection.Open()
            End If

            ' Preparo il Comando
            If txtID.Text = "" Then
                ' The insert and update commands are shared objects on frmMain, so every parameter
                ' they use is reassigned on every save.
                cmd = frmMain.cmdCreaRicetta
                cmd.Parameters("@DataIns").Value = Now()
                cmd.Parameters("@UserIns").Value = System.Environment.UserName()
            Else
                cmd = frmMain.cmdModificaRicetta
                ' This conversion throws if txtID holds non-numeric text, which sends the save to
                ' the Catch block.
                cmd.Parameters("@IDRicetta").Value = CType(txtID.Text, Integer)
                cmd.Parameters("@DataMod").Value = Now()
                cmd.Parameters("@UserMod").Value = System.Environment.UserName()
            End If

            ' Imposto i parametri
            cmd.Parameters("@Descrizione").Value = txtRicetta.Text
            ' The type is written as the combo's bound value rather than its displayed text.
            cmd.Parameters("@Tipologia").Value = cmbTipologia.SelectedValue
            cmd.Parameters("@Note").Value = txtNote.Text

            ' With no article selected, SelectedValue is Nothing, and DBNull is written so the
            ' column is stored as null.
            If cmbArticolo.SelectedValue Is Nothing Then
                cmd.Parameters("@IDArticoloProdotto").Value = DBNull.Value
            Else
                cmd.Parameters("@IDArticoloProdotto").Value = cmbArticolo.SelectedValue
            End If

            ' These conversions use the current culture. Under an Italian culture "1,5" becomes
            ' 1.5, while text such as "abc" throws, nothing is written, and the method returns
            ' False.
            cmd.Parameters("@GiriStandard").Value = CType(txtGiriStandard.Text, Decimal)
            cmd.Parameters("@ResaAttesa").Value = CType(txtResaAttesa.Text, Decimal)
            cmd.Parameters("@DurataMesi").Value = CType(txtDurataMesi.Text, Integer)
            ' Status is taken from the combo here, unlike duplication, which always writes the
            ' active status.
            cmd.Parameters("@Stato").Value = CType(cmbStatoRicetta.SelectedValue, String)
            cmd.Parameters("@Evento1").Value = txtEvento1.Text
            cmd.Parameters("@Evento2").Value = txtEvento2.Text
            cmd.Parameters("@Evento3").Value = txtEvento3.Text
            cmd.Parameters("@Evento4").Value = txtEvento4.Text
            cmd.Parameters("@EtichettaTipo").Value = txtEtichettaTipo.Text

            ' After the insert the new ID is read from cmdLeggiUtlimoIDRicetta into txtID; a
            ' non-empty txtID sends every later save to cmdModificaRicetta.
            cmd.ExecuteNonQuery()

            ' Aggiorno l'ID nel caso fosse stata una nuova ricetta
            If cmd Is frmMain.cmdCreaRicetta Then txtID.Text = frmMain.cmdLeggiUtlimoIDRicetta.ExecuteScalar()

            ' By this point a new recipe has its ID in txtID, so the next save goes to the update
            ' command.
            Return True
        Catch ex As Exception
            ' The exception text is appended so the user sees the database error.
            MsgBox("ATTENZIONE! Ricetta non Modificata / Aggiunta!" & vbNewLine & ex.Message, MsgBoxStyle.Critical, "Errore")
            Return False
        Finally
            ' Chiudo la connessione
            frmMain.MDBConnection.Close()
        End Try
    End Function

    Private Sub frmRicetta_Load(sender As Object, e As EventArgs) Handles Me.Load
    End Sub

    ''' <summary>
    ''' Reloads the ingredient grid for the recipe in txtID. It remembers whether the connection was
    ''' already open and closes it in Finally only if it opened it itself. This lets it run inside
    ''' caricaRicetta, cmdAggiungiDettaglio and cmbEliminaDettaglio without closing their
    ''' connection.
    ''' </summary>
    Private Sub caricaDettaglioRicetta()
        ' Declared outside the Try so Finally can read it. If the ID conversion throws before the
        ' state check, it is still False and Finally closes the connection.
        Dim blnConnessioneAperta As Boolean
        Try
            Dim adp As SqlClient.SqlDataAdapter
            Dim dt As DataTable
            Dim intID As Long

            ' An empty or non-numeric txtID throws here, and the error goes to the message box in
            ' Catch.
            intID = CType(txtID.Text, Long)
            blnConnessioneAperta = False

            ' Apro la connessione se non è già aperta
            If Not frmMain.MDBConnection.State = ConnectionState.Open Then
                frmMain.MDBConnection.Open()
            Else
                blnConnessioneAperta = True
            End If

            ' Carico il Datatable con la griglia dello storico passando l'id
            frmMain.cmdLeggiRicettaDettaglioPerGriglia.Parameters("@IDRicetta").Value = CInt(intID)

            ' A new DataTable is filled on each call, so the grid always shows the current
            ' database rows and never appends to the old ones.
            adp = New SqlClient.SqlDataAdapter(frmMain.cmdLeggiRicettaDettaglioPerGriglia)
            dt = New DataTable
            adp.Fill(dt)

            grdDettaglio.DataSource = dt
            ' RetrieveStructure rebuilds the columns from the new table, which drops earlier
            ' column settings. That is why hiding, sizing and formatting are repeated after it on
            ' every reload.
            grdDettaglio.RetrieveStructure()
            ' ID is hidden but kept in the grid, because editing and deleting read the line key
            ' from Cells("ID").
            grdDettaglio.RootTable.Columns("ID").Visible = False

            grdDettaglio.AutoSizeColumns()
            ' Shows four decimals with a thousands separator; for example, 1234.5 is shown as
            ' 1,234.5000, with the separators following the culture.
            grdDettaglio.RootTable.Columns("Quantita").FormatString = "#,##0.0000"
            ' Far alignment right-aligns the quantities in a left-to-right layout.
            grdDettaglio.RootTable.Columns("Quantita").TextAlignment = Janus.Windows.GridEX.TextAlignment.Far

        Catch ex As Exception
            MsgBox("Errore nel carico del dettaglio della ricetta selezionata:" & vbNewLine & ex.Message, MsgBoxStyle.Critical)
        Finally
            ' Chiudo la connessione
            If Not blnConnessioneAperta Then
                frmMain.MDBConnection.Close()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Picks an ingredient through the article chooser. Both production and packaging types pass 2
    ''' and 1, and any other type uses the overload with no numbers. The chosen article is rejected
    ''' if it is the recipe's own produced article or is already in the grid. Otherwise its code,
    ''' combo value and unit of measure are filled in and the cursor moves to the quantity box.
    ''' </summary>
    Private Sub cmdCercaArticoloDettaglio_Click(sender As Object, e As EventArgs) Handles cmdCercaArticoloDettaglio.Click
        Dim frm As New frmScegliArticolo

        Select Case cmbTipologia.SelectedValue
            Case frmMain.TipoRicette.Produzione
                frm.avvia(2, 1, frmScegliArticolo.TipoVisualizzazioneGrigliaArticolo.Altro)
            Case frmMain.TipoRicette.Confezionamento
                frm.avvia(2, 1, frmScegliArticolo.TipoVisualizzazioneGrigliaArticolo.Altro)
            Case Else
                frm.avvia(frmScegliArticolo.TipoVisualizzazioneGrigliaArticolo.Altro)
        End Select

        If frm.CodiceArticolo Is Nothing Then
            txtGestionaleDettaglio.Text = ""
        Else
            ' Compares the chosen article with the product in the header combo so a recipe cannot
            ' use its own output as an ingredient.
            If frm.CodiceArticolo = cmbArticolo.SelectedValue Then
                MsgBox("L'articolo non può essere ingrediente di se stesso!", MsgBoxStyle.Exclamation, "Ingrediente")
            Else
                ' Checks for duplicates only against the lines currently loaded in the grid.
                If CercaArticoloinDettaglio(frm.CodiceArticolo) = True Then
                    MsgBox("L'articolo è già presente come ingrediente!", MsgBoxStyle.Exclamation, "Ingrediente")
                Else
                    txtGestionaleDettaglio.Text = frm.CodiceGestionale
                    cmbArticoloDettaglio.SelectedValue = frm.CodiceArticolo
                    lblUM.Text = frm.UM
                    txtQuantitaDettaglio.Focus()
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Scans every record row of the grid, skipping group and other non-record rows, and returns
    ''' True if any Codice cell equals the given code. For example, a grid holding codes 12 and 40
    ''' gives True for 40 and False for 41. The loop does not stop at the first match, but this does
    ''' not change the result.
    ''' </summary>
    Private Function CercaArticoloinDettaglio(strCodice As String) As Boolean
        Dim blnTrovato As Boolean
        blnTrovato = False

        For Each r As Janus.Windows.GridEX.GridEXRow In grdDettaglio.GetDataRows()
            If r.RowType = Janus.Windows.GridEX.RowType.Record Then
                ' Faccio la ricerca dell'articolo indicato
                If r.Cells("Codice").Value = strCodice Then
                    ' Trovato
                    blnTrovato = True
                End If
            End If
        Next

        Return blnTrovato
    End Function

    ''' <summary>
    ''' Adds or updates one ingredient line. First it checks that an article and a numeric quantity
    ''' are present. For a recipe that is not saved yet, it asks the user and then saves the header
    ''' so the line has a recipe ID. It then runs the update command if a line was loaded for
    ''' editing, otherwise the insert, reloads the grid and clears the line fields.
    ''' </summary>
    Private Sub cmdAggiungiDettaglio_Click(sender As Object, e As EventArgs) Handles cmdAggiungiDettaglio.Click
        Dim cmd As SqlClient.SqlCommand
        Dim blnExit As Boolean = False
        ' Controllo prima di salvare che vi sia tutto quello che serve
        If Not IsNumeric(txtQuantitaDettaglio.Text) Or (txtGestionaleDettaglio.Text = "") Then
            MsgBox("Manca l'articolo o la quantità per inserire l'ingrediente!", MsgBoxStyle.Exclamation, "Ingrediente")
            Exit Sub
        End If

        ' Prima di aggiungere controllo che non vi è l'ID Ricetta
        If Not IsNumeric(txtID.Text) Then
            ' Se non è numerico vuol dire che la ricetta è nuova, chiedo se posso salvare dettaglio ed intestazione
            If MsgBox("Per inserire l'ingrediente bisogna prima salvare la ricetta." & vbNewLine & "Si vuole salvare la Ricetta?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Nuova ricetta") = MsgBoxResult.No Then
                ' Answering No leaves everything unsaved.
                Exit Sub
            End If
        End If

        ' Only an empty txtID triggers the header save; a filled txtID means the header already
        ' exists.
        If txtID.Text = "" Then
            ' Provo a salvare la testata della ricetta
            blnExit = SalvaRicetta()

            ' SalvaRicetta has already shown the database error, and this second message points
            ' the user to the header fields.
            If blnExit = False Then
                MsgBox("Compilare i campi testata prima di inserire gli ingredienti!", MsgBoxStyle.Information, "Ricetta nuova")
                Exit Sub
            End If
        Else
            ' An existing recipe skips the header save and goes straight to saving the line.
            blnExit = True
        End If

        ' Se il salvataggio della testata è andato bene o è ok, continuo
        If blnExit Then
            Try
                ' Opening here is needed because SalvaRicetta's Finally closed the connection.
                ' Keeping it open during the reload below also makes caricaDettaglioRicetta leave
                ' the Close to this method.
                frmMain.MDBConnection.Open()

                ' txtIDDettaglio is filled only by caricaDatiDettaglioRicetta. A filled box turns
                ' this into an update of that line; an empty one inserts a new line.
                If txtIDDettaglio.Text <> "" Then
                    cmd = frmMain.cmdModificaRicettaDettaglio
                    cmd.Parameters("@IDDettaglio").Value = txtIDDettaglio.Text
                    cmd.Parameters("@DataMod").Value = Now()
                    cmd.Parameters("@UserMod").Value = System.Environment.UserName()
                Else
                    cmd = frmMain.cmdCreaRicettaDettaglio
                    cmd.Parameters("@DataIns").Value = Now()
                    cmd.Parameters("@UserIns").Value = System.Environment.UserName()
                End If

                ' Links the line to the header through txtID, which now holds either the loaded ID
                ' or the one just assigned by the header save.
                cmd.Parameters("@IDRicetta").Value = CType(txtID.Text, Integer)
                cmd.Parameters("@IDArticolo").Value = cmbArticoloDettaglio.SelectedValue
                cmd.Parameters("@Quantita").Value = CType(txtQuantitaDettaglio.Text, Decimal)
                cmd.Parameters("@Note").Value = txtNoteDettaglio.Text

                cmd.ExecuteNonQuery()

                ' Ricarico il dettaglio
                caricaDettaglioRicetta()
                ' Pulisco i campi
                pulisciCampiDettaglio()

            Catch ex As Exception
                ' The error is logged with its exception before the user is told.
                frmMain.logger.Error("ATTENZIONE! Dettaglio non Modificato / Aggiunto!", ex)
                MsgBox("ATTENZIONE! Dettaglio non Modificato / Aggiunto!" & vbNewLine & ex.Message, MsgBoxStyle.Critical, "Errore")
            Finally
                ' Chiudo la connessione
                Try
                    ' Errors from Close are caught and ignored, so they cannot replace the outcome
                    ' the user has already been shown.
                    frmMain.MDBConnection.Close()
                Catch ex As Exception

                End Try
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Clearing txtIDDettaglio switches the next add back from updating a line to inserting a new
    ''' one.
    ''' </summary>
    Private Sub pulisciCampiDettaglio()
        cmbArticoloDettaglio.SelectedIndex = -1
        txtGestionaleDettaglio.Text = ""
        txtQuantitaDettaglio.Text = ""
        txtNoteDettaglio.Text = ""
        txtIDDettaglio.Text = ""
    End Sub

    ''' <summary>
    ''' Looks up the article selected in the ingredient combo and fills its code and unit of
    ''' measure. The reader is closed before returning, and the connection is closed only if this
    ''' method opened it, so callers holding the connection open can keep running commands.
    ''' </summary>
    Private Sub ImpostaCodiceCorrettoDettaglio()
        Dim drRead As SqlClient.SqlDataReader
        Dim lngCodice As Long = 0
        Dim blnEraAperta As Boolean

        If frmMain.MDBConnection.State = ConnectionState.Open Then
            blnEraAperta = True
        Else
            blnEraAperta = False
            frmMain.MDBConnection.Open()
        End If

        ' Carico il Codice Gestionale del prodotto corrente
        frmMain.cmdLeggiArticolo.Parameters("@Codice").Value = cmbArticoloDettaglio.SelectedValue
        drRead = frmMain.cmdLeggiArticolo.ExecuteReader()
        If drRead.Read() Then
            txtGestionaleDettaglio.Text = drRead.Item("CodiceGestionale")

            lblUM.Text = drRead.Item("UnitaMisura")
        End If
        drRead.Close()

        ' Se non ero già collegato chiudo la connessione, altrimenti restituisco il controllo all'oggetto chiamante
        If blnEraAperta = False Then
            frmMain.MDBConnection.Close()
        End If
    End Sub

    ''' <summary>
    ''' Same lookup for the header article, filling only the code box. If no row is found, the box
    ''' keeps its current text.
    ''' </summary>
    Private Sub ImpostaCodiceCorrettoRicetta()
        Dim drRead As SqlClient.SqlDataReader
        Dim lngCodice As Long = 0
        Dim blnEraAperta As Boolean

        If frmMain.MDBConnection.State = ConnectionState.Open Then
            blnEraAperta = True
        Else
            blnEraAperta = False
            frmMain.MDBConnection.Open()
        End If

        ' Carico il Codice Gestionale del prodotto corrente
        frmMain.cmdLeggiArticolo.Parameters("@Codice").Value = cmbArticolo.SelectedValue
        drRead = frmMain.cmdLeggiArticolo.ExecuteReader()
        If drRead.Read() Then
            txtGestionale.Text = drRead.Item("CodiceGestionale")
        End If
        drRead.Close()

        ' Se non ero già collegato chiudo la connessione, altrimenti restituisco il controllo all'oggetto chiamante
        If blnEraAperta = False Then
            frmMain.MDBConnection.Close()
        End If
    End Sub

    ''' <summary>
    ''' Reverse lookup: resolves the code typed in txtGestionale to an article, selects it in the
    ''' header combo and rewrites the box with the stored code. If nothing matches, both controls
    ''' are left unchanged.
    ''' </summary>
    Private Sub ImpostaCodiceCorrettoRicettaDaCodGestionale()
        Dim drRead As SqlClient.SqlDataReader
        Dim lngCodice As Long = 0
        Dim blnEraAperta As Boolean

        If frmMain.MDBConnection.State = ConnectionState.Open Then
            blnEraAperta = True
        Else
            blnEraAperta = False
            frmMain.MDBConnection.Open()
        End If

        ' Carico il Codice Gestionale del prodotto corrente
        frmMain.cmdLeggiArticoloDaCodGestionale.Parameters("@CodiceGestionale").Value = txtGestionale.Text
        drRead = frmMain.cmdLeggiArticoloDaCodGestionale.ExecuteReader()
        If drRead.Read() Then
            cmbArticolo.SelectedValue = CInt(drRead.Item("Codice"))
            txtGestionale.Text = drRead.Item("CodiceGestionale")
        End If
        drRead.Close()

        ' Se non ero già collegato chiudo la connessione, altrimenti restituisco il controllo all'oggetto chiamante
        If blnEraAperta = False Then
            frmMain.MDBConnection.Close()
        End If
    End Sub

    ''' <summary>
    ''' The same reverse lookup for the ingredient fields, which also shows the unit of measure of
    ''' the matched article.
    ''' </summary>
    Private Sub ImpostaCodiceCorrettoDettaglioDaCodiceGestionale()
        Dim drRead As SqlClient.SqlDataReader
        Dim lngCodice As Long = 0
        Dim blnEraAperta As Boolean

        If frmMain.MDBConnection.State = ConnectionState.Open Then
            blnEraAperta = True
        Else
            blnEraAperta = False
            frmMain.MDBConnection.Open()
        End If

        ' Carico il Codice Gestionale del prodotto corrente
        frmMain.cmdLeggiArticoloDaCodGestionale.Parameters("@CodiceGestionale").Value = txtGestionaleDettaglio.Text
        drRead = frmMain.cmdLeggiArticoloDaCodGestionale.ExecuteReader()
        If drRead.Read() Then
            cmbArticoloDettaglio.SelectedValue = CInt(drRead.Item("Codice"))
            txtGestionaleDettaglio.Text = drRead.Item("CodiceGestionale")
            lblUM.Text = drRead.Item("UnitaMisura")
        End If
        drRead.Close()

        ' Se non ero già collegato chiudo la connessione, altrimenti restituisco il controllo all'oggetto chiamante
        If blnEraAperta = False Then
            frmMain.MDBConnection.Close()
        End If
    End Sub

    ''' <summary>
    ''' Deletes the current grid line after the user confirms. Non-record rows and an empty
    ''' selection are ignored. The reload runs while this method holds the connection open, so the
    ''' Finally block here closes it.
    ''' </summary>
    Private Sub cmbEliminaDettaglio_Click(sender As Object, e As EventArgs) Handles cmbEliminaDettaglio.Click
        Dim intID As Long

        Try
            If Not grdDettaglio.CurrentRow Is Nothing Then
                If grdDettaglio.CurrentRow.RowType <> Janus.Windows.GridEX.RowType.Record Then
                    Exit Sub
                End If

                If MsgBox("Sei sicuro di voler eliminare il dettaglio?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, Nothing) = vbYes Then
                    ' The line key comes from the hidden ID column set up in
                    ' caricaDettaglioRicetta.
                    intID = grdDettaglio.CurrentRow.Cells("ID").Value
                    frmMain.MDBConnection.Open()
                    ' Elimino il movimento
                    frmMain.cmdEliminaRicettaDettaglio.Parameters("@IDDettaglio").Value = intID
                    frmMain.cmdEliminaRicettaDettaglio.ExecuteNonQuery()
                    ' Ricarico il dettaglio
                    Call caricaDettaglioRicetta()
                End If
            End If
        Catch ex As Exception
            frmMain.logger.Error("ATTENZIONE! Dettaglio non Eliminato!", ex)
            MsgBox("ATTENZIONE! Dettaglio non Eliminato!" & vbNewLine & ex.Message, MsgBoxStyle.Critical, "Errore")
        Finally
            ' Chiudo la connessione
            Try
                frmMain.MDBConnection.Close()
            Catch ex As Exception

            End Try
        End Try
    End Sub

    ''' <summary>
    ''' Loads the selected line into the editing fields, using its key from the hidden ID column;
    ''' group rows are ignored.
    ''' </summary>
    Private Sub cmbModificaDettaglio_Click(sender As Object, e As EventArgs) Handles cmbModificaDettaglio.Click
        ' Carico il movimento corrente
        If Not grdDettaglio.CurrentRow Is Nothing Then
            If grdDettaglio.CurrentRow.RowType <> Janus.Windows.GridEX.RowType.Record Then
                Exit Sub
            End If

            Dim intIDDettaglio As Long = grdDettaglio.CurrentRow.Cells("ID").Value
            caricaDatiDettaglioRicetta(intIDDettaglio)
        End If
    End Sub

    ''' <summary>
    ''' Clears the line fields, then reads the single line and copies its key, notes, quantity and
    ''' article into them. Filling txtIDDettaglio here is what makes the next add in
    ''' cmdAggiungiDettaglio update this line instead of inserting a new one.
    ''' </summary>
    Private Sub caricaDatiDettaglioRicetta(ByRef intIDDettaglio As Long)
        Try
            Dim drRead As SqlClient.SqlDataReader

            ' Pulisco i campi
            pulisciCampiDettaglio()

            ' The connection is opened here unconditionally, so the helper called below finds it
            ' open and leaves the Close to this method's Finally.
            frmMain.MDBConnection.Open()
            frmMain.cmdLeggiSingoloDettaglio.Parameters("@IDDettaglio").Value = intIDDettaglio
            frmMain.cmdLeggiSingoloDettaglio.ExecuteNonQuery()
            drRead = frmMain.cmdLeggiSingoloDettaglio.ExecuteReader()

            If drRead.Read Then
                txtIDDettaglio.Text = drRead.Item("ID")
                If drRead.Item("Note") Is DBNull.Value Then
                    txtNoteDettaglio.Text = ""
                Else
                    txtNoteDettaglio.Text = drRead.Item("Note")
                End If
                If drRead.Item("Quantita") Is Nothing Then
                    txtQuantitaDettaglio.Text = ""
                Else
                    txtQuantitaDettaglio.Text = drRead.Item("Quantita")
                End If

                If drRead.Item("IDArticolo") Is Nothing Then
                    cmbArticoloDettaglio.SelectedValue = Nothing
                Else
                    cmbArticoloDettaglio.SelectedValue = CInt(drRead.Item("IDArticolo"))
                    ' Fills the code box and unit of measure for the loaded article through the
                    ' lookup helper.
                    ImpostaCodiceCorrettoDettaglio()
                End If
            End If
        Catch ex As Exception
            frmMain.logger.Error("ATTENZIONE! Impossibile recuperare i dati del dettaglio selezionato!", ex)
            MsgBox("ATTENZIONE! Impossibile recuperare i dati del dettaglio selezionato!" & vbNewLine & ex.Message, MsgBoxStyle.Critical, "Errore")
        Finally
            ' Chiudo la connessione
            frmMain.MDBConnection.Close()
        End Try
    End Sub

    Private Sub cmdAnnulla_Click(sender As Object, e As EventArgs) Handles cmdAnnulla.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' The combos must be bound before avvia so caricaRicetta can select values by key. Status
    ''' defaults to active, and both article combos are cleared because binding a data source
    ''' selects its first row.
    ''' </summary>
    Sub New()

        ' Chiamata richiesta dalla finestra di progettazione.
        InitializeComponent()

        ' Aggiungere le eventuali istruzioni di inizializzazione dopo la chiamata a InitializeComponent().
        Call caricaCombi()
        cmbStatoRicetta.SelectedValue = frmMain.RICETTA_STATO_ATTIVO
        cmbArticolo.SelectedItem = Nothing
        cmbArticoloDettaglio.SelectedItem = Nothing
    End Sub

    ''' <summary>
    ''' Pressing Enter in the code box resolves the typed code to an article.
    ''' </summary>
    Private Sub txtGestionale_KeyUp(sender As Object, e As KeyEventArgs) Handles txtGestionale.KeyUp
        If e.KeyCode = Keys.Enter Then
            Call ImpostaCodiceCorrettoRicettaDaCodGestionale()
        End If
    End Sub

    ''' <summary>
    ''' Pressing Enter in the ingredient code box resolves the ingredient the same way.
    ''' </summary>
    Private Sub txtGestionaleDettaglio_KeyUp(sender As Object, e As KeyEventArgs) Handles txtGestionaleDettaglio.KeyUp
        If e.KeyCode = Keys.Enter Then
            Call ImpostaCodiceCorrettoDettaglioDaCodiceGestionale()
        End If
    End Sub

    ''' <summary>
    ''' Starts a new ingredient: clearing the line fields, including txtIDDettaglio, makes the next
    ''' add an insert.
    ''' </summary>
    Private Sub btnNuovoIngrediente_Click(sender As Object, e As EventArgs) Handles btnNuovoIngrediente.Click
        pulisciCampiDettaglio()
    End Sub

    ''' <summary>
    ''' Copies the loaded recipe: it inserts a new header from the current form values with the
    ''' status forced to active, reads the new ID, and copies the ingredient lines from the old ID
    ''' to the new one. The user may then mark the old recipe as deprecated, and the form reloads on
    ''' the copy. For example, duplicating recipe 15 into a new recipe 16 leaves txtID at 16 and the
    ''' grid showing 16's lines. If txtID is not numeric, the conversion throws and the error
    ''' message is shown instead.
    ''' </summary>
    Private Sub cmdDuplica_Click(sender As Object, e As EventArgs) Handles cmdDuplica.Click
        Dim cmd As SqlClient.SqlCommand
        Dim blnPerformClose As Boolean = False
        Dim NewIDRicetta As Integer
        ' One timestamp is shared by the new header, the copied lines and the status change, so
        ' all of them carry the same time.
        Dim dtAdesso As Date = Now()

        Try
            ' Prendo i dati utili
            Dim OldIDRicetta As Integer = CType(txtID.Text, Integer)

            ' Apro la connessione
            If Not frmMain.MDBConnection.State = ConnectionState.Open Then
                frmMain.MDBConnection.Open()
                ' Remembers that this method opened the connection, so it can close it before
                ' reloading the form.
                blnPerformClose = True
            End If

            ' Creare Testa della ricetta (con Stato attivo)
            cmd = frmMain.cmdCreaRicetta
            cmd.Parameters("@DataIns").Value = dtAdesso
            cmd.Parameters("@UserIns").Value = System.Environment.UserName()
            cmd.Parameters("@Descrizione").Value = txtRicetta.Text
            cmd.Parameters("@Tipologia").Value = cmbTipologia.SelectedValue
            cmd.Parameters("@Note").Value = txtNote.Text

            If cmbArticolo.SelectedValue Is Nothing Then
                cmd.Parameters("@IDArticoloProdotto").Value = DBNull.Value
            Else
                cmd.Parameters("@IDArticoloProdotto").Value = cmbArticolo.SelectedValue
            End If

            cmd.Parameters("@GiriStandard").Value = CType(txtGiriStandard.Text, Decimal)
            cmd.Parameters("@ResaAttesa").Value = CType(txtResaAttesa.Text, Decimal)
            cmd.Parameters("@DurataMesi").Value = CType(txtDurataMesi.Text, Integer)
            cmd.Parameters("@EtichettaTipo").Value = txtEtichettaTipo.Text
            ' The copy is always active, whatever status the combo shows.
            cmd.Parameters("@Stato").Value = frmMain.RICETTA_STATO_ATTIVO
            cmd.Parameters("@Evento1").Value = txtEvento1.Text
            cmd.Parameters("@Evento2").Value = txtEvento2.Text
            cmd.Parameters("@Evento3").Value = txtEvento3.Text
            cmd.Parameters("@Evento4").Value = txtEvento4.Text
            cmd.ExecuteNonQuery()

            ' Aggiorno l'ID nel caso fosse stata una nuova ricetta
            NewIDRicetta = CType(frmMain.cmdLeggiUtlimoIDRicetta.ExecuteScalar(), Integer)

            ' Dettaglio di BOM
            frmMain.cmdDuplicaRicettaDettaglio.Parameters("@NewIDRicetta").Value = NewIDRicetta     ' Nuovo ID Ricetta
            ' Uses the same creation stamp for the copied lines as for the new header.
            frmMain.cmdDuplicaRicettaDettaglio.Parameters("@DataIns").Value = dtAdesso
            frmMain.cmdDuplicaRicettaDettaglio.Parameters("@UserIns").Value = System.Environment.UserName()
            frmMain.cmdDuplicaRicettaDettaglio.Parameters("@OldIDRicetta").Value = OldIDRicetta     ' Prendo le quantità dal vecchio IDRicetta
            ' Any value returned by ExecuteScalar is ignored.
            frmMain.cmdDuplicaRicettaDettaglio.ExecuteScalar()

            ' Deprecating the original is optional; answering No leaves both recipes active.
            If MsgBox("Si vuole DEPRECARE la ricetta precedente?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Duplica ricetta") = MsgBoxResult.Yes Then
                frmMain.cmdImpostaStatoRicetta.Parameters("@Stato").Value = frmMain.RICETTA_STATO_DEPRECATO
                frmMain.cmdImpostaStatoRicetta.Parameters("@DataMod").Value = dtAdesso
                frmMain.cmdImpostaStatoRicetta.Parameters("@UserMod").Value = System.Environment.UserName()
                frmMain.cmdImpostaStatoRicetta.Parameters("@IDRicetta").Value = OldIDRicetta
                frmMain.cmdImpostaStatoRicetta.ExecuteScalar()
            End If

            ' Se non ero già collegato chiudo la connessione, altrimenti restituisco il controllo all'oggetto chiamante
            If blnPerformClose = True Then
                ' Closed before reloading because caricaRicetta opens the connection itself.
                frmMain.MDBConnection.Close()
            End If

            ' Apro la nuova ricetta
            Call caricaRicetta(NewIDRicetta)
        Catch ex As Exception
            frmMain.logger.Error("ATTENZIONE! Errore nella duplicazione della ricetta!", ex)
            MsgBox("ATTENZIONE! Errore nella duplicazione della ricetta!" & vbNewLine & ex.Message, MsgBoxStyle.Critical, "Errore")
        Finally
            ' Close can be called on an already closed connection, so this second call after the
            ' reload is harmless.
            frmMain.MDBConnection.Close()
        End Try
    End Sub

    Private Sub UiTab1_SelectedTabChanged(sender As Object, e As Janus.Windows.UI.Tab.TabEventArgs) Handles UiTab1.SelectedTabChanged

    End Sub
End Class
