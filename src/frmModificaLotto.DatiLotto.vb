' Edits an existing lot (its code, dates, quantity, recipe, state flags and event checkboxes) on a
' modal form and shows the transformations tied to it in a grid. Avvia drives loading: combos
' first, then CaricaLotto fills the fields from the database, then CaricaGriglia uses the lot ID
' that CaricaLotto wrote into txtIDLotto. Every database method works through the single
' connection and prepared commands held by frmMain, opening it at the start and closing it on both
' the success and the error path. The save methods read their values back from the form controls,
' so the controls are the only state they share.
Imports Zalsarex.dbZalsarex
Partial Public Class frmModificaLotto
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Writes only the lot code from txtLotto for the lot in txtIDLotto; an empty or non-numeric ID
    ''' fails in CInt and ends in the logged error branch.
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
            MsgBox("Attenzione! il lotto non è stato aggiornato con il nuovo codice" + vbNewLine + _
            ex.Message, MsgBoxStyle.Exclamation, "Campi Errati")
            ' Closing is retried in its own Try because the failure may have happened before or
            ' after Open, and a second error here must not replace the message already shown.
            Try
                frmMain.MDBConnection.Close()
            Catch ex2 As Exception

            End Try
        End Try
    End Sub
    ''' <summary>
    ''' Same open, execute, close pattern as CambiaCodiceLotto, but it writes only the expiry date
    ''' from dtaScadenza.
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
            MsgBox("Attenzione! il lotto non è stato aggiornato con la nuova data di scadenza:" + vbNewLine + _
            ex.Message, MsgBoxStyle.Exclamation, "Campi Errati")
            Try
                frmMain.MDBConnection.Close()
            Catch ex2 As Exception

            End Try
        End Try
    End Sub
    ''' <summary>
    ''' Saves all editable fields in three stages with different failure rules: the parent-quantity
    ''' adjustment and the successor update only warn and let the save go on, while a failure of the
    ''' main update or of the state command stops the method before successors are touched.
    ''' Conversion errors outside the inner Try blocks, such as text in txtResa, reach the outer
    ''' handler, which logs them and shows a generic message.
    ''' </summary>
    Private Sub ModificaLotto()
        Try
            frmMain.MDBConnection.Open()

            Try
                ' Passes the new quantity, the quantity read at load time
                ' (txtQtaEffettivaOriginale) and the lot ID, so the called method can work from
                ' the difference; its errors, including a non-numeric quantity, are only shown and
                ' not logged.
                frmMain.ControlloModificaQuantita(CDec(txtQuantita.Text), CDec(txtQtaEffettivaOriginale.Text), CInt(txtIDLotto.Text), False, Nothing)
            Catch ex As Exception
                MsgBox("ATTENZIONE! Il sistema non è riuscito ad aggiornare le quantità dei lotti padri!" + vbNewLine + ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Errore")
            End Try

            frmMain.cmdModificaLotto.Parameters("@Lotto").Value = txtLotto.Text
            frmMain.cmdModificaLotto.Parameters("@CodArt").Value = CInt(cmbArticolo.SelectedValue)
            ' An empty recipe ID means a lot with no recipe and is stored as NULL rather than
            ' being sent to CInt, which would throw.
            If txtIDRicetta.Text = "" Then
                frmMain.cmdModificaLotto.Parameters("@IDRicetta").Value = DBNull.Value
            Else
                frmMain.cmdModificaLotto.Parameters("@IDRicetta").Value = CInt(txtIDRicetta.Text)
            End If
            frmMain.cmdModificaLotto.Parameters("@DataProd").Value = dtaProduzione.Value
            frmMain.cmdModificaLotto.Parameters("@DataScad").Value = dtaScadenza.Value
            frmMain.cmdModificaLotto.Parameters("@Qta").Value = CDec(txtQuantita.Text)
            ' CInt of a Boolean in Visual Basic gives -1 for True and 0 for False, so a checked
            ' box is written as -1; CaricaLotto reads any non-zero value back as checked.
            frmMain.cmdModificaLotto.Parameters("@FlagEsaurito").Value = CInt(chkLottoEsaurito.Checked)
            frmMain.cmdModificaLotto.Parameters("@ResaAttesa").Value = CDec(txtResa.Text)
            frmMain.cmdModificaLotto.Parameters("@TipoLavorazione").Value = CStr(cmbStato.SelectedValue)
            frmMain.cmdModificaLotto.Parameters("@LavConclusa").Value = CInt(chkLavorazioneConclusa.Checked)
            frmMain.cmdModificaLotto.Parameters("@Evento1").Value = CInt(chkEvento1.Checked)
            frmMain.cmdModificaLotto.Parameters("@Evento2").Value = CInt(chkEvento2.Checked)
            frmMain.cmdModificaLotto.Parameters("@Evento3").Value = CInt(chkEvento3.Checked)
            frmMain.cmdModificaLotto.Parameters("@Evento4").Value = CInt(chkEvento4.Checked)
            frmMain.cmdModificaLotto.Parameters("@IDLotto").Value = CInt(txtIDLotto.Text)
            Try
                frmMain.cmdModificaLotto.ExecuteNonQuery()

                ' Runs right after the main update and inside the same Try, so the lot state is
                ' recomputed from the values just saved, and a failure of either command reports
                ' the whole lot as not modified.
                frmMain.cmdImpostaStatoLotto.Parameters("@IDLotto").Value = CInt(txtIDLotto.Text)
                frmMain.cmdImpostaStatoLotto.ExecuteNonQuery()
            Catch ex As Exception
                MsgBox("ATTENZIONE! Lotto non modificato!" + vbNewLine + ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Errore")
                frmMain.MDBConnection.Close()
                Exit Sub
            End Try

            'Aggiorno anche le Quantità per tutti i lotti successivi
            Try
                ' The lot's own ID is passed as the parent ID, so the new quantity reaches the
                ' lots derived from this one.
                frmMain.cmdAggiornaLottiSuccessivi.Parameters("@IdPadre").Value = CInt(txtIDLotto.Text)
                frmMain.cmdAggiornaLottiSuccessivi.Parameters("@Qta").Value = CDec(txtQuantita.Text)
                frmMain.cmdAggiornaLottiSuccessivi.ExecuteNonQuery()
            Catch ex As Exception
                MsgBox("ATTENZIONE! Errore nell'aggiornamento dei lotti successivi!" + vbNewLine + ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Errore")
            End Try


            frmMain.MDBConnection.Close()


        Catch ex As Exception
            frmMain.logger.Error("Errore nell'aggiornamento dei dati del lotto", ex)
            MsgBox("Modifica i campi: alcuni non sono corretti", MsgBoxStyle.Exclamation, "Campi Errati")
            Try
                frmMain.MDBConnection.Close()
            Catch ex2 As Exception

            End Try
        End Try
    End Sub
    ''' <summary>
    ''' Opens the article picker; when it returns no article code the search is treated as cancelled
    ''' and the article and quantity fields are cleared, otherwise the article is looked up by its
    ''' management code.
    ''' </summary>
    Private Sub cmdCercaArticolo_Click(sender As System.Object, e As System.EventArgs) Handles cmdCercaArticolo.Click
        Dim frmScegli As New frmScegliArticolo
        frmScegli.avvia(frmScegliArticolo.TipoVisualizzazioneGrigliaArticolo.Altro)

        If frmScegli.CodiceArticolo Is Nothing Then
            txtGestionale.Text = ""
            pulisciCampi()
        Else
            txtGestionale.Text = frmScegli.CodiceGestionale
            ImpostaCodiceCorretto()
        End If

    End Sub

    ''' <summary>
    ''' Resets only the article selection and the quantity; other fields keep their values.
    ''' </summary>
    Private Sub pulisciCampi()
        cmbArticolo.SelectedIndex = -1
        txtQuantita.Text = ""
    End Sub
    ''' <summary>
    ''' Maps the management code in txtGestionale to an internal article code. When no row matches,
    ''' ExecuteScalar returns Nothing and CLng turns it into 0, which is treated as not found and
    ''' clears the combo. On success, focus moves to the quantity so the user can type it next.
    ''' </summary>
    Private Sub ImpostaCodiceCorretto()
        Dim lng As Long = 0
        frmMain.MDBConnection.Open()

        frmMain.cmdTrovaCodiceArticoloDaCodiceGestionale.Parameters("@CodiceGestionale").Value = txtGestionale.Text
        lng = CLng(frmMain.cmdTrovaCodiceArticoloDaCodiceGestionale.ExecuteScalar)

        frmMain.MDBConnection.Close()

        If lng <> 0 Then
            cmbArticolo.SelectedValue = CInt(lng)
            txtQuantita.Focus()
        Else
            cmbArticolo.SelectedIndex = -1
        End If

    End Sub

    ''' <summary>
    ''' The order matters: the combos must be filled before CaricaLotto sets SelectedValue on them,
    ''' and CaricaGriglia needs the ID that CaricaLotto writes. ShowDialog blocks until the form
    ''' closes. The lot number is not changed despite being passed ByRef.
    ''' </summary>
    Public Sub Avvia(ByRef lngLotto As Long)
        caricaCombi()
        CaricaLotto(lngLotto)
        CaricaGriglia()
        Me.ShowDialog()

    End Sub

    ''' <summary>
    ''' Fills every field from the lot row with the given ID; if no row is found the controls keep
    ''' their current values. blnInAvvio is raised for the whole load and lowered in Finally, so it
    ''' drops back even when loading fails.
    ''' </summary>
    Private Sub CaricaLotto(ByRef lngLotto As Long)
        blnInAvvio = True
        Try
            frmMain.MDBConnection.Open()

            frmMain.cmdLeggiLottoFromID.Parameters("@IDLotto").Value = lngLotto
            Dim res As SqlClient.SqlDataReader = frmMain.cmdLeggiLottoFromID.ExecuteReader
            Dim res2 As SqlClient.SqlDataReader
            If res.Read Then

                txtIDLotto.Text = CInt(res("ID"))
                txtLotto.Text = res("Lotto")

                ' Looks up the article on the same connection while the lot reader is still open,
                ' to fill the management code and select the article in the combo.
                frmMain.cmdLeggiArticolo.Parameters("@Codice").Value = CStr(res("CodArt"))
                res2 = frmMain.cmdLeggiArticolo.ExecuteReader()
                If res2.Read Then
                    txtGestionale.Text = CStr(res2("CodiceGestionale"))
                    cmbArticolo.SelectedValue = CInt(res2("Codice"))
                    ImpostaCodificaArticolo(txtGestionale.Text)
                    res2.Close()
                End If
                txtQuantita.Text = CDec(res("Qta"))
                ' Stores the loaded quantity a second time as the reference that ModificaLotto
                ' compares the edited quantity against.
                txtQtaEffettivaOriginale.Text = CDec(res("Qta"))
                frmMain.cmdQtaRimanenteLotto.Parameters("@IDLotto").Value = CInt(txtIDLotto.Text)
                txtQuantitaresidua.Text = CDec(frmMain.cmdQtaRimanenteLotto.ExecuteScalar)
                dtaProduzione.Value = CDate(res("DataProd"))
                ' The expected yield can be edited only when the lot has none stored; a stored
                ' value is shown but locked.
                If res("ResaAttesa") Is DBNull.Value Then
                    txtResa.Text = "0"
                    txtResa.Enabled = True
                Else
                    txtResa.Text = res("ResaAttesa")
                    txtResa.Enabled = False
                End If
                dtaScadenza.Value = CDate(res("DataScad"))
                chkLottoEsaurito.Checked = CBool(res("FlagEsaurito"))

                chkLavorazioneConclusa.Checked = CBool(res("LavConclusa"))
                ' A NULL recipe marks the lot as having no recipe; otherwise the recipe
                ' description, prefix and event labels are loaded from the recipe.
                If res("IDRicetta") Is DBNull.Value Then
                    txtIDRicetta.Text = ""
                    txtRicetta.Text = ""
                    chkLottoSenzaRicetta.Checked = True
                Else
                    txtIDRicetta.Text = CInt(res("IDRicetta"))

                    CaricaDescrizioneRicetta()
                    chkLottoSenzaRicetta.Checked = False
                End If
                ' A NULL processing type falls back to the first entry of the combo; the combo is
                ' then locked in both cases, so the type cannot be changed from this form.
                If res("TipoLavorazione") Is DBNull.Value Then
                    cmbStato.SelectedIndex = 0
                Else
                    cmbStato.SelectedValue = CStr(res("TipoLavorazione"))
                End If
                cmbStato.Enabled = False

                ' Each event flag treats NULL as unchecked; any non-zero stored value converts to
                ' checked.
                If res("Evento1") Is DBNull.Value Then
                    chkEvento1.Checked = False
                Else
                    chkEvento1.Checked = CInt(res("Evento1"))
                End If

                If res("Evento2") Is DBNull.Value Then
                    chkEvento2.Checked = False
                Else
                    chkEvento2.Checked = CInt(res("Evento2"))
                End If
                If res("Evento3") Is DBNull.Value Then
                    chkEvento3.Checked = False
                Else
                    chkEvento3.Checked = CInt(res("Evento3"))
                End If
                If res("Evento4") Is DBNull.Value Then
                    chkEvento4.Checked = False
                Else
                    chkEvento4.Checked = CInt(res("Evento4"))
                End If


                res.Close()

            End If
        Catch ex As Exception
            MsgBox("Errore nel caricamento dei dati" + vbNewLine + ex.Message, MsgBoxStyle.Exclamation, "Errore")
        Finally
            Try
                frmMain.MDBConnection.Close()
            Catch ex As Exception

            End Try
            blnInAvvio = False
        End Try
    End Sub

    ''' <summary>
    ''' Does nothing for article 0 or when the lot picker returns an empty lot code, which is how a
    ''' cancelled choice shows up here. Errors while linking the chosen lot as an origin are shown
    ''' to the user instead of being raised.
    ''' </summary>
    Private Sub AggiungiAltroLotto(ByVal intIDArticolo As Integer)
        Dim frmSceltaLotto As New frmScegliLotto

        If intIDArticolo <> 0 Then

            frmSceltaLotto.avvia(intIDArticolo, False, frmScegliLotto.TipoVisualizzazioneGrigliaSceltaLotto.Altro, True)

            If frmSceltaLotto.CodiceLotto <> "" Then
                Try
                    AssociaLottoDiOrigine(frmSceltaLotto.IDLotto)
                Catch ex As Exception
                    MsgBox("Errore nell'associazione dei lotti origine. " + vbNewLine + ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Errore")
                End Try
            End If
        End If


    End Sub

    ''' <summary>
    ''' Runs only once a lot ID is loaded, because the totals query is filtered by that ID.
    ''' </summary>
    Private Sub CaricaGriglia()
        If txtIDLotto.Text <> "" Then
            Dim da As New dbZalsarexTableAdapters.GetTotaliLottiConRicettaTableAdapter
            Dim da2 As New dbZalsarexTableAdapters.DesvarTableAdapter
            Dim daFornitore As New dbZalsarexTableAdapters.ClienteTableAdapter
            Dim tbFornitori As New ClienteDataTable()
            grdTrasformazioni.DataSource = da.GetData(CInt(txtIDLotto.Text))

            ' Column keys are compared in upper case, so the match does not depend on how the data
            ' source spells them.
            For Each col As Janus.Windows.GridEX.GridEXColumn In grdTrasformazioni.RootTable.Columns
                Select Case UCase(col.Key)
                    Case "DESCRIZIONE"
                        col.Visible = True
                    Case "CODICEGESTIONALE"
                        col.Visible = False
                End Select
            Next

            grdTrasformazioni.CollapseGroups()
            grdTrasformazioni.RootTable.SortKeys.Clear()
            ' Sorting is reset and then set to the requested quantity descending, so the largest
            ' requests appear at the top.
            grdTrasformazioni.RootTable.SortKeys.Add(grdTrasformazioni.RootTable.Columns.Item("QtaRichiesta"), Janus.Windows.GridEX.SortOrder.Descending)
            grdTrasformazioni.Refresh()

            ' Supplier rows feed a drop-down bound to the Fornitore column, so the grid shows the
            ' business name (RagioneSociale) in place of the stored code, and the column filter
            ' becomes a combo of the same names.
            daFornitore.GetFornitori(tbFornitori)

            Dim cmbFornitore As Janus.Windows.GridEX.GridEXDropDown = grdTrasformazioni.DropDowns.Add("Fornitori")
            cmbFornitore.SetDataBinding(tbFornitori, "")
            cmbFornitore.DisplayMember = "RagioneSociale"
            cmbFornitore.ValueMember = "Codice"
            grdTrasformazioni.RootTable.Columns("Fornitore").DropDown = grdTrasformazioni.DropDowns("Fornitori")
            grdTrasformazioni.RootTable.Columns("Fornitore").FilterEditType = Janus.Windows.GridEX.FilterEditType.Combo

            grdTrasformazioni.MoveFirst()
        End If
    End Sub

    Private Sub txtQuantita_LostFocus(sender As System.Object, e As System.EventArgs) Handles txtQuantita.LostFocus

    End Sub
    ''' <summary>
    ''' Passes the current processing type to the recipe picker and copies back the chosen recipe ID
    ''' and lot prefix; CaricaDescrizioneRicetta may then replace that prefix based on the recipe
    ''' type.
    ''' </summary>
    Private Sub cmdScegliRicetta_Click(sender As System.Object, e As System.EventArgs) Handles cmdScegliRicetta.Click
        frmScegliRicetta.avvia(CStr(cmbStato.SelectedValue))
        txtIDRicetta.Text = frmScegliRicetta.CodiceRicetta
        txtPrefissoLotto.Text = frmScegliRicetta.PrefissoPerLotto
        CaricaDescrizioneRicetta()

    End Sub

    ''' <summary>
    ''' Reads all recipes and picks the matching ID in memory, then copies the description (also
    ''' into the window title), shelf life in months, yield per run, label type and event labels.
    ''' chkLottoSenzaRicetta follows only whether an ID is present, even when no matching recipe row
    ''' exists.
    ''' </summary>
    Private Sub CaricaDescrizioneRicetta()
        If txtIDRicetta.Text <> "" Then
            Dim daRicetta As New dbZalsarexTableAdapters.RicettaTableAdapter
            Dim rowRicetta As RicettaRow = (From row As RicettaRow In daRicetta.GetData
                                            Where row.ID = CInt(txtIDRicetta.Text)
                                            Select row).FirstOrDefault
            If rowRicetta IsNot Nothing Then
                txtRicetta.Text = rowRicetta.Descrizione
                Me.Text = "MODIFICA LOTTO: " & rowRicetta.Descrizione
                txtMesiScadenza.Text = rowRicetta.DurataMesi
                txtResaPerGiro.Text = rowRicetta.ResaAttesa
                txtMesiScadenza.Text = rowRicetta.DurataMesi
                If rowRicetta.EtichettaTipo Is DBNull.Value Then
                    txtEtichettaTipo.Text = ""
                Else
                    txtEtichettaTipo.Text = rowRicetta.EtichettaTipo

                End If

                ' Three recipe types force a fixed prefix over the one returned by the picker; any
                ' other type keeps the picker's prefix.
                Select Case rowRicetta.Tipologia
                    Case frmScegliRicetta.TipologiaRicetta.Cosmesi
                        txtPrefissoLotto.Text = "CO."
                    Case frmScegliRicetta.TipologiaRicetta.Surgelati
                        txtPrefissoLotto.Text = "SU."
                    Case frmScegliRicetta.TipologiaRicetta.ConsegnatoFinito
                        txtPrefissoLotto.Text = "CF."
                End Select

                ' An event label that is Nothing or empty hides its checkbox, so only events the
                ' recipe defines can be ticked.
                If rowRicetta.Evento1 Is Nothing Then
                    chkEvento1.Text = ""
                Else
                    chkEvento1.Text = rowRicetta.Evento1
                End If
                If chkEvento1.Text = "" Then
                    chkEvento1.Visible = False

                Else
                    chkEvento1.Visible = True
                End If

                If rowRicetta.Evento2 Is Nothing Then
                    chkEvento2.Text = ""
                Else
                    chkEvento2.Text = rowRicetta.Evento2
                End If
                If chkEvento2.Text = "" Then
                    chkEvento2.Visible = False
                Else
                    chkEvento2.Visible = True
                End If
                If rowRicetta.Evento3 Is Nothing Then
                    chkEvento3.Text = ""
                Else
                    chkEvento3.Text = rowRicetta.Evento3

                End If
                If chkEvento3.Text = "" Then
                    chkEvento3.Visible = False
                Else
                    chkEvento3.Visible = True
                End If
                ' The processing type is locked again whenever a recipe is loaded.
                cmbStato.Enabled = False
                If rowRicetta.Evento4 Is Nothing Then
                    chkEvento4.Text = ""
                Else
                    chkEvento4.Text = rowRicetta.Evento4
                End If
                If chkEvento4.Text = "" Then
                    chkEvento4.Visible = False
                Else
                    chkEvento4.Visible = True
                End If

            End If

            chkLottoSenzaRicetta.Checked = False
        Else
            chkLottoSenzaRicetta.Checked = True
        End If
    End Sub
    ''' <summary>
    ''' Builds a lot code from a date in one of two formats. Coding "1" gives a year letter, a month
    ''' letter and a two-digit day: a year mapped to C, month 3 and day 5 give "CO05", and a year
    ''' outside the table throws. Any other coding gives day, month and the last two digits of the
    ''' year separated by dots, so day 7 of month 11 yields "07.11." followed by those two digits.
    ''' </summary>
    Private Function getCodiceLotto(ByVal strCodifica As String, ByVal dtaData As Date) As String
        Dim strParziale As String
        Dim strRet As String

        Select Case strCodifica
            Case "1"
                Select Case dtaData.Year
                    Case 2007
                        strParziale = "A"
                    Case 2008
                        strParziale = "B"
                    Case 2009
                        strParziale = "C"
                    Case 2010
                        strParziale = "D"
                    Case 2011
                        strParziale = "E"
                    Case 2012
                        strParziale = "F"
                    Case 2013
                        strParziale = "G"
                    Case 2014
                        strParziale = "H"
                    Case 2015
                        strParziale = "I"
                    Case 2016
                        strParziale = "L"
                    Case Else
                        Throw New Exception("ERRORE NELL'ANNO INDICATO DI PRODUZIONE: " & dtaData.Year)
                End Select
                strRet = strParziale
                Select Case dtaData.Month
                    Case 1
                        strParziale = "M"
                    Case 2
                        strParziale = "N"
                    Case 3
                        strParziale = "O"
                    Case 4
                        strParziale = "P"
                    Case 5
                        strParziale = "Q"
                    Case 6
                        strParziale = "R"
                    Case 7
                        strParziale = "S"
                    Case 8
                        strParziale = "T"
                    Case 9
                        strParziale = "U"
                    Case 10
                        strParziale = "V"
                    Case 11
                        strParziale = "W"
                    Case 12
                        strParziale = "Z"
                    Case Else
                        Throw New Exception("... IL MESE E' OLTRE DICEMBRE...: " & dtaData.Year)
                End Select
                strRet = strRet & strParziale
                strRet = strRet & CStr(dtaData.Day).PadLeft(2, "0"c)


            Case Else
                strParziale = CStr(dtaData.Year)
                ' Keeps only the last two characters of the year.
                strParziale = strParziale.Substring(strParziale.Length - 2)

                strRet = CStr(dtaData.Day).PadLeft(2, "0"c) & "." & CStr(dtaData.Month).PadLeft(2, "0"c) & "." & strParziale

        End Select
        Return strRet

    End Function

End Class
