Imports System.Reflection
Imports Zalsarex

''' <summary>
''' The lot screens: raw-material lots (btnMP), finished-product lots (btnPF), semi-finished lots
''' made from a recipe (frmAddLotto, frmModificaLotto) and the lot list (btnLotti).
''' </summary>
Public Class LottiTest

    ''' <summary>Each test starts from the main window alone: what an earlier failed test left
    ''' open is closed, the innermost first.</summary>
    Public Sub New()
        UI(Sub()
               For Each f In Application.OpenForms.Cast(Of Form)().Reverse().ToList()
                   If f IsNot Main Then f.Close()
               Next
           End Sub)
    End Sub

#Region "Jobs"

    <Fact>
    Public Sub LottoDiMateriaPrimaNuovoEModificato()
        Articolo(16101, "L-MP1", "Farina lotti", "1", "11")
        Fornitore(16101, "40101", "Mulino dei lotti")
        Dim id = NuovoLottoMP("L-MP1", 16101, "FA77", "120", "DDT 5")
        Assert.Equal("FA77.1", Valore("SELECT Lotto FROM Lotto WHERE ID = @p0", id))
        Assert.Equal(16101, CInt(Valore("SELECT IDFornitore FROM Lotto WHERE ID = @p0", id)))
        Assert.Equal("40101", Valore("SELECT CodiceFornitore FROM Lotto WHERE ID = @p0", id))
        Assert.Equal("DDT 5", Valore("SELECT RifDDT FROM Lotto WHERE ID = @p0", id))
        Assert.Equal("1", Valore("SELECT TipoLavorazione FROM Lotto WHERE ID = @p0", id))

        ' Edit: from the lot list, as the user does.
        Dim f = ApriDaLista(Of frmAddLottoMP)(id)
        UI(Sub()
               Assert.Equal("FA77.1", f.txtLotto.Text)
               f.txtQuantita.Text = "95,5"
           End Sub)
        Assert.Null(Clic(f.btnConferma))
        Assert.Equal(95.5D, CDec(Valore("SELECT Qta FROM Lotto WHERE ID = @p0", id)))
        Assert.Equal(16101, CInt(Valore("SELECT IDFornitore FROM Lotto WHERE ID = @p0", id)))
        ChiudiLista()
    End Sub

    <Fact>
    Public Sub LottoDiProdottoFinitoConLottoDiOrigine()
        ' The origin lot is a lot of the same article (the screen keeps its article).
        Articolo(16202, "L-PF2", "Formaggio lotti", "1", "31")
        Fornitore(16201, "40201", "Caseificio dei lotti")
        Dim origine = NuovoLottoMP("L-PF2", 16201, "LT5", "200", "DDT 9")
        Premi("btnPF")
        Dim f = Attendi(Of frmAddLottoPF)()
        UI(Sub()
               f.txtGestionale.Text = "L-PF2"
               Tasto(f.txtGestionale, Keys.Enter)
           End Sub)
        Scegli(Of frmScegliLotto)(f.cmdScegliLottoOrigine, Function(s) s.grdLotto, "ID", origine, Function(s) s.btnOK)
        UI(Sub()
               Assert.Equal("LT5.1", f.txtLottoOrigine.Text)
               f.txtLotto.Text = "PF-T2"
               f.txtQuantita.Text = "40"
           End Sub)
        Assert.Null(Clic(f.btnConferma))
        Dim id = CInt(Valore("SELECT ID FROM Lotto WHERE Lotto = 'PF-T2' AND CodArt = 16202"))
        Assert.Equal("5", Valore("SELECT TipoLavorazione FROM Lotto WHERE ID = @p0", id))
        Assert.Equal(40D, CDec(Valore("SELECT Qta FROM Lotto_Lotto WHERE IDLottoIN = @p0 AND IDLottoOut = @p1", origine, id)))
        Assert.Equal(40.0, CDbl(Valore("SELECT Quantita FROM Movimenti WHERE IDLotto = @p0 AND Stato = 'C' AND NoteLotto = 'CPF'", id)))

        ' Edit from the lot list: the new quantity goes to the lot, its link and its load movement.
        Dim m = ApriDaLista(Of frmAddLottoPF)(id)
        UI(Sub()
               Assert.Equal("LT5.1", m.txtLottoOrigine.Text)
               m.txtQuantita.Text = "35"
           End Sub)
        Assert.Null(Clic(m.btnConferma))
        ChiudiLista()
        Assert.Equal(35D, CDec(Valore("SELECT Qta FROM Lotto WHERE ID = @p0", id)))
        Assert.Equal("35.0000", CStr(Valore("SELECT GROUP_CONCAT(Qta) FROM Lotto_Lotto WHERE IDLottoOut = @p0", id)))
        Assert.Equal("35", CStr(Valore("SELECT GROUP_CONCAT(Quantita) FROM Movimenti WHERE IDLotto = @p0", id)))
    End Sub

    <Fact>
    Public Sub LottoSemilavoratoDaRicettaConLottiDiOrigine()
        Articolo(16301, "L-MP3A", "Pomodoro lotti", "1", "11")
        Articolo(16302, "L-MP3B", "Sale lotti", "1", "11")
        Articolo(16303, "L-MP3C", "Basilico lotti", "1", "11")
        Articolo(16304, "L-SL3", "Sugo lotti", "1", "21")
        Fornitore(16301, "40301", "Orto dei lotti")
        Dim pomodoro = NuovoLottoMP("L-MP3A", 16301, "PO1", "100", "DDT 1")
        Dim sale = NuovoLottoMP("L-MP3B", 16301, "SA1", "50", "DDT 1")
        Dim basilico = NuovoLottoMP("L-MP3C", 16301, "BA1", "30", "DDT 1")
        ' 2 runs of 10 kg; per run 5 kg of tomato and 2 kg of salt.
        Dim ricetta = NuovaRicetta("Sugo dei lotti", "2", "L-SL3", "10", "2", {"L-MP3A", "5", "L-MP3B", "2"})

        Dim f = NuovoLottoDaRicetta(ricetta)
        Dim id = CInt(UI(Function() f.txtIDLotto.Text))
        Assert.StartsWith("CO.", CStr(Valore("SELECT Lotto FROM Lotto WHERE ID = @p0", id)))
        Assert.Equal(20D, CDec(Valore("SELECT Qta FROM Lotto WHERE ID = @p0", id)))
        ' The first ingredient's group is current and its lots are listed.
        Assert.Equal(pomodoro, CInt(UI(Function() f.grdLotto.GetValue("ID"))))
        UI(Sub() VaiA(f.grdTrasformazioni, "IDArticolo", 16301))
        Assert.Equal(10D, CDec(UI(Function() f.grdTrasformazioni.GetValue("QtaRichiesta"))))
        Assert.Equal(10D, CDec(Associa(f, 16301, pomodoro, Nothing)))
        Associa(f, 16302, sale, "4")
        Assert.Equal(1, CInt(Valore("SELECT Stato FROM Lotto WHERE ID = @p0", id)))

        ' The salt link removed: the lot is in preparation again.
        UI(Sub() VaiA(f.grdTrasformazioni, "idLottoIn", sale))
        Assert.Null(Clic(f.cmdEliminaAssociazione))
        Assert.Equal(0, CInt(Valore("SELECT COUNT(*) FROM Lotto_Lotto WHERE IDLottoOut = @p0 AND IDLottoIN = @p1", id, sale)))
        Assert.Equal(0, CInt(Valore("SELECT Stato FROM Lotto WHERE ID = @p0", id)))

        ' Another ingredient, not in the recipe.
        AltroIngrediente(f.btnAggiungiAltroIngrediente, 16303, basilico, "1,5")
        Assert.Equal(1.5D, CDec(Valore("SELECT Qta FROM Lotto_Lotto WHERE IDLottoOut = @p0 AND IDLottoIN = @p1", id, basilico)))
        UI(Sub() VaiA(f.grdTrasformazioni, "idLottoIn", basilico))
        Assert.Equal(0D, CDec(UI(Function() f.grdTrasformazioni.GetValue("QtaRichiesta"))))
        UI(Sub() f.Close())
        ChiudiLista()
    End Sub

    <Fact>
    Public Sub LottoSemilavoratoModificato()
        Articolo(16401, "L-MP4A", "Mele lotti", "1", "11")
        Articolo(16402, "L-MP4B", "Zucchero lotti", "1", "11")
        Articolo(16403, "L-MP4C", "Cannella lotti", "1", "11")
        Articolo(16404, "L-SL4", "Composta lotti", "1", "21")
        Fornitore(16401, "40401", "Frutteto dei lotti")
        Dim mele = NuovoLottoMP("L-MP4A", 16401, "ME1", "100", "DDT 2")
        Dim zucchero = NuovoLottoMP("L-MP4B", 16401, "ZU1", "50", "DDT 2")
        Dim cannella = NuovoLottoMP("L-MP4C", 16401, "CA1", "10", "DDT 2")
        Dim ricetta = NuovaRicetta("Composta dei lotti", "2", "L-SL4", "10", "2", {"L-MP4A", "5", "L-MP4B", "2"})
        Dim f = NuovoLottoDaRicetta(ricetta)
        Dim id = CInt(UI(Function() f.txtIDLotto.Text))
        Associa(f, 16401, mele, Nothing)
        UI(Sub() f.Close())
        ChiudiLista()

        Dim m = ApriDaLista(Of frmModificaLotto)(id)
        UI(Sub() Assert.Equal("Composta dei lotti", m.txtRicetta.Text))
        ' The recipe can be chosen again from the picker, among those of the lot's type.
        Scegli(Of frmScegliRicetta)(m.cmdScegliRicetta, Function(s) s.grdRicetta, "ID", ricetta, Function(s) s.btnOK)
        Assert.Equal(4D, CDec(Associa(m, 16402, zucchero, Nothing)))
        Assert.Equal(1, CInt(Valore("SELECT Stato FROM Lotto WHERE ID = @p0", id)))
        UI(Sub() VaiA(m.grdTrasformazioni, "idLottoIn", zucchero))
        Assert.Null(Clic(m.cmdEliminaAssociazione))
        Assert.Equal(0, CInt(Valore("SELECT Stato FROM Lotto WHERE ID = @p0", id)))
        AltroIngrediente(m.btnAggiungiAltroIngrediente, 16403, cannella, "0,5")
        UI(Sub() VaiA(m.grdTrasformazioni, "idLottoIn", cannella))

        ' A new quantity saved.
        UI(Sub() m.txtQuantita.Text = "25")
        Assert.Null(Clic(m.btnConferma))
        Assert.Equal(25D, CDec(Valore("SELECT Qta FROM Lotto WHERE ID = @p0", id)))
        Assert.Equal(16404, CInt(Valore("SELECT CodArt FROM Lotto WHERE ID = @p0", id)))
        ' Without its recipe, the article typed gives the lot its code: for code "1", the date.
        UI(Sub()
               m.chkLottoSenzaRicetta.Checked = True
               m.txtGestionale.Text = "L-SL4"
               Tasto(m.txtGestionale, Keys.Enter)
           End Sub)
        Assert.Equal(UI(Function() m.txtPrefissoLotto.Text & m.dtaProduzione.Value.ToString("dd.MM.yy")), UI(Function() m.txtLotto.Text))
        UI(Sub() m.Close())
        ChiudiLista()
    End Sub

    <Fact>
    Public Sub ElencoDeiLottiFiltriLegamiEdEsportazione()
        Articolo(16501, "L-MP5", "Olio lotti", "1", "11")
        Articolo(16502, "L-SL5", "Pesto lotti", "1", "21")
        Fornitore(16501, "40501", "Frantoio dei lotti")
        Dim olio = NuovoLottoMP("L-MP5", 16501, "OL1", "3", "DDT 3")
        Dim chiuso = NuovoLottoMP("L-MP5", 16501, "OL0", "5", "DDT 1")
        Dim m = ApriDaLista(Of frmAddLottoMP)(chiuso)
        UI(Sub() m.chkLottoEsaurito.Checked = True)
        Assert.Null(Clic(m.btnConferma))
        ChiudiLista()
        Dim ricetta = NuovaRicetta("Pesto dei lotti", "2", "L-SL5", "10", "1", {"L-MP5", "3"})
        Dim f = NuovoLottoDaRicetta(ricetta)
        Dim pesto = CInt(UI(Function() f.txtIDLotto.Text))
        Associa(f, 16501, olio, Nothing)
        UI(Sub() f.Close())
        ChiudiLista()

        Premi("btnLotti")
        Dim l = Attendi(Of frmLotti)()
        Dim g = l.DataGridArticoli
        ' Lots not marked used up (the box starts checked).
        Assert.DoesNotContain(chiuso, Righe(g))
        Assert.Contains(olio, Righe(g))
        Assert.Contains(pesto, Righe(g))
        UI(Sub() l.chkLottiNonEsauriti.Checked = False)
        Assert.Contains(chiuso, Righe(g))
        ' A double click on a type leaves that type alone checked and shows that type only.
        Dim tipi = Function() UI(Function() If(l.chkMateriePrime.Checked, "M", "-") & If(l.chkSemilavorati.Checked, "S", "-") & If(l.chkProdottiFiniti.Checked, "P", "-"))
        UI(Sub() DoppioClic(l.chkSemilavorati))
        Assert.Equal("-S-", tipi())
        Assert.Contains(pesto, Righe(g))
        Assert.DoesNotContain(olio, Righe(g))
        UI(Sub() DoppioClic(l.chkProdottiFiniti))
        Assert.Equal("--P", tipi())
        Assert.DoesNotContain(pesto, Righe(g))
        Assert.DoesNotContain(olio, Righe(g))
        UI(Sub() DoppioClic(l.chkMateriePrime))
        Assert.Equal("M--", tipi())
        Assert.Contains(olio, Righe(g))
        Assert.DoesNotContain(pesto, Righe(g))

        ' The tabs under the list: the lots that went into the current one and those made from it.
        Dim schede = DirectCast(g.GetType().GetField("childGrids", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(g), List(Of Janus.Windows.GridEX.GridEX))
        Dim codicePesto = CStr(Valore("SELECT Lotto FROM Lotto WHERE ID = @p0", pesto))
        UI(Sub() VaiA(g, "ID", olio))
        Assert.Equal(codicePesto, UI(Function() CStr(schede(1).GetRow(0).Cells("LottoOut").Value)))
        UI(Sub() l.chkSemilavorati.Checked = True)
        UI(Sub() VaiA(g, "ID", pesto))
        Assert.Equal("OL1.1", UI(Function() CStr(schede(0).GetRow(0).Cells("LottoIn").Value)))

        Dim file = IO.Path.Combine(IO.Path.GetTempPath(), "LottiTest-" & Guid.NewGuid().ToString("N") & ".xls")
        Dim r = Avvia(Sub() l.btnEsporta.PerformClick())
        ScegliFile(file)
        Finito(r)
        Dim testo = IO.File.ReadAllText(file)
        Assert.Contains("OL1.1", testo)
        Assert.Contains(codicePesto, testo)
        IO.File.Delete(file)
        UI(Sub() l.Close())
    End Sub

    <Fact>
    Public Sub CancellaLottoConISuoiLegami()
        Articolo(16601, "L-MP6", "Farro lotti", "1", "11")
        Articolo(16602, "L-SL6", "Zuppa lotti", "1", "21")
        Fornitore(16601, "40601", "Campi dei lotti")
        Dim farro = NuovoLottoMP("L-MP6", 16601, "FR1", "40", "DDT 6")
        Dim ricetta = NuovaRicetta("Zuppa dei lotti", "2", "L-SL6", "10", "1", {"L-MP6", "4"})
        Dim f = NuovoLottoDaRicetta(ricetta)
        Dim zuppa = CInt(UI(Function() f.txtIDLotto.Text))
        Associa(f, 16601, farro, Nothing)
        UI(Sub() f.Close())
        ChiudiLista()
        Assert.Equal(1, CInt(Valore("SELECT Stato FROM Lotto WHERE ID = @p0", zuppa)))

        Premi("btnLotti")
        Dim l = Attendi(Of frmLotti)()
        UI(Sub() VaiA(l.DataGridArticoli, "ID", farro))
        ' Answered No: nothing changes.
        Dim r = Avvia(Sub() l.btnCancella.PerformClick())
        Assert.Contains("collegato a 0 lotti di origine e a 1 lotti di destinazione", Rispondi(DialogResult.No))
        Finito(r)
        Assert.Equal(1, CInt(Valore("SELECT COUNT(*) FROM Lotto WHERE ID = @p0", farro)))
        ' Answered Yes: the lot and its link go, and the soup made from it is no longer complete.
        r = Avvia(Sub() l.btnCancella.PerformClick())
        Assert.Contains("FR1.1", Rispondi(DialogResult.Yes))
        Finito(r)
        Assert.Equal(0, CInt(Valore("SELECT COUNT(*) FROM Lotto WHERE ID = @p0", farro)))
        Assert.Equal(0, CInt(Valore("SELECT COUNT(*) FROM Lotto_Lotto WHERE IDLottoIN = @p0", farro)))
        Assert.Equal(0, CInt(Valore("SELECT Stato FROM Lotto WHERE ID = @p0", zuppa)))
        Assert.DoesNotContain(farro, Righe(l.DataGridArticoli))
        Assert.Contains(zuppa, Righe(l.DataGridArticoli))
        UI(Sub() l.Close())
    End Sub

#End Region

#Region "Rules"

    <Fact>
    Public Sub CodiceDelLottoDiMateriaPrima()
        Articolo(16701, "L-MP7", "Riso lotti", "2", "11")
        Articolo(16702, "L-MP7B", "Mais lotti", "2", "11")
        Fornitore(16701, "40701", "Risaia dei lotti")
        Dim codice = Function(id As Integer) CStr(Valore("SELECT Lotto FROM Lotto WHERE ID = @p0", id))
        ' Without the supplier's lot number: the article's coding (2, letters) and the DDT date.
        Assert.Equal("EO05", codice(NuovoLottoMP("L-MP7", 16701, "", "10", "DDT 7", New Date(2021, 3, 5))))
        ' With it: that number and the next ".n" free for the article.
        Assert.Equal("RS9.1", codice(NuovoLottoMP("L-MP7", 16701, "RS9", "10", "DDT 7")))
        Assert.Equal("RS9.2", codice(NuovoLottoMP("L-MP7", 16701, "RS9", "10", "DDT 8")))
        Assert.Equal("RS9.1", codice(NuovoLottoMP("L-MP7B", 16701, "RS9", "10", "DDT 8")))
    End Sub

    <Fact>
    Public Sub StatoDelLottoDalleQuantitaDellaRicetta()
        Articolo(16801, "L-MP8", "Ceci lotti", "1", "11")
        Articolo(16802, "L-SL8", "Hummus lotti", "1", "21")
        Fornitore(16801, "40801", "Legumi dei lotti")
        Dim ceci = NuovoLottoMP("L-MP8", 16801, "CE1", "50", "DDT 8")
        ' 3 runs of 10: 4 x 3 = 12 of chickpeas needed.
        Dim f = NuovoLottoDaRicetta(NuovaRicetta("Hummus dei lotti", "2", "L-SL8", "10", "3", {"L-MP8", "4"}))
        Dim id = CInt(UI(Function() f.txtIDLotto.Text))
        Associa(f, 16801, ceci, "7")
        Assert.Equal(0, CInt(Valore("SELECT Stato FROM Lotto WHERE ID = @p0", id)))
        ' The same lot again: its quantity is added to the link, and 5 more was proposed.
        Assert.Equal(5D, CDec(Associa(f, 16801, ceci, Nothing)))
        Assert.Equal(12D, CDec(Valore("SELECT Qta FROM Lotto_Lotto WHERE IDLottoOut = @p0", id)))
        Assert.Equal(1, CInt(Valore("SELECT Stato FROM Lotto WHERE ID = @p0", id)))
        UI(Sub() f.Close())
        ChiudiLista()
    End Sub

    <Fact>
    Public Sub QuantitaRiportataAlLottoDiCaricoDelProdottoFinito()
        ' Subcategory 31: a lot of the article also loads a finished-product lot of it.
        Articolo(16901, "L-MP9", "Cacao lotti", "1", "11")
        Articolo(16902, "L-SL9", "Crema lotti", "1", "31")
        Dim f = NuovoLottoDaRicetta(NuovaRicetta("Crema dei lotti", "2", "L-SL9", "10", "2", {"L-MP9", "1"}))
        Dim id = CInt(UI(Function() f.txtIDLotto.Text))
        Dim carico = CInt(Valore("SELECT IDLottoOut FROM Lotto_Lotto WHERE IDLottoIN = @p0", id))
        Assert.Equal("5", Valore("SELECT TipoLavorazione FROM Lotto WHERE ID = @p0", carico))
        Assert.Equal(20D, CDec(Valore("SELECT Qta FROM Lotto WHERE ID = @p0", carico)))
        UI(Sub() f.txtQuantita.Text = "22,5")
        Assert.Null(Clic(f.btnConferma))
        Assert.Equal(22.5D, CDec(Valore("SELECT Qta FROM Lotto WHERE ID = @p0", carico)))
        Assert.Equal(22.5D, CDec(Valore("SELECT Qta FROM Lotto_Lotto WHERE IDLottoOut = @p0", carico)))
        Assert.Equal(22.5, CDbl(Valore("SELECT Quantita FROM Movimenti WHERE IDLotto = @p0 AND NoteLotto = 'CPF'", carico)))
        UI(Sub() f.Close())
        ChiudiLista()
    End Sub

    <Fact>
    Public Sub LottiSuccessiviDaUnLotto()
        Articolo(16951, "L-MP10", "Pasta lotti", "1", "11")
        Articolo(16952, "L-SL10", "Lasagna cotta lotti", "1", "21")
        Articolo(16953, "L-SL10S", "Lasagna surgelata lotti", "1", "21")
        Articolo(16954, "L-SL10C", "Lasagna confezionata lotti", "1", "21")
        Articolo(16955, "L-PF10", "Lasagna finita lotti", "1", "31")
        Fornitore(16951, "40951", "Pastificio dei lotti")
        Dim pasta = NuovoLottoMP("L-MP10", 16951, "PA1", "100", "DDT 10")
        Dim f = NuovoLottoDaRicetta(NuovaRicetta("Lasagna dei lotti", "2", "L-SL10", "10", "2", {"L-MP10", "3"}))
        Dim cotta = CInt(UI(Function() f.txtIDLotto.Text))
        Associa(f, 16951, pasta, Nothing)
        UI(Sub() f.Close())
        ChiudiLista()
        ' The cooked lasagna goes into a freezing recipe (3) and a packing one (4); the frozen one
        ' only into a finished product (5).
        Dim surgelazione = NuovaRicetta("Surgelazione dei lotti", "3", "L-SL10S", "20", "1", {"L-SL10", "20"})
        NuovaRicetta("Confezione dei lotti", "4", "L-SL10C", "20", "1", {"L-SL10", "20"})
        NuovaRicetta("Lasagna finita dei lotti", "5", "L-PF10", "20", "1", {"L-SL10S", "20"})

        ' From the lot's screen: the type asked, then the new lot made from the whole lot left.
        Dim m = ApriDaLista(Of frmModificaLotto)(cotta)
        Dim r = Avvia(Sub() m.btnCreaLottoSuccessivo.PerformClick())
        Dim tipo = Dialogo(Of frmScegliTipoRicetta)()
        Assert.False(UI(Function() tipo.btnCottura.Enabled))
        Conferma(tipo, tipo.btnSurgelazione)
        Dim s = Dialogo(Of frmAddLotto)()
        Dim surgelato = CInt(UI(Function() s.txtIDLotto.Text))
        Assert.Equal("SU." & CStr(Valore("SELECT Lotto FROM Lotto WHERE ID = @p0", cotta)).Substring(3), Valore("SELECT Lotto FROM Lotto WHERE ID = @p0", surgelato))
        Assert.Equal(surgelazione, CInt(Valore("SELECT IDRicetta FROM Lotto WHERE ID = @p0", surgelato)))
        Assert.Equal(20D, CDec(Valore("SELECT Qta FROM Lotto_Lotto WHERE IDLottoIN = @p0 AND IDLottoOut = @p1", cotta, surgelato)))

        ' And from that one, the finished-product lot: its screen opens filled in, to confirm.
        Dim r2 = Avvia(Sub() s.btnCreaLottoSuccessivo.PerformClick())
        Dim pf = Dialogo(Of frmAddLottoPF)()
        UI(Sub() Assert.Equal(surgelato.ToString(), pf.txtIDLottoOrigine.Text))
        Conferma(pf, pf.btnConferma)
        Finito(r2)
        Finito(r)
        ChiudiLista()
        Dim prodotto = CInt(Valore("SELECT IDLottoOut FROM Lotto_Lotto WHERE IDLottoIN = @p0", surgelato))
        Assert.Equal(16955, CInt(Valore("SELECT CodArt FROM Lotto WHERE ID = @p0", prodotto)))
        Assert.Equal("5", Valore("SELECT TipoLavorazione FROM Lotto WHERE ID = @p0", prodotto))
    End Sub

#End Region

#Region "Data and helpers"

    ''' <summary>An article row, as the articles screen stores it (Categoria is the first digit of
    ''' SottoCategoria).</summary>
    Private Shared Sub Articolo(codice As Integer, gestionale As String, descrizione As String, codifica As String, sottoCategoria As String)
        Valore("INSERT INTO Articolo (Codice, CodiceGestionale, Descrizione, UnitaMisura, Codifica, Categoria, SottoCategoria, Prezzo) VALUES (@p0, @p1, @p2, 'KG', @p3, @p4, @p5, 1)",
               codice, gestionale, descrizione, codifica, sottoCategoria.Substring(0, 1), sottoCategoria)
    End Sub

    Private Shared Sub Fornitore(codice As Integer, gestionale As String, ragioneSociale As String)
        Valore("INSERT INTO Cliente (Codice, CodiceGestionale, RagioneSociale, Tipo) VALUES (@p0, @p1, @p2, 1)", codice, gestionale, ragioneSociale)
    End Sub

    ''' <summary>A raw-material lot entered on the btnMP screen: article by its code and Enter,
    ''' supplier from the picker, the supplier's lot number, quantity, DDT and expiry; returns its ID.</summary>
    Private Shared Function NuovoLottoMP(gestionale As String, fornitore As Integer, lottoFornitore As String, qta As String, ddt As String, Optional dataDDT As Date = Nothing) As Integer
        Premi("btnMP")
        Dim f = Attendi(Of frmAddLottoMP)()
        UI(Sub()
               If dataDDT <> Nothing Then f.dtaRifDataDDT.Value = dataDDT
               f.txtGestionale.Text = gestionale
               Tasto(f.txtGestionale, Keys.Enter)
           End Sub)
        Scegli(Of frmScegliCliente)(f.cmdScegliFornitore, Function(s) s.grdCliente, "Codice", fornitore, Function(s) s.btnOK)
        UI(Sub()
               f.txtRifLottoFornitore.Text = lottoFornitore
               f.txtQuantita.Text = qta
               f.txtRifDDT.Text = ddt
               f.dtaScadenza.Checked = True
               f.dtaScadenza.Value = Today.AddMonths(6)
           End Sub)
        Assert.Null(Clic(f.btnConferma))
        UI(Sub() f.Close())
        Return CInt(Valore("SELECT MAX(ID) FROM Lotto WHERE CodArt = (SELECT Codice FROM Articolo WHERE CodiceGestionale = @p0)", gestionale))
    End Function

    ''' <summary>Presses a button that opens a picker, makes current the row whose column holds
    ''' the value and confirms.</summary>
    Private Shared Sub Scegli(Of T As Form)(pulsante As Control, griglia As Func(Of T, Janus.Windows.GridEX.GridEX), colonna As String, valore As Object, ok As Func(Of T, Control))
        Dim r = Avvia(Sub() DirectCast(pulsante, Button).PerformClick())
        Dim s = Dialogo(Of T)()
        UI(Sub() VaiA(griglia(s), colonna, valore))
        Conferma(s, ok(s))
        Finito(r)
    End Sub

    ''' <summary>A recipe entered on the recipes screen: header, then each ingredient (code,
    ''' quantity per run) by its code and Enter; returns its ID.</summary>
    Private Shared Function NuovaRicetta(descrizione As String, tipologia As String, prodotto As String, resaPerGiro As String, giri As String, ingredienti As String()) As Integer
        Premi("btnRicette")
        Dim elenco = Attendi(Of frmRicette)()
        Dim r = Avvia(Sub() elenco.btnNuovo.PerformClick())
        Dim f = Dialogo(Of frmRicetta)()
        UI(Sub()
               f.txtRicetta.Text = descrizione
               f.cmbTipologia.SelectedValue = tipologia
               f.txtGestionale.Text = prodotto
               Tasto(f.txtGestionale, Keys.Enter)
               f.txtResaAttesa.Text = resaPerGiro
               f.txtGiriStandard.Text = giri
               f.txtDurataMesi.Text = "3"
           End Sub)
        For i = 0 To ingredienti.Length - 1 Step 2
            Dim codice = ingredienti(i), qta = ingredienti(i + 1)
            UI(Sub()
                   f.txtGestionaleDettaglio.Text = codice
                   Tasto(f.txtGestionaleDettaglio, Keys.Enter)
                   f.txtQuantitaDettaglio.Text = qta
               End Sub)
            ' The first ingredient asks to save the new recipe first.
            Clic(f.cmdAggiungiDettaglio)
        Next
        Conferma(f, f.cmdAnnulla)
        Finito(r)
        UI(Sub() elenco.Close())
        Return CInt(Valore("SELECT MAX(ID) FROM Ricetta WHERE Descrizione = @p0 AND (SELECT COUNT(*) FROM RicettaDettaglio d WHERE d.IDRicetta = Ricetta.ID) = @p1", descrizione, ingredienti.Length \ 2))
    End Function

    ''' <summary>A semi-finished lot from the lot list's Nuovo: the recipe from the picker, then
    ''' Conferma, which saves it and shows its ingredients; returns the screen, left open.</summary>
    Private Shared Function NuovoLottoDaRicetta(ricetta As Integer) As frmAddLotto
        Premi("btnLotti")
        Dim lista = Attendi(Of frmLotti)()
        modifica = Avvia(Sub() lista.btnNuovo.PerformClick())
        Dim f = Dialogo(Of frmAddLotto)()
        Scegli(Of frmScegliRicetta)(f.cmdScegliRicetta, Function(s) s.grdRicetta, "ID", ricetta, Function(s) s.btnOK)
        ' "Si vuole indicare i lotti di origine?" answered Yes.
        Dim r = Avvia(Sub() f.btnConferma.PerformClick())
        Assert.Contains("lotti di origine", Rispondi(DialogResult.Yes))
        Finito(r)
        Return f
    End Function

    ''' <summary>Links an origin lot to the lot of the screen as the user does: the ingredient's
    ''' row, then a double click on the lot and its quantity (Nothing keeps the one proposed);
    ''' returns the quantity proposed.</summary>
    Private Shared Function Associa(f As Form, ingrediente As Integer, lotto As Integer, qta As String) As String
        Dim trasformazioni = DirectCast(f.Controls.Find("grdTrasformazioni", True).Single(), Janus.Windows.GridEX.GridEX)
        Dim lotti = DirectCast(f.Controls.Find("grdLotto", True).Single(), Janus.Windows.GridEX.GridEX)
        UI(Sub()
               VaiA(trasformazioni, "IDArticolo", ingrediente)
               VaiA(lotti, "ID", lotto)
           End Sub)
        Dim r = Avvia(Sub() DoppioClic(lotti))
        Dim proposta = Quantita(qta)
        Finito(r)
        Return proposta
    End Function

    ''' <summary>Answers the quantity dialog (Nothing keeps the quantity proposed); returns the
    ''' quantity proposed.</summary>
    Private Shared Function Quantita(qta As String) As String
        Dim d = Dialogo(Of frmNuovaQta)()
        Dim proposta = UI(Function() d.txtQta.Text)
        If qta IsNot Nothing Then UI(Sub() d.txtQta.Text = qta)
        Conferma(d, d.btnOK)
        Return proposta
    End Function

    ''' <summary>The IDs of the lots a grid lists.</summary>
    Private Shared Function Righe(g As Janus.Windows.GridEX.GridEX) As List(Of Integer)
        Return UI(Function() g.GetRows().Select(Function(r) CInt(r.Cells("ID").Value)).ToList())
    End Function

    ''' <summary>In the open file dialog (Mono's), types the file's path as its name and presses Save.</summary>
    Private Shared Sub ScegliFile(percorso As String)
        Dim visto = False
        For i = 1 To 300
            Dim aperto = UI(Function()
                                Dim dialogo = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(x) x.GetType().Name = "DialogForm" AndAlso x.Visible)
                                If dialogo Is Nothing Then Return False
                                Const privato = BindingFlags.NonPublic Or BindingFlags.Instance
                                Dim scelta = dialogo.GetType().GetField("owner", privato).GetValue(dialogo)
                                DirectCast(GetType(FileDialog).GetField("fileNameComboBox", privato).GetValue(scelta), ComboBox).Text = percorso
                                DirectCast(GetType(FileDialog).GetField("openSaveButton", privato).GetValue(scelta), Button).PerformClick()
                                Return True
                            End Function)
            If visto AndAlso Not aperto Then Return
            visto = visto Or aperto
            Threading.Thread.Sleep(If(aperto, 500, 100))
        Next
        Throw New TimeoutException("nessuna finestra di scelta del file")
    End Sub

    ''' <summary>Waits for a modal dialog to be open.</summary>
    Private Shared Function Dialogo(Of T As Form)() As T
        Return Attendi(Of T)(Function(x) x.Modal)
    End Function

    ''' <summary>Presses a button that closes a dialog until it has closed: a press that comes while
    ''' the dialog is still being shown (before its modal loop runs) is lost under Mono.</summary>
    Private Shared Sub Conferma(f As Form, b As Control)
        For i = 1 To 30
            UI(Sub() DirectCast(b, Button).PerformClick())
            For j = 1 To 10
                If Not UI(Function() f.Visible) Then Return
                Threading.Thread.Sleep(100)
            Next
        Next
        Throw New TimeoutException("la finestra non si chiude: " & f.Name)
    End Sub

    ''' <summary>"Aggiungi altro ingrediente": the article from its picker, then its lot and the
    ''' quantity.</summary>
    Private Shared Sub AltroIngrediente(pulsante As Control, articolo As Integer, lotto As Integer, qta As String)
        Dim r = Avvia(Sub() DirectCast(pulsante, Button).PerformClick())
        Dim sa = Dialogo(Of frmScegliArticolo)()
        UI(Sub() VaiA(sa.grdArticolo, "Codice", articolo))
        Conferma(sa, sa.btnOK)
        Dim sl = Dialogo(Of frmScegliLotto)()
        UI(Sub() VaiA(sl.grdLotto, "ID", lotto))
        Conferma(sl, sl.btnOK)
        Quantita(qta)
        Finito(r)
    End Sub

    ''' <summary>Opens the lot list, selects the lot and presses Modifica; returns the screen it
    ''' opens (a modal dialog, so the list waits for it).</summary>
    Private Shared Function ApriDaLista(Of T As Form)(idLotto As Integer) As T
        Premi("btnLotti")
        Dim lista = Attendi(Of frmLotti)()
        UI(Sub() VaiA(lista.DataGridArticoli, "ID", idLotto))
        modifica = Avvia(Sub() lista.btnModifica.PerformClick())
        Return Dialogo(Of T)()
    End Function

    Private Shared modifica As IAsyncResult

    ''' <summary>Waits for the Modifica started by ApriDaLista to return and closes the list.</summary>
    Private Shared Sub ChiudiLista()
        Finito(modifica)
        UI(Sub() Global.Zalsarex.My.MyProject.Forms.frmLotti.Close())
    End Sub

    ''' <summary>Clicks a button and waits for what it runs; closes each message box it shows and
    ''' returns their texts (Nothing when none).</summary>
    Private Shared Function Clic(b As Control) As String
        Dim r = Avvia(Sub() DirectCast(b, Button).PerformClick())
        Dim testi As String = Nothing
        Do Until r.IsCompleted
            If MessaggioAperto() IsNot Nothing Then testi &= If(testi Is Nothing, "", "|") & ChiudiMessaggio()
            Threading.Thread.Sleep(50)
        Loop
        Finito(r)
        Return testi
    End Function

    ''' <summary>A key pressed in a control, as the keyboard raises it.</summary>
    Private Shared Sub Tasto(c As Control, tasto As Keys)
        Dim e As New KeyEventArgs(tasto)
        GetType(Control).GetMethod("OnKeyDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(c, {e})
        GetType(Control).GetMethod("OnKeyUp", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(c, {e})
    End Sub

    ''' <summary>A double click on a control (a grid row: make it current first). A check box gets
    ''' the mouse's messages as Mono's X11 driver hands them to it: a click, then a second press
    ''' that comes as WM_LBUTTONDBLCLK, and its release.</summary>
    Private Shared Sub DoppioClic(c As Control)
        If TypeOf c Is CheckBox Then
            Dim centro = New IntPtr((c.Height \ 2) << 16 Or (c.Width \ 2))
            ' WM_LBUTTONDOWN, WM_LBUTTONUP, WM_LBUTTONDBLCLK, WM_LBUTTONUP; MK_LBUTTON while it is down.
            For Each msg In {&H201, &H202, &H203, &H202}
                Dim m = Message.Create(c.Handle, msg, New IntPtr(If(msg = &H202, 0, 1)), centro)
                GetType(Control).GetMethod("WndProc", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(c, {m})
            Next
        Else
            GetType(Control).GetMethod("OnDoubleClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(c, {EventArgs.Empty})
        End If
    End Sub

    ''' <summary>Makes current the grid row whose column holds the value; a row in a closed group
    ''' is reached as the user does, opening the group with a click on its header.</summary>
    Private Shared Sub VaiA(g As Janus.Windows.GridEX.GridEX, colonna As String, valore As Object, Optional aperto As Boolean = False)
        Dim uguale = Function(riga As Janus.Windows.GridEX.GridEXRow) CStr(riga.Cells(colonna).Value) = CStr(valore)
        For i = 0 To g.RowCount - 1
            Dim riga = g.GetRow(i)
            If riga.RowType = Janus.Windows.GridEX.RowType.Record AndAlso uguale(riga) Then
                g.Row = i
                Return
            End If
        Next
        For i = 0 To If(aperto, -1, g.RowCount - 1)
            Dim riga = g.GetRow(i)
            If riga.RowType = Janus.Windows.GridEX.RowType.GroupHeader AndAlso riga.GetChildRecords().Any(uguale) Then
                g.Row = i
                Dim campo = Function(nome As String) g.GetType().GetField(nome, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(g)
                Dim indice = DirectCast(campo("display"), IList).IndexOf(riga)
                GetType(DataGridView).GetMethod("OnCellClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(campo("_dgv"), {New DataGridViewCellEventArgs(0, indice)})
                VaiA(g, colonna, valore, True)
                Return
            End If
        Next
        Throw New InvalidOperationException("nessuna riga con " & colonna & " = " & CStr(valore))
    End Sub

#End Region

End Class
