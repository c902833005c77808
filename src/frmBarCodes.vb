' Lists bar codes in a maximized grid filled by a read command held on frmMain, using frmMain's
' shared connection, which each database step opens and closes around its own work. Adding and
' editing happen in separate modal forms. Deletion runs frmMain's delete command with the hidden
' Codice key of the current row, then reloads the grid. Pressing Enter in either toolbar box
' filters the bound table's default view by bar code or description substring, without querying
' again.
Imports System.Data.SqlClient

Public Class frmBarCodes
    Private Sub frmBarCodes_Activated(sender As Object, e As System.EventArgs) Handles MyBase.Activated
        Me.WindowState = FormWindowState.Maximized
    End Sub

    Private Sub frmBarCode_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ' Mono lays a ToolStripTextBox out 0 pixels wide; the designer's width (100) is its minimum.
        tsBarCode.TextBox.MinimumSize = New Size(100, 0)
        tsDescrizioneArticolo.TextBox.MinimumSize = New Size(100, 0)
        Call aggiornaDataGrid()
    End Sub

    Public Sub aggiornaDataGrid()
        ' The adapter reuses frmMain's read command, so the columns shown, including the hidden
        ' Codice and CodiceArticolo, come from that query.
        Dim da As New SqlDataAdapter(frmMain.cmdLeggiBarCodes)
        Dim dtCodiceBarCodes As New DataTable
        frmMain.MDBConnection.Open()
        Try
            ' The connection is opened by hand, so the Finally close returns it to the closed
            ' state that the other handlers expect before their own Open.
            da.Fill(dtCodiceBarCodes)
            DataGridBarCodes.DataSource = dtCodiceBarCodes
        Finally
            frmMain.MDBConnection.Close()
        End Try
        ' con le due righe successive nasconde la colonna CodiceArticolo e Codice
        DataGridBarCodes.Columns("Codice").Visible = False
        DataGridBarCodes.Columns("CodiceArticolo").Visible = False
    End Sub

    Private Sub btnNuovo_Click(sender As System.Object, e As System.EventArgs) Handles btnNuovo.Click
        frmAddBarCode.ShowDialog()
    End Sub

    Private Sub btnCancella_Click(sender As System.Object, e As System.EventArgs) Handles btnCancella.Click
        If DataGridBarCodes.CurrentRow Is Nothing Then
            MsgBox("Devi selezionare un BarCode!", MsgBoxStyle.Information)
            Exit Sub
        End If

        Dim lngID As Long
        ' Codice is hidden in the grid but is still read here as the row's key for the delete
        ' parameter.
        lngID = DataGridBarCodes.CurrentRow.Cells("Codice").Value
        If MsgBox("Vuoi davvero eliminare il BarCode?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            frmMain.MDBConnection.Open()
            frmMain.cmdCancellaBarCode.Parameters("@Codice").Value = lngID
            Try
                frmMain.cmdCancellaBarCode.ExecuteNonQuery()
            Catch ex As Exception
                MsgBox(ex.Message)
                frmMain.MDBConnection.Close()
            End Try
            frmMain.MDBConnection.Close()
        End If

        ' The reload runs whether or not the deletion was confirmed, and binding a fresh table
        ' drops any filter typed earlier.
        Call aggiornaDataGrid()
    End Sub

    Private Sub btnModifica_Click(sender As System.Object, e As System.EventArgs) Handles btnModifica.Click
        If DataGridBarCodes.CurrentRow Is Nothing Then
            MsgBox("Devi selezionare un BarCode!", MsgBoxStyle.Information)
            Exit Sub
        End If

        frmModificaBarCode.ShowDialog()
    End Sub

    Private Sub btnAnnulla_Click(sender As System.Object, e As System.EventArgs) Handles btnAnnulla.Click
        Me.Close()
    End Sub

    Private Sub tsBarCode_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles tsBarCode.KeyPress
        If e.KeyChar = vbCr Then
            Dim dtPrimario As DataTable
            dtPrimario = DataGridBarCodes.DataSource
            dtPrimario.DefaultView.ApplyDefaultSort = False
            ' Asterisks on both sides make a substring match: typing 801 keeps 38012 and 8010.
            ' Doubling apostrophes keeps the typed text inside the filter's quoted literal.
            dtPrimario.DefaultView.RowFilter = "BarCode LIKE '*" & tsBarCode.Text.Replace("'", "''") & "*'"
        End If
    End Sub

    Private Sub tsDescrizioneArticolo_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles tsDescrizioneArticolo.KeyPress
        If e.KeyChar = vbCr Then
            Dim dtPrimario As DataTable
            dtPrimario = DataGridBarCodes.DataSource
            dtPrimario.DefaultView.ApplyDefaultSort = False
            ' Same filtering on Descrizione; setting RowFilter replaces any bar code filter
            ' instead of combining with it.
            dtPrimario.DefaultView.RowFilter = "Descrizione LIKE '*" & tsDescrizioneArticolo.Text.Replace("'", "''") & "*'"
        End If
    End Sub

    Private Sub TTStampaBC_Click(sender As System.Object, e As System.EventArgs) Handles TTStampaBC.Click
        Stampa = Nothing
        Stampa.avvia(0, "BC")

    End Sub
End Class
