' Sets up the incoming-lot grid (grdLotto) and handles the events that fill it, link lots to the
' current lot, and start the next lot for the same article. Selecting a row in grdTrasformazioni
' finds the produced article and loads its lots through CaricaLottiIngresso. Double-clicking a lot
' links it as an origin lot and may offer to take over its code and expiry date. Default column
' widths are captured once into lstLarghezzaColonneDefault, guarded by
' blnDimensioniColonneImpostate, and restored by position later. The database helpers share
' frmMain.MDBConnection, opening it before their commands and closing it in Finally, so their
' calls must not overlap.
Imports System.Data.SqlClient
Imports Janus.Windows.GridEX

Partial Public Class frmAddLotto
    Inherits System.Windows.Forms.Form

#Region "Lotti"


    ''' <summary>
    ''' Configura la griglia dei lotti.
    ''' </summary>
    Private Sub FormattaGrigliaLotti()
        Dim Col As GridEXColumn
        Dim formatCondition As GridEXFormatCondition
        Dim ddc As GridEXDropDown

        Dim objClienti As New dbZalsarexTableAdapters.ClienteTableAdapter
        Dim dtClienti As New dbZalsarex.ClienteDataTable

        Dim objDesvar As New dbZalsarexTableAdapters.DesvarTableAdapter

        ' Columns are rebuilt from the bound data first, so the unbound Evidenzia column and the
        ' DataScad sort key must be added after this call or they would be lost.
        grdLotto.RetrieveStructure()
        grdLotto.RootTable.Columns.Add("Evidenzia")
        grdLotto.RootTable.SortKeys.Add("DataScad")

        ' Any row whose Evidenzia cell equals "X" is drawn bold, size 14, on light green; the
        ' block further down uses this to highlight one row.
        formatCondition = New GridEXFormatCondition()
        formatCondition.FormatStyle.FontBold = TriState.True
        formatCondition.FormatStyle.FontSize = 14
        formatCondition.FormatStyle.BackColor = Color.LightGreen
        formatCondition.Enabled = True
        formatCondition.Column = grdLotto.RootTable.Columns("Evidenzia")
        formatCondition.Value1 = "X"
        formatCondition.ConditionOperator = ConditionOperator.Equal
        grdLotto.RootTable.FormatConditions.Add(formatCondition)

        ' Keys are compared in upper case, so column key casing does not matter; every key not
        ' listed here falls into Case Else and is hidden.
        For Each Col In grdLotto.RootTable.Columns
            Select Case UCase(Col.Key)
                Case "QTA"
                    Col.Visible = True
                    Col.FormatString = "#,##0.0000"
                    Col.TextAlignment = TextAlignment.Far
                Case "QTARESIDUA"
                    Col.Visible = True
                    Col.FormatString = "#,##0.0000"
                    Col.TextAlignment = TextAlignment.Far
                Case "LOTTO"
                    Col.Visible = True
                    Col.AutoSizeMode = ColumnAutoSizeMode.DisplayedDataAndHeader
                Case "DATASCAD"
                    Col.Visible = True
                    Col.Caption = "Scadenza"
                    Col.AutoSizeMode = ColumnAutoSizeMode.DisplayedDataAndHeader
                Case "DESARTICOLO"
                    Col.Visible = False
                    Col.Caption = "Articolo: "
                Case "NOTE"
                    Col.Visible = True
                    Col.Caption = "Note   "
                    Col.TextAlignment = TextAlignment.Near
                    Col.AutoSizeMode = ColumnAutoSizeMode.AllDataAndHeader
                Case "IDFORNITORE"
                    Col.Visible = True
                    Col.Caption = "Fornitore        "
                    Col.AutoSizeMode = ColumnAutoSizeMode.AllDataAndHeader
                ' Evidenzia stays hidden and unbound, holding only the "X" marker that triggers
                ' the format condition.
                Case "EVIDENZIA"
                    Col.Visible = False
                    Col.Caption = "S"
                    Col.BoundMode = ColumnBoundMode.Unbound
                Case Else
                    Col.Visible = False
            End Select
        Next

        ' Supplier cells store Codice but display the matching RagioneSociale from GetFornitori,
        ' and filtering on that column uses a combo.
        objClienti.GetFornitori(dtClienti)
        ddc = grdLotto.DropDowns.Add("Fornitori")
        ddc.SetDataBinding(dtClienti, "")
        ddc.DisplayMember = "RagioneSociale"
        ddc.ValueMember = "Codice"
        grdLotto.RootTable.Columns("IDFornitore").DropDown = grdLotto.DropDowns("Fornitori")
        grdLotto.RootTable.Columns("IDFornitore").FilterEditType = FilterEditType.Combo

        ' Widths are recorded only on the first call, in column order, before the AutoSizeColumns
        ' at the end; the restore handlers read them back by column index, so the column set and
        ' order must stay the same between calls.
        If blnDimensioniColonneImpostate = False Then
            lstLarghezzaColonneDefault = New List(Of Integer)
            For Each Col In grdLotto.RootTable.Columns
                lstLarghezzaColonneDefault.Add(Col.Width)
            Next
            blnDimensioniColonneImpostate = True
        End If

        grdLotto.RootTable.Columns("IDFornitore").DropDown = grdLotto.DropDowns("Fornitori")
        grdLotto.RootTable.Columns("IDFornitore").FilterEditType = FilterEditType.Combo
        grdLotto.RootTable.RowHeight = frmMain.ALTEZZA_RIGA_MINIMA
        ' The first row in the DataScad sort order gets "X" in its unbound cell, which makes the
        ' format condition highlight it; an empty grid is left unmarked.
        If grdLotto.RowCount > 0 Then
            grdLotto.MoveFirst()
            grdLotto.CurrentRow.BeginEdit()
            grdLotto.CurrentRow.Cells("Evidenzia").Value = "X"
            grdLotto.CurrentRow.EndEdit()
        End If

        grdLotto.AutoSizeColumns()
        grdLotto.Refresh()
    End Sub

    ''' <summary>
    ''' When default widths exist, every grdLotto column goes back to its recorded width by index,
    ''' and then only the clicked column of the grid that raised the event is autosized.
    ''' </summary>
    Private Sub grdTrasformazioni_ColumnHeaderClick(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.ColumnActionEventArgs) Handles grdTrasformazioni.ColumnHeaderClick
        If blnDimensioniColonneImpostate = True Then
            For Each col As GridEXColumn In grdLotto.RootTable.Columns
                col.Width = lstLarghezzaColonneDefault.Item(col.Index)
            Next
        End If
        e.Column.AutoSize()

    End Sub

    ''' <summary>
    ''' Losing focus restores the recorded grdLotto widths, undoing any autosizing done since they
    ''' were recorded.
    ''' </summary>
    Private Sub grdTrasformazioni_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdTrasformazioni.LostFocus
        If blnDimensioniColonneImpostate = True Then
            For Each col As GridEXColumn In grdLotto.RootTable.Columns
                col.Width = lstLarghezzaColonneDefault.Item(col.Index)
            Next
        End If
    End Sub

    ''' <summary>
    ''' The product is read from the first child record when a group header is selected, and only
    ''' when the header's IDArticolo is not DBNull and it has children. A plain record supplies its
    ''' own IDArticolo and Descrizione. Any other case clears the lot grid and resets the panel
    ''' caption.
    ''' </summary>
    Private Sub grdTrasformazioni_SelectionChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grdTrasformazioni.SelectionChanged
        Dim IDArticoloProdotto As Integer?
        Dim strProdotto As String = ""

        If grdTrasformazioni.CurrentRow Is Nothing Then
            IDArticoloProdotto = Nothing
        ElseIf grdTrasformazioni.CurrentRow.RowType = Janus.Windows.GridEX.RowType.GroupHeader Then
            If grdTrasformazioni.GetValue("IDArticolo") IsNot DBNull.Value AndAlso grdTrasformazioni.CurrentRow.GetChildRecords.Any() Then

                IDArticoloProdotto = grdTrasformazioni.CurrentRow.GetChildRecords.First.Cells("IdArticolo").Value
                strProdotto = grdTrasformazioni.CurrentRow.GetChildRecords.First.Cells("Descrizione").Value
            Else
                IDArticoloProdotto = Nothing
            End If

        ElseIf grdTrasformazioni.CurrentRow.RowType = Janus.Windows.GridEX.RowType.Record Then
            If grdTrasformazioni.GetValue("IDArticolo") IsNot DBNull.Value Then

                IDArticoloProdotto = grdTrasformazioni.GetValue("IDArticolo")
                strProdotto = grdTrasformazioni.GetValue("Descrizione")
            Else
                IDArticoloProdotto = Nothing
            End If
        Else
            IDArticoloProdotto = Nothing
        End If
        ' With a product found, the panel caption names it and the lots for that article are
        ' loaded and autosized.
        If IDArticoloProdotto IsNot Nothing Then
            pnlLottiIn.Text = "Produzione: " & strProdotto
            CaricaLottiIngresso(IDArticoloProdotto.Value)
            grdLotto.AutoSizeColumns()
        Else
            grdLotto.DataSource = Nothing
            pnlLottiIn.Text = "Produzione"
        End If
    End Sub

    ''' <summary>
    ''' Acts only on record rows. A lot with no expiry date uses the current date and time.
    ''' </summary>
    Private Sub grdLotto_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdLotto.DoubleClick
        Dim strCodiceLotto As String
        Dim datScad As DateTime

        If grdLotto.CurrentRow IsNot Nothing AndAlso grdLotto.CurrentRow.RowType = Janus.Windows.GridEX.RowType.Record Then
            strCodiceLotto = grdLotto.GetValue("Lotto")
            If grdLotto.GetValue("DataScad") Is DBNull.Value Then
                datScad = Now()
            Else
                datScad = grdLotto.GetValue("DataScad")
            End If

            ' The clicked lot is linked as an origin lot before any code change is offered. So the
            ' link stays even if the user answers No below.
            AssociaLottoDiOrigine(grdLotto.GetValue("id"), strCodiceLotto, False)

            ' A lot code that starts with one of the three prefixes can become the new lot's code.
            ' Its first three characters are replaced by txtPrefissoLotto. Example: "CO.0457" with
            ' prefix "PX" proposes "PX0457".
            If strCodiceLotto.Length > 3 Then
                Select Case strCodiceLotto.Substring(0, 3)
                    Case "CO.", "SU.", "CF."
                        If MsgBox("Si vuole imporre il nuovo codice lotto " & txtPrefissoLotto.Text & strCodiceLotto.Substring(3) & " ?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Cambio codice lotto") = MsgBoxResult.Yes Then
                            txtLotto.Text = txtPrefissoLotto.Text & strCodiceLotto.Substring(3)
                            ' The expiry date is copied before the two updates run, so
                            ' CambiaDataScadLotto sees the date of the chosen lot.
                            dtaScadenza.Value = datScad
                            CambiaCodiceLotto()
                            CambiaDataScadLotto()

                        End If

                End Select
            End If


        End If
    End Sub

    ''' <summary>
    ''' Removes the link between the two lots, then runs cmdImpostaStatoLotto for the lot shown in
    ''' txtIDLotto on the same open connection. A failure is logged and shown but not rethrown, so
    ''' the caller carries on. Errors from closing the connection are ignored.
    ''' </summary>
    Private Sub EliminaLottoDiOrigine(ByVal IDLottoOUT As Integer, ByVal IDLottoIN As Integer)

        Try
            frmMain.MDBConnection.Open()
            frmMain.cmdEliminaTrasformazione.Parameters.Item("@IDLottoOUT").Value = IDLottoOUT
            frmMain.cmdEliminaTrasformazione.Parameters.Item("@IDLottoIN").Value = IDLottoIN
            frmMain.cmdEliminaTrasformazione.ExecuteNonQuery()

            frmMain.cmdImpostaStatoLotto.Parameters.Item("@IDLotto").Value = CInt(txtIDLotto.Text)
            frmMain.cmdImpostaStatoLotto.ExecuteNonQuery()


        Catch ex As Exception
            frmMain.logger.Error("Errore nella cancellazione del lotto di provenienza", ex)
            MsgBox("Errore nella cancellazione del lotto di provenienza." & ex.Message, MsgBoxStyle.Critical, "Errore")
        Finally
            Try
                frmMain.MDBConnection.Close()
            Catch ex As Exception

            End Try

        End Try

    End Sub

    ''' <summary>
    ''' Splits the panels' combined width by perc1 and gives the remainder to pnlLottiIn, so
    ''' rounding never changes the total. Example: widths 400 and 600 with perc1 = 70 give 700 and
    ''' 300.
    ''' </summary>
    Private Sub ImpostaPannelli(ByVal perc1 As Integer, ByVal perc2 As Integer)
        Dim TotW As Int64
        TotW = pnlLotti.Width + pnlLottiIn.Width
        pnlLotti.Width = CInt(TotW * perc1 / 100)
        pnlLottiIn.Width = TotW - pnlLotti.Width

    End Sub
    ''' <summary>
    ''' Bound to grdTrasformazioni.GotFocus. On tablet installations it widens the transformations
    ''' panel to 70% while that grid has focus.
    ''' </summary>
    Private Sub pnlLotti_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdTrasformazioni.GotFocus
        If frmMain.CFG_strTipoInstallazione = frmMain.TIPOINSTALLAZIONE_TABLET Then
            Call ImpostaPannelli(70, 30)
            grdLotto.AutoSizeColumns()
        End If
    End Sub

    ''' <summary>
    ''' Bound to grdLotto.GotFocus. On tablets it gives the lot panel 70% and resizes its columns to
    ''' the new width.
    ''' </summary>
    Private Sub pnlLottiIn_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdLotto.GotFocus
        If frmMain.CFG_strTipoInstallazione = frmMain.TIPOINSTALLAZIONE_TABLET Then
            Call ImpostaPannelli(30, 70)
            grdLotto.AutoSizeColumns()
        End If
    End Sub

