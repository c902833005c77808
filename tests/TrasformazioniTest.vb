Imports System.Reflection
Imports Zalsarex

''' <summary>
''' The jobs of lot transformations, lots in processing, lot history and the lot picker.
''' Suppliers, articles, recipes, lots and documents are entered through their screens as a user
''' enters them.
''' </summary>
Public Class TrasformazioniTest

    ''' <summary>Raises a control's DoubleClick as a double click on it does (it may open a dialog).</summary>
    Private Shared Function DoppioClic(c As Control) As IAsyncResult
        ' OnDoubleClick is protected on Control, so it is reached by reflection with NonPublic and
        ' Instance; the call is started through Avvia and its IAsyncResult is returned, so the
        ' caller can fill in frmNuovaQta before waiting on it with Finito or its wait handle.
        Return Avvia(Sub() GetType(Control).GetMethod("OnDoubleClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(c, {EventArgs.Empty}))
    End Function

    ''' <summary>Opens every closed group of a grid, as a click on its row does.</summary>
    Private Shared Sub ApriGruppi(g As Janus.Windows.GridEX.GridEX)
        UI(Sub()
               ' The click goes to the first DataGridView among the grid's child controls, so a
               ' grid without one throws here from First.
               Dim dgv = g.Controls.OfType(Of DataGridView)().First()
               Dim clic = GetType(DataGridView).GetMethod("OnCellClick", BindingFlags.NonPublic Or BindingFlags.Instance)
               ' Row -2 is the filter row (ModificaSenzaUnLottoNonApreNulla types a filter into
               ' it); when it exists it takes the first display row, so the DataGridView row is
               ' the GridEX position plus one (primo = 1), otherwise the two match.
               Dim primo = If(g.GetRow(-2) IsNot Nothing, 1, 0)
               Dim p = 0
               ' RowCount is read again on each pass, so record rows that appear after a header
               ' once it is opened are walked over too; e.g. a header at 3 that opens with two
               ' records puts them at 4 and 5, and the next header moves to 6.
               While p < g.RowCount
                   Dim r = g.GetRow(p)
                   ' A header is clicked only if it has child records and the next row is not a
                   ' record (or it is the last row), that is, while it is still closed; an open
                   ' group is not clicked again.
                   If r.RowType = Janus.Windows.GridEX.RowType.GroupHeader AndAlso r.GetChildRecords().Length > 0 AndAlso
                      (p + 1 >= g.RowCount OrElse g.GetRow(p + 1).RowType <> Janus.Windows.GridEX.RowType.Record) Then
                       ' Column 0 of display row p + primo is passed to the protected OnCellClick,
                       ' reached by reflection like OnDoubleClick.
                       clic.Invoke(dgv, {New DataGridViewCellEventArgs(0, p + primo)})
                   End If
                   p += 1
               End While
           End Sub)
    End Sub

    ''' <summary>Enters a supplier through Clienti / Fornitori > Nuovo (frmAddCliente) and returns its Codice.</summary>
    Friend Shared Function NuovoFornitore(codice As String, nome As String) As Integer
        ' Nuovo is started through Avvia because it opens frmAddCliente, which the test must fill
        ' in and confirm before that click returns.
        Premi("btnClienti")
        Dim r = Avvia(Sub() Global.Zalsarex.My.MyProject.Forms.frmClienti.btnNuovo.PerformClick())
        Dim f = Attendi(Of frmAddCliente)()
        UI(Sub()
               f.txtCodiceGestionale.Text = codice
               f.txtRagioneSociale.Text = nome
               f.chkFornitore.Checked = True
           End Sub)
        ' Finito waits for the Nuovo click only after Conferma, and frmClienti is closed after
        ' that.
        RicetteTest.Clic(f.btnConferma)
        Finito(r)
        RicetteTest.Chiudi(UI(Function() Global.Zalsarex.My.MyProject.Forms.frmClienti))
        ' The Codice is read back by the CodiceGestionale just entered, so each call in this class
        ' passes a different code (4001 to 4006).
        Return CInt(Valore("SELECT Codice FROM Cliente WHERE CodiceGestionale = @p0", codice))
    End Function

    ''' <summary>
    ''' Enters a raw-material lot through Lotti > Materie Prime (frmAddLottoMP): supplier and article
    ''' chosen in their lists, quantity, supplier lot; returns the new lot's ID.
    ''' </summary>
    Friend Shared Function NuovoLottoMP(fornitore As Integer, codiceFornitore As String, articolo As Integer, quantita As String, lottoFornitore As String,
                                        Optional esaurito As Boolean = False) As Integer
        ' frmAddLottoMP is filled and confirmed in a single UI call, with PerformClick run
        ' directly rather than through Avvia, so the test expects Conferma to return without a
        ' dialog to answer.
        Premi("btnMP")
        Dim f = Attendi(Of frmAddLottoMP)()
        UI(Sub()
               ' SelectedValue takes the supplier's Codice from NuovoFornitore and the article's
               ' Codice from RicetteTest.NuovoArticolo. The supplier code is typed as text beside
               ' them.
               f.cmbFornitore.SelectedValue = fornitore
               f.txtCodiceFornitore.Text = codiceFornitore
               f.cmbArticolo.SelectedValue = articolo
               f.txtQuantita.Text = quantita
               f.txtRifLottoFornitore.Text = lottoFornitore
               ' SceltaLottoNeiSuoiModi passes esaurito = True to check which pickers still list a
               ' used-up lot.
               f.chkLottoEsaurito.Checked = esaurito
               f.btnConferma.PerformClick()
           End Sub)
        RicetteTest.Chiudi(f)
        ' The lot is found by supplier lot and article together, so each call passes a fresh
        ' supplier lot such as "STA" or "SCB".
        Return CInt(Valore("SELECT ID FROM Lotto WHERE RifLottoFornitore = @p0 AND CodArt = @p1", lottoFornitore, articolo))
    End Function

    ''' <summary>
    ''' Enters a semi-finished lot through Lotti > Lotto > Nuovo (frmAddLotto): the recipe chosen in
    ''' frmScegliRicetta, saved, then each origin lot (ingredient article, lot ID, quantity) linked by
    ''' a double click on it and its quantity in frmNuovaQta; returns the new lot's ID.
    ''' </summary>
    Friend Shared Function NuovoLottoDaRicetta(ricetta As Integer, codice As String, ParamArray origini() As Object) As Integer
        ' Two actions are open at once here: frmLotti's Nuovo (r) opens frmAddLotto, and its
        ' recipe button (s) opens frmScegliRicetta. Each is waited on with Finito only after its
        ' dialog is dealt with, innermost first.
        Premi("btnLotti")
        Dim lotti = Attendi(Of frmLotti)()
        Dim r = Avvia(Sub() lotti.btnNuovo.PerformClick())
        Dim f = Attendi(Of frmAddLotto)()
        Dim s = Avvia(Sub() f.cmdScegliRicetta.PerformClick())
        Dim scelta = Attendi(Of frmScegliRicetta)()
        RicetteTest.ScegliRiga(scelta.grdRicetta, "ID", ricetta)
        RicetteTest.Clic(scelta.btnOK)
        Finito(s)
        ' With Nothing the code the form proposes is kept; the bread lot in
        ' LottoRaggiuntoDaPiuLottiCompareUnaVolta is saved that way and its code read back with
        ' CodiceLotto.
        If codice IsNot Nothing Then UI(Sub() f.txtLotto.Text = codice)
        s = Avvia(Sub() f.btnConferma.PerformClick())
        ' Conferma asks a question whose text must contain "lotti di origine"; answering Yes leads
        ' to the linking of origin lots below, and Finito then waits for the confirm to end.
        Assert.Contains("lotti di origine", Rispondi(DialogResult.Yes))
        Finito(s)
        ' origini is read in triples (article, lot ID, quantity as text), so a count that is not a
        ' multiple of three throws on the missing items; (sl, primo, "3", sl, secondo, "2") makes
        ' two passes, at i = 0 and i = 3.
        For i = 0 To origini.Length - 1 Step 3
            Dim articolo = CInt(origini(i)), lotto = CInt(origini(i + 1)), quantita = CStr(origini(i + 2))
            ' Groups are opened again on every pass, so the ingredient row is a record row that
            ' ScegliRiga can select.
            ApriGruppi(f.grdTrasformazioni)
            RicetteTest.ScegliRiga(f.grdTrasformazioni, "IDArticolo", articolo)
            ' With the ingredient row current, the origin lot is picked in grdLotto by ID and
            ' double-clicked, which opens frmNuovaQta for its quantity.
            RicetteTest.ScegliRiga(f.grdLotto, "ID", lotto)
            Dim d = DoppioClic(f.grdLotto)
            Dim q = Attendi(Of frmNuovaQta)()
            UI(Sub()
                   q.txtQta.Text = quantita
               End Sub)
            RicetteTest.Clic(q.btnOK)
            ' A lot coded CO./SU./CF. offers its code to the new lot: keep the new lot's own.
            If Not d.AsyncWaitHandle.WaitOne(1500) AndAlso MessaggioAperto() IsNot Nothing Then Rispondi(DialogResult.No)
            ' Finito waits for the double click to end whether or not the message came up.
            Finito(d)
        Next
        ' The ID is read from txtIDLotto before Annulla closes frmAddLotto; only then is the Nuovo
        ' action (r) waited on.
        Dim id = UI(Function() CInt(f.txtIDLotto.Text))
        RicetteTest.Clic(f.btnAnnulla)
        Finito(r)
        RicetteTest.Chiudi(lotti)
        Return id
    End Function

    ''' <summary>
    ''' Sells a lot on a receipt through Documenti > Nuovo (frmDocumento): the lot chosen with Cerca lotto
    ''' (frmScegliLotto, lots with movements), its quantity, Aggiungi, Conferma; returns the document's Codice.
    ''' </summary>
    Friend Shared Function VenditaScontrino(lotto As Integer, quantita As String) As Integer
        ' Actions nest as in NuovoLottoDaRicetta: frmDocumenti's Nuovo (r) opens frmDocumento, and
        ' its Cerca lotto (s) opens frmScegliLotto.
        Premi("btnDocumenti")
        Dim documenti = Attendi(Of frmDocumenti)()
        Dim r = Avvia(Sub() documenti.btnNuovo.PerformClick())
        Dim f = Attendi(Of frmDocumento)()
        Dim s = Avvia(Sub() f.cmdCercaLotto.PerformClick())
        Dim scelta = Attendi(Of frmScegliLotto)()
        RicetteTest.ScegliRiga(scelta.grdLotto, "ID", lotto)
        RicetteTest.Clic(scelta.btnOK)
        Finito(s)
        ' The document's Codice is read once the lot is chosen, before its row is added and the
        ' document confirmed.
        Dim codice = UI(Function() CInt(f.txtCodiceDocumento.Text))
        UI(Sub()
               f.txtQuantita.Text = quantita
               ' Quantity and Aggiungi go in one UI call; Conferma is then clicked and Finito
               ' waits for the whole Nuovo action.
               f.btnAggiungi.PerformClick()
           End Sub)
        RicetteTest.Clic(f.btnConferma)
        Finito(r)
        RicetteTest.Chiudi(documenti)
        Return codice
    End Function

    ''' <summary>
    ''' A raw-material lot (50), a semi-finished lot of an article that also makes a finished-product
    ''' lot (subcategory 31) made with 10 of it, and that finished-product lot (20, with its load
    ''' movement): returns the IDs raw material, semi-finished, finished product and the two articles.
    ''' </summary>
    Private Shared Function Filiera(sigla As String, codiceFornitore As String) As Integer()
        ' Every record is named from sigla and the supplier code, so each test calls Filiera with
        ' its own pair ("ST"/"4001" to "AN"/"4005") and finds its rows by name.
        Dim fornitore = NuovoFornitore(codiceFornitore, "Fornitore " & sigla)
        Dim mp = RicetteTest.NuovoArticolo(sigla & "-MP", "Farina " & sigla, "1", "11")
        Dim sl = RicetteTest.NuovoArticolo(sigla & "-SL", "Impasto " & sigla, "3", "31")
        Dim ricetta = RicetteTest.NuovaRicetta(sigla & " impasto", "2", sl, sigla & "-MP", mp, "5")
        Dim lottoMP = NuovoLottoMP(fornitore, codiceFornitore, mp, "50", sigla & "A")
        ' The semi-finished lot is coded "CO." & sigla and takes 10 of the 50, leaving the residue
        ' of 40 that the history test checks.
        Dim lottoSL = NuovoLottoDaRicetta(ricetta, "CO." & sigla, mp, lottoMP, "10")
        ' The finished-product lot is not entered by the test: it is read as the lot the
        ' semi-finished one went into. The result's order is raw-material lot, semi-finished lot,
        ' finished-product lot, raw-material article, semi-finished article.
        Dim lottoPF = CInt(Valore("SELECT IDLottoOut FROM Lotto_Lotto WHERE IDLottoIN = @p0", lottoSL))
        Return {lottoMP, lottoSL, lottoPF, mp, sl}
    End Function

    ''' <summary>Lotti > Documenti correlati (frmSituazioneLotto): the article, then the lot, chosen in their pickers.</summary>
    Private Shared Sub ScegliLottoSituazione(f As frmSituazioneLotto, articolo As Integer, lotto As Integer)
        ' The article is chosen first because the lot picker opened next lists the lots of that
        ' article.
        Dim r = Avvia(Sub() f.cmdScegliArticoloLottoOrigine.PerformClick())
        Dim art = Attendi(Of frmScegliArticolo)()
        RicetteTest.ScegliRiga(art.grdArticolo, "Codice", articolo)
        RicetteTest.Clic(art.btnOK)
        Finito(r)
        r = Avvia(Sub() f.cmdScegliLottoOrigine.PerformClick())
        Dim scelta = Attendi(Of frmScegliLotto)()
        RicetteTest.ScegliRiga(scelta.grdLotto, "ID", lotto)
        RicetteTest.Clic(scelta.btnOK)
        Finito(r)
    End Sub

    ''' <summary>
    ''' Rows become text: in each row the named cells are joined by ":", and the rows by a space.
    ''' Decimal cells are formatted "0.##", so 10.00 gives "10"; an empty grid gives "".
    ''' </summary>
    Private Shared Function Colonna(g As Janus.Windows.GridEX.GridEX, ParamArray colonne() As String) As String
        Return UI(Function() String.Join(" ", g.GetRows().Select(Function(x) String.Join(":", colonne.Select(
            Function(c) If(TypeOf x.Cells(c).Value Is Decimal, CDec(x.Cells(c).Value).ToString("0.##"), Convert.ToString(x.Cells(c).Value)))))))
    End Function

    ''' <summary>
    ''' Assertions build expected text from the code the application stored for the lot, rather than
    ''' assuming it.
    ''' </summary>
    Private Shared Function CodiceLotto(id As Integer) As String
        Return CStr(Valore("SELECT Lotto FROM Lotto WHERE ID = @p0", id))
    End Function

    <Fact>
    Public Sub StoriaDelLottoConDiscendentiAntenatiDocumentiEdExport()
        ' l holds raw-material, semi-finished and finished lot IDs, then the raw-material and
        ' semi-finished article IDs.
        Dim l = Filiera("ST", "4001")
        ' Selling 3 of the finished-product lot gives it a receipt for the document grid.
        Dim doc = VenditaScontrino(l(2), "3")
        Premi("btnDocumentiCorrelati")
        Dim f = Attendi(Of frmSituazioneLotto)()
        ScegliLottoSituazione(f, l(3), l(0))
        Assert.Equal("STA.1", UI(Function() f.txtLottoOrigine.Text))
        ' Residue 50 − 10 = 40, shown with two decimals and a comma separator.
        Assert.Equal("40,00", UI(Function() f.txtQtaResidua.Text))
        ' Descendants of the raw-material lot include the finished lot (20), reached only through
        ' the semi-finished lot (10); a raw-material lot has no parents.
        Assert.Equal(CodiceLotto(l(1)) & ":10 " & CodiceLotto(l(2)) & ":20", Colonna(f.grdLottiAssociati, "Lotto", "QtaUtilizzata"))
        Assert.Equal("", Colonna(f.grdLottiPadre, "Lotto"))
        ' The receipt (type SC, quantity 3) is on the finished lot, yet it is listed for the
        ' raw-material lot chosen.
        Assert.Equal(doc & ":SC:" & CodiceLotto(l(2)) & ":3", Colonna(f.grdDocumentiAssociati, "Codice", "TipoDocumento", "Lotto", "Quantita"))
        ' From the finished lot the history turns around: its parents are the raw-material lot
        ' (10) and the semi-finished lot (20), and it has no descendants.
        ScegliLottoSituazione(f, l(4), l(2))
        Assert.Equal("STA.1:10 " & CodiceLotto(l(1)) & ":20", Colonna(f.grdLottiPadre, "Lotto", "QtaUtilizzata"))
        Assert.Equal("", Colonna(f.grdLottiAssociati, "Lotto"))
        ' Export: the folder chosen in the folder dialog (opened on it) gets the three grids.
        Dim cartella = IO.Path.Combine(IO.Path.GetTempPath(), "storia" & Guid.NewGuid().ToString("N"))
        IO.Directory.CreateDirectory(cartella)
        UI(Sub() f.dlgCartella.SelectedPath = cartella)
        ' Export is started through Avvia because a folder dialog opens; it is found by its
        ' "Browse For Folder" title and confirmed with its OK button, keeping the SelectedPath set
        ' above.
        Dim e = Avvia(Sub() f.btnEsporta.PerformClick())
        Dim dialogo = Attendi(Of Form)(Function(x) x.Text = "Browse For Folder")
        RicetteTest.Clic(UI(Function() dialogo.Controls.OfType(Of Button)().First(Function(b) b.Text = "OK")))
        Finito(e)
        ' Exactly three files are expected, one per grid, each named after the finished lot's code
        ' and compared in name order.
        Assert.Equal({"Documenti_per_lotto_", "Lotti_per_lotto_", "Padri_per_lotto_"}.Select(Function(n) n & CodiceLotto(l(2)) & ".xls"),
                     IO.Directory.GetFiles(cartella).Select(Function(x) IO.Path.GetFileName(x)).OrderBy(Function(x) x))
        Dim padri = IO.File.ReadAllText(IO.Path.Combine(cartella, "Padri_per_lotto_" & CodiceLotto(l(2)) & ".xls"))
        Assert.Contains("STA.1", padri)
        IO.Directory.Delete(cartella, True)
        RicetteTest.Chiudi(f)
    End Sub

    ''' <summary>Opens frmTrasformazioniLotti as the code does: the bar's (hidden) item btnTrasformazioni, its ItemClick handler.</summary>
    Private Shared Function ApriTrasformazioni() As frmTrasformazioniLotti
        UI(Sub()
               ' The item is hidden, so the test cannot click it on the bar: it asserts the item
               ' stays hidden, selects it and calls the private ItemClick handler by reflection.
               Dim voce = Main.ButtonBar1.Groups("Lotti").Items.Cast(Of Janus.Windows.ButtonBar.ButtonBarItem)().First(Function(i) i.Key = "btnTrasformazioni")
               Assert.False(voce.Visible)
               Main.ButtonBar1.SelectedItem = voce
               GetType(frmMain).GetMethod("ButtonBar1_ItemClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Main, {Main.ButtonBar1, New Janus.Windows.ButtonBar.ItemEventArgs(voce)})
           End Sub)
        Return Attendi(Of frmTrasformazioniLotti)()
    End Function

    ''' <summary>The grid of a child table (its tab below the grid) of a hierarchical grid.</summary>
    Private Shared Function Figlia(g As Janus.Windows.GridEX.GridEX, chiave As String) As Janus.Windows.GridEX.GridEX
        ' A breadth-first walk over the grid's child controls, nested ones too, returns the first
        ' GridEX whose RootTable key matches, or Nothing if there is none.
        Return UI(Function()
                      Dim coda As New Queue(Of Control)(g.Controls.Cast(Of Control)())
                      While coda.Count > 0
                          Dim c = coda.Dequeue()
                          Dim x = TryCast(c, Janus.Windows.GridEX.GridEX)
                          If x IsNot Nothing AndAlso x.RootTable IsNot Nothing AndAlso x.RootTable.Key = chiave Then Return x
                          For Each d As Control In c.Controls
                              coda.Enqueue(d)
                          Next
                      End While
                      Return Nothing
                  End Function)
    End Function

    <Fact>
    Public Sub TrasformazioniTraLottiConGliArticoli()
        Dim l = Filiera("TR", "4002")
        Dim f = ApriTrasformazioni()
        Dim g = f.DataGridArticoli
        RicetteTest.ScegliRiga(g, "Lotto", "TRA.1")
        ' Colonna returns every row, so only the TR-MP entry is kept: quantity 50, residue 40.
        Assert.Equal("TR-MP:50:40", Colonna(g, "CodGestionale", "Qta", "QtaResidua").Split(" "c).First(Function(x) x.StartsWith("TR-MP")))
        Assert.Equal(CodiceLotto(l(1)) & ":TR-SL:Impasto TR:10", Colonna(Figlia(g, "LottoInUscita"), "LottoOut", "CodGestOut", "DesArtOut", "Qta"))
        RicetteTest.ScegliRiga(g, "Lotto", CodiceLotto(l(1)))
        ' The semi-finished lot's inputs are TRA.1 with 10, and its output is the finished lot
        ' with 20.
        Assert.Equal("TRA.1:TR-MP:Farina TR:10", Colonna(Figlia(g, "LottiInIngresso"), "LottoIn", "CodGestIn", "DescArtIn", "Qta"))
        Assert.Equal(CodiceLotto(l(2)) & ":TR-SL:20", Colonna(Figlia(g, "LottoInUscita"), "LottoOut", "CodGestOut", "Qta"))
        RicetteTest.Clic(f.btnAnnulla)
    End Sub

    <Fact>
    Public Sub LottiInLavorazioneEModificaSecondoIlTipo()
        Dim l = Filiera("LV", "4003")
        Premi("btnLottiInLavorazione")
        Dim f = Attendi(Of frmLottiInLavorazione)()
        ' Only the semi-finished lot is listed as in processing; the raw-material and finished
        ' lots are not.
        Dim elenco = Colonna(f.DataGridArticoli, "ID").Split(" "c)
        Assert.Contains(CStr(l(1)), elenco)
        Assert.DoesNotContain(CStr(l(0)), elenco)
        Assert.DoesNotContain(CStr(l(2)), elenco)
        ' A semi-finished lot opens in frmModificaLotto; concluding its processing takes it off the list.
        RicetteTest.ScegliRiga(f.DataGridArticoli, "ID", l(1))
        Dim r = Avvia(Sub() f.btnModifica.PerformClick())
        Dim m = Attendi(Of frmModificaLotto)()
        Assert.Equal(CStr(l(1)) & ":" & l(4), UI(Function() m.txtIDLotto.Text & ":" & CStr(m.cmbArticolo.SelectedValue)))
        UI(Sub()
               m.chkLavorazioneConclusa.Checked = True
               m.btnConferma.PerformClick()
           End Sub)
        ' Conferma with processing concluded raises no message.
        Assert.Null(MessaggioAperto())
        RicetteTest.Clic(m.btnAnnulla)
        Finito(r)
        ' CONCAT_WS joins LavConclusa and CodArt, so "-1|" plus the article shows the flag set and
        ' the article unchanged.
        Assert.Equal("-1|" & l(4), CStr(Valore("SELECT CONCAT_WS('|', LavConclusa, CodArt) FROM Lotto WHERE ID = @p0", l(1))))
        ' The list is checked again on the same open form, without reopening it.
        Assert.DoesNotContain(CStr(l(1)), Colonna(f.DataGridArticoli, "ID").Split(" "c))
        RicetteTest.Chiudi(f)
    End Sub

    <Fact>
    Public Sub ModificaSenzaUnLottoNonApreNulla()
        Premi("btnLottiInLavorazione")
        Dim f = Attendi(Of frmLottiInLavorazione)()
        ' A filter no lot matches: no lot row to edit.
        UI(Sub()
               f.DataGridArticoli.Row = -2
               ' A value no lot code matches, typed into the filter row, leaves the grid with no
               ' record rows.
               f.DataGridArticoli.CurrentRow.Cells("Lotto").Value = "nessun lotto"
           End Sub)
        Assert.Equal("", Colonna(f.DataGridArticoli, "ID"))
        ' With no current lot Modifica must return at once, so Finito does not hang waiting on a
        ' dialog.
        Finito(Avvia(Sub() f.btnModifica.PerformClick()))
        Assert.True(UI(Function() f.Visible AndAlso Not Application.OpenForms.OfType(Of frmModificaLotto)().Any()))
        RicetteTest.Chiudi(f)
    End Sub

    <Fact>
    Public Sub SceltaLottoNeiSuoiModi()
        Dim l = Filiera("SC", "4004")
        ' The supplier entered by Filiera is found again by its code 4004.
        Dim fornitore = CInt(Valore("SELECT Codice FROM Cliente WHERE CodiceGestionale = '4004'"))
        ' A second lot of the same article, 10 and marked used up.
        Dim esaurito = NuovoLottoMP(fornitore, "4004", l(3), "10", "SCB", True)
        ' Lot history: every lot of the article, the used-up one too; the chosen one is returned.
        Premi("btnDocumentiCorrelati")
        Dim s = Attendi(Of frmSituazioneLotto)()
        Dim r = Avvia(Sub() s.cmdScegliArticoloLottoOrigine.PerformClick())
        Dim art = Attendi(Of frmScegliArticolo)()
        RicetteTest.ScegliRiga(art.grdArticolo, "Codice", l(3))
        RicetteTest.Clic(art.btnOK)
        Finito(r)
        r = Avvia(Sub() s.cmdScegliLottoOrigine.PerformClick())
        Dim scelta = Attendi(Of frmScegliLotto)()
        ' The history picker lists both lots of the article, the used-up one included.
        Assert.Equal(l(0) & " " & esaurito, Colonna(scelta.grdLotto, "ID"))
        RicetteTest.ScegliRiga(scelta.grdLotto, "ID", esaurito)
        RicetteTest.Clic(scelta.btnOK)
        Finito(r)
        ' The chosen lot comes back with its ID, its code "SCB.1" and the used-up box checked.
        Assert.Equal(esaurito & ":SCB.1:True", UI(Function() s.txtIDLottoOrigine.Text & ":" & s.txtLottoOrigine.Text & ":" & s.chkEsaurito.Checked))
        RicetteTest.Chiudi(s)
        ' Another ingredient of a lot being modified: used-up lots are left out.
        Premi("btnLottiInLavorazione")
        Dim lav = Attendi(Of frmLottiInLavorazione)()
        RicetteTest.ScegliRiga(lav.DataGridArticoli, "ID", l(1))
        Dim m = Avvia(Sub() lav.btnModifica.PerformClick())
        Dim modifica = Attendi(Of frmModificaLotto)()
        ' The article picker's OK leads on to frmScegliLotto and then frmNuovaQta, all within
        ' action r, which is waited on only after the quantity.
        r = Avvia(Sub() modifica.btnAggiungiAltroIngrediente.PerformClick())
        art = Attendi(Of frmScegliArticolo)()
        RicetteTest.ScegliRiga(art.grdArticolo, "Codice", l(3))
        RicetteTest.Clic(art.btnOK)
        scelta = Attendi(Of frmScegliLotto)()
        ' This picker leaves out the used-up lot.
        Assert.Equal(CStr(l(0)), Colonna(scelta.grdLotto, "ID"))
        RicetteTest.ScegliRiga(scelta.grdLotto, "ID", l(0))
        RicetteTest.Clic(scelta.btnOK)
        Dim q = Attendi(Of frmNuovaQta)()
        UI(Sub()
               q.txtQta.Text = "1"
           End Sub)
        RicetteTest.Clic(q.btnOK)
        Finito(r)
        RicetteTest.Clic(modifica.btnAnnulla)
        Finito(m)
        RicetteTest.Chiudi(lav)
        ' The existing link of 10 grows by 1 to 11, and it is kept although the edit form is left
        ' with Annulla.
        Assert.Equal(11D, CDec(Valore("SELECT Qta FROM Lotto_Lotto WHERE IDLottoIN = @p0 AND IDLottoOut = @p1", l(0), l(1))))
        ' A document's lot: only lots with stock movements (the finished-product lot's load).
        Premi("btnDocumenti")
        Dim documenti = Attendi(Of frmDocumenti)()
        r = Avvia(Sub() documenti.btnNuovo.PerformClick())
        Dim doc = Attendi(Of frmDocumento)()
        Dim c = Avvia(Sub() doc.cmdCercaLotto.PerformClick())
        scelta = Attendi(Of frmScegliLotto)()
        ' The document picker lists only lots with stock movements: the finished lot, not the
        ' raw-material or semi-finished one.
        Dim conMovimenti = Colonna(scelta.grdLotto, "ID").Split(" "c)
        Assert.Contains(CStr(l(2)), conMovimenti)
        Assert.DoesNotContain(CStr(l(0)), conMovimenti)
        Assert.DoesNotContain(CStr(l(1)), conMovimenti)
        RicetteTest.ScegliRiga(scelta.grdLotto, "ID", l(2))
        RicetteTest.Clic(scelta.btnOK)
        Finito(c)
        ' Choosing the lot fills its code, its ID and the general article code SC-SL.
        Assert.Equal(CodiceLotto(l(2)) & ":" & l(2) & ":SC-SL", UI(Function() doc.txtLotto.Text & ":" & doc.txtIDLotto.Text & ":" & doc.txtCodiceGenerale.Text))
        RicetteTest.Clic(doc.btnAnnulla)
        Finito(r)
        RicetteTest.Chiudi(documenti)
    End Sub

    <Fact>
    Public Sub SceltaAnnullataNonEUnLotto()
        Dim l = Filiera("AN", "4005")
        Premi("btnDocumentiCorrelati")
        Dim s = Attendi(Of frmSituazioneLotto)()
        ScegliLottoSituazione(s, l(3), l(0))
        Assert.Equal(CStr(l(0)), UI(Function() s.txtIDLottoOrigine.Text))
        Dim r = Avvia(Sub() s.cmdScegliLottoOrigine.PerformClick())
        Dim scelta = Attendi(Of frmScegliLotto)()
        ' The picker is closed without OK.
        RicetteTest.Chiudi(scelta)
        Finito(r)
        Assert.Null(MessaggioAperto())
        ' A cancelled pick clears the lot ID, code and residue instead of keeping the lot chosen
        ' before.
        Assert.Equal("||", UI(Function() s.txtIDLottoOrigine.Text & "|" & s.txtLottoOrigine.Text & "|" & s.txtQtaResidua.Text))
        RicetteTest.Chiudi(s)
    End Sub

    <Fact>
    Public Sub LottoRaggiuntoDaPiuLottiCompareUnaVolta()
        ' A raw-material lot in two semi-finished lots, both in a third lot.
        Dim fornitore = NuovoFornitore("4006", "Fornitore rombo")
        Dim mp = RicetteTest.NuovoArticolo("RO-MP", "Farina rombo", "1", "11")
        Dim sl = RicetteTest.NuovoArticolo("RO-SL", "Impasto rombo", "2", "21")
        Dim pr = RicetteTest.NuovoArticolo("RO-PR", "Pane rombo", "2", "21")
        Dim impasto = RicetteTest.NuovaRicetta("RO impasto", "2", sl, "RO-MP", mp, "5")
        Dim pane = RicetteTest.NuovaRicetta("RO pane", "2", pr, "RO-SL", sl, "2")
        Dim farina = NuovoLottoMP(fornitore, "4006", mp, "50", "ROA")
        ' Two semi-finished lots take 10 and 5 from the same flour lot.
        Dim primo = NuovoLottoDaRicetta(impasto, "RO1", mp, farina, "10")
        Dim secondo = NuovoLottoDaRicetta(impasto, "RO2", mp, farina, "5")
        ' The third lot uses 3 of the first and 2 of the second, and keeps the code the form
        ' proposes.
        Dim terzo = NuovoLottoDaRicetta(pane, Nothing, sl, primo, "3", sl, secondo, "2")
        Premi("btnDocumentiCorrelati")
        Dim s = Attendi(Of frmSituazioneLotto)()
        ScegliLottoSituazione(s, mp, farina)
        ' The bread lot is reached twice but listed once, with 5 = 3 + 2.
        Assert.Equal("RO1:10 RO2:5 " & CodiceLotto(terzo) & ":5", Colonna(s.grdLottiAssociati, "Lotto", "QtaUtilizzata"))
        ScegliLottoSituazione(s, pr, terzo)
        ' The flour lot appears once among the parents, with 15 = 10 + 5.
        Assert.Equal("ROA.1:15 RO1:3 RO2:2", Colonna(s.grdLottiPadre, "Lotto", "QtaUtilizzata"))
        RicetteTest.Chiudi(s)
    End Sub
End Class
