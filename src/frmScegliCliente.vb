''' <summary>
''' Modal picker of a customer or a supplier (table Cliente). Call avvia, then read CodiceCliente
''' and CodiceGestionale after it returns.
''' </summary>
Public Class frmScegliCliente

    ''' <summary>
    ''' Chooses which columns ImpostaColonne keeps visible. With Altro, every column stays as
    ''' RetrieveStructure created it.
    ''' </summary>
    Public Enum TipoVisualizzazioneGrigliaCliente
        Altro
        Fornitori
    End Enum

    Private blnSoloFornitori As Boolean
    Private TipoVisualizzazioneScelta As TipoVisualizzazioneGrigliaCliente
    Private mCodiceCliente As Object
    Private mCodiceGestionale As String

    ''' <summary>
    ''' The chosen Cliente.Codice (an Integer, as the callers' supplier combos hold it, which
    ''' they also write as text); Nothing when the dialog was closed without a choice.
    ''' </summary>
    Public ReadOnly Property CodiceCliente() As Object
        Get
            Return mCodiceCliente
        End Get
    End Property

    Public ReadOnly Property CodiceGestionale() As String
        Get
            Return mCodiceGestionale
        End Get
    End Property

    Public Sub New()

        ' Chiamata richiesta da Progettazione Windows Form.
        InitializeComponent()

        ' Aggiungere le eventuali istruzioni di inizializzazione dopo la chiamata a InitializeComponent().

    End Sub

    ''' <summary>
    ''' blnFornitori True lists the suppliers (Tipo 1), False the customers (Tipo 0). The fields
    ''' must be set before ShowDialog, because Load reads them.
    ''' </summary>
    Public Sub avvia(ByVal blnFornitori As Boolean, Optional ByVal scegliVisualizzazione As TipoVisualizzazioneGrigliaCliente = TipoVisualizzazioneGrigliaCliente.Altro)
        mCodiceCliente = Nothing
        mCodiceGestionale = Nothing
        blnSoloFornitori = blnFornitori
        TipoVisualizzazioneScelta = scegliVisualizzazione
        Me.ShowDialog()
    End Sub

    Private Sub frmScegliCliente_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' The command belongs to frmMain and is shared; its @Tipo stays set after the dialog
            ' closes. Fill opens and closes the shared connection itself when it is closed.
            frmMain.cmdLeggiClientiPerTipo.Parameters("@Tipo").Value = If(blnSoloFornitori, 1, 0)
            Dim dta As New SqlClient.SqlDataAdapter(frmMain.cmdLeggiClientiPerTipo)
            Dim dtClienti As New DataTable
            dta.Fill(dtClienti)

            grdCliente.DataSource = dtClienti
            grdCliente.RetrieveStructure()
            ImpostaColonne()
            grdCliente.AutoSizeColumns()
        Catch ex As Exception
            ' The dialog still opens, with an empty grid.
            MsgBox(ex.Message)
        End Try
        Me.Text = If(blnSoloFornitori, "Scegli Fornitore", "Scegli Cliente")
        Me.WindowState = FormWindowState.Maximized
    End Sub

    Private Sub ImpostaColonne()
        ' Altro is not handled here, so all columns stay visible.
        Select Case TipoVisualizzazioneScelta
            Case TipoVisualizzazioneGrigliaCliente.Fornitori
                For Each col As Janus.Windows.GridEX.GridEXColumn In grdCliente.RootTable.Columns
                    Select Case col.Key.ToUpper
                        Case "CODICEGESTIONALE", "RAGIONESOCIALE", "CITTA", "PROVINCIA", "TELEFONO", "PARTITAIVA"
                            col.Visible = True
                        Case Else
                            col.Visible = False
                    End Select
                Next
        End Select
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' Only data rows confirm; the filter row and an empty grid are ignored.
        If grdCliente.CurrentRow IsNot Nothing AndAlso grdCliente.CurrentRow.RowType = Janus.Windows.GridEX.RowType.Record Then
            conferma()
        End If
    End Sub

    Private Sub grdCliente_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdCliente.DoubleClick
        If grdCliente.CurrentRow IsNot Nothing AndAlso grdCliente.CurrentRow.RowType = Janus.Windows.GridEX.RowType.Record Then
            conferma()
        End If
    End Sub

    Private Sub btnAnnulla_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAnnulla.Click
        mCodiceCliente = Nothing
        mCodiceGestionale = Nothing
        Me.Close()
    End Sub

    Private Sub conferma()
        mCodiceCliente = grdCliente.GetValue("Codice")
        If grdCliente.GetValue("CodiceGestionale") Is DBNull.Value Then
            mCodiceGestionale = ""
        Else
            mCodiceGestionale = CStr(grdCliente.GetValue("CodiceGestionale"))
        End If
        Me.Close()
    End Sub

End Class
