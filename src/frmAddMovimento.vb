' Records one stock movement, either a load "C" or an unload "S", for one article and optionally
' one lot. On load it takes a new progressive code from frmMain, fills the state and article
' combos, then resets the inputs. The user picks the article by typing a management code and
' pressing Enter, or through frmScegliArticolo, and can pick a lot through frmScegliLotto.
' Confirming validates the input, fills frmMain's shared insert command, runs it, refreshes
' frmMovimenti's grid and closes the form. Each database step opens frmMain.MDBConnection and
' closes it again.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Public Class frmAddMovimento


    ''' <summary>
    ''' Untyped, so it is an Object. It holds the progressive assigned at load and shown in
    ''' txtCodice; the insert reads txtCodice.Text, not this field.
    ''' </summary>
    Public NuovoCodice
    ''' <summary>
    ''' Sets the defaults: no article, empty quantity, today's date, an expiry one year ahead, and
    ''' the state back to "C".
    ''' </summary>
    Private Sub pulisciCampi()
        cmbArticolo.SelectedIndex = -1
        txtQuantita.Text = ""
        dtData.Value = Now
        txtNoteLotto.Value = Now.AddYears(1)
        ' This only selects "Carico" once caricaCombi has bound the combo with ValueMember
        ' "Value", so the load handler calls caricaCombi first.
        cmbStato.SelectedValue = "C"
    End Sub
    Private Sub caricaCombi()
        cmbStato.Items.Clear()
        Dim Stati As New ArrayList
        ''carica manualmente i tipi
        Stati.Add(New cmbValue("Carico", "C"))
        Stati.Add(New cmbValue("Scarico", "S"))
        ''--------

        cmbStato.DataSource = Stati
        cmbStato.DisplayMember = "Display"
        cmbStato.ValueMember = "Value"

        frmMain.MDBConnection.Open()
        Dim da As New SqlDataAdapter(frmMain.cmdCaricaComboArticoli)
        Dim dt As New DataTable

        da.Fill(dt)


        cmbArticolo.Refresh()
        cmbArticolo.DataSource = dt.DefaultView
        cmbArticolo.DisplayMember = "Descrizione"
        cmbArticolo.ValueMember = "Codice"
        frmMain.MDBConnection.Close()


    End Sub

    Private Sub frmAddMovimento_Activated(sender As System.Object, e As System.EventArgs) Handles Me.Activated
        ' Each time the form is activated, focus returns to the management-code box so a code can
        ' be typed at once.
        txtGestionale.Focus()
    End Sub

    Private Sub frmAddMovimento_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        NuovoCodice = frmMain.assegnaProgressivo("CodiceMovimento")
        txtCodice.Text = NuovoCodice

        txtNoteLotto.Value = Now
        caricaCombi()

        pulisciCampi()
    End Sub

    Private Sub btnAnnulla_Click(sender As System.Object, e As System.EventArgs) Handles btnAnnulla.Click
        Me.Close()
    End Sub

    Private Sub btnConferma_Click(sender As System.Object, e As System.EventArgs) Handles btnConferma.Click
        ' An empty quantity is rejected. Otherwise a dot becomes a comma, so under a comma-decimal
        ' culture "2.5" turns into "2,5", which IsNumeric accepts and CDbl reads as 2.5.
        If txtQuantita.Text <> "" And txtQuantita.Text IsNot Nothing Then
            txtQuantita.Text = Replace(txtQuantita.Text, ".", ",")  ''sostituisci il punto in virgola se lo mettono
            If Not IsNumeric(txtQuantita.Text) Or cmbArticolo.SelectedValue Is Nothing Then
                MsgBox("Modifica i campi, alcuni non sono corretti.")
                Exit Sub
            End If
        Else
            MsgBox("Devi inserire la quantita.")
            Exit Sub
        End If


        Try
            frmMain.MDBConnection.Open()
            ''aggiungiamo il Movimento
            frmMain.cmdAggiungiMovimenti.Parameters("@Codice").Value = txtCodice.Text

            frmMain.cmdAggiungiMovimenti.Parameters("@CodiceArticolo").Value = cmbArticolo.SelectedValue
            frmMain.cmdAggiungiMovimenti.Parameters("@Quantita").Value = CDbl(txtQuantita.Text)
            frmMain.cmdAggiungiMovimenti.Parameters("@Data").Value = dtData.Value

            frmMain.cmdAggiungiMovimenti.Parameters("@Stato").Value = cmbStato.SelectedValue
            ' With no lot chosen, @IDLotto is sent as DBNull. A non-numeric ID makes CInt throw,
            ' which the Catch below reports.
            If txtIDLotto.Text <> "" Then
                frmMain.cmdAggiungiMovimenti.Parameters("@IDLotto").Value = CInt(txtIDLotto.Text)
            Else
                frmMain.cmdAggiungiMovimenti.Parameters("@IDLotto").Value = DBNull.Value
            End If
            ' A manual movement carries no lot note and comes from no transformation; the shared
            ' command may still hold another screen's values (frmAddLottoPF), so both are reset.
            frmMain.cmdAggiungiMovimenti.Parameters("@NoteLotto").Value = DBNull.Value
            frmMain.cmdAggiungiMovimenti.Parameters("@IDTrasformazione").Value = DBNull.Value

            frmMain.cmdAggiungiMovimenti.ExecuteNonQuery()


        Catch ex As Exception
            ' On any failure the message is shown and the connection is closed, but the form stays
            ' open so the fields can be corrected.
            MsgBox("Modifica i campi: alcuni non sono corretti: " & ex.Message)
            frmMain.MDBConnection.Close()
            Exit Sub
        End Try
        frmMain.MDBConnection.Close()


        Application.DoEvents()

        ' The list form is refreshed only after a successful insert; then this form closes.
        frmMovimenti.aggiornaDataGrid()

        Close()
    End Sub

    Private Sub cmbArticolo_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbArticolo.KeyUp
        ComboTools.AutoComplete(cmbArticolo, e)
    End Sub

    Private Sub txtGestionale_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtGestionale.KeyPress
        ' Only Enter starts the lookup; other keys just edit the code.
        If e.KeyChar = vbCr Then
            ImpostaCodiceCorretto()
        End If
    End Sub

    Private Sub ImpostaCodiceCorretto()
        Dim CodiceArticolo As Int64 = 0
        frmMain.MDBConnection.Open()
        frmMain.cmdTrovaCodiceArticoloDaCodiceGestionale.Parameters("@CodiceGestionale").Value = txtGestionale.Text
        ' The scalar is converted to Int64, and a missing row becomes 0. That is why 0 below means
        ' "not found" and clears the selection.
        CodiceArticolo = frmMain.cmdTrovaCodiceArticoloDaCodiceGestionale.ExecuteScalar
        frmMain.MDBConnection.Close()

        If CodiceArticolo <> 0 Then
            'trovato
            ' The combo's values are the Integer codes; Mono matches SelectedValue with Equals, so a
            ' Long would select nothing.
            cmbArticolo.SelectedValue = CInt(CodiceArticolo)
            txtQuantita.Focus()
        Else
            cmbArticolo.SelectedIndex = -1

        End If


    End Sub

    Private Sub txtCodice_TextChanged(sender As Object, e As EventArgs) Handles txtCodice.TextChanged

    End Sub

    Private Sub cmdCercaArticolo_Click(sender As Object, e As EventArgs) Handles cmdCercaArticolo.Click
        Dim fsa As New frmScegliArticolo
        fsa.avvia(frmScegliArticolo.TipoVisualizzazioneGrigliaArticolo.Altro)
        ' A cancelled chooser clears the code box and resets every field.
        If fsa.CodiceArticolo Is Nothing Then
            txtGestionale.Text = ""
            pulisciCampi()
            Exit Sub
        End If
        txtGestionale.Text = fsa.CodiceGestionale
        ImpostaCodiceCorretto()



    End Sub

    Private Sub Panel2_Paint(sender As Object, e As PaintEventArgs) Handles Panel2.Paint

    End Sub

    Private Sub cmdCercaLotto_Click(sender As Object, e As EventArgs) Handles cmdCercaLotto.Click
        Dim frmSL As New frmScegliLotto
        ' Passes the selected article's code to the lot chooser, which may be Nothing if no
        ' article is selected.
        frmSL.avvia(cmbArticolo.SelectedValue, True, frmScegliLotto.TipoVisualizzazioneGrigliaSceltaLotto.Altro, True)

        ' With no lot chosen, the lot fields are emptied and the expiry is shown as a null date.
        ' Otherwise the lot ID kept here becomes @IDLotto on confirm.
        If frmSL.CodiceLotto Is Nothing Then
            txtLotto.Text = ""
            txtIDLotto.Text = ""
            txtNoteLotto.IsNullDate = True
        Else
            txtLotto.Text = frmSL.CodiceLotto
            txtNoteLotto.Value = frmSL.DataScadenza
            txtIDLotto.Text = frmSL.IDLotto
        End If

    End Sub
End Class
