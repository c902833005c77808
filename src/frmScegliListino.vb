''' <summary>
''' Modal price-list picker. Call avvia, then read CodiceListino and NomeListino after it returns.
''' </summary>
Public Class frmScegliListino

    Private mCodice As String
    Private mNomeListino As String

    ''' <summary>
    ''' The chosen NomeListino.Codice as text; "" when the dialog was closed without a choice.
    ''' </summary>
    Public ReadOnly Property CodiceListino() As String
        Get
            Return mCodice
        End Get
    End Property

    Public ReadOnly Property NomeListino() As String
        Get
            Return mNomeListino
        End Get
    End Property

    Public Sub New()

        ' Chiamata richiesta da Progettazione Windows Form.
        InitializeComponent()

        ' Aggiungere le eventuali istruzioni di inizializzazione dopo la chiamata a InitializeComponent().
        mCodice = ""
        mNomeListino = ""
    End Sub

    Public Sub avvia()
        mCodice = ""
        mNomeListino = ""
        Me.ShowDialog()
    End Sub

    Private Sub frmScegliListino_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' Fill opens and closes the shared connection itself when it is closed.
            Dim dta As New SqlClient.SqlDataAdapter(frmMain.cmdLeggiNomeListini)
            Dim dtListini As New DataTable
            dta.Fill(dtListini)

            grdListino.DataSource = dtListini
            grdListino.RetrieveStructure()

            For Each col As Janus.Windows.GridEX.GridEXColumn In grdListino.RootTable.Columns
                Select Case col.Key.ToUpper
                    Case "NOMELISTINO"
                        col.Visible = True
                        col.Caption = "Listino"
                    Case Else
                        col.Visible = False
                End Select
            Next
            grdListino.AutoSizeColumns()
        Catch ex As Exception
            ' The dialog still opens, with an empty grid.
            MsgBox(ex.Message)
        End Try
        Me.WindowState = FormWindowState.Maximized
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' Only data rows confirm; the filter row and an empty grid are ignored.
        If grdListino.CurrentRow IsNot Nothing AndAlso grdListino.CurrentRow.RowType = Janus.Windows.GridEX.RowType.Record Then
            conferma()
        End If
    End Sub

    Private Sub grdListino_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdListino.DoubleClick
        If grdListino.CurrentRow IsNot Nothing AndAlso grdListino.CurrentRow.RowType = Janus.Windows.GridEX.RowType.Record Then
            conferma()
        End If
    End Sub

    Private Sub btnAnnulla_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAnnulla.Click
        mCodice = ""
        mNomeListino = ""
        Me.Close()
    End Sub

    Private Sub conferma()
        mCodice = CStr(grdListino.GetValue("Codice"))
        If grdListino.GetValue("NomeListino") Is DBNull.Value Then
            mNomeListino = ""
        Else
            mNomeListino = CStr(grdListino.GetValue("NomeListino"))
        End If
        Me.Close()
    End Sub

End Class
