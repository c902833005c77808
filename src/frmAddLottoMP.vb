' Windows form that inserts a new raw-material lot or edits an existing one, using the shared
' connection and prepared SqlCommand objects exposed by frmMain. The parameterless constructor
' fills the article, supplier and status combos and prepares an empty entry. The integer
' constructor fills the same combos and then reads the stored lot into the controls. intIDLotto
' decides whether confirming inserts or updates. Picking an article fills its codes and proposes a
' lot code, and typing a supplier lot proposes that prefix plus the next free numeric suffix for
' the chosen article.
Imports System.Data.SqlClient
Public Class frmAddLottoMP
    ''' <summary>
    ''' True only while CaricaLotto copies stored values into the controls, so that
    ''' txtRifLottoFornitore_TextChanged does not overwrite the stored lot code with a generated
    ''' one.
    ''' </summary>
    Private blnLottoInCaricamento As Boolean
    ''' <summary>
    ''' ID of the lot being edited. -1 marks a new entry and is restored by PulisciCampi and by
    ''' CaricaLotto when no row is found.
    ''' </summary>
    Private intIDLotto As Integer = -1

    Private blnInAvvio As Boolean
    Private blnValoriModificatiCambiata As Boolean


    Private Sub btnAnnulla_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAnnulla.Click
        Me.Close()

    End Sub

    Private Sub btnConferma_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnConferma.Click
        ' -1 means a new lot. After a successful insert the fields are cleared for the next entry.
        ' An update closes the form only on success.
        If intIDLotto = -1 Then
            InserisciLotto()
            ' InserisciLotto hides btnConferma only after both the insert and the ID read succeed,
            ' so a hidden button is the success signal here.
            If Not btnConferma.Visible Then
                PulisciCampi()
                txtGestionale.Focus()
            End If
        Else
            AggiornaLotto()
        End If

    End Sub

    ''' <summary>
    ''' Each selection below is inside its own Try, so a failed selection leaves that combo with
    ''' nothing selected instead of aborting the load. In the editing constructor this runs before
    ''' intIDLotto is assigned, so both combos start unselected and CaricaLotto chooses the stored
    ''' values afterwards.
    ''' </summary>
    Private Sub caricaCombi()
        frmMain.MDBConnection.Open()
        Dim adp As New SqlDataAdapter(frmMain.cmdCaricaComboArticoli)
        Dim tbl As New DataTable()
        ' The adapter runs on the connection opened just above, which stays open until the Close
        ' at the end of this method.
        adp.Fill(tbl)

        cmbArticolo.Refresh()
        cmbArticolo.DataSource = tbl.DefaultView
        cmbArticolo.DisplayMember = "Descrizione"
        cmbArticolo.ValueMember = "Codice"
        Try
            If intIDLotto <> -1 Then
                cmbArticolo.SelectedItem = txtGestionale.Text
            Else
                cmbArticolo.SelectedIndex = -1
            End If
        Catch ex As Exception
            cmbArticolo.SelectedIndex = -1
        End Try

        Dim tadeClienti As New dbZalsarexTableAdapters.ClienteTableAdapter
        Dim tbleClienti As New dbZalsarex.ClienteDataTable()
        tadeClienti.GetFornitori(tbleClienti)

        cmbFornitore.Refresh()
        cmbFornitore.DataSource = tbleClienti
        cmbFornitore.DisplayMember = "RagioneSociale"
        cmbFornitore.ValueMember = "Codice"
        Try
            If intIDLotto <> -1 Then
                cmbFornitore.SelectedItem = txtCodiceFornitore.Text
            Else
                cmbFornitore.SelectedIndex = -1
            End If
        Catch ex As Exception
            cmbFornitore.SelectedIndex = -1
        End Try

        Dim tadeStati As New dbZalsarexTableAdapters.DesvarTableAdapter
        cmbStato.DataSource = tadeStati.GetTipoLavorazioneLotto
        ' New lots always start with status value 1, and the user cannot change it. When editing,
        ' CaricaLotto later replaces it with the stored TipoLavorazione.
        cmbStato.SelectedValue = 1
        cmbStato.Enabled = False

        frmMain.MDBConnection.Close()

    End Sub

    ''' <summary>
    ''' Reads one lot by intIDLotto and fills the controls, skipping DBNull columns so those
    ''' controls keep their defaults. If no row comes back, intIDLotto returns to -1 and a later
    ''' confirm inserts a new lot.
    ''' </summary>
    Private Sub CaricaLotto()
        Dim rdrLetto As SqlDataReader = Nothing
        Try
            blnLottoInCaricamento = True
            frmMain.MDBConnection.Open()
            frmMain.cmdLeggiLottoFromID.Parameters("@IdLotto").Value = intIDLotto
            rdrLetto = frmMain.cmdLeggiLottoFromID.ExecuteReader

            If rdrLetto.Read = True Then
                If rdrLetto("Lotto") IsNot DBNull.Value Then txtLotto.Text = rdrLetto("Lotto")

                cmbArticolo.SelectedValue = rdrLetto("CodArt")
                ' Uses the Long overload, which sees the connection already open and leaves it
                ' open for the rest of this read. It fills txtGestionale and txtCodifica but does
                ' not touch txtLotto.
                CaricaArticoloECodiceLotto(CLng(cmbArticolo.SelectedValue))

                If rdrLetto("IDRicetta") IsNot DBNull.Value Then txtIDRicetta.Text = rdrLetto("IDRicetta")
                If rdrLetto("DataProd") IsNot DBNull.Value Then
                    dtaProduzione.Checked = True
                    dtaProduzione.Value = CType(rdrLetto("DataProd"), Date)
                End If
                If rdrLetto("DataScad") IsNot DBNull.Value Then
                    dtaScadenza.Checked = True
                    dtaScadenza.Value = CType(rdrLetto("DataScad"), Date)
                End If
                ' Shown with four decimals, for example a stored 12.5 appears as 12.5000, with the
                ' decimal separator of the current culture.
                txtQuantita.Text = CType(rdrLetto("Qta"), Decimal).ToString("0.0000")
                If rdrLetto("FlagEsaurito") IsNot DBNull.Value Then chkLottoEsaurito.Checked = rdrLetto("FlagEsaurito")

                If rdrLetto("IDFornitore") IsNot DBNull.Value Then cmbFornitore.SelectedValue = rdrLetto("IDFornitore")
                If rdrLetto("CodiceFornitore") IsNot DBNull.Value Then txtCodiceFornitore.Text = rdrLetto("CodiceFornitore")
                If rdrLetto("RifCodArtFornitore") IsNot DBNull.Value Then txtRifCodArtFornitore.Text = rdrLetto("RifCodArtFornitore")
                If rdrLetto("RifLottoFornitore") IsNot DBNull.Value Then txtRifLottoFornitore.Text = rdrLetto("RifLottoFornitore")
                If rdrLetto("DataConsegna") IsNot DBNull.Value Then dtaConsegna.Value = rdrLetto("DataConsegna")
                If rdrLetto("RifDDT") IsNot DBNull.Value Then txtRifDDT.Text = rdrLetto("RifDDT")
                If rdrLetto("RifDataDDT") IsNot DBNull.Value Then dtaRifDataDDT.Value = CType(rdrLetto("RifDataDDT"), Date)
                If rdrLetto("TipoLavorazione") IsNot DBNull.Value Then cmbStato.SelectedValue = rdrLetto("TipoLavorazione")
                If rdrLetto("Note") IsNot DBNull.Value Then txtNote.Text = rdrLetto("Note")

                txtIDLotto.Text = intIDLotto

            Else
                intIDLotto = -1

            End If

        Catch ex As Exception
            frmMain.logger.Error("Errore nel caricamento dei campi del lotto", ex)
            MsgBox("Errore nel caricamento dei campi del lotto. Uscire e riprovare a selezionare il lotto", MsgBoxStyle.Exclamation, "Errore")
        Finally
            ' The Close calls are wrapped separately because rdrLetto is still Nothing if Open or
            ' ExecuteReader failed. Without the wrapping, that exception would skip resetting the
            ' loading flag.
            Try
                rdrLetto.Close()
            Catch ex As Exception
            End Try
            Try
                frmMain.MDBConnection.Close()
            Catch ex As Exception
            End Try
            blnLottoInCaricamento = False
        End Try
    End Sub

    Private Sub InserisciLotto()
        Try

            ' The insert runs only when the supplier code text is numeric, an article is selected
            ' and the quantity is numeric. The supplier combo itself is not checked here.
            If IsNumeric(txtCodiceFornitore.Text) And cmbArticolo.SelectedIndex <> -1 And IsNumeric(txtQuantita.Text) Then

                frmMain.MDBConnection.Open()

                frmMain.cmdAggiungiLottoMP.Parameters("@Lotto").Value = txtLotto.Text
                frmMain.cmdAggiungiLottoMP.Parameters("@CodArt").Value = CInt(cmbArticolo.SelectedValue)

                If txtIDRicetta.Text = "" Then
                    frmMain.cmdAggiungiLottoMP.Parameters("@IDRicetta").Value = DBNull.Value
                Else
                    frmMain.cmdAggiungiLottoMP.Parameters("@IDRicetta").Value = CInt(txtIDRicetta.Text)
                End If

                ' The insertion time is set only on insert; AggiornaLotto sends no @DataIns.
                frmMain.cmdAggiungiLottoMP.Parameters("@DataIns").Value = Now
                ' An unchecked date picker means the date was not entered, so DBNull is stored
                ' instead of the picker's displayed value.
                If dtaProduzione.Checked = True Then
                    frmMain.cmdAggiungiLottoMP.Parameters("@DataProd").Value = dtaProduzione.Value
                Else
                    frmMain.cmdAggiungiLottoMP.Parameters("@DataProd").Value = DBNull.Value
                End If

                If dtaScadenza.Checked = True Then
                    frmMain.cmdAggiungiLottoMP.Parameters("@DataScad").Value = dtaScadenza.Value
                Else
                    frmMain.cmdAggiungiLottoMP.Parameters("@DataScad").Value = DBNull.Value
                End If

                frmMain.cmdAggiungiLottoMP.Parameters("@Qta").Value = CDec(txtQuantita.Text)
                ' Expected yield is seeded with the same value as the quantity.
                frmMain.cmdAggiungiLottoMP.Parameters("@ResaAttesa").Value = CDec(txtQuantita.Text)
                ' In VB, CInt(True) is -1, so a checked box sends -1 and an unchecked one sends 0.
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
                    frmMain.cmdAggiungiLottoMP.ExecuteNonQuery()
                    ' Reads the ID of the new lot with a second command on the same open
                    ' connection and shows it. Hiding btnConferma then tells btnConferma_Click to
                    ' clear the fields.
                    txtIDLotto.Text = frmMain.cmdLeggiUltimoIDLotto.ExecuteScalar
                    btnConferma.Visible = False
                Catch ex As Exception
                    frmMain.logger.Error("ATTENZIONE! Lotto non inserito", ex)
                    MsgBox("ATTENZIONE! Lotto non inserito!" & vbNewLine & ex.Message, MsgBoxStyle.Critical, "Errore")
                End Try
            Else
                MsgBox("Attenzione, contrllare la scelta dell'articolo, del fornitore e della quantita", MsgBoxStyle.Exclamation, "Campi Errati")
            End If

        Catch ex As Exception
            frmMain.logger.Error("Modifica i campi: alcuni non sono corretti", ex)
            MsgBox("Modifica i campi: alcuni non sono corretti", MsgBoxStyle.Exclamation, "Campi Errati")
        Finally
            Try
                frmMain.MDBConnection.Close()
            Catch ex As Exception

            End Try
        End Try

    End Sub

    Private Sub AggiornaLotto()
        Try

            If IsNumeric(txtCodiceFornitore.Text) And cmbArticolo.SelectedIndex <> -1 And IsNumeric(txtQuantita.Text) And intIDLotto <> -1 Then

                frmMain.MDBConnection.Open()

                frmMain.cmdModificaLottoMP.Parameters("@Lotto").Value = txtLotto.Text
                frmMain.cmdModificaLottoMP.Parameters("@CodArt").Value = CInt(cmbArticolo.SelectedValue)

                If txtIDRicetta.Text = "" Then
                    frmMain.cmdModificaLottoMP.Parameters("@IDRicetta").Value = DBNull.Value
                Else
                    frmMain.cmdModificaLottoMP.Parameters("@IDRicetta").Value = CInt(txtIDRicetta.Text)
                End If


                If dtaProduzione.Checked = True Then
                    frmMain.cmdModificaLottoMP.Parameters("@DataProd").Value = dtaProduzione.Value
                Else
                    frmMain.cmdModificaLottoMP.Parameters("@DataProd").Value = DBNull.Value
                End If

                If dtaScadenza.Checked = True Then
                    frmMain.cmdModificaLottoMP.Parameters("@DataScad").Value = dtaScadenza.Value
                Else
                    frmMain.cmdModificaLottoMP.Parameters("@DataScad").Value = DBNull.Value
                End If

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
                    frmMain.cmdModificaLottoMP.ExecuteNonQuery()
                    ' The form stays open after a failed update so the user can correct the values
                    ' and confirm again.
                    Me.Close()
                Catch ex As Exception
                    frmMain.logger.Error("ATTENZIONE! Lotto non Aggiornato", ex)
                    MsgBox("ATTENZIONE! Lotto non Aggiornato!" & vbNewLine & ex.Message, MsgBoxStyle.Critical, "Errore")
                End Try
            Else
                MsgBox("Attenzione, contrllare la scelta dell'articolo, del fornitore e della quantita", MsgBoxStyle.Exclamation, "Campi Errati")
            End If

        Catch ex As Exception
            frmMain.logger.Error("Modifica i campi: alcuni non sono corretti", ex)
            MsgBox("Modifica i campi: alcuni non sono corretti", MsgBoxStyle.Exclamation, "Campi Errati")
        Finally
            Try
                frmMain.MDBConnection.Close()
            Catch ex As Exception

            End Try
        End Try
    End Sub

    Private Sub cmdCercaArticolo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCercaArticolo.Click
        Dim frm As New frmScegliArticolo
        frm.avvia(1, frmScegliArticolo.TipoVisualizzazioneGrigliaArticolo.MateriePrime)
        ' A Nothing CodiceArticolo means the picker returned without a selection, so nothing is
        ' changed.
        If frm.CodiceArticolo Is Nothing Then
            Exit Sub
        End If

        txtGestionale.Text = frm.CodiceGestionale

        ' Selects the article in the combo first. The String overload then fills the codes and
        ' proposes a lot code from the same management code.
        ImpostaCodiceCorretto()

        CaricaArticoloECodiceLotto(txtGestionale.Text)

    End Sub
    ''' <summary>
    ''' Looks up the article key for the management code typed in txtGestionale. ExecuteScalar gives
    ''' Nothing when no row matches, CLng turns that into 0, and the combo selection is then
    ''' cleared. On a match, focus moves straight to the quantity.
    ''' </summary>
    Private Sub ImpostaCodiceCorretto()
        Dim codice As Long = 0
        frmMain.MDBConnection.Open()
        frmMain.cmdTrovaCodiceArticoloDaCodiceGestionale.Parameters("@CodiceGestionale").Value = txtGestionale.Text
        codice = CLng(frmMain.cmdTrovaCodiceArticoloDaCodiceGestionale.ExecuteScalar)
        frmMain.MDBConnection.Close()
        If codice <> 0 Then
            cmbArticolo.SelectedValue = CInt(codice)
            txtQuantita.Focus()
        Else
            cmbArticolo.SelectedIndex = -1
        End If
    End Sub

    Private Sub frmAddLottoMP_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        WindowState = FormWindowState.Maximized
    End Sub

    ''' <summary>
    ''' Loads the management code and encoding of an article by its key. It opens the connection
    ''' only if it is closed and closes only what it opened, so it can be called during
    ''' CaricaLotto's read.
    ''' </summary>
    Private Sub CaricaArticoloECodiceLotto(ByVal lngIDArticolo As Long)
        txtCodifica.Text = ""
        Dim blnClose As Boolean
        If frmMain.MDBConnection.State = ConnectionState.Open Then
            blnClose = False
        Else
            blnClose = True
            frmMain.MDBConnection.Open()
        End If
        Try
            frmMain.cmdLeggiArticolo.Parameters("@Codice").Value = lngIDArticolo
            Dim rdrLetto As SqlDataReader = frmMain.cmdLeggiArticolo.ExecuteReader
            If rdrLetto.Read Then
                txtGestionale.Text = rdrLetto("CodiceGestionale")
                If rdrLetto("Codifica") Is DBNull.Value Then
                    txtCodifica.Text = ""
                Else
                    txtCodifica.Text = rdrLetto("Codifica")
                End If
            End If
        Catch ex As Exception
            frmMain.logger.Error("Errore nel recupero del codice articolo", ex)
            MsgBox("Errore nel recupero del codice articolo", MsgBoxStyle.Exclamation, "Articolo non trovato")
        Finally
            If blnClose Then
                Try
                    frmMain.MDBConnection.Close()
                Catch ex As Exception

                End Try
            End If
        End Try

    End Sub
    ''' <summary>
    ''' Loads the article by management code and then proposes txtLotto from frmMain.getCodiceLotto,
    ''' using the encoding and the DDT reference date. Unlike the Long overload, it always opens and
    ''' closes the connection itself.
    ''' </summary>
    Private Sub CaricaArticoloECodiceLotto(ByVal strCodiceGeastionale As String)
        txtCodifica.Text = ""
        frmMain.MDBConnection.Open()
        frmMain.cmdLeggiArticoloDaCodGestionale.Parameters("@CodiceGestionale").Value = strCodiceGeastionale
        Dim rdrLetto As SqlDataReader = frmMain.cmdLeggiArticoloDaCodGestionale.ExecuteReader
        If rdrLetto.Read Then
            txtGestionale.Text = rdrLetto("CodiceGestionale")
            If rdrLetto("Codifica") Is DBNull.Value Then
                txtCodifica.Text = ""
            Else
                txtCodifica.Text = rdrLetto("Codifica")
            End If
            ' The proposal depends on dtaRifDataDDT at this moment, so changing that date later
            ' does not regenerate the lot code.
            txtLotto.Text = frmMain.getCodiceLotto(txtCodifica.Text, dtaRifDataDDT.Value, "")
        End If
        frmMain.MDBConnection.Close()
    End Sub

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()


        ' Every date starts at the current time. Production and expiry are saved only if their
        ' pickers are checked.
        dtaConsegna.Value = Now
        dtaProduzione.Value = Now
        dtaScadenza.Value = Now
        dtaRifDataDDT.Value = Now
        caricaCombi()
        blnInAvvio = False

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Public Sub New(ByVal intLotto As Integer)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()


        caricaCombi()
        blnInAvvio = False
        intIDLotto = intLotto
        ' Must follow the intIDLotto assignment, because CaricaLotto reads the lot by that field.
        CaricaLotto()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Private Sub txtQuantita_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtQuantita.TextChanged
        blnValoriModificatiCambiata = True
    End Sub

    Private Sub txtGestionale_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtGestionale.KeyDown
        ' Enter runs the same lookup as the article picker: select the combo item, then fill the
        ' codes and propose a lot code.
        If e.KeyCode = Keys.Enter Then
            ImpostaCodiceCorretto()
            CaricaArticoloECodiceLotto(txtGestionale.Text)
        End If

    End Sub

    Private Sub cmdScegliFornitore_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdScegliFornitore.Click
        Dim frm As New frmScegliCliente
        ' A Nothing CodiceCliente means no supplier was chosen. Otherwise both the numeric code
        ' checked on confirm and the combo's supplier key are filled.
        frm.avvia(True, frmScegliCliente.TipoVisualizzazioneGrigliaCliente.Fornitori)
        If frm.CodiceCliente Is Nothing Then
            Exit Sub
        End If

        txtCodiceFornitore.Text = frm.CodiceGestionale
        cmbFornitore.SelectedValue = frm.CodiceCliente

    End Sub

    Private Sub txtRifLottoFornitore_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtRifLottoFornitore.TextChanged
        If blnLottoInCaricamento = False Then
            ' Runs on every keystroke outside loading, so txtLotto follows what is typed. An empty
            ' supplier lot gives an empty lot code.
            txtLotto.Text = ControllaNumeroLottoMP(txtRifLottoFornitore.Text, cmbArticolo.SelectedValue)
        End If
    End Sub

    ''' <summary>
    ''' Proposes the next lot code for a prefix and article. It reads every Lotto of that article
    ''' that begins with the prefix, strips the prefix and one leading dot, and keeps the largest
    ''' numeric remainder. For prefix "A12" with stored "A12.1", "A12.3" and "A12X", the remainders
    ''' are 1, 3 and "X", so it returns "A12.4". With no matches it returns "A12.1".
    ''' </summary>
    Private Function ControllaNumeroLottoMP(ByVal strCodiceLotto As String, ByVal intCodiceArticolo As Integer) As String
        Dim blnChiudi As Boolean = False
        Dim cmdLettore As SqlCommand
        Dim rdrLettura As SqlDataReader = Nothing
        Dim intControllo As Integer = 0

        If blnLottoInCaricamento = True Then
            Return ""
        End If

        If strCodiceLotto = "" Then Return ("")

        Try
            ' blnChiudi records that the connection was already open, and the Finally closes only
            ' a connection this function opened.
            If frmMain.MDBConnection.State = ConnectionState.Open Then
                blnChiudi = True
            Else
                frmMain.MDBConnection.Open()
            End If
            cmdLettore = New SqlCommand("Select [Lotto] from Lotto where [lotto] like @CodiceLotto + '%' and CodArt=@IdArticolo order by [Lotto]", frmMain.MDBConnection)
            cmdLettore.Parameters.AddWithValue("@CodiceLotto", strCodiceLotto)
            cmdLettore.Parameters.Add("@IDArticolo", SqlDbType.NVarChar, 50)
            cmdLettore.Parameters("@IDArticolo").Value = intCodiceArticolo

            rdrLettura = cmdLettore.ExecuteReader
            Do While rdrLettura.Read
                Dim appo As String = CType(rdrLettura(0), String)
                ' LIKE matching keeps every row's text starting with the prefix, so removing the
                ' prefix's length leaves only the suffix.
                appo = appo.Remove(0, strCodiceLotto.Length)
                If appo.StartsWith(".") Then appo = appo.Remove(0, 1)
                If IsNumeric(appo) Then
                    If intControllo < CInt(appo) Then
                        intControllo = CInt(appo)
                    End If
                End If
            Loop
            rdrLettura.Close()
            ' The increment runs only after a complete read. If the query fails, the exception is
            ' logged and the suffix returned is the largest value read before the failure.
            intControllo = intControllo + 1

        Catch ex As Exception
            frmMain.logger.Error("Errore nel controllo del codice lotto.", ex)
        Finally
            ' rdrLettura stays Nothing if the command never ran, and the empty Catch absorbs the
            ' failed Close.
            Try
                rdrLettura.Close()
            Catch ex As Exception

            End Try
            If blnChiudi = False Then
                Try
                    frmMain.MDBConnection.Close()
                Catch ex As Exception

                End Try
            End If
        End Try
        Return strCodiceLotto & "." & intControllo
    End Function

    ''' <summary>
    ''' Resets the form for another new lot after a successful insert. Restoring intIDLotto to -1
    ''' and showing btnConferma make the next confirm insert again.
    ''' </summary>
    Private Sub PulisciCampi()
        txtCodiceFornitore.Text = ""
        txtCodifica.Text = ""
        txtGestionale.Text = ""
        txtIDLotto.Text = ""
        txtIDRicetta.Text = ""
        txtLotto.Text = ""
        txtNote.Text = ""
        txtQuantita.Text = ""
        txtResaPerGiro.Text = ""
        txtRifCodArtFornitore.Text = ""
        txtRifDDT.Text = ""
        ' Clearing this raises its TextChanged handler, which returns "" for empty input, so
        ' txtLotto stays empty.
        txtRifLottoFornitore.Text = ""
        cmbArticolo.SelectedIndex = -1
        cmbFornitore.SelectedIndex = -1
        intIDLotto = -1
        dtaConsegna.Value = Now
        dtaProduzione.Checked = False
        dtaScadenza.Checked = False
        dtaRifDataDDT.Value = Now
        btnConferma.Visible = True

    End Sub

    ''' <summary>
    ''' The delivery date follows the DDT reference date only while the delivery picker holds no
    ''' date.
    ''' </summary>
    Private Sub dtaRifDataDDT_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtaRifDataDDT.ValueChanged
        If dtaConsegna.IsNullDate = True Then
            dtaConsegna.Value = dtaRifDataDDT.Value
        End If
    End Sub
End Class
