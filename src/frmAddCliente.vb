''' <summary>
''' Collects a new customer record and inserts it through commands and a connection owned by
''' frmMain. On load it reserves a new code with frmMain.assegnaProgressivo, fills the price-list
''' and "cliente di" combos from frmMain queries, then resets every input. On confirm it copies the
''' controls into the parameters of frmMain.cmdInserisciCliente, runs the insert, refreshes the
''' frmClienti grid and closes. Every step that uses the shared frmMain.MDBConnection opens it first
''' and closes it when done. The chkClienteDi checkbox decides, through settaComboClienteDi, whether
''' cmbClienteDi can be used and whether its value is saved.
''' </summary>
Public Class frmAddCliente
    Dim NuovoCodice As Long

    Private Sub frmAddCliente_Load(sender As Object, e As EventArgs) Handles Me.Load
        NuovoCodice = frmMain.assegnaProgressivo("CodiceCliente")

        txtCodice.Text = NuovoCodice

        ' Open sits outside the Try, so the Close in Finally runs only once the connection was
        ' actually opened.
        frmMain.MDBConnection.Open()
        Try

        '##########################################LISTINO##############################
        Dim da As New SqlClient.SqlDataAdapter(frmMain.cmdLeggiNomeListini)
        Dim dt As New DataTable()
        da.Fill(dt)

        ' SelectedValue will return the row's Codice, which confirm sends as @Listino.
        cmbListino.DataSource = dt.DefaultView
        cmbListino.DisplayMember = "NomeListino"
        cmbListino.ValueMember = "Codice"

        '##########################################CLIENTEDI##############################
        Dim da2 As New SqlClient.SqlDataAdapter(frmMain.cmdLeggiClienti)
        Dim dt2 As New DataTable()
        da2.Fill(dt2)
        ' The parent-customer choices come from the customer list read by frmMain.cmdLeggiClienti,
        ' keyed by Codice.
        cmbClienteDi.DataSource = dt2.DefaultView
        cmbClienteDi.DisplayMember = "RagioneSociale"
        cmbClienteDi.ValueMember = "Codice"

        '##########################################FINE##############################
        Finally
            frmMain.MDBConnection.Close()
        End Try

        ' Runs after both bindings because assigning a non-empty DataSource selects the first row;
        ' clearing resets both combos to no selection.
        pulisciCampi()

        txtCodiceGestionale.Focus()

    End Sub

    ''' <summary>
    ''' Restores the blank defaults: no price list, no parent customer, and chkCliente checked,
    ''' which confirm turns into Tipo 0.
    ''' </summary>
    Private Sub pulisciCampi()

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

        ' Since chkClienteDi was just unchecked, this disables cmbClienteDi.
        settaComboClienteDi()


    End Sub

    Private Sub btnConferma_Click(sender As Object, e As EventArgs) Handles btnConferma.Click
        Try
            ' The management code is the only required field; the other text boxes are sent as
            ' they are, including empty strings.
            If txtCodiceGestionale.Text <> "" Then
                frmMain.MDBConnection.Open()
                frmMain.cmdInserisciCliente.Parameters("@Codice").Value = NuovoCodice
                frmMain.cmdInserisciCliente.Parameters("@CodiceGestionale").Value = txtCodiceGestionale.Text
                frmMain.cmdInserisciCliente.Parameters("@RagioneSociale").Value = txtRagioneSociale.Text
                frmMain.cmdInserisciCliente.Parameters("@Cap").Value = txtCap.Text
                frmMain.cmdInserisciCliente.Parameters("@Via").Value = txtVia.Text
                frmMain.cmdInserisciCliente.Parameters("@Citta").Value = txtCitta.Text
                frmMain.cmdInserisciCliente.Parameters("@Provincia").Value = txtProvincia.Text
                frmMain.cmdInserisciCliente.Parameters("@Telefono").Value = txtTelefono.Text
                frmMain.cmdInserisciCliente.Parameters("@Fax").Value = txtFax.Text
                ' With no selection SelectedValue is Nothing, and DBNull is sent so the column is
                ' stored as NULL rather than a value.
                If (cmbListino.SelectedValue = Nothing) Then
                    frmMain.cmdInserisciCliente.Parameters("@Listino").Value = Convert.DBNull
                Else
                    frmMain.cmdInserisciCliente.Parameters("@Listino").Value = cmbListino.SelectedValue
                End If
                ' A parent customer is saved only when the checkbox is ticked; an unticked box
                ' always stores NULL, even if a combo value remains.
                If chkClienteDi.Checked Then
                    'Se il cliente è di un altro cliente setto il combo appropriatamente
                    If cmbClienteDi.SelectedValue = Nothing Then
                        frmMain.cmdInserisciCliente.Parameters("@ClienteDi").Value = Convert.DBNull
                    Else
                        frmMain.cmdInserisciCliente.Parameters("@ClienteDi").Value = cmbClienteDi.SelectedValue
                    End If
                Else
                    'Il cliente non è cliente di, quindi nel DB il campo va settato a NULL
                    frmMain.cmdInserisciCliente.Parameters("@ClienteDi").Value = Convert.DBNull
                End If
                frmMain.cmdInserisciCliente.Parameters("@PartitaIVA").Value = txtPartitaIVA.Text
                frmMain.cmdInserisciCliente.Parameters("@CodiceFiscale").Value = txtCodiceFiscale.Text
                ' Tipo is 0 when chkCliente is checked and 1 otherwise.
                If chkCliente.Checked Then
                    frmMain.cmdInserisciCliente.Parameters("@Tipo").Value = 0
                Else
                    frmMain.cmdInserisciCliente.Parameters("@Tipo").Value = 1
                End If
                frmMain.cmdInserisciCliente.Parameters("@SyncErwin").Value = 0
                ' An insert failure is reported as bad field input; the connection is closed and
                ' the form stays open, so the user can edit and confirm again.
                Try
                    frmMain.cmdInserisciCliente.ExecuteNonQuery()
                Catch ex As Exception
                    MsgBox("Modifica i campi: alcuni non sono corretti")
                    frmMain.logger.Error("Modifica i campi: alcuni non sono corretti", ex)
                    frmMain.MDBConnection.Close()
                    Exit Sub
                End Try
                frmMain.MDBConnection.Close()

                ' The caller's grid is refreshed only after a successful insert, so it shows the
                ' new row.
                frmClienti.aggiornaDatagrid()
                Me.Close()
            Else
                frmMain.logger.Error("Tentativo di creare un cliente con codice gestionale vuoto")
                MsgBox("Errore: Tentativo di creare un cliente con codice gestionale vuoto", MsgBoxStyle.Critical)
                txtCodiceGestionale.Focus()
            End If
        Catch ex As Exception
            ' Catches errors outside the insert itself, such as a failure to open the connection,
            ' and leaves the form open for another try.
            frmMain.logger.Error("Errore nella creazione del cliente", ex)
            MsgBox("Errore nella creazione del cliente. Riprovare l'operazione", MsgBoxStyle.Critical)
            Exit Sub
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
    ''' Enables and focuses the combo when the checkbox is ticked. Otherwise it clears and disables
    ''' the combo, so no hidden parent choice lingers. It is called both from pulisciCampi and on
    ''' every change of the checkbox state.
    ''' </summary>
    Private Sub settaComboClienteDi()
        If chkClienteDi.Checked Then
            cmbClienteDi.Enabled = True
            cmbClienteDi.Focus()
        Else
            cmbClienteDi.SelectedIndex = -1
            cmbClienteDi.Enabled = False
        End If

    End Sub


    ''' <summary>
    ''' Typing in the combo goes through the same autocomplete helper as the price-list combo.
    ''' </summary>
    Private Sub cmbClienteDi_KeyUp(sender As Object, e As KeyEventArgs) Handles cmbClienteDi.KeyUp
        ComboTools.AutoComplete(cmbClienteDi, e)
    End Sub

    Private Sub Panel2_Paint(sender As Object, e As PaintEventArgs) Handles Panel2.Paint

    End Sub

    Private Sub txtFax_TextChanged(sender As Object, e As EventArgs) Handles txtFax.TextChanged

    End Sub

    Private Sub txtCodiceFiscale_TextChanged(sender As Object, e As EventArgs) Handles txtCodiceFiscale.TextChanged

    End Sub

    Private Sub txtPartitaIVA_TextChanged(sender As Object, e As EventArgs) Handles txtPartitaIVA.TextChanged

    End Sub
End Class
