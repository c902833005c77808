' This partial form class writes lot records through SQL commands that frmMain holds, and all of
' them run on the shared frmMain.MDBConnection. InserisciLotto checks the form, inserts the lot
' and reads its new ID back into txtIDLotto. It then calls InserisciLottoDiPF, which for
' subcategory "31" adds a second lot and hands both IDs to
' frmAddLottoPF.CreaTrasformazioneEMovimento. ModificaLotto first adjusts parent quantities, then
' updates the lot and its state, then updates the lots that follow it. Each method opens and
' closes the connection itself, except InserisciLottoDiPF, which reuses the connection if it is
' already open.
Imports System.Data.SqlClient

Partial Public Class frmAddLotto
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The flag decides whether the user is asked before the origin-lot grid loads. When it is
    ''' false, the grid loads straight away. Because the validation exits happen inside the Try, the
    ''' Finally still runs on them, and it swallows any error from Close.
    ''' </summary>
    Private Sub InserisciLotto(ByVal blnChiediPerInserireIngredienti As Boolean)
        Try
            'Verifica se esiste una ricetta collegata, in caso contrario si ferma
            If IsNumeric(txtIDRicetta.Text) = False Then
                MsgBox("Selezionare prima una ricetta di riferimento per il nuovo lotto", MsgBoxStyle.Information, "Scegli ricetta")
                Exit Sub
            End If

            'Verifica se è stato selezionato lo stato di lavorazione
            If cmbStato.SelectedValue Is Nothing Then
                MsgBox("Selezionare lo stato attuale del lotto prima di continuare", MsgBoxStyle.Information, "Stato lotto")
                Exit Sub
            End If

            ' The connection stays open until the Finally, so the ID read-back and
            ' InserisciLottoDiPF run on this same connection.
            frmMain.MDBConnection.Open()

            ' A blank residual quantity takes the entered quantity. For example, a quantity of
            ' "120" with an empty residual field gives "120" in both fields.
            If txtQuantitaresidua.Text = "" Then
                txtQuantitaresidua.Text = txtQuantita.Text
            End If

            'Inserimento Lotto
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
            ' A CInt or CDec failure here throws before the inner Try is reached, so the outer
            ' handler shows the generic "wrong fields" message, not "Lotto non inserito".
            frmMain.cmdAggiungiLotto.Parameters("@Qta").Value = CDec(txtQuantita.Text)
            frmMain.cmdAggiungiLotto.Parameters("@ResaAttesa").Value = CDec(txtResa.Text)
            ' In VB, CInt on a Boolean gives -1 for True and 0 for False, so checked boxes are
            ' stored as -1.
            frmMain.cmdAggiungiLotto.Parameters("@FlagEsaurito").Value = CInt(chkLottoEsaurito.Checked)
            frmMain.cmdAggiungiLotto.Parameters("@TipoLavorazione").Value = CStr(cmbStato.SelectedValue)
            frmMain.cmdAggiungiLotto.Parameters("@Stato").Value = 0
            frmMain.cmdAggiungiLotto.Parameters("@Evento1").Value = CInt(chkEvento1.Checked)
            frmMain.cmdAggiungiLotto.Parameters("@Evento2").Value = CInt(chkEvento2.Checked)
            frmMain.cmdAggiungiLotto.Parameters("@Evento3").Value = CInt(chkEvento3.Checked)
            frmMain.cmdAggiungiLotto.Parameters("@Evento4").Value = CInt(chkEvento4.Checked)
            Try
                ' The new ID is read by a separate query after the insert, on the still-open
                ' connection. InserisciLottoDiPF needs txtIDLotto to be numeric, so it must run
                ' after this read.
                frmMain.cmdAggiungiLotto.ExecuteNonQuery()

                'Memorizzo IDLotto
                txtIDLotto.Text = frmMain.cmdLeggiUltimoIDLotto.ExecuteScalar()
                'Creazione eventuale Movimento e Lotto di Carico Prodotto Finito
                InserisciLottoDiPF()

                ' If the user answers No, the form closes without loading the grid. If the user
                ' answers Yes, or the flag is false, CaricaGriglia is called.
                If blnChiediPerInserireIngredienti Then
                    If MsgBox("Si vuole indicare i lotti di origine?", MsgBoxStyle.YesNo + MsgBoxStyle.Question) = vbNo Then
                        Me.Close()
                    Else
                        'Fare apparire la schermata di selezione lotti
                        CaricaGriglia()
                    End If
                Else
                    CaricaGriglia()
                End If
                'ricopia la quantita attuale come originale
                txtQtaEffettivaOriginale.Text = txtQuantita.Text
            Catch ex As System.Exception
                MsgBox("ATTENZIONE! Lotto non inserito!" & vbNewLine & ex.Message, MsgBoxStyle.Critical, "Errore")
                frmMain.logger.Error("Errore. LOTTO non INERITO", ex)
            End Try
        Catch ex As System.Exception
            ' This handler catches validation-stage conversion errors and anything else outside
            ' the inner Try.
            frmMain.logger.Error("Errore nella gestione del listino", ex)
            MsgBox("Modifica i campi: alcuni non sono corretti", MsgBoxStyle.Exclamation, "Campi Errati")
        Finally
            Try
                frmMain.MDBConnection.Close()
            Catch ex As System.Exception
            End Try
        End Try
    End Sub



    ''' <summary>
    ''' The steps run in a fixed order: parent quantities, then the lot update plus the state
    ''' command, then the following lots. If the update or the state step fails, the method closes
    ''' the connection and exits, so the following lots are not touched. A failure in the
    ''' parent-quantity step or the following-lots step is only shown, and processing goes on.
    ''' </summary>
    Private Sub ModificaLotto()
        Try
            'analogo all'inserimento ma senza il select max dell ultimo lotto (che mi serviva per pre impostare la griglia dei lotti di origine)

            frmMain.MDBConnection.Open()

            'Modifica Lotto
            Try
                ' The current and original quantities are passed as raw text. Any exception is
                ' shown in a message box and the update still goes ahead.
                frmMain.ControlloModificaQuantita(txtQuantita.Text, txtQtaEffettivaOriginale.Text, txtIDLotto.Text, False, Nothing)
            Catch ex As System.Exception
                MsgBox("ATTENZIONE! Il sistema non è riuscito ad aggiornare le quantità dei lotti padri!" & vbNewLine & ex.Message, MsgBoxStyle.Critical, "Errore")
            End Try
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
            frmMain.cmdModificaLotto.Parameters("@ResaAttesa").Value = CDec(txtResa.Text)
            frmMain.cmdModificaLotto.Parameters("@TipoLavorazione").Value = CStr(cmbStato.SelectedValue)
            ' On edit, @LavConclusa is always reset to 0.
            frmMain.cmdModificaLotto.Parameters("@LavConclusa").Value = 0
            frmMain.cmdModificaLotto.Parameters("@Evento1").Value = CInt(chkEvento1.Checked)
            frmMain.cmdModificaLotto.Parameters("@Evento2").Value = CInt(chkEvento2.Checked)
            frmMain.cmdModificaLotto.Parameters("@Evento3").Value = CInt(chkEvento3.Checked)
            frmMain.cmdModificaLotto.Parameters("@Evento4").Value = CInt(chkEvento4.Checked)
            frmMain.cmdModificaLotto.Parameters("@IDLotto").Value = CInt(txtIDLotto.Text)
            Try
                frmMain.cmdModificaLotto.ExecuteNonQuery()
                ' The state command runs only after the update succeeded. It uses the same lot ID.
                frmMain.cmdImpostaStatoLotto.Parameters("@IDLotto").Value = CInt(txtIDLotto.Text)
                frmMain.cmdImpostaStatoLotto.ExecuteNonQuery()


            Catch ex As Exception
                MsgBox("ATTENZIONE! Lotto non modificato!" & vbNewLine & ex.Message, MsgBoxStyle.Critical, "Errore")
                ' There is no Finally in this method, so the connection must be closed here before
                ' exiting.
                frmMain.MDBConnection.Close()
                Exit Sub
            End Try

            Try

                ' This lot's ID is sent as @IdPadre, together with the new quantity, so that the
                ' lots derived from it get the change.
                frmMain.cmdAggiornaLottiSuccessivi.Parameters("@IdPadre").Value = CInt(txtIDLotto.Text)
                frmMain.cmdAggiornaLottiSuccessivi.Parameters("@Qta").Value = CDec(txtQuantita.Text)
                frmMain.cmdAggiornaLottiSuccessivi.ExecuteNonQuery()


            Catch ex As Exception
                MsgBox("ATTENZIONE! Errore nell'aggiornamento dei lotti successivi!" & vbNewLine & ex.Message, MsgBoxStyle.Critical, "Errore")
            End Try
            frmMain.MDBConnection.Close()
        Catch ex As System.Exception
            frmMain.logger.Error("Errore nell'aggiornamento dei dati del lotto", ex)
            MsgBox("Modifica i campi: alcuni non sono corretti", MsgBoxStyle.Exclamation, "Campi Errati")
            ' Closing again is wrapped in a Try, because the connection may already be closed or
            ' may never have opened.
            Try
                frmMain.MDBConnection.Close()
            Catch ex1 As Exception
            End Try
        End Try


    End Sub


    ''' <summary>
    ''' This method does something only when txtSottocategoria is "31" and the lot ID, article and
    ''' quantity are valid. It reads the recipe's product article, then that article's Codifica, and
    ''' uses the Codifica to decide the new lot code. It then inserts the lot and creates the
    ''' transformation and movement.
    ''' </summary>
    Private Sub InserisciLottoDiPF()
        Dim chiusuraFunzioneConDBOpen As Boolean
        Dim LDR As SqlDataReader
        Dim strIDArticoloProdotto As String
        Dim strCodifica As String
        Dim strIDNuovoLotto As String
        Dim strLottoPF As String
        Dim dataProdLottoPadre As DateTime
        Dim strAnnoData As String

        Dim strIDRicetta As String

        'codifica sottocat lotto
        'caso 31 
        strLottoPF = txtLotto.Text
        ' Setting the reader to Nothing makes the Finally's LDR.Close() throw on the paths that
        ' never opened a reader. That exception is swallowed there.
        LDR = Nothing

        ' When the caller already opened the shared connection, this method reuses it and leaves
        ' it open; it closes it only if it opened it here.
        If frmMain.MDBConnection.State = ConnectionState.Open Then
            ' The method records whether it found the connection open, so that it closes it only
            ' if it opened it itself.
            chiusuraFunzioneConDBOpen = True
        Else
            chiusuraFunzioneConDBOpen = False
            frmMain.MDBConnection.Open()
        End If
        Try

            If txtSottocategoria.Text = "31" Then

                'Inserimento lotto pf
                If (IsNumeric(txtIDLotto.Text) = True _
                    And Not cmbArticolo.SelectedIndex = -1 _
                    And IsNumeric(txtQuantita.Text) = True) Then


                    ' The recipe ID is taken from the text box. A non-numeric value makes CInt
                    ' throw, which lands in the outer Catch.
                    strIDRicetta = txtIDRicetta.Text
                    strCodifica = ""

                    'Apro una reader per leggermi il codice del prodotto finito di questa ricetta
                    'imposto il parametro
                    frmMain.cmdLeggiRicetta.Parameters("@IDRicetta").Value = CInt(strIDRicetta)
                    'eseguo il reader
                    LDR = frmMain.cmdLeggiRicetta.ExecuteReader()

                    If LDR.Read Then

                        strIDArticoloProdotto = CStr((LDR("IDArticoloProdotto")))

                        If Not strIDArticoloProdotto Is Nothing Then

                            'Chiudo il reader precedente
                            LDR.Close()
                            'Determino la sua codifica
                            frmMain.cmdLeggiArticolo.Parameters("@Codice").Value = CInt(strIDArticoloProdotto)
                            LDR = frmMain.cmdLeggiArticolo.ExecuteReader

                            If LDR.Read() Then
                                strCodifica = CStr(LDR("Codifica"))


                            End If

                        End If

                    End If

                    ' The length check keeps Substring(0, 3) from failing on short codes. For
                    ' example, "CF.123" becomes "123". A code of exactly "CO." is not stripped.
                    If strLottoPF.Length > 3 Then
                        'Controllo lunghezza del testo prima di vedere se contine roba
                        If strLottoPF.Substring(0, 3) = "CO." _
                            Or strLottoPF.Substring(0, 3) = "SU." _
                            Or strLottoPF.Substring(0, 3) = "CF." Then
                            strLottoPF = strLottoPF.Substring(3)
                        End If
                    End If

                    ' If no article was found, strCodifica stays "". No Case then matches, and the
                    ' stripped form code is used as the new lot code.
                    Select Case strCodifica
                        Case "3"
                            'calcolo la data di produzione dal lotto di partenza(Il LARH di oggi , il nuovo lotto avra questa unica parte di strinmga che varia)

                            dataProdLottoPadre = frmMain.getDataDaCodiceLotto(strLottoPF)

                            'estrazione parte di stringa da  una data
                            strLottoPF = "LARH"

                            strAnnoData = (DatePart(DateInterval.Year, dataProdLottoPadre))

                            ' Only the last digit of the year is kept.
                            strAnnoData = strAnnoData.Substring(strAnnoData.Length - 1, 1)


                            strLottoPF += strAnnoData

                            strAnnoData = (DatePart(DateInterval.DayOfYear, dataProdLottoPadre))


                            ' The day of the year is padded to three digits. For example, day 45
                            ' of a year ending in 7 gives "LARH7045".
                            strLottoPF += strAnnoData.PadLeft(3, "0")

                    End Select


                    'Parametri del comando
                    frmMain.cmdAggiungiLotto.Parameters("@Lotto").Value = strLottoPF
                    ' The new lot takes the article selected on the form. The recipe's product
                    ' article is used above only to choose the code format.
                    frmMain.cmdAggiungiLotto.Parameters("@CodArt").Value = CInt(cmbArticolo.SelectedValue)
                    ' @Stato and the @Evento parameters are not set here. On the shared command
                    ' they keep whatever values the previous insert left.
                    frmMain.cmdAggiungiLotto.Parameters("@IDRicetta").Value = DBNull.Value
                    frmMain.cmdAggiungiLotto.Parameters("@DataIns").Value = Now
                    frmMain.cmdAggiungiLotto.Parameters("@DataProd").Value = dtaProduzione.Value
                    frmMain.cmdAggiungiLotto.Parameters("@DataScad").Value = dtaScadenza.Value
                    frmMain.cmdAggiungiLotto.Parameters("@Qta").Value = CDec(txtQuantita.Text)
                    frmMain.cmdAggiungiLotto.Parameters("@ResaAttesa").Value = CDec(txtQuantita.Text)
                    frmMain.cmdAggiungiLotto.Parameters("@FlagEsaurito").Value = 0
                    frmMain.cmdAggiungiLotto.Parameters("@TipoLavorazione").Value = 5

                    Try

                        ' ExecuteScalar's first returned value is taken as the new lot's ID. CInt
                        ' then needs it to be numeric.
                        strIDNuovoLotto = CStr(frmMain.cmdAggiungiLotto.ExecuteScalar())

                        'Creazione trasformazione movimento

                        frmAddLottoPF.CreaTrasformazioneEMovimento(CInt(txtIDLotto.Text), CInt(strIDNuovoLotto), CDec(txtQuantita.Text), dtaProduzione.Value, strLottoPF, CInt(cmbArticolo.SelectedValue))

                    Catch ex As System.Exception
                        frmMain.logger.Error("ATTENZIONE! Lotto di Carico Prodotto Finito non inserito", ex)
                        MsgBox("ATTENZIONE! Lotto di Carico Prodotto Finito non inserito!" & vbNewLine & ex.Message, MsgBoxStyle.Critical, "Errore")
                        ' Exit Sub inside the Try still runs the Finally, so the reader and the
                        ' connection are cleaned up.
                        Exit Sub
                    End Try

                Else
                    ' This branch is reached only in subcategory "31", when the lot ID, the
                    ' article or the quantity is not usable.
                    MsgBox("Attenzione, controllare la scelta dell'articolo, del fornitore e della quantita", MsgBoxStyle.Exclamation, "Campi Errati")

                End If

            End If


        Catch ex As System.Exception
            frmMain.logger.Error("Modifica i campi: alcuni non sono corretti", ex)
            MsgBox("Modifica i campi: alcuni non sono corretti", MsgBoxStyle.Exclamation, "Campi Errati")
        Finally

            Try

                ' The reader may be Nothing or already closed. Any error from Close is ignored.
                LDR.Close()

            Catch ex As Exception

            End Try

            Try

                If chiusuraFunzioneConDBOpen = False Then

                    frmMain.MDBConnection.Close()

                End If

            Catch ex As Exception

            End Try
        End Try
    End Sub

    ''' <summary>
    ''' Only the code of the lot in txtIDLotto is rewritten. A non-numeric ID throws in CInt and is
    ''' reported by the Catch.
    ''' </summary>
    Private Sub CambiaCodiceLotto()
        Try

            frmMain.MDBConnection.Open()
            frmMain.cmdCambiaCodiceLotto.Parameters("@Lotto").Value = txtLotto.Text
            frmMain.cmdCambiaCodiceLotto.Parameters("@IDLotto").Value = CInt(txtIDLotto.Text)

            frmMain.cmdCambiaCodiceLotto.ExecuteNonQuery()
            frmMain.MDBConnection.Close()
        Catch ex As Exception
            frmMain.logger.Error("Errore nel cambio del codice lotto", ex)
            MsgBox("Attenzione! il lotto non è stato aggiornato con il nuovo codice" & vbNewLine & ex.Message, MsgBoxStyle.Exclamation, "Campi Errati")
            Try
                frmMain.MDBConnection.Close()
            Catch ex1 As Exception
            End Try
        End Try

    End Sub


    ''' <summary>
    ''' Only the expiry date of the lot in txtIDLotto changes. All other fields stay as they are.
    ''' </summary>
    Private Sub CambiaDataScadLotto()
        Try

            frmMain.MDBConnection.Open()
            frmMain.cmdCambiaDataScadLotto.Parameters("@DataScad").Value = dtaScadenza.Value
            frmMain.cmdCambiaDataScadLotto.Parameters("@IDLotto").Value = CInt(txtIDLotto.Text)

            frmMain.cmdCambiaDataScadLotto.ExecuteNonQuery()
            frmMain.MDBConnection.Close()
        Catch ex As Exception
            frmMain.logger.Error("Errore nel cambio della data scadenza del lotto", ex)
            MsgBox("Attenzione! il lotto non è stato aggiornato con la nuova data di scadenza:" & vbNewLine & ex.Message, MsgBoxStyle.Exclamation, "Campi Errati")
            Try
                frmMain.MDBConnection.Close()
            Catch ex1 As Exception
            End Try
        End Try

    End Sub

    ''' <summary>
    ''' A CodiceArticolo of Nothing is treated as no choice, so the fields are cleared. Otherwise
    ''' the internal article is resolved before the article and lot code are loaded.
    ''' </summary>
    Private Sub cmdCercaArticolo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCercaArticolo.Click
        Dim frmSceltaArticolo As New frmScegliArticolo

        frmSceltaArticolo.avvia(frmScegliArticolo.TipoVisualizzazioneGrigliaArticolo.Altro)
        If frmSceltaArticolo.CodiceArticolo Is Nothing Then
            txtGestionale.Text = ""
            pulisciCampi()
        Else
            txtGestionale.Text = frmSceltaArticolo.CodiceGestionale
            ImpostaCodiceCorretto()
            CaricaArticoloECodiceLotto(txtGestionale.Text, True)
        End If

    End Sub

    Private Sub pulisciCampi()

        cmbArticolo.SelectedIndex = -1
        txtQuantita.Text = ""
    End Sub

    ''' <summary>
    ''' If no row matches, ExecuteScalar returns Nothing, and CLng(Nothing) gives 0, which deselects
    ''' the article.
    ''' </summary>
    Private Sub ImpostaCodiceCorretto()
        Dim intCodiceArticolo As Long = 0

        frmMain.MDBConnection.Open()
        frmMain.cmdTrovaCodiceArticoloDaCodiceGestionale.Parameters("@CodiceGestionale").Value = txtGestionale.Text
        intCodiceArticolo = CLng(frmMain.cmdTrovaCodiceArticoloDaCodiceGestionale.ExecuteScalar())


        frmMain.MDBConnection.Close()
        If intCodiceArticolo <> 0 Then
            'articolo trovato

            cmbArticolo.SelectedValue = CInt(intCodiceArticolo)
            txtQuantita.Focus()
        Else
            cmbArticolo.SelectedIndex = -1
        End If

    End Sub

    Private Sub frmAddLotto_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The lot-to-lot table is filled before the form is shown maximized.
        Me.TrasformazioniTableAdapter.Fill(Me.DbZalsarex1.Lotto_Lotto)
        Me.WindowState = FormWindowState.Maximized
    End Sub

    Private Sub AggiungiAltroLotto(ByVal intIDArticolo As Integer)
        Dim frmScelta As New frmScegliLotto


        ' For an Integer, comparing with Nothing means comparing with 0, so article ID 0 opens no
        ' chooser.
        If intIDArticolo <> Nothing Then


            'avvia con valori di codifica
            frmScelta.avvia(CStr(intIDArticolo), False, frmScegliLotto.TipoVisualizzazioneGrigliaSceltaLotto.Altro, True)

            ' An empty CodiceLotto means no lot was picked. Only a picked lot is linked as an
            ' origin lot.
            If frmScelta.CodiceLotto <> "" Then
                Try
                    AssociaLottoDiOrigine(frmScelta.IDLotto, frmScelta.CodiceLotto, False)

                Catch ex As System.Exception
                    MsgBox("Errore nell'associazione dei lotti origine. " & vbNewLine & ex.Message, MsgBoxStyle.Critical, "Errore")
                End Try

            End If


        End If
    End Sub


End Class
