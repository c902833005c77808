Imports System.IO
Imports Zalsarex

''' <summary>
''' The stock screens: the ledger (frmMain's button "Magazzino", frmMovimenti) with its add, modify,
''' delete and export, and the stock per article (button "Giacenze", frmGiacenza). Each test makes
''' its articles, lots and documents with codes of its own, and closes the screen it opened.
''' </summary>
Public Class MagazzinoTest

#Region "Jobs"
    <Fact>
    Public Sub RegistroDallaDataConTotaliEFiltro()
        Dim art = RigaArticolo("MG-R")
        Dim lotto = RigaLotto("LR01", art)
        CaricoInizialeDelLotto(lotto, "LR01", art, 10)
        ' Two hundred days back lies outside the default window of the date filter, so this unload
        ' only shows once the date is unchecked.
        Dim vecchio = RigaMovimento(art, 3, "S", Today.AddDays(-200))
        ' RigaDocumento returns the header code, which the test does not need here. The BL line
        ' must still show in the ledger with a negative quantity.
        Dim bolla = RigaDocumento("BL", art, 2)
        ' The ledger opens with the date filter set, so the first assertion sees only the recent
        ' rows.
        Dim f = ApriMagazzino()
        Try
            ' From 90 days back: the lot's load and the delivery note's line, with their signs.
            Assert.Equal({"BL|-2|", "C|10|LR01"}, Righe(f, "MG-R"))
            ' With no date, the older unload too.
            UI(Sub()
                   ' With the date unchecked, the refresh loads every movement of the article,
                   ' whatever its date.
                   f.dtaDallaData.Checked = False
                   f.btnAggiorna.PerformClick()
               End Sub)
            Assert.Equal({"BL|-2|", "C|10|LR01", "S|-3|"}, Righe(f, "MG-R"))
            ' The filter editor keeps this article's rows; the totals row counts and sums them.
            Filtra(f, "CodiceGestionale", "uguale a", "MG-R")
            ' GetRows after filtering counts only the data rows that match the filter, not the
            ' totals row.
            Assert.Equal(3, UI(Function() f.grdMovimenti.GetRows().Length))
            ' Count and sum come from the three rows 10, -2 and -3. Three rows give 3, and 10 - 2
            ' - 3 gives 5.
            Assert.Equal("3|5", Totali(f))
        Finally
            Chiudi(f)
        End Try
    End Sub

    <Fact>
    Public Sub NuovoCaricoManualeConArticoloELotto()
        Dim art = RigaArticolo("MG-N")
        Dim lotto = RigaLotto("LN01", art)
        ' The lot's own load (frmAddLottoPF) leaves its note and transformation in the shared command.
        CaricoInizialeDelLotto(lotto, "LN01", art, 10)
        Dim f = ApriMagazzino()
        Try
            ' The press opens a modal dialog, so it is started through Avvia and closed off with
            ' Finito only after the dialog has been handled.
            Dim r = Avvia(Sub() f.btnNuovo.PerformClick())
            Dim d = Attendi(Of frmAddMovimento)()
            Invio(d.txtGestionale, "MG-N")
            ' Pressing Enter on the management code has to resolve the article combo to the
            ' article's numeric code.
            Assert.Equal(art, UI(Function() CInt(d.cmbArticolo.SelectedValue)))
            ' The text uses a dot, but the grid assertion below expects "2,5". The database keeps
            ' 2.5, and the grid formats it with the current culture.
            UI(Sub() d.txtQuantita.Text = "2.5")
            Dim rl = Avvia(Sub() d.cmdCercaLotto.PerformClick())
            Dim l = Attendi(Of frmScegliLotto)()
            Seleziona(l.grdLotto, "Lotto", "LN01")
            UI(Sub() l.btnOK.PerformClick())
            ' The lot picker is nested inside the movement dialog, so its own press is waited out
            ' before confirming the outer dialog.
            Finito(rl)
            UI(Sub() d.btnConferma.PerformClick())
            Finito(r)
            ' The dialog has closed, but its text box still holds the code given to the new
            ' movement.
            Dim codice = UI(Function() CInt(d.txtCodice.Text))
            ' COALESCE turns NULL into "-". So "-|-" at the end proves the new movement took
            ' neither the lot note nor the transformation left by the lot's initial load.
            Assert.Equal(art & "|2.5|C|" & lotto & "|-|-", Valore(
                "SELECT CONCAT(CodiceArticolo,'|',Quantita,'|',Stato,'|',IDLotto,'|',COALESCE(NoteLotto,'-'),'|',COALESCE(IDTrasformazione,'-')) FROM Movimenti WHERE Codice=@p0", codice))
            Assert.Contains("C|2,5|LN01", Righe(f, "MG-N"))
        Finally
            Chiudi(f)
        End Try
    End Sub

    <Fact>
    Public Sub ModificaMovimentoManuale()
        Dim prima = RigaArticolo("MG-M1")
        Dim dopo = RigaArticolo("MG-M2")
        Dim codice = RigaMovimento(prima, 4, "C", Today)
        Dim f = ApriMagazzino()
        Try
            ' Both Codice and Stato are matched because the grid mixes Movimenti rows with
            ' document lines. A code alone could match a row from each source.
            SelezionaMovimento(f, codice, "C")
            Dim r = Avvia(Sub() f.btnModifica.PerformClick())
            Dim d = Attendi(Of frmModificaMovimento)()
            ' The dialog must open filled with the stored values: quantity 4, state C and the
            ' first article.
            Assert.Equal("4|C|" & prima, UI(Function() d.txtQuantita.Text & "|" & CStr(d.cmbStato.SelectedValue) & "|" & CStr(d.cmbArticolo.SelectedValue)))
            ' Entering a different management code moves the movement to the second article before
            ' the other fields change.
            Invio(d.txtGestionale, "MG-M2")
            UI(Sub()
                   d.txtQuantita.Text = "7"
                   d.cmbStato.SelectedValue = "S"
                   d.btnConferma.PerformClick()
               End Sub)
            Finito(r)
            ' Stato is trimmed here, as in Righe and SelezionaMovimento, so a padded stored value
            ' still compares equal.
            Assert.Equal(dopo & "|7|S", Valore("SELECT CONCAT(CodiceArticolo,'|',Quantita,'|',TRIM(Stato)) FROM Movimenti WHERE Codice=@p0", codice))
            ' The movement now belongs to MG-M2 as an unload, so the grid shows -7.
            Assert.Equal({"S|-7|"}, Righe(f, "MG-M2"))
        Finally
            Chiudi(f)
        End Try
    End Sub

    <Fact>
    Public Sub CancellaMovimentoManuale()
        Dim art = RigaArticolo("MG-C")
        Dim codice = RigaMovimento(art, 6, "S", Today)
        Dim f = ApriMagazzino()
        Try
            SelezionaMovimento(f, codice, "S")
            Dim r = Avvia(Sub() f.btnCancella.PerformClick())
            ' Rispondi answers the confirmation with Yes and returns its text, so both the prompt
            ' and the deletion are checked.
            Assert.Equal("Vuoi davvero eliminare il movimento?", Rispondi(DialogResult.Yes))
            Finito(r)
            Assert.Equal(0L, CLng(Valore("SELECT COUNT(*) FROM Movimenti WHERE Codice=@p0", codice)))
            ' After deletion the ledger holds no rows for this article, so the screen has
            ' reloaded.
            Assert.Empty(Righe(f, "MG-C"))
        Finally
            Chiudi(f)
        End Try
    End Sub

    <Fact>
    Public Sub EsportaRegistroInUnFoglio()
        Dim art = RigaArticolo("MG-E")
        RigaMovimento(art, 12, "C", Today)
        ' A GUID in the file name keeps parallel or repeated runs from overwriting each other's
        ' export.
        Dim file = Path.Combine(Path.GetTempPath(), "MagazzinoTest-" & Guid.NewGuid().ToString("N") & ".xls")
        Dim f = ApriMagazzino()
        Try
            Dim r = Avvia(Sub() f.btnEsporta.PerformClick())
            ' ScegliFile answers the save dialog that the export press opened with the temporary
            ' path.
            ScegliFile(file)
            Assert.Equal("Esportazione completata", ChiudiMessaggio())
            Finito(r)
            Dim testo = IO.File.ReadAllText(file)
            ' The export is an XML spreadsheet with typed cells. The code is checked as a String
            ' cell and the quantity 12 as a Number cell.
            Assert.Contains("<Data ss:Type=""String"">MG-E</Data>", testo)
            Assert.Contains("<Data ss:Type=""Number"">12</Data>", testo)
        Finally
            Chiudi(f)
            ' The file is deleted in Finally so it is removed even when an assertion fails. This
            ' runs after the form is closed.
            IO.File.Delete(file)
        End Try
    End Sub

    <Fact>
    Public Sub GiacenzaPerArticoloConCategoriaEAggiorna()
        Dim art = RigaArticolo("MG-G")
        RigaMovimento(art, 10, "C", Today)
        RigaDocumento("BL", art, 4)
        RigaDocumento("RS", art, 1)
        Premi("btnGiacenze")
        ' The filter on MdiParent waits for the stock screen shown inside the main window, not for
        ' any other instance.
        Dim g = Attendi(Of frmGiacenza)(Function(x) x.MdiParent IsNot Nothing)
        Try
            ' The asserted 7,00 is 10 - 4 + 1. The BL line lowers the stock and the RS line of 1
            ' raises it.
            Assert.Equal("7,00", TestoCella(g.grdGiacenza, "CodiceGestionale", "MG-G", "Giacenza"))
            ' The category is shown by its description (the Desvar drop-down).
            Assert.Equal("Prodotti finiti", TestoCella(g.grdGiacenza, "CodiceGestionale", "MG-G", "Categoria"))
            ' This unload is written after the screen loaded, so only the refresh button can make
            ' it appear.
            RigaMovimento(art, 2, "S", Today)
            UI(Sub() g.Button1.PerformClick())
            ' After the refresh: 7 - 2 = 5.
            Assert.Equal("5,00", TestoCella(g.grdGiacenza, "CodiceGestionale", "MG-G", "Giacenza"))
        Finally
            Chiudi(g)
        End Try
    End Sub
#End Region

#Region "Rules"
    <Fact>
    Public Sub MovimentiDeiDocumentiNonSiModificanoNeSiCancellano()
        Dim art = RigaArticolo("MG-D")
        Dim doc = RigaDocumento("SC", art, 1)
        ' The ledger lists a document's row under its MovimentoDocumento code, so that code is
        ' read back from the header code.
        Dim riga = CInt(Valore("SELECT Codice FROM MovimentoDocumento WHERE CodiceHeaderDocumento=@p0", doc))
        Dim f = ApriMagazzino()
        Try
            ' The SC document line shows with stato "SC", so it is selected by that state.
            SelezionaMovimento(f, riga, "SC")
            Dim r = Avvia(Sub() f.btnCancella.PerformClick())
            Assert.Equal("Puoi cancellare solo i moviemnti manuali!", ChiudiMessaggio())
            Finito(r)
            r = Avvia(Sub() f.btnModifica.PerformClick())
            Assert.Equal("Puoi modificare solo i movimenti manuali di carico scarico.", ChiudiMessaggio())
            Finito(r)
            ' After both refused actions, the document line must still exist.
            Assert.Equal(1L, CLng(Valore("SELECT COUNT(*) FROM MovimentoDocumento WHERE Codice=@p0", riga)))
            ' The document line stays visible in the ledger with its sign.
            Assert.Equal({"SC|-1|"}, Righe(f, "MG-D"))
        Finally
            Chiudi(f)
        End Try
    End Sub

    <Fact>
    Public Sub NuovoMovimentoSenzaQuantitaValidaRifiutato()
        Dim art = RigaArticolo("MG-Q")
        Dim f = ApriMagazzino()
        Try
            Dim r = Avvia(Sub() f.btnNuovo.PerformClick())
            Dim d = Attendi(Of frmAddMovimento)()
            Invio(d.txtGestionale, "MG-Q")
            Dim rc = Avvia(Sub() d.btnConferma.PerformClick())
            ' An empty quantity gets its own message, before any check of the format.
            Assert.Equal("Devi inserire la quantita.", ChiudiMessaggio())
            Finito(rc)
            UI(Sub() d.txtQuantita.Text = "due")
            rc = Avvia(Sub() d.btnConferma.PerformClick())
            ' Text that is not a number fails the field validation, which has a different message
            ' from the empty case.
            Assert.Equal("Modifica i campi, alcuni non sono corretti.", ChiudiMessaggio())
            Finito(rc)
            ' Cancelling closes the dialog and ends the pending press, and nothing may have been
            ' written.
            UI(Sub() d.btnAnnulla.PerformClick())
            Finito(r)
            ' Counting by article, not by movement code, also catches a row saved by either
            ' rejected confirm.
            Assert.Equal(0L, CLng(Valore("SELECT COUNT(*) FROM Movimenti WHERE CodiceArticolo=@p0", art)))
        Finally
            Chiudi(f)
        End Try
    End Sub

    ''' <summary>
    ''' The ledger's prints, Stampa "MV1" and "MV2" (frmMovimenti's handlers for them are joined to no
    ''' control, so they are opened as those handlers do): each viewer shows the rows of Movimenti_View.
    ''' </summary>
    <Fact>
    Public Sub StampeDelRegistro()
        Dim art = RigaArticolo("MG-P")
        RigaMovimento(art, 4, "C", Today)
        RigaDocumento("BL", art, 1)
        For Each tipo In {"MV1", "MV2"}
            UI(Sub()
                   ' Setting the My.Forms default instance to Nothing makes the next access build
                   ' a fresh Stampa, so each print type gets its own viewer.
                   Global.Zalsarex.My.MyProject.Forms.Stampa = Nothing
                   Global.Zalsarex.My.MyProject.Forms.Stampa.avvia(Nothing, tipo)
               End Sub)
            ' The wait matches on TipoDocumento so it cannot pick up the viewer of the previous
            ' loop pass.
            Dim s = Attendi(Of Stampa)(Function(x) x.TipoDocumento = tipo)
            Try
                ' Both prints must list the manual load with an empty document type and the BL
                ' line as an unload of 1. Both are sorted as text.
                Assert.Equal({"MG-P|1|S|BL", "MG-P|4|C|"}, UI(Function() s.CrystalReportViewer1.Controls.OfType(Of DataGridView)().First().Rows.Cast(Of DataGridViewRow)().
                    Where(Function(x) CStr(x.Cells("CodiceGestionale").Value) = "MG-P").
                    Select(Function(x) String.Join("|", {"CodiceGestionale", "Quantita", "Stato", "TipoDocumento"}.Select(Function(c) Convert.ToString(x.Cells(c).Value)))).OrderBy(Function(x) x).ToArray()))
            Finally
                Chiudi(s)
            End Try
        Next
    End Sub
#End Region

#Region "Helpers"
    ''' <summary>
    ''' Presses "Magazzino". On a PC it shows only when Ctrl+Shift are held at the start
    ''' (frmMain.Avvio.vb): the test shows it for the press, then hides it again.
    ''' </summary>
    Private Function ApriMagazzino() As frmMovimenti
        ' Items(3) of group 1 is the button that btnMagazzino presses, and it must be visible for
        ' Premi to reach it.
        UI(Sub() Main.ButtonBar1.Groups(1).Items(3).Visible = True)
        Try
            Premi("btnMagazzino")
        Finally
            UI(Sub()
                   ' The hiding is in Finally, so the bar is restored even when the press fails.
                   Main.ButtonBar1.Groups(1).Items(3).Visible = False
                   ' Assigning the selected group to itself re-applies the group after the item's
                   ' visibility changed.
                   Main.ButtonBar1.SelectedGroup = Main.ButtonBar1.SelectedGroup
               End Sub)
        End Try
        ' The screen is awaited after the bar is restored, and only once it sits inside the main
        ' window.
        Return Attendi(Of frmMovimenti)(Function(x) x.MdiParent IsNot Nothing)
    End Function

    Private Sub Chiudi(f As Form)
        ' The IsDisposed check lets Finally blocks call this on a form that has already closed.
        UI(Sub() If Not f.IsDisposed Then f.Close())
    End Sub

    ''' <summary>Stato|Quantita|Lotto of the ledger rows of an article that the grid shows, in text order.</summary>
    Private Function Righe(f As frmMovimenti, gestionale As String) As String()
        ' Lotto goes through Convert.ToString, so an empty lot becomes "". The quantity's ToString
        ' uses the current culture, which gives "2,5" rather than "2.5".
        Return UI(Function() f.grdMovimenti.GetRows().Where(Function(r) CStr(r.Cells("CodiceGestionale").Value) = gestionale).
                      Select(Function(r) Trim(CStr(r.Cells("Stato").Value)) & "|" & CDbl(r.Cells("Quantita").Value).ToString() & "|" & Convert.ToString(r.Cells("Lotto").Value)).OrderBy(Function(x) x, StringComparer.Ordinal).ToArray())
    End Function

    ''' <summary>The totals row as shown: count of CodiceGestionale|sum of Quantita.</summary>
    Private Function Totali(f As frmMovimenti) As String
        Return UI(Function()
                      Dim v = Vista(f.grdMovimenti)
                      ' The totals row is the last row of the drawn grid.
                      Dim ultima = v.Rows(v.RowCount - 1)
                      Return Cella(f.grdMovimenti, ultima, "CodiceGestionale") & "|" & Cella(f.grdMovimenti, ultima, "Quantita")
                  End Function)
    End Function

    ''' <summary>Fills the filter editor (column, comparison, value) and presses "Filtra".</summary>
    Private Sub Filtra(f As frmMovimenti, colonna As String, confronto As String, valore As String)
        UI(Sub()
               ' The first ComboBox found lists columns and the second lists comparisons. This
               ' depends on the depth-first order of Tutti.
               Dim combo = Tutti(f.FilterMovimenti).OfType(Of ComboBox)().ToList()
               Dim campi = combo(0)
               ' Opening the list of columns fills it from the grid, as a click on it does.
               GetType(ComboBox).GetMethod("OnDropDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(campi, {EventArgs.Empty})
               campi.SelectedItem = campi.Items.Cast(Of Janus.Windows.GridEX.GridEXColumn)().First(Function(c) c.Key = colonna)
               combo(1).SelectedItem = confronto
               Tutti(f.FilterMovimenti).OfType(Of TextBox)().First().Text = valore
               Tutti(f.FilterMovimenti).OfType(Of Button)().First(Function(b) b.Text = "Filtra").PerformClick()
           End Sub)
    End Sub

    Private Sub SelezionaMovimento(f As frmMovimenti, codice As Integer, stato As String)
        UI(Sub()
               Dim righe = f.grdMovimenti.GetRows()
               For i = 0 To righe.Length - 1
                   ' The grid's Row property takes the position within GetRows, so i is used and
                   ' not the code.
                   If CInt(righe(i).Cells("Codice").Value) = codice AndAlso Trim(CStr(righe(i).Cells("Stato").Value)) = stato Then f.grdMovimenti.Row = i : Return
               Next
               ' Throwing here makes a missing row fail the test at once, instead of leaving
               ' another row selected.
               Throw New InvalidOperationException("movimento non trovato: " & codice)
           End Sub)
    End Sub

    ''' <summary>The text shown in a column of the record whose column chiave holds valore.</summary>
    Private Function TestoCella(g As Janus.Windows.GridEX.GridEX, chiave As String, valore As String, colonna As String) As String
        Seleziona(g, chiave, valore)
        Return UI(Function() Cella(g, Vista(g).CurrentRow, colonna))
    End Function

    Private Function Cella(g As Janus.Windows.GridEX.GridEX, riga As DataGridViewRow, colonna As String) As String
        Dim v = Vista(g)
        ' The drawn column is found by header text equal to the caption of the keyed column. If
        ' two columns share a caption, the first one wins.
        Dim col = v.Columns.Cast(Of DataGridViewColumn)().First(Function(c) c.HeaderText = g.RootTable.Columns(colonna).Caption)
        ' FormattedValue returns the text as displayed, for example "7,00" or a category
        ' description.
        Return CStr(riga.Cells(col.Index).FormattedValue)
    End Function

    ''' <summary>The grid that shows what the screen shows (the grid stand-in draws on a DataGridView).</summary>
    Private Function Vista(g As Janus.Windows.GridEX.GridEX) As DataGridView
        Return Tutti(g).OfType(Of DataGridView)().First()
    End Function

    Private Function Tutti(c As Control) As IEnumerable(Of Control)
        ' The walk is recursive and depth-first, with each parent before its children. The
        ' starting control itself is left out.
        Return c.Controls.Cast(Of Control)().SelectMany(Function(x) {x}.Concat(Tutti(x)))
    End Function

    ''' <summary>Types a management code and presses Enter.</summary>
    Private Sub Invio(t As TextBox, testo As String)
        UI(Sub()
               t.Text = testo
               ' A KeyPress with character 13 runs the box's Enter handling, as typing Enter
               ' would.
               GetType(Control).GetMethod("OnKeyPress", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(t, {New KeyPressEventArgs(ChrW(13))})
           End Sub)
    End Sub

    ''' <summary>A finished product (category 3), as the Articoli screen makes it.</summary>
    Private Function RigaArticolo(gestionale As String) As Integer
        ' Codes come from the application's own counter, so they do not clash with rows the
        ' application creates.
        Dim codice = UI(Function() CInt(Main.assegnaProgressivo("CodiceArticolo")))
        Valore("INSERT INTO Articolo (Codice, CodiceGestionale, Descrizione, Prezzo, IVA, UnitaMisura, PezziXCollo, QtaXConf, QtaMinima, Categoria, Export, Surgelato, Volume, UsaListinoAutomatico) VALUES (@p0, @p1, @p2, 1, 10, 'KG', 1, 1, 0, '3', 0, 0, 0, 0)",
               codice, gestionale, "Articolo " & gestionale)
        Return codice
    End Function

    Private Function RigaLotto(lotto As String, articolo As Integer) As Integer
        ' The lot is made with quantity 10, not exhausted, and expiring 30 days on.
        Valore("INSERT INTO Lotto (Lotto, CodArt, DataIns, DataProd, DataScad, Qta, FlagEsaurito) VALUES (@p0, @p1, NOW(), NOW(), NOW() + INTERVAL 30 DAY, 10, 0)", lotto, articolo)
        ' The lot's ID is read back by its name and article together, so the same lot name on
        ' another article does not interfere.
        Return CInt(Valore("SELECT ID FROM Lotto WHERE Lotto=@p0 AND CodArt=@p1", lotto, articolo))
    End Function

    ''' <summary>The load a new lot gets from the lots screen (frmAddLottoPF).</summary>
    Private Sub CaricoInizialeDelLotto(lotto As Integer, codice As String, articolo As Integer, quantita As Decimal)
        UI(Sub() frmAddLottoPF.CreaMovimentoCaricoLottoIniziale(lotto, codice, Today, articolo, quantita))
    End Sub

    ''' <summary>A manual movement as the ledger's dialog writes it.</summary>
    Private Function RigaMovimento(articolo As Integer, quantita As Double, stato As String, data As Date) As Integer
        Dim codice = UI(Function() CInt(Main.assegnaProgressivo("CodiceMovimento")))
        ' No document, lot or note is set, so the ledger treats this row as a manual movement.
        Valore("INSERT INTO Movimenti (Codice, CodiceArticolo, Quantita, Data, Stato) VALUES (@p0, @p1, @p2, @p3, @p4)", codice, articolo, quantita, data, stato)
        Return codice
    End Function

    ''' <summary>A document of today with one line, as frmDocumento writes it.</summary>
    Private Function RigaDocumento(tipo As String, articolo As Integer, quantita As Double) As Integer
        Dim doc = UI(Function() CInt(Main.assegnaProgressivo("CodiceDocumento")))
        Valore("INSERT INTO HeaderDocumento (Codice, TipoDocumento, Data, Note, NoteStampa) VALUES (@p0, @p1, @p2, '', '')", doc, tipo, Today)
        ' The document line takes a counter of its own. The function returns the header code, so
        ' callers that need the line look it up.
        Dim riga = UI(Function() CInt(Main.assegnaProgressivo("CodiceMovimentoDocumento")))
        Valore("INSERT INTO MovimentoDocumento (Codice, CodiceHeaderDocumento, CodiceArticolo, Quantita, Prezzo, Trasferito, Confermato) VALUES (@p0, @p1, @p2, @p3, 1, 0, 0)", riga, doc, articolo, quantita)
        Return doc
    End Function
#End Region
End Class
