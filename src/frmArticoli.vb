''' <summary>
''' Lists articles in a Janus GridEX grid, filtered by three category checkboxes, and lets the user
''' search, add, edit, delete and print them. aggiornaDataGrid is the reload path: it runs on load,
''' after a delete attempt that passes the checks, and on the refresh button. Each time it fills a
''' new DataTable through a command and connection held by frmMain, then rebuilds the lookup
''' drop-downs and column layout. The search boxes only set a RowFilter on the DataTable already
''' bound to the grid, so they work on loaded rows and are lost on the next reload. Database steps
''' open the shared frmMain.MDBConnection and close it afterwards, so it is expected closed between
''' calls.
''' </summary>
Public Class frmArticoli

    Private Sub btnEsci_Click(sender As System.Object, e As System.EventArgs)
        Me.Close()
    End Sub

    ''' <summary>
    ''' Runs on every activation, so a window the user restored becomes maximized again whenever the
    ''' form regains focus.
    ''' </summary>
    Private Sub frmArticoli_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        Me.WindowState = FormWindowState.Maximized
    End Sub

    Private Sub frmArticoli_Load(sender As Object, e As System.EventArgs) Handles Me.Load
        ' Mono lays a ToolStripTextBox out 0 pixels wide; the designer's width (100) is its minimum.
        tsCodice.TextBox.MinimumSize = New Size(100, 0)
        tsDescrizione.TextBox.MinimumSize = New Size(100, 0)
        ' Filling at load means the grid shows data before any checkbox is touched.
        Call aggiornaDataGrid()
    End Sub

    ''' <summary>
    ''' Each checked box passes its category number (1, 2 or 3) as a parameter, and each unchecked
    ''' one passes 0. For example, only Semilavorati checked gives 0, 2, 0.
    ''' </summary>
    Sub aggiornaDataGrid()
        Dim tipoFiscale, codifica, categoria, sottoCategoria As Janus.Windows.GridEX.GridEXDropDown
        Dim datiGrid As New DataTable
        Dim adapter As SqlClient.SqlDataAdapter

        ' Supplies the four lookup tables that are bound to the drop-downs below.
        Dim dbZalsarexTableAdapters1 As New dbZalsarexTableAdapters.DesvarTableAdapter

        Dim Categoria1, Categoria2, Categoria3 As Integer

        'categoria
        If chkMateriePrime.Checked = True Then
            Categoria1 = 1
        Else
            Categoria1 = 0
        End If

        If chkSemilavorati.Checked = True Then
            Categoria2 = 2
        Else
            Categoria2 = 0
        End If

        If chkProdottiFiniti.Checked = True Then
            Categoria3 = 3
        Else
            Categoria3 = 0
        End If

        ' With no box checked, the parameters become 1, 2, 3, the same as with all three checked.
        If chkMateriePrime.Checked = False And chkSemilavorati.Checked = False And chkProdottiFiniti.Checked = False Then
            Categoria1 = 1
            Categoria2 = 2
            Categoria3 = 3
        End If

        'eseguire la query di tipo select in base alla categoria
        frmMain.cmdLeggiArticoliPerCategoriaSottocategoria.Parameters("@Categoria1").Value = CInt(Categoria1)
        frmMain.cmdLeggiArticoliPerCategoriaSottocategoria.Parameters("@Categoria2").Value = CInt(Categoria2)
        frmMain.cmdLeggiArticoliPerCategoriaSottocategoria.Parameters("@Categoria3").Value = CInt(Categoria3)
        ' The command belongs to frmMain, so the parameter values set above stay on it after this
        ' method returns.
        adapter = New SqlClient.SqlDataAdapter(frmMain.cmdLeggiArticoliPerCategoriaSottocategoria)

        Try
            ' Opened here and closed in Finally, whether the fill and layout succeed or fail.
            frmMain.MDBConnection.Open()
            adapter.Fill(datiGrid)
            DataGridArticoli.DataSource = datiGrid
            ' Regenerates the grid columns from the new table, which is why every column setting
            ' below is reapplied on each reload.
            DataGridArticoli.RetrieveStructure()

            ' Each lookup column shows Descrizione while the cell holds Codice. CompareTarget Text
            ' makes filtering and comparison use the shown description rather than the code.
            tipoFiscale = DataGridArticoli.DropDowns.Add("TipoFiscale")
            tipoFiscale.SetDataBinding(dbZalsarexTableAdapters1.GetTipoFiscale, "")
            tipoFiscale.DisplayMember = "Descrizione"
            tipoFiscale.ValueMember = "Codice"
            DataGridArticoli.RootTable.Columns("TipoFiscale").DropDown = DataGridArticoli.DropDowns("TipoFiscale")
            DataGridArticoli.RootTable.Columns("TipoFiscale").FilterEditType = Janus.Windows.GridEX.FilterEditType.DropDownList
            DataGridArticoli.RootTable.Columns("TipoFiscale").CompareTarget = Janus.Windows.GridEX.ColumnCompareTarget.Text


            codifica = DataGridArticoli.DropDowns.Add("Codifica")
            codifica.SetDataBinding(dbZalsarexTableAdapters1.GetCodificaArticolo, "")
            codifica.DisplayMember = "Descrizione"
            codifica.ValueMember = "Codice"
            DataGridArticoli.RootTable.Columns("Codifica").DropDown = DataGridArticoli.DropDowns("Codifica")
            DataGridArticoli.RootTable.Columns("Codifica").FilterEditType = Janus.Windows.GridEX.FilterEditType.DropDownList
            DataGridArticoli.RootTable.Columns("Codifica").CompareTarget = Janus.Windows.GridEX.ColumnCompareTarget.Text


            categoria = DataGridArticoli.DropDowns.Add("Categoria")
            categoria.SetDataBinding(dbZalsarexTableAdapters1.GetCategoriaArticolo, "")
            categoria.DisplayMember = "Descrizione"
            categoria.ValueMember = "Codice"
            DataGridArticoli.RootTable.Columns("Categoria").DropDown = DataGridArticoli.DropDowns("Categoria")
            DataGridArticoli.RootTable.Columns("Categoria").FilterEditType = Janus.Windows.GridEX.FilterEditType.DropDownList
            DataGridArticoli.RootTable.Columns("Categoria").CompareTarget = Janus.Windows.GridEX.ColumnCompareTarget.Text


            sottoCategoria = DataGridArticoli.DropDowns.Add("SottoCategoria")
            sottoCategoria.SetDataBinding(dbZalsarexTableAdapters1.GetSottoCategoriaArticolo, "")
            sottoCategoria.DisplayMember = "Descrizione"
            sottoCategoria.ValueMember = "Codice"
            DataGridArticoli.RootTable.Columns("SottoCategoria").DropDown = DataGridArticoli.DropDowns("SottoCategoria")
            DataGridArticoli.RootTable.Columns("SottoCategoria").FilterEditType = Janus.Windows.GridEX.FilterEditType.DropDownList
            DataGridArticoli.RootTable.Columns("SottoCategoria").CompareTarget = Janus.Windows.GridEX.ColumnCompareTarget.Text


            ' QtaMinima shows three decimals and Volume four, both right-aligned with group
            ' separators. For example, 1234.5 appears as 1,234.500 in QtaMinima under a culture
            ' using comma grouping.
            DataGridArticoli.RootTable.Columns("QtaMinima").FormatString = "#,##0.000"
            DataGridArticoli.RootTable.Columns("QtaMinima").TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
            DataGridArticoli.RootTable.Columns("Volume").FormatString = "#,##0.0000"
            DataGridArticoli.RootTable.Columns("Volume").TextAlignment = Janus.Windows.GridEX.TextAlignment.Far

            'ORDINAMENTO DELLE COLONNE IN MODO TALE DA MOSTRARE PER PRIME LE COLONNE PIU USATE
            DataGridArticoli.RootTable.Columns("CodiceGestionale").Position = 0
            DataGridArticoli.RootTable.Columns("Descrizione").Position = 1
            DataGridArticoli.RootTable.Columns("Prezzo").Position = 2
            DataGridArticoli.RootTable.Columns("Iva").Position = 3
            DataGridArticoli.AutoSizeColumns()

            ' Hidden but kept in the table, because btnCancella reads the selected article's key
            ' from this column.
            DataGridArticoli.RootTable.Columns("Codice").Visible = False

        Catch ex As Exception
            MsgBox("Errore nel caricamento dei dati.")
            frmMain.logger.Error("Errore nel caricamento dei dati.", ex)
        Finally
            frmMain.MDBConnection.Close()
        End Try

    End Sub

    Private Sub btnNuovo_Click(sender As System.Object, e As System.EventArgs) Handles btnNuovo.Click
        ' Inserimento Articoli
        frmAddArticolo.ShowDialog()
    End Sub

    ''' <summary>
    ''' Reads the key of the current row, then refuses to delete if any order or document references
    ''' it. Otherwise it asks for confirmation, deletes and reloads. Returns early with a message
    ''' when no row is selected.
    ''' </summary>
    Private Sub btnCancella_Click(sender As System.Object, e As System.EventArgs) Handles btnCancella.Click
        Dim codiceArticolo, numeroOrdini, numeroDocumenti As Long

        If DataGridArticoli.CurrentRow Is Nothing Then
            MsgBox("Devi selezionare un Articolo!", MsgBoxStyle.Information)
            Return
        End If
        codiceArticolo = DataGridArticoli.CurrentRow.Cells("Codice").Value

        frmMain.MDBConnection.Open()
        Try
        frmMain.cmdNumeroOrdiniAssociati.Parameters("@CodiceArticolo").Value = codiceArticolo
        ' The scalar count is converted to Long, and any non-zero value blocks deletion before the
        ' document check runs.
        numeroOrdini = frmMain.cmdNumeroOrdiniAssociati.ExecuteScalar()
        If numeroOrdini <> 0 Then
            MsgBox("L'articolo ha ordini associati, non si può cancellare", MsgBoxStyle.Exclamation)
            frmMain.MDBConnection.Close()
            Return
        End If

        frmMain.cmdNumeroDocumentiAssociati.Parameters("@CodiceArticolo").Value = codiceArticolo
        numeroDocumenti = frmMain.cmdNumeroDocumentiAssociati.ExecuteScalar()
        If numeroDocumenti <> 0 Then
            MsgBox("L'articolo ha documenti associati, non si può cancellare", MsgBoxStyle.Exclamation)
            frmMain.MDBConnection.Close()
            Return
        End If

        Finally
        frmMain.MDBConnection.Close()
        End Try

        ' Reached only when both counts are zero. If the delete throws, its message is shown and
        ' the grid is still reloaded.
        If MsgBox("Vuoi davvero eliminare l'articolo?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            frmMain.MDBConnection.Open()
            frmMain.cmdCancellaArticoli.Parameters("@Codice").Value = codiceArticolo
            Try
                frmMain.cmdCancellaArticoli.ExecuteNonQuery()
            Catch ex As Exception
                MsgBox(ex.Message)
                frmMain.MDBConnection.Close()
            End Try
            frmMain.MDBConnection.Close()
        End If
        ' Runs whether the user confirmed or declined, so the grid always reflects the database
        ' after this point.
        Call aggiornaDataGrid()
    End Sub

    Private Sub btnModifica_Click(sender As System.Object, e As System.EventArgs) Handles btnModifica.Click
        ' MODIFICA ARTICOLI 
        frmModificaArticolo.ShowDialog()
    End Sub

    Private Sub btnAnnulla_Click(sender As System.Object, e As System.EventArgs) Handles btnAnnulla.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Enter filters the bound DataTable's default view to rows whose CodiceGestionale contains the
    ''' typed text. Single quotes are doubled so the text stays inside the filter literal: O'K
    ''' becomes 'O''K'.
    ''' </summary>
    Private Sub tsCodice_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles tsCodice.KeyPress
        If (e.KeyChar = vbCr) Then
            Dim dtArticoli As DataTable = DataGridArticoli.DataSource
            dtArticoli.DefaultView.ApplyDefaultSort = False
            dtArticoli.DefaultView.RowFilter = "CodiceGestionale LIKE '*" & Replace(tsCodice.Text, "'", "''") & "*'"
        End If
    End Sub

    ''' <summary>
    ''' Works the same way on Descrizione. Both searches set the same RowFilter, so each one
    ''' replaces the other instead of combining with it.
    ''' </summary>
    Private Sub tsDescrizione_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles tsDescrizione.KeyPress
        If (e.KeyChar = vbCr) Then
            Dim dtArticoli As DataTable = DataGridArticoli.DataSource
            dtArticoli.DefaultView.ApplyDefaultSort = False
            dtArticoli.DefaultView.RowFilter = "Descrizione LIKE '*" & Replace(tsDescrizione.Text, "'", "''") & "*'"
        End If
    End Sub

    Private Sub TTStampaArticoli_Click(sender As System.Object, e As System.EventArgs) Handles TTStampaArticoli.Click
        ' Stampe Articoli 
        Stampa = Nothing
        Stampa.avvia(0, "AR")
    End Sub


    ''' <summary>
    ''' Reloads with the current checkbox state. Binding a new DataTable also drops any search
    ''' filter.
    ''' </summary>
    Private Sub btnAggiorna_Click(sender As System.Object, e As System.EventArgs) Handles btnAggiorna.Click
        Call aggiornaDataGrid()
    End Sub
End Class
