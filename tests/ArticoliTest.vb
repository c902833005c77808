Imports Zalsarex
Imports Janus.Windows.GridEX

''' <summary>
''' The articles and barcodes screens (btnArticoli, btnBarcode), their dialogs, their prints and
''' the article picker. Each test makes its own articles, with codes of its own.
''' </summary>
Public Class ArticoliTest

#Region "Jobs"
    ''' <summary>
    ''' Articles 7101 and 7102 are in categories 1 and 3. The list checks keep only codes 7101 to
    ''' 7102, because articles made by other tests can share the grid.
    ''' </summary>
    <Fact>
    Public Sub ElencoArticoli_CategorieFiltriENomi()
        Articolo(7101, "EL-MP", "Zucchero elenco", 1.5, "1", "11")
        Articolo(7102, "EL-PF", "Torta elenco", 9, "3", "31")
        Dim f = ApriArticoli()
        Try
            ' Drop-downs from Desvar show names, not codes.
            Assert.Equal("Merce", Testo(f.DataGridArticoli, "EL-MP", "TipoFiscale"))
            Assert.Equal("Materie prime", Testo(f.DataGridArticoli, "EL-MP", "Categoria"))
            Assert.Equal("Prodotti finiti di produzione", Testo(f.DataGridArticoli, "EL-PF", "Sottocategoria"))
            ' Only finished products, after the refresh.
            UI(Sub()
                   f.chkProdottiFiniti.PerformClick()
                   f.btnAggiorna.PerformClick()
               End Sub)
            Assert.Equal({7102}, Codici(f.DataGridArticoli).Where(Function(c) c > 7100 AndAlso c < 7103))
            UI(Sub()
                   f.chkProdottiFiniti.PerformClick()
                   f.btnAggiorna.PerformClick()
               End Sub)
            ' The code and description boxes filter the list.
            Invio(f.tsCodice, "EL-M")
            Assert.Equal({7101}, Codici(f.DataGridArticoli))
            Invio(f.tsDescrizione, "torta ELENCO")
            Assert.Equal({7102}, Codici(f.DataGridArticoli))
        Finally
            Chiudi(f)
        End Try
    End Sub

    ''' <summary>
    ''' The dialog proposes the new article's code in txtCodice, so the code is read before the
    ''' other boxes are filled. All later database checks use that code.
    ''' </summary>
    <Fact>
    Public Sub NuovoArticolo_ConListinoBase()
        Dim f = ApriArticoli()
        Try
            ' The click goes through Avvia because it opens frmAddArticolo and does not return
            ' until the dialog closes. Finito is called after the confirm so the test sees the
            ' click's end.
            Dim r = Avvia(Sub() f.btnNuovo.PerformClick())
            Dim d = Attendi(Of frmAddArticolo)()
            Dim codice = CInt(UI(Function() d.txtCodice.Text))
            UI(Sub()
                   d.txtCodiceGestionale.Text = "NU-1"
                   d.txtDescrizione.Text = "Crostata nuova"
                   d.txtPrezzo.Text = "4.75"
                   d.txtIVA.Text = "10"
                   d.txtUnitaMisura.Text = "PZ"
                   d.txtPeso.Text = "0.5"
                   d.txtPezziXCollo.Text = "6"
                   d.txtUnitaMisura2.Text = "CRT"
                   d.txtqtaXConf.Text = "6"
                   ' Choosing category 3 should reload cmbSottoCategoria with only that category's
                   ' rows. The assertion below reads those rows through their Codice field.
                   d.cmbCategoria.SelectedValue = "3"
               End Sub)
            ' The subcategories are those of the chosen category.
            Assert.Equal({"31", "32"}, UI(Function() d.cmbSottoCategoria.Items.Cast(Of DataRowView)().Select(Function(x) CStr(x("Codice"))).ToArray()))
            UI(Sub()
                   d.cmbSottoCategoria.SelectedValue = "32"
                   d.chkUsaListinoAggiuntivo.Checked = True
               End Sub)
            Clic(d.btnConferma)
            Finito(r)
            ' The expected string is description, category, subcategory, automatic-list flag and
            ' VAT joined by |. Ticking chkUsaListinoAggiuntivo must store 1 in
            ' UsaListinoAutomatico, and the typed 10 goes to IVA.
            Assert.Equal("Crostata nuova|3|32|1|10", Valore("SELECT CONCAT(Descrizione,'|',Categoria,'|',SottoCategoria,'|',UsaListinoAutomatico,'|',IVA) FROM Articolo WHERE Codice=@p0", codice))
            ' Listino code 0 is the base list. The new article's price must land in its first
            ' band.
            Assert.Equal(4.75D, CDec(Valore("SELECT Prezzo1 FROM Listino WHERE Codice=0 AND CodiceArticolo=@p0", codice)))
            Assert.Contains(codice, Codici(f.DataGridArticoli))
        Finally
            Chiudi(f)
        End Try
    End Sub

    <Fact>
    Public Sub ModificaArticolo_PrezzoNelListinoBaseEAutomatico()
        ' Two lists are set up: the base list at 2 and the automatic list at 1.8. The Listino
        ' helper inserts both with the second band at zero and switched off, so the expected 1.8
        ' and -1 must come from the edit.
        Articolo(7301, "MO-1", "Pane da modificare", 2, "3", "31", automatico:=1)
        Listino(0, 7301, 2)
        Listino(Automatico(), 7301, 1.8D)
        Dim f = ApriArticoli()
        Try
            Seleziona(f.DataGridArticoli, 7301)
            Dim r = Avvia(Sub() f.btnModifica.PerformClick())
            Dim d = Attendi(Of frmModificaArticolo)()
            Assert.Equal("Pane da modificare", UI(Function() d.txtDescrizione.Text))
            UI(Sub() d.txtPrezzo.Text = "2.40")
            Clic(d.btnConferma)
            Finito(r)
            Assert.Equal(2.4D, CDec(Valore("SELECT Prezzo FROM Articolo WHERE Codice=7301")))
            ' The base list takes the new price; its second band, the automatic list's price.
            Assert.Equal("2.4000|1.8000|-1", Valore("SELECT CONCAT(Prezzo1,'|',Prezzo2,'|',AttivaFascia2) FROM Listino WHERE Codice=0 AND CodiceArticolo=7301"))
        Finally
            Chiudi(f)
        End Try
    End Sub

    <Fact>
    Public Sub CancellaArticolo()
        Articolo(7401, "CA-1", "Articolo da cancellare", 1, "1", "11")
        Dim f = ApriArticoli()
        Try
            Seleziona(f.DataGridArticoli, 7401)
            Dim r = Avvia(Sub() f.btnCancella.PerformClick())
            ' Rispondi answers the confirmation with Yes and returns its text. The text is
            ' compared so that the test answers this question and no other.
            Assert.Equal("Vuoi davvero eliminare l'articolo?", Rispondi(DialogResult.Yes))
            Finito(r)
            ' COUNT(*) comes back as a Long, hence 0L rather than 0.
            Assert.Equal(0L, Valore("SELECT COUNT(*) FROM Articolo WHERE Codice=7401"))
            Assert.DoesNotContain(7401, Codici(f.DataGridArticoli))
        Finally
            Chiudi(f)
        End Try
    End Sub

    <Fact>
    Public Sub StampaArticoli()
        Articolo(7501, "ST-AR", "Articolo in stampa", 3.3D, "2", "21")
        Dim f = ApriArticoli()
        Try
            ' The print menu item opens a Stampa screen. The outer Finally closes the articles
            ' screen, and the inner Finally closes the report screen.
            Dim rs = Avvia(Sub() f.TTStampaArticoli.PerformClick())
            Dim s = Attendi(Of Stampa)()
            Finito(rs)
            Try
                ' Each report row is its CodiceGestionale and Descrizione columns joined by |.
                Assert.Contains("ST-AR|Articolo in stampa", RigheStampa(s, "CodiceGestionale", "Descrizione"))
            Finally
                Chiudi(s)
            End Try
        Finally
            Chiudi(f)
        End Try
    End Sub

    <Fact>
    Public Sub ElencoBarcode_Filtri()
        Articolo(7601, "EB-1", "Biscotti elenco", 1, "3", "31")
        Articolo(7602, "EB-2", "Grissini elenco", 1, "3", "31")
        BarCode(7601, "7601000000001", 7601)
        BarCode(7602, "7602000000002", 7602)
        Dim f = ApriBarCodes()
        Try
            Assert.Contains("7601000000001|Biscotti elenco", RigheBarCode(f))
            ' The typed text is only the first seven digits of the barcode. Exactly one row must
            ' remain, so a partial barcode is expected to filter.
            Invio(f.tsBarCode, "7602000")
            Assert.Equal({"7602000000002|Grissini elenco"}, RigheBarCode(f))
            Invio(f.tsDescrizioneArticolo, "biscotti ELENCO")
            Assert.Equal({"7601000000001|Biscotti elenco"}, RigheBarCode(f))
        Finally
            Chiudi(f)
        End Try
    End Sub

    <Fact>
    Public Sub NuovoBarCode_ArticoloDalCodiceGestionale()
        Articolo(7701, "NB-1", "Articolo del barcode", 1, "3", "31")
        Dim f = ApriBarCodes()
        Try
            Dim r = Avvia(Sub() f.btnNuovo.PerformClick())
            Dim d = Attendi(Of frmAddBarCode)()
            ' Typing the management code and pressing Enter should select article 7701 in
            ' cmbArticoli without the user touching the drop-down.
            Invio(d.txtGestionale, "NB-1")
            Assert.Equal(7701, UI(Function() d.cmbArticoli.SelectedValue))
            UI(Sub() d.txtBarCode.Text = "7701000000001")
            Clic(d.btnConferma)
            Finito(r)
            ' Valore is given no parameters here, and the barcode literal sits in the SQL text.
            Assert.Equal(7701, Valore("SELECT CodiceArticolo FROM Barcode WHERE Barcode='7701000000001'"))
            Assert.Contains("7701000000001|Articolo del barcode", RigheBarCode(f))
        Finally
            Chiudi(f)
        End Try
    End Sub

    <Fact>
    Public Sub ModificaBarCode_NuovoCodiceEArticolo()
        Articolo(7801, "MB-1", "Primo articolo", 1, "3", "31")
        Articolo(7802, "MB-2", "Secondo articolo", 1, "3", "31")
        BarCode(7801, "7801000000001", 7801)
        Dim f = ApriBarCodes()
        Try
            ' DataGridBarCodes is a DataGridView, not a GridEX, so the row is chosen by setting
            ' CurrentCell instead of through Seleziona.
            UI(Sub() f.DataGridBarCodes.CurrentCell = f.DataGridBarCodes.Rows.Cast(Of DataGridViewRow)().First(Function(x) CStr(x.Cells("Barcode").Value) = "7801000000001").Cells("Barcode"))
            Dim r = Avvia(Sub() f.btnModifica.PerformClick())
            Dim d = Attendi(Of frmModificaBarCode)()
            Assert.Equal("7801000000001", UI(Function() d.txtBarCode.Text))
            Assert.Equal(7801, UI(Function() d.cmbArticoli.SelectedValue))
            Invio(d.txtGestionale, "MB-2")
            UI(Sub() d.txtBarCode.Text = "7802000000009")
            Clic(d.btnConferma)
            Finito(r)
            ' The record keeps its Codice 7801 while both its barcode and its article change to
            ' the second article, 7802.
            Assert.Equal("7802000000009|7802", Valore("SELECT CONCAT(Barcode,'|',CodiceArticolo) FROM Barcode WHERE Codice=7801"))
            Assert.Contains("7802000000009|Secondo articolo", RigheBarCode(f))
            ' Only the article changes: the record's own barcode is no duplicate.
            UI(Sub() f.DataGridBarCodes.CurrentCell = f.DataGridBarCodes.Rows.Cast(Of DataGridViewRow)().First(Function(x) CStr(x.Cells("Barcode").Value) = "7802000000009").Cells("Barcode"))
            r = Avvia(Sub() f.btnModifica.PerformClick())
            d = Attendi(Of frmModificaBarCode)()
            Invio(d.txtGestionale, "MB-1")
            Clic(d.btnConferma)
            Finito(r)
            ' The second edit keeps the barcode and moves it back to article 7801. Clic would fail
            ' the test if the dialog objected with a message.
            Assert.Equal("7802000000009|7801", Valore("SELECT CONCAT(Barcode,'|',CodiceArticolo) FROM Barcode WHERE Codice=7801"))
        Finally
            Chiudi(f)
        End Try
    End Sub

    <Fact>
    Public Sub CancellaBarCode_EStampa()
        Articolo(7901, "CB-1", "Articolo stampa barcode", 1, "3", "31")
        BarCode(7901, "7901000000001", 7901)
        ' Both barcodes belong to article 7901. After the first is deleted, the print must still
        ' list the second one.
        BarCode(7902, "7902000000002", 7901)
        Dim f = ApriBarCodes()
        Try
            UI(Sub() f.DataGridBarCodes.CurrentCell = f.DataGridBarCodes.Rows.Cast(Of DataGridViewRow)().First(Function(x) CStr(x.Cells("Barcode").Value) = "7901000000001").Cells("Barcode"))
            Dim r = Avvia(Sub() f.btnCancella.PerformClick())
            Assert.Equal("Vuoi davvero eliminare il BarCode?", Rispondi(DialogResult.Yes))
            Finito(r)
            Assert.Equal(0L, Valore("SELECT COUNT(*) FROM Barcode WHERE Codice=7901"))
            ' The barcode print is taken after the delete, so it must reflect the database without
            ' the deleted row.
            Dim rs = Avvia(Sub() f.TTStampaBC.PerformClick())
            Dim s = Attendi(Of Stampa)()
            Finito(rs)
            Try
                Dim righe = RigheStampa(s, "CodiceGestionale", "Descrizione", "Barcode")
                Assert.Contains("CB-1|Articolo stampa barcode|7902000000002", righe)
                Assert.DoesNotContain("CB-1|Articolo stampa barcode|7901000000001", righe)
            Finally
                Chiudi(s)
            End Try
        Finally
            Chiudi(f)
        End Try
    End Sub

    <Fact>
    Public Sub ScegliArticolo_DaDocumentiCorrelati()
        Articolo(8001, "SA-1", "Articolo da scegliere", 1, "1", "11")
        Premi("btnDocumentiCorrelati")
        Dim f = Attendi(Of frmSituazioneLotto)()
        Try
            For volta = 1 To 2
                ' A second opening, and the refresh, add the grid's drop-downs again.
                Dim r = Avvia(Sub() f.cmdScegliArticoloLottoOrigine.PerformClick())
                Dim p = Attendi(Of frmScegliArticolo)()
                ' The click on Button1 runs the picker's refresh. No message box may be open after
                ' it, on either pass of the loop.
                UI(Sub() p.Button1.PerformClick())
                Assert.Null(MessaggioAperto())
                Seleziona(p.grdArticolo, 8001)
                UI(Sub() p.btnOK.PerformClick())
                Finito(r)
            Next
            ' The picked article fills three boxes on frmSituazioneLotto: its code, its management
            ' code and its description.
            Assert.Equal("8001|SA-1|Articolo da scegliere", UI(Function() f.txtIDArticoloLottoOrigine.Text & "|" & f.txtArticoloLottoOrigine.Text & "|" & f.txtDescrizioneArticoloLottoOrigine.Text))
        Finally
            Chiudi(f)
        End Try
    End Sub
