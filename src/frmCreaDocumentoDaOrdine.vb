' Lets the user turn an order into a new document. avvia loads the order's movements into the
' grid, showing for each the quantity still to deliver, and opens the form modally. The user ticks
' rows and may retype quantities through frmNuovaQta. On confirm a header row is inserted with a
' fresh progressive code, then one movement for each ticked non-zero row, and the new document is
' opened in frmDocumento. Database work uses commands and connections owned by frmMain, each
' opened and closed around its own statements.
Imports System.Data.SqlClient

Public Class frmCreaDocumentoDaOrdine

    ''' <summary>
    ''' Order and customer codes, set by avvia from its string arguments. The order code filters the
    ''' grid and links the new document; the customer code is used for the header and for pricing
    ''' each movement.
    ''' </summary>
    Dim CodiceOrdine As Long
    Dim CodiceCliente As Long

    Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Public Sub avvia(ByVal CodiceOrdine As String, ByVal CodiceCliente As String)
        Me.CodiceOrdine = CodiceOrdine
        Me.CodiceCliente = CodiceCliente
        ' The grid is filled before ShowDialog, because ShowDialog blocks until the form closes.
        aggiornaDataGrid()
        ShowDialog()
    End Sub

    Public Sub aggiornaDataGrid()

        ' Reuses frmMain's shared read command, whose @CodiceOrdine parameter is overwritten on
        ' every call.
        Dim sqladapt As New SqlDataAdapter(frmMain.cmdLeggiMovimentiOrdine)
        Dim tabDati As New DataTable

        ' The connection is opened only if it is closed. Fill leaves an already open connection
        ' open, so it is closed explicitly after binding.
        If frmMain.MDBConnection.State = ConnectionState.Closed Then
            frmMain.MDBConnection.Open()
        End If

        '-- PER POTER VALORIZZARE I MOVIMENTI COME CONSEGNATI
        frmMain.cmdLeggiMovimentiOrdine.Parameters("@CodiceOrdine").Value = CodiceOrdine

        sqladapt.Fill(tabDati)

        '-- AGGIUNGO L'AGGREGATO PER "GESTIRE" L'ASSOCIAZIONE DEI CODICI MOVIMENTO  IN RILEVAZIONE PICKING
        Dim column As DataColumn = New DataColumn("Selezione", GetType(Boolean))
        With column
            .DefaultValue = True
            .ReadOnly = False
        End With
        ' The column is added after Fill, so it does not come from the query; its default of True
        ' makes each loaded movement start selected.
        tabDati.Columns.Add(column)

        DataGridMovimentiOrdine.DataSource = tabDati.DefaultView
        DataGridMovimentiOrdine.Refresh()
        frmMain.MDBConnection.Close()

        '-- I CAMPI DA NON EDITARE 
        For Each elem As DataGridViewColumn In DataGridMovimentiOrdine.Columns
            ' Everything is locked first; only Selezione and Quantita are unlocked further down,
            ' so those are the only editable cells.
            elem.ReadOnly = True 'metto tutto in readonly 
        Next

        For Each rigaDGV As DataGridViewRow In DataGridMovimentiOrdine.Rows
            ' Turns Quantita into the quantity still to deliver, clamped at zero: ordered 10 with
            ' 4 delivered shows 6, and ordered 3 with 5 delivered shows 0.
            Dim differenza As Double = rigaDGV.Cells("Quantita").Value - rigaDGV.Cells("QuantitaConsegnata").Value
            If (differenza >= 0) Then
                rigaDGV.Cells("Quantita").Value = rigaDGV.Cells("Quantita").Value - rigaDGV.Cells("QuantitaConsegnata").Value
            Else
                rigaDGV.Cells("Quantita").Value = 0
            End If
        Next


        DataGridMovimentiOrdine.Columns("Selezione").DisplayIndex = 0
        DataGridMovimentiOrdine.Columns("Selezione").ReadOnly = False
        DataGridMovimentiOrdine.Columns("Quantita").ReadOnly = False

        '-- I CAMPI DA NON FAR VEDERE PER DEFAULT 
        DataGridMovimentiOrdine.Columns("Codice").Visible = False
        DataGridMovimentiOrdine.Columns("CodiceHeaderOrdine").Visible = False
        DataGridMovimentiOrdine.Columns("CodiceArticolo").Visible = False
        DataGridMovimentiOrdine.Columns("QuantitaConsegnata").Visible = False
        DataGridMovimentiOrdine.Columns("Prezzo").Visible = False

        DataGridMovimentiOrdine.Refresh()

    End Sub

    Private Sub btnChiudi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnChiudi.Click
        Me.Close()
    End Sub

    Private Sub DataGridMovimentiOrdine_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGridMovimentiOrdine.DoubleClick
        If (Not DataGridMovimentiOrdine.CurrentRow Is Nothing) Then
            Dim qtaRilevata As String
            ' The dialog returns the typed text, or "0" if it is closed without Enter or OK, which
            ' then leaves the row out of the document.
            qtaRilevata = frmNuovaQta.avvia(DataGridMovimentiOrdine.CurrentRow.Cells("Quantita").Value)
            DataGridMovimentiOrdine.CurrentRow.Cells("Quantita").Value = qtaRilevata
        End If
    End Sub

    Private Sub btnConferma_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnConferma.Click
        '-----------------------------------------------------------------------------------------
        '-- IL DOCUMENTO RIPORTA IL DESTINATARIO DELL'ORDINE 
        '-----------------------------------------------------------------------------------------
        Dim CodiceDocumento As Long

        '-- INSERISCI L'HEADER DEL DOCUMENTO 
        CodiceDocumento = frmMain.assegnaProgressivo("CodiceDocumento")

        frmMain.MDBConnection.Open()

        frmMain.cmdInserisciHeaderDocumento.Parameters("@Codice").Value = CodiceDocumento
        ' The header's @CodiceHeaderDocumento holds the order code, tying the new document to its
        ' source order.
        frmMain.cmdInserisciHeaderDocumento.Parameters("@CodiceHeaderDocumento").Value = CodiceOrdine
        frmMain.cmdInserisciHeaderDocumento.Parameters("@CodiceCliente").Value = CodiceCliente
        frmMain.cmdInserisciHeaderDocumento.Parameters("@TipoDocumento").Value = "BL"
        frmMain.cmdInserisciHeaderDocumento.Parameters("@Data").Value = Now
        frmMain.cmdInserisciHeaderDocumento.Parameters("@Note").Value = ""
        frmMain.cmdInserisciHeaderDocumento.Parameters("@NoteStampa").Value = ""
        frmMain.cmdInserisciHeaderDocumento.Parameters("@InfoPicking").Value = ""
        frmMain.cmdInserisciHeaderDocumento.Parameters("@IDTrasporto").Value = DBNull.Value
        frmMain.cmdInserisciHeaderDocumento.Parameters("@IDVettore").Value = DBNull.Value
        frmMain.cmdInserisciHeaderDocumento.Parameters("@IDPagamento").Value = DBNull.Value
        frmMain.cmdInserisciHeaderDocumento.Parameters("@IDImballo").Value = DBNull.Value
        frmMain.cmdInserisciHeaderDocumento.Parameters("@Colli").Value = DBNull.Value
        frmMain.cmdInserisciHeaderDocumento.Parameters("@DataTrasporto").Value = Now
        frmMain.cmdInserisciHeaderDocumento.Parameters("@IDFiliale").Value = DBNull.Value
        frmMain.cmdInserisciHeaderDocumento.ExecuteNonQuery()

        frmMain.MDBConnection.Close()

        ' Runs after the header insert, so the movements reference an already written header.
        creaMovimentiDocumento(CodiceDocumento)

        frmDocumento.avvia(CodiceDocumento, False, Nothing, CodiceOrdine)
        Me.Close()

        ' Runs last, after this form has been closed.
        frmOrdini.aggiornaDatagrid()
    End Sub

    'Sub che aggiunge i movimenti al Documento appena creato 
    ' e li associa anche al documento orgine
    Private Sub creaMovimentiDocumento(ByVal CodiceDocumento As Long)

        For Each Riga As DataGridViewRow In DataGridMovimentiOrdine.Rows
            ' Only rows that are ticked and have a non-zero quantity become movements; a row set
            ' to 0 in the grid or through frmNuovaQta is skipped.
            If (Riga.Cells("Selezione").Value = True _
                    And Riga.Cells("Quantita").Value <> 0) Then

                Dim lngCodiceMovOrd As Long

                ' Each movement takes its own progressive code and uses a separate connection that
                ' is opened and closed for each row.
                lngCodiceMovOrd = frmMain.assegnaProgressivo("CodiceMovimentoDocumento")

                frmMain.MDBConnectionInsMovDoc.Open()

                frmMain.cmdInserisciMovimentoDocumento.Parameters("@Codice").Value = lngCodiceMovOrd
                frmMain.cmdInserisciMovimentoDocumento.Parameters("@CodiceHeaderDocumento").Value = CodiceDocumento
                frmMain.cmdInserisciMovimentoDocumento.Parameters("@CodiceArticolo").Value = Riga.Cells("CodiceArticolo").Value 'CodiceArticolo
                ' Quantita is the value shown in the grid, meaning the remaining or retyped
                ' quantity rather than the ordered one; the price is looked up by article,
                ' customer and that quantity.
                frmMain.cmdInserisciMovimentoDocumento.Parameters("@Quantita").Value = Riga.Cells("Quantita").Value 'Quantita
                ' New movements start with no confirmed quantity and with unconfirmed,
                ' untransferred flags.
                frmMain.cmdInserisciMovimentoDocumento.Parameters("@QuantitaConfermata").Value = DBNull.Value
                frmMain.cmdInserisciMovimentoDocumento.Parameters("@Prezzo").Value = frmRilevaPicking.caricaPrezzo(Riga.Cells("CodiceArticolo").Value, CodiceCliente, Riga.Cells("Quantita").Value)
                frmMain.cmdInserisciMovimentoDocumento.Parameters("@Trasferito").Value = False 'Trasferito
                frmMain.cmdInserisciMovimentoDocumento.Parameters("@Confermato").Value = False 'Confermato
                frmMain.cmdInserisciMovimentoDocumento.Parameters("@Lotto").Value = DBNull.Value

                frmMain.cmdInserisciMovimentoDocumento.ExecuteNonQuery()
                frmMain.MDBConnectionInsMovDoc.Close()
            End If

        Next

        frmMain.MDBConnection.Close()
    End Sub

End Class
