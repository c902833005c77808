''' <summary>
''' A Windows form that lists price lists in a grid and lets the user create, edit, delete, print or
''' copy one. Data comes from the shared connection and commands held by frmMain. Each action reads
''' the hidden "Codice" column of the current row and passes that code to frmListino, Stampa, or
''' frmMain's delete and copy commands. Delete and copy then reload the grid through
''' aggiornaDataGrid. Each handler opens and closes frmMain.MDBConnection itself, so the connection
''' must be closed whenever a handler starts.
''' </summary>
Public Class frmNomeListini

    Private Sub frmListini_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        aggiornaDataGrid()
    End Sub

    Public Sub aggiornaDataGrid()

        Dim mAdapt As New SqlClient.SqlDataAdapter(frmMain.cmdLeggiNomeListini)

        Dim mTable As New DataTable

        ' Open sits outside the Try, so a failed Open leaves nothing to close. Fill sees an
        ' already open connection and leaves it open, which is why the Finally closes it.
        frmMain.MDBConnection.Open()

        Try
            mAdapt.Fill(mTable)
            DataGridListini.DataSource = mTable
        Finally
            frmMain.MDBConnection.Close()
        End Try

        ' The column only exists after DataSource is bound. Hiding it keeps the code in each row
        ' for the button handlers to read.
        DataGridListini.Columns("Codice").Visible = False

    End Sub

    Private Sub btnAnnulla_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAnnulla.Click
        Me.Close()
    End Sub

    Private Sub btnNuovo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNuovo.Click

        ' Passes code 0 with True, whereas Modifica passes the selected row's code with False.
        frmListino.avvia(0, True)

    End Sub

    Private Sub btnModifica_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnModifica.Click

        If Not DataGridListini.CurrentRow Is Nothing Then

            Dim mCodice As Long
            ' CLng throws if the cell holds DBNull or a non-numeric value.
            mCodice = CLng(DataGridListini.CurrentRow.Cells("Codice").Value)

            frmListino.avvia(mCodice, False)

        Else
            MsgBox("Devi selezionare un Listino!", MsgBoxStyle.Information)
        End If

    End Sub

    Private Sub btnCancella_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancella.Click

        ' Confirmation comes before the selection check, so with no row selected the user confirms
        ' and then gets the warning. Exit Sub then skips the reload.
        If MsgBox("Vuoi davvero l'intero listino?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            If Not DataGridListini.CurrentRow Is Nothing Then
                Dim mCodice As Long
                mCodice = CLng(DataGridListini.CurrentRow.Cells("Codice").Value)
                ' The two deletes run one after the other with no transaction. Any exception from
                ' either one is reported with the same customer-association message.
                Try
                    frmMain.MDBConnection.Open()
                    frmMain.cmdCancellaNomeListino.Parameters("@Codice").Value = mCodice
                    frmMain.cmdCancellaNomeListino.ExecuteNonQuery()
                    frmMain.cmdCancellaListino.Parameters("@Codice").Value = mCodice
                    frmMain.cmdCancellaListino.ExecuteNonQuery()
                Catch ex As Exception
                    MsgBox("Il listino è associato ad uno o più clienti. Non si può cancellare!", MsgBoxStyle.Exclamation)
                End Try
                ' Placed after the Try, so it runs on both success and the caught failure.
                frmMain.MDBConnection.Close()


            Else
                MsgBox("Devi selezionare un Listino!", MsgBoxStyle.Information)
                Exit Sub
            End If
        End If
        aggiornaDataGrid()
    End Sub

    Private Sub cmdStampaListino_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdStampaListino.Click
        Cursor = Cursors.WaitCursor
        If Not DataGridListini.CurrentRow Is Nothing Then
            Dim mCodice As Long
            mCodice = CLng(DataGridListini.CurrentRow.Cells("Codice").Value)

            Stampa = Nothing
            Stampa.avvia(mCodice, "LS")

        Else
            MsgBox("Devi selezionare un Listino!", MsgBoxStyle.Information)
        End If

        Cursor = Cursors.Default
    End Sub

    Private Sub btnCopia_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCopia.Click
        Cursor = Cursors.WaitCursor
        If Not DataGridListini.CurrentRow Is Nothing Then

            Dim mCodice As Long
            mCodice = CLng(DataGridListini.CurrentRow.Cells("Codice").Value)

            Dim mRichiedi As New frmRichiediNomeListino

            mRichiedi.Avvia()

            ' When the code is negative nothing is written, but the grid is still reloaded at the
            ' end.
            If mRichiedi.CodiceListino >= 0 Then
                'Il codice è valido. Può continuare.

                frmMain.MDBConnection.Open()
                Try
                    ' Both commands are enlisted in one transaction, so the new name row and the
                    ' copied rows are committed or rolled back together.
                    frmMain.TransactionReadCommitted = frmMain.MDBConnection.BeginTransaction(IsolationLevel.ReadCommitted)
                    frmMain.cmdAggiungiNomeListino.Transaction = frmMain.TransactionReadCommitted
                    frmMain.cmdCopiaListino.Transaction = frmMain.TransactionReadCommitted

                    'Ora inserisco il nome del nuovo listino
                    frmMain.cmdAggiungiNomeListino.Parameters("@Codice").Value = mRichiedi.CodiceListino
                    frmMain.cmdAggiungiNomeListino.Parameters("@NomeListino").Value = mRichiedi.NomeListino
                    frmMain.cmdAggiungiNomeListino.ExecuteNonQuery()


                    'Ora copio il listino vecchio con codice presente in mCodice
                    frmMain.cmdCopiaListino.Parameters("@NuovoCodice").Value = mRichiedi.CodiceListino
                    frmMain.cmdCopiaListino.Parameters("@VecchioCodice").Value = mCodice
                    frmMain.cmdCopiaListino.ExecuteNonQuery()

                    frmMain.TransactionReadCommitted.Commit()
                Catch
                    ' The cursor is reset here because the final reset is skipped once the
                    ' exception is rethrown. The Finally still closes the connection.
                    Cursor = Cursors.Default
                    frmMain.TransactionReadCommitted.Rollback()
                    Throw
                Finally
                    frmMain.MDBConnection.Close()
                End Try

            End If


        Else
            MsgBox("Devi selezionare un Listino!", MsgBoxStyle.Information)
            Cursor = Cursors.Default
            Exit Sub
        End If

        aggiornaDataGrid()
        Cursor = Cursors.Default
    End Sub
End Class
