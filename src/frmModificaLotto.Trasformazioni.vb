' Manages the transformations of the lot being edited, which means linking input lots to this lot
' with a quantity, and keeps its lot code and expiry in step with the production date. Selecting a
' row in grdTrasformazioni gives an article ID, and the lots for that article are loaded into
' grdLotto. Double-clicking one of those lots asks for a quantity and saves the link through the
' shared commands on frmMain, using frmMain.MDBConnection. It then reloads with CaricaGriglia and
' can offer to adopt the picked lot's code. The blnInAvvio flag silences confirmation prompts, and
' the default column widths are captured once and reused when a column header is clicked.
Imports System.Data.SqlClient
Imports Zalsarex.dbZalsarexTableAdapters
Imports Janus
Imports Zalsarex.frmMain
Partial Public Class frmModificaLotto
  Inherits System.Windows.Forms.Form

  ''' <summary>
  ''' Does nothing while blnInAvvio is set. Otherwise it offers to rebuild the lot code from the
  ''' codifica, the new date and the prefix, and then always moves the expiry when a month count is
  ''' present.
  ''' </summary>
  Private Sub dtaProduzione_ValueChanged(sender As Object, e As EventArgs) Handles dtaProduzione.ValueChanged
    If Not blnInAvvio Then
      If txtCodifica.Text <> "" Then
        If MsgBox("Si vuole Aggiornare il codice lotto?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Cambio Data") = MsgBoxResult.Yes Then
          txtLotto.Text = frmMain.getCodiceLotto(txtCodifica.Text, dtaProduzione.Value, txtPrefissoLotto.Text)
        End If
      End If
      If txtMesiScadenza.Text <> "" Then
        ' The month text is converted implicitly to a whole number, so a production date in
        ' January with "6" gives an expiry on the same day in July.
        dtaScadenza.Value = dtaProduzione.Value.AddMonths(txtMesiScadenza.Text)
      End If
    End If
  End Sub

  Private Sub txtQuantita_TextChanged(sender As Object, e As EventArgs) Handles txtQuantita.TextChanged

  End Sub

  Private Sub txtMesiScadenza_TextChanged(sender As Object, e As EventArgs) Handles txtMesiScadenza.TextChanged
    ' An empty month count makes expiry equal to production date, and this happens without a
    ' prompt, even during startup.
    If txtMesiScadenza.Text = "" Then
      dtaScadenza.Value = dtaProduzione.Value.AddMonths(0)
    Else
      If Not blnInAvvio Then
        If MsgBox("Si vuole aggiornare la data di scadenza?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Aggiorna Scadenza") = MsgBoxResult.Yes Then
          dtaScadenza.Value = dtaProduzione.Value.AddMonths(txtMesiScadenza.Text)
        End If
      End If
    End If
  End Sub

  ''' <summary>
  ''' blnInAvvio is cleared only at the end, after the controls and cmbStato are bound, so guarded
  ''' handlers raised earlier stay quiet while it is still set.
  ''' </summary>
  Public Sub New()

    ' This call is required by the designer.
    InitializeComponent()

    ' Add any initialization after the InitializeComponent() call.

    Dim daDesvar As New Zalsarex.dbZalsarexTableAdapters.DesvarTableAdapter

    ' chkLottoSenzaRicetta selects the last item of this list, so the order the query returns
    ' matters.
    cmbStato.DataSource = daDesvar.GetTipoLavorazioneLotto_NoMP

    blnInAvvio = False
  End Sub

  ''' <summary>
  ''' Only data records react, not group rows. A missing expiry falls back to the current time, and
  ''' that value is used only if the user adopts the new lot code.
  ''' </summary>
  Private Sub grdLotto_DoubleClick(sender As Object, e As EventArgs) Handles grdLotto.DoubleClick
    If grdLotto.CurrentRow Is Nothing Then Exit Sub
    If grdLotto.CurrentRow.RowType = Janus.Windows.GridEX.RowType.Record Then
      Dim StrLotto As String = grdLotto.GetValue("Lotto")
      Dim dtaScadenza As Date
      If grdLotto.GetValue("DataScad") Is DBNull.Value Then
        dtaScadenza = Now
      Else
        dtaScadenza = grdLotto.GetValue("DataScad")
      End If
      ' The association is saved first, whatever the user answers to the code prompt that follows.
      AssociaLottoDiOrigine(grdLotto.GetValue("id"))
      ' The length check keeps Substring(0, 3) valid and skips codes with nothing after the
      ' three-character marker.
      If StrLotto.Length > 3 Then
        Select Case StrLotto.Substring(0, 3)
          Case "CO.", "SU.", "CF."
            If MsgBox("Si vuole imporre il nuovo codice lotto " & txtPrefissoLotto.Text & StrLotto.Substring(3) & " ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Cambio codice lotto") = MsgBoxResult.Yes Then
              ' For example, a picked lot "CO.12345" with prefix "AB" becomes "AB12345".
              txtLotto.Text = txtPrefissoLotto.Text & StrLotto.Substring(3)
              ' Me. is needed because a local variable with the same name hides the form's date
              ' control.
              Me.dtaScadenza.Value = dtaScadenza
              CambiaCodiceLotto()
              CambiaDataScadLotto()
            End If
        End Select
      End If
    End If
  End Sub

  ''' <summary>
  ''' Once default widths exist, every grdLotto column is reset to its stored width by index before
  ''' the clicked column is autosized. This relies on the column order matching the order at capture
  ''' time.
  ''' </summary>
  Private Sub grdTrasformazioni_ColumnHeaderClick(sender As Object, e As Janus.Windows.GridEX.ColumnActionEventArgs) Handles grdTrasformazioni.ColumnHeaderClick
    If blnDimensioniColonneImpostate Then
      For Each col As Janus.Windows.GridEX.GridEXColumn In grdLotto.RootTable.Columns
        col.Width = lstLarghezzaColonneDefault(col.Index)
      Next
    End If
    e.Column.AutoSize()
  End Sub

  ''' <summary>
  ''' A group header takes its article from its first child record, and a data record uses its own
  ''' IDArticolo. Any other case, or a null article, clears grdLotto.
  ''' </summary>
  Private Sub grdTrasformazioni_SelectionChanged(sender As Object, e As EventArgs) Handles grdTrasformazioni.SelectionChanged
    Dim ID As Integer?
    Dim strProdotto As String = ""
    If grdTrasformazioni.CurrentRow Is Nothing Then
      ID = Nothing
    ElseIf grdTrasformazioni.CurrentRow.RowType = Janus.Windows.GridEX.RowType.GroupHeader Then
      If Not grdTrasformazioni.CurrentRow.GetChildRecords().First().Cells("IdArticolo").Value Is DBNull.Value Then
        ID = grdTrasformazioni.CurrentRow.GetChildRecords().First().Cells("IdArticolo").Value
        strProdotto = grdTrasformazioni.CurrentRow.GetChildRecords().First().Cells("Descrizione").Value
      Else
        ID = Nothing
      End If
    ElseIf grdTrasformazioni.CurrentRow.RowType = Janus.Windows.GridEX.RowType.Record Then
      If Not grdTrasformazioni.GetValue("IDArticolo") Is DBNull.Value Then
        ID = grdTrasformazioni.GetValue("IDArticolo")
        strProdotto = grdTrasformazioni.GetValue("Descrizione")
      Else
        ID = Nothing
      End If
    Else
      ID = Nothing
    End If
    If ID.HasValue Then
      pnlLottiIn.Text = "Produzione: " & strProdotto
      CaricaLottiIngresso(ID)
      grdLotto.AutoSizeColumns()
    Else
      grdLotto.DataSource = Nothing
      pnlLottiIn.Text = "Produzione"
    End If
  End Sub

  ''' <summary>
  ''' The second argument of FillConArticolo is passed as 0. On failure only the message is shown
  ''' and the grid keeps its previous source. The window is maximised on every call, even after an
  ''' error.
  ''' </summary>
  Private Sub CaricaLottiIngresso(ByVal CodiceArticolo As Integer)
    Dim lotDatatable As New dbZalsarex.LottoDataTable
    Dim lotTableAdapter As New dbZalsarexTableAdapters.LottoTableAdapter
    Try
      lotTableAdapter.FillConArticolo(lotDatatable, CodiceArticolo, 0)
      grdLotto.DataSource = lotDatatable
      FormattaGrigliaLotti()
    Catch ex As Exception
      MsgBox(ex.Message)
    End Try
    Me.WindowState = FormWindowState.Maximized
  End Sub

  ''' <summary>
  ''' RetrieveStructure rebuilds the columns from the new data source, so the extra column, sort
  ''' key, format condition and dropdown are set up again on each load.
  ''' </summary>
  Private Sub FormattaGrigliaLotti()
    Dim gCol As Janus.Windows.GridEX.GridEXColumn
    Dim dropdd As Janus.Windows.GridEX.GridEXDropDown

    Dim daDesvar As New Zalsarex.dbZalsarexTableAdapters.DesvarTableAdapter
    Dim DaCliente As New Zalsarex.dbZalsarexTableAdapters.ClienteTableAdapter
    Dim dtbCliente As New dbZalsarex.ClienteDataTable

    grdLotto.RetrieveStructure()
    ' "Evidenzia" is an extra column with no data behind it. Putting "X" in it triggers the bold,
    ' 14-point, light-green format condition set below.
    grdLotto.RootTable.Columns.Add("Evidenzia")
    grdLotto.RootTable.SortKeys.Add("DataScad")
    'highlight righe per evidenziarla
    Dim HLRiga As New Janus.Windows.GridEX.GridEXFormatCondition()
    HLRiga.FormatStyle.FontBold = Janus.Windows.GridEX.TriState.True
    HLRiga.FormatStyle.FontSize = 14
    HLRiga.FormatStyle.BackColor = System.Drawing.Color.LightGreen
    HLRiga.Enabled = True
    HLRiga.Column = grdLotto.RootTable.Columns("Evidenzia")
    HLRiga.Value1 = "X"
    HLRiga.ConditionOperator = Janus.Windows.GridEX.ConditionOperator.Equal
    grdLotto.RootTable.FormatConditions.Add(HLRiga)
    For Each gCol In grdLotto.RootTable.Columns
      ' Keys are upper-cased so that matching ignores case. Any column not listed stays hidden.
      Select Case UCase(gCol.Key)
        Case "QTA"
          gCol.Visible = True
          gCol.FormatString = "#,##0.0000"
          gCol.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Case "QTARESIDUA"
          gCol.Visible = True
          gCol.FormatString = "#,##0.0000"
          gCol.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Case "LOTTO"
          gCol.Visible = True
          gCol.AutoSizeMode = Janus.Windows.GridEX.ColumnAutoSizeMode.DataWidth
        Case "DATASCAD"
          gCol.Visible = True
          gCol.Caption = "Scadenza"
          gCol.AutoSizeMode = Janus.Windows.GridEX.ColumnAutoSizeMode.DataWidth
        Case "DESARTICOLO"
          gCol.Visible = False
          gCol.Caption = "Articolo: "
        Case "NOTE"
          gCol.Visible = True
          gCol.Caption = "Note   "
          gCol.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
          gCol.AutoSizeMode = Janus.Windows.GridEX.ColumnAutoSizeMode.DisplayedCellsAndColumnHeader
        Case "IDFORNITORE"
          gCol.Visible = True
          gCol.Caption = "Fornitore        "
          gCol.AutoSizeMode = Janus.Windows.GridEX.ColumnAutoSizeMode.DisplayedCellsAndColumnHeader
        Case "EVIDENZIA"
          gCol.Visible = False
          gCol.Caption = "S"
          gCol.BoundMode = Janus.Windows.GridEX.ColumnBoundMode.UnboundFetch
        Case Else
          gCol.Visible = False
      End Select
    Next

    ' Suppliers are read fresh on each load. The dropdown then shows RagioneSociale for a lot
    ' whose IDFornitore equals a supplier's Codice.
    DaCliente.GetFornitori(dtbCliente)

    dropdd = Me.grdLotto.DropDowns.Add("Fornitori")

    dropdd.SetDataBinding(dtbCliente, "")
    dropdd.DisplayMember = "RagioneSociale"
    dropdd.ValueMember = "Codice"
    grdLotto.RootTable.Columns("IDFornitore").DropDown = Me.grdLotto.DropDowns("Fornitori")
    grdLotto.RootTable.Columns("IDFornitore").FilterEditType = Janus.Windows.GridEX.FilterEditType.Advanced


    ' Widths are captured only on the first formatting, before any autosize, and serve as the
    ' defaults restored by the header click.
    If blnDimensioniColonneImpostate = False Then
      lstLarghezzaColonneDefault = New List(Of Integer)
      For Each col As Janus.Windows.GridEX.GridEXColumn In grdLotto.RootTable.Columns
        lstLarghezzaColonneDefault.Add(col.Width)
      Next
      blnDimensioniColonneImpostate = True
    End If

    Me.grdLotto.RootTable.Columns("IDFornitore").DropDown = Me.grdLotto.DropDowns("Fornitori")
    grdLotto.RootTable.Columns("IDFornitore").FilterEditType = Janus.Windows.GridEX.FilterEditType.Advanced

    grdLotto.RootTable.RowHeight = frmMain.ALTEZZA_RIGA_MINIMA
    ' Only the first row in the grid's order, sorted by DataScad, is marked with "X", so that lot
    ' is the highlighted one.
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
  ''' Suggests a quantity and lets the user confirm it in frmNuovaQta. The suggestion is what the
  ''' transformation row still needs (QtaRichiesta minus Qta), capped by the lot's current stock.
  ''' For example, with 10 required, 6 linked and 3 in stock, it suggests 3. With no row selected it
  ''' suggests 0.
  ''' </summary>
  Private Sub AssociaLottoDiOrigine(ByVal intLottoIn As Integer)
    Dim QuantitaDaAssociare As Decimal
    Dim decGiacenzaLotto As Decimal
    Dim QuantitaPadre As Decimal
    Dim frmQta As New frmNuovaQta
    If grdTrasformazioni.CurrentRow Is Nothing Then
      QuantitaDaAssociare = frmQta.avvia(0)
    Else
      If grdTrasformazioni.CurrentRow Is Nothing Then
        QuantitaDaAssociare = frmQta.avvia(0)
      Else
        QuantitaPadre = CDec(grdTrasformazioni.GetValue("QtaRichiesta")) - CDec(grdTrasformazioni.GetValue("Qta"))

        decGiacenzaLotto = frmMain.GiacenzaLottoAttuale(intLottoIn)
        QuantitaDaAssociare = frmQta.avvia(Math.Min(QuantitaPadre, decGiacenzaLotto))
      End If
    End If

    ' A returned 0 is treated as nothing to do, so nothing is saved and nothing is reloaded.
    If QuantitaDaAssociare <> 0 Then
      Try
        AssociaLottoDiOrigine(intLottoIn, QuantitaDaAssociare)
        ' An amount above stock goes to ControlloModificaQuantita to adjust the parent lots. When
        ' no row is selected, decGiacenzaLotto stays 0, so any positive amount goes there. A failure
        ' here is reported separately and does not undo the association just saved.
        If decGiacenzaLotto < QuantitaDaAssociare Then
          Try
            frmMain.ControlloModificaQuantita(QuantitaDaAssociare, decGiacenzaLotto, intLottoIn, True, Nothing)
          Catch exX As Exception
            MsgBox("ATTENZIONE! Il sistema non è riuscito ad aggiornare le quantità dei lotti padri!" & vbNewLine & exX.Message, vbCritical, "Errore")
          End Try
        End If
        ' The grid is reloaded only after a successful save. Any error from the save lands in the
        ' outer handler, which shows a message.
        CaricaGriglia()
      Catch ex As Exception
        MsgBox("Errore nell'associazione dei lotti origine. " & vbNewLine & ex.Message, vbCritical, "Errore")
      End Try
    End If
  End Sub

  ''' <summary>
  ''' Finds the transformation that links this input lot to the output lot in txtIDLotto. If it
  ''' exists, its quantity is replaced rather than added to; otherwise a new row is inserted. The
  ''' output lot's state is then refreshed.
  ''' </summary>
  Private Sub AssociaLottoDiOrigine(ByVal intLottoin As Integer, ByVal qta As Decimal)
    Dim IDTrasformazione As Integer?
    Try
      frmMain.MDBConnection.Open()

      frmMain.cmdCercaTrasformazione.Parameters("@IDLottoIN").Value = intLottoin
      frmMain.cmdCercaTrasformazione.Parameters("@IDLottoOut").Value = txtIDLotto.Text
      ' When ExecuteScalar finds no row it returns Nothing, which leaves the nullable ID without a
      ' value and leads to the insert branch.
      IDTrasformazione = frmMain.cmdCercaTrasformazione.ExecuteScalar

      If IDTrasformazione.HasValue Then
        frmMain.cmdModificaQtaATrasformazione.Parameters("@Qta").Value = qta
        frmMain.cmdModificaQtaATrasformazione.Parameters("@Usermod").Value = Environment.UserName
        frmMain.cmdModificaQtaATrasformazione.Parameters("@DataMod").Value = Now
        frmMain.cmdModificaQtaATrasformazione.Parameters("@IDTrasformazione").Value = IDTrasformazione.Value
        frmMain.cmdModificaQtaATrasformazione.ExecuteNonQuery()
      Else
        frmMain.cmdAggiungiTrasformazione.Parameters("@IDLottoIN").Value = intLottoin
        frmMain.cmdAggiungiTrasformazione.Parameters("@IDLottoOut").Value = txtIDLotto.Text
        frmMain.cmdAggiungiTrasformazione.Parameters("@Qta").Value = qta
        frmMain.cmdAggiungiTrasformazione.Parameters("@Data").Value = Now
        frmMain.cmdAggiungiTrasformazione.Parameters("@UserIns").Value = Environment.UserName
        frmMain.cmdAggiungiTrasformazione.Parameters("@DataIns").Value = Now
        IDTrasformazione = CInt(frmMain.cmdAggiungiTrasformazione.ExecuteScalar)
      End If
      ' The state refresh runs on both the update path and the insert path, on the same open
      ' connection.
      frmMain.cmdImpostaStatoLotto.Parameters("@IDLotto").Value = CInt(txtIDLotto.Text)
      frmMain.cmdImpostaStatoLotto.ExecuteNonQuery()

    Catch ex As Exception
      ' The original exception is kept as the inner exception. The caller shows this wrapped
      ' message.
      Throw New Exception("Errore nel salvataggio della trasformazione" & vbNewLine & ex.Message, ex)
    Finally
      ' Close errors are swallowed so that they cannot hide the exception being thrown.
      Try
        frmMain.MDBConnection.Close()
      Catch ex As Exception

      End Try
    End Try
  End Sub

  ''' <summary>
  ''' Writes one unload movement ("S") for the input lot, tied to the transformation, with a new
  ''' code from assegnaProgressivo. If the lot ID is not found, nothing is written.
  ''' </summary>
  Private Sub AggiungimovimentoTrasformazione(ByVal intLottoScarico As Integer, ByVal intTrasformazione As Integer, ByVal decQta As Decimal)
    Try
      frmMain.MDBConnection.Open()
      Dim daLotto As New dbZalsarexTableAdapters.LottoTableAdapter
      ' GetData loads the whole lot table, and the matching row is then picked in memory.
      Dim lottoRow As dbZalsarex.LottoRow = daLotto.GetData.Where(Function(lot) lot.Id = intLottoScarico).FirstOrDefault
      If Not lottoRow Is Nothing Then
        'Creo scarico per componente
        frmMain.cmdAggiungiMovimentiPerTrasformazione.Parameters("@Codice").Value = frmMain.assegnaProgressivo("CodiceMovimento")
        frmMain.cmdAggiungiMovimentiPerTrasformazione.Parameters("@CodiceArticolo").Value = lottoRow.CodArt
        frmMain.cmdAggiungiMovimentiPerTrasformazione.Parameters("@Quantita").Value = decQta
        frmMain.cmdAggiungiMovimentiPerTrasformazione.Parameters("@Data").Value = Now
        frmMain.cmdAggiungiMovimentiPerTrasformazione.Parameters("@Stato").Value = "S"
        frmMain.cmdAggiungiMovimentiPerTrasformazione.Parameters("@IDLotto").Value = intLottoScarico
        frmMain.cmdAggiungiMovimentiPerTrasformazione.Parameters("@Lotto").Value = lottoRow.Lotto
        frmMain.cmdAggiungiMovimentiPerTrasformazione.Parameters("@NoteLotto").Value = DBNull.Value
        frmMain.cmdAggiungiMovimentiPerTrasformazione.Parameters("@IDTrasformazione").Value = intTrasformazione
        frmMain.cmdAggiungiMovimentiPerTrasformazione.ExecuteNonQuery()
      End If

    Catch ex As Exception
      ' The error is reported and the method returns after closing the connection, so no exception
      ' reaches the caller.
      MsgBox("Errore nella creazione del documento di scarico del lotto in ingresso " & ex.Message)
      Call frmMain.MDBConnection.Close()
      Exit Sub
    End Try
    Call frmMain.MDBConnection.Close()
  End Sub

  Private Sub chkLottoSenzaRicetta_CheckedChanged(sender As Object, e As EventArgs) Handles chkLottoSenzaRicetta.CheckedChanged
    ' A lot without a recipe is tied directly to an article, and the last state in cmbStato is
    ' preselected. Unchecking restores recipe selection and clears the state.
    If chkLottoSenzaRicetta.Checked = True Then
      txtGestionale.Enabled = True
      cmdCercaArticolo.Enabled = True
      cmbArticolo.Enabled = True
      txtRicetta.Enabled = False
      cmdScegliRicetta.Enabled = False
      cmbStato.SelectedIndex = cmbStato.Items.Count - 1
    Else
      txtGestionale.Enabled = False
      cmdCercaArticolo.Enabled = False
      cmbArticolo.Enabled = False
      txtRicetta.Enabled = True
      cmdScegliRicetta.Enabled = True
      cmbStato.SelectedIndex = -1
    End If
  End Sub

  Private Sub txtGestionale_KeyDown(sender As Object, e As KeyEventArgs) Handles txtGestionale.KeyDown
    If e.KeyCode = Keys.Enter Then
      ' The code is normalised before lookup, and the lookup then rewrites both the codifica and
      ' the lot code.
      ImpostaCodiceCorretto()
      CaricaArticoloECodiceLotto(txtGestionale.Text)
    End If

  End Sub

  Private Sub CaricaArticoloECodiceLotto(ByVal strCodiceGestionale As String)
    ' Clearing the codifica first means an unknown code leaves it empty, and the lot code is then
    ' built from an empty codifica.
    txtCodifica.Text = ""
    ' The connection stays open around both the lookup and getCodiceLotto, and the Finally block
    ' closes it even if either fails.
    frmMain.MDBConnection.Open()
    Try
      ImpostaCodificaArticolo(strCodiceGestionale)
      txtLotto.Text = frmMain.getCodiceLotto(txtCodifica.Text, dtaProduzione.Value, txtPrefissoLotto.Text)
    Finally
      frmMain.MDBConnection.Close()
    End Try
  End Sub

  ''' <summary>
  ''' Expects frmMain.MDBConnection to be open already. Only the first matching row is read, and the
  ''' textbox is overwritten with the code as stored. A null Codifica becomes an empty string.
  ''' </summary>
  Private Sub ImpostaCodificaArticolo(ByVal strCodiceGestionale As String)
    frmMain.cmdLeggiArticoloDaCodGestionale.Parameters("@CodiceGestionale").Value = strCodiceGestionale
    Dim Dr As SqlDataReader
    Dr = frmMain.cmdLeggiArticoloDaCodGestionale.ExecuteReader
    If Dr.Read Then
      txtGestionale.Text = Dr.Item("CodiceGestionale")
      If Dr.Item("Codifica") Is DBNull.Value Then
        txtCodifica.Text = ""
      Else
        txtCodifica.Text = Dr.Item("Codifica")
      End If
    End If
    ' Closing the reader frees the connection for the next command in the caller.
    Dr.Close()
  End Sub

  Private Sub cmdEliminaAssociazione_Click(sender As Object, e As EventArgs) Handles cmdEliminaAssociazione.Click
    ' Only a data record whose input lot ID is positive can be unlinked.
    If grdTrasformazioni.CurrentRow Is Nothing Then Exit Sub
    If Not grdTrasformazioni.CurrentRow.RowType = Janus.Windows.GridEX.RowType.Record Then Exit Sub
    If grdTrasformazioni.GetValue("idLottoIn") > 0 Then
      EliminaLottoDiOrigine(txtIDLotto.Text, grdTrasformazioni.GetValue("idLottoIn"))
      CaricaGriglia()
    End If
  End Sub

  ''' <summary>
  ''' Removes the link between the two lots and refreshes the output lot's state. Errors are logged
  ''' and shown but not rethrown, so the caller reloads the grid anyway.
  ''' </summary>
  Private Sub EliminaLottoDiOrigine(ByVal IDLottoOUT As Integer, ByVal IDLottoIN As Integer)
    Try
      frmMain.MDBConnection.Open()
      frmMain.cmdEliminaTrasformazione.Parameters("@IDLottoOUT").Value = IDLottoOUT
      frmMain.cmdEliminaTrasformazione.Parameters("@IDLottoIN").Value = IDLottoIN
      frmMain.cmdEliminaTrasformazione.ExecuteNonQuery()

      frmMain.cmdImpostaStatoLotto.Parameters("@IDLotto").Value = CInt(txtIDLotto.Text)
      frmMain.cmdImpostaStatoLotto.ExecuteNonQuery()


    Catch ex As Exception
      frmMain.logger.Error("Errore nella cancellazione del lotto di provenienza", ex)
      MsgBox("Errore nella cancellazione del lotto di provenienza." & ex.Message, vbCritical, "Errore")

    Finally
      Try
        frmMain.MDBConnection.Close()
      Catch exMDB As Exception

      End Try
    End Try
  End Sub

  Private Sub btnAggiungiAltroIngrediente_Click(sender As Object, e As EventArgs) Handles btnAggiungiAltroIngrediente.Click
    Dim frmArt As New frmScegliArticolo
    frmArt.avvia(1, frmScegliArticolo.TipoVisualizzazioneGrigliaArticolo.Altro)
    ' If the chooser returns no article, the selection was abandoned and nothing is added.
    If Not frmArt.CodiceArticolo.HasValue Then Exit Sub
    AggiungiAltroLotto(frmArt.CodiceArticolo)
  End Sub

  ''' <summary>
  ''' Splits the two panels' combined width by perc1 and gives the rest to the second panel. For
  ''' example, 600 plus 400 with perc1 set to 30 gives 300 and 700.
  ''' </summary>
  Private Sub ImpostaPannelli(ByVal perc1 As Integer, ByVal perc2 As Integer)
    Dim tot As Long = pnlLotti.Width + pnlLottiIn.Width
    pnlLotti.Width = tot * perc1 / 100
    pnlLottiIn.Width = tot - pnlLotti.Width
  End Sub


End Class
