''' <summary>
''' Edits the customer selected in frmClienti.DataGridCliente. It is the edit twin of frmAddCliente:
''' same fields, loaded with cmdLeggiCliente and saved with cmdModificaCliente.
''' </summary>
Public Class frmModificaCliente
    Dim CodiceCliente As Long
    Dim SyncErwin As Integer

    Private Sub frmModificaCliente_Load(sender As Object, e As EventArgs) Handles Me.Load
        Dim rs As SqlClient.SqlDataReader

        ' The record is taken from the row selected in the customer grid; frmClienti checks that
        ' a row is selected before opening this form.
        CodiceCliente = CLng(frmClienti.DataGridCliente.CurrentRow.Cells("Codice").Value)
        SyncErwin = 0

        ' Runs before the combos are bound, so a record that is not found leaves every field blank
        ' and the parent combo disabled.
        pulisciCampi()

        ' One connection serves all the reads below; the Finally closes it whichever read fails.
        frmMain.MDBConnection.Open()
        Try
            '##########################################LISTINO##############################
            Dim da As New SqlClient.SqlDataAdapter(frmMain.cmdLeggiNomeListini)
            Dim dt As New DataTable()
            ' Fill leaves an already open connection open, so the reads that follow can reuse it.
            da.Fill(dt)

            ' With ValueMember set to Codice, SelectedValue holds the price-list code that
            ' btnConferma sends as @Listino.
            cmbListino.DataSource = dt.DefaultView
            cmbListino.DisplayMember = "NomeListino"
            cmbListino.ValueMember = "Codice"

            '##########################################CLIENTEDI##############################
            Dim da2 As New SqlClient.SqlDataAdapter(frmMain.cmdLeggiClienti)
            Dim dt2 As New DataTable()
            da2.Fill(dt2)
            cmbClienteDi.DataSource = dt2.DefaultView
            cmbClienteDi.DisplayMember = "RagioneSociale"
            cmbClienteDi.ValueMember = "Codice"

            ' Binding a DataSource selects the first row, so both combos are cleared before the
            ' record's own values are set.
            cmbListino.SelectedIndex = -1
            cmbClienteDi.SelectedIndex = -1

            '##########################################CLIENTE##############################
            frmMain.cmdLeggiCliente.Parameters("@Codice").Value = CodiceCliente
            rs = frmMain.cmdLeggiCliente.ExecuteReader()
            If rs.Read() Then
                ' Unlike the other fields this one goes through no Testo call: the row was found
                ' by this column.
                txtCodice.Text = rs("Codice")
                txtCodiceGestionale.Text = Testo(rs("CodiceGestionale"))
                txtRagioneSociale.Text = Testo(rs("RagioneSociale"))
                txtCap.Text = Testo(rs("Cap"))
                txtVia.Text = Testo(rs("Via"))
                txtCitta.Text = Testo(rs("Citta"))
                txtProvincia.Text = Testo(rs("Provincia"))
                txtTelefono.Text = Testo(rs("Telefono"))
                txtFax.Text = Testo(rs("Fax"))
                txtPartitaIVA.Text = Testo(rs("PartitaIva"))
                txtCodiceFiscale.Text = Testo(rs("CodiceFiscale"))

                ' A NULL price list leaves the combo on -1, as cleared above, and the save then
                ' writes NULL.
                If rs("CodiceListino") IsNot DBNull.Value Then
                    cmbListino.SelectedValue = rs("CodiceListino")
                End If

                ' Checking the box enables the combo through CheckStateChanged (set through
                ' CheckState: under Mono, setting Checked raises only CheckedChanged); the parent is
                ' selected afterwards, because unchecking clears the combo.
                If rs("CodiceClienteDi") IsNot DBNull.Value Then
                    chkClienteDi.CheckState = CheckState.Checked
                    cmbClienteDi.SelectedValue = rs("CodiceClienteDi")
                End If

                ' Type 0 (or none) is a customer, any other value a supplier.
                If rs("Tipo") IsNot DBNull.Value AndAlso CInt(rs("Tipo")) <> 0 Then
                    chkCliente.Checked = False
                    chkFornitore.Checked = True
                Else
                    chkFornitore.Checked = False
                    chkCliente.Checked = True
                End If
            End If
            ' The reader must be closed before the next command runs on the same connection, or
            ' ExecuteScalar fails because a reader is still open.
            rs.Close()

            ' cmdLeggiCliente does not return SyncErwin; it is read here and saved unchanged.
            Dim cmdSyncErwin As New SqlClient.SqlCommand("SELECT SyncErwin FROM Cliente WHERE Codice = @Codice", frmMain.MDBConnection)
            cmdSyncErwin.Parameters.Add(New SqlClient.SqlParameter("@Codice", SqlDbType.Int))
            cmdSyncErwin.Parameters("@Codice").Value = CodiceCliente
            Dim objSync As Object = cmdSyncErwin.ExecuteScalar()
            ' ExecuteScalar gives Nothing when no row matches and DBNull when the column is NULL;
            ' in both cases SyncErwin keeps 0.
            If objSync IsNot Nothing AndAlso objSync IsNot DBNull.Value Then
                SyncErwin = CInt(objSync)
            End If
        Catch ex As Exception
            ' The form still opens after this error, showing whatever was read before the failure.
            frmMain.logger.Error("Errore nella lettura del cliente", ex)
            MsgBox("Errore nella lettura del cliente." & vbCrLf & ex.Message, MsgBoxStyle.Critical)
        Finally
            frmMain.MDBConnection.Close()
        End Try

        ' Moves the focus away from the parent combo, which settaComboClienteDi focuses when Load
        ' checks the box.
        txtCodiceGestionale.Focus()

    End Sub

    ''' <summary>
    ''' A NULL column gives an empty string.
    ''' </summary>
    Private Function Testo(ByVal valore As Object) As String
        If valore Is DBNull.Value OrElse valore Is Nothing Then
            Return ""
        End If
        ' Non-text columns come back as their text form, e.g. a numeric Cap of 20100 gives
        ' "20100".
        Return CStr(valore)
    End Function

    ''' <summary>
    ''' Resets every field to an empty customer record of type customer (not supplier), with no
    ''' price list and no parent.
    ''' </summary>
    Private Sub pulisciCampi()

        txtCodice.Text = ""
        txtCodiceGestionale.Text = ""
        txtRagioneSociale.Text = ""
        txtCap.Text = ""
        txtVia.Text = ""
        txtCitta.Text = ""
        txtProvincia.Text = ""
        txtTelefono.Text = ""
        txtFax.Text = ""
        cmbListino.SelectedIndex = -1
        txtPartitaIVA.Text = ""
        txtCodiceFiscale.Text = ""

        cmbClienteDi.SelectedIndex = -1
        chkClienteDi.Checked = False
        chkCliente.Checked = True

        ' Called directly because chkClienteDi may already be unchecked, so setting it to False
        ' fires no CheckStateChanged and the combo would stay enabled.
        settaComboClienteDi()

    End Sub

    ''' <summary>
    ''' Fills every parameter of the shared cmdModificaCliente from the fields, runs the update,
    ''' then refreshes frmClienti and closes. On a failed update the form stays open so the values
    ''' can be corrected.
    ''' </summary>
    Private Sub btnConferma_Click(sender As Object, e As EventArgs) Handles btnConferma.Click
        Try
            ' Only the management code is checked; every other text field is saved as typed, empty
            ' strings included.
            If txtCodiceGestionale.Text <> "" Then
                frmMain.MDBConnection.Open()
                frmMain.cmdModificaCliente.Parameters("@CodiceGestionale").Value = txtCodiceGestionale.Text
                frmMain.cmdModificaCliente.Parameters("@RagioneSociale").Value = txtRagioneSociale.Text
                frmMain.cmdModificaCliente.Parameters("@Cap").Value = txtCap.Text
                frmMain.cmdModificaCliente.Parameters("@Via").Value = txtVia.Text
                frmMain.cmdModificaCliente.Parameters("@Citta").Value = txtCitta.Text
                frmMain.cmdModificaCliente.Parameters("@Provincia").Value = txtProvincia.Text
                frmMain.cmdModificaCliente.Parameters("@Telefono").Value = txtTelefono.Text
                frmMain.cmdModificaCliente.Parameters("@Fax").Value = txtFax.Text
                ' SelectedValue is Nothing when the combo has no item, so both tests lead to NULL.
                If cmbListino.SelectedIndex = -1 OrElse cmbListino.SelectedValue Is Nothing Then
                    frmMain.cmdModificaCliente.Parameters("@Listino").Value = Convert.DBNull
                Else
                    frmMain.cmdModificaCliente.Parameters("@Listino").Value = cmbListino.SelectedValue
                End If
                ' The parent is saved only when the box is checked and a row is chosen; otherwise
                ' NULL is written, so unchecking the box removes an existing link.
                If chkClienteDi.Checked AndAlso cmbClienteDi.SelectedIndex <> -1 AndAlso cmbClienteDi.SelectedValue IsNot Nothing Then
                    frmMain.cmdModificaCliente.Parameters("@ClienteDi").Value = cmbClienteDi.SelectedValue
                Else
                    frmMain.cmdModificaCliente.Parameters("@ClienteDi").Value = Convert.DBNull
                End If
                frmMain.cmdModificaCliente.Parameters("@PartitaIva").Value = txtPartitaIVA.Text
                frmMain.cmdModificaCliente.Parameters("@CodiceFiscale").Value = txtCodiceFiscale.Text
                ' Only chkCliente decides the type: unchecked gives 1, matching Load, which treats
                ' any non-zero Tipo as a supplier.
                If chkCliente.Checked Then
                    frmMain.cmdModificaCliente.Parameters("@Tipo").Value = 0
                Else
                    frmMain.cmdModificaCliente.Parameters("@Tipo").Value = 1
                End If
                frmMain.cmdModificaCliente.Parameters("@SyncErwin").Value = SyncErwin
                frmMain.cmdModificaCliente.Parameters("@Codice").Value = CodiceCliente
                ' This inner handler closes the connection itself and exits, so the outer
                ' handler's message does not also appear.
                Try
                    frmMain.cmdModificaCliente.ExecuteNonQuery()
                Catch ex As Exception
                    MsgBox("Modifica i campi: alcuni non sono corretti")
                    frmMain.logger.Error("Modifica i campi: alcuni non sono corretti", ex)
                    frmMain.MDBConnection.Close()
                    Exit Sub
                End Try
                frmMain.MDBConnection.Close()

                ' The list is refreshed before closing so that it shows the changed record.
                frmClienti.aggiornaDatagrid()
                Me.Close()
            Else
                frmMain.logger.Error("Tentativo di salvare un cliente con codice gestionale vuoto")
                MsgBox("Errore: Tentativo di salvare un cliente con codice gestionale vuoto", MsgBoxStyle.Critical)
                txtCodiceGestionale.Focus()
            End If
        Catch ex As Exception
            frmMain.logger.Error("Errore nella modifica del cliente", ex)
            MsgBox("Errore nella modifica del cliente. Riprovare l'operazione", MsgBoxStyle.Critical)
            ' Wrapped so that a failure while closing does not escape the handler after its
            ' message has been shown.
            Try
                frmMain.MDBConnection.Close()
            Catch
            End Try
        End Try
    End Sub

    Private Sub btnAnnulla_Click(sender As Object, e As EventArgs) Handles btnAnnulla.Click
        Me.Close()
    End Sub

    Private Sub cmbListino_KeyUp(sender As Object, e As KeyEventArgs) Handles cmbListino.KeyUp
        ComboTools.AutoComplete(cmbListino, e)
    End Sub

    Private Sub chkClienteDi_CheckStateChanged(sender As Object, e As EventArgs) Handles chkClienteDi.CheckStateChanged
        settaComboClienteDi()
    End Sub

    ''' <summary>
    ''' Keeps the parent combo in step with the box. Unchecking clears the selection, and
    ''' btnConferma also ignores the combo then.
    ''' </summary>
    Private Sub settaComboClienteDi()
        If chkClienteDi.Checked Then
            cmbClienteDi.Enabled = True
            ' During Load this focus is later overridden by the management-code field.
            cmbClienteDi.Focus()
        Else
            cmbClienteDi.SelectedIndex = -1
            cmbClienteDi.Enabled = False
        End If

    End Sub

    Private Sub cmbClienteDi_KeyUp(sender As Object, e As KeyEventArgs) Handles cmbClienteDi.KeyUp
        ComboTools.AutoComplete(cmbClienteDi, e)
    End Sub

End Class
