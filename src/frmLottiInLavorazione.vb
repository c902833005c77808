' Lists the lots still being processed in a grid, opens the matching edit dialog for the selected
' lot, and scrolls the grid by dragging. Load and Button2 call CaricaGriglia, which refills the
' lot table with only in-process lots, binds it to the grid and then calls FormattaGriglia to set
' sorting, formats, captions and lookup drop-downs. The edit button also reruns CaricaGriglia, so
' the grid shows changes saved in a dialog. The three mouse handlers share blnAttivaScroll and the
' last pointer position, and together they turn a vertical drag into row scrolling.
Imports Janus.Windows.GridEX

Public Class frmLottiInLavorazione
    ''' <summary>
    ''' True only between MouseDown and MouseUp on the grid; MouseMove scrolls only while it is set.
    ''' </summary>
    Private blnAttivaScroll As Boolean
    ''' <summary>
    ''' Drag anchor; only OLDY is read, and MouseMove moves it only after it has scrolled at least
    ''' one row.
    ''' </summary>
    Dim oldX, OLDY As Integer

    Private Sub frmLottiInLavorazione_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' Runs on every activation, so the form returns to maximized whenever it regains focus.
        Me.WindowState = FormWindowState.Maximized
    End Sub

    Private Sub frmLottiInLavorazione_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.LottoTableAdapter.Fill(Me.DbZalsarex.Lotto)
        Me.LottoTableAdapter.Fill(Me.DbZalsarex.Lotto)
        CaricaGriglia()
    End Sub

    Private Sub CaricaGriglia()
        Me.LottoTableAdapter.FillSoloLottiInLavorazione(DbZalsarex.Lotto)
        DataGridArticoli.DataSource = DbZalsarex.Lotto
        FormattaGriglia()
    End Sub
    Private Sub FormattaGriglia()
        Dim adpDesVar As New dbZalsarexTableAdapters.DesvarTableAdapter
        Dim Cliente As New dbZalsarexTableAdapters.ClienteTableAdapter
        Dim dt As New dbZalsarex.ClienteDataTable
        Dim dr As GridEXDropDown

        ' Without a RootTable, none of the columns below can be looked up, so formatting is
        ' skipped.
        If DataGridArticoli.RootTable Is Nothing Then Exit Sub
        DataGridArticoli.Refresh()
        DataGridArticoli.RootTable.SortKeys.Clear()
        ' Newest lots come first, sorted by insertion date.
        DataGridArticoli.RootTable.SortKeys.Add(DataGridArticoli.RootTable.Columns("DataIns"), Janus.Windows.GridEX.SortOrder.Descending)
        DataGridArticoli.RootTable.Columns("Qta").FormatString = "0.0"
        DataGridArticoli.RootTable.Columns("Qta").DefaultGroupFormatString = "0.0"
        DataGridArticoli.RootTable.Columns("Qta").TotalFormatString = "0.0"
        DataGridArticoli.RootTable.Columns("Qta").TextAlignment = TextAlignment.Far
        DataGridArticoli.RootTable.Columns("Qta").Caption = "Q.tà Residua"

        DataGridArticoli.RootTable.Columns("ResaAttesa").FormatString = "0.0"
        DataGridArticoli.RootTable.Columns("ResaAttesa").DefaultGroupFormatString = "0.0"
        DataGridArticoli.RootTable.Columns("ResaAttesa").TotalFormatString = "0.0"
        DataGridArticoli.RootTable.Columns("ResaAttesa").TextAlignment = TextAlignment.Far
        DataGridArticoli.RootTable.Columns("ResaAttesa").Caption = "Resa effettiva"
        DataGridArticoli.RootTable.Columns("DataScad").FormatString = "MM/yyyy"

        ' The grid column keeps the Codice value, and the drop-down shows the matching Descrizione
        ' in cells and in the filter combo.
        dr = DataGridArticoli.DropDowns.Add("TipoLavorazione")
        dr.SetDataBinding(adpDesVar.GetTipoLavorazioneLotto, "")
        dr.DisplayMember = "Descrizione"
        dr.ValueMember = "Codice"
        DataGridArticoli.RootTable.Columns("TipoLavorazione").DropDown = DataGridArticoli.DropDowns("TipoLavorazione")
        DataGridArticoli.RootTable.Columns("TipoLavorazione").FilterEditType = FilterEditType.Combo

        ' The supplier list is read into dt first, so the IDFornitore column can show
        ' RagioneSociale in place of the stored code.
        Cliente.GetFornitori(dt)
        dr = DataGridArticoli.DropDowns.Add("Fornitori")
        dr.SetDataBinding(dt, "")
        dr.DisplayMember = "RagioneSociale"
        dr.ValueMember = "Codice"
        DataGridArticoli.RootTable.Columns("IDFornitore").DropDown = DataGridArticoli.DropDowns("Fornitori")
        DataGridArticoli.RootTable.Columns("IDFornitore").FilterEditType = FilterEditType.Combo

        DataGridArticoli.MoveFirst()

        DataGridArticoli.AutoSizeColumns()
        DataGridArticoli.RootTable.RowHeight = frmMain.ALTEZZA_RIGA_MINIMA
        DataGridArticoli.ScrollBarWidth = 36
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        CaricaGriglia()
    End Sub

    Private Sub btnAnnulla_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAnnulla.Click
        Me.Close()
    End Sub

    Private Sub btnModifica_Click(sender As Object, e As EventArgs) Handles btnModifica.Click
        Dim frmModifica As frmModificaLotto
        Dim frmModificaMP As frmAddLottoMP
        Dim frmModificaPF As frmAddLottoPF

        ' Only a lot row can be edited (an empty list or the filter row has none).
        If DataGridArticoli.CurrentRow Is Nothing OrElse DataGridArticoli.CurrentRow.RowType <> RowType.Record Then Exit Sub
        ' A lot with no processing type opens the general edit dialog.
        If DataGridArticoli.CurrentRow.Cells("TipoLavorazione").Value Is DBNull.Value Then
            'Apro il dialog con tutti i dati del lotto
            frmModifica = New frmModificaLotto
            frmModifica.Avvia(DataGridArticoli.CurrentRow.Cells("ID").Value)
        Else
            ' Type 1 opens the raw-material dialog, type 5 opens the finished-product dialog, and
            ' any other type falls back to the general dialog.
            Select Case CInt(DataGridArticoli.CurrentRow.Cells("TipoLavorazione").Value)
                Case 1
                    'Apro il dialog con tutti i dati del lotto e la parte relativa alla cessione 
                    'TipoLavorazione = 1 Consumo Interno per trasformazioni successive
                    frmModificaMP = New frmAddLottoMP(DataGridArticoli.CurrentRow.Cells("ID").Value)
                    frmModificaMP.ShowDialog(Me)
                Case 5
                    'TipoLavorazione = 5 Lotto trasf. prodotto finito 
                    frmModificaPF = New frmAddLottoPF(DataGridArticoli.CurrentRow.Cells("ID").Value)
                    frmModificaPF.ShowDialog(Me)
                Case Else
                    frmModifica = New frmModificaLotto
                    frmModifica.Avvia(DataGridArticoli.CurrentRow.Cells("ID").Value)
            End Select
        End If

        ' Reloads once the dialog call returns, so the grid reflects any edits.
        CaricaGriglia()
    End Sub

    Private Sub DataGridArticoli_MouseDown(sender As Object, e As MouseEventArgs) Handles DataGridArticoli.MouseDown
        blnAttivaScroll = True
        oldX = e.X
        OLDY = e.Y
    End Sub

    Private Sub DataGridArticoli_MouseMove(sender As Object, e As MouseEventArgs) Handles DataGridArticoli.MouseMove
        Dim Numero As Integer
        If blnAttivaScroll = False Then Exit Sub
        ' The pointer distance from the anchor is turned into whole rows at 38 pixels per row,
        ' truncated toward zero; for example, dragging up 80 pixels gives -2 and dragging down 50
        ' pixels gives 1.
        Numero = e.Y - OLDY
        If Numero < 0 Then
            Numero = -1 * Fix((0 - Numero) / 38)
        Else
            Numero = Fix(Numero / 38)
        End If
        Try
            ' Subtracting makes the content follow the finger: a downward drag lowers FirstRow and
            ' shows earlier rows. Any exception from this assignment is discarded.
            Me.DataGridArticoli.FirstRow = Me.DataGridArticoli.FirstRow - Numero
        Catch ex As Exception

        End Try
        Console.WriteLine(Numero & " = " & (e.Y - OLDY) & " / " & 41)
        ' The anchor stays put until at least one row has scrolled, so small movements add up
        ' across events instead of being lost.
        If Numero = 0 Then Exit Sub
        oldX = e.X
        OLDY = e.Y
    End Sub

    Private Sub DataGridArticoli_MouseUp(sender As Object, e As MouseEventArgs) Handles DataGridArticoli.MouseUp
        blnAttivaScroll = False
    End Sub
End Class
