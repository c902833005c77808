' Lists picking groups, shows the lines of the selected group, and turns a group into a document:
' a delivery note (BL), a return (RS) or a receipt (SC). caricaDataPicking fills the upper grid.
' The selection handler stores the group's reference and terminal in IDCliente and IDTermninale
' and loads that group's lines and totals. btnCreaDocumento_Click or stampaScontrini writes a
' document header, and aggiungiMovimentiDocumento then copies each picking row as a document
' movement, keeps an in-memory copy in righePicking, deletes the group and reloads the grid. All
' database work goes through the connection and commands shared on frmMain, which each step opens
' and closes around its own work.
Imports System.Data.SqlClient
Imports log4net

Public Class frmRilevaPicking
	''' <summary>
	''' The logger is obtained for the frmMain type, so entries from this form are written under
	''' frmMain's logger name.
	''' </summary>
	Public Shared ReadOnly logger As ILog = LogManager.GetLogger(GetType(frmMain))
	''' <summary>
	''' True while the upper grid is being refilled, so the SelectionChanged events raised by the
	''' rebinding are ignored; caricaDataPicking runs the handler once itself after clearing the
	''' flag.
	''' </summary>
	Private blnCaricamentoInCorso As Boolean
	''' <summary>
	''' The picking reference of the selected group (the grid's "Chiave" column). Nothing or ""
	''' means no group is selected, which the create and delete buttons check before doing anything.
	''' </summary>
	Private IDCliente As String
	Private IDTermninale As String

	Sub caricaDataPicking()
		' Opens without checking the state, so the shared connection must be closed on entry;
		' SqlConnection.Open throws on a connection that is already open.
		frmMain.MDBConnection.Open()
		Dim tbl As New DataTable
		Dim ada As New SqlDataAdapter(frmMain.cmdLeggiPicking)

		'Carico le date relative ai Pickings
		blnCaricamentoInCorso = True
		' The flag is raised before Fill and the binding below, so the detail is not reloaded for
		' every row the grid passes through while rebinding.
		ada.Fill(tbl)

		dgvPicking.DataSource = tbl
		' The selection handler exits when there is no current row, so with no groups left the
		' detail grid, the selected group's keys and its totals are cleared here instead.
		If dgvPicking.RowCount = 0 Then
			dgvNuovoDocumento.DataSource = Nothing
			dgvNuovoDocumento.Refresh()
			IDCliente = Nothing
			IDTermninale = Nothing
			lblQta.Text = ""
		End If
		frmMain.MDBConnection.Close()
		blnCaricamentoInCorso = False
		' Called explicitly once loading is over, so the detail grid and totals follow whichever
		' row is current after the rebind.
		Call dgvPicking_SelectionChanged(Nothing, Nothing)
	End Sub
	Private Sub dgvPicking_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles dgvPicking.CellFormatting
		' Only the first column is coloured, by its letter; any other value keeps the grid's
		' default background.
		Select Case e.ColumnIndex
			Case 0
				Select Case e.Value
					Case "A"
						e.CellStyle.BackColor = Color.LightBlue
					Case "B"
						e.CellStyle.BackColor = Color.LightGreen
					Case "C"
						e.CellStyle.BackColor = Color.LightYellow
					Case "E"
						e.CellStyle.BackColor = Color.LightSalmon
					Case "F"
						e.CellStyle.BackColor = Color.LightSlateGray
				End Select
		End Select
	End Sub

	Private Sub frmRilevaPicking_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
		' The form is maximised again on every activation, not only the first.
		Me.WindowState = FormWindowState.Maximized
	End Sub

	Private Sub frmRilevaPicking_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
		frmMain.MDBConnection.Open()
		' Today's date is the default document date for BL and RS documents; receipts always use
		' the current date.
		cmbData.Value = Now
		' Fills the customer combo with the rows returned for type 0, showing RagioneSociale and
		' using Codice as the value read when a document is created.
		frmMain.cmdLeggiClientiPerTipo.Parameters("@Tipo").Value = 0
		Dim ada As New SqlDataAdapter(frmMain.cmdLeggiClientiPerTipo)
		Dim tbl As New DataTable
		ada.Fill(tbl)
		cmbClienti.DataSource = tbl
		cmbClienti.DisplayMember = "RagioneSociale"
		cmbClienti.ValueMember = "Codice"
		frmMain.MDBConnection.Close()

		' Runs after the connection is closed, because caricaDataPicking opens it again itself.
		caricaDataPicking()
	End Sub

	Private Sub btnAnnulla_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAnnulla.Click
		Me.Close()
	End Sub

	Private Sub dgvPicking_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvPicking.SelectionChanged
		If blnCaricamentoInCorso Then
			Exit Sub

		End If
		' With an empty grid there is no current row; caricaDataPicking clears the detail in that
		' case.
		If dgvPicking.CurrentRow Is Nothing Then
			Exit Sub
		End If
		Try
			'Carico le date relative ai Pickings
			Dim tbl As New DataTable
			' Opened only when closed, so the handler works both from the grid event and from
			' caricaDataPicking, which closes the connection before calling it.
			If frmMain.MDBConnection.State <> ConnectionState.Open Then
				frmMain.MDBConnection.Open()
			End If
			' Both keys are kept in fields because the create, delete and change-customer buttons
			' act on the last selected group, not on the grid's current row.
			IDCliente = dgvPicking.CurrentRow.Cells("Chiave").Value
			IDTermninale = dgvPicking.CurrentRow.Cells("IDTerminale").Value
			frmMain.cmdLeggiPickingCliente.Parameters("@IDCliente").Value = IDCliente
			frmMain.cmdLeggiPickingCliente.Parameters("@IDTerminale").Value = IDTermninale
			Dim ada As New SqlDataAdapter(frmMain.cmdLeggiPickingCliente)
			ada.Fill(tbl)
			dgvNuovoDocumento.DataSource = tbl
			dgvNuovoDocumento.Refresh()
			frmMain.cmdLeggiQuantitaPickingCliente.Parameters("@IDCliente").Value = IDCliente
			frmMain.cmdLeggiQuantitaPickingCliente.Parameters("@IDTerminale").Value = IDTermninale
			' The quantity reader reuses the connection left open after Fill, which only closes a
			' connection that it opened itself.
			Dim reader As SqlDataReader = frmMain.cmdLeggiQuantitaPickingCliente.ExecuteReader
			If reader.Read Then
				' When Qta is NULL the label keeps its previous text. "0.###" prints at most three
				' decimals, so 12.5 shows as "12.5" and 3 as "3".
				If reader.Item("Qta") IsNot Convert.DBNull Then
					lblQta.Text = "Righe: " & reader.Item("NumRighe") & "    Tot. Quantità: " & Format(reader.Item("Qta"), "0.###")
				End If
			End If
			reader.Close()

			' Example: "1234-BL" splits to "BL" and selects a delivery note, "77-rs" becomes "RS"
			' through ToUpper and selects a return, and any other suffix selects a receipt. A
			' reference with no "-" leaves the radio buttons as they were.
			If InStr(IDCliente, "-") > 0 Then		'i clienti del Web contengono il "-" all'interno (-BL / -RS / -SC)
				Dim strTipo As String
				strTipo = IDCliente.Split("-"c)(1)
				Select Case strTipo.ToUpper
					Case "BL"
						rdbBolla.Checked = True
					Case "SC"
						rdbScontrino.Checked = True
					Case "RS"
						rdbReso.Checked = True
					Case Else
						rdbScontrino.Checked = True
				End Select
			End If

			frmMain.MDBConnection.Close()
			' These names must exist among the detail query's columns; a missing one makes
			' Columns(name) return Nothing, and the access then ends in the Catch below.
			dgvNuovoDocumento.Columns("Codice").Visible = False
			dgvNuovoDocumento.Columns("IDTerminale").Visible = False
			dgvNuovoDocumento.Columns("IDCliente").Visible = False
			dgvNuovoDocumento.Columns("CodiceArticolo").Visible = False
			dgvNuovoDocumento.Columns("Prezzo").Visible = False
		Catch ex As Exception
			MsgBox("Errore nella visualizzazione della Picking" + vbNewLine + ex.Message, MsgBoxStyle.Critical, "Errore")
			logger.Error("Errore nella visualizzazione della Picking", ex)
			' The close is attempted after an error, and any failure of the close itself is
			' ignored.
			Try
				frmMain.MDBConnection.Close()
			Catch exc As Exception
			End Try
		End Try
	End Sub

	Private Sub btnCreaDocumento_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCreaDocumento.Click
		Dim CodiceCliente As Long = 0
		Dim newCodDoc As Long
		Dim dataReg As DateTime = Nothing
		' VB compares a Nothing string as "", so an empty reference also counts as no selection.
		If IDCliente = Nothing Then
			MsgBox("Non è selezionato nessun gruppo di movimenti!", MsgBoxStyle.OkOnly, Nothing)
			Exit Sub
		End If


		' The BL and RS branches differ only in TipoDocumento, and both need a customer from the
		' combo. The receipt branch uses no customer.
		If rdbBolla.Checked Then
			If cmbClienti.SelectedIndex <> -1 Then
				CodiceCliente = cmbClienti.SelectedValue
				dataReg = cmbData.Value
				' Failures to open are ignored, so the header insert still runs if the connection
				' is already open.
				Try
					frmMain.MDBConnection.Open()
				Catch exc As Exception
				End Try

				'Creo il documento relativo alla Merce prenotata
				newCodDoc = frmMain.assegnaProgressivo("CodiceDocumento")
				' The header key comes from frmMain.assegnaProgressivo, and
				' aggiungiMovimentiDocumento reuses it as CodiceHeaderDocumento on every movement.
				frmMain.cmdInserisciHeaderDocumento.Parameters("@Codice").Value = newCodDoc
				frmMain.cmdInserisciHeaderDocumento.Parameters("@CodiceHeaderDocumento").Value = Convert.DBNull
				frmMain.cmdInserisciHeaderDocumento.Parameters("@CodiceCliente").Value = CodiceCliente
				frmMain.cmdInserisciHeaderDocumento.Parameters("@TipoDocumento").Value = "BL"
				' Only the date part of the picker is kept, and the same date is used as the
				' transport date.
				frmMain.cmdInserisciHeaderDocumento.Parameters("@Data").Value = dataReg.Date
				frmMain.cmdInserisciHeaderDocumento.Parameters("@Note").Value = ""
				frmMain.cmdInserisciHeaderDocumento.Parameters("@NoteStampa").Value = ""
				' Example: terminal "T1" and reference "1234-BL" give "Dev: T1 - Rif: 1234-BL".
				' This keeps the picking group's identity on the document after the group's rows
				' are deleted.
				frmMain.cmdInserisciHeaderDocumento.Parameters("@InfoPicking").Value = "Dev: " + IDTermninale + " - Rif: " + IDCliente
				frmMain.cmdInserisciHeaderDocumento.Parameters("@IDTrasporto").Value = Convert.DBNull
				frmMain.cmdInserisciHeaderDocumento.Parameters("@IDVettore").Value = Convert.DBNull
				frmMain.cmdInserisciHeaderDocumento.Parameters("@IDPagamento").Value = Convert.DBNull
				frmMain.cmdInserisciHeaderDocumento.Parameters("@IDImballo").Value = Convert.DBNull
				frmMain.cmdInserisciHeaderDocumento.Parameters("@Colli").Value = Convert.DBNull
				frmMain.cmdInserisciHeaderDocumento.Parameters("@DataTrasporto").Value = dataReg.Date
				frmMain.cmdInserisciHeaderDocumento.Parameters("@IDFiliale").Value = Convert.DBNull
				frmMain.cmdInserisciHeaderDocumento.ExecuteNonQuery()
				' Closed before the call because aggiungiMovimentiDocumento opens the connection
				' itself.
				frmMain.MDBConnection.Close()

				'------------------------

				aggiungiMovimentiDocumento(newCodDoc, CodiceCliente, IDCliente, IDTermninale, False)

			Else
				MsgBox("Selezionare un cliente!", MsgBoxStyle.OkOnly, Nothing)
				Exit Sub
			End If
		ElseIf rdbReso.Checked Then
			If cmbClienti.SelectedIndex <> -1 Then
				CodiceCliente = cmbClienti.SelectedValue
				dataReg = cmbData.Value
				Try
					frmMain.MDBConnection.Open()
				Catch exc As Exception
				End Try

				'Creo il documento relativo alla Merce prenotata
				newCodDoc = frmMain.assegnaProgressivo("CodiceDocumento")
				frmMain.cmdInserisciHeaderDocumento.Parameters("@Codice").Value = newCodDoc
				frmMain.cmdInserisciHeaderDocumento.Parameters("@CodiceHeaderDocumento").Value = Convert.DBNull
				frmMain.cmdInserisciHeaderDocumento.Parameters("@CodiceCliente").Value = CodiceCliente
				' Same header as the delivery note above, saved with type "RS".
				frmMain.cmdInserisciHeaderDocumento.Parameters("@TipoDocumento").Value = "RS"
				frmMain.cmdInserisciHeaderDocumento.Parameters("@Data").Value = dataReg.Date
				frmMain.cmdInserisciHeaderDocumento.Parameters("@Note").Value = ""
				frmMain.cmdInserisciHeaderDocumento.Parameters("@NoteStampa").Value = ""
				frmMain.cmdInserisciHeaderDocumento.Parameters("@InfoPicking").Value = "Dev: " + IDTermninale + " - Rif: " + IDCliente
				frmMain.cmdInserisciHeaderDocumento.Parameters("@IDTrasporto").Value = Convert.DBNull
				frmMain.cmdInserisciHeaderDocumento.Parameters("@IDVettore").Value = Convert.DBNull
				frmMain.cmdInserisciHeaderDocumento.Parameters("@IDPagamento").Value = Convert.DBNull
				frmMain.cmdInserisciHeaderDocumento.Parameters("@IDImballo").Value = Convert.DBNull
				frmMain.cmdInserisciHeaderDocumento.Parameters("@Colli").Value = Convert.DBNull
				frmMain.cmdInserisciHeaderDocumento.Parameters("@DataTrasporto").Value = dataReg.Date
				frmMain.cmdInserisciHeaderDocumento.Parameters("@IDFiliale").Value = Convert.DBNull
				frmMain.cmdInserisciHeaderDocumento.ExecuteNonQuery()
				frmMain.MDBConnection.Close()

				'------------------------

				aggiungiMovimentiDocumento(newCodDoc, CodiceCliente, IDCliente, IDTermninale, False)

			Else
				MsgBox("Selezionare un cliente!", MsgBoxStyle.OkOnly, Nothing)
				Exit Sub
			End If
		Else
			Dim blnStampaFiscale As Boolean
			' The receipt is always created without direct printing; only the answer to this
			' question decides whether it is fiscalized.
			If MsgBox("Si vuole fiscalizzare lo scontrino?", MsgBoxStyle.YesNo, "Scontrino Fiscale") = MsgBoxResult.Yes Then
				blnStampaFiscale = True
			Else
				blnStampaFiscale = False
			End If
			newCodDoc = creaScontrino(IDCliente, IDTermninale, False, blnStampaFiscale)
		End If
		' righePicking is filled by aggiungiMovimentiDocumento for the document just created, so
		' the editor receives this group's rows.
		frmDocumento.avvia(newCodDoc, False, righePicking, "")
		cmbClienti.SelectedIndex = 0
	End Sub
	''' <summary>
	''' In-memory copy of one picking row, still available after the database rows are deleted.
	''' </summary>
	Public Class picking
		Public Codice As Long
		Public IDTerminale As String
		Public IDCliente As String
		Public DataOra As DateTime
		Public BarCode As String
		Public Quantita As Double
		Public Lotto As String
		Public Sub New(ByVal Codice As Long, ByVal IDTerminale As String, ByVal IDCliente As String, ByVal DataOra As DateTime, ByVal BarCode As String, ByVal Quantita As Double, ByVal strLotto As String)
			Me.Codice = Codice
			Me.IDTerminale = IDTerminale
			Me.IDCliente = IDCliente
			Me.DataOra = DataOra
			Me.BarCode = BarCode
			Me.Quantita = Quantita
			Lotto = strLotto
		End Sub
	End Class
	''' <summary>
	''' Replaced by a new list on each aggiungiMovimentiDocumento call, so it holds only the rows of
	''' the most recent document.
	''' </summary>
	Public righePicking As List(Of picking)
	''' <summary>
	''' Creates a receipt header with no customer and today's date, adds its movements at customer 0
	''' prices, then prints it directly if autoPrint is set and fiscalizes it through frmDocumento
	''' if blnStampaFiscale is set. Returns the new document code.
	''' </summary>
	Private Function creaScontrino(ByVal CodPickCli As String, ByVal Term As String, ByVal autoPrint As Boolean, ByVal blnStampaFiscale As Boolean) As Long
		'Creo il documento relativo alla Merce prenotata
		Dim newCodDoc As Long = frmMain.assegnaProgressivo("CodiceDocumento")

		' The code is assigned before this Open, so callers must leave the connection closed.
		frmMain.MDBConnection.Open()
		frmMain.cmdInserisciHeaderDocumento.Parameters("@Codice").Value = newCodDoc
		frmMain.cmdInserisciHeaderDocumento.Parameters("@CodiceHeaderDocumento").Value = Convert.DBNull
		frmMain.cmdInserisciHeaderDocumento.Parameters("@CodiceCliente").Value = Convert.DBNull
		frmMain.cmdInserisciHeaderDocumento.Parameters("@TipoDocumento").Value = "SC"
		frmMain.cmdInserisciHeaderDocumento.Parameters("@Data").Value = Now.Date
		frmMain.cmdInserisciHeaderDocumento.Parameters("@Note").Value = ""
		frmMain.cmdInserisciHeaderDocumento.Parameters("@NoteStampa").Value = ""
		frmMain.cmdInserisciHeaderDocumento.Parameters("@InfoPicking").Value = "Dev: " + Term + " - Rif: " + CodPickCli
		frmMain.cmdInserisciHeaderDocumento.Parameters("@IDTrasporto").Value = Convert.DBNull
		frmMain.cmdInserisciHeaderDocumento.Parameters("@IDVettore").Value = Convert.DBNull
		frmMain.cmdInserisciHeaderDocumento.Parameters("@IDPagamento").Value = Convert.DBNull
		frmMain.cmdInserisciHeaderDocumento.Parameters("@IDImballo").Value = Convert.DBNull
		frmMain.cmdInserisciHeaderDocumento.Parameters("@Colli").Value = Convert.DBNull
		frmMain.cmdInserisciHeaderDocumento.Parameters("@DataTrasporto").Value = Now.Date
		frmMain.cmdInserisciHeaderDocumento.Parameters("@IDFiliale").Value = Convert.DBNull
		frmMain.cmdInserisciHeaderDocumento.ExecuteNonQuery()
		frmMain.MDBConnection.Close()
		' Customer 0 makes caricaPrezzo look up prices with no customer.
		aggiungiMovimentiDocumento(newCodDoc, 0, CodPickCli, Term, autoPrint)
		If autoPrint Then
			Stampa.stampaScontrinoDirettamente(newCodDoc)
		End If
		If blnStampaFiscale Then
			Call frmDocumento.GeneraEStampaScontrino(newCodDoc)
		End If
		Return newCodDoc
	End Function
	''' <summary>
	''' Reads the group's picking rows with a reader that stays open on MDBConnection, and inserts
	''' each movement through MDBConnectionInsMovDoc, which is opened and closed for every row. It
	''' then deletes the group and reloads the grid.
	''' </summary>
	Private Sub aggiungiMovimentiDocumento(ByVal CodDoc As Long, ByVal CodCli As Long, ByVal CodPickCli As String, ByVal Term As String, ByVal blnStampaAutomatica As Boolean)
		'Creo tanti dettagli dell'ultimo documento quante sono le righe di Picking
		righePicking = New List(Of picking)
		Dim newCodMov As Long
		Dim IDLotto As Integer = -1
		Dim IDArticolo As Integer = -1
		frmMain.MDBConnection.Open()
		frmMain.cmdLeggiPickingCliente.Parameters("@IDCliente").Value = CodPickCli
		frmMain.cmdLeggiPickingCliente.Parameters("@IDTerminale").Value = Term
		Dim rdr As SqlDataReader = frmMain.cmdLeggiPickingCliente.ExecuteReader
		Do While rdr.Read
			IDArticolo = rdr("IDArticolo")
			' A lot the terminal left NULL is kept as "", since the snapshot holds the lot as text.
			righePicking.Add(New picking(rdr("Codice"), rdr("IDTerminale"), rdr("IDCliente"), rdr("DataOra"), rdr("BarCode"), rdr("Quantita"), rdr("Lotto").ToString))
			' Each picking row gets its own movement code from the progressive counter.
			newCodMov = frmMain.assegnaProgressivo("CodiceMovimentoDocumento")
			frmMain.MDBConnectionInsMovDoc.Open()
			frmMain.cmdInserisciMovimentoDocumento.Parameters("@Codice").Value = newCodMov
			frmMain.cmdInserisciMovimentoDocumento.Parameters("@CodiceHeaderDocumento").Value = CodDoc
			frmMain.cmdInserisciMovimentoDocumento.Parameters("@CodiceArticolo").Value = rdr("CodiceArticolo")
			frmMain.cmdInserisciMovimentoDocumento.Parameters("@Quantita").Value = rdr("Quantita")
			frmMain.cmdInserisciMovimentoDocumento.Parameters("@QuantitaConfermata").Value = Convert.DBNull
			' The price is looked up per row from the article, the customer code and the quantity;
			' receipts pass 0 as the customer.
			If CodCli <> 0 Then
				frmMain.cmdInserisciMovimentoDocumento.Parameters("@Prezzo").Value = caricaPrezzo(rdr("CodiceArticolo"), CodCli, rdr("Quantita"))
			Else
				frmMain.cmdInserisciMovimentoDocumento.Parameters("@Prezzo").Value = caricaPrezzo(rdr("CodiceArticolo"), 0, rdr("Quantita"))
			End If
			frmMain.cmdInserisciMovimentoDocumento.Parameters("@Trasferito").Value = False
			frmMain.cmdInserisciMovimentoDocumento.Parameters("@Confermato").Value = False
			Dim strLotto As String
			' Lot resolution: NULL or "" stores no lot. Otherwise the code is looked up for the
			' article, and the lot text from the lot table is stored when found. Example: a
			' scanned "L123" that the lookup does not find is saved as NULL.
			If (rdr("Lotto") Is DBNull.Value) Then
				strLotto = ""
			ElseIf rdr("Lotto") = "" Then
				strLotto = ""
			Else
				frmMain.cmdLeggiLotto.Parameters("@Lotto").Value = CStr(rdr("Lotto"))
				frmMain.cmdLeggiLotto.Parameters("@IDArticolo").Value = CInt(rdr("CodiceArticolo"))
				Dim reader As SqlDataReader
				reader = frmMain.cmdLeggiLotto.ExecuteReader
				If reader.Read Then
					IDLotto = reader.Item("ID")
					strLotto = reader.Item("Lotto")
				Else
					strLotto = ""
				End If
				reader.Close()
			End If
			If strLotto = "" Then
				frmMain.cmdInserisciMovimentoDocumento.Parameters("@Lotto").Value = Convert.DBNull
			Else
				frmMain.cmdInserisciMovimentoDocumento.Parameters("@Lotto").Value = strLotto
			End If
			' A failed insert shows a message and is logged, and the loop goes on with the next
			' row. Finally closes the insert connection on every row so the next Open succeeds.
			Try
				frmMain.cmdInserisciMovimentoDocumento.ExecuteNonQuery()
			Catch ex As Exception
				MsgBox("Riga non inserita nel documento: " & rdr("BarCode") & " " & rdr("Descrizione") & vbNewLine & ex.Message, MsgBoxStyle.Critical, "Errore")
				logger.Error("Errore nella sistemazione delle Qta del Lotto", ex)
			Finally
				frmMain.MDBConnectionInsMovDoc.Close()
			End Try
		Loop
		' The reader is closed before the delete runs on the same connection.
		rdr.Close()
		frmMain.cmdCancellaPickingCliente.Parameters("@IDCliente").Value = CodPickCli
		frmMain.cmdCancellaPickingCliente.Parameters("@IDTerminale").Value = Term
		' Every picking row of this customer and terminal is deleted only after the loop, also one
		' whose insert failed: righePicking still holds it for the document's "Ricarica righe Picking".
		frmMain.cmdCancellaPickingCliente.ExecuteNonQuery()
		frmMain.MDBConnection.Close()
		' The reload removes the group just converted from the grid and refreshes the detail.
		caricaDataPicking()
	End Sub
	''' <summary>
	''' Parses strCodice as a lot ID and returns the ID read back, or -1 when no row is found or any
	''' error occurs, including text that CLng cannot convert. It closes the connection only if it
	''' opened it.
	''' </summary>
	Private Function GetIDLotto(ByVal strCodice As String) As Long
		Dim blnConnessioneAperta As Boolean = True
		Try
			If frmMain.MDBConnection.State = ConnectionState.Open Then
				blnConnessioneAperta = True
			Else
				blnConnessioneAperta = False
				frmMain.MDBConnection.Open()
			End If
			frmMain.cmdLeggiLottoFromID.Parameters("@IdLotto").Value = CLng(strCodice)
			Dim reader As SqlDataReader
			Dim ris As Long
			reader = frmMain.cmdLeggiLottoFromID.ExecuteReader
			If reader.Read Then
				ris = reader.Item("ID")
				reader.Close()
				Return ris
			Else
				MsgBox("Lotto indicato nelle Piking non trovato.", MsgBoxStyle.Exclamation, "Lotto inesistente")
				Return -1
			End If
		Catch ex As Exception
			MsgBox("Errore nel recupero del Lotto.", MsgBoxStyle.Critical, "Errore Lotto")
			logger.Error("Errore nel recupero del Lotto", ex)
			Return -1
		Finally
			If Not blnConnessioneAperta Then
				Try
					frmMain.MDBConnection.Close()
				Catch exc As Exception
				End Try
			End If
		End Try
	End Function
	''' <summary>
	''' Looks up the lot by code and article. If that finds nothing, it takes the first row from
	''' cmdRecuperaLottoPiuVecchio for the article and logs the substitution. Returns -1, with a log
	''' entry, when neither query finds a lot or an error occurs.
	''' </summary>
	Private Function GetIDLottoDaCodice(ByVal lngIDArticolo As Long, ByVal strCodiceLotto As String, ByVal blnStampaAutomatica As Boolean) As Long
		Dim blnConnessioneAperta As Boolean = True
		Try
			If frmMain.MDBConnection.State = ConnectionState.Open Then
				blnConnessioneAperta = True
			Else
				blnConnessioneAperta = False
				frmMain.MDBConnection.Open()
			End If
			frmMain.cmdLeggiLotto.Parameters("@Lotto").Value = strCodiceLotto
			frmMain.cmdLeggiLotto.Parameters("@IDArticolo").Value = lngIDArticolo
			Dim reader As SqlDataReader
			Dim ris As Long
			reader = frmMain.cmdLeggiLotto.ExecuteReader
			If reader.Read Then
				ris = reader.Item("ID")
				reader.Close()
				Return ris
			Else
				Try
					reader.Close()
				Catch ex As Exception
				End Try
				' Only the article is passed to the fallback query, so any lot of that article it
				' returns may be used in place of the scanned code.
				frmMain.cmdRecuperaLottoPiuVecchio.Parameters("@IDArticolo").Value = lngIDArticolo
				reader = frmMain.cmdRecuperaLottoPiuVecchio.ExecuteReader
				If reader.Read Then
					ris = reader.Item("ID")
					reader.Close()
					logger.Error("@@@ Lotto indicato (" & strCodiceLotto & ") nelle Piking non trovato. @@@" & vbNewLine & "Il primo lotto disponibile trovato è stato: " & ris)
					Return ris
				Else
					Try
						reader.Close()
					Catch ex As Exception
					End Try
					logger.Error("### Lotto indicato (" & strCodiceLotto & ") nelle Piking non trovato. ###" & vbNewLine & "#### Nessun altro lotto trovato! ####")
					Return -1
				End If
			End If
		Catch ex As Exception
			MsgBox("Errore nel recupero del Lotto.", MsgBoxStyle.Critical, "Errore Lotto")
			logger.Error("Errore nel recupero del Lotto.", ex)
			Return -1
		Finally
			If Not blnConnessioneAperta Then
				Try
					frmMain.MDBConnection.Close()
				Catch exc As Exception
				End Try
			End If
		End Try
	End Function
	''' <summary>
	''' Forwards to frmListino.caricaPrezzo with the fixed extra arguments True and 0D; the Decimal
	''' quantity accepts the Double value read from the picking row.
	''' </summary>
	Function caricaPrezzo(ByVal CodiceArticolo As Long, ByVal CodiceCliente As Long, ByVal decQuantita As Decimal) As Decimal
		Return frmListino.caricaPrezzo(CodiceArticolo, CodiceCliente, True, decQuantita, 0D)
	End Function


