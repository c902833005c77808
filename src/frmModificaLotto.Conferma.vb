' Handles the lot-edit form's buttons and fills the article combo from the database. Confirm saves
' the lot, makes the entered quantity the new original, then reloads the grid.
Imports System.Data.SqlClient
Imports Janus.Windows.GridEX
Partial Public Class frmModificaLotto
    Inherits System.Windows.Forms.Form

    Private Sub btnAnnulla_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAnnulla.Click
        Me.Close()
    End Sub

    Private Sub btnConferma_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnConferma.Click
        ModificaLotto()
        ' Runs after ModificaLotto, so the saved quantity becomes the baseline shown as original.
        txtQtaEffettivaOriginale.Text = txtQuantita.Text

        CaricaGriglia()
    End Sub

    Private Sub caricaCombi()
        ' Opened before Try, so Finally closes the shared connection only once opening succeeded.
        frmMain.MDBConnection.Open()
        Try
        Dim cmbDatAdapter As New SqlDataAdapter(frmMain.cmdCaricaComboArticoli)
        Dim cmbData As New DataTable

        cmbDatAdapter.Fill(cmbData)
        cmbArticolo.Refresh()
        cmbArticolo.DataSource = cmbData.DefaultView
        cmbArticolo.DisplayMember = "Descrizione"
        ' The combo shows each row's Descrizione and returns its Codice as SelectedValue.
        cmbArticolo.ValueMember = "Codice"


        Finally
            frmMain.MDBConnection.Close()
        End Try
    End Sub
End Class
