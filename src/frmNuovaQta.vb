''' <summary>
''' A modal prompt that returns the text typed in txtQta when confirmed by Enter or OK, and "0" when
''' closed any other way.
''' </summary>
Public Class frmNuovaQta

    Dim qtaConfermata As String

    Public Function avvia(ByVal qta As String) As String
        txtQta.Text = qta
        ' Assigning 0 stores "0", which is the result if the form closes unconfirmed.
        qtaConfermata = 0
        txtQta.SelectAll()
        txtQta.Focus()

        ShowDialog()
        Return qtaConfermata
    End Function

    Private Sub txtQta_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtQta.KeyPress
        If (e.KeyChar = vbCr) Then
            qtaConfermata = txtQta.Text
            Me.Close()
        End If
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        qtaConfermata = txtQta.Text
        Me.Close()
    End Sub
End Class
