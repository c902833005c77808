' Edits one sales order, a header with customer, dates, references, notes and volumes plus its
' article lines, all kept directly in the database. avvia prepares a new order with a fresh code
' or loads an existing one, then shows the form modally. The header of a new order is only
' inserted by aggiungiOrdine on the first add, confirm or line edit, and OrdineCreato records that
' it exists. Each line change is written straight to the database and followed by
' aggiornaDataGrid, which reloads the lines, marks over-delivered rows and recomputes the volume
' boxes. Articles found by code, barcode or chooser fill the entry fields through
' caricaDatiArticolo, with prices from frmListino, and all database work goes through connections
' and commands owned by frmMain that most methods open and close around their own use.
Imports System.Data.SqlClient
''' <summary>
''' Form state is the order code plus two flags; the article entry fields serve both adding a line
''' and modifying one, and which of btnAggiungi or btnConfermaModifica is visible tells the two
''' modes apart.
''' </summary>
Public Class frmOrdine
    ''' <summary>
    ''' Key of the order header, set in avvia from a new progressive or from the caller; every line
    ''' insert, line update, grid reload, volume recomputation and print uses it as the header key.
    ''' </summary>
    Private CodiceOrdine As Long
    ''' <summary>
    ''' Key of the line picked in btnModifica_Click; only btnConfermaModifica_Click reads it, so it
    ''' is meaningful only while the form is in modify mode.
    ''' </summary>
    Private CodiceMovimentoDaAggiornare As Long
    ''' <summary>
    ''' True when avvia opened an existing order; btnConferma_Click then always updates the header
    ''' instead of inserting it.
    ''' </summary>
    Private Modifica As Boolean
    ''' <summary>
    ''' Starts False for a new order and becomes True only after aggiungiOrdine inserts the header
    ''' successfully, so the header is inserted once and later saves update it.
    ''' </summary>
    Private OrdineCreato As Boolean 'traccia se l'esistènza dell'ordine (all'arrivo in registrazione)
    '--------------------------------------------------------------------------------------
    Public Sub avvia(ByVal Codice As Long, ByVal nuovo As Boolean)
        Dim rs As SqlDataReader
        'PER NON AVERE DATI VECCHI
        pulisciCampi()

        If nuovo = True Then
            OrdineCreato = False
            Modifica = False
            'CARICA IL NUOVO CODICE DELL'ORDINE DAL DB
            CodiceOrdine = frmMain.assegnaProgressivo("CodiceOrdine")
            txtCodiceOrdine.Text = CodiceOrdine
            frmMain.MDBConnection.Open()
            ' SETTA I CAMPI
            txtData.Value = Now
            txtNote.Text = ""
            txtNoteStampa.Text = ""
            txtRirfOrdineCliente.Text = ""
            Dim da As New SqlDataAdapter(frmMain.cmdLeggiClienti)
            Dim dt As New DataTable()
            da.Fill(dt)
            cmbCodiceCliente.DataSource = dt.DefaultView
            cmbCodiceCliente.DisplayMember = "RagioneSociale"
            cmbCodiceCliente.ValueMember = "Codice"
            frmMain.MDBConnection.Close()

            ' SE NON CI SONO CLIENTI----------------------------------
            If cmbCodiceCliente.Items.Count = 0 Then
                MsgBox("Deve asserci almeno un cliente da collegare all'ordine!")
                Exit Sub
            End If
            '-------------------------------------------------------
            cmbCodiceCliente.Enabled = True
            btnSceltaCliente.Enabled = True
            txtData.Enabled = True

            'VOLUME E DATA CONSEGNA NON OBBLIGATORI
            dtaDataConsegna.Value = Now
            ' Unchecked means the delivery date is saved as NULL by aggiungiOrdine or
            ' btnConferma_Click.
            dtaDataConsegna.Checked = False

            UiTab1.SelectedIndex = 1
            ' ShowDialog blocks until the form closes; the Activated handler then maximizes it and
            ' loads its lines.
            Me.ShowDialog()

        Else

            'carica l'ordine con quel codice
            OrdineCreato = True
            Modifica = True
            frmMain.MDBConnection.Open()
            CodiceOrdine = Codice
            ' carica il codice dell'ordine
            txtCodiceOrdine.Text = Codice
            ' carica i dati dell'ordine nella gui
            Dim da4 As New SqlDataAdapter(frmMain.cmdLeggiClienti)
            Dim dt4 As New DataTable()
            da4.Fill(dt4)
            cmbCodiceCliente.DataSource = dt4
            cmbCodiceCliente.DisplayMember = "RagioneSociale"
            cmbCodiceCliente.ValueMember = "Codice"

            ' carico i dati principali dell'ordine
            frmMain.cmdLeggiHeaderOrdine.Parameters("@Codice").Value = Codice
            rs = frmMain.cmdLeggiHeaderOrdine.ExecuteReader
            ' Data is assigned before DataOrdineCliente is handled, so if txtData_ValueChanged
            ' fills the customer order date, the stored value or unchecked state set below
            ' replaces it.
            If rs.Read Then
                txtData.Value = rs("Data")
                cmbCodiceCliente.SelectedValue = rs("CodiceCliente")
            End If

            ' Each nullable column maps DBNull to an empty text box or an unchecked date picker;
            ' btnConferma_Click turns an empty reference and unchecked dates back into NULL.
            If rs("Note") IsNot Convert.DBNull Then
                txtNote.Text = rs("Note")
            Else
                txtNote.Text = ""
            End If

            If rs("NoteStampa") IsNot Convert.DBNull Then
                txtNoteStampa.Text = rs("NoteStampa")
            Else
                txtNoteStampa.Text = ""
            End If

            If rs("DataOrdineCliente") IsNot Convert.DBNull Then
                dtaDataOrdineCliente.Checked = True
                dtaDataOrdineCliente.Value = rs("DataOrdineCliente")
            Else
                dtaDataOrdineCliente.Checked = False
            End If

            If rs("RifOrdineCliente") IsNot Convert.DBNull Then
                txtRirfOrdineCliente.Text = rs("RifOrdineCliente")
            Else
                txtRirfOrdineCliente.Text = ""
            End If

            If rs("DataConsegnaCliente") IsNot Convert.DBNull Then
                dtaDataConsegna.Checked = True
                dtaDataConsegna.Value = rs("DataConsegnaCliente")
            Else
                dtaDataConsegna.Checked = False
            End If

            ' These volumes stay on screen only if the recomputation in aggiornaDataGrid, run on
            ' activation, returns no row.
            If rs("VolumeNonS") IsNot Convert.DBNull Then
                txtVolumeNonS.Text = rs("VolumeNonS")
            Else
                txtVolumeNonS.Text = ""
            End If

            If rs("VolumeSurg") IsNot Convert.DBNull Then
                txtVolumeSurg.Text = rs("VolumeSurg")
            Else
                txtVolumeSurg.Text = ""
            End If

            rs.Close()

            frmMain.MDBConnection.Close()
            ' non può quindi modificare il tipo e il destinatario 
            cmbCodiceCliente.Enabled = False
            btnSceltaCliente.Enabled = False
            ' può modificare solo la data
            txtData.Enabled = True
            UiTab1.SelectedIndex = 1
            Me.ShowDialog()
        End If
    End Sub
    '-----------------------------------------------------------------------------------
    Private Sub caricaDatiArticolo(ByVal cod As Long)
        'CARICA I DATI QUANDO SI RICHIAMA UN ARTICOLO--------------------------------------
        Dim rs As SqlDataReader
        Dim decPrezzoAnagraficaOriginale As Decimal
        Dim decQta As Decimal

        ' An empty or unparseable quantity is passed as 0 to the price lookup;
        ' decPrezzoAnagraficaOriginale is filled by reference and then compared with the shown
        ' price.
        If Decimal.TryParse(txtQuantita.Text, decQta) Then
            ' The price uses the article code passed in, because txtCodice is only filled further
            ' down from the article row.
            txtPrezzo.Text = caricaPrezzo(cod, cmbCodiceCliente.SelectedValue, decQta, decPrezzoAnagraficaOriginale)
        Else
            txtPrezzo.Text = caricaPrezzo(cod, cmbCodiceCliente.SelectedValue, 0, decPrezzoAnagraficaOriginale)
        End If
        EvidenziaPrezzoDiverso(decPrezzoAnagraficaOriginale)

        ' Opened only when not already open, and closed at the end in either case.
        If frmMain.MDBConnection.State <> ConnectionState.Open Then
            frmMain.MDBConnection.Open()
        End If
        frmMain.cmdLeggiArticolo.Parameters("@Codice").Value = cod
        rs = frmMain.cmdLeggiArticolo.ExecuteReader
        rs.Read()
        txtCodiceGenerale.Text = rs("CodiceGestionale")
        txtDescrizione.Text = rs("Descrizione")
        txtCodice.Text = rs("Codice").ToString
        txtUnitaMisura.Text = rs("UnitaMisura").ToString
        txtPeso.Text = rs("Peso").ToString
        rs.Close()
        frmMain.MDBConnection.Close()
        txtQuantita.Focus()
    End Sub
    '-------------------------------------------------------------------------------------
    Private Sub btnAggiungi_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAggiungi.Click
        'VERIFICA
        If cmbCodiceCliente.SelectedValue = Nothing Then
            MsgBox("selezionare un cliente")
            Exit Sub
        End If
        ' crea l'ordine se non é ancora stato fatto
        If OrdineCreato = False Then
            aggiungiOrdine()
        End If
        If txtQuantita.Text = "" Then
            MsgBox("Devi prima inserire una quantità!", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        ' verifico se un articolo é  gia presente in ordine-----------------------
        Dim rs As SqlDataReader
        ' vedo se esiste questo ordine con questo articolo , lo controllo dal db e non dal dataset
        txtQuantita.Text = Replace(txtQuantita.Text, ".", ",")
        txtQuantitaConsegnata.Text = Replace(txtQuantitaConsegnata.Text, ".", ",")
        txtPrezzo.Text = Replace(txtPrezzo.Text, ".", ",")

        Dim existe As Long
        Dim quantita As String = ""
        Dim quantitaConsegnata As String = ""
        Dim prezzo As Decimal
        frmMain.MDBConnectionAssociaOrdine.Open()
        ' Runs on MDBConnectionAssociaOrdine rather than MDBConnection. Old values are kept as
        ' strings, so a NULL column reads as an empty string and is treated as missing below.
        frmMain.cmdLeggiMovimentoOrdinePerCodiceArticolo.Parameters("@CodiceHeaderOrdine").Value = CodiceOrdine
        frmMain.cmdLeggiMovimentoOrdinePerCodiceArticolo.Parameters("@CodiceArticolo").Value = txtCodice.Text

        rs = frmMain.cmdLeggiMovimentoOrdinePerCodiceArticolo.ExecuteReader
        If rs.Read Then
            existe = 1
            'get the OLD VALUES
            quantita = rs("Quantita").ToString
            quantitaConsegnata = rs("QuantitaConsegnata").ToString
            ' The price text goes back to Decimal through implicit conversion with the current
            ' culture.
            prezzo = rs("Prezzo").ToString

        Else
            existe = 0
        End If
        rs.Close()
        frmMain.MDBConnectionAssociaOrdine.Close()

        '-----------------------------------------------------------

        If existe = 1 Then
            ' mod qta articolo in ordine GIA PRESENTE IN ordine
            If MsgBox("Articolo gia in ordine, aggiungo la qiantità ?", MsgBoxStyle.YesNo) = vbNo Then
                Exit Sub
            End If
            
            frmMain.MDBConnectionAssociaOrdine.Open()
            Try
                ' Start a local transaction at the SQL Server's default isolation level (ReadCommitted)
                frmMain.TransactionReadCommitted = frmMain.MDBConnectionAssociaOrdine.BeginTransaction(IsolationLevel.ReadCommitted)
                ' Enlist the command in the current transaction
                frmMain.cmdModificaMovimentoOrdinePerCodiceArticolo.Transaction = frmMain.TransactionReadCommitted
                ' Quantity is summed, so old 2,5 plus typed 1,5 gives 4. An old NULL, read as an
                ' empty string, makes the typed quantity the whole value.
                If quantita = "" Then
                    frmMain.cmdModificaMovimentoOrdinePerCodiceArticolo.Parameters("@Quantita").Value = txtQuantita.Text
                Else
                    frmMain.cmdModificaMovimentoOrdinePerCodiceArticolo.Parameters("@Quantita").Value = CSng(quantita) + CSng(txtQuantita.Text)
                End If
                'END QUANTITY
                If txtQuantitaConsegnata.Text = "" Then
                    If quantitaConsegnata = "" Then
                        frmMain.cmdModificaMovimentoOrdinePerCodiceArticolo.Parameters("@QuantitaConsegnata").Value = 0
                    Else
                        frmMain.cmdModificaMovimentoOrdinePerCodiceArticolo.Parameters("@QuantitaConsegnata").Value = quantitaConsegnata
                    End If

                Else
                    txtQuantitaConsegnata.Text = Replace(txtQuantitaConsegnata.Text, ".", ",")
                    frmMain.cmdModificaMovimentoOrdinePerCodiceArticolo.Parameters("@QuantitaConsegnata").Value = txtQuantitaConsegnata.Text
                End If

                'END QUANTITY CONSEGNATA
                ' DEVO SOMMARE LA QTA E USO IL PREZZO VECCHIO
                frmMain.cmdModificaMovimentoOrdinePerCodiceArticolo.Parameters("@Prezzo").Value = prezzo
                frmMain.cmdModificaMovimentoOrdinePerCodiceArticolo.Parameters("@CodiceHeaderOrdine").Value = CodiceOrdine
                frmMain.cmdModificaMovimentoOrdinePerCodiceArticolo.Parameters("@CodiceArticolo").Value = txtCodice.Text
                frmMain.cmdModificaMovimentoOrdinePerCodiceArticolo.ExecuteNonQuery()
                frmMain.TransactionReadCommitted.Commit()
            Catch ex As Exception
                ' Rollback can itself throw, for example when the failure broke the connection.
                Try
                    frmMain.TransactionReadCommitted.Rollback()
                Catch
                End Try
                ' After a failure the entry fields keep what was typed, so they can be corrected
                ' and Add pressed again.
                MsgBox(ex.Message)
                MsgBox("Modifica i campi: alcuni non sono corretti")
                frmMain.MDBConnectionAssociaOrdine.Close()
                Exit Sub
            End Try
            frmMain.MDBConnectionAssociaOrdine.Close()

            ' AGGIORNO DATAGRID ovvero leggo
            aggiornaDataGrid()
            ' PULISCO VARIABILI E COMBO-BOX
            pulisciCampi()
            ' TORNA IL FOCUS SUL CODICE così può reinserire un articOLO
            txtCodiceGenerale.Focus()
        Else


            'articolo in ordine non ancora presente
            '' inserisce l'articolo in ordine nel db

            ' DEFINISCO ADESSO IL NUOVO codice MOVIMENTO DA APPUNTARE IN DB-- DEVE ESSERE GENERATO
            Dim CodiceMovimento As Long
            ' The line key comes from the shared progressive counter and is fetched before the
            ' connection is opened.
            CodiceMovimento = frmMain.assegnaProgressivo("CodiceMovimentoOrdine")
            frmMain.MDBConnectionAssociaOrdine.Open()
            frmMain.cmdInserisciMovimentoOrdine.Parameters("@Codice").Value = CodiceMovimento ' la pk del movimento ovvero del pezzo di riga
            frmMain.cmdInserisciMovimentoOrdine.Parameters("@CodiceHeaderOrdine").Value = CodiceOrdine ' la tabella degli ordini in vendite()
            frmMain.cmdInserisciMovimentoOrdine.Parameters("@CodiceArticolo").Value = txtCodice.Text
            ' Quantities go as text, and an empty delivered quantity goes as 0. Only the price is
            ' converted here, inside the Try, so a non-numeric price gets the same message as a
            ' failed insert.
            frmMain.cmdInserisciMovimentoOrdine.Parameters("@Quantita").Value = txtQuantita.Text
            If txtQuantitaConsegnata.Text = "" Then
                frmMain.cmdInserisciMovimentoOrdine.Parameters("@QuantitaConsegnata").Value = 0
            Else
                txtQuantitaConsegnata.Text = Replace(txtQuantitaConsegnata.Text, ".", ",")
                frmMain.cmdInserisciMovimentoOrdine.Parameters("@QuantitaConsegnata").Value = txtQuantitaConsegnata.Text
            End If
            Try
                frmMain.cmdInserisciMovimentoOrdine.Parameters("@Prezzo").Value = CDec(txtPrezzo.Text)
                frmMain.cmdInserisciMovimentoOrdine.ExecuteNonQuery()
            Catch ex As Exception
                MsgBox(ex.Message)
                MsgBox("Modifica i campi: alcuni non sono corretti")
                frmMain.MDBConnectionAssociaOrdine.Close()
                Exit Sub
            End Try

            frmMain.MDBConnectionAssociaOrdine.Close()
            ' AGGIORNO DATAGRID ovvero leggo
            aggiornaDataGrid()

            ' PULISCO VARIABILI E COMBO-BOX
            pulisciCampi()
            ' TORNA IL FOCUS SUL CODICE così può reinserire un articOLO
            txtCodiceGenerale.Focus()
        End If
    End Sub
    '-----------------------------------------------------------------------------------

    Private Sub pulisciCampi()
        'CONTIENE LA PULITURA DEI CAMPI DA METTERE IN VARIE PARTI DEL FORM
        txtCodiceGenerale.Text = ""
        txtDescrizione.Text = ""
        ' Clearing txtQuantita can raise txtQuantita_TextChanged, which swallows any error from
        ' its price lookup.
        txtQuantita.Text = ""
        txtPrezzo.Text = ""
        ' Resets the green mark set by EvidenziaPrezzoDiverso, so an emptied price carries no mark
        ' from the previous article.
        txtPrezzo.BackColor = Color.White
        txtQuantitaConsegnata.Text = ""
        txtCodice.Text = ""
        txtUnitaMisura.Text = ""
        txtPeso.Text = ""
    End Sub
    '----------------------------------------------------------------------------------
    Public Sub aggiornaDataGrid()
        ' This is the one refresh path, called after every line change and on each activation: it
        ' reloads the order's lines from the database, marks rows and recomputes the volume boxes.
        Dim da As New SqlDataAdapter(frmMain.cmdLeggiMovimentiOrdine)
        Dim dt As New DataTable()
        ' Fill would open a closed connection by itself; opening here and closing after Fill
        ' leaves MDBConnection closed in every case, even if it was open on entry.
        If frmMain.MDBConnection.State = ConnectionState.Closed Then
            frmMain.MDBConnection.Open()
        End If
        frmMain.cmdLeggiMovimentiOrdine.Parameters("@CodiceOrdine").Value = CodiceOrdine
        da.Fill(dt)
        DataGridArticoliOrdinati.DataSource = dt

        DataGridArticoliOrdinati.Refresh()
        frmMain.MDBConnection.Close()
        'hide columns
        DataGridArticoliOrdinati.Columns("Codice").Visible = False
        DataGridArticoliOrdinati.Columns("CodiceHeaderOrdine").Visible = False
        DataGridArticoliOrdinati.Columns("CodiceArticolo").Visible = False

        segnalaRigheQuantitaZero()
        DataGridArticoliOrdinati.Refresh()


        ' calcola Volumi Header

        Dim adat As New dbZalsarexTableAdapters.RicalcolaVolumeOrdineTableAdapter
        Dim dt3 As New dbZalsarex.RicalcolaVolumeOrdineDataTable
        ' CInt limits the order code to the Int32 range; a larger code makes it throw an
        ' OverflowException.
        dt3 = adat.GetData(CInt(CodiceOrdine))

        ' With no row returned, the boxes keep what they held, such as values loaded from the
        ' header in avvia. A NULL volume shows as 0, and any conversion error sets both boxes to
        ' 0.
        If dt3.Rows.Count > 0 Then
            Try
                If dt3.Rows(0)("VolumeNonS") Is Convert.DBNull Then
                    txtVolumeNonS.Text = 0
                Else
                    txtVolumeNonS.Text = CDec(dt3.Rows(0)("VolumeNonS")).ToString("0.00")

                End If
                If dt3.Rows(0)("VolumeSurg") Is Convert.DBNull Then
                    txtVolumeSurg.Text = 0
                Else
                    txtVolumeSurg.Text = CDec(dt3.Rows(0)("VolumeSurg")).ToString("0.00")

                End If
            Catch ex As Exception
                txtVolumeNonS.Text = 0
                txtVolumeSurg.Text = 0
            End Try

        End If

        ' The total is built from the boxes, so values that were not recomputed also count: NonS
        ' 1,25 and Surg 0,75 give 2,00, formatted with the current culture. A box that doesn't
        ' parse is reset to 0 and adds nothing.
        Dim d As Decimal
        Dim Totale As Decimal = 0

        If Decimal.TryParse(txtVolumeNonS.Text, d) Then
            Totale = Totale + d
        Else
            txtVolumeNonS.Text = 0
        End If

        If Decimal.TryParse(txtVolumeSurg.Text, d) Then
            Totale = Totale + d
        Else
            txtVolumeSurg.Text = 0
        End If

        txtVolumeTotale.Text = Totale.ToString("0.00")
    End Sub
    '----------------------------------------------------------------------------
    Private Sub btnConferma_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnConferma.Click
        'VERIFICA
        If cmbCodiceCliente.SelectedValue = Nothing Then
            MsgBox("selezionare un cliente")
            Exit Sub
        End If
        ' A new order whose header no line has created yet is written by aggiungiOrdine; once the
        ' header exists, it is updated with the values on screen, as for an existing order.
        If Modifica = False And OrdineCreato = False Then
            aggiungiOrdine()
            ' frmOrdini's grid is refreshed so the new order appears in its list before this form
            ' closes.
            frmOrdini.aggiornaDatagrid()
            Me.Close()
        Else
            'aggiornamento DB
            frmMain.MDBConnection.Open()
            ' Every header column is rewritten from the screen. The customer combo is disabled
            ' once the header exists, so the customer normally stays the one the order was created
            ' with.
            frmMain.cmdModificaHeaderOrdine.Parameters("@CodiceCliente").Value = cmbCodiceCliente.SelectedValue
            frmMain.cmdModificaHeaderOrdine.Parameters("@Data").Value = txtData.Value.Date
            frmMain.cmdModificaHeaderOrdine.Parameters("@Note").Value = txtNote.Text
            frmMain.cmdModificaHeaderOrdine.Parameters("@NoteStampa").Value = txtNoteStampa.Text
            frmMain.cmdModificaHeaderOrdine.Parameters("@Codice").Value = CodiceOrdine
            ' An empty reference or an unchecked date picker is stored as NULL; notes are stored
            ' as they are, even when empty.
            If txtRirfOrdineCliente.Text = "" Then
                frmMain.cmdModificaHeaderOrdine.Parameters("@RifOrdineCliente").Value = DBNull.Value
            Else
                frmMain.cmdModificaHeaderOrdine.Parameters("@RifOrdineCliente").Value = txtRirfOrdineCliente.Text
            End If
            If dtaDataOrdineCliente.Checked = True Then
                frmMain.cmdModificaHeaderOrdine.Parameters("@DataOrdineCliente").Value = dtaDataOrdineCliente.Value
            Else
                frmMain.cmdModificaHeaderOrdine.Parameters("@DataOrdineCliente").Value = DBNull.Value
            End If
            If dtaDataConsegna.Checked = True Then
                frmMain.cmdModificaHeaderOrdine.Parameters("@DataConsegnaCliente").Value = dtaDataConsegna.Value
            Else
                frmMain.cmdModificaHeaderOrdine.Parameters("@DataConsegnaCliente").Value = DBNull.Value
            End If
            ' Volumes go as the text of the boxes, which aggiornaDataGrid leaves parseable or sets
            ' to 0.
            frmMain.cmdModificaHeaderOrdine.Parameters("@VolumeNonS").Value = txtVolumeNonS.Text
            frmMain.cmdModificaHeaderOrdine.Parameters("@VolumeSurg").Value = txtVolumeSurg.Text

            Try
                frmMain.cmdModificaHeaderOrdine.ExecuteNonQuery()
            Catch ex As Exception
                ' On failure the form stays open with its values and frmOrdini is not refreshed.
                MsgBox("Modifica la testata dell'ordine: alcuni valori non sono corretti")
                frmMain.MDBConnection.Close()
                Exit Sub
            End Try
            frmMain.MDBConnection.Close()

            frmOrdini.aggiornaDataGrid()
            Me.Close()


        End If

    End Sub

    ''' <summary>
    ''' Inserts the header under CodiceOrdine from the values on screen; it is called for a new
    ''' order by the first Add, Confirm or Confirm-modify.
    ''' </summary>
    Private Sub aggiungiOrdine()
        frmMain.MDBConnection.Open()

        frmMain.cmdInserisciHeaderOrdine.Parameters("@Codice").Value = CodiceOrdine
        frmMain.cmdInserisciHeaderOrdine.Parameters("@CodiceCliente").Value = cmbCodiceCliente.SelectedValue
        frmMain.cmdInserisciHeaderOrdine.Parameters("@Data").Value = txtData.Value.Date
        frmMain.cmdInserisciHeaderOrdine.Parameters("@Note").Value = txtNote.Text
        frmMain.cmdInserisciHeaderOrdine.Parameters("@NoteStampa").Value = txtNoteStampa.Text
        If txtRirfOrdineCliente.Text = "" Then
            frmMain.cmdInserisciHeaderOrdine.Parameters("@RifOrdineCliente").Value = DBNull.Value
        Else
            frmMain.cmdInserisciHeaderOrdine.Parameters("@RifOrdineCliente").Value = txtRirfOrdineCliente.Text
        End If
        If dtaDataOrdineCliente.Checked = True Then
            frmMain.cmdInserisciHeaderOrdine.Parameters("@DataOrdineCliente").Value = dtaDataOrdineCliente.Value
        Else
            frmMain.cmdInserisciHeaderOrdine.Parameters("@DataOrdineCliente").Value = DBNull.Value
        End If
        If dtaDataConsegna.Checked = True Then
            frmMain.cmdInserisciHeaderOrdine.Parameters("@DataConsegnaCliente").Value = dtaDataConsegna.Value
        Else
            frmMain.cmdInserisciHeaderOrdine.Parameters("@DataConsegnaCliente").Value = DBNull.Value
        End If

        ' Unlike the update in btnConferma_Click, volumes are parsed here and default to 0 when
        ' the box is empty or not a number.
        Dim decVolumeNonS As Decimal
        If Not Decimal.TryParse(txtVolumeNonS.Text, decVolumeNonS) Then
            decVolumeNonS = 0
        End If
        frmMain.cmdInserisciHeaderOrdine.Parameters("@VolumeNonS").Value = decVolumeNonS
        Dim decVolumeSurg As Decimal
        If Not Decimal.TryParse(txtVolumeSurg.Text, decVolumeSurg) Then
            decVolumeSurg = 0
        End If
        frmMain.cmdInserisciHeaderOrdine.Parameters("@VolumeSurg").Value = decVolumeSurg
        Try
            frmMain.cmdInserisciHeaderOrdine.ExecuteNonQuery()
            ' The flag and the customer lock are set only after a successful insert; on failure
            ' OrdineCreato stays False, so the next Add or Confirm tries the insert again.
            OrdineCreato = True
            cmbCodiceCliente.Enabled = False
            btnSceltaCliente.Enabled = False
            txtData.Enabled = True

        Catch ex As Exception
            MsgBox("Modifica i campi: alcuni non sono corretti")
            frmMain.MDBConnection.Close()
            Exit Sub
        End Try
        frmMain.MDBConnection.Close()
    End Sub

    ''' <summary>
    ''' Sends the current order code with report code LSOR to Stampa.avvia, with the wait cursor
    ''' shown for the whole call.
    ''' </summary>
    Private Sub btnStampa_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnStampa.Click

        Me.Cursor = Cursors.WaitCursor
        Stampa = Nothing
        Stampa.avvia(CodiceOrdine, "LSOR")
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Runs on every activation, including the first show from avvia and the return from modal
    ''' choosers, so the grid and volumes are reloaded from the database each time.
    ''' </summary>
    Private Sub frmOrdine_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        WindowState = FormWindowState.Maximized

        'AGGIORNA DATAGRID
        aggiornaDataGrid()
        txtCodiceGenerale.Focus()

    End Sub


    ''' <summary>
    ''' Colors a row red when its delivered quantity exceeds the ordered one: ordered 5 and
    ''' delivered 7 give -2 and the row turns red, while equal quantities are not marked. No row is
    ''' reset to another color here; a fresh set of rows comes from rebinding in aggiornaDataGrid.
    ''' </summary>
    Private Sub segnalaRigheQuantitaZero()
        Dim i As Long

        For i = 0 To DataGridArticoliOrdinati.RowCount - 1
            If DataGridArticoliOrdinati.Rows(i).Cells("Quantita").Value - DataGridArticoliOrdinati.Rows(i).Cells("QuantitaConsegnata").Value < 0 Then

                DataGridArticoliOrdinati.Rows(i).DefaultCellStyle.BackColor = Color.Red
            End If
        Next
    End Sub

    ''' <summary>
    ''' Closes without undoing anything: lines added and a header created while the form was open
    ''' are already in the database.
    ''' </summary>
    Private Sub btnAnnulla_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAnnulla.Click
        frmOrdini.aggiornaDataGrid()
        Me.Close()
    End Sub

    ''' <summary>
    ''' The quantity boxes are cleared before the selection check and the confirmation, so they are
    ''' emptied even when nothing is deleted.
    ''' </summary>
    Private Sub btnTogli_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnTogli.Click
        txtQuantita.Text = ""
        txtQuantitaConsegnata.Text = ""
        Dim CodiceMovimentoCorrente As Long
        If Not DataGridArticoliOrdinati.CurrentRow Is Nothing Then
            CodiceMovimentoCorrente = DataGridArticoliOrdinati.CurrentRow.Cells("Codice").Value
        Else
            MsgBox("Nessuna riga selezionata!")
            Exit Sub
        End If
        If MsgBox("Vuoi davvero togliere l'articolo dall'ordine?", MsgBoxStyle.YesNo) = vbYes Then
            'rimuove dall'ordine
            frmMain.MDBConnection.Open()
            ' Deletion is by line key alone; the grid is reloaded afterwards whether or not the
            ' user confirmed.
            frmMain.cmdCancellaMovimentoOrdine.Parameters("@Codice").Value = CodiceMovimentoCorrente
            frmMain.cmdCancellaMovimentoOrdine.ExecuteNonQuery()
            frmMain.MDBConnection.Close()
        End If
        ' aggiorna DG
        aggiornaDataGrid()
    End Sub

    ''' <summary>
    ''' Switches the entry area into modify mode for the selected line, loading its article and
    ''' quantities.
    ''' </summary>
    Private Sub btnModifica_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnModifica.Click
        ' verifico se é stata selezionata una riga
        If DataGridArticoliOrdinati.CurrentRow Is Nothing Then
            MsgBox("Nessuna riga selezionata!")
            Exit Sub
        End If
        Dim codiceArticoloCorrente As Long
        ' carica i dati dell'articolo e gli altri dati della selezione

        codiceArticoloCorrente = DataGridArticoliOrdinati.CurrentRow.Cells("CodiceArticolo").Value
        ' Remembered for btnConfermaModifica_Click, which updates the line by this key.
        CodiceMovimentoDaAggiornare = DataGridArticoliOrdinati.CurrentRow.Cells("Codice").Value
        'carica i dati dell'articolo nella form
        caricaDatiArticolo(codiceArticoloCorrente)
        ' carica le quantita prese dalla datagrid
        txtQuantita.Text = DataGridArticoliOrdinati.CurrentRow.Cells("Quantita").Value
        txtQuantitaConsegnata.Text = DataGridArticoliOrdinati.CurrentRow.Cells("QuantitaConsegnata").Value

        'flag su un controllo per decidere se eseguire un metodo o l'altro
        btnAggiungi.Visible = False
        btnConfermaModifica.Location = btnAggiungi.Location
        btnConfermaModifica.Visible = True
        txtCodiceGenerale.ReadOnly = True

    End Sub

    ''' <summary>
    ''' Writes the edited quantities and price to the line picked in btnModifica_Click, and returns
    ''' to add mode only on success.
    ''' </summary>
    Private Sub btnConfermaModifica_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnConfermaModifica.Click

        'VERIFICA
        If cmbCodiceCliente.SelectedValue = Nothing Then
            MsgBox("selezionare un cliente")
            Exit Sub
        End If
        ' As in btnAggiungi_Click, a new order's header is inserted before its first line is
        ' written.
        If OrdineCreato = False Then
            aggiungiOrdine()

        End If

        Try
            Dim decPrezzo As Decimal
            ' verifico se inserito quantita
            If txtQuantita.Text <> "" Then
                txtQuantita.Text = Replace(txtQuantita.Text, ".", ",")
                txtQuantitaConsegnata.Text = Replace(txtQuantitaConsegnata.Text, ".", ",")
                txtPrezzo.Text = Replace(txtPrezzo.Text, ".", ",")
                ' The price is converted before the connection is opened, so a non-numeric price
                ' reaches the catch below without touching the database.
                decPrezzo = CDec(txtPrezzo.Text)
            Else
                MsgBox("Devi prima inserire una quantità!", MsgBoxStyle.Exclamation)
                Exit Sub
            End If

            frmMain.MDBConnection.Open()
            ' Start a local transaction at the SQL Server's default isolation level (ReadCommitted)
            frmMain.TransactionReadCommitted = frmMain.MDBConnection.BeginTransaction(IsolationLevel.ReadCommitted)
            ' Parameters are set first and the command is enlisted just before it runs; SqlClient
            ' refuses to execute a command on this connection while the local transaction is
            ' pending unless its Transaction is set.
            frmMain.cmdModificaMovimentoOrdine.Parameters("@Codice").Value = CodiceMovimentoDaAggiornare
            frmMain.cmdModificaMovimentoOrdine.Parameters("@CodiceHeaderOrdine").Value = CodiceOrdine
            frmMain.cmdModificaMovimentoOrdine.Parameters("@CodiceArticolo").Value = txtCodice.Text
            frmMain.cmdModificaMovimentoOrdine.Parameters("@Quantita").Value = txtQuantita.Text
            If txtQuantitaConsegnata.Text = "" Then
                frmMain.cmdModificaMovimentoOrdine.Parameters("@QuantitaConsegnata").Value = 0
            Else
                txtQuantitaConsegnata.Text = Replace(txtQuantitaConsegnata.Text, ".", ",")
                frmMain.cmdModificaMovimentoOrdine.Parameters("@QuantitaConsegnata").Value = txtQuantitaConsegnata.Text
            End If

            frmMain.cmdModificaMovimentoOrdine.Parameters("@Prezzo").Value = decPrezzo
            ' Enlist the command in the current transaction
            frmMain.cmdModificaMovimentoOrdine.Transaction = frmMain.TransactionReadCommitted
            frmMain.cmdModificaMovimentoOrdine.ExecuteNonQuery()
            frmMain.TransactionReadCommitted.Commit()
        Catch ex As Exception
            MsgBox(ex.Message)
            MsgBox("Modifica i campi: alcuni non sono corretti")
            ' Closing the connection also rolls back a transaction begun above and not committed;
            ' the form stays in modify mode so the values can be corrected.
            frmMain.MDBConnection.Close()
            Exit Sub
        End Try
        frmMain.MDBConnection.Close()

        ' AGGIORNO DATAGRID ovvero leggo
        aggiornaDataGrid()
        pulisciCampi()
        ' scambia i controlli x i metodi
        btnConfermaModifica.Visible = False
        btnAggiungi.Visible = True
        txtCodiceGenerale.ReadOnly = False
    End Sub

    ''' <summary>
    ''' Enter in the code box looks the article up first by management code, then by barcode, and
    ''' loads the first match.
    ''' </summary>
    Private Sub txtCodiceGenerale_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCodiceGenerale.KeyPress
        If e.KeyChar = vbCr Then
            ' se premo invio carica i dati dell'articolo
            'verifica esistenza codice gestionale e se non c'é il barcode
            Dim codOrig As Long
            'trova codice dell'articolo

            frmMain.MDBConnection.Open()
            frmMain.cmdTrovaCodiceArticoloDaCodiceGestionale.Parameters("@CodiceGestionale").Value = txtCodiceGenerale.Text
            ' ExecuteScalar yields Nothing when no row matches, which converts to 0 for a Long, so
            ' 0 means not found and leads to the barcode lookup.
            codOrig = frmMain.cmdTrovaCodiceArticoloDaCodiceGestionale.ExecuteScalar
            If codOrig <> 0 Then
                ' The connection is closed before caricaDatiArticolo, which opens it again and
                ' closes it at its end.
                frmMain.MDBConnection.Close()
                caricaDatiArticolo(codOrig.ToString)
                txtQuantita.Focus()
            Else
                frmMain.cmdTrovaCodiceArticoloDaBarCode.Parameters("@Barcode").Value = txtCodiceGenerale.Text
                codOrig = frmMain.cmdTrovaCodiceArticoloDaBarCode.ExecuteScalar
                If codOrig <> 0 Then
                    frmMain.MDBConnection.Close()
                    caricaDatiArticolo(codOrig.ToString)
                    txtQuantita.Focus()
                Else
                    ' stampa a video un messaggio che spiega che il codice é sbagliato
                    pulisciCampi()
                    MsgBox("Articolo inesistente!")
                    frmMain.MDBConnection.Close()
                    txtCodiceGenerale.Focus()
                    Exit Sub
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Forwards to frmListino.caricaPrezzo with True as the third argument, while
    ''' txtQuantita_TextChanged passes False; the customer code is narrowed with CInt, and
    ''' decPrezzoAnagraficaOriginale is filled by reference.
    ''' </summary>
    Private Function caricaPrezzo(ByVal CodiceArticolo As Long, ByVal CodiceCliente As Long, ByVal decQuantita As Decimal, ByRef decPrezzoAnagraficaOriginale As Decimal) As Decimal
        Return frmListino.caricaPrezzo(CodiceArticolo, CInt(CodiceCliente), True, decQuantita, decPrezzoAnagraficaOriginale)
    End Function


    ''' <summary>
    ''' Sorting reorders the rows, so the red marks are applied again to the rows in their new
    ''' order.
    ''' </summary>
    Private Sub DataGridArticoliOrdinati_Sorted(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGridArticoliOrdinati.Sorted
        segnalaRigheQuantitaZero()
    End Sub

    ''' <summary>
    ''' Same as btnStampa_Click, but with report code PROR.
    ''' </summary>
    Private Sub btnPropostaOrdine_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPropostaOrdine.Click
        Me.Cursor = Cursors.WaitCursor
        Stampa = Nothing
        Stampa.avvia(CodiceOrdine, "PROR")
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub cmbCodiceCliente_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbCodiceCliente.KeyUp
        ComboTools.AutoComplete(cmbCodiceCliente, e)
    End Sub

    ''' <summary>
    ''' Accepts only the management code, not a barcode, and asks frmQtaUnitaMisura2 for a quantity
    ''' for that article. The returned string lands in txtQuantita, which reloads the price through
    ''' txtQuantita_TextChanged; the article fields are not loaded here.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        'verifica esistenza codice gestionale
        Dim codOrig As Long
        'trova codice dell'articolo
        frmMain.MDBConnection.Open()
        frmMain.cmdTrovaCodiceArticoloDaCodiceGestionale.Parameters("@CodiceGestionale").Value = txtCodiceGenerale.Text
        codOrig = frmMain.cmdTrovaCodiceArticoloDaCodiceGestionale.ExecuteScalar
        If codOrig <> 0 Then
            frmMain.MDBConnection.Close()
            ' richiama la form della quantità e ritorna la quantità
            Dim quantitaPesata As String
            quantitaPesata = frmQtaUnitaMisura2.avvia(codOrig)
            txtQuantita.Text = quantitaPesata
            txtQuantita.Focus()
        Else
            frmMain.MDBConnection.Close()
            MsgBox("Deve esserci un codice gestionale!")
            Exit Sub
        End If

    End Sub

    ''' <summary>
    ''' Opens frmClienti in choosing mode and selects the returned customer. An empty return clears
    ''' the selection, which makes Add and Confirm stop with the select-a-customer message.
    ''' </summary>
    Private Sub btnSceltaCliente_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSceltaCliente.Click
        ' CHIUDO IL FORM CLIENTI SE PER CASO É APERTO
        Dim ch As Form
        For Each ch In frmMain.MdiChildren
            If ch.Name = "frmClienti" Then
                ch.Dispose()
            End If
        Next
        ' CHIAMO IL FORM
        Dim blnModalitaScelta As Boolean
        blnModalitaScelta = True
        Dim CodiceClienteScelto As String = frmClienti.avvia(blnModalitaScelta, True)
        ' CInt expects the returned code to be numeric.
        If CodiceClienteScelto <> "" Then
            cmbCodiceCliente.SelectedValue = CInt(CodiceClienteScelto)
        Else
            cmbCodiceCliente.SelectedIndex = -1
        End If

    End Sub

    ''' <summary>
    ''' Opens the article chooser; CodiceArticolo is Nothing when nothing was chosen, and the entry
    ''' fields are then left as they were.
    ''' </summary>
    Private Sub cmdCercaArticolo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCercaArticolo.Click
        Dim f As New frmScegliArticolo
        f.avvia(3, frmScegliArticolo.TipoVisualizzazioneGrigliaArticolo.Altro)
        Dim codOrig As Long
        If f.CodiceArticolo IsNot Nothing Then
            codOrig = f.CodiceArticolo
            caricaDatiArticolo(codOrig)
            txtQuantita.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Copies the order date into the customer order date only while that picker is unchecked. Once
    ''' it is checked, later changes of the order date leave it alone.
    ''' </summary>
    Private Sub txtData_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtData.ValueChanged
        If dtaDataOrdineCliente.Checked = False Then
            dtaDataOrdineCliente.Checked = True
            dtaDataOrdineCliente.Value = txtData.Value
        End If
    End Sub

    ''' <summary>
    ''' Runs on every change, each typed character as well as assignments made by other methods, and
    ''' reloads the price for the new quantity with False as the third argument. Any failure is
    ''' swallowed, so txtPrezzo and its color stay as they were.
    ''' </summary>
    Private Sub txtQuantita_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtQuantita.TextChanged
        ' modifica prezzo quando cambia quantita 
        Dim decPrezzoAnagraficaOriginale As Decimal
        Try
            txtPrezzo.Text = frmListino.caricaPrezzo(txtCodice.Text, cmbCodiceCliente.SelectedValue, False, txtQuantita.Text, decPrezzoAnagraficaOriginale)
            EvidenziaPrezzoDiverso(decPrezzoAnagraficaOriginale)
        Catch ex As Exception

        End Try


    End Sub

    ''' <summary>
    ''' Marks the price green when it differs from the list price returned by the lookup, for
    ''' example list 10,00 against a shown 8,50; an equal price resets it to white. CDec parses
    ''' txtPrezzo with the current culture.
    ''' </summary>
    Private Sub EvidenziaPrezzoDiverso(ByVal decPrezzoAnagraficaOriginale As Object)
        If CDec(txtPrezzo.Text) <> decPrezzoAnagraficaOriginale Then
            txtPrezzo.BackColor = Color.LightGreen
        Else
            txtPrezzo.BackColor = Color.White
        End If
    End Sub
End Class
