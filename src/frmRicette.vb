' Shows a master grid of recipes and, below it, a grid of detail lines for the selected recipe,
' with buttons to create, edit, delete and print recipes. Every read and delete goes through the
' connection and prepared commands held on frmMain, so each routine opens that shared connection
' and closes it again when done. aggiornaDatagrid reloads the master grid and then calls
' caricaDettaglioRicetta. caricaDettaglioRicetta runs whenever the master list is reloaded and
' when the current cell moves to a different record. Creating or editing hands off to
' frmRicetta.avvia, and the master grid is rebuilt after that call returns.
Imports Janus.Windows.GridEX

Public Class frmRicette
    Dim intIDRiga As Long

    Private Sub frmRicette_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' Runs on every activation, not just the first, so the form is maximized again each time
        ' it regains focus.
        Me.WindowState = FormWindowState.Maximized
    End Sub

    Private Sub frmRicette_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Starts at -1 before the first load so that the comparison in the CurrentCellChanged
        ' handler treats the first selected record as new.
        intIDRiga = -1
        aggiornaDatagrid()
    End Sub

    Private Sub btnNuovo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNuovo.Click
        Dim frm As New frmRicetta
        ' -1 is the ID passed for a new recipe, while btnModifica_Click passes the selected row's
        ' ID.
        frm.avvia(-1)
        aggiornaDatagrid()
    End Sub

    Public Sub aggiornaDatagrid()

        Dim dbAdapter As New dbZalsarexTableAdapters.DesvarTableAdapter
        Dim itm As Janus.Windows.GridEX.GridEXDropDown

        Try

            'Apro il Database
            frmMain.MDBConnection.Open()

            'Leggo i Dati
            Dim dataAdapter As New SqlClient.SqlDataAdapter(frmMain.cmdLeggiRicettaPerGriglia)
            Dim table As New DataTable
            dataAdapter.Fill(table)

            grdRicetta.DataSource = table
            grdRicetta.RetrieveStructure()
            ' ID and Codice are hidden but stay in the row cells, where the delete, edit and print
            ' handlers read them.
            grdRicetta.RootTable.Columns("ID").Visible = False
            grdRicetta.RootTable.Columns("Codice").Visible = False

            itm = grdRicetta.DropDowns.Add("Tipologia")
            itm.SetDataBinding(dbAdapter.GetTipologiaRicetta, "")
            itm.DisplayMember = "Descrizione"
            itm.ValueMember = "Codice"
            ' The column now shows the dropdown's Descrizione text while the cell still holds the
            ' Codice value.
            grdRicetta.RootTable.Columns("Tipologia").DropDown = grdRicetta.DropDowns("Tipologia")
            grdRicetta.RootTable.Columns("Tipologia").FilterEditType = FilterEditType.DropDownList
            ' Comparing on Value makes filters and sorting work on the stored code rather than on
            ' the displayed description.
            grdRicetta.RootTable.Columns("Tipologia").CompareTarget = ColumnCompareTarget.Value

            itm = grdRicetta.DropDowns.Add("CategoriaArticolo")
            itm.SetDataBinding(dbAdapter.GetCategoriaArticolo, "")
            itm.DisplayMember = "Descrizione"
            itm.ValueMember = "Codice"
            grdRicetta.RootTable.Columns("Categoria").DropDown = grdRicetta.DropDowns("CategoriaArticolo")
            grdRicetta.RootTable.Columns("Categoria").FilterEditType = FilterEditType.DropDownList
            grdRicetta.RootTable.Columns("Categoria").CompareTarget = ColumnCompareTarget.Value

            grdRicetta.RootTable.Columns("Stato").FilterEditType = FilterEditType.DropDownList
            ' A value such as 5 March 2024 at 14:07 is shown as 05/03/2024 14:07.
            grdRicetta.RootTable.Columns("UltimaModifica").FormatString = "dd/MM/yyyy HH:mm"

            grdRicetta.AutoSizeColumns()

        Catch ex As Exception
            MsgBox("Errore nel carico delle ricette:" & vbCrLf & ex.Message, vbCritical)
        Finally
            Try
                frmMain.MDBConnection.Close()
            Catch ex As Exception
            End Try
        End Try

        ' Called after the Finally block has closed the connection, so caricaDettaglioRicetta
        ' finds it closed and opens it itself.
        caricaDettaglioRicetta()

    End Sub

    Private Sub caricaDettaglioRicetta()
        ' An empty grid or a non-record row such as a group header leaves nothing to show, so the
        ' detail grid is cleared.
        If grdRicetta.CurrentRow Is Nothing OrElse grdRicetta.CurrentRow.RowType <> RowType.Record Then
            grdDettaglio.DataSource = Nothing
            Exit Sub
        End If

        Dim lngIDRicetta As Long = grdRicetta.CurrentRow.Cells("ID").Value
        Dim aperto As Boolean

        Try

            'Apro la connessione se non aperta
            aperto = False
            ' aperto records whether a caller already held the connection open; the Finally block
            ' closes it only when this routine opened it, leaving the caller's connection intact.
            If frmMain.MDBConnection.State <> ConnectionState.Open Then
                frmMain.MDBConnection.Open()
            Else
                aperto = True
            End If

            'Aggiorno i parametri
            frmMain.cmdLeggiRicettaDettaglioPerGriglia.Parameters("@IDRicetta").Value = CInt(lngIDRicetta)

            'Leggo i Dati
            Dim dataAdapter As New SqlClient.SqlDataAdapter(frmMain.cmdLeggiRicettaDettaglioPerGriglia)
            Dim table As New DataTable
            dataAdapter.Fill(table)

            grdDettaglio.DataSource = table
            grdDettaglio.RetrieveStructure()
            grdDettaglio.RootTable.Columns("ID").Visible = False

            grdDettaglio.AutoSizeColumns()

            ' With this format a quantity of 1234.5 is displayed with four decimals, as 1,234.5000
            ' under a culture using comma thousands separators.
            grdDettaglio.RootTable.Columns("Quantita").FormatString = "#,##0.0000"
            grdDettaglio.RootTable.Columns("Quantita").TextAlignment = TextAlignment.Far

        Catch ex As Exception
            MsgBox("Errore nel carico del dettaglio della ricetta selezionata:" & vbCrLf & ex.Message, vbCritical)
        Finally
            If Not aperto Then
                frmMain.MDBConnection.Close()
            End If
        End Try

    End Sub

    Private Sub btnStampa_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStampa.Click
        Me.Cursor = Cursors.WaitCursor

        If grdRicetta.CurrentRow Is Nothing OrElse grdRicetta.CurrentRow.RowType <> RowType.Record Then
            MsgBox("Nessun Documento selezionato !", vbExclamation)
            Exit Sub
        End If

        Dim lngRicetta As Long
        ' Printing uses the Codice column, while delete and edit use the ID column.
        lngRicetta = grdRicetta.CurrentRow.Cells("Codice").Value

        ' "BL" and "RS" are passed through unchanged; any other value, including an empty one,
        ' falls to the last branch and prints as "SC".
        If grdRicetta.CurrentRow.Cells("TipoDocumento").Value = "BL" Then
            Stampa = Nothing
            Stampa.avvia(lngRicetta, "BL")
        ElseIf grdRicetta.CurrentRow.Cells("TipoDocumento").Value = "RS" Then
            Stampa = Nothing
            Stampa.avvia(lngRicetta, "RS")
        Else
            Stampa = Nothing
            Stampa.avvia(lngRicetta, "SC")
        End If

        Me.Cursor = Cursors.Default
    End Sub

    Private Sub btnCancella_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancella.Click
        If grdRicetta.CurrentRow Is Nothing OrElse grdRicetta.CurrentRow.RowType <> RowType.Record Then
            MsgBox("Devi selezionare un Documento!", vbInformation)
            Exit Sub
        End If

        Dim lngIDDocumento As Long
        lngIDDocumento = grdRicetta.CurrentRow.Cells("ID").Value

        ' Nothing is deleted unless the user answers Yes.
        If MsgBox("Vuoi davvero eliminare il Documento?" & vbCrLf & "In questo modo elimini in modo definitivo la bolla o lo scontrino fatto!", MsgBoxStyle.YesNo, "ATTENZIONE!") = MsgBoxResult.Yes Then

            Try

                'Apro il Database
                frmMain.MDBConnection.Open()

                ' The detail lines and the recipe are deleted in one ReadCommitted transaction, so
                ' either both deletions are committed or neither is.
                frmMain.TransactionReadCommitted = frmMain.MDBConnection.BeginTransaction(IsolationLevel.ReadCommitted)
                ' SqlClient refuses to execute a command on a connection with a pending local
                ' transaction unless the command's Transaction property is set, so both commands
                ' are enlisted before running.
                frmMain.cmdEliminaRicettaTuttiiDettagli.Transaction = frmMain.TransactionReadCommitted
                frmMain.cmdEliminaRicetta.Transaction = frmMain.TransactionReadCommitted

                'Aggiorno i parametri
                frmMain.cmdEliminaRicettaTuttiiDettagli.Parameters("@IDRicetta").Value = lngIDDocumento
                ' Both commands take the same recipe ID.
                frmMain.cmdEliminaRicetta.Parameters("@IDRicetta").Value = lngIDDocumento

                'Eseguo
                frmMain.cmdEliminaRicettaTuttiiDettagli.ExecuteNonQuery()
                frmMain.cmdEliminaRicetta.ExecuteNonQuery()
                frmMain.TransactionReadCommitted.Commit()

            Catch ex As Exception
                ' Rollback can itself throw, for example when the failure broke the connection. It
                ' is wrapped so that the Finally block still closes the connection.
                Try
                    frmMain.TransactionReadCommitted.Rollback()
                Catch
                End Try
                MsgBox("Errore nella Cancellazione della ricetta" & vbCrLf & ex.Message, vbExclamation, "Errore")
            Finally
                Try
                    frmMain.MDBConnection.Close()
                Catch ex As Exception
                End Try
            End Try

        End If

        ' The grid is reloaded whether the user confirmed or declined, and whether the deletion
        ' succeeded or failed.
        aggiornaDatagrid()
    End Sub

    Private Sub btnModifica_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnModifica.Click
        ' With no record selected, the click is ignored silently, unlike delete and print, which
        ' show a message.
        If grdRicetta.CurrentRow Is Nothing OrElse grdRicetta.CurrentRow.RowType <> RowType.Record Then
            Exit Sub
        End If

        Dim lngRicetta As Long
        lngRicetta = grdRicetta.CurrentRow.Cells("ID").Value
        Dim frm As New frmRicetta()
        ' The Long ID is narrowed to Integer for frmRicetta.avvia; after that call returns the
        ' list is reloaded to show the changes.
        frm.avvia(CInt(lngRicetta))
        aggiornaDatagrid()
    End Sub

    Private Sub btnAnnulla_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAnnulla.Click
        Me.Close()
    End Sub

    Private Sub DataGridHeaderDocumenti_CurrentCellChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdRicetta.CurrentCellChanged
        If grdRicetta.CurrentRow Is Nothing OrElse grdRicetta.CurrentRow.RowType <> RowType.Record Then
            Exit Sub
        End If

        ' The detail grid is reloaded only when the current record's ID differs from intIDRiga, so
        ' moving between cells of the same ID does not query again.
        If intIDRiga <> CLng(grdRicetta.CurrentRow.Cells("id").Value) Then
            caricaDettaglioRicetta()
        End If

    End Sub

    Private Sub grdRicetta_FormattingRow(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.RowLoadEventArgs) Handles grdRicetta.FormattingRow
    End Sub
End Class