#End Region

    Private Sub Label11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label11.Click

    End Sub

    Private Sub txtQuantita_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtQuantita.Resize

    End Sub

    ''' <summary>
    ''' Any edit to the quantity, including one written by txtQtaOGiri_TextChanged, marks the values
    ''' as modified.
    ''' </summary>
    Private Sub txtQuantita_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtQuantita.TextChanged
        blnValoriModificatiCambiata = True
    End Sub

    ''' <summary>
    ''' A lot without a recipe takes its article directly, so the article controls are enabled and
    ''' the recipe controls disabled. The status is set to the last entry of cmbStato. Unchecking
    ''' reverses this and clears the status selection.
    ''' </summary>
    Private Sub chkLottoSenzaRicetta_CheckedChanged(sender As Object, e As EventArgs) Handles chkLottoSenzaRicetta.CheckedChanged
        If chkLottoSenzaRicetta.Checked = True Then
            txtGestionale.Enabled = True
            cmdCercaArticolo.Enabled = True
            cmbArticolo.Enabled = True

            txtRicetta.Enabled = False
            cmdScegliRicetta.Enabled = False
            cmbStato.SelectedIndex = cmbStato.Items.Count() - 1
        Else
            txtGestionale.Enabled = False
            cmdCercaArticolo.Enabled = False
            cmbArticolo.Enabled = False

            txtRicetta.Enabled = True
            cmdScegliRicetta.Enabled = True
            cmbStato.SelectedIndex = -1

        End If

    End Sub

    ''' <summary>
    ''' Enter first normalises the typed code, then loads the article and lot code from it.
    ''' </summary>
    Private Sub txtGestionale_KeyDown(sender As Object, e As KeyEventArgs) Handles txtGestionale.KeyDown
        If e.KeyCode = Keys.Enter Then
            ImpostaCodiceCorretto()
            CaricaArticoloECodiceLotto(txtGestionale.Text, True)
        End If

    End Sub

    ''' <summary>
    ''' Nothing is added when the chooser returns no article code.
    ''' </summary>
    Private Sub btnAggiungiAltroIngrediente_Click(sender As Object, e As EventArgs) Handles btnAggiungiAltroIngrediente.Click
        Dim IDArtScelto As Integer?
        Dim frmInput As New frmScegliArticolo
        frmInput.avvia(1, frmScegliArticolo.TipoVisualizzazioneGrigliaArticolo.Altro)
        IDArtScelto = frmInput.CodiceArticolo

        If IDArtScelto Is Nothing Then
            Exit Sub
        End If
        AggiungiAltroLotto(frmInput.CodiceArticolo)
    End Sub

    ''' <summary>
    ''' Only record rows with a positive idLottoIn are unlinked. The grid is reloaded afterwards so
    ''' the removed link disappears.
    ''' </summary>
    Private Sub cmdEliminaAssociazione_Click(sender As Object, e As EventArgs) Handles cmdEliminaAssociazione.Click
        If grdTrasformazioni.CurrentRow IsNot Nothing AndAlso grdTrasformazioni.CurrentRow.RowType = Janus.Windows.GridEX.RowType.Record Then
            If grdTrasformazioni.GetValue("idLottoIn") > 0 Then
                EliminaLottoDiOrigine(txtIDLotto.Text, grdTrasformazioni.GetValue("idLottoIn"))
                CaricaGriglia()
            End If
        End If

    End Sub

    ''' <summary>
    ''' Quantity and yield both become yield per run times the runs, with two decimals. Example:
    ''' 12.5 × 4 gives "50.00". Nothing changes while either field is not numeric.
    ''' </summary>
    Private Sub txtQtaOGiri_TextChanged(sender As Object, e As EventArgs) Handles txtQtaOGiri.TextChanged
        If IsNumeric(txtResaPerGiro.Text) And IsNumeric(txtQtaOGiri.Text) Then
            txtQuantita.Text = CDec(CDbl(txtResaPerGiro.Text) * CDbl(txtQtaOGiri.Text)).ToString("0.00")
            txtResa.Text = CDec(CDbl(txtResaPerGiro.Text) * CDbl(txtQtaOGiri.Text)).ToString("0.00")
        End If
    End Sub

    ''' <summary>
    ''' Root records are styled by d = Qta − QtaRichiesta. For Qta 10 and required 9.5, d = 0.5:
    ''' below 1 with Qta above 0, so the row is violet and bold. For 12 and 10, d = 2 &gt; 1, so it
    ''' is red and bold. For 5 and 8, d = −3, which gives a fresh style with bold off. A difference
    ''' of exactly ±1 leaves the row as it is.
    ''' </summary>
    Private Sub grdTrasformazioni_FormattingRow(ByVal sender As System.Object, ByVal e As Janus.Windows.GridEX.RowLoadEventArgs) Handles grdTrasformazioni.FormattingRow
        If e.Row.RowType = Janus.Windows.GridEX.RowType.RecordRoot Then
            If Math.Abs(e.Row.Cells("Qta").Value - e.Row.Cells("QtaRichiesta").Value) < 1 And e.Row.Cells("Qta").Value > 0 Then 'quantità di lotto "diversa"
                e.Row.RowStyle = New GridEXFormatStyle
                e.Row.RowStyle.ForeColor = Color.DarkViolet
                e.Row.RowStyle.FontBold = TriState.True
            End If

            If e.Row.Cells("Qta").Value - e.Row.Cells("QtaRichiesta").Value > 1 Then
                e.Row.RowStyle = New GridEXFormatStyle
                e.Row.RowStyle.ForeColor = Color.Red
                e.Row.RowStyle.FontBold = TriState.True
            End If

            If e.Row.Cells("Qta").Value - e.Row.Cells("QtaRichiesta").Value < -1 Then
                e.Row.RowStyle = New GridEXFormatStyle
                e.Row.RowStyle.FontBold = TriState.False
            End If
        End If
    End Sub


    Private Sub grdLotto_FormattingRow(ByVal sender As System.Object, ByVal e As Janus.Windows.GridEX.RowLoadEventArgs) Handles grdLotto.FormattingRow

    End Sub

#Region "Crea lotto successivo"

    ''' <summary>
    ''' Exceptions from the creation chain, including the one rethrown by TrovaSingolaRicetta, are
    ''' logged and shown here.
    ''' </summary>
    Private Sub btnCreaLottoSuccessivo_Click(sender As Object, e As EventArgs) Handles btnCreaLottoSuccessivo.Click

        Try
            CreaNuovoLottoPerArticolo(cmbArticolo.SelectedValue)
        Catch ex As Exception
            frmMain.logger.Error("Errore nella creazione del lotto successivo", ex)

            MsgBox("Errore nella creazione del lotto successivo" & vbNewLine & ex.Message, MsgBoxStyle.Critical, "Errore nella creazione lotto successivo")
        End Try

    End Sub

    ''' <summary>
    ''' A negative recipe type means no recipe, a failed read, or whatever negative value the type
    ''' chooser returns; any of these stops here with a message.
    ''' </summary>
    Private Sub CreaNuovoLottoPerArticolo(ByVal IdArticolo As Integer)

        Dim intTipoRicetta, intIdRicetta As Integer
        Dim strCodiceRicetta As String

        intTipoRicetta = ChiediTipoRicetta(IdArticolo)

        If intTipoRicetta >= 0 Then

            ' -1 covers both no recipe and several recipes; in either case the user picks one in
            ' frmScegliRicetta.
            intIdRicetta = TrovaSingolaRicetta(IdArticolo, intTipoRicetta)

            If intIdRicetta = -1 Then
                'TROVATA PIÙ DI UNA RICETTA PER L'ARTICOLO, CHIEDO LA RICETTA ALL'UTENTE
                Dim frmInput As New Zalsarex.frmScegliRicetta
                frmInput.avvia(intTipoRicetta, IdArticolo)
                strCodiceRicetta = frmInput.CodiceRicetta
            Else
                strCodiceRicetta = intIdRicetta
            End If
            ' The form closes before frmMain.creaNuovoLotto is called. That call receives the
            ' chosen recipe, its type, the current lot id, its residual quantity and the article.
            Me.Close()
            frmMain.creaNuovoLotto(strCodiceRicetta, intTipoRicetta, CInt(txtIDLotto.Text), CDec(txtQuantitaresidua.Text), CInt(cmbArticolo.SelectedValue))
        Else
            MsgBox("Nessuna ricetta trovata per l'articolo prodotto.", MsgBoxStyle.Critical, "Errore")
        End If

    End Sub

    ''' <summary>
    ''' Counts the returned rows, keeping column 0 of the last row. Exactly one row returns that
    ''' recipe id; zero or several return -1. The caller passes the recipe type as an Integer,
    ''' converted here to String. Errors are logged and rethrown wrapped, so they reach
    ''' btnCreaLottoSuccessivo_Click.
    ''' </summary>
    Private Function TrovaSingolaRicetta(ByVal intIdArticolo As Integer, ByVal strTipologiaRicetta As String) As Integer

        Dim MySqlDataR As SqlDataReader = Nothing
        Dim ReturnValue, CountRow, intIdRicetta As Integer

        Try
            frmMain.MDBConnection.Open()
            frmMain.cmdLeggiRicettePerArticoloTipologia.Parameters.Item("@IDArticolo").Value = intIdArticolo
            frmMain.cmdLeggiRicettePerArticoloTipologia.Parameters.Item("@Tipologia").Value = strTipologiaRicetta
            MySqlDataR = frmMain.cmdLeggiRicettePerArticoloTipologia.ExecuteReader()

            Do While MySqlDataR.Read
                CountRow += 1
                intIdRicetta = CInt(MySqlDataR.Item(0))
            Loop

            MySqlDataR.Close()

            Select Case CountRow
                Case 1
                    ReturnValue = intIdRicetta
                Case Else
                    ReturnValue = -1
            End Select

        Catch ex As Exception
            frmMain.logger.Error("Errore nel recupero della Ricetta successiva", ex)
            Throw New Exception("Errore nel recupero della Ricetta successiva", ex)
        Finally
            ' The reader and connection are closed again here for the paths where an exception
            ' skipped the normal close; errors from closing are ignored.
            Try
                If MySqlDataR IsNot Nothing Then MySqlDataR.Close()
            Catch ex As Exception

            End Try
            Try
                frmMain.MDBConnection.Close()
            Catch ex As Exception

            End Try
        End Try

        Return ReturnValue

    End Function

    ''' <summary>
    ''' Reads the recipe types stored for the article and flags types 2, 3 and 4 for the chooser. No
    ''' rows return -1, and one row returns its type. Several rows open frmScegliTipoRicetta with
    ''' the flags and return its Avvia result; this also happens when the same type appears twice.
    ''' Unlike TrovaSingolaRicetta, errors are shown here and -1 is returned instead of rethrowing.
    ''' </summary>
    Private Function ChiediTipoRicetta(ByVal intIdArticolo As Integer) As Integer
        Dim MySqlDataR As SqlDataReader = Nothing
        Dim CountRow, ReturnValue, intTipoRicetta As Integer
        Dim bln3T, blnGI, blnTQ As Boolean

        Try
            frmMain.MDBConnection.Open()
            frmMain.cmdLeggiTipoRicettaPerArticolo.Parameters.Item("@IDArticolo").Value = intIdArticolo
            MySqlDataR = frmMain.cmdLeggiTipoRicettaPerArticolo.ExecuteReader()
            Do While MySqlDataR.Read
                'Valori ritornati da cmd.LeggiTipoRicettaPerArticolo
                '0 = Default
                '2 = Ricetta controllata
                '3 = Ricetta 3T
                '4 = Ricetta Gale Immunity

                CountRow += 1
                intTipoRicetta = CInt(MySqlDataR.Item(0))

                Select Case intTipoRicetta
                    Case 2
                        blnTQ = True
                    Case 3
                        bln3T = True
                    Case 4
                        blnGI = True
                End Select

            Loop

            MySqlDataR.Close()

            Select Case CountRow
                Case 0
                    'Non la trova, qualcosa è andato storto
                    ReturnValue = -1 'Fai gestire all'utente

                Case 1
                    ReturnValue = intTipoRicetta

                Case Else
                    'Trovati più record quindi mostro all'utente la scelta
                    Dim frm As New frmScegliTipoRicetta(blnTQ, bln3T, blnGI)
                    ReturnValue = frm.Avvia()
            End Select

        Catch ex As Exception
            frmMain.logger.Error("Errore nella gestione per la creazione del lotto successivo", ex)
            MsgBox("Errore nella gestione per la creazione del lotto successivo." & ex.Message, MsgBoxStyle.Critical, "Errore")
            ReturnValue = -1

        Finally
            ' Closing is repeated so that an exception after Open or ExecuteReader still releases
            ' the reader and the shared connection.
            Try
                If MySqlDataR IsNot Nothing Then MySqlDataR.Close()
            Catch ex As Exception

            End Try
            Try
                frmMain.MDBConnection.Close()
            Catch ex As Exception

            End Try
        End Try

        Return ReturnValue
    End Function

#End Region

End Class
