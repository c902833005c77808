''' <summary>
''' Maximizes itself whenever activated, then on load fills the lot table and the lot-transformation
''' view into the shared dataset and formats the two quantity columns of the article grid; the
''' cancel button closes it.
''' </summary>
Public Class frmTrasformazioniLotti

    Private Sub frmTrasformazioniLotti_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Me.WindowState = FormWindowState.Maximized
    End Sub

    Private Sub frmTrasformazioniLotti_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.VwTrasfLottoArtTableAdapter.Fill(Me.DbZalsarex1.vwTrasfLottoArt)
        AggiornaGriglia()
    End Sub

    Private Sub AggiornaGriglia()

        Me.LottoTableAdapter.Fill(Me.DbZalsarex1.Lotto)
        Me.VwTrasfLottoArtTableAdapter.Fill(Me.DbZalsarex1.vwTrasfLottoArt)

        ' Format "0.0000" always shows four decimal places, for example 2.5 appears as 2.5000.
        Me.DataGridArticoli.RootTable.Columns("Qta").FormatString = "0.0000"
        Me.DataGridArticoli.RootTable.Columns("QtaResidua").FormatString = "0.0000"
    End Sub

    Private Sub btnAnnulla_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAnnulla.Click
        Me.Close()
    End Sub
End Class
