''' <summary>
''' Modal picker of one branch (Filiale) of a customer. Call avvia with the customer's Codice,
''' then read CodiceFiliale after it returns.
''' </summary>
Public Class frmScegliFiliale

    Private mIDCliente As Integer
    Private mCodiceFiliale As String

    ''' <summary>
    ''' The chosen Filiale.IDFiliale; Nothing when the dialog was closed without a choice.
    ''' </summary>
    Public ReadOnly Property CodiceFiliale() As String
        Get
            Return mCodiceFiliale
        End Get
    End Property

    Public Sub New()

        ' Chiamata richiesta da Progettazione Windows Form.
        InitializeComponent()

        ' Aggiungere le eventuali istruzioni di inizializzazione dopo la chiamata a InitializeComponent().

    End Sub

    ''' <summary>
    ''' The customer must be set before ShowDialog, because Load reads it.
    ''' </summary>
    Public Sub avvia(ByVal intIDCliente As Integer)
        mCodiceFiliale = Nothing
        mIDCliente = intIDCliente
        Me.ShowDialog()
    End Sub

    Private Sub frmScegliFiliale_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' The table adapter has its own connection: the caller may be holding
            ' frmMain.MDBConnection open with a reader on it.
            Dim dba As New dbZalsarexTableAdapters.FilialeTableAdapter
            grdFiliale.DataSource = dba.GetFilialiDaCliente(mIDCliente)
            grdFiliale.RetrieveStructure()

            For Each col As Janus.Windows.GridEX.GridEXColumn In grdFiliale.RootTable.Columns
                Select Case col.Key.ToUpper
                    Case "IDFILIALE"
                        col.Visible = True
                        col.Caption = "Filiale"
                        col.Position = 0
                    Case "DESCRIZIONE"
                        col.Visible = True
                        col.Position = 1
                    Case Else
                        col.Visible = False
                End Select
            Next
            grdFiliale.AutoSizeColumns()
        Catch ex As Exception
            ' The dialog still opens, with an empty grid.
            MsgBox(ex.Message)
        End Try
        Me.WindowState = FormWindowState.Maximized
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' Only data rows confirm; the filter row and an empty grid are ignored.
        If grdFiliale.CurrentRow IsNot Nothing AndAlso grdFiliale.CurrentRow.RowType = Janus.Windows.GridEX.RowType.Record Then
            conferma()
        End If
    End Sub

    Private Sub grdFiliale_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdFiliale.DoubleClick
        If grdFiliale.CurrentRow IsNot Nothing AndAlso grdFiliale.CurrentRow.RowType = Janus.Windows.GridEX.RowType.Record Then
            conferma()
        End If
    End Sub

    Private Sub btnAnnulla_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAnnulla.Click
        mCodiceFiliale = Nothing
        Me.Close()
    End Sub

    Private Sub conferma()
        mCodiceFiliale = CStr(grdFiliale.GetValue("IDFiliale"))
        Me.Close()
    End Sub

End Class
