''' <summary>
''' Registers a new barcode for an article. On load the form takes a new progressive code, fills the
''' article combo and clears the fields. Pressing Enter in the management-code box selects the
''' matching article. Confirm rejects a barcode that is already assigned, inserts the row, refreshes
''' frmBarCodes' grid and closes. Each handler opens frmMain.MDBConnection before its database work
''' and closes it afterwards.
''' </summary>
Public Class frmAddBarCode

    Private Sub frmAddBarCode_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' Focus returns to the management-code box on each activation, so a code can be typed or
        ' scanned at once.
        txtGestionale.Focus()
    End Sub

    Dim NuovoCodice As Int64
    Private Sub frmAddBarCode_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        NuovoCodice = frmMain.assegnaProgressivo("CodiceBarCode")
        ' The insert reads @Codice back from this text box, not from NuovoCodice.
        txtCodice.Text = NuovoCodice
        frmMain.MDBConnection.Open()
        Dim aArticoli As New SqlClient.SqlDataAdapter(frmMain.cmdCaricaComboArticoli)
        Dim dtArticoli As New DataTable
        aArticoli.Fill(dtArticoli)
        cmbArticoli.Refresh()
        ' The combo shows Descrizione, while Codice becomes SelectedValue, which is stored as
        ' @CodiceArticolo.
        Me.cmbArticoli.DataSource = dtArticoli.DefaultView
        Me.cmbArticoli.DisplayMember = "Descrizione"
        Me.cmbArticoli.ValueMember = "Codice"
        frmMain.MDBConnection.Close()
        ' Clearing after binding leaves no article preselected, so Confirm refuses until one is
        ' chosen.
        pulisciCampi()
    End Sub

    Private Sub pulisciCampi()
        txtGestionale.Text = ""
        txtBarCode.Text = ""
        cmbArticoli.SelectedIndex = -1
    End Sub

    Private Sub btnConferma_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnConferma.Click
        Dim Trovati As Int64

        If cmbArticoli.SelectedIndex = -1 Then
            MsgBox("Devi selezionare un articolo!")
            Exit Sub
        End If

        frmMain.MDBConnection.Open()
        frmMain.cmdEsisteBarCode.Parameters("@Barcode").Value = txtBarCode.Text
        ' Any count above zero means the barcode already exists and blocks the insert.
        Trovati = CLng(frmMain.cmdEsisteBarCode.ExecuteScalar)

        If Trovati > 0 Then
            MsgBox("Il codice a barre è già assegnato !")
            frmMain.MDBConnection.Close()
            Exit Sub
        End If

        frmMain.cmdInserisciBarCode.Parameters("@Codice").Value = txtCodice.Text
        frmMain.cmdInserisciBarCode.Parameters("@BarCode").Value = txtBarCode.Text
        frmMain.cmdInserisciBarCode.Parameters("@CodiceArticolo").Value = cmbArticoli.SelectedValue

        Try
            frmMain.cmdInserisciBarCode.ExecuteNonQuery()
        Catch ex As Exception
            ' Every insert error gets this one message, and the form stays open so the fields can
            ' be corrected.
            MsgBox("Modifica i campi: alcuni non sono corretti")
            frmMain.MDBConnection.Close()
            Exit Sub
        End Try

        frmMain.MDBConnection.Close()
        ' The list grid is refreshed before closing, so the new barcode shows there.
        frmBarCodes.aggiornaDataGrid()
        Me.Close()
    End Sub

    Private Sub btnAnnulla_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAnnulla.Click
        Me.Close()
    End Sub

    Private Sub cmbArticoli_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbArticoli.KeyUp
        ComboTools.AutoComplete(cmbArticoli, e)
    End Sub

    Private Sub txtGestionale_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtGestionale.KeyUp
        Dim CodiceArticolo As Int64
        CodiceArticolo = 0

        If e.KeyCode = Keys.Enter Then
            frmMain.MDBConnection.Open()

            frmMain.cmdTrovaCodiceArticoloDaCodiceGestionale.Parameters("@CodiceGestionale").Value = txtGestionale.Text

            ' A lookup with no row returns Nothing, which CLng turns into 0, so the selection
            ' below is cleared.
            CodiceArticolo = CLng(frmMain.cmdTrovaCodiceArticoloDaCodiceGestionale.ExecuteScalar)
            frmMain.MDBConnection.Close()

            If CodiceArticolo <> 0 Then
                ' The combo's Codice values are Integer; Mono's ComboBox matches a Long to none.
                cmbArticoli.SelectedValue = CInt(CodiceArticolo)
            Else
                cmbArticoli.SelectedIndex = -1
            End If

        End If
    End Sub

End Class