#Region "Gestione AutoPost"
	Private Sub cmbClienti_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbClienti.KeyUp
		' Auto-completion runs on every key release in the customer combo.
		ComboTools.AutoComplete(cmbClienti, e)
	End Sub
#End Region

	Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
		' Manual reload of the groups, for picking rows added by terminals while the form is open.
		Call caricaDataPicking()
	End Sub

	Private Sub btnElimina_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnElimina.Click

		' Or evaluates both sides, and either key being empty blocks the delete.
		If IDCliente = Nothing Or IDTermninale = Nothing Then
			MsgBox("Non è selezionato nessun gruppo di movimenti!", MsgBoxStyle.OkOnly, Nothing)
			Exit Sub
		End If

		If MsgBox("Vuoi davvero eliminare la merce del cliente?", MsgBoxStyle.YesNo, "ATTENZIONE!") = MsgBoxResult.Yes Then
			Try
				frmMain.MDBConnection.Open()
				frmMain.cmdCancellaPickingCliente.Parameters("@IDTerminale").Value = IDTermninale
				frmMain.cmdCancellaPickingCliente.Parameters("@IDCliente").Value = IDCliente
				' Removes every picking row of this reference and terminal without creating a
				' document.
				frmMain.cmdCancellaPickingCliente.ExecuteNonQuery()
				frmMain.MDBConnection.Close()
				Call caricaDataPicking()
			Catch ex As Exception
				MsgBox("Impossibile cancellare: " & ex.Message)
			End Try
		End If
	End Sub

	Private Sub btnSceltaCliente_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSceltaCliente.Click

		'---------------------------------------------------
		'il form Clienti va chiuso solo se è aperto.
		For Each frm As Form In frmMain.MdiChildren
			If frm.Name = "frmClienti" Then
				frm.Dispose()
			End If
		Next
		'---------------------------------------------------

		Dim CodiceCliente As String

		' An empty return means nothing was chosen, and the combo selection is then cleared.
		CodiceCliente = frmClienti.avvia(True, True)
		If CodiceCliente <> "" Then
			' The combo's values are the Integer codes; Mono matches SelectedValue with Equals, so the
			' text code would select nothing.
			cmbClienti.SelectedValue = CInt(CodiceCliente)
		Else
			cmbClienti.SelectedIndex = -1
		End If
	End Sub

	''' <summary>
	''' Customer, customer button and date are enabled only for BL and RS, the only branches of
	''' btnCreaDocumento_Click that read them.
	''' </summary>
	Private Sub rdbBolla_CheckedChanged(sender As Object, e As EventArgs) Handles rdbBolla.CheckedChanged
		If rdbBolla.Checked Then
			cmbClienti.Enabled = True
			btnSceltaCliente.Enabled = True
			cmbData.Enabled = True
		Else
			cmbClienti.Enabled = False
			btnSceltaCliente.Enabled = False
			cmbData.Enabled = False
		End If
	End Sub

	Private Sub rdbReso_CheckedChanged(sender As Object, e As EventArgs) Handles rdbReso.CheckedChanged
		' Same rule for returns: checked enables the customer and date controls, unchecked
		' disables them.
		If rdbReso.Checked Then
			cmbClienti.Enabled = True
			btnSceltaCliente.Enabled = True
			cmbData.Enabled = True
		Else
			cmbClienti.Enabled = False
			btnSceltaCliente.Enabled = False
			cmbData.Enabled = False
		End If
	End Sub

	Private Sub rdbScontrino_CheckedChanged(sender As Object, e As EventArgs) Handles rdbScontrino.CheckedChanged
		' The receipt handler is inverted: checked disables the customer and date controls.
		If rdbScontrino.Checked Then
			cmbClienti.Enabled = False
			btnSceltaCliente.Enabled = False
			cmbData.Enabled = False
		Else
			cmbClienti.Enabled = True
			btnSceltaCliente.Enabled = True
			cmbData.Enabled = True
		End If
	End Sub

	''' <summary>
	''' Reads the keys of every receipt group as "IDCliente*IDTerminale", closes the connection,
	''' then creates a receipt for each key with direct printing and the given fiscal choice.
	''' Returns the number of receipts created. If the read fails, a message is shown and only the
	''' keys read before the error are processed.
	''' </summary>
	Public Function stampaScontrini(ByVal blnStampaAutomatica As Boolean, ByVal blnStampaFiscale As Boolean) As Integer
		'immaggino non serva il parametro blnStampaAutomatica perchù lo faccio in FrmRilevapicking stessso

		Dim rdr As SqlDataReader
		Dim listaCodiciScontrini As List(Of String) = New List(Of String)
		Try
			If frmMain.MDBConnection.State <> ConnectionState.Open Then
				frmMain.MDBConnection.Open()
			End If
			rdr = frmMain.cmdLeggiCodiceScontriniPicking.ExecuteReader()
			listaCodiciScontrini.Clear()
			Do While rdr.Read
				listaCodiciScontrini.Add(rdr("IDCliente") & "*" & rdr("IDTerminale"))
			Loop
			rdr.Close()
			frmMain.MDBConnection.Close()
		Catch ex As Exception
			MsgBox(ex.Message)
		End Try

		Dim contatoreScontrino As Integer = 0

