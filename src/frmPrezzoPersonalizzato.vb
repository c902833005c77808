' Lets the user add, change or remove one customer's custom price for an article. avvia stores the
' customer code and shows the form modally. The user then types a code or barcode, or picks an
' article with frmScegliArticolo. AttivaRicercaarticoloePulsanti turns that into an article code,
' caricaDatiArticolo fills the code and description, and caricaPrezzoPersonalizzato shows either
' Add or Modify/Delete. Every database step uses frmMain's single connection and prepared commands
' and opens and closes it around each step, so a method that opens the connection without checking
' needs it closed first.
Imports System.Data
Imports System.Data.SqlClient

Public Class frmPrezzoPersonalizzato

    ''' <summary>
    ''' Customer whose prices are edited; only avvia sets it, before the dialog is shown.
    ''' </summary>
    Private CodiceCliente As Long
    ''' <summary>
    ''' Article found by the last successful lookup; Add, Modify and Delete all act on it.
    ''' </summary>
    Private CodiceArticolo As Long

    Private Sub txtCodiceGenerale_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCodiceGenerale.KeyPress
        ' Only Enter (carriage return) starts the lookup, so typing alone does not query the
        ' database.
        If e.KeyChar = vbCr Then

            AttivaRicercaarticoloePulsanti()

        End If
    End Sub

    Public Sub avvia(ByVal Cod As Long)
        CodiceCliente = Cod
 
        ' ShowDialog blocks until the form closes, so avvia returns only after editing is done.
        Me.ShowDialog()
    End Sub

    Private Sub caricaPrezzoPersonalizzato(ByVal CodiceArticolo As Long, ByVal CodiceCliente As Long)

        frmMain.MDBConnection.Open()
        frmMain.cmdTrovaPrezzoPersonalizzato.Parameters.Item("@Codice").Value = CodiceCliente
        frmMain.cmdTrovaPrezzoPersonalizzato.Parameters.Item("@CodiceArticolo").Value = CodiceArticolo

        Dim reader As SqlDataReader = frmMain.cmdTrovaPrezzoPersonalizzato.ExecuteReader
        ' A row means the customer already has a price for this article: show it and offer Modify
        ' and Delete instead of Add.
        If (reader.Read()) Then

            txtPrezzo.Text = reader.Item("Prezzo1")

            btnAggiungi.Visible = False
            ' Modify takes Add's position, so one slot holds whichever action applies.
            btnConfermaModifica.Location = btnAggiungi.Location
            btnConfermaModifica.Visible = True
            btnCancella.Visible = True

        Else

            ' With no row, only Add is offered, to create a new price.
            btnAggiungi.Visible = True
            btnConfermaModifica.Visible = False
            btnCancella.Visible = False

        End If
        reader.Close()

        frmMain.MDBConnection.Close()
    End Sub

    Private Sub AttivaRicercaarticoloePulsanti()

        frmMain.MDBConnection.Open()
        frmMain.cmdTrovaCodiceArticoloDaCodiceGestionale.Parameters.Item("@CodiceGestionale").Value = txtCodiceGenerale.Text

        ' ExecuteScalar returns Nothing when no row matches, and Nothing converts to 0 as a Long.
        ' So 0 means not found, and the same text is then tried as a barcode.
        Dim CodiceTrovato As Long = frmMain.cmdTrovaCodiceArticoloDaCodiceGestionale.ExecuteScalar()

        If CodiceTrovato <> 0 Then
            ' The connection is closed before the loaders run, because caricaPrezzoPersonalizzato
            ' opens it without checking its state.
            frmMain.MDBConnection.Close()

            CodiceArticolo = CodiceTrovato

            ' The order matters: caricaDatiArticolo clears txtPrezzo, so the stored price must be
            ' loaded after it or it would be wiped.
            caricaDatiArticolo(CodiceTrovato.ToString)
            caricaPrezzoPersonalizzato(CodiceTrovato.ToString, CodiceCliente)
            txtPrezzo.Focus()
        Else
            frmMain.cmdTrovaCodiceArticoloDaBarCode.Parameters.Item("@Barcode").Value = txtCodiceGenerale.Text

            CodiceTrovato = frmMain.cmdTrovaCodiceArticoloDaBarCode.ExecuteScalar()

            If CodiceTrovato <> 0 Then
                frmMain.MDBConnection.Close()

                CodiceArticolo = CodiceTrovato

                caricaDatiArticolo(CodiceTrovato.ToString)
                caricaPrezzoPersonalizzato(CodiceTrovato.ToString, CodiceCliente)
                txtPrezzo.Focus()


            Else
                ' Neither code nor barcode matched, so the fields are cleared and every action
                ' button is hidden, leaving nothing to save or delete for the unmatched text.
                pulisciCampi()

                txtCodiceGenerale.Focus()

                btnAggiungi.Visible = False
                btnConfermaModifica.Visible = False
                btnCancella.Visible = False

                MsgBox("Articolo inesistente!")
                frmMain.MDBConnection.Close()
                Exit Sub

            End If
        End If
    End Sub

    Private Sub caricaDatiArticolo(ByVal cod As Long)
        txtPrezzo.Text = ""
        ' This method checks the state first, so it works whether or not the caller left the
        ' connection open.
        If frmMain.MDBConnection.State <> ConnectionState.Open Then frmMain.MDBConnection.Open()
        frmMain.cmdLeggiArticolo.Parameters.Item("@Codice").Value = cod
        Dim reader As SqlDataReader = frmMain.cmdLeggiArticolo.ExecuteReader
        reader.Read()
        ' Replaces the typed text with the article's management code even when a barcode was
        ' entered, so a later Enter matches on the first query.
        txtCodiceGenerale.Text = reader.Item("CodiceGestionale")
        txtDescrizione.Text = reader.Item("Descrizione")
        reader.Close()
        frmMain.MDBConnection.Close()
    End Sub

    ''' <summary>
    ''' Clears the text boxes only; button visibility stays as the last lookup left it.
    ''' </summary>
    Private Sub pulisciCampi()
        txtCodiceGenerale.Text = ""
        txtDescrizione.Text = ""
        txtPrezzo.Text = ""
        txtCodiceGenerale.Focus()
    End Sub

    Private Sub btnAggiungi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAggiungi.Click
        ' Both codes must be non-negative and the price text must pass IsNumeric. For example,
        ' "abc" fails, shows the warning and writes nothing.
        If CodiceCliente > -1 And CodiceArticolo > -1 And IsNumeric(txtPrezzo.Text) Then
            Try
                frmMain.MDBConnection.Open()
                ' A custom price is a plain Prezzo1: the row's other rules (reference list, bands) stay empty.
                For Each p As SqlParameter In frmMain.cmdAggiungiListino.Parameters
                    p.Value = DBNull.Value
                Next
                frmMain.cmdAggiungiListino.Parameters.Item("@DataMod").Value = Now
                frmMain.cmdAggiungiListino.Parameters.Item("@Codice").Value = CodiceCliente
                frmMain.cmdAggiungiListino.Parameters.Item("@CodiceArticolo").Value = CodiceArticolo
                frmMain.cmdAggiungiListino.Parameters.Item("@Prezzo1").Value = CType(txtPrezzo.Text, Decimal)
                frmMain.cmdAggiungiListino.ExecuteNonQuery()
                ' Fields are cleared only after a successful insert; if it fails, the typed price
                ' stays for another try.
                pulisciCampi()
            Catch ex As Exception
                frmMain.logger.Error("Errore nella gestione del listino", ex)
                MsgBox("Errore nella gestione del listino. Uscire e riprovare", MsgBoxStyle.Exclamation, "Errore")
            Finally
                ' Closing in Finally, after success or error, lets the next lookup open the
                ' connection again.
                frmMain.MDBConnection.Close()
            End Try
        Else
            MsgBox("Attenzione, il cliente, l'articolo o il prezzo non sono valorizzati!", MsgBoxStyle.Exclamation)

        End If
    End Sub

    Private Sub btnCancella_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancella.Click
        Try
            ' Only Yes deletes; after No nothing is deleted, but the fields are still cleared.
            If MsgBox("Vuoi davvero eliminare prezzo personalizzato?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                frmMain.MDBConnection.Open()
                frmMain.cmdCancellaArticoloListino.Parameters.Item("@Codice").Value = CodiceCliente
                frmMain.cmdCancellaArticoloListino.Parameters.Item("@CodiceArticolo").Value = CodiceArticolo
                frmMain.cmdCancellaArticoloListino.ExecuteNonQuery()
            End If
            pulisciCampi()
        Catch ex As Exception
            frmMain.logger.Error("Errore nella Cancellazione record del listino", ex)
            MsgBox("Errore nella Cancellazione record del listino. Uscire e riprovare", MsgBoxStyle.Exclamation, "Errore")
        Finally
            ' Also runs when the user answered No and the connection was never opened; closing an
            ' already closed SqlConnection does nothing.
            frmMain.MDBConnection.Close()
        End Try
    End Sub

    Private Sub btnConfermaModifica_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnConfermaModifica.Click
        ' Same guard and parameter handling as Add, but it runs the update command on this
        ' customer's existing row for the article.
        If CodiceCliente > -1 And CodiceArticolo > -1 And IsNumeric(txtPrezzo.Text) Then
            Try
                frmMain.MDBConnection.Open()
                ' A custom price is a plain Prezzo1: the row's other rules (reference list, bands) stay empty.
                For Each p As SqlParameter In frmMain.cmdModificaListino.Parameters
                    p.Value = DBNull.Value
                Next
                frmMain.cmdModificaListino.Parameters.Item("@DataMod").Value = Now
                frmMain.cmdModificaListino.Parameters.Item("@Codice").Value = CodiceCliente
                frmMain.cmdModificaListino.Parameters.Item("@CodiceArticolo").Value = CodiceArticolo
                frmMain.cmdModificaListino.Parameters.Item("@Prezzo1").Value = CType(txtPrezzo.Text, Decimal)
                frmMain.cmdModificaListino.ExecuteNonQuery()
                pulisciCampi()
            Catch ex As Exception
                frmMain.logger.Error("Errore nella gestione del listino", ex)
                MsgBox("Errore nella gestione del listino. Uscire e riprovare", MsgBoxStyle.Exclamation, "Errore")
            Finally
                frmMain.MDBConnection.Close()
            End Try
        Else
            MsgBox("Attenzione, il cliente, l'articolo o il prezzo non sono valorizzati!", MsgBoxStyle.Exclamation)
        End If
    End Sub

    Private Sub btnChiudi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnChiudi.Click
        Me.Close()
    End Sub

    Private Sub frmPrezzoPersonalizzato_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        pulisciCampi()

    End Sub

    Private Sub cmdCercaArticolo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCercaArticolo.Click

        Dim frmScegliArticoli = New frmScegliArticolo

        ' CodiceArticolo is read as soon as avvia returns; Nothing is treated as no choice.
        Call frmScegliArticoli.avvia(frmScegliArticolo.TipoVisualizzazioneGrigliaArticolo.Altro)

        If frmScegliArticoli.CodiceArticolo Is Nothing Then
            txtCodiceGenerale.Focus()
        Else

            ' caricaDatiArticolo puts the chosen article's management code in txtCodiceGenerale.
            ' AttivaRicercaarticoloePulsanti then looks up that text and sets CodiceArticolo and
            ' the buttons as if the user had typed it.
            caricaDatiArticolo(frmScegliArticoli.CodiceArticolo.ToString)
            AttivaRicercaarticoloePulsanti()
            txtPrezzo.Focus()

        End If


    End Sub

    Private Sub txtCodiceGenerale_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCodiceGenerale.TextChanged

    End Sub
End Class
