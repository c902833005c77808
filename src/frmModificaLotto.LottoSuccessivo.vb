' Partial form that handles focus-driven resizing of two grids, coloring of transformation rows,
' recalculation of rounds from yield, and creation of a follow-on lot for the selected article.
' Creating a lot first picks a recipe type, either directly or through a type chooser when several
' exist, then looks up the recipe, asking the user only when there is not exactly one match. Both
' lookups open and close the shared frmMain.MDBConnection and reuse frmMain's command objects, so
' they run one after the other. The form is closed before frmMain.creaNuovoLotto is called with
' the lot id, the remaining quantity and the article.
Partial Public Class frmModificaLotto
    Inherits System.Windows.Forms.Form

    Private Sub pnlLotto_GotFocus(sender As System.Object, e As System.EventArgs) Handles grdTrasformazioni.GotFocus

        ' Only tablet installations react. ImpostaPannelli gets 70, 30 here and 30, 70 in the
        ' other focus handler, and the padded caption changes the width that AutoSizeColumns gives
        ' the IDFornitore column.
        If frmMain.CFG_strTipoInstallazione = frmMain.TIPOINSTALLAZIONE_TABLET Then
            ImpostaPannelli(70, 30)
            grdLotto.RootTable.Columns("IDFornitore").Caption = "Fornitore        "
            grdLotto.AutoSizeColumns()
        End If

    End Sub


    Private Sub pnlLottiIn_GotFocus(sender As System.Object, e As System.EventArgs) Handles grdLotto.GotFocus

        If frmMain.CFG_strTipoInstallazione = frmMain.TIPOINSTALLAZIONE_TABLET Then
            ImpostaPannelli(30, 70)
            grdLotto.RootTable.Columns("IDFornitore").Caption = "Fornitore                   "
            grdLotto.AutoSizeColumns()
        End If

    End Sub


    Private Sub frmModificaLotto_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        Me.WindowState = FormWindowState.Maximized

    End Sub


    Private Sub grdTrasformazioni_FormattingRow(sender As Object, e As Janus.Windows.GridEX.RowLoadEventArgs) Handles grdTrasformazioni.FormattingRow

        If e.Row.RowType = Janus.Windows.GridEX.RowType.Record Then

            ' The three tests cannot overlap, so at most one style is applied. For example, Qta 10
            ' and QtaRichiesta 9.5 give violet bold, Qta 12 and 10 give red bold, and Qta 8 and 10
            ' give a plain new style. A difference of exactly 1 or -1 leaves the row unstyled, as
            ' does a near match with Qta 0.
            If System.Math.Abs(e.Row.Cells("Qta").Value - e.Row.Cells("QtaRichiesta").Value) < 1 And e.Row.Cells("Qta").Value > 0 Then
                e.Row.RowStyle = New Janus.Windows.GridEX.GridEXFormatStyle
                e.Row.RowStyle.ForeColor = Color.DarkViolet
                e.Row.RowStyle.FontBold = Janus.Windows.GridEX.TriState.True
            End If

            If e.Row.Cells("Qta").Value - e.Row.Cells("QtaRichiesta").Value > 1 Then
                e.Row.RowStyle = New Janus.Windows.GridEX.GridEXFormatStyle
                e.Row.RowStyle.ForeColor = Color.Red
                e.Row.RowStyle.FontBold = Janus.Windows.GridEX.TriState.True
            End If

            If e.Row.Cells("Qta").Value - e.Row.Cells("QtaRichiesta").Value < -1 Then
                e.Row.RowStyle = New Janus.Windows.GridEX.GridEXFormatStyle
                e.Row.RowStyle.FontBold = Janus.Windows.GridEX.TriState.False
            End If

        End If

    End Sub

    Private Sub grdTrasformazioni_LostFocus(sender As System.Object, e As System.EventArgs) Handles grdTrasformazioni.LostFocus

        ' The flag guards lstLarghezzaColonneDefault, which is indexed by column position, so it
        ' must hold one width per grdLotto column in column order.
        If blnDimensioniColonneImpostate Then
            For Each col As Janus.Windows.GridEX.GridEXColumn In grdLotto.RootTable.Columns
                col.Width = lstLarghezzaColonneDefault(col.Index)
            Next
        End If

    End Sub

    Private Sub btnCreaLottoSuccessivo_Click(sender As System.Object, e As System.EventArgs) Handles btnCreaLottoSuccessivo.Click
        Try
            ' Any exception from the recipe lookups ends up here, where it is logged and shown to
            ' the user.
            CreaNuovoLottoPerArticolo(cmbArticolo.SelectedValue)
        Catch ex As Exception
            frmMain.logger.Error("Errore nella creazione del lotto successivo", ex)
            MsgBox("Errore nella creazione del lotto successivo" & vbCrLf & ex.Message, MsgBoxStyle.Critical, "Errore nella creazione lotto successivo")
        End Try
    End Sub

    Private Sub CreaNuovoLottoPerArticolo(ByVal IdArticolo As Integer)

        ' A negative result means no recipe type was found or the lookup failed. In both cases the
        ' else branch shows its message.
        Dim intTipoRicetta As Integer = ChiediTipoRicetta(IdArticolo)

        If intTipoRicetta >= 0 Then

            Dim mioIDRicetta As Integer = TrovaSingolaRicetta(IdArticolo, intTipoRicetta)
            Dim myRicetta As String

            ' -1 means zero or several recipes. The frmScegliRicetta dialog then supplies the code
            ' for this type and article.
            If mioIDRicetta = -1 Then
                Dim dlgScegliRicetta As New frmScegliRicetta
                dlgScegliRicetta.avvia(intTipoRicetta, IdArticolo)
                myRicetta = dlgScegliRicetta.CodiceRicetta
            Else
                myRicetta = mioIDRicetta
            End If

            ' The form closes before the new lot is created. The text boxes and combo are still
            ' read for the id, the remaining quantity and the article.
            Me.Close()

            frmMain.creaNuovoLotto(myRicetta, intTipoRicetta, CInt(txtIDLotto.Text), CDec(txtQuantitaresidua.Text), CInt(cmbArticolo.SelectedValue))
        Else
            MsgBox("Nessuna ricetta trovata per l'articolo prodotto.", MsgBoxStyle.Critical, "Errore")
        End If

    End Sub

    ''' <summary>
    ''' The integer type from ChiediTipoRicetta arrives here as a string. The result is the recipe
    ''' id only when exactly one row matches. For example, 0 rows or 3 rows both give -1.
    ''' </summary>
    Private Function TrovaSingolaRicetta(ByVal intIdArticolo As Integer, ByVal strTipologiaRicetta As String) As Integer

        Dim NRicetta As Integer
        Dim CountRicette As Integer

        Dim mioReaderRicette As SqlClient.SqlDataReader = Nothing

        Try
            frmMain.MDBConnection.Open()

            frmMain.cmdLeggiRicettePerArticoloTipologia.Parameters("@IDArticolo").Value = intIdArticolo
            frmMain.cmdLeggiRicettePerArticoloTipologia.Parameters("@Tipologia").Value = strTipologiaRicetta

            mioReaderRicette = frmMain.cmdLeggiRicettePerArticoloTipologia.ExecuteReader

            While mioReaderRicette.Read
                CountRicette += 1
                ' Only the last row's first column is kept, which is the single id when the count
                ' ends at 1.
                NRicetta = mioReaderRicette(0)
            End While

            mioReaderRicette.Close()

            Select Case CountRicette
                Case 1
                    ' Returning from inside Try still runs Finally, so the reader and connection
                    ' are closed on every path.
                    Return NRicetta
                Case Else
                    Return -1
            End Select

        Catch ex As Exception
            frmMain.logger.Error("Errore nel recupero della Ricetta sucessiva", ex)
            ' The error is logged, then rethrown wrapped, so the caller's handler also logs it and
            ' shows a message box.
            Throw New Exception("Errore nel recupero della Ricetta sucessiva", ex)
        Finally

            ' Cleanup errors are swallowed so that a failed close cannot hide the original result
            ' or exception.
            Try
                If mioReaderRicette IsNot Nothing Then
                    mioReaderRicette.Close()
                End If
            Catch ex As Exception
            End Try

            Try
                frmMain.MDBConnection.Close()
            Catch ex As Exception
            End Try

        End Try

    End Function

    ''' <summary>
    ''' Returns -1 for no rows or on error. With one row it returns that row's type, whatever its
    ''' value. With several rows it returns what frmScegliTipoRicetta.Avvia gives back, and the
    ''' dialog is offered only the types 2, 3 and 4 seen in the rows.
    ''' </summary>
    Private Function ChiediTipoRicetta(ByVal intIdArticolo As Integer) As Integer

        Dim chkRiproduzione As Boolean
        Dim chkRiproduzioneIn As Boolean
        Dim chkStandard As Boolean
        Dim intTipoRicetta As Integer
        Dim mioRitorno As Integer

        Dim CountRow As Integer = 0

        Dim mioReaderTipologiaRicetta As SqlClient.SqlDataReader = Nothing

        Try

            frmMain.MDBConnection.Open()

            frmMain.cmdLeggiTipoRicettaPerArticolo.Parameters("@IDArticolo").Value = intIdArticolo

            mioReaderTipologiaRicetta = frmMain.cmdLeggiTipoRicettaPerArticolo.ExecuteReader

            While mioReaderTipologiaRicetta.Read
                CountRow += 1
                intTipoRicetta = mioReaderTipologiaRicetta(0)
                ' Each row adds to CountRow. Only types 2, 3 and 4 set a flag for the chooser
                ' dialog.
                Select Case intTipoRicetta
                    Case 2 'Riproduzione
                        chkRiproduzione = True
                    Case 3 'Riproduzione in
                        chkRiproduzioneIn = True
                    Case 4 'Standard
                        chkStandard = True
                End Select
            End While

            mioReaderTipologiaRicetta.Close()

            Select Case CountRow
                Case 0
                    mioRitorno = -1
                Case 1
                    mioRitorno = intTipoRicetta
                Case Else
                    Dim dlgScegliTipoRicetta As New frmScegliTipoRicetta(chkRiproduzione, chkRiproduzioneIn, chkStandard)
                    mioRitorno = dlgScegliTipoRicetta.Avvia
            End Select

        Catch ex As Exception
            frmMain.logger.Error("Errore nella gestione per la creazione del lotto successivo", ex)
            ' On failure the user sees this message. The caller then also shows its "no recipe
            ' found" message, because -1 is returned.
            MsgBox("Errore nella gestione per la creazione del lotto successivo." & ex.Message, MsgBoxStyle.Critical, "Errore")
            mioRitorno = -1
        Finally

            Try
                If mioReaderTipologiaRicetta IsNot Nothing Then
                    mioReaderTipologiaRicetta.Close()
                End If
            Catch ex As Exception
            End Try


            Try
                frmMain.MDBConnection.Close()
            Catch ex As Exception
            End Try

        End Try

        Return mioRitorno

    End Function

    Private Sub txtResa_TextChanged(sender As Object, e As System.EventArgs) Handles txtResa.TextChanged

        RicalcolaTotGiri()

    End Sub

    Private Sub grdLotto_GroupByBoxHeaderClick(sender As Object, e As Janus.Windows.GridEX.GroupActionEventArgs) Handles grdLotto.GroupByBoxHeaderClick

    End Sub

    Private Sub grdLotto_FormattingRow(sender As Object, e As Janus.Windows.GridEX.RowLoadEventArgs) Handles grdLotto.FormattingRow

    End Sub

    Private Sub txtResaPerGiro_TextChanged(sender As Object, e As System.EventArgs) Handles txtResaPerGiro.TextChanged

        RicalcolaTotGiri()

    End Sub

    ''' <summary>
    ''' Both yield boxes feed this method, so editing either one recomputes the rounds. For example,
    ''' yield 150 and yield per round 40 give 3.75. Non-numeric input or a zero per-round yield
    ''' leaves txtGiri unchanged.
    ''' </summary>
    Private Sub RicalcolaTotGiri()

        If IsNumeric(txtResaPerGiro.Text) AndAlso IsNumeric(txtResa.Text) Then
            If CDec(txtResaPerGiro.Text) <> 0 Then
                txtGiri.Text = (CDec(txtResa.Text) / CDec(txtResaPerGiro.Text)).ToString("0.00")
            End If
        End If

    End Sub

    Private Sub cmdApriStato_Click(sender As Object, e As System.EventArgs) Handles cmdApriStato.Click

        ' The status group is only shown or hidden here and in the close button's handler. Its
        ' contents are not touched.
        grpStatoLotto.Visible = True

    End Sub

    Private Sub cmdChiudiStato_Click(sender As Object, e As System.EventArgs) Handles cmdChiudiStato.Click

        grpStatoLotto.Visible = False

    End Sub

End Class
