''' <summary>
''' Edits one article: the form loads the article selected in the frmArticoli grid into its fields
''' and, on confirmation, writes them back and realigns its price lists. Loading fills the lookup
''' combos from the Desvar adapter, then reads the article with the shared frmMain.cmdLeggiArticolo
''' command over frmMain.MDBConnection. Saving fills frmMain.cmdModificaArticolo and then runs three
''' price-list commands on the same open connection. The form needs a current row in
''' frmArticoli.DataGridArticoli when it loads, and it refreshes that grid after a successful save.
''' Choosing a category reloads the subcategory combo with only matching entries.
''' </summary>
Public Class frmModificaArticolo

    Private Sub frmModificaArticolo_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' Runs on every activation, so focus returns to the management code each time the form is
        ' brought forward.
        txtCodiceGestionale.Focus()
    End Sub

    Private Sub frmModificaArticolo_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load


        Dim Codice As Long
        Dim drTestata1 As SqlClient.SqlDataReader = Nothing
        Try
            '-- così gestisco la combobox del tipo fiscale
            Dim daDesvar As New dbZalsarexTableAdapters.DesvarTableAdapter
            ' The combo sources are set before the article is read, so the SelectedValue
            ' assignments below can find matching items.
            cmbTipoFiscale.DataSource = daDesvar.GetTipoFiscale
            cmbTipoConfezionamento.DataSource = daDesvar.GetTipoConfezionamento
            cmbCodifica.DataSource = daDesvar.GetCodificaArticolo
            cmbCategoria.DataSource = daDesvar.GetCategoriaArticolo
            cmbSottoCategoria.DataSource = daDesvar.GetSottoCategoriaArticolo

            ' Without a selected row the form closes at once, and the Finally block still runs its
            ' cleanup.
            If frmArticoli.DataGridArticoli.CurrentRow Is Nothing Then
                MsgBox("Devi selezionare un Articolo!", MsgBoxStyle.Information)
                Me.Close()
                Exit Sub
            End If
            ' The key comes from the grid's "Codice" cell and is implicitly converted to Long.
            Codice = frmArticoli.DataGridArticoli.CurrentRow.Cells("Codice").Value

            ' The connection is shared through frmMain and is closed in the Finally block, whether
            ' or not the read succeeds.
            frmMain.MDBConnection.Open()
            frmMain.cmdLeggiArticolo.Parameters("@Codice").Value = Codice
            drTestata1 = frmMain.cmdLeggiArticolo.ExecuteReader
            ' If no row matches the code, the fields stay empty and no message is shown.
            If drTestata1.Read Then
                txtCodice.Text = drTestata1("Codice")
                txtCodiceGestionale.Text = drTestata1("CodiceGestionale")
                txtDescrizione.Text = drTestata1("Descrizione")
                txtnote.Text = drTestata1("Note")
                ' Nullable columns are tested against DBNull first, because converting DBNull to
                ' text throws. Columns read without this test, such as Descrizione or Note, fall
                ' into the Catch below if they are null.
                If drTestata1("Ubicazione") Is System.Convert.DBNull Then
                    txtUbicazione.Text = ""
                Else
                    txtUbicazione.Text = drTestata1("Ubicazione")
                End If
                txtPrezzo.Text = drTestata1("Prezzo")
                txtIVA.Text = drTestata1("IVA")
                txtUnitaMisura.Text = drTestata1("UnitaMisura")
                txtPeso.Text = drTestata1("Peso")
                If drTestata1("PezziXCollo") Is System.Convert.DBNull Then
                    txtPezziXCollo.Text = ""
                Else
                    txtPezziXCollo.Text = drTestata1("PezziXCollo")
                End If
                If drTestata1("UnitaMisura2") Is System.Convert.DBNull Then
                    txtUnitaMisura2.Text = ""
                Else
                    txtUnitaMisura2.Text = drTestata1("UnitaMisura2")
                End If
                If drTestata1("QtaXConf") Is System.Convert.DBNull Then
                    txtqtaXConf.Text = ""
                Else
                    txtqtaXConf.Text = drTestata1("QtaXConf")
                End If
                cmbTipoFiscale.SelectedValue = drTestata1("TipoFiscale")
                cmbTipoConfezionamento.SelectedValue = drTestata1("Surgelato")

                If drTestata1("Volume") Is System.Convert.DBNull Then
                    ' A missing volume is shown as 0, so the CDec conversion at save time gets a
                    ' number instead of an empty field.
                    txtVolume.Text = 0
                Else
                    txtVolume.Text = drTestata1("Volume")
                End If


                ' Setting the category raises SelectedValueChanged, which reloads the subcategory
                ' list. The subcategory is therefore assigned only after this line.
                cmbCategoria.SelectedValue = drTestata1("Categoria")
                If drTestata1("QtaMinima") Is System.Convert.DBNull Then
                    txtQtaMinima.Text = 0
                Else
                    txtQtaMinima.Text = drTestata1("QtaMinima")
                End If

                If drTestata1("SottoCategoria") Is System.Convert.DBNull Then
                    cmbSottoCategoria.SelectedValue = Nothing
                Else
                    cmbSottoCategoria.SelectedValue = drTestata1("SottoCategoria")
                End If
                If drTestata1("Codifica") Is System.Convert.DBNull Then
                    cmbCodifica.SelectedValue = Nothing
                Else
                    cmbCodifica.SelectedValue = drTestata1("Codifica")
                End If
                If drTestata1("Export") Is System.Convert.DBNull Then
                    ' A null Export value maps to state 0.
                    cmbStatoExport.SelectedValue = 0
                Else
                    cmbStatoExport.SelectedValue = CInt(drTestata1("Export"))
                End If
                If drTestata1("UsaListinoAutomatico") Is System.Convert.DBNull Then
                    chkUsaListinoAggiuntivo.Checked = False
                Else
                    ' Any nonzero value counts as enabled, so 2 checks the box just as 1 does.
                    If CInt(drTestata1("UsaListinoAutomatico")) = 0 Then
                        chkUsaListinoAggiuntivo.Checked = False
                    Else
                        chkUsaListinoAggiuntivo.Checked = True
                    End If

                End If


            End If


        Catch ex As Exception
            ' The error is shown and logged, and the form stays open with whatever fields were
            ' filled before the failure.
            MsgBox("Errore nel prelievo dei dati dell'articolo.")
            frmMain.logger.Error("Errore nel prelievo dei dati dell'articolo.", ex)
        Finally
            Try
                ' The empty Catch blocks keep cleanup going even when the reader was never
                ' created, as on the no-selection path where drTestata1 is still Nothing.
                drTestata1.Close()
            Catch ex As Exception
            End Try
            Try
                frmMain.MDBConnection.Close()
            Catch exx As Exception
            End Try
        End Try

    End Sub

    Private Sub btnConferma_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnConferma.Click
        ' Dots become commas, so "12.5" is sent as "12,5", the comma decimal form.
        txtPrezzo.Text = Replace(txtPrezzo.Text, ".", ",")
        txtPeso.Text = Replace(txtPeso.Text, ".", ",")
        txtqtaXConf.Text = Replace(txtqtaXConf.Text, ".", ",")

        frmMain.MDBConnection.Open()
        frmMain.cmdModificaArticolo.Parameters("@Codice").Value = txtCodice.Text
        frmMain.cmdModificaArticolo.Parameters("@CodiceGestionale").Value = txtCodiceGestionale.Text
        frmMain.cmdModificaArticolo.Parameters("@Descrizione").Value = txtDescrizione.Text
        frmMain.cmdModificaArticolo.Parameters("@Note").Value = txtnote.Text
        frmMain.cmdModificaArticolo.Parameters("@Ubicazione").Value = txtUbicazione.Text
        frmMain.cmdModificaArticolo.Parameters("@Prezzo").Value = txtPrezzo.Text
        frmMain.cmdModificaArticolo.Parameters("@IVA").Value = txtIVA.Text
        frmMain.cmdModificaArticolo.Parameters("@UnitaMisura").Value = txtUnitaMisura.Text
        frmMain.cmdModificaArticolo.Parameters("@Peso").Value = txtPeso.Text
        ' Empty optional fields are sent as DBNull, so the column is cleared rather than set to an
        ' empty string.
        If txtPezziXCollo.Text = "" Then
            frmMain.cmdModificaArticolo.Parameters("@PezziXCollo").Value = System.Convert.DBNull
        Else
            frmMain.cmdModificaArticolo.Parameters("@PezziXCollo").Value = txtPezziXCollo.Text
        End If
        If txtUnitaMisura2.Text = "" Then
            frmMain.cmdModificaArticolo.Parameters("@UnitaMisura2").Value = System.Convert.DBNull
        Else
            frmMain.cmdModificaArticolo.Parameters("@UnitaMisura2").Value = txtUnitaMisura2.Text
        End If
        If txtqtaXConf.Text = "" Then
            frmMain.cmdModificaArticolo.Parameters("@QtaXConf").Value = System.Convert.DBNull
        Else
            frmMain.cmdModificaArticolo.Parameters("@QtaXConf").Value = txtqtaXConf.Text
        End If
        If cmbTipoConfezionamento.SelectedValue Is Nothing Then
            ' With no packaging type selected, 0 is stored in the Surgelato column.
            frmMain.cmdModificaArticolo.Parameters("@Surgelato").Value = 0
        Else
            frmMain.cmdModificaArticolo.Parameters("@Surgelato").Value = CInt(cmbTipoConfezionamento.SelectedValue)
        End If

        If cmbTipoFiscale.SelectedValue Is Nothing Then
            ' The code-type lookups send an empty string, not DBNull, when nothing is selected.
            frmMain.cmdModificaArticolo.Parameters("@TipoFiscale").Value = ""
        Else
            frmMain.cmdModificaArticolo.Parameters("@TipoFiscale").Value = CStr(cmbTipoFiscale.SelectedValue)
        End If
        If cmbCodifica.SelectedValue Is Nothing Then
            frmMain.cmdModificaArticolo.Parameters("@Codifica").Value = ""
        Else
            frmMain.cmdModificaArticolo.Parameters("@Codifica").Value = CStr(cmbCodifica.SelectedValue)
        End If


        If cmbCategoria.SelectedValue Is Nothing Then
            frmMain.cmdModificaArticolo.Parameters("@Categoria").Value = ""
        Else
            frmMain.cmdModificaArticolo.Parameters("@Categoria").Value = CStr(cmbCategoria.SelectedValue)
        End If

        If cmbSottoCategoria.SelectedValue Is Nothing Then
            frmMain.cmdModificaArticolo.Parameters("@SottoCategoria").Value = ""
        Else
            frmMain.cmdModificaArticolo.Parameters("@SottoCategoria").Value = CStr(cmbSottoCategoria.SelectedValue)
        End If

        frmMain.cmdModificaArticolo.Parameters("@Export").Value = cmbStatoExport.SelectedValue

        If chkUsaListinoAggiuntivo.Checked Then
            frmMain.cmdModificaArticolo.Parameters("@UsaListinoAutomatico").Value = 1
        Else
            frmMain.cmdModificaArticolo.Parameters("@UsaListinoAutomatico").Value = 0
        End If

        Try
            ' CDec uses the current culture, and a non-numeric entry here throws into the Catch
            ' below, so the update is never executed.
            frmMain.cmdModificaArticolo.Parameters("@QtaMinima").Value = CDec(txtQtaMinima.Text)

            frmMain.cmdModificaArticolo.Parameters("@Volume").Value = CDec(txtVolume.Text)

            ' The article row is written first, because the price-list commands that follow work
            ' from the values just saved.
            frmMain.cmdModificaArticolo.ExecuteNonQuery()

            'aggiorno il listino base
            frmMain.cmdAggiornaListinoBase.Parameters("@Codice").Value = txtCodice.Text
            frmMain.cmdAggiornaListinoBase.ExecuteNonQuery()

            '-- ripristino il prezzo al listino base, di tutti i listini che superano il prezzo base
            '-- sul prezzo di vendita

            frmMain.cmdSistemaListinoBase.Parameters("@CodiceArticolo").Value = txtCodice.Text
            frmMain.cmdSistemaListinoBase.ExecuteNonQuery()

            ' Runs last, keyed by the same article code, after the adjustment of the listini
            ' above.
            frmMain.cmdSistemaListinoBaseAzzeramentoSeNoAutomatico.Parameters("@CodiceArticolo").Value = txtCodice.Text
            frmMain.cmdSistemaListinoBaseAzzeramentoSeNoAutomatico.ExecuteNonQuery()


        Catch ex As Exception
            ' On any failure the connection is closed and the form stays open for correction.
            ' Commands that already ran before the failure are not undone.
            MsgBox("Modifica i campi: alcuni non sono corretti")
            frmMain.MDBConnection.Close()
            Exit Sub
        End Try

        frmMain.MDBConnection.Close()
        ' The grid is refreshed before closing so the list shows the edited values.
        frmArticoli.aggiornaDataGrid()
        Me.Close()
    End Sub

    Private Sub btnAnnulla_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAnnulla.Click
        ' Closes without writing anything. Edits made on the form are discarded.
        Me.Close()
    End Sub


    Private Sub txtPeso_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPeso.TextChanged

    End Sub

    Private Sub txtQtaMinima_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtQtaMinima.TextChanged

    End Sub

    Private Sub Label15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label15.Click

    End Sub

    Private Sub cmbCategoria_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbCategoria.SelectedIndexChanged


    End Sub

    Private Sub cmbCategoria_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbCategoria.SelectedValueChanged
        ' A new adapter is created on each change of category.
        Dim dt As New dbZalsarexTableAdapters.DesvarTableAdapter


        ' SelectedIndex is -1 while the combo has no selection, for example while its data source
        ' is being set, so the subcategory list is left unchanged then.
        If cmbCategoria.SelectedIndex >= 0 Then
            ' The category value is passed with a trailing % wildcard: category "A1" is sent as
            ' "A1%".
            cmbSottoCategoria.DataSource = dt.GetSottoCategoriaArticoloByCategoria(CStr(cmbCategoria.SelectedValue) & "%")
            ' The selection is cleared so that no subcategory from the new list is picked
            ' automatically.
            cmbSottoCategoria.SelectedItem = Nothing
        End If

    End Sub
End Class
