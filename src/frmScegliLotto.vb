' Shows the available lots in a maximized modal grid and returns the lot the user picks. A caller
' passes the filters to avvia, which resets the result fields and opens the dialog. The Load
' handler then reads those filters, runs one of four table-adapter fills, binds the table and lays
' out the columns. A double click, or OK on a record row, copies the lot code, ID and expiry date
' into the fields behind the read-only properties and closes the form.
Imports Janus.Windows.GridEX
Public Class frmScegliLotto

	Private mIDLotto As Integer

	Private mCodice As String
	Public ReadOnly Property IDLotto() As Integer
		Get
			Return mIDLotto
		End Get
	End Property
	Public ReadOnly Property CodiceLotto() As String
		Get
			Return mCodice
		End Get
	End Property
	Private mDataScadenza As Date
	Public ReadOnly Property DataScadenza() As String
		Get
			Return mDataScadenza
		End Get
	End Property

	''' <summary>
	''' An empty article code means no article filter, so the fill without an article parameter is
	''' chosen.
	''' </summary>
	Private mCodiceArticolo As String = ""

	''' <summary>
	''' These three flags and the display mode are written only by avvia and read in Load, so they
	''' hold the latest call's settings.
	''' </summary>
	Private blnSoloLottiMovimentati As Boolean
	Private blnLottiConMovimenti As Boolean
	Private blnLottiNonEsauriti As Boolean
	Private intTipoVisualizzazione As frmScegliLotto.TipoVisualizzazioneGrigliaSceltaLotto
	Public Enum TipoVisualizzazioneGrigliaSceltaLotto
        Altro = 0
        Compatta = 1
    End Enum

	''' <summary>
	''' Chooses the fill from two settings: movement-only or all lots, and with or without an
	''' article code. For example, avvia("", True) runs FillDaMagazzino. If any step throws, the
	''' message is shown, and the window is still maximized.
	''' </summary>
	Private Sub frmScegliLotto_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

		Dim dbLotto As New dbZalsarexTableAdapters.LottoTableAdapter
		Dim nDisponibilita As Integer
		' Becomes 0 when EscludiEsauriti is True (the default) and -1 otherwise; the value is
		' passed as the last argument to whichever fill runs.
		If blnLottiNonEsauriti Then
			nDisponibilita = 0
		Else
			nDisponibilita = -1
		End If
		Try
			Dim dtLotto As New dbZalsarex.LottoDataTable
			If blnSoloLottiMovimentati Then
				If mCodiceArticolo <> "" Then
					dbLotto.FillConArticoloDaMagazzino(dtLotto, mCodiceArticolo, nDisponibilita)
				Else
					dbLotto.FillDaMagazzino(dtLotto, nDisponibilita)
				End If
			Else
				If mCodiceArticolo <> "" Then
					dbLotto.FillConArticolo(dtLotto, mCodiceArticolo, nDisponibilita)
				Else
					dbLotto.FillNonEsauriti(dtLotto, nDisponibilita)
				End If
			End If

			' The table is bound before formatting because RetrieveStructure rebuilds the columns
			' from it, and column widths are sized after the layout is set.
			grdLotto.DataSource = dtLotto
			FormattaGrigliaLotti()
			grdLotto.AutoSizeColumns()
		Catch ex As Exception
			MsgBox(ex.Message)
		End Try
		Me.WindowState = FormWindowState.Maximized

	End Sub

	''' <summary>
	''' Column keys are matched in upper case, so the table's casing does not matter. Any column not
	''' named here is hidden.
	''' </summary>
	Private Sub FormattaGrigliaLotti()
		Dim dtsDesvar As New dbZalsarexTableAdapters.DesvarTableAdapter
		Dim dts As New dbZalsarexTableAdapters.ClienteTableAdapter
		Dim dtt As New dbZalsarex.ClienteDataTable

		'Vangono rigenerate le colonne presenti nella tabella.
		grdLotto.RetrieveStructure()

		' The Altro mode places up to ten named columns at positions 1 to 11, which leaves
		' position 4 for the hidden article description.
		If intTipoVisualizzazione = TipoVisualizzazioneGrigliaSceltaLotto.Altro Then
			For Each col As GridEXColumn In grdLotto.RootTable.Columns
				Select Case UCase(col.Key)
					Case "QTA"
						'La modalita utente e' attiva non vengono visualizzate le quantita.
						If frmMain.AVVIO_MODALITA_UTENTE Then
							col.Visible = False
						Else
							col.Visible = True
						End If
						col.FormatString = "#,##0.0000"
						col.TextAlignment = TextAlignment.Far
						col.Position = 5
					Case "RESAATTESA"
						col.Visible = True
						col.FormatString = "#,##0.0000"
						col.TextAlignment = TextAlignment.Far
						col.Position = 6
					Case "LOTTO"
						col.Visible = True
						col.Position = 1
					Case "DATASCAD"
						col.Visible = True
						col.Caption = "Scadenza"
						col.Position = 2
					Case "DESARTICOLO"
						col.Visible = False
						col.Caption = "Articolo: "
						col.Position = 4
					Case "CODGESTIONALE"
						col.Visible = True
						col.TextAlignment = TextAlignment.Near
						col.Position = 3
					Case "FLAGESAURITO"
						If frmMain.AVVIO_MODALITA_UTENTE Then
							col.Visible = False
						Else
							col.Visible = True
						End If
						col.TextAlignment = TextAlignment.Center
						col.Position = 7
					Case "DATAINS"
						col.Visible = True
						col.TextAlignment = TextAlignment.Center
						col.Position = 8
					Case "DATAPROD"
						col.Visible = True
						col.TextAlignment = TextAlignment.Center
						col.Position = 9
					Case "TIPOLAVORAZIONE"
						col.Visible = True
						col.TextAlignment = TextAlignment.Center
						col.Position = 10
					Case "IDFORNITORE"
						col.Visible = True
						col.TextAlignment = TextAlignment.Center
						col.Caption = "Fornitore: "
						col.Position = 11
					Case Else
						col.Visible = False
				End Select
			Next

			' The drop-down shows the description for the stored code and lets the column be
			' filtered through a combo. It is built on each Load, after RetrieveStructure.
			Dim ddTipoLavorazione As GridEXDropDown = grdLotto.DropDowns.Add("TipoLavorazione")
			ddTipoLavorazione.SetDataBinding(dtsDesvar.GetTipoLavorazioneLotto(), "")
			ddTipoLavorazione.DisplayMember = "Descrizione"
			ddTipoLavorazione.ValueMember = "Codice"
			grdLotto.RootTable.Columns("TipoLavorazione").DropDown = grdLotto.DropDowns("TipoLavorazione")
			grdLotto.RootTable.Columns("TipoLavorazione").FilterEditType = FilterEditType.Combo

			' The supplier list is filled into dtt and bound the same way, so each IDFornitore
			' code shows its RagioneSociale.
			dts.GetFornitori(dtt)
			Dim ddFornitori As GridEXDropDown = grdLotto.DropDowns.Add("Fornitori")
			ddFornitori.SetDataBinding(dtt, "")
			ddFornitori.DisplayMember = "RagioneSociale"
			ddFornitori.ValueMember = "Codice"
			grdLotto.RootTable.Columns("IDFornitore").DropDown = grdLotto.DropDowns("Fornitori")
			grdLotto.RootTable.Columns("IDFornitore").FilterEditType = FilterEditType.Combo

		Else
			' The compact mode keeps only the lot code, expiry and quantity. The quantity stays
			' visible even in user mode.
			For Each col As GridEXColumn In grdLotto.RootTable.Columns
				Select Case UCase(col.Key)
					Case "QTA"
						col.Visible = True
						col.FormatString = "#,##0.0000"
						col.TextAlignment = TextAlignment.Far
						col.Position = 5
					Case "LOTTO"
						col.Visible = True
						col.Position = 1
					Case "DATASCAD"
						col.Visible = True
						col.Caption = "Scadenza"
						col.Position = 2
					Case Else
						col.Visible = False
				End Select
			Next

		End If

	End Sub
	''' <summary>
	''' The fields must be set before ShowDialog, because Load reads them. CodiceLotto stays Nothing
	''' and IDLotto -1 if the dialog closes without a choice.
	''' </summary>
	Public Sub avvia(ByVal strCodiceArticolo As String, ByVal blnSoloLottiConMovimenti As Boolean, Optional ByVal TipoVisualizzazione As TipoVisualizzazioneGrigliaSceltaLotto = TipoVisualizzazioneGrigliaSceltaLotto.Altro, Optional ByVal EscludiEsauriti As Boolean = True)
		mCodice = Nothing
		mIDLotto = -1
		mDataScadenza = Nothing
		mCodiceArticolo = strCodiceArticolo
		blnSoloLottiMovimentati = blnSoloLottiConMovimenti
		intTipoVisualizzazione = TipoVisualizzazione
		blnLottiNonEsauriti = EscludiEsauriti

		Me.ShowDialog()
	End Sub

	Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
		' Nothing happens when no row is current or the current row is not a record, such as a
		' group row, and the dialog stays open.
		If Not (grdLotto.CurrentRow Is Nothing) AndAlso grdLotto.CurrentRow.RowType = RowType.Record Then
			conferma()
		End If
	End Sub

	Sub New()
		' Chiamata richiesta da Progettazione Windows Form.
		InitializeComponent()

		' Aggiungere le eventuali istruzioni di inizializzazione dopo la chiamata a InitializeComponent().

	End Sub

	''' <summary>
	''' Reads the current row's Lotto, ID and DataScad. A DBNull expiry is stored as Nothing.
	''' Closing the form ends ShowDialog inside avvia, so the caller reads the properties after
	''' avvia returns.
	''' </summary>
	Private Sub conferma()
		mCodice = grdLotto.GetValue("Lotto")
		mIDLotto = CStr(grdLotto.GetValue("ID"))
		If grdLotto.GetValue("DataScad") Is DBNull.Value Then
			mDataScadenza = Nothing
		Else
			mDataScadenza = grdLotto.GetValue("DataScad")
		End If

		Me.Close()
	End Sub

    Private Sub grdLotto_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdLotto.DoubleClick
        ' Uses the same guard as the OK button, so double-clicking a non-record row does not close
        ' the dialog.
        If Not (grdLotto.CurrentRow Is Nothing) AndAlso grdLotto.CurrentRow.RowType = RowType.Record Then
            conferma()
        End If
    End Sub

    Private Sub grdLotto_FormattingRow(ByVal sender As Object, ByVal e As RowLoadEventArgs) Handles grdLotto.FormattingRow
	End Sub

End Class
