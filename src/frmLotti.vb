' Shows the lots (Lotto) in a Janus GridEX grid, filtered by material-category checkboxes and an
' optional not-exhausted switch, and opens the add and edit forms for them. Every filter change,
' the refresh button and the return from each add or edit dialog go through AggiornaGriglia.
' AggiornaGriglia re-queries the table adapters, rebinds the grid and reapplies formats, sorting
' and lookup drop-downs. The three mouse handlers share blnAttivaScroll, OLDX and OLDY to turn a
' press-and-drag on the grid into row and column scrolling.
Imports Janus.Windows.GridEX
Partial Public Class frmLotti

    ''' <summary>
    ''' True only between a MouseDown and the next MouseUp on the grid; MouseMove scrolls only while
    ''' it is set.
    ''' </summary>
    Private blnAttivaScroll As Boolean
    ''' <summary>
    ''' Anchor point of the current drag step, which MouseMove measures distances from; it is moved
    ''' only after a row or column step happens, so smaller movements add up.
    ''' </summary>
    Private OLDX As Integer
    Private OLDY As Integer

    Public Sub New()
        InitializeComponent()
        AddHandler btnCancella.Click, AddressOf btnCancella_Click
    End Sub

    Private Sub frmLotti_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' Runs on every activation, so the form is maximized again each time it regains focus.
        Me.WindowState = FormWindowState.Maximized
    End Sub

    Private Sub frmLotti_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.VwTrasfLottoArtTableAdapter.Fill(Me.DbZalsarex1.vwTrasfLottoArt)
        Me.LottoTableAdapter.Fill(Me.DbZalsarex1.Lotto)

        ' When AVVIO_MODALITA_UTENTE is True, the not-exhausted checkbox and the Qta, ResaAttesa
        ' and FlagEsaurito columns are hidden, including Qta in both child tables.
        Me.chkLottiNonEsauriti.Visible = Not frmMain.AVVIO_MODALITA_UTENTE

        'nascondo alcuni campi se siamo in modalità operativa
        Me.DataGridArticoli.RootTable.Columns("Qta").Visible = Not frmMain.AVVIO_MODALITA_UTENTE
        Me.DataGridArticoli.RootTable.Columns("ResaAttesa").Visible = Not frmMain.AVVIO_MODALITA_UTENTE
        Me.DataGridArticoli.RootTable.Columns("FlagEsaurito").Visible = Not frmMain.AVVIO_MODALITA_UTENTE
        Me.DataGridArticoli.RootTable.ChildTables("LottiInIngresso").Columns("Qta").Visible = Not frmMain.AVVIO_MODALITA_UTENTE
        Me.DataGridArticoli.RootTable.ChildTables("LottoInUscita").Columns("Qta").Visible = Not frmMain.AVVIO_MODALITA_UTENTE


        ' The unfiltered Lotto fill above is replaced here by the query that matches the current
        ' checkbox filters.
        AggiornaGriglia()
    End Sub

    ''' <summary>
    ''' Called from Load, from every filter checkbox, from the refresh button and after each add or
    ''' edit dialog, so it runs many times per session and rebuilds the grid settings each time.
    ''' </summary>
    Private Sub AggiornaGriglia()

        Try
            Dim adapterDesvar As New dbZalsarexTableAdapters.DesvarTableAdapter
            Dim myGridDropDown As GridEXDropDown
            Dim adapterCliente As New dbZalsarexTableAdapters.ClienteTableAdapter
            Dim dataTableCliente As New dbZalsarex.ClienteDataTable

            Dim tipoMP As Integer = 0
            Dim tipoSL1 As Integer = 0
            Dim tipoSL2 As Integer = 0
            Dim tipoSL3 As Integer = 0
            Dim tipoPF As Integer = 0

            Dim chkCounter As Integer = 0

            ' Each checked category contributes its type codes (1 for raw materials, 2 to 4 for
            ' semi-finished, 5 for finished), and unchecked ones stay 0; with only chkSemilavorati
            ' checked the query gets 0, 2, 3, 4, 0.
            If chkMateriePrime.Checked Then tipoMP = 1
            If chkSemilavorati.Checked Then
                tipoSL1 = 2
                tipoSL2 = 3
                tipoSL3 = 4
            End If
            If chkProdottiFiniti.Checked Then tipoPF = 5

            chkCounter = tipoMP + tipoSL1 + tipoSL2 + tipoSL3 + tipoPF

            ' Every code is positive, so the sum is 0 only when no box is checked; in that case
            ' all five codes are passed, and an empty selection shows every category rather than
            ' none.
            If chkCounter = 0 Then
                tipoMP = 1
                tipoSL1 = 2
                tipoSL2 = 3
                tipoSL3 = 4
                tipoPF = 5
            End If


            If chkLottiNonEsauriti.Checked Then
                Me.LottoTableAdapter.FillNonEsauritiConFiltroTipoLotto(Me.DbZalsarex1.Lotto, tipoMP, tipoSL1, tipoSL2, tipoSL3, tipoPF)
            Else
                Me.LottoTableAdapter.FillConFiltroTipoLotto(Me.DbZalsarex1.Lotto, tipoMP, tipoSL1, tipoSL2, tipoSL3, tipoPF)
            End If

            ' The view table is refilled unfiltered on every refresh, independent of the category
            ' checkboxes.
            Me.VwTrasfLottoArtTableAdapter.Fill(Me.DbZalsarex1.vwTrasfLottoArt)

            Me.DataGridArticoli.DataSource = Me.DbZalsarex1.Lotto

            ' The grid is formatted only when binding has produced a root table.
            If Not Me.DataGridArticoli.RootTable Is Nothing Then
                Me.DataGridArticoli.Refresh()
                Me.DataGridArticoli.RootTable.SortKeys.Clear()
                ' The sort keys are cleared first so that repeated refreshes leave a single key;
                ' the newest lots by DataIns come first.
                Me.DataGridArticoli.RootTable.SortKeys.Add(Me.DataGridArticoli.RootTable.Columns("DataIns"), Janus.Windows.GridEX.SortOrder.Descending)
                Me.DataGridArticoli.RootTable.Columns("Qta").FormatString = "0.0"
                Me.DataGridArticoli.RootTable.Columns("Qta").DefaultGroupFormatString = "0.0"
                Me.DataGridArticoli.RootTable.Columns("Qta").TotalFormatString = "0.0"
                Me.DataGridArticoli.RootTable.Columns("Qta").TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
                Me.DataGridArticoli.RootTable.Columns("Qta").Caption = "Q.tà Residua"
                Me.DataGridArticoli.RootTable.Columns("ResaAttesa").FormatString = "0.0"
                Me.DataGridArticoli.RootTable.Columns("ResaAttesa").DefaultGroupFormatString = "0.0"
                Me.DataGridArticoli.RootTable.Columns("ResaAttesa").TotalFormatString = "0.0"
                Me.DataGridArticoli.RootTable.Columns("ResaAttesa").TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
                Me.DataGridArticoli.RootTable.Columns("ResaAttesa").Caption = "Resa effettiva"
                ' The expiry date shows month and year only.
                Me.DataGridArticoli.RootTable.Columns("DataScad").FormatString = "MM/yyyy"

                ' The drop-down maps stored TipoLavorazione codes to their Descrizione text;
                ' ListText makes the combo filter and comparisons use that text instead of the
                ' numeric code.
                myGridDropDown = Me.DataGridArticoli.DropDowns.Add("TipoLavorazione")
                myGridDropDown.SetDataBinding(adapterDesvar.GetTipoLavorazioneLotto, "")
                myGridDropDown.DisplayMember = "Descrizione"
                myGridDropDown.ValueMember = "Codice"
                Me.DataGridArticoli.RootTable.Columns("TipoLavorazione").DropDown = Me.DataGridArticoli.DropDowns("TipoLavorazione")
                Me.DataGridArticoli.RootTable.Columns("TipoLavorazione").FilterEditType = Janus.Windows.GridEX.FilterEditType.Combo
                Me.DataGridArticoli.RootTable.Columns("TipoLavorazione").CompareTarget = Janus.Windows.GridEX.ColumnCompareTarget.ListText

                ' IDFornitore shows RagioneSociale from GetFornitori, loaded into the table
                ' created at the start of this call.
                adapterCliente.GetFornitori(dataTableCliente)
                myGridDropDown = Me.DataGridArticoli.DropDowns.Add("Fornitori")
                myGridDropDown.SetDataBinding(dataTableCliente, "")
                myGridDropDown.DisplayMember = "RagioneSociale"
                myGridDropDown.ValueMember = "Codice"
                Me.DataGridArticoli.RootTable.Columns("IDFornitore").DropDown = Me.DataGridArticoli.DropDowns("Fornitori")
                Me.DataGridArticoli.RootTable.Columns("IDFornitore").FilterEditType = Janus.Windows.GridEX.FilterEditType.Combo
                Me.DataGridArticoli.RootTable.Columns("IDFornitore").CompareTarget = Janus.Windows.GridEX.ColumnCompareTarget.ListText

                Me.DataGridArticoli.RootTable.RowHeight = frmMain.ALTEZZA_RIGA_MINIMA
                Me.DataGridArticoli.ScrollBarWidth = 36
                ' The first row is selected after the re-sort; AutoSizeColumns then fits the
                ' widths to the reloaded data.
                Me.DataGridArticoli.MoveFirst()

                Me.DataGridArticoli.AutoSizeColumns()
            End If

        Catch ex As Exception
            ' Any failure in the queries or the formatting is shown to the user and logged, and
            ' the grid keeps whatever was applied before the failing step.
            MsgBox("Errore nel caricamento dei dati" & vbCrLf & ex.Message, MsgBoxStyle.Exclamation, "Errore")
            frmMain.logger.Error("Errore nel caricamento dei dati" & vbCrLf & ex.Message, ex)
        End Try
    End Sub


    Private Sub btnNuovo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNuovo.Click
        Dim form As New frmAddLotto
        form.ShowDialog()
        ' Reloads after the modal dialog closes so a newly added lot appears.
        AggiornaGriglia()
    End Sub

    Private Sub btnModifica_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnModifica.Click
        ' With no current row nothing opens and no reload happens.
        If Me.DataGridArticoli.CurrentRow Is Nothing Then Exit Sub
        If Me.DataGridArticoli.CurrentRow.Cells("TipoLavorazione").Value Is DBNull.Value Then
            'non dovrebbe mai essere nullo
            Dim form As New frmModificaLotto
            form.Avvia(Me.DataGridArticoli.CurrentRow.Cells("ID").Value)
        Else
            ' Code 1 (the same code the raw-material filter uses) opens frmAddLottoMP with the lot
            ' ID, and code 5 opens frmAddLottoPF; any other code, like the null case above, goes
            ' to frmModificaLotto.Avvia.
            Select Case CInt(Me.DataGridArticoli.CurrentRow.Cells("TipoLavorazione").Value)
                Case 1
                    'MP
                    Dim form As New frmAddLottoMP(Me.DataGridArticoli.CurrentRow.Cells("ID").Value)
                    form.ShowDialog(Me)
                Case 5
                    'PF
                    Dim form As New frmAddLottoPF(Me.DataGridArticoli.CurrentRow.Cells("ID").Value)
                    form.ShowDialog(Me)
                Case Else
                    Dim form As New frmModificaLotto
                    form.Avvia(Me.DataGridArticoli.CurrentRow.Cells("ID").Value)
            End Select
        End If

        ' The grid is reloaded after every branch, whether or not anything was saved.
        AggiornaGriglia()
    End Sub

    Private Sub btnAnnulla_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAnnulla.Click
        Me.Close()
    End Sub

    Private Sub chkLottiNonEsauriti_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkLottiNonEsauriti.CheckedChanged
        AggiornaGriglia()
    End Sub

    Private Sub btnAggiorna_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAggiorna.Click
        AggiornaGriglia()
    End Sub

    Private Sub Panel1_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Panel1.Paint

    End Sub

    Private Sub chkMateriePrime_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkMateriePrime.CheckedChanged
        AggiornaGriglia()
    End Sub

    Private Sub chkMateriePrime_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkMateriePrime.DoubleClick
        ' Makes this the only selected category; each Checked value that actually changes raises
        ' CheckedChanged, which reloads the grid, and the explicit call then reloads once more.
        Me.chkMateriePrime.Checked = True
        Me.chkSemilavorati.Checked = False
        Me.chkProdottiFiniti.Checked = False
        AggiornaGriglia()
    End Sub

    Private Sub chkSemilavorati_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkSemilavorati.DoubleClick
        Me.chkMateriePrime.Checked = False
        Me.chkSemilavorati.Checked = True
        Me.chkProdottiFiniti.Checked = False
        AggiornaGriglia()
    End Sub

    Private Sub chkProdottiFiniti_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkProdottiFiniti.DoubleClick
        Me.chkMateriePrime.Checked = False
        Me.chkSemilavorati.Checked = False
        Me.chkProdottiFiniti.Checked = True
        AggiornaGriglia()
    End Sub

    Private Sub DataGridArticoli_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DataGridArticoli.MouseDown
        ' Starts a drag and records the press position as the first anchor.
        blnAttivaScroll = True
        OLDX = e.X
        OLDY = e.Y
    End Sub

    Private Sub DataGridArticoli_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DataGridArticoli.MouseMove
        Dim Delta As Integer = 0
        Dim DeltaR As Integer
        If blnAttivaScroll Then
            ' Every 38 px of vertical movement is one row; an 80 px drag down gives Fix(80/38) = 2
            ' and FirstRow drops by 2, so the list follows the pointer, while 80 px up gives -2
            ' and FirstRow grows by 2.
            DeltaR = e.Y - OLDY
            If DeltaR < 0 Then
                DeltaR = -Fix(-DeltaR / 38)
            Else
                DeltaR = Fix(DeltaR / 38)
            End If
            If DeltaR <> 0 Then
                Delta = Delta + DeltaR
                ' Errors from setting FirstRow are ignored so the drag keeps working.
                Try
                    DataGridArticoli.FirstRow = DataGridArticoli.FirstRow - DeltaR
                Catch ex As Exception
                End Try
                Console.WriteLine(DeltaR & " = " & e.Y - OLDY & " / " & 41)
            End If

            ' Every 202 px of horizontal movement is one column step; a left drag takes the column
            ' 30 px inside the right edge and selects the next one, a right drag takes the column
            ' 30 px inside the left edge and selects the previous one, and EnsureVisible then
            ' scrolls to it.
            DeltaR = e.X - OLDX
            If DeltaR < 0 Then
                DeltaR = -Fix(-DeltaR / 202)
            Else
                DeltaR = Fix(DeltaR / 202)
            End If
            If DeltaR <> 0 Then
                Delta = Delta + DeltaR
                Try
                    Dim col As Janus.Windows.GridEX.GridEXColumn
                    If DeltaR < 0 Then
                        col = DataGridArticoli.ColumnFromPoint(DataGridArticoli.Width - 30, DataGridArticoli.Height / 2)
                        DataGridArticoli.Col = col.Position + 1
                    Else
                        col = DataGridArticoli.ColumnFromPoint(30, DataGridArticoli.Height / 2)
                        DataGridArticoli.Col = col.Position - 1
                    End If

                    DataGridArticoli.EnsureVisible()
                Catch ex As Exception
                End Try
                Console.WriteLine(DeltaR & " = " & e.X - OLDX & " / " & 205)
            End If
            ' The anchor moves only after a step, so a 30 px drag followed by 10 px more totals 40
            ' px from the anchor and scrolls one row.
            If Delta <> 0 Then
                OLDX = e.X
                OLDY = e.Y
            End If
        End If
    End Sub

    Private Sub DataGridArticoli_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DataGridArticoli.MouseUp
        ' Ends the drag; later moves without a button press no longer scroll.
        blnAttivaScroll = False
    End Sub

    Private Sub DataGridArticoli_FormattingRow(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.RowLoadEventArgs) Handles DataGridArticoli.FormattingRow
    End Sub

    Private Sub chkSemilavorati_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chkSemilavorati.CheckedChanged
        AggiornaGriglia()
    End Sub

    Private Sub chkProdottiFiniti_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chkProdottiFiniti.CheckedChanged
        AggiornaGriglia()
    End Sub

    Private Sub btnEsporta_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnEsporta.Click
        ' Exports grdEsporta, not DataGridArticoli, to the chosen file; File.Create overwrites any
        ' existing file of that name.
        If saveDialogXSL.ShowDialog = Windows.Forms.DialogResult.OK Then
            Dim nomeFile As String = saveDialogXSL.FileName()
            Dim iostream As System.IO.FileStream = System.IO.File.Create(nomeFile)
            grdEsporta.Export(iostream)
            iostream.Close()
        End If
    End Sub

End Class
