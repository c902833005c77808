' Loads records from SQL commands shared on frmMain into a Janus GridEX, either all of them or
' only those after a chosen date, and lays out the grid's columns after each load. The load runs
' when the form opens and again after a delete or a refresh request. Delete and modify check the
' selected row's trimmed Stato value first and only go ahead for "S" or "C". The connection and
' the commands are shared objects on frmMain, and the date parameter is set before the adapter is
' built.
Imports log4net

Public Class frmMovimenti

    Private Sub btnEsci_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub

    Private Sub frmMovimenti_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Me.WindowState = FormWindowState.Maximized
    End Sub

    Private Sub frmMovimenti_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load


        Me.dtaDallaData.Checked = True
        ' The filter starts checked, at 90 days before the moment the form loads.
        Me.dtaDallaData.Value = Now.AddDays(-90)

        aggiornaDataGrid()
    End Sub

    Sub aggiornaDataGrid()
        Try
            Cursor = Cursors.WaitCursor
            Dim dtMovimenti As DataTable
            Dim daMovimenti As SqlClient.SqlDataAdapter

            ' The filter applies only while the date picker's check box is ticked; otherwise the
            ' unfiltered command is used.
            If Me.dtaDallaData.Checked Then
                Dim daData As Date = dtaDallaData.Value
                daData = daData.AddHours(CInt(23 - daData.Hour))
                daData = daData.AddMinutes(CInt(59 - daData.Minute))
                daData = daData.AddSeconds(CInt(59 - daData.Second))
                daData = daData.AddDays(CInt(-1))
                frmMain.cmdLeggiMovimentiMagazzinoDaData.Parameters("@DaData").Value = daData
                daMovimenti = New SqlClient.SqlDataAdapter(frmMain.cmdLeggiMovimentiMagazzinoDaData)
            Else
                daMovimenti = New SqlClient.SqlDataAdapter(frmMain.cmdLeggiMovimentiMagazzino)
            End If

            dtMovimenti = New DataTable
            ' SqlDataAdapter.Fill opens the command's connection if it is closed and restores its
            ' earlier state afterwards.
            daMovimenti.Fill(dtMovimenti)

            grdMovimenti.DataSource = dtMovimenti
            ' RetrieveStructure rebuilds the columns from the new table, so every setting in the
            ' loop below has to be applied again on each load.
            grdMovimenti.RetrieveStructure()

            ' Key columns stay hidden, Quantita is summed and CodiceGestionale is counted in the
            ' totals. Every other column is shown, allows single-cell selection and is sized to
            ' its content.
            For Each colonna As Janus.Windows.GridEX.GridEXColumn In grdMovimenti.RootTable.Columns
                Select Case colonna.Key
                    Case "Codice"
                        colonna.Visible = False
                    Case "CodiceArticolo"
                        colonna.Visible = False
                    Case "CodCli"
                        colonna.Visible = False
                    Case "Quantita"
                        colonna.AggregateFunction = Janus.Windows.GridEX.AggregateFunction.Sum
                    Case "CodiceGestionale"
                        colonna.AggregateFunction = Janus.Windows.GridEX.AggregateFunction.Count
                    Case "ScadenzaLotto"
                        ' Only month and year of the expiry are shown.
                        colonna.FormatString = "MM/yyyy"
                        colonna.Visible = True
                        colonna.SelectableCells = Janus.Windows.GridEX.SelectableCells.SingleCell
                        colonna.AutoSize()
                    Case Else
                        colonna.Visible = True
                        colonna.SelectableCells = Janus.Windows.GridEX.SelectableCells.SingleCell
                        colonna.AutoSize()
                End Select
            Next
        Catch ex As Exception
            MsgBox("ERRORE nella visualizzazione dei movimenti.", MsgBoxStyle.Critical)
            frmMain.logger.Error("ERRORE nella visualizzazione dei movimenti.", ex)
        Finally
            ' Runs on success and on failure, so the wait cursor never stays on.
            Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub btnNuovo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNuovo.Click
        ' Clearing the default form instance makes the next line create a fresh dialog rather than
        ' reuse one that was closed.
        frmAddMovimento = Nothing
        frmAddMovimento.ShowDialog()

    End Sub

    Private Sub btnCancella_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancella.Click
        Dim cod As Long

        If grdMovimenti.CurrentRow Is Nothing Then
            MsgBox("Devi selezionare un Movimento!", MsgBoxStyle.Information)
            Exit Sub
        End If

        ' Any Stato other than "S" or "C" after trimming stops the delete.
        If (Trim(grdMovimenti.CurrentRow.Cells("Stato").Value) <> "S" And Trim(grdMovimenti.CurrentRow.Cells("Stato").Value) <> "C") Then
            MsgBox("Puoi cancellare solo i moviemnti manuali!", MsgBoxStyle.Information)
            Exit Sub
        End If

        ' The Codice column is hidden but still holds the row's key.
        cod = grdMovimenti.CurrentRow.Cells("Codice").Value

        If MsgBox("Vuoi davvero eliminare il movimento?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            ' ExecuteNonQuery needs an open connection, unlike the adapter's Fill.
            frmMain.MDBConnection.Open()
            frmMain.cmdCancellaMovimenti.Parameters("@Codice").Value = cod

            Try
                frmMain.cmdCancellaMovimenti.ExecuteNonQuery()
            Catch ex As Exception
                MsgBox(ex.Message)
                frmMain.MDBConnection.Close()
            End Try

            frmMain.MDBConnection.Close()
        End If
        ' The grid reloads even when the user answers No.
        Me.aggiornaDataGrid()
    End Sub

    Private Sub btnModifica_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnModifica.Click
        If grdMovimenti.CurrentRow Is Nothing Then
            MsgBox("Devi selezionare un Movimento!", MsgBoxStyle.Information)
            Exit Sub
        End If

        ' Same Stato rule as for deletion.
        If Trim(grdMovimenti.CurrentRow.Cells("Stato").Value) = "S" Or Trim(grdMovimenti.CurrentRow.Cells("Stato").Value) = "C" Then
            frmModificaMovimento = Nothing
            frmModificaMovimento.ShowDialog()
        Else
            MsgBox("Puoi modificare solo i movimenti manuali di carico scarico.")
        End If
    End Sub

    Private Sub btnAnnulla_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAnnulla.Click
        Me.Close()
    End Sub


    Private Sub TTStampaArticoli_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Stampa = Nothing
        ' A fresh print object is started with the code "MV1". The handler below does the same
        ' with "MV2".
        Stampa.avvia(Nothing, "MV1")

    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Stampa = Nothing
        Stampa.avvia(Nothing, "MV2")
    End Sub

    Private Sub btnEsporta_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEsporta.Click
        Try
            If SaveFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
                ' Using disposes the stream even if Export throws. The error then reaches the
                ' message box below.
                Using fileEsportazione As IO.Stream = SaveFileDialog1.OpenFile
                    EsporterMovimenti.Export(fileEsportazione)
                End Using
                MsgBox("Esportazione completata")
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub btnAggiorna_Click(sender As System.Object, e As System.EventArgs) Handles btnAggiorna.Click
        ' Reloads with the filter state currently shown in the date picker.
        aggiornaDataGrid()
    End Sub
End Class
