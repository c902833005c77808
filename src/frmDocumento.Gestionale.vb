' Handles a document form's buttons: two open a frmScegliDesVar picker and copy its Codice into a
' combo, one resets the transport date after a Yes answer, one reloads branches for the selected
' customer, and a helper marks the price box green when it differs from a given price.
Partial Public Class frmDocumento
    Inherits System.Windows.Forms.Form

    Private Sub btnPagamento_Click(sender As Object, e As EventArgs) Handles btnPagamento.Click
        Dim F As New frmScegliDesVar
        F.avvia("GPG")
        cmbPagamento.SelectedValue = F.Codice
    End Sub

    Private Sub btnVettore_Click(sender As Object, e As EventArgs) Handles btnVettore.Click
        Dim F As New frmScegliDesVar
        F.avvia("GVT")
        cmbVettore.SelectedValue = F.Codice
    End Sub

    Private Sub DataGridArticoliOrdinati_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridArticoliOrdinati.CellContentClick

    End Sub

    Private Sub btnImpostaDataTrasporto_Click(sender As Object, e As EventArgs) Handles btnImpostaDataTrasporto.Click
        If MsgBox("Si vuole reimpostare la data di trasporto?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Cambio data") = MsgBoxResult.Yes Then
            dtaDataTrasporto.Value = Now
        End If
    End Sub


    Private Sub EvidenziaPrezzoDiverso(decPrezzoAnagraficaOriginale)
        ' CDec throws when the text is not a number, such as when it is empty.
        If CDec(txtPrezzo.Text) <> decPrezzoAnagraficaOriginale Then
            txtPrezzo.BackColor = Color.LightGreen
        Else
            txtPrezzo.BackColor = Color.White
        End If
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Dim CodiceCliente As Integer


        ' Nothing loads when the selected value is missing or not an integer.
        If Integer.TryParse(cmbCodiceCliente.SelectedValue, CodiceCliente) Then

            CaricaComboFiliale(CodiceCliente, True)

        End If
    End Sub


End Class