#Region " Funzionalità che cicla, crea e stampa gli Scontrini di Vendita "
		Dim strCodicePicking As String			 'Cambiato da Integer a String
		For Each strCodicePicking In listaCodiciScontrini
			' contatoreScontrino advances with the loop, so it indexes the same key. Example:
			' "1234-SC*T1" splits into reference "1234-SC" and terminal "T1".
			Call creaScontrino(Split(listaCodiciScontrini(contatoreScontrino), "*")(0), Split(listaCodiciScontrini(contatoreScontrino), "*")(1), True, blnStampaFiscale)
			contatoreScontrino += 1

		Next
		Return contatoreScontrino

#End Region

	End Function

	Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
		' The default instance is reset before and after, so each click opens a new
		' automatic-print form that receives this form.
		frmStampaAutomatica = Nothing
		frmStampaAutomatica.avvia(Me)
		frmStampaAutomatica = Nothing
	End Sub

	''' <summary>
	''' Lets the user choose a customer and moves the current reference's picking rows to that
	''' customer code through cmdModificaClientePicking. Only the old reference is passed, not the
	''' terminal. The grid is then reloaded.
	''' </summary>
	Private Sub btnCambiaCliente_Click(sender As Object, e As EventArgs) Handles btnCambiaCliente.Click
		Dim DataReg As DateTime = Nothing
		Dim cliente As New frmScegliCliente
		cliente.avvia(False, frmScegliCliente.TipoVisualizzazioneGrigliaCliente.Altro)

		Dim codiceCliente As String = cliente.CodiceCliente
		If codiceCliente IsNot Nothing Then
			Try
				frmMain.MDBConnection.Open()
				frmMain.cmdModificaClientePicking.Parameters("@NuovoCliente").Value = codiceCliente
				frmMain.cmdModificaClientePicking.Parameters("@VecchioCliente").Value = IDCliente
				frmMain.cmdModificaClientePicking.ExecuteNonQuery()
			Catch ex As Exception
				MsgBox(ex.Message)
			Finally
				' Finally closes the connection whether or not the update succeeded, so the reload
				' below can open it again.
				frmMain.MDBConnection.Close()
			End Try
			caricaDataPicking()

		End If
	End Sub

	Private Sub dgvPicking_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvPicking.CellContentClick

	End Sub
End Class
