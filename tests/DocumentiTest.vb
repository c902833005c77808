Imports System.Reflection
Imports Zalsarex
Imports Janus.Windows.GridEX

''' <summary>
''' The jobs of the documents screens (frmDocumenti, frmDocumento), from the button bar's
''' "Documenti". Each test makes its own customers, articles and documents, with codes of its own
''' (9xxx), as the other screens would have saved them.
''' </summary>
Public Class DocumentiTest

#Region "Data and helpers"
    ''' <summary>
    ''' Writes the customer straight into Cliente, with management code "C" plus its number. A
    ''' parent or price list left out is stored as DBNull, because If(padre, DBNull.Value) puts
    ''' DBNull in place of Nothing.
    ''' </summary>
    Private Shared Sub Cliente(codice As Integer, nome As String, Optional padre As Object = Nothing, Optional listino As Object = Nothing)
        Valore("INSERT INTO Cliente (Codice, CodiceGestionale, RagioneSociale, Citta, Padre, Listino, Tipo) VALUES (@p0, @p1, @p2, 'Milano', @p3, @p4, 0)",
               codice, "C" & codice, nome, If(padre, DBNull.Value), If(listino, DBNull.Value))
    End Sub

    ''' <summary>An article and its base price-list row, as frmAddArticolo saves them.</summary>
    Private Shared Sub Articolo(codice As Integer, descrizione As String, prezzo As Decimal, iva As Integer, pezziXCollo As Integer)
        ' The management code is "A" plus the number, and that is what the tests type into
        ' txtCodiceGenerale: article 9201 is found as "A9201".
        Valore("INSERT INTO Articolo (Codice, CodiceGestionale, Descrizione, Prezzo, UnitaMisura, Peso, IVA, PezziXCollo, Categoria, TipoFiscale, UsaListinoAutomatico) " &
               "VALUES (@p0, @p1, @p2, @p3, 'PZ', 1, @p4, @p5, '3', '1', 0)", codice, "A" & codice, descrizione, prezzo, iva, pezziXCollo)
        ' List 0 is the base list, and its Prezzo1 is set to the article's own price with both
        ' bands' percentages and surcharges at zero. A customer with no list gets this price.
        Valore("INSERT INTO Listino (Codice, CodiceArticolo, Prezzo1, Perc1, Magg1, Prezzo2, Perc2, Magg2, Note) VALUES (0, @p0, @p1, 0, 0, 0, 0, 0, '')", codice, prezzo)
    End Sub

    Private Shared Sub Documento(codice As Integer, tipo As String, cliente As Object, Optional data As Date = Nothing)
        ' A Date parameter cannot be null. Nothing here is Date's default value, so a call without
        ' a date stores today.
        If data = Nothing Then data = Date.Today
        ' @p3 is used twice, so the transport date always equals the document date. A receipt
        ' passes Nothing as customer and gets DBNull.
        Valore("INSERT INTO HeaderDocumento (Codice, CodiceCliente, TipoDocumento, Data, Note, NoteStampa, InfoPicking, Colli, DataTrasporto) VALUES (@p0, @p1, @p2, @p3, '', '', '', 0, @p3)",
               codice, If(cliente, DBNull.Value), tipo, data)
    End Sub

    Private Shared Sub Riga(codice As Integer, documento As Integer, articolo As Integer, quantita As Decimal, prezzo As Decimal, Optional lotto As Object = Nothing)
        ' The line code is given by the caller. The tests reuse the document's number for it, so
        ' lines can be checked by code later.
        Valore("INSERT INTO MovimentoDocumento (Codice, CodiceHeaderDocumento, CodiceArticolo, Quantita, Prezzo, Lotto) VALUES (@p0, @p1, @p2, @p3, @p4, @p5)",
               codice, documento, articolo, quantita, prezzo, If(lotto, DBNull.Value))
    End Sub

    ''' <summary>A lot with stock, as the lot screens load it (a Movimenti row with its lot).</summary>
    Private Shared Function Lotto(codice As Integer, lottoCodice As String, articolo As Integer) As Integer
        ' @p2 fills both DataIns and DataScad with today. Qta 50 is the stock the lot pickers then
        ' offer.
        Valore("INSERT INTO Lotto (Lotto, CodArt, DataIns, DataScad, Qta, FlagEsaurito, Stato) VALUES (@p0, @p1, @p2, @p2, 50, 0, 2)", lottoCodice, articolo, Date.Today)
        ' The insert gives no ID back, so the new lot's ID is read again through its lot code and
        ' article.
        Dim id = CInt(Valore("SELECT ID FROM Lotto WHERE Lotto = @p0 AND CodArt = @p1", lottoCodice, articolo))
        ' The Movimenti row ties the stock movement of 50 pieces to the lot, both by ID and by lot
        ' code.
        Valore("INSERT INTO Movimenti (Codice, CodiceArticolo, Quantita, Data, Stato, IDLotto, Lotto) VALUES (@p0, @p1, 50, @p2, 'C', @p3, @p4)", codice, articolo, Date.Today, id, lottoCodice)
        Return id
    End Function

    ''' <summary>The screen, opened afresh from the button bar (its Load reads the documents).</summary>
    Private Shared Function ApriDocumenti() As frmDocumenti
        ' Any frmDocumenti still open is closed first, so that Attendi finds the new instance,
        ' whose Load reads the rows the test has just written. ToList copies the list, so closing
        ' a form does not change the collection while it is being walked.
        UI(Sub()
               For Each f In Main.MdiChildren.OfType(Of frmDocumenti)().ToList()
                   f.Close()
               Next
           End Sub)
        Premi("btnDocumenti")
        Return Attendi(Of frmDocumenti)()
    End Function

    ''' <summary>Makes the row with this value in the column the current one, as a click does.</summary>
    Private Shared Function Seleziona(griglia As GridEX, valore As Object, Optional colonna As String = "Codice") As GridEXRow
        Return UI(Function()
                      Dim righe = griglia.GetRows()
                      ' Both sides are compared as strings, so integer codes and text keys such as
                      ' "F922" match alike. If no row matches, i is -1 and righe(i) throws, which
                      ' fails the test.
                      Dim i = Array.FindIndex(righe, Function(r) CStr(r.Cells(colonna).Value) = CStr(valore))
                      griglia.Row = i
                      Return righe(i)
                  End Function)
    End Function

    Private Shared Sub Spunta(griglia As GridEX, codice As Integer)
        Dim riga = Seleziona(griglia, codice)
        ' The row is selected before it is ticked. Export and merge then work on the ticked
        ' headers.
        UI(Sub() riga.CheckState = RowCheckState.Checked)
    End Sub

    ''' <summary>Types into the open InputBox and presses OK.</summary>
    Private Shared Sub RispondiInputBox(testo As String)
        ' The InputBox is picked out as a form whose type is exactly Form, not one of the
        ' application's subclasses, and that holds a text box.
        Dim f = Attendi(Of Form)(Function(x) x.GetType() Is GetType(Form) AndAlso x.Controls.OfType(Of TextBox)().Any())
        UI(Sub()
               f.Controls.OfType(Of TextBox)().Single().Text = testo
               ' AcceptButton is the box's OK button, so clicking it returns the typed text to the
               ' waiting caller.
               DirectCast(f.AcceptButton, Button).PerformClick()
           End Sub)
    End Sub

    ''' <summary>Types a code in a box and presses Enter there.</summary>
    Private Shared Sub Invio(casella As TextBox, testo As String)
        UI(Sub()
               casella.Text = testo
               ' OnKeyPress is protected, so it is reached through reflection on Control. It
               ' raises KeyPress with ChrW(13), the Enter character, on this box after Text is
               ' set, so the handler sees the code already typed.
               GetType(Control).GetMethod("OnKeyPress", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(casella, {New KeyPressEventArgs(ChrW(13))})
           End Sub)
    End Sub

    ''' <summary>Adds a line in frmDocumento: the code (management code or barcode), Enter, the quantity, Aggiungi.</summary>
    Private Shared Sub AggiungiRiga(d As frmDocumento, codice As String, quantita As String)
        ' Enter comes first so that the article is looked up before the quantity is set and
        ' Aggiungi is pressed, in the order a user follows.
        Invio(d.txtCodiceGenerale, codice)
        UI(Sub()
               d.txtQuantita.Text = quantita
               d.btnAggiungi.PerformClick()
           End Sub)
    End Sub

    ''' <summary>Makes the line of this article current in frmDocumento's grid.</summary>
    Private Shared Sub SelezionaRiga(d As frmDocumento, articolo As Integer)
        UI(Sub()
               ' First throws when no line holds the article, which fails the test at once.
               Dim r = d.DataGridArticoliOrdinati.Rows.Cast(Of DataGridViewRow)().First(Function(x) CInt(x.Cells("CodiceArticolo").Value) = articolo)
               ' Setting CurrentCell on a cell of the row makes that row the current line for
               ' Modifica or Togli.
               d.DataGridArticoliOrdinati.CurrentCell = r.Cells("CodiceGestionale")
           End Sub)
    End Sub

    ''' <summary>Opens an existing document of the list in frmDocumento.</summary>
    Private Shared Function Modifica(f As frmDocumenti, codice As Integer) As frmDocumento
        Seleziona(f.DataGridHeaderDocumenti, codice)
        ' frmDocumento is modal, so the click is started with Avvia and the test goes on while the
        ' screen is open.
        Avvia(Sub() f.btnModifica.PerformClick())
        ' The predicate waits for the frmDocumento that shows this document's code, not for any
        ' instance.
        Return Attendi(Of frmDocumento)(Function(d) d.txtCodiceDocumento.Text = CStr(codice))
    End Function

    ''' <summary>True once no form of this type is open and visible.</summary>
    Private Shared Function Chiuso(Of T As Form)() As Boolean
        ' The check polls up to 100 times, 100 ms apart, about 10 seconds in all. It queries the
        ' forms on the UI thread and sleeps on the test thread, so the UI is free to finish the
        ' close.
        For i = 1 To 100
            If Not UI(Function() Application.OpenForms.OfType(Of T)().Any(Function(x) x.Visible)) Then Return True
            Threading.Thread.Sleep(100)
        Next
        Return False
    End Function

    ''' <summary>The rows the report viewer of Stampa shows.</summary>
    Private Shared Function RigheStampate(s As Stampa) As DataGridView
        ' Find with True searches every nested control of the viewer. Single throws unless exactly
        ' one grid has that name.
        Return UI(Function() DirectCast(s.CrystalReportViewer1.Controls.Find("GrigliaReport", True).Single(), DataGridView))
    End Function
#End Region

#Region "The ten jobs"
    <Fact>
    Public Sub ElencoDocumentiConLeRigheDelCorrente()
        ' Document 9101 is a delivery note with one line. 9102 is a receipt with no customer and
        ' two lines, so switching between them must change the line grid.
        Cliente(9101, "Bar Elenco")
        Articolo(9101, "Crostata", 8D, 10, 4)
        Documento(9101, "BL", 9101)
        Riga(9101, 9101, 9101, 3, 8D)
        Documento(9102, "SC", Nothing)
        Riga(9102, 9102, 9101, 1, 8D)
        Riga(9103, 9102, 9101, 2, 8D)
        Dim f = ApriDocumenti()
        Dim testata = Seleziona(f.DataGridHeaderDocumenti, 9101)
        ' RagioneSociale is not stored on HeaderDocumento, so its presence shows the list joins
        ' the customer's name to the header.
        Assert.Equal("Bar Elenco", UI(Function() CStr(testata.Cells("RagioneSociale").Value)))
        Assert.Equal({"9101"}, UI(Function() f.DataGridMovimentiDocumenti.GetRows().Select(Function(r) CStr(r.Cells("Codice").Value)).ToArray()))
        Seleziona(f.DataGridHeaderDocumenti, 9102)
        ' The lines are sorted here because the order of the grid is not part of what is checked.
        Assert.Equal({"9102", "9103"}, UI(Function() f.DataGridMovimentiDocumenti.GetRows().Select(Function(r) CStr(r.Cells("Codice").Value)).OrderBy(Function(c) c).ToArray()))
    End Sub

    ''' <summary>
    ''' A delivery note to a branch customer: the branch is asked once (frmScegliFiliale) and kept
    ''' as the customer's default, the payment comes from frmScegliDesVar; a line by code with a lot
    ''' from frmScegliLotto, one by barcode, one from the article picker.
    ''' </summary>
    <Fact>
    Public Sub NuovaBollaConFilialeTrasportoLottoERighe()
        Cliente(9201, "Catena Sede")
        ' The Filiale rows belong to the parent 9201, yet the document is made for 9202. The
        ' branch picker therefore offers the parent's branches to a branch customer.
        Cliente(9202, "Catena Duomo", padre:=9201)
        Valore("INSERT INTO Filiale (IDFiliale, Descrizione, IDCliente) VALUES ('F921', 'Duomo', 9201), ('F922', 'Navigli', 9201)")
        Articolo(9201, "Torta Nuova", 12.5D, 10, 6)
        Articolo(9202, "Biscotti Nuovi", 3.2D, 4, 12)
        ' This barcode points to article 9202, so typing it adds Biscotti Nuovi.
        Valore("INSERT INTO Barcode (Codice, Barcode, CodiceArticolo) VALUES (9202, '8009202000001', 9202)")
        Lotto(9201, "L9201", 9201)

        Dim f = ApriDocumenti()
        Avvia(Sub() f.btnNuovo.PerformClick())
        Dim d = Attendi(Of frmDocumento)()
        ' The new document's code is read from the screen so the database can be queried for it at
        ' the end.
        Dim codice = CInt(UI(Function() d.txtCodiceDocumento.Text))
        UI(Sub() d.rdbBolla.PerformClick())
        ' Choosing the customer opens a message and then frmScegliFiliale, so it runs under Avvia
        ' and is finished only after both are answered.
        Dim scelta = Avvia(Sub() d.cmbCodiceCliente.SelectedValue = 9202)
        ' The checked text is the message's own wording, spelling included.
        Assert.Contains("filiale di defult", Rispondi(DialogResult.OK))
        Dim filiali = Attendi(Of frmScegliFiliale)()
        Seleziona(filiali.grdFiliale, "F922", "IDFiliale")
        UI(Sub() filiali.btnOK.PerformClick())
        Finito(scelta)
        Assert.Equal("F922", UI(Function() CStr(d.cmbFiliale.SelectedValue)))

        UI(Sub() d.tabDatiDocumento.SelectedTab = d.tabGestionale)
        Dim sceltaPagamento = Avvia(Sub() d.btnPagamento.PerformClick())
        Dim pagamenti = Attendi(Of frmScegliDesVar)()
        ' "BB" is matched in the Codice column, the default of Seleziona, and later shows up as
        ' IDPagamento.
        Seleziona(pagamenti.grdDesVar, "BB")
        UI(Sub() pagamenti.btnOK.PerformClick())
        Finito(sceltaPagamento)

        Invio(d.txtCodiceGenerale, "A9201")
        UI(Sub() d.txtQuantita.Text = "8")
        ' The lot is chosen before Aggiungi, so the first line is saved with L9201.
        Dim sceltaLotto = Avvia(Sub() d.cmdCercaLotto.PerformClick())
        Dim lotti = Attendi(Of frmScegliLotto)()
        Seleziona(lotti.grdLotto, "L9201", "Lotto")
        UI(Sub() lotti.btnOK.PerformClick())
        Finito(sceltaLotto)
        UI(Sub() d.btnAggiungi.PerformClick())

        ' The barcode line takes its price, 3.2, from the base list row written by Articolo.
        AggiungiRiga(d, "8009202000001", "24")

        Dim sceltaArticolo = Avvia(Sub() d.cmdCercaArticolo.PerformClick())
        Dim articoli = Attendi(Of frmScegliArticolo)()
        ' The picker fills the article's code, and the UI block below gives the quantity 2 and
        ' adds the line.
        Seleziona(articoli.grdArticolo, 9201)
        UI(Sub() articoli.btnOK.PerformClick())
        Finito(sceltaArticolo)
        ' Carrier and packaging given after the first line, which created the header.
        UI(Sub()
               d.txtQuantita.Text = "2"
               d.btnAggiungi.PerformClick()
               d.cmbVettore.SelectedValue = "1"
               d.cmbImballo.SelectedValue = "CRT"
               d.btnConferma.PerformClick()
           End Sub)

        ' Colli is 5. With 6 and 12 pieces per box, lines of 8, 24 and 2 pieces give 2, 2 and 1
        ' boxes when each line is rounded up, which matches that total.
        Assert.Equal("BL 9202 F922 BB 5 1 CRT", Valore("SELECT CONCAT_WS(' ', TipoDocumento, CodiceCliente, IDFiliale, IDPagamento, Colli, IDVettore, IDImballo) FROM HeaderDocumento WHERE Codice = @p0", codice))
        ' Prices come back with four decimals, and lines are joined in Codice order, which is the
        ' order they were added. CONCAT_WS still adds a separator before an empty lot, so lines
        ' without a lot end in a space.
        Assert.Equal("9201 8 12.5000 L9201|9202 24 3.2000 |9201 2 12.5000 ",
                     Valore("SELECT GROUP_CONCAT(CONCAT_WS(' ', CodiceArticolo, Quantita, Prezzo, COALESCE(Lotto, '')) ORDER BY Codice SEPARATOR '|') FROM MovimentoDocumento WHERE CodiceHeaderDocumento = @p0", codice))
        ' The branch is saved as 9202's FilialeDefault, which is why the question is asked only
        ' once for this customer.
        Assert.Equal("F922", Valore("SELECT FilialeDefault FROM Cliente WHERE Codice = 9202"))
    End Sub

    <Fact>
    Public Sub ModificaTestataERighe()
        Cliente(9301, "Bar Modifica")
        Articolo(9301, "Pane", 5D, 4, 10)
        Articolo(9302, "Grissini", 2D, 4, 10)
        Documento(9301, "BL", 9301)
        ' Two lines, so that one can be changed and the other removed within the same edit.
        Riga(9301, 9301, 9301, 4, 5D)
        Riga(9302, 9301, 9302, 6, 2D)
        Dim d = Modifica(ApriDocumenti(), 9301)
        UI(Sub() d.txtNote.Text = "Consegna al mattino")
        SelezionaRiga(d, 9301)
        UI(Sub()
               ' btnModifica loads the current line into the fields, and btnConfermaModifica
               ' writes the new quantity back to it.
               d.btnModifica.PerformClick()
               d.txtQuantita.Text = "10"
               d.btnConfermaModifica.PerformClick()
           End Sub)
        SelezionaRiga(d, 9302)
        ' Togli asks for confirmation, so it runs under Avvia until the message is answered.
        Dim togli = Avvia(Sub() d.btnTogli.PerformClick())
        Assert.Contains("togliere l'articolo", Rispondi(DialogResult.Yes))
        Finito(togli)
        UI(Sub() d.btnConferma.PerformClick())
        Assert.Equal("Consegna al mattino", Valore("SELECT Note FROM HeaderDocumento WHERE Codice = 9301"))
        ' Only article 9301 is left, with 4 raised to 10. The removed line is gone from the table,
        ' not just from the grid.
        Assert.Equal("9301 10", Valore("SELECT GROUP_CONCAT(CONCAT_WS(' ', CodiceArticolo, Quantita)) FROM MovimentoDocumento WHERE CodiceHeaderDocumento = 9301"))
    End Sub

    <Fact>
    Public Sub CancellaDocumento()
        Articolo(9401, "Focaccia", 3D, 10, 1)
        Lotto(9401, "L9401", 9401)
        Documento(9401, "SC", Nothing)
        ' The line carries lot L9401, so the delete is checked on a document whose lines refer to
        ' a lot.
        Riga(9401, 9401, 9401, 2, 3D, "L9401")
        Dim f = ApriDocumenti()
        Seleziona(f.DataGridHeaderDocumenti, 9401)
        Dim cancella = Avvia(Sub() f.btnCancella.PerformClick())
        Assert.Contains("eliminare il Documento", Rispondi(DialogResult.Yes))
        Finito(cancella)
        Assert.Equal(0L, CLng(Valore("SELECT COUNT(*) FROM HeaderDocumento WHERE Codice = 9401")))
        Assert.Equal(0L, CLng(Valore("SELECT COUNT(*) FROM MovimentoDocumento WHERE CodiceHeaderDocumento = 9401")))
        ' The list is read again after the delete, so the removed header must be missing from the
        ' grid too.
        Assert.DoesNotContain("9401", UI(Function() f.DataGridHeaderDocumenti.GetRows().Select(Function(r) CStr(r.Cells("Codice").Value)).ToArray()))
    End Sub

    ''' <summary>Stampa: the delivery note, return and receipt layouts, and the equipment DDT (six pages per line).</summary>
    <Fact>
    Public Sub StampaBollaResoScontrinoEDDTAttrezzature()
        Cliente(9501, "Bar Stampa")
        Articolo(9501, "Cornetti", 1.5D, 10, 20)
        Documento(9501, "BL", 9501)
        Documento(9502, "RS", 9501)
        Documento(9503, "SC", Nothing)
        Documento(9504, "BL", 9501, New Date(2020, 1, 10))
        ' DDTAttrezzature set to 1 turns 9504 into an equipment DDT. Its single line must print as
        ' 6 rows, while the other documents print 1 row each.
        Valore("UPDATE HeaderDocumento SET DDTAttrezzature = 1 WHERE Codice = 9504")
        For Each c In {9501, 9502, 9503, 9504}
            Riga(c, c, 9501, 3, 1.5D)
        Next
        Dim f = ApriDocumenti()
        ' Each entry pairs a document with the type and row count the viewer should show for it.
        For Each atteso In {New With {.Codice = 9501, .Tipo = "BL", .Righe = 1}, New With {.Codice = 9502, .Tipo = "RS", .Righe = 1},
                            New With {.Codice = 9503, .Tipo = "SC", .Righe = 1}, New With {.Codice = 9504, .Tipo = "BL", .Righe = 6}}
            Seleziona(f.DataGridHeaderDocumenti, atteso.Codice)
            UI(Sub() f.btnStampa.PerformClick())
            Dim s = Attendi(Of Stampa)()
            Dim griglia = RigheStampate(s)
            Assert.Equal(atteso.Righe, UI(Function() griglia.Rows.Count))
            Assert.Equal(atteso.Tipo & " " & atteso.Codice, UI(Function() griglia.Rows(0).Cells("TipoDocumento").Value & " " & griglia.Rows(0).Cells("Codice").Value))
            UI(Sub() s.btnChiudi.PerformClick())
            ' The viewer must be gone within about 10 seconds before the next document is printed.
            Assert.True(Chiuso(Of Stampa)())
        Next
        ' From the open document, a modal screen, the viewer is owned by it, so it shows in front of it.
        Dim d = Modifica(f, 9501)
        ' Button1 of frmDocumento prints the open document.
        UI(Sub() d.Button1.PerformClick())
        Dim v = Attendi(Of Stampa)()
        Assert.Same(d, UI(Function() v.Owner))
        Assert.Equal("BL 9501", UI(Function() RigheStampate(v).Rows(0).Cells("TipoDocumento").Value & " " & RigheStampate(v).Rows(0).Cells("Codice").Value))
        UI(Sub() v.btnChiudi.PerformClick())
        Assert.True(Chiuso(Of Stampa)())
        ' Annulla closes frmDocumento, ending the modal screen that Modifica started.
        UI(Sub() d.btnAnnulla.PerformClick())
    End Sub

    <Fact>
    Public Sub AssociaDocumentoAOrdine()
        Cliente(9601, "Bar Ordine")
        Articolo(9601, "Panettone", 15D, 10, 6)
        Articolo(9602, "Pandoro", 14D, 10, 6)
        Valore("INSERT INTO HeaderOrdine (Codice, CodiceCliente, Data) VALUES (9601, 9601, @p0)", Date.Today)
        ' The order line for 9601 has 20 ordered and 5 already delivered. Pandoro, 9602, has no
        ' order line.
        Valore("INSERT INTO MovimentoOrdine (Codice, CodiceHeaderOrdine, CodiceArticolo, Quantita, QuantitaConsegnata, Prezzo) VALUES (9601, 9601, 9601, 20, 5, 15)")
        Documento(9601, "BL", 9601)
        Riga(9601, 9601, 9601, 3, 15D)
        Riga(9602, 9601, 9602, 4, 14D)
        Dim f = ApriDocumenti()
        Seleziona(f.DataGridHeaderDocumenti, 9601)
        ' Cancel on the order code's prompt ends the operation.
        Dim annulla = Avvia(Sub() f.btnAssociaOrdine.PerformClick())
        ' This finds the same InputBox as RispondiInputBox, but it presses Cancel there instead of
        ' OK.
        Dim prompt = Attendi(Of Form)(Function(x) x.GetType() Is GetType(Form) AndAlso x.Controls.OfType(Of TextBox)().Any())
        UI(Sub() DirectCast(prompt.CancelButton, Button).PerformClick())
        Finito(annulla)
        Dim associa = Avvia(Sub() f.btnAssociaOrdine.PerformClick())
        RispondiInputBox("9601")
        ' The list of orders is taken only once it has rows, so the order can be selected.
        Dim ordini = Attendi(Of frmListaOrdini)(Function(o) o.grdListaOrdini.RowCount > 0)
        Seleziona(ordini.grdListaOrdini, 9601)
        UI(Sub() ordini.btnConferma.PerformClick())
        Assert.Contains("associato all'ordine", Rispondi(DialogResult.OK))
        Finito(associa)
        Assert.Equal(9601, CInt(Valore("SELECT CodiceHeaderOrdine FROM HeaderDocumento WHERE Codice = 9601")))
        ' The 3 pieces of 9601 on the document are added to those delivered, 5 + 3 = 8. 9602 gets
        ' a new order line with 0 ordered and 4 delivered.
        Assert.Equal("9601 20 8|9602 0 4", Valore("SELECT GROUP_CONCAT(CONCAT_WS(' ', CodiceArticolo, Quantita, QuantitaConsegnata) ORDER BY CodiceArticolo SEPARATOR '|') FROM MovimentoOrdine WHERE CodiceHeaderOrdine = 9601"))
    End Sub

    <Fact>
    Public Sub CambiaClienteERicalcolaIPrezzi()
        Valore("INSERT INTO NomeListino (Codice, NomeListino) VALUES (9701, 'Listino 9701')")
        Cliente(9701, "Bar Vecchio")
        ' The new customer has list 9701, where the article costs 8.5 against 10 in the base list
        ' used by the old customer, who has no list.
        Cliente(9702, "Bar Nuovo", listino:=9701)
        Articolo(9701, "Colomba", 10D, 10, 6)
        Valore("INSERT INTO Listino (Codice, CodiceArticolo, Prezzo1, Perc1, Magg1, Prezzo2, Perc2, Magg2, Note) VALUES (9701, 9701, 8.5, 0, 0, 0, 0, 0, '')")
        Documento(9701, "BL", 9701)
        Riga(9701, 9701, 9701, 2, 10D)
        Dim f = ApriDocumenti()
        Seleziona(f.DataGridHeaderDocumenti, 9701)
        ' Button1 of frmDocumenti changes the customer of the selected document.
        Dim cambia = Avvia(Sub() f.Button1.PerformClick())
        Assert.Contains("cambiare il cliente", Rispondi(DialogResult.Yes))
        ' frmClienti is awaited in its modal instance, the one opened as a picker.
        Dim clienti = Attendi(Of frmClienti)(Function(c) c.Modal)
        Seleziona(clienti.DataGridCliente, 9702)
        UI(Sub() clienti.btnConferma.PerformClick())
        ' The message lists each changed price as old --> new, with a decimal comma: 10,0000
        ' becomes 8,5.
        Assert.Contains("10,0000 --> 8,5", Rispondi(DialogResult.OK))
        Finito(cambia)
        ' The header now points to 9702, and the line keeps the new price 8.5.
        Assert.Equal("9702 8.5000", Valore("SELECT CONCAT_WS(' ', h.CodiceCliente, m.Prezzo) FROM HeaderDocumento h JOIN MovimentoDocumento m ON m.CodiceHeaderDocumento = h.Codice WHERE h.Codice = 9701"))
    End Sub

    ''' <summary>
    ''' Export of a ticked delivery note: the fixed-width file and its .smf in PathExportBolle, the
    ''' lines marked as transferred, the import command handed the file.
    ''' </summary>
    <Fact>
    Public Sub EsportaAlGestionale()
        Cliente(9801, "Bar Export")
        Articolo(9801, "Amaretti", 2D, 10, 6)
        Documento(9801, "BL", 9801)
        Riga(9801, 9801, 9801, 5, 2D)
        Dim f = ApriDocumenti()
        ' Export works on the ticked headers, not on the current row.
        Spunta(f.DataGridHeaderDocumenti, 9801)
        Dim esporta = Avvia(Sub() f.btnEsporta.PerformClick())
        Dim tipo = Attendi(Of frmTipoEsportazione)()
        UI(Sub()
               tipo.optDDT.Checked = True
               tipo.optSalva.Checked = True
               tipo.OK_Button.PerformClick()
           End Sub)
        Dim messaggio = Rispondi(DialogResult.OK)
        Finito(esporta)
        ' The path of the written file is the last non-empty line of the message, without an
        ' extension; .txt and .smf are added to it below.
        Dim file = messaggio.Split({vbCrLf, vbLf}, StringSplitOptions.RemoveEmptyEntries).Last()
        Assert.StartsWith("export/SUR_1_1_", file)
        Dim testo = IO.File.ReadAllText(file & ".txt")
        ' Each line is fixed-width: code in 20 columns, description in 60, unit in 6, then the
        ' quantity right-aligned in 13.
        Assert.StartsWith("A9801".PadRight(20) & "Amaretti".PadRight(60) & "PZ".PadRight(6) & "5".PadLeft(13), testo)
        Assert.True(IO.File.Exists(file & ".smf"))
        ' The exported line is marked Trasferito, which the check in
        ' EsportazioneEscludeIDocumentiGiaTrasferiti then relies on.
        Assert.True(CBool(Valore("SELECT Trasferito FROM MovimentoDocumento WHERE Codice = 9801")))
        Dim registro = "../../stubs/ImportGestionale/import.log"
        ' The import command runs on its own, so its log is polled up to 50 times, 100 ms apart,
        ' before the final checks.
        For i = 1 To 50
            If IO.File.Exists(registro) AndAlso IO.File.ReadAllText(registro).Contains(testo.TrimEnd()) Then Exit For
            Threading.Thread.Sleep(100)
        Next
        Assert.Contains(testo.TrimEnd(), IO.File.ReadAllText(registro))
        ' The log must also name the .txt file it was given.
        Assert.Contains("--- file " & file & ".txt", IO.File.ReadAllText(registro))
    End Sub

    <Fact>
    Public Sub UnificaBolleDelloStessoCliente()
        Cliente(9901, "Bar Unifica")
        Articolo(9901, "Pizza", 4D, 10, 1)
        Documento(9901, "BL", 9901)
        Documento(9902, "BL", 9901)
        Riga(9901, 9901, 9901, 1, 4D)
        Riga(9902, 9902, 9901, 2, 4D)
        Dim f = ApriDocumenti()
        Spunta(f.DataGridHeaderDocumenti, 9901)
        Spunta(f.DataGridHeaderDocumenti, 9902)
        Dim unifica = Avvia(Sub() f.btnUnifica.PerformClick())
        ' The merge needs no choice of document. Its only prompt is the closing message, which
        ' names the resulting delivery note.
        Dim messaggio = Rispondi(DialogResult.OK)
        Finito(unifica)
        Assert.Contains("accorpate nella bolla", messaggio)
        ' The message ends with "°" and the number of the note kept, so the number is read from
        ' after the last "°".
        Dim principale = CInt(messaggio.Substring(messaggio.LastIndexOf("°"c) + 1))
        ' Either note may be the one kept, so both are accepted.
        Assert.Contains(principale, {9901, 9902})
        Assert.Equal("Accorpata", Valore("SELECT GROUP_CONCAT(Note) FROM HeaderDocumento WHERE Codice IN (9901, 9902)"))
        ' Both lines, 9901 and 9902, end up under the document kept.
        Assert.Equal(2L, CLng(Valore("SELECT COUNT(*) FROM MovimentoDocumento WHERE CodiceHeaderDocumento = @p0 AND Codice IN (9901, 9902)", principale)))
    End Sub

    ''' <summary>FISCALIZZA: the receipt file with one line per VAT department, the document id and the total.</summary>
    <Fact>
    Public Sub FiscalizzaScontrino()
        Articolo(9951, "Torrone", 10D, 10, 1)
        Articolo(9952, "Latte", 2D, 4, 1)
        Documento(9951, "SC", Nothing)
        Riga(9951, 9951, 9951, 1, 10D)
        ' At 10 and 4 percent VAT, the lines give 10 × 1.10 = 11.00 and (3 + 1) × 2 × 1.04 = 8.32
        ' in the file, 19.32 in all.
        Riga(9952, 9951, 9952, 3, 2D)
        Riga(9953, 9951, 9952, 1, 2D)
        Dim file = "scontrini/SCONTRINO9951.TXT"
        ' The old receipt file is deleted so that only this run's output is read. File.Delete does
        ' not throw when the file is missing.
        IO.File.Delete(file)
        Dim d = Modifica(ApriDocumenti(), 9951)
        Dim fiscalizza = Avvia(Sub() d.CmdStampaFiscale.PerformClick())
        Assert.Contains("FISCALIZZARE", Rispondi(DialogResult.Yes))
        Finito(fiscalizza)
        UI(Sub() d.btnAnnulla.PerformClick())
        ' One line per VAT rate, ordered 4% then 10%, then a line with the document code in
        ' brackets and the total 19,32.
        Assert.Equal({"1021 ; 1 ; 1 ; 1 ; 1 ;  ; IVA 4% ; 8,32", "1021 ; 1 ; 1 ; 2 ; 1 ;  ; IVA 10% ; 11,00", "1028",
                      "112 ;   ; 0 ; 1 ; 1 ", "112 ; (9951) ; 0 ; 1 ; 1 ", "1030 ; 1 ; 1 ; ; 19,32 ", "1029 ; 1"},
                     IO.File.ReadAllLines(file))
    End Sub
#End Region

#Region "Rules the jobs rest on"
    ''' <summary>An equipment DDT takes the next number of its year, and keeps it on the header.</summary>
    <Fact>
    Public Sub DDTAttrezzatureProssimoNumeroDellAnno()
        Cliente(9961, "Bar Attrezzature")
        Articolo(9961, "Vetrina", 100D, 22, 1)
        Documento(9961, "BL", 9961)
        ' 7000 is the highest equipment-DDT number in the data, on a document dated today, so the
        ' new one must take 7001.
        Valore("UPDATE HeaderDocumento SET DDTAttrezzature = 7000 WHERE Codice = 9961")
        Dim f = ApriDocumenti()
        Avvia(Sub() f.btnNuovo.PerformClick())
        Dim d = Attendi(Of frmDocumento)()
        Dim codice = CInt(UI(Function() d.txtCodiceDocumento.Text))
        UI(Sub()
               ' The equipment DDT option and the customer are set in one block, and the number
               ' appears as soon as both are given.
               d.rdbDDTAttrezzature1.PerformClick()
               d.cmbCodiceCliente.SelectedValue = 9961
           End Sub)
        Assert.Equal("7001", UI(Function() d.txtDDTAttrezzature.Text))
        AggiungiRiga(d, "A9961", "1")
        UI(Sub() d.btnConferma.PerformClick())
        ' The document is stored as BL, with the number 7001 kept on its header.
        Assert.Equal("BL 9961 7001", Valore("SELECT CONCAT_WS(' ', TipoDocumento, CodiceCliente, DDTAttrezzature) FROM HeaderDocumento WHERE Codice = @p0", codice))
    End Sub

    ''' <summary>A delivery note needs its customer: without one no line and no header is written.</summary>
    <Fact>
    Public Sub BollaSenzaClienteRifiutata()
        Articolo(9971, "Ciambella", 2D, 10, 1)
        Dim f = ApriDocumenti()
        Avvia(Sub() f.btnNuovo.PerformClick())
        Dim d = Attendi(Of frmDocumento)()
        Dim codice = CInt(UI(Function() d.txtCodiceDocumento.Text))
        UI(Sub()
               d.rdbBolla.PerformClick()
               ' SelectedIndex -1 clears whatever customer the new document got when it opened.
               d.cmbCodiceCliente.SelectedIndex = -1
           End Sub)
        Invio(d.txtCodiceGenerale, "A9971")
        UI(Sub() d.txtQuantita.Text = "1")
        Dim aggiungi = Avvia(Sub() d.btnAggiungi.PerformClick())
        ' Aggiungi stops at the warning, so no line is added and no header is created for the
        ' document.
        Assert.Equal("selezionare un cliente", Rispondi(DialogResult.OK))
        Finito(aggiungi)
        UI(Sub() d.btnAnnulla.PerformClick())
        ' Annulla leaves nothing behind: no header under the code shown and no line for the
        ' article.
        Assert.Equal(0L, CLng(Valore("SELECT COUNT(*) FROM HeaderDocumento WHERE Codice = @p0", codice)))
        Assert.Equal(0L, CLng(Valore("SELECT COUNT(*) FROM MovimentoDocumento WHERE CodiceArticolo = 9971")))
    End Sub

    ''' <summary>A document already transferred is left out of the export, with a warning.</summary>
    <Fact>
    Public Sub EsportazioneEscludeIDocumentiGiaTrasferiti()
        Cliente(9981, "Bar Trasferito")
        Articolo(9981, "Savoiardi", 2D, 10, 6)
        Documento(9981, "BL", 9981)
        Riga(9981, 9981, 9981, 5, 2D)
        ' Marking the line Trasferito is what makes the document count as already exported.
        Valore("UPDATE MovimentoDocumento SET Trasferito = 1 WHERE Codice = 9981")
        Dim f = ApriDocumenti()
        Spunta(f.DataGridHeaderDocumenti, 9981)
        Dim esporta = Avvia(Sub() f.btnEsporta.PerformClick())
        ' The warning comes before frmTipoEsportazione opens, so it is answered first.
        Assert.Contains("Il documento 9981 risulta gia esportato", Rispondi(DialogResult.OK))
        Dim tipo = Attendi(Of frmTipoEsportazione)()
        UI(Sub()
               ' The cancel is pressed from the confirmation page, to show that leaving from there
               ' writes nothing.
               tipo.pnlTab.SelectedTab = tipo.pgConferma
               tipo.Cancel_Button.PerformClick()
           End Sub)
        Finito(esporta)
        ' No other message must follow the cancel.
        Assert.Null(MessaggioAperto())
    End Sub

    ''' <summary>Only delivery notes of one customer are merged: a return among them stops the merge.</summary>
    <Fact>
    Public Sub UnificaRifiutaDocumentiNonBolla()
        Cliente(9991, "Bar Reso")
        Articolo(9991, "Tramezzini", 2D, 10, 6)
        Documento(9991, "BL", 9991)
        ' A return (RS) of the same customer is enough to stop the merge, even though the customer
        ' matches.
        Documento(9992, "RS", 9991)
        Riga(9991, 9991, 9991, 1, 2D)
        Riga(9992, 9992, 9991, 1, 2D)
        Dim f = ApriDocumenti()
        Spunta(f.DataGridHeaderDocumenti, 9991)
        Spunta(f.DataGridHeaderDocumenti, 9992)
        Dim unifica = Avvia(Sub() f.btnUnifica.PerformClick())
        Assert.Contains("Puoi accorpare solo documenti di tipo bolla dello stesso cliente", Rispondi(DialogResult.OK))
        Finito(unifica)
        ' Both notes keep an empty Note, so the refused merge has touched neither document.
        Assert.Equal(2L, CLng(Valore("SELECT COUNT(*) FROM HeaderDocumento WHERE Codice IN (9991, 9992) AND Note = ''")))
    End Sub
#End Region
End Class
