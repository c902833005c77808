' Edits one barcode record chosen in the barcodes grid. On load, it fills the article combo and
' reads that record, remembering its barcode. On confirm, it rejects a barcode already in use,
' updates the record, refreshes the grid and closes. All queries use frmMain's shared commands and
' connection, and each handler opens and closes that connection itself. Pressing Enter in the
' management-code box looks up an article and selects it in the combo.
Imports System.Data.SqlClient

Public Class frmModificaBarCode

    ''' <summary>
    ''' Stays Nothing until load reads a row; confirm compares against it so an unchanged barcode
    ''' passes the duplicate check.
    ''' </summary>
    Private barcodeOriginale As String = Nothing

    Private Sub frmModificaBarCode_Activated(sender As Object, e As System.EventArgs) Handles Me.Activated
        Me.txtBarCode.Focus()
    End Sub

    Private Sub frmModificaBarCode_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load


        Dim cmd As New SqlDataAdapter(frmMain.cmdCaricaComboArticoli)
        Dim datatable As New DataTable
        Dim idCodice As Long

        Dim rs As SqlDataReader


        cmd.Fill(datatable)
        Me.cmbArticoli.Refresh()
        Me.cmbArticoli.DataSource = datatable.DefaultView

        Me.cmbArticoli.DisplayMember = "Descrizione"
        Me.cmbArticoli.ValueMember = "Codice"

        ' Needs a current row in the barcodes grid; its Codice is the key for reading and later
        ' updating.
        idCodice = frmBarCodes.DataGridBarCodes.CurrentRow.Cells("Codice").Value
        frmMain.MDBConnection.Open()
        Try

        ' get the values corresponding to the selected articolo
        frmMain.cmdLeggiBarCode.Parameters("@Codice").Value = idCodice
        rs = frmMain.cmdLeggiBarCode.ExecuteReader()

        If (rs.Read) Then

            Me.txtCodice.Text = rs("Codice")
            txtBarCode.Text = rs("Barcode")
            barcodeOriginale = txtBarCode.Text

            ' The article is taken from the grid row's CodiceArticolo, not from the reader.
            Me.cmbArticoli.SelectedValue = frmBarCodes.DataGridBarCodes.CurrentRow.Cells("CodiceArticolo").Value


        End If

        Finally
            If rs IsNot Nothing Then rs.Close()
            frmMain.MDBConnection.Close()
        End Try
        Me.txtGestionale.Text = ""


    End Sub


    Private Sub btnConferma_Click(sender As System.Object, e As System.EventArgs) Handles btnConferma.Click

        Dim numeroBarcode As Long

        frmMain.MDBConnection.Open()

        frmMain.cmdEsisteBarCode.Parameters("@Barcode").Value = txtBarCode.Text
        Try
            numeroBarcode = frmMain.cmdEsisteBarCode.ExecuteScalar()
        Catch
            frmMain.MDBConnection.Close()
            Throw
        End Try

        ' Unchanged barcode: the count includes this record, but the text equals the original, so
        ' saving goes on. Changed to one already used: count > 0 and the text differs, so saving
        ' is refused.
        If (numeroBarcode > 0 AndAlso txtBarCode.Text <> barcodeOriginale) Then
            MsgBox("Il codice a barre è già assegnato !")
            frmMain.MDBConnection.Close()
            Exit Sub
        End If


        frmMain.cmdModificaBarCode.Parameters("@Barcode").Value = txtBarCode.Text
        frmMain.cmdModificaBarCode.Parameters("@CodiceArticolo").Value = cmbArticoli.SelectedValue
        ' The Codice loaded at startup identifies which row the update changes.
        frmMain.cmdModificaBarCode.Parameters("@Codice").Value = txtCodice.Text

        Try
            frmMain.cmdModificaBarCode.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox("Modifica i campi: alcuni non sono corretti")
            frmMain.MDBConnection.Close()
            Exit Sub
        End Try


        frmMain.MDBConnection.Close()
        ' Runs after the connection is closed so the grid's reload can open it again.
        frmBarCodes.aggiornaDataGrid()

        Me.Close()

    End Sub

    Private Sub btnAnnulla_Click(sender As System.Object, e As System.EventArgs) Handles btnAnnulla.Click

        Me.Close()

    End Sub

    Private Sub cmbArticoli_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles cmbArticoli.KeyUp
        ' Typing in the combo selects the matching article.
        ComboTools.AutoComplete(cmbArticoli, e)
    End Sub


    Private Sub txtGestionale_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtGestionale.KeyPress

    End Sub

    Private Sub txtGestionale_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles txtGestionale.KeyUp

        If e.KeyCode = Keys.Enter Then

            Dim codiceArticolo As Long = 0

            frmMain.MDBConnection.Open()

            frmMain.cmdTrovaCodiceArticoloDaCodiceGestionale.Parameters("@CodiceGestionale").Value = Me.txtGestionale.Text
            Try
                ' No matching row makes ExecuteScalar return Nothing, which converts to 0 here.
                codiceArticolo = frmMain.cmdTrovaCodiceArticoloDaCodiceGestionale.ExecuteScalar()
            Finally
                frmMain.MDBConnection.Close()
            End Try

            If (codiceArticolo <> 0) Then
                ' The combo's Codice values are Integer; Mono's ComboBox matches a Long to none.
                Me.cmbArticoli.SelectedValue = CInt(codiceArticolo)
            Else
                ' Index -1 clears the selection when no article matched.
                Me.cmbArticoli.SelectedIndex = -1
            End If

        End If


    End Sub

    Private Sub txtGestionale_TextChanged(sender As Object, e As System.EventArgs) Handles txtGestionale.TextChanged

    End Sub

End Class
