' Lists document headers in a Janus GridEX, with the movement lines of the current header in a
' second grid, and acts on the selected or checked headers: new, edit, print, delete, link to an
' order, change customer and reprice, export and merge. All database work goes through commands
' and connections held on frmMain. Each handler opens the main connection, sets parameters, runs
' commands and closes it, so the connection must be closed when a handler starts, since opening an
' open connection throws. Handlers that change data end by calling aggiornaDatagrid, which reloads
' the headers and then the movements of the current row.
Imports System.Data.SqlClient
Imports Janus.Windows.GridEX


Public Class frmDocumenti
    ''' <summary>
    ''' Compared with the current row's Codice in CurrentCellChanged to decide whether the movements
    ''' grid must be reloaded; set to -1 on load.
    ''' </summary>
    Dim intIDRiga As Long
    ''' <summary>
    ''' Set by AssociaDocumento_Ordine and read by btnAssociaOrdine_Click right after the call, to
    ''' skip the success message and the refresh when an insert failed.
    ''' </summary>
    Private blnAssociazioneFallita As Boolean
    Private Sub frmDocumenti_Activated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' Runs on every activation, so the form returns to maximized each time it regains focus.
        Me.WindowState = FormWindowState.Maximized
    End Sub

    Private Sub frmDocumenti_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        intIDRiga = -1
        Me.aggiornaDatagrid()
        ' The export button is shown only when the NrDitta setting holds a value.
        If My.Settings.NrDitta = "" Then
            Me.btnEsporta.Visible = False
        Else
            Me.btnEsporta.Visible = True
        End If
    End Sub

    Private Sub btnNuovo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNuovo.Click
        ' Passes code 0 with True, whereas btnModifica_Click passes the selected document's code
        ' with False.
        frmDocumento.avvia(0, True, Nothing, "")
    End Sub

    Public Sub aggiornaDatagrid()
        ' Fills a fresh DataTable from the shared header query and rebinds it; the main connection
        ' is closed in Finally so a failed Fill does not leave it open for the next handler.
        Dim adapter As New SqlDataAdapter(frmMain.cmdLeggiHeadersDocumento)
        Dim GridDataView As New DataTable
        frmMain.MDBConnection.Open()
        Try
            adapter.Fill(GridDataView)
            DataGridHeaderDocumenti.DataSource = GridDataView
            ' RetrieveStructure rebuilds the columns from the new table, which is why visibility,
            ' position and caption are reapplied after every reload.
            DataGridHeaderDocumenti.RetrieveStructure()
        Finally
            frmMain.MDBConnection.Close()
        End Try

        DataGridHeaderDocumenti.RootTable.Columns("Codice").Visible = True
        DataGridHeaderDocumenti.RootTable.Columns("Codice").Position = 1
        DataGridHeaderDocumenti.RootTable.Columns("CodiceHeaderOrdine").Visible = False
        DataGridHeaderDocumenti.RootTable.Columns("NoteStampa").Visible = False
        DataGridHeaderDocumenti.RootTable.Columns("CodiceGestionale").Visible = True

        DataGridHeaderDocumenti.RootTable.Columns("Codice").Caption = "Numero DOC."
        DataGridHeaderDocumenti.SelectionMode = Janus.Windows.GridEX.SelectionMode.MultipleSelection
        ' The check column is added only when absent, so repeated refreshes never create a second
        ' column with key "chk".
        If DataGridHeaderDocumenti.RootTable.Columns("chk") Is Nothing Then
            Dim col As New GridEXColumn()
            DataGridHeaderDocumenti.RootTable.Columns.Add(col)

            col.Caption = "CheckDoc"
            col.Key = "chk"
            col.Position = 0
            ' ActAsSelector ties the checkbox to the row's checked state, which GetCheckedRows
            ' reads in btnEsporta_Click and btnUnifica_Click.
            col.ActAsSelector = True
            col.EditType = Janus.Windows.GridEX.EditType.CheckBox

        End If

        DataGridHeaderDocumenti.AutoSizeColumns()

        ' Runs after the connection has been closed in Finally, so caricaMovimentiDocumento opens
        ' and closes it itself.
        caricaMovimentiDocumento()
    End Sub

    ''' <summary>
    ''' Loads the movement lines of the header grid's current row into the detail grid, or clears
    ''' the detail grid when no record row is current.
    ''' </summary>
    Private Sub caricaMovimentiDocumento()
        Dim ExistingConnection As Boolean
        Try
            Dim adapter As New SqlDataAdapter(frmMain.cmdLeggiMovimentiDocumento)
            Dim GridDataView As New DataTable
            ' A group or new-item row, or no row at all, has no Codice to query with, so the
            ' detail grid is just unbound.
            If DataGridHeaderDocumenti.CurrentRow Is Nothing OrElse DataGridHeaderDocumenti.CurrentRow.RowType <> Janus.Windows.GridEX.RowType.Record Then
                DataGridMovimentiDocumenti.DataSource = Nothing
                Exit Sub
            End If
            Dim CodiceDocumento As Long = DataGridHeaderDocumenti.CurrentRow.Cells("Codice").Value
            ' ExistingConnection is True when the connection was closed, meaning this method opens
            ' it and must close it; when a caller already holds it open, it is left open for that
            ' caller. From aggiornaDatagrid the connection is closed, so the flag is True.
            If frmMain.MDBConnection.State = ConnectionState.Closed Then
                ExistingConnection = True
            Else
                ExistingConnection = False
            End If
            If ExistingConnection Then
                frmMain.MDBConnection.Open()
            End If
            ' The parameter lives on the shared command, so it must be set before Fill; the value
            ' stays there for the next caller.
            frmMain.cmdLeggiMovimentiDocumento.Parameters("@CodiceDocumento").Value = CodiceDocumento
            adapter.Fill(GridDataView)
            DataGridMovimentiDocumenti.DataSource = GridDataView
            DataGridMovimentiDocumenti.RetrieveStructure()
            If ExistingConnection Then
                frmMain.MDBConnection.Close()
            End If
            DataGridMovimentiDocumenti.RootTable.Columns("Codice").Visible = False
            DataGridMovimentiDocumenti.RootTable.Columns("CodiceHeaderDocumento").Visible = False
            DataGridMovimentiDocumenti.RootTable.Columns("CodiceArticolo").Visible = False
            DataGridMovimentiDocumenti.RootTable.Columns("Trasferito").Visible = False
            DataGridMovimentiDocumenti.RootTable.Columns("Confermato").Visible = False
            ' Quantities show three decimals, right-aligned, with a total in the grid's totals
            ' row; prices show four decimals behind a euro sign.
            DataGridMovimentiDocumenti.RootTable.Columns("Quantita").FormatString = "0.000"
            DataGridMovimentiDocumenti.RootTable.Columns("Quantita").TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
            DataGridMovimentiDocumenti.RootTable.Columns("Quantita").AggregateFunction = Janus.Windows.GridEX.AggregateFunction.Sum

            DataGridMovimentiDocumenti.RootTable.Columns("QuantitaConfermata").FormatString = "0.000"
            DataGridMovimentiDocumenti.RootTable.Columns("QuantitaConfermata").TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
            DataGridMovimentiDocumenti.RootTable.Columns("QuantitaConfermata").AggregateFunction = Janus.Windows.GridEX.AggregateFunction.Sum

            DataGridMovimentiDocumenti.RootTable.Columns("Prezzo").FormatString = "€ 0.0000"
            DataGridMovimentiDocumenti.RootTable.Columns("Prezzo").TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Catch ex As Exception
            ' Closes the connection only if this method opened it, then reports the error; the
            ' detail grid keeps whatever binding it had reached.
            If ExistingConnection Then
                frmMain.MDBConnection.Close()
            End If
            MsgBox("Errore nell'apertura dei documenti! " & ex.Message, MsgBoxStyle.Critical)
        End Try


    End Sub

    Private Sub btnStampa_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStampa.Click
        Me.Cursor = Cursors.WaitCursor
        Dim codDocumento As Long

        If DataGridHeaderDocumenti.CurrentRow Is Nothing OrElse DataGridHeaderDocumenti.CurrentRow.RowType <> Janus.Windows.GridEX.RowType.Record Then
            MsgBox("Nessun Documento selezionato !", MsgBoxStyle.Exclamation)
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

        ' Print type follows the document's TipoDocumento: "BL" and "RS" are passed through, any
        ' other value prints as "SC".
        codDocumento = DataGridHeaderDocumenti.CurrentRow.Cells.Item("Codice").Value
        If DataGridHeaderDocumenti.CurrentRow.Cells("TipoDocumento").Value = "BL" Then
            Stampa = Nothing
            Stampa.avvia(codDocumento, "BL")
        ElseIf DataGridHeaderDocumenti.CurrentRow.Cells("TipoDocumento").Value = "RS" Then
            Stampa = Nothing
            Stampa.avvia(codDocumento, "RS")
        Else
            Stampa = Nothing
            Stampa.avvia(codDocumento, "SC")
        End If
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Deletes the selected document after confirmation; the grids are refreshed afterwards whether
    ''' the answer was Yes or No.
    ''' </summary>
    Private Sub btnCancella_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancella.Click
        Dim CodDocumento As Long

        If DataGridHeaderDocumenti.CurrentRow Is Nothing OrElse DataGridHeaderDocumenti.CurrentRow.RowType <> Janus.Windows.GridEX.RowType.Record Then
            MsgBox("Devi selezionare un Documento!", MsgBoxStyle.Information)
            Exit Sub
        End If
        CodDocumento = DataGridHeaderDocumenti.CurrentRow.Cells("Codice").Value


        If MsgBox("Vuoi davvero eliminare il Documento?" & vbCrLf & "In questo modo elimini in modo definitivo la bolla o lo scontrino fatto!", MsgBoxStyle.YesNo, "ATTENZIONE!") = vbYes Then
            'Leggo tutti i movimenti associati. Se sono associati a un lotto cerco e raccolgo in una List
            'Tutte le coppie ID_Lotto - ID_Articolo in modo da poi aggiornare le giacenze al lotto se è stato
            'Creato autonomamente 

            frmMain.MDBConnection.Open()
            ' The same movements command that feeds the detail grid is reused here as a reader
            ' over the document's lines.
            frmMain.cmdLeggiMovimentiDocumento.Parameters("@CodiceDocumento").Value = CodDocumento

            Dim dtrMovimenti As SqlDataReader = frmMain.cmdLeggiMovimentiDocumento.ExecuteReader
            Dim dtrLeggiLotto As SqlDataReader
            Dim idLottoTemp As Integer
            Dim listaMovimentiLotto As New List(Of coppiaArticoloLotto)
            Do While dtrMovimenti.Read
                ' Only lines with both an article and a lot are looked up; the lot is matched by
                ' its text and the article id to get the lot's ID.
                If dtrMovimenti("CodiceArticolo") IsNot DBNull.Value And dtrMovimenti("Lotto") IsNot DBNull.Value Then
                    frmMain.cmdLeggiLotto.Parameters("@Lotto").Value = CStr(dtrMovimenti("Lotto"))
                    frmMain.cmdLeggiLotto.Parameters("@IDArticolo").Value = CInt(dtrMovimenti("CodiceArticolo"))
                    dtrLeggiLotto = frmMain.cmdLeggiLotto.ExecuteReader
                    If dtrLeggiLotto.Read Then
                        idLottoTemp = dtrLeggiLotto("ID")
                    Else
                        ' -1 marks a lot with no matching row, and such lines are left out of the
                        ' list.
                        idLottoTemp = -1
                    End If
                    dtrLeggiLotto.Close()
                    If idLottoTemp >= 0 Then
                        listaMovimentiLotto.Add(New coppiaArticoloLotto(dtrMovimenti("CodiceArticolo"), idLottoTemp))
                    End If
                End If
            Loop
            ' The movements reader is closed before the delete runs on the same connection.
            dtrMovimenti.Close()

            frmMain.cmdCancellaHeaderDocumento.Parameters("@Codice").Value = CodDocumento
            ' Only the header delete is issued here; the movement lines are not deleted separately
            ' in this method.
            frmMain.cmdCancellaHeaderDocumento.ExecuteNonQuery()
            frmMain.MDBConnection.Close()
        End If

        aggiornaDatagrid()
    End Sub

    Private Sub btnModifica_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnModifica.Click
        Dim CodDocumento As Long

        If DataGridHeaderDocumenti.CurrentRow Is Nothing OrElse DataGridHeaderDocumenti.CurrentRow.RowType <> Janus.Windows.GridEX.RowType.Record Then
            MsgBox("Devi selezionare un Documento!", MsgBoxStyle.Information)
            Exit Sub
        End If
        CodDocumento = DataGridHeaderDocumenti.CurrentRow.Cells("Codice").Value

        frmDocumento.avvia(CodDocumento, False, Nothing, "")
    End Sub

    Private Sub btnAnnulla_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAnnulla.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Adds a document's movement quantities to an order: for each document line, the order line
    ''' with the same article gets its delivered quantity increased, or a new order line is inserted
    ''' when none exists. The main connection holds the reader over the document's lines for the
    ''' whole loop, so every order read and write uses MDBConnectionAssociaOrdine, opened and closed
    ''' around each command.
    ''' </summary>
    Public Sub AssociaDocumento_Ordine(ByVal CodDocumento As Long,
                                       ByVal CodOrdine As Long)
        Dim dtrDocumento As SqlDataReader
        Dim dtrOrdine As SqlDataReader
        Dim idarticolo As Long
        Dim codiciceMovimento As Long
        Dim quantita As Single
        Dim codicemovatipotrovato As Long
        Dim prezzo As Decimal
        ' Reset first so a value left by an earlier failed call does not leak into this one.
        blnAssociazioneFallita = False
        frmMain.MDBConnection.Open()
        frmMain.cmdLeggiMovimentiDocumento.Parameters("@CodiceDocumento").Value = CodDocumento
        dtrDocumento = frmMain.cmdLeggiMovimentiDocumento.ExecuteReader
        Do While dtrDocumento.Read
            idarticolo = dtrDocumento("CodiceArticolo").ToString
            prezzo = dtrDocumento("Prezzo")
            frmMain.MDBConnectionAssociaOrdine.Open()

            frmMain.cmdLeggiMovimentoOrdinePerCodiceArticolo.Parameters("@CodiceHeaderOrdine").Value = CodOrdine
            frmMain.cmdLeggiMovimentoOrdinePerCodiceArticolo.Parameters("@CodiceArticolo").Value = idarticolo
            dtrOrdine = frmMain.cmdLeggiMovimentoOrdinePerCodiceArticolo.ExecuteReader
            If dtrOrdine.Read Then
                codicemovatipotrovato = 1
                ' Example: order line delivered 5, document line quantity 3, so 8 is written back
                ' as QuantitaConsegnata.
                quantita = CSng(dtrOrdine("QuantitaConsegnata")) + CSng(dtrDocumento("Quantita"))
            Else
                codicemovatipotrovato = 0
                ' With no order line for the article, the document quantity becomes the delivered
                ' quantity of a new line.
                quantita = dtrDocumento("Quantita")
            End If
            dtrOrdine.Close()
            frmMain.MDBConnectionAssociaOrdine.Close()
            If codicemovatipotrovato = 1 Then
                frmMain.MDBConnectionAssociaOrdine.Open()

                frmMain.cmdModificaQuatitaConfermataMovimentoOrdinePerCodiceArticolo.Parameters("@QuantitaConsegnata").Value = quantita
                frmMain.cmdModificaQuatitaConfermataMovimentoOrdinePerCodiceArticolo.Parameters("@CodiceHeaderOrdine").Value = CodOrdine
                frmMain.cmdModificaQuatitaConfermataMovimentoOrdinePerCodiceArticolo.Parameters("@CodiceArticolo").Value = idarticolo
                frmMain.cmdModificaQuatitaConfermataMovimentoOrdinePerCodiceArticolo.ExecuteNonQuery()
                frmMain.MDBConnectionAssociaOrdine.Close()
            Else
                ' The new order line gets its key from the progressive counter
                ' "CodiceMovimentoOrdine".
                codiciceMovimento = frmMain.assegnaProgressivo("CodiceMovimentoOrdine")
                frmMain.MDBConnectionAssociaOrdine.Open()
                frmMain.cmdInserisciMovimentoOrdine.Parameters("@Codice").Value = codiciceMovimento
                frmMain.cmdInserisciMovimentoOrdine.Parameters("@CodiceHeaderOrdine").Value = CodOrdine
                frmMain.cmdInserisciMovimentoOrdine.Parameters("@CodiceArticolo").Value = idarticolo
                ' The new line records nothing as ordered (0) and the document quantity as
                ' delivered, at the document's price.
                frmMain.cmdInserisciMovimentoOrdine.Parameters("@Quantita").Value = 0
                frmMain.cmdInserisciMovimentoOrdine.Parameters("@QuantitaConsegnata").Value = quantita
                frmMain.cmdInserisciMovimentoOrdine.Parameters("@Prezzo").Value = prezzo
                Try
                    frmMain.cmdInserisciMovimentoOrdine.ExecuteNonQuery()
                Catch ex As Exception
                    ' On a failed insert every open reader and connection is closed before
                    ' leaving, and the failure flag tells the caller to stop.
                    MsgBox(ex.Message)
                    MsgBox("Modifica i campi: alcuni non sono corretti")
                    frmMain.MDBConnectionAssociaOrdine.Close()
                    dtrDocumento.Close()
                    frmMain.MDBConnection.Close()
                    blnAssociazioneFallita = True
                    Exit Sub
                End Try
                frmMain.MDBConnectionAssociaOrdine.Close()
            End If
        Loop
        dtrDocumento.Close()

        ' Runs after the reader is closed, on the main connection, and records the order code on
        ' the document header.
        frmMain.cmdSettaHeaderOrdineAssociato.Parameters("@CodiceHeaderOrdine").Value = CodOrdine
        frmMain.cmdSettaHeaderOrdineAssociato.Parameters("@Codice").Value = CodDocumento
        frmMain.cmdSettaHeaderOrdineAssociato.ExecuteNonQuery()
        frmMain.MDBConnection.Close()

    End Sub

    ''' <summary>
    ''' Links the selected document to an order chosen by the user and folds the document's
    ''' quantities into that order.
    ''' </summary>
    Private Sub btnAssociaOrdine_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAssociaOrdine.Click
        Dim CodDocumento As Long
        Dim CodOrdine As Long
        Dim CodOrdineScelto As String

        If DataGridHeaderDocumenti.CurrentRow Is Nothing OrElse DataGridHeaderDocumenti.CurrentRow.RowType <> Janus.Windows.GridEX.RowType.Record Then
            MsgBox("Nessun Documento selezionato !", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        CodDocumento = DataGridHeaderDocumenti.CurrentRow.Cells.Item("Codice").Value
        ' CodiceHeaderOrdine is DBNull when the document has no order yet; then no confirmation is
        ' asked.
        If DataGridHeaderDocumenti.CurrentRow.Cells("CodiceHeaderOrdine").Value IsNot Convert.DBNull Then
            CodOrdineScelto = DataGridHeaderDocumenti.CurrentRow.Cells("CodiceHeaderOrdine").Value
        Else
            CodOrdineScelto = ""
        End If
        If Not CodOrdineScelto = "" Then
            If MsgBox("Il documento è già associato all'ordine " + CodOrdineScelto + " vuoi continuare ?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
        End If

        Dim ordineInserito As Long
        ' The prompt repeats until the input parses as a whole number; an empty answer ends the
        ' operation.
        Dim strOrdineInserito As String
        Do
            strOrdineInserito = InputBox("Inserisci il codice dell'ordine da associare!",
                                          "Ordine a cui associare", "", 0)
            If strOrdineInserito = "" Then Exit Sub
        Loop Until Long.TryParse(strOrdineInserito, ordineInserito)
        ' The typed number is handed to the order list form, which returns the chosen order's
        ' code; 0 is treated as no choice.
        CodOrdine = frmListaOrdini.avvia(ordineInserito)


        If CodOrdine = 0 Then Exit Sub

        AssociaDocumento_Ordine(CodDocumento, CodOrdine)
        ' When the association failed the grids are not refreshed and no success message is shown.
        If blnAssociazioneFallita Then Exit Sub



        MsgBox(" Il documento è stato associato all'ordine !", MsgBoxStyle.Information)

        aggiornaDatagrid()

    End Sub

    ''' <summary>
    ''' Changes the customer of the selected document and recalculates each line's price for that
    ''' customer, then lists the prices that changed.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If MsgBox("Vuoi davvero cambiare il cliente al documento? " & vbCrLf & "E di conseguenza ricalcolare i prezzi dei suoi movimenti.", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub

        If DataGridHeaderDocumenti.CurrentRow Is Nothing OrElse DataGridHeaderDocumenti.CurrentRow.RowType <> Janus.Windows.GridEX.RowType.Record Then
            MsgBox("Nessun Documento selezionato !", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        Dim frmfiglio As Form
        ' Any open customer window among the MDI children is closed first, so the call below opens
        ' it afresh for the selection.
        For Each frmfiglio In frmMain.MdiChildren
            If frmfiglio.Name = "frmClienti" Then

                frmfiglio.Close()

            End If
        Next

        Dim codcliente As String = frmClienti.avvia(True, True)

        ' An empty code means no customer was chosen, and nothing is changed.
        If codcliente = "" Then Exit Sub
        Dim CodiceDocumento As String = DataGridHeaderDocumenti.CurrentRow.Cells("Codice").Value
        Dim dtrDocumenti As SqlDataReader
        Dim prezzo As Decimal
        Dim messaggio As String
        frmMain.MDBConnection.Open()
        ' For "SC" documents the header's customer is left as it is, but the prices below are
        ' still recalculated for the chosen customer.
        If DataGridHeaderDocumenti.CurrentRow.Cells("TipoDocumento").Value = "SC" Then
        Else
            frmMain.cmdModificaClienteHeaderDocumento.Parameters("@CodiceCliente").Value = codcliente
            frmMain.cmdModificaClienteHeaderDocumento.Parameters("@Codice").Value = CodiceDocumento
            frmMain.cmdModificaClienteHeaderDocumento.ExecuteNonQuery()
        End If


        frmMain.cmdLeggiMovimentiDocumento.Parameters("@CodiceDocumento").Value = CodiceDocumento
        messaggio = "Eventuali prezzi modificati:" & vbCrLf & vbCrLf
        dtrDocumenti = frmMain.cmdLeggiMovimentiDocumento.ExecuteReader
        Do While dtrDocumenti.Read
            ' The new price comes from the price list for this article, the chosen customer and
            ' the line quantity.
            prezzo = caricaPrezzo(dtrDocumenti("CodiceArticolo"), codcliente, dtrDocumenti("Quantita"))
            ' Only lines whose price differs are updated and listed. Example: a line at 2.5000
            ' that now prices at 2.2000 is rewritten and reported as "2.5000 --> 2.2000".
            If prezzo <> dtrDocumenti("Prezzo") Then
                frmMain.cmdModificaPrezzoMovimentoDocumento.Parameters("@Prezzo").Value = prezzo

                frmMain.cmdModificaPrezzoMovimentoDocumento.Parameters("@Codice").Value = dtrDocumenti("Codice")
                frmMain.cmdModificaPrezzoMovimentoDocumento.ExecuteNonQuery()
                messaggio = messaggio & dtrDocumenti("Codice") & " - " & dtrDocumenti("Descrizione") & vbCrLf & dtrDocumenti("Prezzo") & " --> " & prezzo & vbCrLf & vbCrLf

            End If

        Loop
        dtrDocumenti.Close()
        frmMain.MDBConnection.Close()
        aggiornaDatagrid()
        MsgBox(messaggio)
    End Sub
    ''' <summary>
    ''' Wraps frmListino.caricaPrezzo, always passing True; the last argument is a local starting at
    ''' zero whose value after the call is not used here.
    ''' </summary>
    Private Function caricaPrezzo(ByVal CodiceArticolo As Long,
                                  ByVal CodiceCliente As Long,
                                  ByVal decQuantita As Decimal) As Decimal
        Dim decPrezzoUnivoco As Decimal = Nothing
        Return frmListino.caricaPrezzo(CodiceArticolo, CodiceCliente, True, decQuantita, decPrezzoUnivoco)
    End Function

    ''' <summary>
    ''' Exports the checked documents of type "BL" or "RS"; other types are ignored without a
    ''' message.
    ''' </summary>
    Private Sub btnEsporta_Click(sender As Object, e As EventArgs) Handles btnEsporta.Click
        Dim gridExrowRiga As Janus.Windows.GridEX.GridEXRow
        Dim idHeader As Integer
        Dim listaHEadersScontrini = New List(Of Integer)

        If DataGridHeaderDocumenti.GetCheckedRows.Count > 0 Then
            For Each gridExrowRiga In DataGridHeaderDocumenti.GetCheckedRows
                Dim tipoDocumento = gridExrowRiga.Cells("TipoDocumento").Value
                If tipoDocumento = "BL" OrElse tipoDocumento = "RS" Then
                    idHeader = gridExrowRiga.Cells("Codice").Value
                    frmMain.cmdCheckDocumentoTrasferito.Parameters("@Codice").Value = idHeader
                    frmMain.MDBConnection.Open()
                    ' Documents the transfer check reports as already exported are announced and
                    ' left out; the rest are collected in check order.
                    If CBool(frmMain.cmdCheckDocumentoTrasferito.ExecuteScalar()) Then
                        MsgBox("Il documento " & idHeader & " risulta gia esportato! Non verrà incluso nella lista", MsgBoxStyle.Exclamation)
                    Else
                        listaHEadersScontrini.Add(idHeader)
                    End If
                    frmMain.MDBConnection.Close()
                End If
            Next

            ' Called whenever at least one row is checked, even if every checked row was skipped
            ' and the list is empty.
            CommonZalsarex.esportaFileDocumenti(listaHEadersScontrini)

        Else
            MsgBox("Devi spuntare almeno un Documento!", MsgBoxStyle.Information)
        End If
    End Sub

    ''' <summary>
    ''' Merges checked delivery notes into the first checked one, provided all are of type "BL" and
    ''' share the same CodiceGestionale.
    ''' </summary>
    Private Sub btnUnifica_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUnifica.Click
        Dim gridExrowRiga As Janus.Windows.GridEX.GridEXRow
        Dim strcodicenegozio As String = ""
        Dim numeroBolla As Integer = 0
        Dim bolleGiaUnificate As Boolean = False
        Dim primaRiga As Boolean = True
        Dim lstHeadersToUnify As New List(Of Integer)

        For Each gridExrowRiga In DataGridHeaderDocumenti.GetCheckedRows
            If gridExrowRiga.Cells("chk").Value = True Then
                If primaRiga Then
                    primaRiga = False
                    ' The first checked row fixes the reference code (DBNull read as "") and the
                    ' target document number. Example: checked 10 and 12 with code A and type BL
                    ' gives target 10 and list 10, 12.
                    strcodicenegozio = IIf(gridExrowRiga.Cells("CodiceGestionale").Value Is Convert.DBNull, "", gridExrowRiga.Cells("CodiceGestionale").Value)
                    numeroBolla = gridExrowRiga.Cells("Codice").Value
                End If
                ' A row with another code or a type other than "BL" sets the flag, and the whole
                ' merge is refused. Example: adding 15 with code B blocks the merge of 10, 12 and
                ' 15.
                If strcodicenegozio <> IIf(gridExrowRiga.Cells("CodiceGestionale").Value Is Convert.DBNull, "", gridExrowRiga.Cells("CodiceGestionale").Value) _
                Or IIf(gridExrowRiga.Cells("TipoDocumento").Value Is Convert.DBNull, "", gridExrowRiga.Cells("TipoDocumento").Value) <> "BL" Then
                    'non va bene intanto ha già trovato un altro codice negozio
                    bolleGiaUnificate = True
                Else
                    lstHeadersToUnify.Add(gridExrowRiga.Cells("Codice").Value)

                End If

            End If
        Next
        If Not bolleGiaUnificate Then
            ' The target number is still in the list here; AccorpaBolle removes it before moving
            ' lines.
            AccorpaBolle(numeroBolla, lstHeadersToUnify)
        Else
            MsgBox("Attenzione!! Puoi accorpare solo documenti di tipo bolla dello stesso cliente.")
        End If

    End Sub
    ''' <summary>
    ''' Moves the movement lines of each listed header under MainHeader, deletes those headers, then
    ''' marks MainHeader with the note "Accorpata".
    ''' </summary>
    Private Sub AccorpaBolle(ByVal MainHeader As Integer, ByVal Headers As List(Of Integer))
        Dim intquantianno As Integer
        ' Without this removal the target header would have its own lines reassigned to itself and
        ' then be deleted.
        Headers.Remove(MainHeader)
        frmMain.MDBConnection.Open()
        Try
            For Each item As Integer In Headers
                ' Lines are reassigned before their header is deleted, so they are no longer tied
                ' to the header being removed.
                frmMain.cmdModificaHeaderMovimentoDocumento.Parameters("@CodiceHeaderDocumento").Value = MainHeader
                frmMain.cmdModificaHeaderMovimentoDocumento.Parameters("@Codice").Value = item
                intquantianno = frmMain.cmdModificaHeaderMovimentoDocumento.ExecuteNonQuery

                frmMain.cmdCancellaHeaderDocumento.Parameters("@Codice").Value = item
                frmMain.cmdCancellaHeaderDocumento.ExecuteNonQuery()
            Next
            frmMain.cmdModificaNoteHeaderDocumento.Parameters("@Note").Value = "Accorpata"
            frmMain.cmdModificaNoteHeaderDocumento.Parameters("@Codice").Value = MainHeader
            frmMain.cmdModificaNoteHeaderDocumento.ExecuteNonQuery()
            MsgBox("Le bolle sono state accorpate nella bolla n°" & MainHeader)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

        frmMain.MDBConnection.Close()
        aggiornaDatagrid()
    End Sub

    Private Sub DataGridHeaderDocumenti_CurrentCellChanged(sender As Object, e As EventArgs) Handles DataGridHeaderDocumenti.CurrentCellChanged
        If Not DataGridHeaderDocumenti.CurrentRow Is Nothing AndAlso _
           DataGridHeaderDocumenti.CurrentRow.RowType = Janus.Windows.GridEX.RowType.Record Then
            ' Reloads the detail grid only for a record row whose Codice differs from intIDRiga.
            If Not intIDRiga = DataGridHeaderDocumenti.CurrentRow.Cells("Codice").Value Then caricaMovimentiDocumento()
        End If

    End Sub

    Private Sub btnAggiorna_Click(sender As Object, e As EventArgs) Handles btnAggiorna.Click
        Me.Cursor = Cursors.WaitCursor
        ' Any refresh error is discarded so the cursor is always set back to the default.
        Try
            Me.aggiornaDatagrid()
        Catch ex As Exception
        End Try
        Me.Cursor = Cursors.Default

    End Sub
    ''' <summary>
    ''' Pairs an article id with a lot id; built in btnCancella_Click for each deleted line that has
    ''' a matching lot.
    ''' </summary>
    Public Class coppiaArticoloLotto
        Public idArticolo As Integer
        Public idLotto As Integer

        Public Sub New(ByVal newidArticolo As Integer, ByVal newidlotto As Integer)
            idArticolo = newidArticolo
            idLotto = newidlotto
        End Sub
    End Class
End Class
