''' <summary>
''' Shows stock levels from the vwGiacenza view in a Janus GridEX grid, and keeps the form
''' maximized. AggiornaGriglia does all the loading: it binds the query result, builds columns from
''' it, formats the quantity columns and attaches description drop-downs to three code columns. It
''' runs on load and on each Button1 click. Loading errors appear in a message box rather than
''' propagating.
''' </summary>
Public Class frmGiacenza
    Private Sub frmGiacenza_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        ' Activated fires whenever the form regains focus, so the form is maximized again each
        ' time.
        Me.WindowState = FormWindowState.Maximized
    End Sub

    Private Sub frmGiacenza_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        AggiornaGriglia()
    End Sub
    Private Sub AggiornaGriglia()
        Try
            Dim tblSottoCategoriaArticolo As New DataTable
            Dim tblCategoriaArticolo As New DataTable
            Dim ta As New dbZalsarexTableAdapters.vwGiacenzaTableAdapter
            Dim taDesvar As New dbZalsarexTableAdapters.DesvarTableAdapter
            grdGiacenza.DataSource = ta.GetData
            ' Columns come from the bound table, so the column names used below must exist in the
            ' view; otherwise the lookup throws and the catch reports it.
            grdGiacenza.RetrieveStructure()
            grdGiacenza.AutoSizeColumns()
            grdGiacenza.RootTable.Columns("Giacenza").TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
            ' For example, 1234.5 displays as 1,234.50, with separators following the current
            ' culture.
            grdGiacenza.RootTable.Columns("Giacenza").FormatString = "#,##0.00"
            grdGiacenza.RootTable.Columns("QtaMinima").TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
            grdGiacenza.RootTable.Columns("QtaMinima").FormatString = "#,##0.00"

            Dim col As Janus.Windows.GridEX.GridEXDropDown
            ' Each drop-down maps a stored Codice to its Descrizione, so the cell shows text while
            ' the row keeps the code.
            col = grdGiacenza.DropDowns.Add("Codifica")
            col.SetDataBinding(taDesvar.GetCodificaArticolo, "")
            col.DisplayMember = "Descrizione"
            col.ValueMember = "Codice"
            grdGiacenza.RootTable.Columns("Codifica").DropDown = grdGiacenza.DropDowns("Codifica")
            grdGiacenza.RootTable.Columns("Codifica").FilterEditType = Janus.Windows.GridEX.FilterEditType.MultipleValues
            ' Filtering and sorting compare the displayed description, not the code.
            grdGiacenza.RootTable.Columns("Codifica").CompareTarget = Janus.Windows.GridEX.ColumnCompareTarget.Text

            col = grdGiacenza.DropDowns.Add("Categoria")
            col.SetDataBinding(taDesvar.GetCategoriaArticolo, "")
            col.DisplayMember = "Descrizione"
            col.ValueMember = "Codice"
            grdGiacenza.RootTable.Columns("Categoria").DropDown = grdGiacenza.DropDowns("Categoria")
            grdGiacenza.RootTable.Columns("Categoria").FilterEditType = Janus.Windows.GridEX.FilterEditType.MultipleValues
            grdGiacenza.RootTable.Columns("Categoria").CompareTarget = Janus.Windows.GridEX.ColumnCompareTarget.Text

            col = grdGiacenza.DropDowns.Add("SottoCategoria")
            col.SetDataBinding(taDesvar.GetSottoCategoriaArticolo, "")
            col.DisplayMember = "Descrizione"
            col.ValueMember = "Codice"
            grdGiacenza.RootTable.Columns("SottoCategoria").DropDown = grdGiacenza.DropDowns("SottoCategoria")
            grdGiacenza.RootTable.Columns("SottoCategoria").FilterEditType = Janus.Windows.GridEX.FilterEditType.MultipleValues
            grdGiacenza.RootTable.Columns("SottoCategoria").CompareTarget = Janus.Windows.GridEX.ColumnCompareTarget.Text
            ' Sized again because descriptions replace codes.
            grdGiacenza.AutoSizeColumns()

        Catch ex As Exception
            ' Steps completed before the failure stay applied to the grid.
            MsgBox("Errore nel recupero delle giacenze" + vbCrLf + ex.Message, MsgBoxStyle.Exclamation)
        End Try
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        AggiornaGriglia()
    End Sub

    Private Sub chkProdottiFiniti_CheckedChanged(sender As Object, e As EventArgs)

    End Sub
End Class
