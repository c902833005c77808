' Handles the lot form's confirm and cancel buttons and fills the article combo; confirming
' inserts a lot when the ID box is empty, otherwise updates it and reloads the grid.
Partial Public Class frmAddLotto
    Inherits System.Windows.Forms.Form

    Private Sub btnAnnulla_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAnnulla.Click
        Me.Close()
    End Sub

    Private Sub btnConferma_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnConferma.Click
        If Me.txtIDLotto.Text = "" Then
            InserisciLotto(True)
        Else
            ModificaLotto()
            ' The saved quantity becomes the new original quantity.
            txtQtaEffettivaOriginale.Text = txtQuantita.Text
            Me.CaricaGriglia()
        End If
    End Sub

    Private Sub caricaCombi()
        frmMain.MDBConnection.Open()
        Try
        Dim daCaricaArticoli As New SqlClient.SqlDataAdapter(frmMain.cmdCaricaComboArticoli)
        Dim dtCaricaArticoli As New DataTable
        daCaricaArticoli.Fill(dtCaricaArticoli)

        cmbArticolo.Refresh()
        cmbArticolo.DataSource = dtCaricaArticoli.DefaultView
        cmbArticolo.DisplayMember = "Descrizione"
        cmbArticolo.ValueMember = "Codice"
        ' Binding selects the first row, so -1 leaves no article chosen.
        cmbArticolo.SelectedIndex = -1

        Finally
            ' Runs even if Fill throws, leaving the shared connection closed.
            frmMain.MDBConnection.Close()
        End Try
    End Sub

End Class
