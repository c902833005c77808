Imports System.Threading
Imports Zalsarex

''' <summary>
''' The recipe jobs from the button btnRicette: frmRicette lists the recipes, frmRicetta
''' edits one. Articles are entered through Anagrafiche > Articoli as a user enters them.
''' </summary>
Public Class RicetteTest

    ''' <summary>Enters an article through frmArticoli > Nuovo (frmAddArticolo) and returns its Codice.</summary>
    Friend Shared Function NuovoArticolo(codice As String, descrizione As String, categoria As String, sottoCategoria As String,
                                         Optional codifica As String = "1") As Integer
        ' Opens Articoli from the button bar, so that the default instance's Nuovo is pressed
        ' next.
        Premi("btnArticoli")
        ' frmAddArticolo is modal, so Nuovo is pressed through Avvia, and Finito waits for it
        ' after Conferma.
        Dim r = Avvia(Sub() Global.Zalsarex.My.MyProject.Forms.frmArticoli.btnNuovo.PerformClick())
        Dim f = Attendi(Of frmAddArticolo)()
        ' Every field is set in a single UI call; price, VAT, weight and the packing fields are
        ' fixed at 1 and the unit at KG.
        UI(Sub()
               f.txtCodiceGestionale.Text = codice
               f.txtDescrizione.Text = descrizione
               f.txtUnitaMisura.Text = "KG"
               f.txtPrezzo.Text = "1"
               f.txtIVA.Text = "1"
               f.txtPeso.Text = "1"
               f.txtPezziXCollo.Text = "1"
               f.txtqtaXConf.Text = "1"
               ' The combos are set by SelectedValue, so the codifica, category and sub-category
               ' codes passed in must exist in their lists.
               f.cmbCodifica.SelectedValue = codifica
               f.cmbCategoria.SelectedValue = categoria
               f.cmbSottoCategoria.SelectedValue = sottoCategoria
           End Sub)
        ' Conferma goes through Clic, so the dialog is the active window when it is pressed.
        Clic(f.btnConferma)
        Finito(r)
        ' Articoli is closed after each article through the Chiudi that waits until the window is
        ' gone.
        Chiudi(UI(Function() Global.Zalsarex.My.MyProject.Forms.frmArticoli))
        ' The new Codice is read back by its management code, which is why every test gives its
        ' articles codes of its own.
        Return CInt(Valore("SELECT Codice FROM Articolo WHERE CodiceGestionale=@p0", codice))
    End Function

    ''' <summary>
    ''' Makes a control's window the active one, as a click on it does: under a window manager Mono
    ''' closes a form only while no other modal dialog is the active window.
    ''' </summary>
    Friend Shared Sub Attiva(c As Control)
        ' Up to 60 tries at 50 ms, about 3 seconds; after that it returns without failing, and the
        ' caller goes ahead anyway.
        For i = 1 To 60
            If UI(Function()
                      Dim a = Form.ActiveForm
                      ' Done when no window is active, the control's own form is active, or the
                      ' active form is not modal.
                      Return a Is Nothing OrElse a Is c.FindForm() OrElse Not a.Modal
                  End Function) Then Return
            ' Otherwise the control's form is activated and the check is repeated.
            UI(Sub() c.FindForm().Activate())
            Thread.Sleep(50)
        Next
    End Sub

    ''' <summary>Clicks a button of a window that is open and active.</summary>
    Friend Shared Sub Clic(b As Button)
        Attiva(b)
        UI(Sub() b.PerformClick())
    End Sub

    ''' <summary>Closes a window with its close box, and waits until it is gone.</summary>
    Friend Shared Sub Chiudi(f As Form)
        ' Up to five close attempts, each followed by 20 checks at 50 ms, so about 5 seconds in
        ' all before it fails.
        For i = 1 To 5
            Attiva(f)
            UI(Sub() f.Close())
            For j = 1 To 20
                ' A form that is hidden rather than disposed also counts as closed.
                If UI(Function() f.IsDisposed OrElse Not f.Visible) Then Return
                Thread.Sleep(50)
            Next
        Next
        Throw New InvalidOperationException("finestra non chiusa: " & f.Name)
    End Sub

    ''' <summary>Makes the record whose column has this value current, as a click on it does.</summary>
    Friend Shared Sub ScegliRiga(g As Janus.Windows.GridEX.GridEX, colonna As String, valore As Object)
        UI(Sub()
               ' Walks positions 0 to RowCount-1, skips rows that are not records, and compares
               ' cells as strings, so an Integer value matches a numeric cell.
               For p = 0 To g.RowCount - 1
                   Dim r = g.GetRow(p)
                   If r IsNot Nothing AndAlso r.RowType = Janus.Windows.GridEX.RowType.Record AndAlso CStr(r.Cells(colonna).Value) = CStr(valore) Then
                       ' g.Row takes the row's position; in frmRicette this also changes the
                       ' ingredient grid, as the assertions after each choice show.
                       g.Row = p
                       Return
                   End If
               Next
               Throw New ArgumentException("riga non trovata: " & colonna & " = " & CStr(valore))
           End Sub)
    End Sub

    ''' <summary>The recipe list open on its screen (btnRicette).</summary>
    Private Shared Function Ricette() As frmRicette
        Premi("btnRicette")
        Return Attendi(Of frmRicette)()
    End Function

    ''' <summary>In an open frmRicetta: chooses the ingredient, types its quantity and presses Aggiungi.</summary>
    Private Shared Sub AggiungiIngrediente(ric As frmRicetta, codice As String, idArticolo As Integer, quantita As String)
        UI(Sub()
               ' The ingredient's article, code and quantity are set together, before Aggiungi is
               ' pressed.
               ric.cmbArticoloDettaglio.SelectedValue = idArticolo
               ric.txtGestionaleDettaglio.Text = codice
               ric.txtQuantitaDettaglio.Text = quantita
           End Sub)
        ' Aggiungi runs through Avvia because it may open a question box that blocks it.
        Dim r = Avvia(Sub() ric.cmdAggiungiDettaglio.PerformClick())
        ' A recipe not saved yet asks to be saved first.
        If Not r.AsyncWaitHandle.WaitOne(1000) Then
            Assert.Contains("salvare la ricetta", Rispondi(DialogResult.Yes))
        End If
        ' Finito also rethrows any exception the click raised on the UI thread.
        Finito(r)
    End Sub

    ''' <summary>
    ''' Enters a recipe through btnRicette > Nuovo (frmRicetta): header and ingredients (code,
    ''' article, quantity), then closes the dialog; returns the new recipe's ID.
    ''' </summary>
    Friend Shared Function NuovaRicetta(descrizione As String, tipologia As String, prodotto As Integer,
                                         ParamArray ingredienti() As Object) As Integer
        ' Nuovo opens frmRicetta modally, and the whole recipe is entered while that call is
        ' pending.
        Dim f = Ricette()
        Dim r = Avvia(Sub() f.btnNuovo.PerformClick())
        Dim ric = Attendi(Of frmRicetta)()
        UI(Sub()
               ric.txtRicetta.Text = descrizione
               ric.cmbTipologia.SelectedValue = tipologia
               ric.cmbArticolo.SelectedValue = prodotto
               ' The fixed header values are GiriStandard 2, ResaAttesa 10 and DurataMesi 6.
               ric.txtGiriStandard.Text = "2"
               ric.txtResaAttesa.Text = "10"
               ric.txtDurataMesi.Text = "6"
           End Sub)
        ' The ingredients come in triples of code, article Codice and quantity, read with step 3.
        For i = 0 To ingredienti.Length - 1 Step 3
            AggiungiIngrediente(ric, CStr(ingredienti(i)), CInt(ingredienti(i + 1)), CStr(ingredienti(i + 2)))
        Next
        ' The recipe only gets an ID once the first ingredient's save question is answered Yes, so
        ' at least one ingredient is needed; an empty txtID would make CInt fail.
        Dim id = UI(Function() CInt(ric.txtID.Text))
        ' By the time Annulla closes the dialog, the recipe and its ingredients are already
        ' stored.
        Clic(ric.cmdAnnulla)
        Finito(r)
        Return id
    End Function

    <Fact>
    Public Sub ElencoRicetteConIngredienti()
        Dim prodotto = NuovoArticolo("RL-SUGO", "Sugo elenco", "2", "21")
        Dim pomodoro = NuovoArticolo("RL-POM", "Pomodoro elenco", "1", "11")
        Dim sale = NuovoArticolo("RL-SALE", "Sale elenco", "1", "11")
        ' The first recipe has tomato 3 and salt 0,5, the second only salt 0,2.
        Dim prima = NuovaRicetta("RL sugo rosso", "2", prodotto, "RL-POM", pomodoro, "3", "RL-SALE", sale, "0,5")
        Dim seconda = NuovaRicetta("RL sugo bianco", "2", prodotto, "RL-SALE", sale, "0,2")

        Dim f = Ricette()
        ' aggiornaDatagrid reloads the list, so the recipes saved through the dialogs appear.
        UI(Sub() f.aggiornaDatagrid())
        Dim elenco = UI(Function() f.grdRicetta.GetRows().Select(Function(x) CStr(x.Cells("Descrizione").Value)).ToList())
        Assert.Contains("RL sugo rosso", elenco)
        Assert.Contains("RL sugo bianco", elenco)
        ScegliRiga(f.grdRicetta, "ID", prima)
        ' Quantities are formatted with "0.##"; the expected 0,5 relies on a culture with a comma
        ' decimal separator.
        Dim ingredienti = UI(Function() f.grdDettaglio.GetRows().Select(Function(x) CStr(x.Cells("CodiceGestionale").Value) & "=" & CDec(x.Cells("Quantita").Value).ToString("0.##")).ToList())
        ' The expected order is the detail grid's own: RL-POM, then RL-SALE.
        Assert.Equal({"RL-POM=3", "RL-SALE=0,5"}, ingredienti)
        ScegliRiga(f.grdRicetta, "ID", seconda)
        ingredienti = UI(Function() f.grdDettaglio.GetRows().Select(Function(x) CStr(x.Cells("CodiceGestionale").Value) & "=" & CDec(x.Cells("Quantita").Value).ToString("0.##")).ToList())
        Assert.Equal({"RL-SALE=0,2"}, ingredienti)
        Chiudi(f)
    End Sub

    ''' <summary>Opens the recipe with this ID from the list with Modifica; the dialog stays open (modal).</summary>
    Private Shared Function ApriRicetta(id As Integer, ByRef r As IAsyncResult) As frmRicetta
        Dim f = Ricette()
        UI(Sub() f.aggiornaDatagrid())
        ScegliRiga(f.grdRicetta, "ID", id)
        ' Modifica opens the dialog modally, so its IAsyncResult goes back through ByRef r for the
        ' caller to pass to Finito after Annulla.
        r = Avvia(Sub() f.btnModifica.PerformClick())
        Return Attendi(Of frmRicetta)()
    End Function

    Private Shared Function Ingredienti(idRicetta As Integer) As String
        ' Trailing zeros are trimmed and then a trailing point, so 3.5000 becomes 3.5 and 2.0000
        ' becomes 2; ingredients are sorted by code and joined with spaces.
        Return CStr(Valore("SELECT GROUP_CONCAT(CONCAT(a.CodiceGestionale, '=', TRIM(TRAILING '.' FROM TRIM(TRAILING '0' FROM d.Quantita))) ORDER BY a.CodiceGestionale SEPARATOR ' ') " &
                           "FROM RicettaDettaglio d JOIN Articolo a ON a.Codice = d.IDArticolo WHERE d.IDRicetta = @p0", idRicetta))
    End Function

    <Fact>
    Public Sub NuovaRicettaConTestataEIngredienti()
        Dim prodotto = NuovoArticolo("RN-SUGO", "Sugo nuovo", "2", "21")
        Dim pomodoro = NuovoArticolo("RN-POM", "Pomodoro nuovo", "1", "11")
        Dim sale = NuovoArticolo("RN-SALE", "Sale nuovo", "1", "11")
        Dim f = Ricette()
        Dim r = Avvia(Sub() f.btnNuovo.PerformClick())
        Dim ric = Attendi(Of frmRicetta)()
        UI(Sub()
               ric.txtRicetta.Text = "RN ragu"
               ric.cmbTipologia.SelectedValue = "3"
               ric.cmbArticolo.SelectedValue = prodotto
               ric.txtGiriStandard.Text = "2"
               ' ResaAttesa is typed with a comma and expected back as 25.5000.
               ric.txtResaAttesa.Text = "25,5"
               ric.txtDurataMesi.Text = "9"
               ric.txtEtichettaTipo.Text = "ETQ"
               ric.txtEvento1.Text = "Cottura"
               ric.txtEvento4.Text = "Etichettatura"
           End Sub)
        AggiungiIngrediente(ric, "RN-POM", pomodoro, "4")
        AggiungiIngrediente(ric, "RN-SALE", sale, "1")
        Dim id = UI(Function() CInt(ric.txtID.Text))
        ' Stato is never typed, yet ATT is expected, so a new recipe is saved as ATT; the numeric
        ' columns come back with four decimals.
        Assert.Equal("RN ragu|3|" & prodotto & "|2.0000|25.5000|9|ETQ|ATT|Cottura|Etichettatura",
                     CStr(Valore("SELECT CONCAT_WS('|', Descrizione, Tipologia, IDArticoloProdotto, GiriStandard, ResaAttesa, DurataMesi, EtichettaTipo, Stato, Evento1, Evento4) FROM Ricetta WHERE ID = @p0", id)))
        ' Changed: Modifica loads the ingredient into the fields, Aggiungi saves it again.
        ScegliRiga(ric.grdDettaglio, "CodiceGestionale", "RN-POM")
        Clic(ric.cmbModificaDettaglio)
        Assert.Equal("RN-POM", UI(Function() ric.txtGestionaleDettaglio.Text))
        UI(Sub() ric.txtQuantitaDettaglio.Text = "3,5")
        ' Adding the loaded ingredient again replaces its quantity, 4 with 3,5, instead of adding
        ' a second line, as the single RN-POM entry checked below shows.
        AggiungiIngrediente(ric, "RN-POM", pomodoro, "3,5")
        ' Removed, after the confirmation.
        ScegliRiga(ric.grdDettaglio, "CodiceGestionale", "RN-SALE")
        ' Elimina asks for confirmation, so it runs through Avvia, and Rispondi answers Yes.
        Dim e = Avvia(Sub() ric.cmbEliminaDettaglio.PerformClick())
        Rispondi(DialogResult.Yes)
        Finito(e)
        ' Typed as 3,5, stored as 3.5000, and read back as 3.5 by Ingredienti.
        Assert.Equal("RN-POM=3.5", Ingredienti(id))
        ' The dialog's own ingredient grid also drops to one line.
        Assert.Equal(1, UI(Function() ric.grdDettaglio.GetRows().Length))
        Clic(ric.cmdAnnulla)
        Finito(r)
    End Sub

    ''' <summary>
    ''' Saving an opened recipe must keep its ID, and later ingredients must go to it, not to the
    ''' newer recipe.
    ''' </summary>
    <Fact>
    Public Sub ModificaRicettaMantieneIlSuoID()
        Dim prodotto = NuovoArticolo("RM-SUGO", "Sugo modifica", "2", "21")
        Dim pomodoro = NuovoArticolo("RM-POM", "Pomodoro modifica", "1", "11")
        Dim olio = NuovoArticolo("RM-OLIO", "Olio modifica", "1", "11")
        Dim vecchia = NuovaRicetta("RM prima", "2", prodotto, "RM-POM", pomodoro, "2")
        ' A newer recipe on the same product, to check that nothing ends up on it.
        Dim recente = NuovaRicetta("RM seconda", "2", prodotto, "RM-POM", pomodoro, "1")
        Dim r As IAsyncResult = Nothing
        Dim ric = ApriRicetta(vecchia, r)
        ' The loaded recipe shows its product's management code.
        Assert.Equal("RM-SUGO", UI(Function() ric.txtGestionale.Text))
        UI(Sub()
               ric.txtRicetta.Text = "RM prima cambiata"
               ric.txtDurataMesi.Text = "18"
           End Sub)
        ' Conferma shows a message after saving, so it is started through Avvia, and the box is
        ' closed before Finito.
        Dim s = Avvia(Sub() ric.cmdConferma.PerformClick())
        Assert.Equal("Ricetta salvata.", ChiudiMessaggio())
        Finito(s)
        Assert.Equal(CStr(vecchia), UI(Function() ric.txtID.Text))
        ' What is added after the save still goes to this recipe.
        AggiungiIngrediente(ric, "RM-OLIO", olio, "0,3")
        Clic(ric.cmdAnnulla)
        Finito(r)
        Assert.Equal("RM prima cambiata|18", CStr(Valore("SELECT CONCAT_WS('|', Descrizione, DurataMesi) FROM Ricetta WHERE ID = @p0", vecchia)))
        ' Sorted by code: RM-OLIO at 0.3 before RM-POM at 2.
        Assert.Equal("RM-OLIO=0.3 RM-POM=2", Ingredienti(vecchia))
        Assert.Equal("RM seconda|RM-POM=1", CStr(Valore("SELECT Descrizione FROM Ricetta WHERE ID = @p0", recente)) & "|" & Ingredienti(recente))
    End Sub

    ''' <summary>
    ''' Run twice: Yes to the DEPRECARE question marks the old recipe DEP, No leaves it ATT; either
    ''' way the copy is a new ATT recipe with the same ingredients.
    ''' </summary>
    <Theory>
    <InlineData(True)>
    <InlineData(False)>
    Public Sub DuplicaRicettaDeprecandoLaVecchiaOppureNo(deprecare As Boolean)
        ' The suffix keeps the two runs' article codes apart, since NuovoArticolo reads each code
        ' back by CodiceGestionale.
        Dim suffisso = If(deprecare, "S", "N")
        Dim prodotto = NuovoArticolo("RD-SUGO" & suffisso, "Sugo duplica", "2", "21")
        Dim pomodoro = NuovoArticolo("RD-POM" & suffisso, "Pomodoro duplica", "1", "11")
        Dim vecchia = NuovaRicetta("RD originale " & suffisso, "2", prodotto, "RD-POM" & suffisso, pomodoro, "7")
        Dim r As IAsyncResult = Nothing
        Dim ric = ApriRicetta(vecchia, r)
        Dim d = Avvia(Sub() ric.cmdDuplica.PerformClick())
        Assert.Contains("DEPRECARE", Rispondi(If(deprecare, DialogResult.Yes, DialogResult.No)))
        Finito(d)
        ' After duplication the open dialog shows the copy's ID.
        Dim nuova = UI(Function() CInt(ric.txtID.Text))
        Clic(ric.cmdAnnulla)
        Finito(r)
        Assert.NotEqual(vecchia, nuova)
        Assert.Equal("RD originale " & suffisso & "|ATT", CStr(Valore("SELECT CONCAT_WS('|', Descrizione, Stato) FROM Ricetta WHERE ID = @p0", nuova)))
        Assert.Equal("RD-POM" & suffisso & "=7", Ingredienti(nuova))
        Assert.Equal(If(deprecare, "DEP", "ATT"), CStr(Valore("SELECT Stato FROM Ricetta WHERE ID = @p0", vecchia)))
        ' The old recipe keeps its own ingredient line.
        Assert.Equal("RD-POM" & suffisso & "=7", Ingredienti(vecchia))
    End Sub

    <Fact>
    Public Sub CancellaRicettaConIngredienti()
        Dim prodotto = NuovoArticolo("RC-SUGO", "Sugo cancella", "2", "21")
        Dim pomodoro = NuovoArticolo("RC-POM", "Pomodoro cancella", "1", "11")
        Dim sale = NuovoArticolo("RC-SALE", "Sale cancella", "1", "11")
        Dim id = NuovaRicetta("RC da cancellare", "2", prodotto, "RC-POM", pomodoro, "2", "RC-SALE", sale, "1")
        Dim f = Ricette()
        UI(Sub() f.aggiornaDatagrid())
        ScegliRiga(f.grdRicetta, "ID", id)
        ' Answering No keeps it.
        Dim c = Avvia(Sub() f.btnCancella.PerformClick())
        Rispondi(DialogResult.No)
        Finito(c)
        Assert.Equal(1L, CLng(Valore("SELECT COUNT(*) FROM Ricetta WHERE ID = @p0", id)))
        ' The row is chosen again before the second attempt, so the deletion acts on this recipe
        ' whatever the grid did after No.
        ScegliRiga(f.grdRicetta, "ID", id)
        c = Avvia(Sub() f.btnCancella.PerformClick())
        Assert.Contains("eliminare", Rispondi(DialogResult.Yes))
        Finito(c)
        Assert.Equal(0L, CLng(Valore("SELECT COUNT(*) FROM Ricetta WHERE ID = @p0", id)))
        ' The ingredient lines are deleted together with the recipe.
        Assert.Equal(0L, CLng(Valore("SELECT COUNT(*) FROM RicettaDettaglio WHERE IDRicetta = @p0", id)))
        Assert.DoesNotContain(UI(Function() f.grdRicetta.GetRows()), Function(x) CInt(x.Cells("ID").Value) = id)
        Chiudi(f)
    End Sub

    <Fact>
    Public Sub IngredienteSenzaQuantitaORicettaNonSalvataNonEntra()
        Dim prodotto = NuovoArticolo("RR-SUGO", "Sugo regole", "2", "21")
        Dim pomodoro = NuovoArticolo("RR-POM", "Pomodoro regole", "1", "11")
        Dim f = Ricette()
        Dim r = Avvia(Sub() f.btnNuovo.PerformClick())
        Dim ric = Attendi(Of frmRicetta)()
        UI(Sub()
               ric.txtRicetta.Text = "RR regole"
               ric.cmbTipologia.SelectedValue = "2"
               ric.cmbArticolo.SelectedValue = prodotto
               ric.txtGiriStandard.Text = "1"
               ric.txtResaAttesa.Text = "1"
               ric.txtDurataMesi.Text = "1"
               ric.cmbArticoloDettaglio.SelectedValue = pomodoro
               ric.txtGestionaleDettaglio.Text = "RR-POM"
           End Sub)
        ' No quantity: refused with its message.
        Dim a = Avvia(Sub() ric.cmdAggiungiDettaglio.PerformClick())
        ' A missing quantity only brings up this message and stops the add before the save
        ' question.
        Assert.Contains("Manca l'articolo o la quantità", ChiudiMessaggio())
        Finito(a)
        ' Not saving the new recipe first: nothing is written.
        UI(Sub() ric.txtQuantitaDettaglio.Text = "2")
        a = Avvia(Sub() ric.cmdAggiungiDettaglio.PerformClick())
        ' Answering No to the save-first question leaves the recipe unsaved.
        Assert.Contains("salvare la ricetta", Rispondi(DialogResult.No))
        Finito(a)
        ' txtID stays empty, showing that no recipe row was written.
        Assert.Equal("", UI(Function() ric.txtID.Text))
        Clic(ric.cmdAnnulla)
        Finito(r)
        ' Cancelling the dialog writes nothing either.
        Assert.Equal(0L, CLng(Valore("SELECT COUNT(*) FROM Ricetta WHERE Descrizione = 'RR regole'")))
    End Sub
    ''' <summary>
    ''' Choosing the product itself, or an ingredient already present, through the search dialog is
    ''' refused with a message and leaves the code field empty.
    ''' </summary>
    <Fact>
    Public Sub IngredienteNonPuoEssereIlProdottoNeUnoGiaPresente()
        Dim prodotto = NuovoArticolo("RI-SUGO", "Sugo ingredienti", "2", "21")
        Dim pomodoro = NuovoArticolo("RI-POM", "Pomodoro ingredienti", "1", "11")
        Dim id = NuovaRicetta("RI ragu", "2", prodotto, "RI-POM", pomodoro, "2")
        Dim r As IAsyncResult = Nothing
        Dim ric = ApriRicetta(id, r)
        ' Each case pairs an article Codice with part of the message it should bring up.
        For Each caso In {Tuple.Create(prodotto, "ingrediente di se stesso"), Tuple.Create(pomodoro, "già presente come ingrediente")}
            Dim c = Avvia(Sub() ric.cmdCercaArticoloDettaglio.PerformClick())
            Dim art = Attendi(Of frmScegliArticolo)()
            ' The search dialog's grid is matched on the article's Codice.
            ScegliRiga(art.grdArticolo, "Codice", caso.Item1)
            Clic(art.btnOK)
            Assert.Contains(caso.Item2, ChiudiMessaggio())
            Finito(c)
            ' A refused choice leaves the ingredient code field empty.
            Assert.Equal("", UI(Function() ric.txtGestionaleDettaglio.Text))
        Next
        Clic(ric.cmdAnnulla)
        Finito(r)
        ' The recipe still has only its first ingredient.
        Assert.Equal("RI-POM=2", Ingredienti(id))
    End Sub

    ''' <summary>
    ''' A detail line whose Note is NULL must still load into the edit fields.
    ''' </summary>
    <Fact>
    Public Sub IngredienteConNotaNullaSiModifica()
        Dim prodotto = NuovoArticolo("RZ-SUGO", "Sugo nota", "2", "21")
        Dim pomodoro = NuovoArticolo("RZ-POM", "Pomodoro nota", "1", "11")
        Dim id = NuovaRicetta("RZ ragu", "2", prodotto, "RZ-POM", pomodoro, "2")
        ' A line with no note at all (NULL), as the database can hold.
        Valore("UPDATE RicettaDettaglio SET Note = NULL WHERE IDRicetta = @p0", id)
        Dim r As IAsyncResult = Nothing
        Dim ric = ApriRicetta(id, r)
        ScegliRiga(ric.grdDettaglio, "CodiceGestionale", "RZ-POM")
        Dim m = Avvia(Sub() ric.cmbModificaDettaglio.PerformClick())
        ' If Modifica has not returned within 5 seconds, ChiudiMessaggio waits for an open box and
        ' its text becomes the failure.
        If Not m.AsyncWaitHandle.WaitOne(5000) Then Assert.Fail(ChiudiMessaggio())
        Finito(m)
        ' The NULL note shows as an empty text.
        Assert.Equal("RZ-POM|", UI(Function() ric.txtGestionaleDettaglio.Text & "|" & ric.txtNoteDettaglio.Text))
        Clic(ric.cmdAnnulla)
        Finito(r)
    End Sub
End Class