#End Region

#Region "Rules and refusals"
    <Fact>
    Public Sub ModificaArticolo_SenzaListinoAutomatico_AzzeraLaSecondaFascia()
        Articolo(7311, "MO-2", "Pane senza automatico", 2, "3", "31", automatico:=1)
        Listino(0, 7311, 2)
        Listino(Automatico(), 7311, 1.8D)
        ' This UPDATE makes the base list look as if it had been saved with the automatic list
        ' active: second band 1.8 and switched on. Unchecking the box should then clear the band.
        Valore("UPDATE Listino SET Prezzo2=1.8, AttivaFascia2=-1 WHERE Codice=0 AND CodiceArticolo=7311")
        Dim f = ApriArticoli()
        Try
            Seleziona(f.DataGridArticoli, 7311)
            Dim r = Avvia(Sub() f.btnModifica.PerformClick())
            Dim d = Attendi(Of frmModificaArticolo)()
            Assert.True(UI(Function() d.chkUsaListinoAggiuntivo.Checked))
            UI(Sub() d.chkUsaListinoAggiuntivo.Checked = False)
            Clic(d.btnConferma)
            Finito(r)
            ' Prezzo1 keeps the article's 2, while Prezzo2 and AttivaFascia2 are set back to zero.
            Assert.Equal("2.0000|0.0000|0", Valore("SELECT CONCAT(Prezzo1,'|',Prezzo2,'|',AttivaFascia2) FROM Listino WHERE Codice=0 AND CodiceArticolo=7311"))
        Finally
            Chiudi(f)
        End Try
    End Sub

    <Fact>
    Public Sub CancellaArticolo_RifiutataConOrdiniODocumenti()
        Articolo(7411, "CA-O", "In un ordine", 1, "3", "31")
        Articolo(7412, "CA-D", "In un documento", 1, "3", "31")
        ' Article 7411 gets an order line and 7412 a document line. Each row is inserted
        ' positionally, so these VALUES lists follow the tables' column order.
        Valore("INSERT INTO HeaderOrdine (Codice, Data) VALUES (7411, NOW())")
        Valore("INSERT INTO MovimentoOrdine VALUES (7411, 7411, 7411, 2, 0, 1)")
        Valore("INSERT INTO HeaderDocumento (Codice, TipoDocumento, Data) VALUES (7412, 'BL', NOW())")
        Valore("INSERT INTO MovimentoDocumento VALUES (7412, 7412, 7412, 2, 2, 1, 0, 0, '')")
        Dim f = ApriArticoli()
        Try
            ' Each case selects one article and expects the refusal message, closed with
            ' ChiudiMessaggio. The article must still be there afterwards.
            For Each caso In {New With {.Codice = 7411, .Testo = "L'articolo ha ordini associati, non si può cancellare"},
                              New With {.Codice = 7412, .Testo = "L'articolo ha documenti associati, non si può cancellare"}}
                Seleziona(f.DataGridArticoli, caso.Codice)
                Dim r = Avvia(Sub() f.btnCancella.PerformClick())
                Assert.Equal(caso.Testo, ChiudiMessaggio())
                Finito(r)
                Assert.Equal(1L, Valore("SELECT COUNT(*) FROM Articolo WHERE Codice=@p0", caso.Codice))
            Next
        Finally
            Chiudi(f)
        End Try
    End Sub

    <Fact>
    Public Sub NuovoBarCode_Rifiutato()
        Articolo(7711, "NB-2", "Articolo col barcode", 1, "3", "31")
        BarCode(7711, "7711000000001", 7711)
        Dim f = ApriBarCodes()
        Try
            Dim r = Avvia(Sub() f.btnNuovo.PerformClick())
            Dim d = Attendi(Of frmAddBarCode)()
            ' No article chosen.
            Dim conferma = Avvia(Sub()
                                     d.txtBarCode.Text = "7711000000099"
                                     d.btnConferma.PerformClick()
                                 End Sub)
            Assert.Equal("Devi selezionare un articolo!", ChiudiMessaggio())
            Finito(conferma)
            ' A barcode already assigned.
            Invio(d.txtGestionale, "NB-2")
            conferma = Avvia(Sub()
                                     d.txtBarCode.Text = "7711000000001"
                                     d.btnConferma.PerformClick()
                                 End Sub)
            Assert.Equal("Il codice a barre è già assegnato !", ChiudiMessaggio())
            Finito(conferma)
            ' Neither refused confirm may write a row. The barcode already in use keeps its single
            ' record and the new one is absent.
            Assert.Equal(1L, Valore("SELECT COUNT(*) FROM Barcode WHERE Barcode='7711000000001'"))
            Assert.Equal(0L, Valore("SELECT COUNT(*) FROM Barcode WHERE Barcode='7711000000099'"))
            ' btnAnnulla closes the dialog so that the click started in r can end.
            UI(Sub() d.btnAnnulla.PerformClick())
            Finito(r)
        Finally
            Chiudi(f)
        End Try
    End Sub

    <Fact>
    Public Sub ScegliArticolo_OgniAvviaElencaLeSueCategorie()
        Articolo(8101, "SC-MP", "Scelta materia prima", 1, "1", "11")
        Articolo(8102, "SC-SL", "Scelta semilavorato", 1, "2", "21")
        Articolo(8103, "SC-PF", "Scelta prodotto finito", 1, "3", "31")
        Dim casi As New List(Of Tuple(Of Action(Of frmScegliArticolo), Integer()))
        ' Each case calls one avvia overload and gives the article codes the picker should list,
        ' in grid order, since Assert.Equal compares order.
        casi.Add(Tuple.Create(Of Action(Of frmScegliArticolo), Integer())(Sub(p) p.avvia(frmScegliArticolo.TipoVisualizzazioneGrigliaArticolo.Altro), {8101, 8103, 8102}))
        casi.Add(Tuple.Create(Of Action(Of frmScegliArticolo), Integer())(Sub(p) p.avvia(3, frmScegliArticolo.TipoVisualizzazioneGrigliaArticolo.Essenziali), {8103}))
        casi.Add(Tuple.Create(Of Action(Of frmScegliArticolo), Integer())(Sub(p) p.avvia(2, 1, frmScegliArticolo.TipoVisualizzazioneGrigliaArticolo.Altro), {8101, 8102}))
        casi.Add(Tuple.Create(Of Action(Of frmScegliArticolo), Integer())(Sub(p) p.avvia(False, True, False, True, False, frmScegliArticolo.TipoVisualizzazioneGrigliaArticolo.MateriePrime), {8102}))
        For Each caso In casi
            ' The picker is built on the UI thread. Attendi with a predicate then waits for this
            ' instance rather than any frmScegliArticolo.
            Dim p = UI(Function() New frmScegliArticolo())
            Dim r = Avvia(Sub() caso.Item1.Invoke(p))
            Attendi(Of frmScegliArticolo)(Function(x) x Is p)
            Assert.Null(MessaggioAperto())
            Assert.Equal(caso.Item2, Codici(p.grdArticolo).Where(Function(c) c > 8100 AndAlso c < 8104))
            ' The last expected code is chosen. After OK, the picker's CodiceArticolo must return
            ' it.
            Dim scelto = caso.Item2.Last()
            Seleziona(p.grdArticolo, scelto)
            UI(Sub() p.btnOK.PerformClick())
            Finito(r)
            Assert.Equal(scelto, UI(Function() p.CodiceArticolo))
            UI(Sub() p.Dispose())
        Next
    End Sub
