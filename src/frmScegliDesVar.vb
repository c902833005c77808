''' <summary>
''' Modal picker of one Desvar value of a key (e.g. "GPG" payments, "GVT" carriers, "GIM"
''' packaging). Call avvia with the key, then read Codice after it returns.
''' </summary>
Public Class frmScegliDesVar

    Private mChiave As String
    Private mCodice As String

    ''' <summary>
    ''' The chosen Desvar.Codice; Nothing when the dialog was closed without a choice.
    ''' </summary>
    Public ReadOnly Property Codice() As String
        Get
            Return mCodice
        End Get
    End Property

    Public Sub New()

        ' Chiamata richiesta da Progettazione Windows Form.
        InitializeComponent()

        ' Aggiungere le eventuali istruzioni di inizializzazione dopo la chiamata a InitializeComponent().

    End Sub

    ''' <summary>
    ''' The key must be set before ShowDialog, because Load reads it.
    ''' </summary>
    Public Sub avvia(ByVal strChiave As String)
        mCodice = Nothing
        mChiave = strChiave
        Me.ShowDialog()
    End Sub

    Private Sub frmScegliDesVar_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            frmMain.cmdLeggiDesVar.Parameters("@Chiave").Value = mChiave
            ' Fill opens and closes the shared connection itself when it is closed.
            Dim dta As New SqlClient.SqlDataAdapter(frmMain.cmdLeggiDesVar)
            Dim dtDesVar As New DataTable
            dta.Fill(dtDesVar)

            grdDesVar.DataSource = dtDesVar
            grdDesVar.RetrieveStructure()

            For Each col As Janus.Windows.GridEX.GridEXColumn In grdDesVar.RootTable.Columns
                Select Case col.Key.ToUpper
                    Case "CODICE"
                        col.Visible = True
                        col.Position = 0
                    Case "DESCRIZIONE"
                        col.Visible = True
                        col.Position = 1
                    Case Else
                        col.Visible = False
                End Select
            Next
            grdDesVar.AutoSizeColumns()
        Catch ex As Exception
            ' The dialog still opens, with an empty grid.
            MsgBox(ex.Message)
        End Try
        Me.WindowState = FormWindowState.Maximized
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' Only data rows confirm; the filter row and an empty grid are ignored.
        If grdDesVar.CurrentRow IsNot Nothing AndAlso grdDesVar.CurrentRow.RowType = Janus.Windows.GridEX.RowType.Record Then
            conferma()
        End If
    End Sub

    Private Sub grdDesVar_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdDesVar.DoubleClick
        If grdDesVar.CurrentRow IsNot Nothing AndAlso grdDesVar.CurrentRow.RowType = Janus.Windows.GridEX.RowType.Record Then
            conferma()
        End If
    End Sub

    Private Sub btnAnnulla_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAnnulla.Click
        mCodice = Nothing
        Me.Close()
    End Sub

    Private Sub conferma()
        mCodice = CStr(grdDesVar.GetValue("Codice"))
        Me.Close()
    End Sub

End Class
