''' <summary>
''' Lets the user create or edit one price list: a header row (code and name) plus one row per
''' article with two price tiers, a percentage and an absolute adjustment per tier, or a reference
''' to another list. avvia sets the mode and opens the form modally, and all later work runs in
''' event handlers that share codiceNomeListino, CodiceArticolo and nomeListinoCreato. An article is
''' loaded by typed code, by barcode or from a picker; caricaPrezzoPersonalizzato then shows either
''' Add, or Modify and Delete. Every database call goes through commands on frmMain over the single
''' frmMain.MDBConnection, opened and closed around each operation. caricaPrezzo separately works
''' out the effective selling price of an article for a customer's list.
''' </summary>
Public Class frmListino
    ''' <summary>
    ''' True once the header row exists in the database; a new list starts False, and the first Add
    ''' inserts the header before any article row.
    ''' </summary>
    Dim nomeListinoCreato As Boolean
    Dim codiceNomeListino As Long, CodiceArticolo As Long, modifica As Boolean


    ''' <summary>
    ''' Resets the article area, sets the mode, loads the grid and then opens the form modally, so
    ''' ShowDialog returns only after the user closes it.
    ''' </summary>
    Public Sub avvia(ByVal Codice As Long, ByVal nuovo As Boolean)
        pulisciCampi()
        If nuovo Then
            nomeListinoCreato = False
            modifica = False
            txtCodiceNomeListino.ReadOnly = True
            txtNomeListino.ReadOnly = False
            ' A code is reserved here but nothing is written; the header is inserted by
            ' aggiungiNomeListino on the first Add, so cancelling leaves no header row.
            codiceNomeListino = frmMain.assegnaProgressivo("CodiceCliente")
            txtCodiceNomeListino.Text = codiceNomeListino
            aggiornaDataGrid()
            Me.Text = "Aggiungi Listino"
            Me.ShowDialog()
        Else
            nomeListinoCreato = True
            modifica = True
            txtCodiceNomeListino.ReadOnly = True
            txtNomeListino.ReadOnly = True
            ' The connection is closed again before aggiornaDataGrid, which opens it only when it
            ' finds it closed.
            frmMain.MDBConnection.Open()
            frmMain.cmdLeggiNomeListino.Parameters("@Codice").Value = Codice
            Dim reader As System.Data.SqlClient.SqlDataReader = frmMain.cmdLeggiNomeListino.ExecuteReader
            reader.Read()
            codiceNomeListino = Codice
            txtCodiceNomeListino.Text = Codice
            ' The name field is read-only in edit mode, so this form never renames an existing
            ' list.
            txtNomeListino.Text = reader.Item("NomeListino")
            reader.Close()
            frmMain.MDBConnection.Close()
            aggiornaDataGrid()
            Me.Text = "Modifica Listino"
            Me.ShowDialog()
        End If
    End Sub

    ''' <summary>
    ''' Reloads the rows of the current list into the grid, hides the two key columns and adds a
    ''' checkbox selector column at position 0. It opens the connection only when it is closed and
    ''' closes only what it opened, so callers that hold it open, such as btnConfermaModifica, can
    ''' call it.
    ''' </summary>
    Sub aggiornaDataGrid()
        Dim adapter As New System.Data.SqlClient.SqlDataAdapter(frmMain.cmdLeggiListino)
        Dim table As New DataTable
        Dim closeConnectioN As Boolean
        If frmMain.MDBConnection.State = ConnectionState.Open Then
            closeConnectioN = False
        Else
            frmMain.MDBConnection.Open()
            closeConnectioN = True
        End If
        frmMain.cmdLeggiListino.Parameters("@Codice").Value = codiceNomeListino
        adapter.Fill(table)
        grdListino.DataSource = table
        ' Rebuilds the column set from the new DataTable, so the column changes below have to come
        ' after it.
        grdListino.RetrieveStructure()

        ' These columns are hidden but stay in the row cells; btnApplica reads CodiceArticolo from
        ' the checked rows.
        grdListino.RootTable.Columns("Codice").Visible = False
        grdListino.RootTable.Columns("CodiceArticolo").Visible = False

        grdListino.AutoSizeColumns()
        ' The unbound selector column is what GetCheckedRows in btnApplica reads; its ticks live
        ' only in the grid, so every refresh clears them.
        Dim criCol As Janus.Windows.GridEX.GridEXColumn = grdListino.RootTable.Columns.Add()
        criCol.ColumnType = Janus.Windows.GridEX.ColumnType.CheckBox
        criCol.ActAsSelector = True
        criCol.BoundMode = Janus.Windows.GridEX.ColumnBoundMode.Unbound
        criCol.Position = 0
        criCol.Width = 20
        If closeConnectioN = True Then
            frmMain.MDBConnection.Close()
        End If
    End Sub

    ''' <summary>
    ''' Resets the article editing area and hides all three action buttons; they reappear only after
    ''' caricaPrezzoPersonalizzato loads an article. CodiceArticolo is left unchanged.
    ''' </summary>
    Private Sub pulisciCampi()
        txtCodiceGenerale.Text = ""
        txtDescrizione.Text = ""

        txtPrezzo1.Text = ""
        txtPerc1.Text = ""
        txtMagg1.Text = ""

        txtPrezzo2.Text = ""
        txtPerc2.Text = ""
        txtMagg2.Text = ""
        lblPrezzoArticolo.Text = ""
        chkAttivaFascia2.Checked = False
        ' The quantity is set to 0 rather than left empty.
        txtQuantita.Text = 0

        txtIDListinoRif.Text = ""
        txtListinoRif.Text = ""
        ' If chkListinoStandard was checked, clearing it fires its handler, which disables both
        ' price boxes and chkAttivaFascia2.
        chkListinoStandard.Checked = False
        ' If chkListinoRif was checked, clearing it fires its handler, which empties the reference
        ' name and ID fields.
        chkListinoRif.Checked = False

        btnCancella.Visible = False
        btnAggiungi.Visible = False
        btnConfermaModifica.Visible = False

    End Sub

    ''' <summary>
    ''' Inserts the header row. If the insert fails, it shows a message, closes the connection and
    ''' leaves nomeListinoCreato False; that flag is the only failure signal btnAggiungi sees.
    ''' </summary>
    Private Sub aggiungiNomeListino()
        frmMain.MDBConnection.Open()
        frmMain.cmdAggiungiNomeListino.Parameters("@Codice").Value = codiceNomeListino
        frmMain.cmdAggiungiNomeListino.Parameters("@NomeListino").Value = txtNomeListino.Text
        Try
            frmMain.cmdAggiungiNomeListino.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox("Modifica i campi: alcuni non sono corretti")
            frmMain.MDBConnection.Close()
            Exit Sub
        End Try
        frmMain.MDBConnection.Close()
        ' Set only after a successful insert, so later Adds in this session skip the header step.
        nomeListinoCreato = True
    End Sub

    ''' <summary>
    ''' Makes sure the header exists, checks that a price or a reference list is given, inserts the
    ''' article row and refreshes both this grid and the frmNomeListini grid. It then clears the
    ''' fields for the next article.
    ''' </summary>
    Private Sub btnAggiungi_Click(sender As Object, e As EventArgs) Handles btnAggiungi.Click
        If nomeListinoCreato = False Then
            aggiungiNomeListino()
            ' Checked again because aggiungiNomeListino reports failure only through the flag.
            If nomeListinoCreato = False Then Exit Sub
        End If

        ' A row is accepted if it has a first price or a reference list; for example, an empty
        ' Prezzo1 with reference ID 5 still passes.
        If txtPrezzo1.Text = "" And txtIDListinoRif.Text = "" Then
            MsgBox("Devi prima inserire un prezzo!", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        frmMain.MDBConnection.Open()
        frmMain.cmdAggiungiListino.Parameters("@Codice").Value = codiceNomeListino
        frmMain.cmdAggiungiListino.Parameters("@CodiceArticolo").Value = CodiceArticolo
        frmMain.cmdAggiungiListino.Parameters("@Prezzo1").Value = txtPrezzo1.Value
        frmMain.cmdAggiungiListino.Parameters("@Perc1").Value = txtPerc1.Value
        frmMain.cmdAggiungiListino.Parameters("@Magg1").Value = txtMagg1.Value
        frmMain.cmdAggiungiListino.Parameters("@Prezzo2").Value = txtPrezzo2.Value
        frmMain.cmdAggiungiListino.Parameters("@Perc2").Value = txtPerc2.Value
        frmMain.cmdAggiungiListino.Parameters("@Magg2").Value = txtMagg2.Value
        frmMain.cmdAggiungiListino.Parameters("@Note").Value = ""
        frmMain.cmdAggiungiListino.Parameters("@Datamod").Value = Now
        ' In VB CInt(True) is -1, so a checked tier 2 is stored as -1 and an unchecked one as 0;
        ' caricaPrezzo reads the value with CBool, where any non-zero value counts as active.
        frmMain.cmdAggiungiListino.Parameters("@AttivaFascia2").Value = CInt(chkAttivaFascia2.Checked)
        frmMain.cmdAggiungiListino.Parameters("@Qta").Value = txtQuantita.Value

        ' An empty ID is stored as DBNull, meaning the row uses its own prices; caricaPrezzo
        ' follows ListinoRif only when it is not null.
        If txtIDListinoRif.Text = "" Then
            frmMain.cmdAggiungiListino.Parameters("@ListinoRif").Value = System.DBNull.Value
        Else
            frmMain.cmdAggiungiListino.Parameters("@ListinoRif").Value = txtIDListinoRif.Text
        End If

        ' The follow-up command for the automatic list runs in the same Try, so an error in either
        ' step shows the same message, and the inserted row stays in place.
        Try
            frmMain.cmdAggiungiListino.ExecuteNonQuery()
            'se il prezzo che ho reimpostato è il listino base, devo ricalcolare tutti gli articoli per cui prezzo1 è NULL e prezzo 2 è maggiore di 0
            '19.16
            If codiceNomeListino = My.Settings.CodiceListinoAutomatico Then
                ' Runs on the connection that is still open from the insert.
                frmMain.cmdSistemaListinoBase.Parameters("@CodiceArticolo").Value = CodiceArticolo
                frmMain.cmdSistemaListinoBase.ExecuteNonQuery()
            End If
        Catch ex As Exception
            MsgBox("Modifica i campi: alcuni non sono corretti")
            frmMain.MDBConnection.Close()
            Exit Sub
        End Try
        frmMain.MDBConnection.Close()
        ' Refreshed after the connection is closed; aggiornaDataGrid opens its own.
        aggiornaDataGrid()
        ' Refreshes the default instance of frmNomeListini, so a header created by this Add shows
        ' up there as well.
        frmNomeListini.aggiornaDataGrid()
        pulisciCampi()
        txtCodiceGenerale.Focus()
    End Sub

    Private Sub btnAnnulla_Click(sender As Object, e As EventArgs) Handles btnAnnulla.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' On Enter, looks the article up by management code and then by barcode, stores the id in
    ''' CodiceArticolo and loads its data and any existing row in this list. The connection is
    ''' closed before each load call because caricaPrezzoPersonalizzato opens it without checking
    ''' its state.
    ''' </summary>
    Private Sub txtCodiceGenerale_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtCodiceGenerale.KeyPress
        If e.KeyChar = vbCr Then
            frmMain.MDBConnection.Open()

            frmMain.cmdTrovaCodiceArticoloDaCodiceGestionale.Parameters("@CodiceGestionale").Value = txtCodiceGenerale.Text
            ' When no row matches, ExecuteScalar returns Nothing, which becomes 0 as a Long, so 0
            ' means not found.
            CodiceArticolo = frmMain.cmdTrovaCodiceArticoloDaCodiceGestionale.ExecuteScalar()

            If CodiceArticolo <> 0 Then
                frmMain.MDBConnection.Close()
                caricaDatiArticolo(CodiceArticolo.ToString)
                caricaPrezzoPersonalizzato(CodiceArticolo.ToString, codiceNomeListino)
                txtPrezzo1.Focus()
            Else
                ' The barcode lookup reuses the connection that the first lookup left open.
                frmMain.cmdTrovaCodiceArticoloDaBarCode.Parameters("@Barcode").Value = txtCodiceGenerale.Text
                CodiceArticolo = frmMain.cmdTrovaCodiceArticoloDaBarCode.ExecuteScalar()

                If CodiceArticolo <> 0 Then
                    frmMain.MDBConnection.Close()
                    caricaDatiArticolo(CodiceArticolo.ToString)
                    caricaPrezzoPersonalizzato(CodiceArticolo.ToString, codiceNomeListino)
                    txtPrezzo1.Focus()
                Else
                    ' CodiceArticolo is left at 0 here, and the shown buttons are not changed.
                    MsgBox("Articolo inesistente!")
                    frmMain.MDBConnection.Close()
                    txtCodiceGenerale.Focus()
                End If
            End If

        End If
    End Sub

    ''' <summary>
    ''' Looks for this article in the given list. If a row exists, it fills the fields (nulls become
    ''' 0 or unchecked) and switches to modify mode; otherwise it shows only Add. It calls Open
    ''' without checking the state, so the caller must have the connection closed.
    ''' </summary>
    Private Sub caricaPrezzoPersonalizzato(ByVal CodiceArticolo As Long, ByVal CodiceListino As Long)
        frmMain.MDBConnection.Open()
        frmMain.cmdTrovaPrezzoPersonalizzato.Parameters("@Codice").Value = CodiceListino
        frmMain.cmdTrovaPrezzoPersonalizzato.Parameters("@CodiceArticolo").Value = CodiceArticolo
        Dim reader As System.Data.SqlClient.SqlDataReader = frmMain.cmdTrovaPrezzoPersonalizzato.ExecuteReader

        ' One row at most is read; its existence alone decides between modify mode and add mode.
        If reader.Read() Then
            'articolo già presente in listino
            If reader.Item("Prezzo1") Is System.DBNull.Value Then
                txtPrezzo1.Text = 0
            Else
                txtPrezzo1.Text = reader.Item("Prezzo1")
            End If

            If reader.Item("Perc1") Is System.DBNull.Value Then
                txtPerc1.Value = 0
            Else
                txtPerc1.Value = reader.Item("Perc1")
            End If

            If reader.Item("Magg1") Is System.DBNull.Value Then
                txtMagg1.Value = 0
            Else
                txtMagg1.Value = reader.Item("Magg1")
            End If

            If reader.Item("Prezzo2") Is System.DBNull.Value Then
                txtPrezzo2.Text = 0
            Else
                txtPrezzo2.Text = reader.Item("Prezzo2")
            End If

            If reader.Item("Perc2") Is System.DBNull.Value Then
                txtPerc2.Value = 0
            Else
                txtPerc2.Value = reader.Item("Perc2")
            End If

            If reader.Item("Magg2") Is System.DBNull.Value Then
                txtMagg2.Value = 0
            Else
                txtMagg2.Value = reader.Item("Magg2")
            End If

            If reader.Item("AttivaFascia2") Is System.DBNull.Value Then
                chkAttivaFascia2.Checked = False
            Else
                chkAttivaFascia2.Checked = reader.Item("AttivaFascia2")
            End If

            If reader.Item("Qta") Is System.DBNull.Value Then
                txtQuantita.Value = 0
            Else
                txtQuantita.Value = reader.Item("Qta")
            End If


            ' A null reference means the row has its own prices; checking Standard fires the
            ' handler that enables the price boxes.
            If reader.Item("ListinoRif") Is System.DBNull.Value Then
                chkListinoStandard.Checked = True
            Else
                ' Checking this option clears txtListinoRif and txtIDListinoRif through its
                ' CheckedChanged handler, so the id and the name are written after it.
                chkListinoRif.Checked = True
                txtIDListinoRif.Text = reader.Item("ListinoRif")
                'leggo anche il nome del listino di riferimento
                frmMain.cmdLeggiNomeListino.Parameters("@Codice").Value = CInt(reader.Item("ListinoRif"))
                Dim reader2 As System.Data.SqlClient.SqlDataReader = frmMain.cmdLeggiNomeListino.ExecuteReader
                ' If no name is found, txtListinoRif stays empty, because the chkListinoRif
                ' handler has already cleared it.
                If reader2.Read Then
                    txtListinoRif.Text = reader2.Item("NomeListino").ToString
                End If
                reader2.Close()
            End If

            btnAggiungi.Visible = False
            ' Modify takes Add's position, so the two share one slot and only one of them is
            ' visible.
            btnConfermaModifica.Location = btnAggiungi.Location
            btnConfermaModifica.Visible = True
            btnCancella.Visible = True

        Else
            'articolo nuovo
            btnAggiungi.Visible = True
            btnConfermaModifica.Visible = False
            btnCancella.Visible = False
        End If

        reader.Close()
        frmMain.MDBConnection.Close()
    End Sub

    ''' <summary>
    ''' Clears the price fields and reads the article master record to show its code, description
    ''' and master price. It opens the connection only if needed but always closes it before
    ''' returning.
    ''' </summary>
    Private Sub caricaDatiArticolo(ByVal cod As Long)
        txtPrezzo1.Text = ""
        txtPerc1.Text = ""
        txtMagg1.Text = ""
        txtPrezzo2.Text = ""
        txtPerc2.Text = ""
        txtMagg2.Text = ""
        chkAttivaFascia2.Checked = False
        txtQuantita.Text = 0
        If frmMain.MDBConnection.State <> ConnectionState.Open Then
            frmMain.MDBConnection.Open()
        End If

        frmMain.cmdLeggiArticolo.Parameters("@Codice").Value = cod
        Dim myReader As System.Data.SqlClient.SqlDataReader = frmMain.cmdLeggiArticolo.ExecuteReader
        myReader.Read()
        ' Replaces what was typed with the stored management code, so an entered barcode is shown
        ' as that code.
        txtCodiceGenerale.Text = myReader.Item("CodiceGestionale")
        txtDescrizione.Text = myReader.Item("Descrizione")
        ' Shows the master price for comparison; caricaPrezzo uses the same PrzAnagrafica as the
        ' base when a tier price is null or 0.
        lblPrezzoArticolo.Text = "Prz. Anagrafica:  " & myReader.Item("Prezzo")
        myReader.Close()
        frmMain.MDBConnection.Close()
    End Sub

    ''' <summary>
    ''' After confirmation, deletes this article's row from the list; for the automatic list it also
    ''' runs two follow-up commands in a fixed order on the same connection.
    ''' </summary>
    Private Sub btnCancella_Click(sender As Object, e As EventArgs) Handles btnCancella.Click
        If MsgBox("Vuoi davvero eliminare il prezzo di listino?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            frmMain.MDBConnection.Open()
            frmMain.cmdCancellaArticoloListino.Parameters("@Codice").Value = codiceNomeListino
            frmMain.cmdCancellaArticoloListino.Parameters("@CodiceArticolo").Value = CodiceArticolo
            frmMain.cmdCancellaArticoloListino.ExecuteNonQuery()
            'se il listino è quello standard devo controllare chi sia senza listino di riferimento e collegare il prezzo base secondo le vecchie regole
            '19.16
            If codiceNomeListino = My.Settings.CodiceListinoAutomatico Then
                frmMain.cmdSistemaAnagraficaCancellazioneListinoAutomatico.Parameters("@CodiceArticolo").Value = CodiceArticolo
                frmMain.cmdSistemaAnagraficaCancellazioneListinoAutomatico.ExecuteNonQuery()
                frmMain.cmdSistemaListinoBaseAzzeramentoSeNoAutomatico.Parameters("@CodiceArticolo").Value = CodiceArticolo
                frmMain.cmdSistemaListinoBaseAzzeramentoSeNoAutomatico.ExecuteNonQuery()
            End If

            frmMain.MDBConnection.Close()
        End If
        ' These lines sit outside the If, so answering No also refreshes the grid, clears the
        ' fields and hides the buttons.
        aggiornaDataGrid()
        pulisciCampi()
        txtCodiceGenerale.Focus()
    End Sub

    ''' <summary>
    ''' Writes the edited fields over the existing row for this list and article. Finally closes the
    ''' connection on both success and failure, and errors are logged through frmMain.logger before
    ''' the message is shown.
    ''' </summary>
    Private Sub btnConfermaModifica_Click(sender As Object, e As EventArgs) Handles btnConfermaModifica.Click
        If CodiceArticolo > -1 Then
            Try
                frmMain.MDBConnection.Open()
                frmMain.cmdModificaListino.Parameters("@Codice").Value = codiceNomeListino
                frmMain.cmdModificaListino.Parameters("@CodiceArticolo").Value = CodiceArticolo

                If txtIDListinoRif.Text = "" Then
                    frmMain.cmdModificaListino.Parameters("@ListinoRif").Value = System.DBNull.Value
                Else
                    frmMain.cmdModificaListino.Parameters("@ListinoRif").Value = txtIDListinoRif.Text
                End If

                frmMain.cmdModificaListino.Parameters("@Prezzo1").Value = txtPrezzo1.Value
                frmMain.cmdModificaListino.Parameters("@Perc1").Value = txtPerc1.Value
                frmMain.cmdModificaListino.Parameters("@Magg1").Value = txtMagg1.Value
                frmMain.cmdModificaListino.Parameters("@Prezzo2").Value = txtPrezzo2.Value
                frmMain.cmdModificaListino.Parameters("@Perc2").Value = txtPerc2.Value
                frmMain.cmdModificaListino.Parameters("@Magg2").Value = txtMagg2.Value
                frmMain.cmdModificaListino.Parameters("@Note").Value = ""
                frmMain.cmdModificaListino.Parameters("@Datamod").Value = Now
                frmMain.cmdModificaListino.Parameters("@AttivaFascia2").Value = CInt(chkAttivaFascia2.Checked)
                frmMain.cmdModificaListino.Parameters("@Qta").Value = txtQuantita.Value

                frmMain.cmdModificaListino.ExecuteNonQuery()
                'se il prezzo che ho reimpostato è il listino base, devo ricalcolare tutti gli articoli per cui prezzo1 è NULL e prezzo 2 è maggiore di 0
                '19.16
                If codiceNomeListino = My.Settings.CodiceListinoAutomatico Then
                    frmMain.cmdSistemaListinoBase.Parameters("@CodiceArticolo").Value = CodiceArticolo
                    frmMain.cmdSistemaListinoBase.ExecuteNonQuery()
                End If
                ' Runs while the connection is still open, so aggiornaDataGrid reuses it and
                ' leaves the closing to Finally; on an error the typed fields are kept.
                aggiornaDataGrid()
                pulisciCampi()
            Catch ex As Exception
                frmMain.logger.Error("Errore nella gestione del listino", ex)
                MsgBox("Errore nella gestione del listino. Uscire e riprovare", MsgBoxStyle.Exclamation, "Errore")
            Finally
                frmMain.MDBConnection.Close()
            End Try
        Else
            MsgBox("Attenzione l'articolo o il prezzo non sono valorizzati!", MsgBoxStyle.Exclamation)
        End If

        ' Focus goes back to the code box on every path, including the guard message.
        txtCodiceGenerale.Focus()

    End Sub

    ''' <summary>
    ''' Opens the article picker and then loads the chosen article the same way an Enter in the code
    ''' box does; a Nothing result means the picker closed without a choice.
    ''' </summary>
    Private Sub cmdCercaArticolo_Click(sender As Object, e As EventArgs) Handles cmdCercaArticolo.Click
        Dim frm As New frmScegliArticolo
        frm.avvia(frmScegliArticolo.TipoVisualizzazioneGrigliaArticolo.Altro)


        If frm.CodiceArticolo Is Nothing Then
            txtCodiceGenerale.Focus()
            Exit Sub
        End If

        ' Clears the fields first so the button state reflects only the new article.
        pulisciCampi()
        caricaDatiArticolo(frm.CodiceArticolo.ToString)
        caricaPrezzoPersonalizzato(frm.CodiceArticolo.ToString, codiceNomeListino)

        ' The shared field is set after the loads, which take the id directly from the picker;
        ' Add, Modify and Delete then use this field.
        CodiceArticolo = frm.CodiceArticolo.ToString
        txtPrezzo1.Focus()

    End Sub

    ''' <summary>
    ''' Applies one value to every ticked grid row. Seven parameterised UPDATE commands are built
    ''' once on the shared connection and reused per row. Each option writes one kind of column:
    ''' optPrezzo the fixed price, optPercentuale the percentage, optValore the absolute adjustment,
    ''' optListino the reference. chkImpostaPrezzo1 and chkImpostaPrezzo2 choose the tiers.
    ''' </summary>
    Private Sub btnApplica_Click(sender As Object, e As EventArgs) Handles btnApplica.Click

        Dim listinoPrezzo1 As System.Data.SqlClient.SqlCommand
        ' The parameter types are declared once; inside the loop only the values change before
        ' each ExecuteNonQuery.
        listinoPrezzo1 = New System.Data.SqlClient.SqlCommand("UPDATE Listino SET Prezzo1 = @Prezzo1, DataMod=@DataMod  WHERE ( Codice = @Codice AND CodiceArticolo = @CodiceArticolo )", frmMain.MDBConnection)
        listinoPrezzo1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Prezzo1", System.Data.SqlDbType.Money))
        listinoPrezzo1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@DataMod", System.Data.SqlDbType.DateTime))
        listinoPrezzo1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Codice", System.Data.SqlDbType.Int))
        listinoPrezzo1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@CodiceArticolo", System.Data.SqlDbType.Int))

        Dim listinoPerc1 As System.Data.SqlClient.SqlCommand
        listinoPerc1 = New System.Data.SqlClient.SqlCommand("UPDATE Listino SET Perc1 = @Perc1, DataMod=@DataMod  WHERE ( Codice = @Codice AND CodiceArticolo = @CodiceArticolo )", frmMain.MDBConnection)
        listinoPerc1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Perc1", System.Data.SqlDbType.Decimal))
        listinoPerc1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@DataMod", System.Data.SqlDbType.DateTime))
        listinoPerc1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Codice", System.Data.SqlDbType.Int))
        listinoPerc1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@CodiceArticolo", System.Data.SqlDbType.Int))

        Dim listinoMagg1 As System.Data.SqlClient.SqlCommand
        listinoMagg1 = New System.Data.SqlClient.SqlCommand("UPDATE Listino SET Magg1=@Magg1, DataMod=@DataMod  WHERE ( Codice = @Codice AND CodiceArticolo = @CodiceArticolo )", frmMain.MDBConnection)
        listinoMagg1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Magg1", System.Data.SqlDbType.Decimal))
        listinoMagg1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@DataMod", System.Data.SqlDbType.DateTime))
        listinoMagg1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Codice", System.Data.SqlDbType.Int))
        listinoMagg1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@CodiceArticolo", System.Data.SqlDbType.Int))

        Dim listinoPrezzo2 As System.Data.SqlClient.SqlCommand
        ' The tier-2 commands also set AttivaFascia2 from chkAttivaLaSecondaFascia, so a bulk
        ' change to tier 2 can turn the tier on or off at the same time.
        listinoPrezzo2 = New System.Data.SqlClient.SqlCommand("UPDATE Listino SET Prezzo2 = @Prezzo2, AttivaFascia2=@AttivaFascia2, DataMod=@DataMod  WHERE ( Codice = @Codice AND CodiceArticolo = @CodiceArticolo )", frmMain.MDBConnection)
        listinoPrezzo2.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Prezzo2", System.Data.SqlDbType.Money))
        listinoPrezzo2.Parameters.Add(New System.Data.SqlClient.SqlParameter("@AttivaFascia2", System.Data.SqlDbType.Int))
        listinoPrezzo2.Parameters.Add(New System.Data.SqlClient.SqlParameter("@DataMod", System.Data.SqlDbType.DateTime))
        listinoPrezzo2.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Codice", System.Data.SqlDbType.Int))
        listinoPrezzo2.Parameters.Add(New System.Data.SqlClient.SqlParameter("@CodiceArticolo", System.Data.SqlDbType.Int))


        Dim listinoPerc2 As System.Data.SqlClient.SqlCommand
        listinoPerc2 = New System.Data.SqlClient.SqlCommand("UPDATE Listino SET Perc2 = @Perc2, AttivaFascia2=@AttivaFascia2, DataMod=@DataMod  WHERE ( Codice = @Codice AND CodiceArticolo = @CodiceArticolo )", frmMain.MDBConnection)
        listinoPerc2.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Perc2", System.Data.SqlDbType.Decimal))
        listinoPerc2.Parameters.Add(New System.Data.SqlClient.SqlParameter("@AttivaFascia2", System.Data.SqlDbType.Int))
        listinoPerc2.Parameters.Add(New System.Data.SqlClient.SqlParameter("@DataMod", System.Data.SqlDbType.DateTime))
        listinoPerc2.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Codice", System.Data.SqlDbType.Int))
        listinoPerc2.Parameters.Add(New System.Data.SqlClient.SqlParameter("@CodiceArticolo", System.Data.SqlDbType.Int))

        Dim listinoMagg2 As System.Data.SqlClient.SqlCommand
        listinoMagg2 = New System.Data.SqlClient.SqlCommand("UPDATE Listino SET Magg2=@Magg2, AttivaFascia2=@AttivaFascia2, DataMod=@DataMod  WHERE ( Codice = @Codice AND CodiceArticolo = @CodiceArticolo )", frmMain.MDBConnection)
        listinoMagg2.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Magg2", System.Data.SqlDbType.Decimal))
        listinoMagg2.Parameters.Add(New System.Data.SqlClient.SqlParameter("@AttivaFascia2", System.Data.SqlDbType.Int))
        listinoMagg2.Parameters.Add(New System.Data.SqlClient.SqlParameter("@DataMod", System.Data.SqlDbType.DateTime))
        listinoMagg2.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Codice", System.Data.SqlDbType.Int))
        listinoMagg2.Parameters.Add(New System.Data.SqlClient.SqlParameter("@CodiceArticolo", System.Data.SqlDbType.Int))

        Dim listinoRif As System.Data.SqlClient.SqlCommand
        ' The reference update does not touch DataMod.
        listinoRif = New System.Data.SqlClient.SqlCommand("UPDATE Listino SET ListinoRif = @ListinoRif  WHERE ( Codice = @Codice AND CodiceArticolo = @CodiceArticolo )", frmMain.MDBConnection)
        listinoRif.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ListinoRif", System.Data.SqlDbType.Int))
        listinoRif.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Codice", System.Data.SqlDbType.Int))
        listinoRif.Parameters.Add(New System.Data.SqlClient.SqlParameter("@CodiceArticolo", System.Data.SqlDbType.Int))

        ' Taken once, so every row updated in one apply gets the same DataMod.
        Dim adesso As DateTime = Now
        Dim tmpRow As Janus.Windows.GridEX.GridEXRow
        ' With no ticked rows the loop does nothing, but the connection is still opened and closed
        ' and the grid is refreshed.
        Dim righe() As Janus.Windows.GridEX.GridEXRow = grdListino.GetCheckedRows()
        frmMain.MDBConnection.Open()
        For Each tmpRow In righe
            ' Each option is tested in its own If, and each tier in its own If inside it.
            If optPrezzo.Checked Then
                If chkImpostaPrezzo1.Checked Then
                    listinoPrezzo1.Parameters("@Prezzo1").Value = Me.txtValorePrezzo.Value
                    listinoPrezzo1.Parameters("@DataMod").Value = adesso
                    ' The list code comes from the text box, which avvia filled with
                    ' codiceNomeListino; the Int parameter converts the text.
                    listinoPrezzo1.Parameters("@Codice").Value = txtCodiceNomeListino.Text
                    ' The article key comes from the hidden CodiceArticolo cell of the ticked row.
                    listinoPrezzo1.Parameters("@CodiceArticolo").Value = tmpRow.Cells("CodiceArticolo").Value
                    listinoPrezzo1.ExecuteNonQuery()
                End If
                If chkImpostaPrezzo2.Checked Then
                    listinoPrezzo2.Parameters("@Prezzo2").Value = Me.txtValorePrezzo.Value
                    listinoPrezzo2.Parameters("@DataMod").Value = adesso
                    listinoPrezzo2.Parameters("@Codice").Value = txtCodiceNomeListino.Text
                    listinoPrezzo2.Parameters("@CodiceArticolo").Value = tmpRow.Cells("CodiceArticolo").Value
                    listinoPrezzo2.Parameters("@AttivaFascia2").Value = CInt(chkAttivaLaSecondaFascia.Checked)
                    listinoPrezzo2.ExecuteNonQuery()
                End If
            End If

            If optPercentuale.Checked Then
                If chkImpostaPrezzo1.Checked Then
                    listinoPerc1.Parameters("@Perc1").Value = Me.txtValorePercentuale.Value
                    listinoPerc1.Parameters("@DataMod").Value = adesso
                    listinoPerc1.Parameters("@Codice").Value = txtCodiceNomeListino.Text
                    listinoPerc1.Parameters("@CodiceArticolo").Value = tmpRow.Cells("CodiceArticolo").Value
                    listinoPerc1.ExecuteNonQuery()
                End If
                If chkImpostaPrezzo2.Checked Then
                    listinoPerc2.Parameters("@Perc2").Value = Me.txtValorePercentuale.Value
                    listinoPerc2.Parameters("@DataMod").Value = adesso
                    listinoPerc2.Parameters("@Codice").Value = txtCodiceNomeListino.Text
                    listinoPerc2.Parameters("@CodiceArticolo").Value = tmpRow.Cells("CodiceArticolo").Value
                    listinoPerc2.Parameters("@AttivaFascia2").Value = CInt(chkAttivaLaSecondaFascia.Checked)
                    listinoPerc2.ExecuteNonQuery()
                End If
            End If

            If optValore.Checked Then
                If chkImpostaPrezzo1.Checked Then
                    ' Magg is added as an absolute amount in caricaPrezzo, so a negative value
                    ' lowers the price; for example, -0.50 on a base of 10.00 gives 9.50.
                    listinoMagg1.Parameters("@Magg1").Value = Me.txtValoreDeduzione.Value
                    listinoMagg1.Parameters("@DataMod").Value = adesso
                    listinoMagg1.Parameters("@Codice").Value = txtCodiceNomeListino.Text
                    listinoMagg1.Parameters("@CodiceArticolo").Value = tmpRow.Cells("CodiceArticolo").Value
                    listinoMagg1.ExecuteNonQuery()
                End If
                If chkImpostaPrezzo2.Checked Then
                    listinoMagg2.Parameters("@Magg2").Value = Me.txtValoreDeduzione.Value
                    listinoMagg2.Parameters("@DataMod").Value = adesso
                    listinoMagg2.Parameters("@Codice").Value = txtCodiceNomeListino.Text
                    listinoMagg2.Parameters("@CodiceArticolo").Value = tmpRow.Cells("CodiceArticolo").Value
                    listinoMagg2.Parameters("@AttivaFascia2").Value = CInt(chkAttivaLaSecondaFascia.Checked)
                    listinoMagg2.ExecuteNonQuery()
                End If
            End If

            If optListino.Checked Then
                ' An empty choice writes DBNull, which makes the ticked rows use their own prices
                ' again.
                If txtValoreIDListinoScelto.Text = "" Then
                    listinoRif.Parameters("@ListinoRif").Value = System.DBNull.Value
                Else
                    listinoRif.Parameters("@ListinoRif").Value = txtValoreIDListinoScelto.Text
                End If
                listinoRif.Parameters("@Codice").Value = txtCodiceNomeListino.Text
                listinoRif.Parameters("@CodiceArticolo").Value = tmpRow.Cells("CodiceArticolo").Value
                listinoRif.ExecuteNonQuery()
            End If
        Next
        frmMain.MDBConnection.Close()
        ' The refresh reloads the values and clears all ticks.
        aggiornaDataGrid()
    End Sub

    ''' <summary>
    ''' Same as caricaPrezzo with customer code 0, so the list comes from whatever
    ''' cmdRecuperaListino returns for 0, or list 0 if it returns nothing.
    ''' </summary>
    Public Function caricaPrezzoNoCliente(ByVal CodiceArticolo As Long, ByVal blnForzaLetturaPrezzo As Boolean, ByVal decQuantita As Decimal, ByRef decPrezzoAnagraficaOriginale As Decimal) As Decimal
        Return Me.caricaPrezzo(CodiceArticolo, 0, blnForzaLetturaPrezzo, decQuantita, decPrezzoAnagraficaOriginale)
    End Function

    ''' <summary>
    ''' Finds the customer's list, loads the article's row in it and follows ListinoRif one step if
    ''' set. It then picks the tier from the quantity, takes that tier's price (or the master
    ''' price), and adds the percentage and the absolute adjustment. It also updates this form's
    ''' reference controls and returns the master price through decPrezzoAnagraficaOriginale. Errors
    ''' are shown and swallowed.
    ''' </summary>
    Public Function caricaPrezzo(ByVal CodiceArticolo As Long, ByVal CodiceCliente As Integer, ByVal blnForzaLetturaPrezzo As Boolean, ByVal decQuantita As Decimal, ByRef decPrezzoAnagraficaOriginale As Decimal) As Decimal
        Dim decRet As Decimal
        Dim ctr As Object
        Dim blnAperta As Boolean
        Dim lngListino As Long, decPrezzo As Decimal, decPerc As Decimal
        Dim reader2, readerListinoRif As System.Data.SqlClient.SqlDataReader
        reader2 = Nothing
        readerListinoRif = Nothing

        ' True means the caller already had the connection open, so Finally leaves it open.
        blnAperta = True

        ' A tier digit that is later appended to the column names Prezzo, Perc and Magg.
        Dim FasciaDaLeggere As String = "1"
        Try
            If frmMain.MDBConnection.State <> ConnectionState.Open Then
                blnAperta = False
                frmMain.MDBConnection.Open()
            End If

            'leggo codice listino da cliente
            frmMain.cmdRecuperaListino.Parameters("@CodiceCliente").Value = CodiceCliente
            ctr = frmMain.cmdRecuperaListino.ExecuteScalar()
            If ctr Is Nothing OrElse ctr Is DBNull.Value Then
                ' Assigning Nothing to a Long gives 0, so a customer without a list looks up list
                ' 0.
                lngListino = Nothing
            Else
                ' A value that does not parse also leaves lngListino at 0.
                Long.TryParse(ctr, lngListino)

            End If


            'controllo se il cliente ha il listino o la fascia2 
            frmMain.cmdCaricaListino.Parameters("@CodiceListino").Value = lngListino
            frmMain.cmdCaricaListino.Parameters("@CodiceArticolo").Value = CodiceArticolo

            reader2 = frmMain.cmdCaricaListino.ExecuteReader
            If reader2.Read() Then
                ' Only one step is followed: once the row is reloaded from the referenced list,
                ' its own ListinoRif is not followed again, and every later read, including the
                ' one at the reference-name step, comes from that row.
                If reader2.Item("ListinoRif") IsNot System.DBNull.Value Then
                    lngListino = reader2.Item("ListinoRif")
                    reader2.Close()
                    frmMain.cmdCaricaListino.Parameters("@CodiceListino").Value = lngListino
                    frmMain.cmdCaricaListino.Parameters("@CodiceArticolo").Value = CodiceArticolo
                    reader2 = frmMain.cmdCaricaListino.ExecuteReader
                    ' The article must also exist in the referenced list; otherwise the Throw goes
                    ' to the common message and 0 is returned.
                    If reader2.Read() = False Then
                        'allora l'articolo non esiste!
                        Throw New Exception("Il listino di riferimento (" & lngListino & ") indicato per l'articolo " & CodiceArticolo & " non esiste, Impossibile continuare")
                    End If
                End If
                'se il cliente non ha la fascia2 attivata o se il prezzo non è presente leggo la prima fascia, indipendentemente dal fatto che sia impostato o meno un listino
                If reader2.Item("Qta2") Is System.DBNull.Value Or reader2.Item("QtaListino") Is System.DBNull.Value Or (reader2.Item("UsaListinoAutomatico") = 0 And lngListino = frmMain.CODICE_LISTINO_BASE) Then
                    FasciaDaLeggere = "1"
                Else

                    Dim decQta As Decimal
                    'leggo dalla fascia maggiore se è in base al listino o anagrafica
                    If reader2.Item("QtaListino") IsNot System.DBNull.Value AndAlso reader2.Item("QtaListino") <> 0 Then
                        decQta = reader2.Item("QtaListino")
                    Else
                        If reader2.Item("Qta2") Is System.DBNull.Value Then
                            Throw New Exception("ERRORE! La quantita per collo non è impostata! Controllare l'anagrafica articolo. ")
                        Else
                            decQta = reader2.Item("Qta2")
                        End If
                    End If


                    ' Tier 2 needs AttivaFascia2 set and a requested quantity at least the
                    ' threshold; with a threshold of 12, a quantity of 12 reads tier 2 and 11
                    ' reads tier 1.
                    If reader2.Item("AttivaFascia2") IsNot System.DBNull.Value AndAlso CBool(reader2.Item("AttivaFascia2")) Then
                        'se la quantità del cliente è superiore a quella necessaria leggo la seconda fascia
                        If decQta <= decQuantita Then
                            FasciaDaLeggere = "2"
                            'il controllo sui valori nulli viene fatto sulla base del prezzo a fascia due, non sul prezzo di riferimento
                            If reader2.Item("Prezzo2") Is System.DBNull.Value And reader2.Item("Magg2") Is System.DBNull.Value And reader2.Item("Perc2") Is System.DBNull.Value Then
                                FasciaDaLeggere = "1"
                            End If
                        End If
                    Else
                        FasciaDaLeggere = "1"
                    End If
                End If
                ' A null or zero tier price falls back to PrzAnagrafica, and the tier's percentage
                ' and adjustment are still applied to it; for example, Prezzo2 0 with master price
                ' 20, Perc2 -10 and Magg2 0.5 gives 20 - 2 + 0.5 = 18.5.
                If reader2.Item("Prezzo" & FasciaDaLeggere) Is System.DBNull.Value Then
                    decRet = reader2.Item("PrzAnagrafica") 'se è nullo prendo il prezzo anagrafico
                Else
                    If reader2.Item("Prezzo" & FasciaDaLeggere) = 0 Then
                        decRet = reader2.Item("PrzAnagrafica") 'se è nullo prendo il prezzo anagrafico
                    Else
                        decRet = reader2.Item("Prezzo" & FasciaDaLeggere)
                    End If
                End If

                If reader2.Item("Perc" & FasciaDaLeggere) IsNot System.DBNull.Value Then
                    decPerc = reader2.Item("Perc" & FasciaDaLeggere)
                    If decPerc <> 0 Then
                        ' The percentage amount is rounded to 4 decimals before it is added; for
                        ' example, 12.345 at 7.5 gives 0.925875, rounded to 0.9259, for a total of
                        ' 13.2709.
                        decPrezzo = decRet * decPerc / 100
                        decPrezzo = Math.Round(decPrezzo, 4)
                        decRet = decRet + decPrezzo
                    End If
                End If

                If reader2.Item("Magg" & FasciaDaLeggere) IsNot System.DBNull.Value Then
                    decPerc = reader2.Item("Magg" & FasciaDaLeggere)
                    If decPerc <> 0 Then
                        ' The adjustment is added after the percentage, so the percentage never
                        ' applies to it.
                        decRet = decRet + decPerc
                    End If
                End If

                ' Updates this form's reference controls. Checking chkListinoRif first fires its
                ' handler, which clears the fields, so the ID is written after it.
                If reader2.Item("ListinoRif") IsNot System.DBNull.Value Then
                    chkListinoRif.Checked = True
                    txtIDListinoRif.Text = reader2.Item("ListinoRif")
                    frmMain.cmdLeggiNomeListino.Parameters("@Codice").Value = txtIDListinoRif.Text
                    readerListinoRif = frmMain.cmdLeggiNomeListino.ExecuteReader
                    If readerListinoRif.Read Then
                        txtListinoRif.Text = readerListinoRif.Item("NomeListino").ToString
                    Else
                        ' If the referenced name is not found, the reference is cleared and the
                        ' form falls back to Standard.
                        txtIDListinoRif.Text = ""
                        chkListinoStandard.Checked = True
                    End If
                    readerListinoRif.Close()
                Else
                    chkListinoStandard.Checked = True
                End If

                ' Any failure reading PrzAnagrafica, such as a DBNull, sets the ByRef output to 0.
                Try
                    decPrezzoAnagraficaOriginale = reader2.Item("PrzAnagrafica")
                Catch ex As Exception
                    decPrezzoAnagraficaOriginale = 0
                End Try


            Else
                ' No row for the list and article is treated as an error; decRet stays 0.
                Throw New Exception("Il listino di riferimento (" & lngListino & ") indicato per l'articolo " & CodiceArticolo & " non esiste, Impossibile continuare")
            End If
        Catch ex As Exception
            MsgBox("Errore nel recupero delle informazioni" & vbCrLf & ex.Message, MsgBoxStyle.Critical, "Errore carico dati")
        Finally
            Try
                ' reader2 may be Nothing or already closed at this point; any error here is
                ' ignored.
                reader2.Close()
            Catch ex As Exception

            End Try

            ' The connection is closed only if this call opened it.
            If blnAperta = False Then
                Try
                    frmMain.MDBConnection.Close()
                Catch ex As Exception

                End Try
            End If

        End Try
        Return decRet
    End Function

    ''' <summary>
    ''' Checked Standard enables the tier price boxes and the tier-2 toggle; unchecked disables
    ''' them.
    ''' </summary>
    Private Sub chkListinoStandard_CheckedChanged(sender As Object, e As EventArgs) Handles chkListinoStandard.CheckedChanged
        boxPrezzo1.Enabled = chkListinoStandard.Checked
        boxPrezzo2.Enabled = chkListinoStandard.Checked
        chkAttivaFascia2.Enabled = chkListinoStandard.Checked
    End Sub

    ''' <summary>
    ''' Any change of this box, checked or unchecked, clears both reference fields, so code that
    ''' checks it must write the ID and name afterwards.
    ''' </summary>
    Private Sub chkListinoRif_CheckedChanged(sender As Object, e As EventArgs) Handles chkListinoRif.CheckedChanged
        txtListinoRif.Text = ""
        txtIDListinoRif.Text = ""
    End Sub

    ''' <summary>
    ''' Opens the list picker; an empty CodiceListino means no choice, and the row is set back to
    ''' its own prices.
    ''' </summary>
    Private Sub cmbCercaListinoRif_Click(sender As Object, e As EventArgs) Handles cmbCercaListinoRif.Click
        Dim frm As New frmScegliListino
        frm.avvia()

        If frm.CodiceListino <> "" Then
            ' Checked before the fields are written because its handler clears them.
            chkListinoRif.Checked = True
            txtIDListinoRif.Text = frm.CodiceListino
            txtListinoRif.Text = frm.NomeListino
        Else
            txtIDListinoRif.Text = ""
            txtListinoRif.Text = ""
            chkListinoStandard.Checked = True
        End If

    End Sub

    ''' <summary>
    ''' Chooses the reference list used by optListino in btnApplica; an empty choice clears it, and
    ''' btnApplica then writes DBNull.
    ''' </summary>
    Private Sub cmdScegliValoreListino_Click(sender As Object, e As EventArgs) Handles cmdScegliValoreListino.Click
        Dim frm As New frmScegliListino
        frm.avvia()
        If frm.CodiceListino <> "" Then
            txtValoreIDListinoScelto.Text = frm.CodiceListino
            txtValoreListinoScelto.Text = frm.NomeListino
        Else
            txtValoreIDListinoScelto.Text = ""
            txtValoreListinoScelto.Text = ""
        End If

    End Sub
End Class