#End Region

#Region "Helpers"
    ''' <summary>An article row as the program stores it (Desvar codes: fiscal type 1, coding 1).</summary>
    Private Shared Sub Articolo(codice As Integer, gestionale As String, descrizione As String, prezzo As Decimal, categoria As String, sottocategoria As String, Optional automatico As Integer = 0)
        ' The parameters @p0 to @p6 take the arguments in order. Units, VAT 4, fiscal type and
        ' coding '1', and frozen 1 are fixed for every test article.
        Valore("INSERT INTO Articolo (Codice, CodiceGestionale, Descrizione, Note, Ubicazione, Prezzo, UnitaMisura, Peso, IVA, PezziXCollo, UnitaMisura2, QtaXConf, QtaMinima, TipoFiscale, Codifica, Categoria, SottoCategoria, Export, Surgelato, Volume, UsaListinoAutomatico) " &
               "VALUES (@p0, @p1, @p2, '', '', @p3, 'KG', 1, 4, 1, 'KG', 1, 0, '1', '1', @p4, @p5, 0, 1, 0, @p6)",
               codice, gestionale, descrizione, prezzo, categoria, sottocategoria, automatico)
    End Sub

    Private Shared Sub Listino(lista As Integer, articolo As Integer, prezzo As Decimal)
        ' The second band is inserted at zero and switched off (AttivaFascia2 0), and DataMod is
        ' set to the insert time.
        Valore("INSERT INTO Listino (Codice, CodiceArticolo, Prezzo1, Perc1, Magg1, Prezzo2, Perc2, Magg2, Note, DataMod, AttivaFascia2) VALUES (@p0, @p1, @p2, 0, 0, 0, 0, 0, '', NOW(), 0)", lista, articolo, prezzo)
    End Sub

    Private Shared Sub BarCode(codice As Integer, barcode As String, articolo As Integer)
        Valore("INSERT INTO Barcode (Codice, Barcode, CodiceArticolo) VALUES (@p0, @p1, @p2)", codice, barcode, articolo)
    End Sub

    Private Shared Function Automatico() As Integer
        ' The code of the automatic list is read from the program's settings on the UI thread.
        ' Tests use it as the Listino code of that list.
        Return CInt(UI(Function() Global.Zalsarex.My.MySettings.Default.CodiceListinoAutomatico))
    End Function

    Private Shared Function ApriArticoli() As frmArticoli
        Premi("btnArticoli")
        Return Attendi(Of frmArticoli)()
    End Function

    Private Shared Function ApriBarCodes() As frmBarCodes
        Premi("btnBarcode")
        Return Attendi(Of frmBarCodes)()
    End Function

    ''' <summary>Closes a screen, and first whatever a failed test left open over it (dialogs, messages).</summary>
    Private Shared Sub Chiudi(f As Form)
        UI(Sub()
               ' Application.OpenForms lists forms in opening order, so Reverse closes the most
               ' recently opened modal form first, before the screen itself.
               For Each d In Application.OpenForms.Cast(Of Form)().Where(Function(x) x.Modal).Reverse().ToList()
                   d.Close()
               Next
           End Sub)
        UI(Sub() f.Close())
    End Sub

    ''' <summary>Clicks a button whose handler may open a message box: one that opens fails the test.</summary>
    Private Shared Sub Clic(b As Button)
        Dim r = Avvia(Sub() b.PerformClick())
        ' The loop makes up to 300 checks 100 ms apart, about 30 seconds, then times out with the
        ' button's name. If a message shows up, it is closed, the dialog is closed so the click
        ' can return, and the test fails with the message text.
        For i = 1 To 300
            If r.IsCompleted Then Finito(r) : Return
            Dim m = MessaggioAperto()
            If m IsNot Nothing Then
                ChiudiMessaggio()
                UI(Sub() b.FindForm().Close())
                Throw New Xunit.Sdk.XunitException("messaggio inatteso: " & m)
            End If
            Threading.Thread.Sleep(100)
        Next
        Throw New TimeoutException(b.Name)
    End Sub

    ''' <summary>Types a text in a box and presses Enter, as the user does.</summary>
    Private Shared Sub Invio(box As Object, testo As String)
        UI(Sub()
               ' A ToolStripTextBox is unwrapped to its inner TextBox. Any other object is
               ' expected to be a TextBox, and a different type throws an invalid cast.
               Dim tb As TextBox = If(TypeOf box Is ToolStripTextBox, DirectCast(box, ToolStripTextBox).TextBox, DirectCast(box, TextBox))
               ' A box that is hidden or narrower than 20 pixels fails the test, since a user
               ' could not type in it.
               If Not tb.Visible OrElse tb.Width < 20 Then Throw New Xunit.Sdk.XunitException(CType(box, Object).Name & ": la casella non si vede")
               tb.Focus()
               tb.Text = testo
               ' The key handlers are protected members of Control, so they are reached by
               ' reflection. Down, press and up are raised in order so that a handler on any of
               ' the three events sees Enter.
               Dim tipo = GetType(Control), flag = Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance
               tipo.GetMethod("OnKeyDown", flag).Invoke(tb, {New KeyEventArgs(Keys.Enter)})
               tipo.GetMethod("OnKeyPress", flag).Invoke(tb, {New KeyPressEventArgs(ChrW(13))})
               tipo.GetMethod("OnKeyUp", flag).Invoke(tb, {New KeyEventArgs(Keys.Enter)})
           End Sub)
    End Sub

    ''' <summary>The article codes of the records a grid shows.</summary>
    Private Shared Function Codici(g As GridEX) As Integer()
        ' Codes come back in the grid's row order, so tests that compare with Assert.Equal check
        ' the order too.
        Return UI(Function() g.GetRows().Select(Function(x) CInt(x.Cells("Codice").Value)).ToArray())
    End Function

    ''' <summary>Makes the record of an article the grid's current row, as a click on it does.</summary>
    Private Shared Sub Seleziona(g As GridEX, codice As Integer)
        ' If no row has the code, FindIndex gives -1 and Row is set to -1.
        UI(Sub() g.Row = Array.FindIndex(g.GetRows(), Function(x) CInt(x.Cells("Codice").Value) = codice))
    End Sub

    ''' <summary>The text a grid shows in a column for the article with the given management code.</summary>
    Private Shared Function Testo(g As GridEX, gestionale As String, colonna As String) As String
        Return UI(Function()
                      ' The value is read from the DataGridView inside the grid control, with
                      ' columns found by header text. First throws when the column or the article
                      ' is missing, which fails the test.
                      Dim v = g.Controls.OfType(Of DataGridView)().First()
                      Dim c = v.Columns.Cast(Of DataGridViewColumn)().First(Function(x) x.HeaderText = colonna).Index
                      Dim k = v.Columns.Cast(Of DataGridViewColumn)().First(Function(x) x.HeaderText = "CodiceGestionale").Index
                      Return CStr(v.Rows.Cast(Of DataGridViewRow)().First(Function(x) CStr(x.Cells(k).Value) = gestionale).Cells(c).Value)
                  End Function)
    End Function

    ''' <summary>Barcode|description of the rows the barcode grid shows.</summary>
    Private Shared Function RigheBarCode(f As frmBarCodes) As String()
        Return UI(Function() f.DataGridBarCodes.Rows.Cast(Of DataGridViewRow)().Select(Function(x) CStr(x.Cells("Barcode").Value) & "|" & CStr(x.Cells("Descrizione").Value)).ToArray())
    End Function

    ''' <summary>The rows the report viewer shows: the given columns joined by |.</summary>
    Private Shared Function RigheStampa(s As Stampa, ParamArray colonne() As String) As String()
        Return UI(Function()
                      ' Rows are read from the DataGridView inside the report viewer.
                      ' Convert.ToString turns DBNull into an empty string, so an empty cell still
                      ' yields its | separator.
                      Dim v = s.CrystalReportViewer1.Controls.OfType(Of DataGridView)().First()
                      Return v.Rows.Cast(Of DataGridViewRow)().Select(Function(x) String.Join("|", colonne.Select(Function(c) Convert.ToString(x.Cells(c).Value)))).ToArray()
                  End Function)
    End Function
#End Region
End Class
