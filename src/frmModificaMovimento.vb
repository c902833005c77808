' Edits an existing stock movement. On load it fills the status and article combos, reads the
' movement selected in frmMovimenti's grid through frmMain's shared command, and fills the fields.
' Confirm checks quantity and article, writes the row back with frmMain's update command,
' refreshes the grid and closes. The article can come from a management code typed in
' txtGestionale and confirmed with Enter, or from the article picker; the lot comes from the lot
' picker. Each database step opens and closes the one shared frmMain connection, so it must be
' closed when the next step begins.
Imports System.Data.SqlClient

Public Class frmModificaMovimento

    Private Sub frmModificaMovimento_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        ' Focus starts in the management-code box, so the user can type a code and press Enter to
        ' look up the article.
        txtGestionale.Focus()
    End Sub


    Private Sub frmModificaMovimento_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Dim CodiceMovimento As Long
        Dim Dr As SqlDataReader = Nothing
        Try
            ' CODICI CMBSTATO ALL'INTERNO DEL FILE VB 
            cmbStato.Items.Clear()
            ' The status codes are fixed here, "C" for load and "S" for unload; cmbValue items
            ' expose them through Display and Value.
            Dim listaStati As New ArrayList
            listaStati.Add(New cmbValue("Carico", "C"))
            listaStati.Add(New cmbValue("Scarico", "S"))
            cmbStato.DataSource = listaStati
            cmbStato.DisplayMember = "Display"
            cmbStato.ValueMember = "Value"
            'SCARICO COMBOARTICOLO 
            Dim da As SqlDataAdapter
            ' The adapter opens the closed shared connection for Fill and closes it again, so it
            ' is closed before the explicit Open below.
            da = New SqlDataAdapter(frmMain.cmdCaricaComboArticoli)
            Dim t1 As New DataTable
            da.Fill(t1)
            cmbArticolo.Refresh()
            cmbArticolo.DataSource = t1.DefaultView
            cmbArticolo.DisplayMember = "Descrizione"
            cmbArticolo.ValueMember = "Codice"
            ' The movement key comes from the grid's current row; if there is none, the exception
            ' lands in the Catch.
            CodiceMovimento = CLng(frmMovimenti.grdMovimenti.CurrentRow.Cells("Codice").Value)
            frmMain.MDBConnection.Open()
            frmMain.cmdLeggiMovimento.Parameters("@Codice").Value = CodiceMovimento
            Dr = frmMain.cmdLeggiMovimento.ExecuteReader
            If Dr.Read Then
                txtCodice.Text = Dr("Codice")
                txtQuantita.Text = Dr("Quantita")
                txtLotto.Text = IIf(Dr("Lotto") Is DBNull.Value, "", Dr("Lotto"))

                ' A null lot id becomes "", and btnConferma turns "" back into DBNull, so a
                ' missing lot stays null when saved.
                If Dr("IDLotto") Is DBNull.Value Then
                    txtIDLotto.Text = ""
                Else
                    txtIDLotto.Text = Dr("IDLotto")
                End If
                dtData.Value = Dr("Data")
                ' Trim lets a padded value such as "C " still match the combo value "C".
                cmbStato.SelectedValue = Trim(Dr("Stato"))
                ' The article is selected from the grid row's CodiceArticolo, not from the reader.
                cmbArticolo.SelectedValue = frmMovimenti.grdMovimenti.CurrentRow.Cells("CodiceArticolo").Value

            End If
        Catch ex As Exception
            frmMain.logger.Error("Errore nell'apertura del movimento", ex)
            MsgBox("Non è stato possibile aprire il movimento. Ritentare con l'operazione" + vbCrLf + ex.Message, vbCritical, "Errore")
        Finally
            ' Each close has its own Try, so a failed reader close still lets the connection
            ' close.
            Try
                Dr.Close()
            Catch ex As Exception

            End Try
            Try
                frmMain.MDBConnection.Close()
            Catch ex As Exception

            End Try
        End Try
    End Sub

    Private Sub btnConferma_Click(sender As System.Object, e As System.EventArgs) Handles btnConferma.Click
        'controllo che non ci siano campi vuoti o invalidi. 
        If (txtQuantita.Text <> "") And (txtQuantita.Text IsNot Nothing) Then
            ' Dots become commas, so "2.5" is read as 2,5 by IsNumeric and CDbl under a
            ' comma-decimal culture.
            txtQuantita.Text = Replace(txtQuantita.Text, ".", ",")
            If Not IsNumeric(txtQuantita.Text) Or cmbArticolo.SelectedValue Is Nothing Then
                MsgBox("Modifica i campi, alcuni non sono corretti.", vbOKOnly)
                Return
            End If
        Else
            MsgBox("Devi inserire la quantita.", vbOKOnly)
            Return
        End If

        Try
            frmMain.MDBConnection.Open()
            ' txtCodice was filled on load and picks the row to update.
            frmMain.cmdModificaMovimenti.Parameters("@Codice").Value = txtCodice.Text
            frmMain.cmdModificaMovimenti.Parameters("@CodiceArticolo").Value = cmbArticolo.SelectedValue
            frmMain.cmdModificaMovimenti.Parameters("@Quantita").Value = CDbl(txtQuantita.Text)
            frmMain.cmdModificaMovimenti.Parameters("@Data").Value = dtData.Value
            frmMain.cmdModificaMovimenti.Parameters("@Stato").Value = cmbStato.SelectedValue

            ' An empty lot id is written as DBNull.
            If txtIDLotto.Text = "" Then
                frmMain.cmdModificaMovimenti.Parameters("@IDLotto").Value = DBNull.Value
            Else
                frmMain.cmdModificaMovimenti.Parameters("@IDLotto").Value = txtIDLotto.Text
            End If


            frmMain.cmdModificaMovimenti.ExecuteNonQuery()

        Catch ex As Exception
            ' On failure the connection is closed and the form stays open, so the user can correct
            ' the fields.
            MsgBox("Modifica i campi: alcuni non sono corretti: " + ex.Message, vbOKOnly)
            frmMain.MDBConnection.Close()
            Exit Sub
        End Try
        frmMain.MDBConnection.Close()
        ' The grid is refreshed only after a successful update.
        frmMovimenti.aggiornaDataGrid()
        Me.Close()
    End Sub


    Private Sub btnAnnulla_Click(sender As System.Object, e As System.EventArgs) Handles btnAnnulla.Click
        Me.Close()
    End Sub

    Private Sub cmbArticolo_KeyUp(sender As Object, e As KeyEventArgs) Handles cmbArticolo.KeyUp

        ComboTools.AutoComplete(cmbArticolo, e)

    End Sub

    Private Sub txtGestionale_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtGestionale.KeyPress
        If e.KeyChar = vbCr Then
            ImpostaCodiceCorretto()
        End If
    End Sub

    Private Sub ImpostaCodiceCorretto()
        ' ExecuteScalar gives Nothing when no article matches, and CLng(Nothing) is 0, so 0 means
        ' "not found" and clears the combo.
        Dim retVal As Long = 0

        ' Open sits outside the Try, so a failed open goes to the caller without a Close.
        frmMain.MDBConnection.Open()
        Try
            frmMain.cmdTrovaCodiceArticoloDaCodiceGestionale.Parameters("@CodiceGestionale").Value = txtGestionale.Text
            retVal = CLng(frmMain.cmdTrovaCodiceArticoloDaCodiceGestionale.ExecuteScalar())
        Finally
            frmMain.MDBConnection.Close()
        End Try

        If retVal <> 0 Then
            ' The combo's values are the Integer codes; Mono matches SelectedValue with Equals, so a
            ' Long would select nothing.
            cmbArticolo.SelectedValue = CInt(retVal)
            ' After a match the cursor moves on to the quantity.
            txtQuantita.Focus()
        Else
            cmbArticolo.SelectedIndex = -1
        End If
    End Sub
    Private Sub cmdCercaArticolo_Click(sender As System.Object, e As System.EventArgs) Handles cmdCercaArticolo.Click

        Dim fsa As New frmScegliArticolo
        fsa.avvia(frmScegliArticolo.TipoVisualizzazioneGrigliaArticolo.Altro)
        If fsa.CodiceArticolo Is Nothing Then
            Return
        Else
            ' The picked article is set on the combo, then ImpostaCodiceCorretto looks it up again
            ' by management code, which may replace or clear that selection.
            txtGestionale.Text = fsa.CodiceGestionale
            cmbArticolo.SelectedValue = fsa.CodiceArticolo
            ImpostaCodiceCorretto()
        End If
    End Sub

    Private Sub cmbArticolo_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cmbArticolo.SelectedIndexChanged

    End Sub


    Private Sub cmdCercaLotto_Click(sender As Object, e As EventArgs) Handles cmdCercaLotto.Click
        ' A lot can only be chosen after an article is picked; its code is passed to the lot
        ' picker as a string.
        If cmbArticolo.SelectedItem Is Nothing Then
            Return
        Else
            frmScegliLotto.avvia(CStr(cmbArticolo.SelectedValue), True, frmScegliLotto.TipoVisualizzazioneGrigliaSceltaLotto.Altro, True)
            If frmScegliLotto.CodiceLotto Is Nothing AndAlso frmScegliLotto.CodiceLotto = "" Then
                Return
            Else
                ' The picker fills the lot code, its expiry in txtNoteLotto, and the lot id that
                ' btnConferma saves.
                txtLotto.Text = frmScegliLotto.CodiceLotto
                txtNoteLotto.Value = CDate(frmScegliLotto.DataScadenza)
                txtIDLotto.Text = frmScegliLotto.IDLotto
            End If

        End If
    End Sub
End Class
