' Lets the user pick an order from a modal list and returns its code to the caller through avvia.
' Each time the form is activated, the order headers are reloaded from the shared connection and
' command on frmMain. The movements of the current order are loaded into the second grid. Movement
' rows with zero quantity are painted red after every reload or sort. Confirm stores the selected
' Codice, Cancel stores 0, and both close the dialog so that avvia can return.
Imports System.Data.SqlClient

Public Class frmListaOrdini

    ''' <summary>
    ''' Value returned by avvia; it stays at its previous value if the dialog is closed without
    ''' Confirm or Cancel.
    ''' </summary>
    Private CodiceOrdine As Long
    ''' <summary>
    ''' When nonzero, each reload tries to position the order list on this order code.
    ''' </summary>
    Private CodiceFiltro As Long

    Private Sub btnConferma_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnConferma.Click
        If grdListaOrdini.CurrentRow Is Nothing Then
            MsgBox("Devi selezionare un Ordine!", MsgBoxStyle.Information)
        Else

            ' Reads the order code from the Codice cell of the highlighted row.
            CodiceOrdine = grdListaOrdini.CurrentRow.Cells("Codice").Value()
            Me.Close()
        End If

    End Sub

#Region "Funzione avvia"
    Public Function avvia() As Long
        Me.ShowDialog()
        Return CodiceOrdine
    End Function
    Public Function avvia(ByVal rifCodiceordine As Long) As Long
        CodiceFiltro = rifCodiceordine
        Me.ShowDialog()
        Return CodiceOrdine
    End Function
#End Region
    Private Sub btnAnnulla_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAnnulla.Click
        CodiceOrdine = 0
        Me.Close()
    End Sub

    ''' <summary>
    ''' Runs on every activation, so the lists are refreshed whenever the dialog regains focus.
    ''' </summary>
    Private Sub frmListaOrdini_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        aggiornaDatagrid()

    End Sub

    Sub aggiornaDatagrid()
        Dim mDataAdapter As New SqlDataAdapter(frmMain.cmdLeggiHeadersOrdine)
        Dim mDataTable As New DataTable

        ' The connection is opened outside the Try, so Close in Finally only runs once Open has
        ' succeeded.
        frmMain.MDBConnection.Open()
        Try
            mDataAdapter.Fill(mDataTable)
            grdListaOrdini.DataSource = mDataTable
            grdListaOrdini.RetrieveStructure()
        Finally
            frmMain.MDBConnection.Close()
        End Try
        ' Loads movements for whichever row is current after the rebind.
        caricaMovimentiOrdine()
        ' Hides every column, then shows only the four that are listed.
        For Each col As Janus.Windows.GridEX.GridEXColumn In grdListaOrdini.RootTable.Columns
            col.Visible = False
        Next
        grdListaOrdini.RootTable.Columns("Data").Visible = True
        grdListaOrdini.RootTable.Columns("Codice").Visible = True
        grdListaOrdini.RootTable.Columns("CodiceGestionale").Visible = True
        grdListaOrdini.RootTable.Columns("RagioneSociale").Visible = True
        grdListaOrdini.RootTable.Columns("DataConsegnaCliente").Visible = False
        grdListaOrdini.RootTable.Columns("Codice").Caption = "Numero Ordine"
        grdListaOrdini.AutoSizeColumns()

        ' The filter code is written on row -2 and the grid then moves to row 1; if that move
        ' throws, the returned code is reset to 0.
        If CodiceFiltro <> 0 Then
            grdListaOrdini.Row = -2
            grdListaOrdini.SetValue("Codice", CodiceFiltro)
            Try
                grdListaOrdini.Row = 1
            Catch ex As Exception
                CodiceOrdine = 0
            Finally
                caricaMovimentiOrdine()
            End Try
        End If
        segnalaRigheQuantitaZero()
    End Sub

    Private Sub caricaMovimentiOrdine()

        Dim mDataAdapter As New SqlDataAdapter(frmMain.cmdLeggiMovimentiOrdine)
        Dim mDataTable As New DataTable
        Dim mRow As Janus.Windows.GridEX.GridEXRow

        Dim mCodiceOrdine As Long

        ' With no current row, the movement grid keeps its previous contents.
        mRow = grdListaOrdini.GetRow(grdListaOrdini.Row)
        If mRow Is Nothing Then
            Exit Sub
        End If

        mCodiceOrdine = mRow.Cells("Codice").Value

        frmMain.MDBConnection.Open()

        Try
            ' The parameter is set on the command shared through frmMain, so it keeps this order
            ' code after the call.
            frmMain.cmdLeggiMovimentiOrdine.Parameters.Item("@CodiceOrdine").Value = mCodiceOrdine

            mDataAdapter.Fill(mDataTable)
            DataGridMovimentiOrdine.DataSource = mDataTable
        Finally
            frmMain.MDBConnection.Close()
        End Try

        DataGridMovimentiOrdine.Columns("Codice").Visible = False
        DataGridMovimentiOrdine.Columns("CodiceHeaderOrdine").Visible = False
        DataGridMovimentiOrdine.Columns("CodiceArticolo").Visible = False

    End Sub

#Region "Segnala righe senza quantità Residue"
    Private Sub DataGridHeaderOrdine_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        caricaMovimentiOrdine()

        segnalaRigheQuantitaZero()
    End Sub

    ''' <summary>
    ''' Styles belong to the displayed rows, so the red marking is reapplied after each rebind and
    ''' each sort.
    ''' </summary>
    Private Sub segnalaRigheQuantitaZero()
        For i As Long = 0 To DataGridMovimentiOrdine.RowCount - 1
            If DataGridMovimentiOrdine.Rows(i).Cells("Quantita").Value = 0 Then
                DataGridMovimentiOrdine.Rows(i).DefaultCellStyle.BackColor = Color.Red
            End If
        Next
    End Sub

    Private Sub DataGridMovimentiOrdine_Sorted(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGridMovimentiOrdine.Sorted
        segnalaRigheQuantitaZero()
    End Sub

#End Region

    Private Sub grdListaOrdini_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grdListaOrdini.MouseClick
        caricaMovimentiOrdine()
        segnalaRigheQuantitaZero()
    End Sub

End Class
