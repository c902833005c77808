''' <summary>
''' A form that creates a new article record. On load it binds the lookup combo boxes to queries
''' from the Desvar table adapter, takes a new progressive code from frmMain, shows it and resets
''' the input fields. On confirm it fills frmMain's shared insert command from the fields. It then
''' runs that insert and two price-list commands with the same code in one ReadCommitted transaction
''' on frmMain's shared connection. After commit it refreshes the grid on frmArticoli and closes.
''' Choosing a category reloads the sub-category list with a pattern built from that category.
''' </summary>
Public Class frmAddArticolo

    ''' <summary>
    ''' Holds the code obtained at load and shown in txtCodice; the save reads txtCodice.Text, not
    ''' this field.
    ''' </summary>
    Public NuovoCodice

    Private Sub frmAddArticolo_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        ' Activated fires each time the form regains focus, so the cursor always returns to the
        ' management code box.
        txtCodiceGestionale.Focus()
    End Sub

    Private Sub frmAddArticolo_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Carico le combo
        Dim ta_Desvar As New dbZalsarexTableAdapters.DesvarTableAdapter()

        ' Each combo is bound to its own adapter query; the sub-category list starts unfiltered
        ' until a category is chosen.
        Me.cmbTipoFiscale.DataSource = ta_Desvar.GetTipoFiscale()
        Me.cmbTipoConfezionamento.DataSource = ta_Desvar.GetTipoConfezionamento()
        Me.cmbCodifica.DataSource = ta_Desvar.GetCodificaArticolo()
        Me.cmbCategoria.DataSource = ta_Desvar.GetCategoriaArticolo()
        Me.cmbSottoCategoria.DataSource = ta_Desvar.GetSottoCategoriaArticolo()

        ' The progressive is requested on every load, so it is requested even when the user later
        ' cancels.
        NuovoCodice = frmMain.assegnaProgressivo("CodiceArticolo")

        ' Assegno un nuovo codice
        txtCodice.Text = NuovoCodice
        ' Runs after the combos are bound, so the selection a bound combo takes by default is
        ' cleared here.
        pulisciCampi()

    End Sub

    Private Sub pulisciCampi()

        txtCodiceGestionale.Text = ""
        txtDescrizione.Text = ""
        txtNote.Text = ""
        txtUbicazione.Text = ""
        txtPrezzo.Text = ""
        txtIVA.Text = ""
        txtUnitaMisura.Text = ""
        txtPeso.Text = ""
        txtPezziXCollo.Text = ""
        txtUnitaMisura2.Text = ""
        txtqtaXConf.Text = ""
        ' A cleared selection leaves SelectedValue as Nothing, which the confirm handler turns
        ' into an empty string.
        cmbTipoFiscale.SelectedItem = Nothing
        cmbCategoria.SelectedItem = Nothing
        cmbCodifica.SelectedItem = Nothing
        ' Volume starts at 0 rather than empty, so CDec in the save succeeds when the user leaves
        ' it untouched.
        txtQtaMinima.Text = 0
        cmbStatoExport.SelectedValue = 0
        cmbTipoConfezionamento.SelectedValue = 0
        txtVolume.Text = 0

        chkUsaListinoAggiuntivo.Checked = False
    End Sub

    Private Sub btnConferma_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnConferma.Click


        ' Sostituisco i punti
        txtPrezzo.Text = Replace(txtPrezzo.Text, ".", ",")
        txtPeso.Text = Replace(txtPeso.Text, ".", ",")
        txtqtaXConf.Text = Replace(txtqtaXConf.Text, ".", ",")

        ' The connection belongs to frmMain; this handler closes it on both the success and the
        ' failure path.
        frmMain.MDBConnection.Open()

        ' Preparo parametri comando query
        frmMain.cmdInserisciArticoli.Parameters("@Codice").Value = txtCodice.Text
        frmMain.cmdInserisciArticoli.Parameters("@CodiceGestionale").Value = txtCodiceGestionale.Text
        frmMain.cmdInserisciArticoli.Parameters("@Descrizione").Value = txtDescrizione.Text
        frmMain.cmdInserisciArticoli.Parameters("@Note").Value = txtNote.Text
        frmMain.cmdInserisciArticoli.Parameters("@Ubicazione").Value = txtUbicazione.Text
        Replace(txtPrezzo.Text, ".", ",")
        frmMain.cmdInserisciArticoli.Parameters("@Prezzo").Value = txtPrezzo.Text
        frmMain.cmdInserisciArticoli.Parameters("@IVA").Value = txtIVA.Text
        frmMain.cmdInserisciArticoli.Parameters("@UnitaMisura").Value = txtUnitaMisura.Text
        Replace(txtPeso.Text, ".", ",")
        frmMain.cmdInserisciArticoli.Parameters("@Peso").Value = txtPeso.Text
        frmMain.cmdInserisciArticoli.Parameters("@PezziXCollo").Value = txtPezziXCollo.Text
        frmMain.cmdInserisciArticoli.Parameters("@UnitaMisura2").Value = txtUnitaMisura2.Text
        frmMain.cmdInserisciArticoli.Parameters("@QtaXConf").Value = txtqtaXConf.Text
        frmMain.cmdInserisciArticoli.Parameters("@QtaMinima").Value = txtQtaMinima.Text

        If cmbCodifica.SelectedValue Is Nothing Then
            frmMain.cmdInserisciArticoli.Parameters("@Codifica").Value = ""
        Else
            frmMain.cmdInserisciArticoli.Parameters("@Codifica").Value = CType(cmbCodifica.SelectedValue, String)
        End If

        ' With no selection the packaging value goes to @Surgelato as 0 instead of an empty
        ' string.
        If cmbTipoConfezionamento.SelectedValue Is Nothing Then
            frmMain.cmdInserisciArticoli.Parameters("@Surgelato").Value = 0
        Else
            frmMain.cmdInserisciArticoli.Parameters("@Surgelato").Value = CType(cmbTipoConfezionamento.SelectedValue, Integer)
        End If


        If cmbTipoFiscale.SelectedValue Is Nothing Then
            frmMain.cmdInserisciArticoli.Parameters("@TipoFiscale").Value = ""
        Else
            frmMain.cmdInserisciArticoli.Parameters("@TipoFiscale").Value = CType(cmbTipoFiscale.SelectedValue, String)
        End If

        If cmbCategoria.SelectedValue Is Nothing Then
            frmMain.cmdInserisciArticoli.Parameters("@Categoria").Value = ""
        Else
            frmMain.cmdInserisciArticoli.Parameters("@Categoria").Value = CType(cmbCategoria.SelectedValue, String)
        End If

        If cmbSottoCategoria.SelectedValue Is Nothing Then
            frmMain.cmdInserisciArticoli.Parameters("@SottoCategoria").Value = ""
        Else
            frmMain.cmdInserisciArticoli.Parameters("@SottoCategoria").Value = CType(cmbSottoCategoria.SelectedValue, String)
        End If

        ' The export value is passed as selected, with no Nothing check.
        frmMain.cmdInserisciArticoli.Parameters("@Export").Value = cmbStatoExport.SelectedValue

        If chkUsaListinoAggiuntivo.Checked Then
            frmMain.cmdInserisciArticoli.Parameters("@UsaListinoAutomatico").Value = 1
        Else
            frmMain.cmdInserisciArticoli.Parameters("@UsaListinoAutomatico").Value = 0
        End If


        ' Eseguo comando

        Try

            ' Converting inside the Try means a volume such as "abc" throws before
            ' BeginTransaction and is reported through the same message box.
            frmMain.cmdInserisciArticoli.Parameters("@Volume").Value = CDec(txtVolume.Text)

            ' All three commands must carry the transaction, because a command run on a connection
            ' with an open transaction must be enlisted in it.
            frmMain.TransactionReadCommitted = frmMain.MDBConnection.BeginTransaction(IsolationLevel.ReadCommitted)
            frmMain.cmdInserisciArticoli.Transaction = frmMain.TransactionReadCommitted
            frmMain.cmdCreaListinoBase.Transaction = frmMain.TransactionReadCommitted
            frmMain.cmdSistemaListinoBase.Transaction = frmMain.TransactionReadCommitted

            ' The article row is inserted first, then both price-list commands run with the same
            ' code. A failure in any command rolls back the rows already written.
            frmMain.cmdInserisciArticoli.ExecuteNonQuery()

            ' Both price-list commands use txtCodice.Text, the same value inserted as @Codice.
            frmMain.cmdCreaListinoBase.Parameters("@Codice").Value = txtCodice.Text
            frmMain.cmdCreaListinoBase.ExecuteNonQuery()

            frmMain.cmdSistemaListinoBase.Parameters("@CodiceArticolo").Value = txtCodice.Text
            frmMain.cmdSistemaListinoBase.ExecuteNonQuery()

            frmMain.TransactionReadCommitted.Commit()

        Catch ex As Exception

            ' A failure before BeginTransaction leaves no transaction of this save to roll back.
            Try
                frmMain.TransactionReadCommitted.Rollback()
            Catch
            End Try

            MsgBox("Modifica i campi: alcuni non sono corretti: " + ex.Message)
            frmMain.MDBConnection.Close()
            ' Leaving here keeps the form open so the user can correct the fields and confirm
            ' again.
            Exit Sub

        End Try

        frmMain.MDBConnection.Close()

        ' The grid is refreshed only after the commit and the close, so it shows the new article.
        frmArticoli.aggiornaDataGrid()


        ' Chiudo
        Me.Close()


    End Sub

    Private Sub btnAnnulla_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAnnulla.Click
        Me.Close()
    End Sub

    Private Sub cmbCategoria_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbCategoria.SelectedValueChanged

        Dim ta_Desvar As New dbZalsarexTableAdapters.DesvarTableAdapter()

        ' SelectedIndex is -1 when the selection is cleared, as in pulisciCampi, and then the list
        ' is left as is.
        If cmbCategoria.SelectedIndex >= 0 Then
            ' A % is appended to the category value, so category AB becomes the pattern AB%.
            Me.cmbSottoCategoria.DataSource = ta_Desvar.GetSottoCategoriaArticoloByCategoria(CStr(cmbCategoria.SelectedValue) + "%")
            ' The sub-category is left unselected, so the save sends an empty string unless the
            ' user picks one.
            cmbSottoCategoria.SelectedItem = Nothing
        End If


    End Sub
    ''' <summary>
    ''' Index changes need no handling; the sub-category reload happens in the SelectedValueChanged
    ''' handler.
    ''' </summary>
    Private Sub cmbCategoria_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbCategoria.SelectedIndexChanged

    End Sub
End Class
