Partial Public Class frmLotti
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Deletes the selected lot after a confirmation. In one transaction it deletes the movements
    ''' that unloaded its origin lots into it, its own movements, its links to origin and
    ''' destination lots, then the lot; the lots made from it then get their state recomputed.
    ''' Wired by AddHandler in New, so it has no Handles clause.
    ''' </summary>
    Private Sub btnCancella_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' A row of the child tables (the linked lots) has no ID cell, so it does not count as a
        ' selected lot.
        If DataGridArticoli.CurrentRow Is Nothing OrElse DataGridArticoli.CurrentRow.Cells("ID") Is Nothing _
            OrElse DataGridArticoli.CurrentRow.Cells("ID").Value Is Nothing OrElse DataGridArticoli.CurrentRow.Cells("ID").Value Is DBNull.Value Then
            MsgBox("Devi selezionare un Lotto!", MsgBoxStyle.Information)
            Exit Sub
        End If

        Dim idLotto As Integer = CInt(DataGridArticoli.CurrentRow.Cells("ID").Value)
        Dim strLotto As String = CStr(DataGridArticoli.CurrentRow.Cells("Lotto").Value)
        Dim lottiOrigine As New List(Of Integer)
        Dim lottiDestinazione As New List(Of Integer)
        Dim rdr As SqlClient.SqlDataReader

        ' The linked lots are read first, so the confirmation can say what else is touched.
        Try
            frmMain.MDBConnection.Open()
            frmMain.cmdLeggiLottiOrigine.Parameters("@IDLottoDestinazione").Value = idLotto
            rdr = frmMain.cmdLeggiLottiOrigine.ExecuteReader
            While rdr.Read
                lottiOrigine.Add(CInt(rdr("ID")))
            End While
            rdr.Close()

            frmMain.cmdLeggiLottiDestinazione.Parameters("@IDLottoOrigine").Value = idLotto
            rdr = frmMain.cmdLeggiLottiDestinazione.ExecuteReader
            While rdr.Read
                lottiDestinazione.Add(CInt(rdr("ID")))
            End While
            rdr.Close()
        Catch ex As Exception
            frmMain.logger.Error("Errore nella lettura dei lotti collegati", ex)
            MsgBox("Errore nella lettura dei lotti collegati." & vbCrLf & ex.Message, MsgBoxStyle.Critical, "Errore")
            Exit Sub
        Finally
            frmMain.MDBConnection.Close()
        End Try

        Dim strDomanda As String = "Vuoi davvero eliminare il lotto " & strLotto & "?"
        If lottiOrigine.Count + lottiDestinazione.Count > 0 Then
            strDomanda = "Il lotto è collegato a " & lottiOrigine.Count & " lotti di origine e a " & lottiDestinazione.Count & " lotti di destinazione: i legami e i relativi movimenti saranno eliminati." & vbCrLf & strDomanda
        End If
        If MsgBox(strDomanda, MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "Elimina lotto") <> MsgBoxResult.Yes Then
            Exit Sub
        End If

        Try
            frmMain.MDBConnection.Open()
            frmMain.TransactionReadCommitted = frmMain.MDBConnection.BeginTransaction(IsolationLevel.ReadCommitted)

            ' The unloads of the origin lots into this lot carry the origin lot and the link
            ' (frmModificaLotto); the lot's own movements carry its ID.
            Dim strComandi() As String = {
                "DELETE FROM Movimenti WHERE EXISTS (SELECT 1 FROM Lotto_Lotto WHERE Lotto_Lotto.ID = Movimenti.IDTrasformazione AND Lotto_Lotto.IDLottoIN = Movimenti.IDLotto AND Lotto_Lotto.IDLottoOut = @IDLotto)",
                "DELETE FROM Movimenti WHERE IDLotto = @IDLotto",
                "DELETE FROM Lotto_Lotto WHERE IDLottoIN = @IDLotto OR IDLottoOut = @IDLotto",
                "DELETE FROM Lotto WHERE ID = @IDLotto"}
            For Each strComando As String In strComandi
                Dim cmd As New SqlClient.SqlCommand(strComando, frmMain.MDBConnection)
                cmd.Transaction = frmMain.TransactionReadCommitted
                cmd.Parameters.Add(New SqlClient.SqlParameter("@IDLotto", SqlDbType.Int))
                cmd.Parameters("@IDLotto").Value = idLotto
                cmd.ExecuteNonQuery()
            Next
            frmMain.TransactionReadCommitted.Commit()

            ' A lot made from this one has lost an origin, so its state may change.
            For Each idDestinazione As Integer In lottiDestinazione
                frmMain.cmdImpostaStatoLotto.Parameters("@IDLotto").Value = idDestinazione
                frmMain.cmdImpostaStatoLotto.ExecuteNonQuery()
            Next

            frmMain.logger.Debug("Cancellazione lotto effettuata.")
        Catch ex As Exception
            frmMain.logger.Error("Cancellazione lotto non eseguita.", ex)
            ' Rollback can itself throw, for example after the commit or when the failure broke
            ' the connection; the Finally block still closes the connection.
            Try
                frmMain.TransactionReadCommitted.Rollback()
            Catch
            End Try
            MsgBox("Errore nella cancellazione del lotto." & vbCrLf & ex.Message, MsgBoxStyle.Critical, "Errore")
        Finally
            frmMain.MDBConnection.Close()
        End Try

        AggiornaGriglia()
    End Sub

End Class
