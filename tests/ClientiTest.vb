Imports System.IO
Imports Zalsarex

''' <summary>
''' The customers screen (frmMain's button "Clienti") and its dialogs: list, new, modify, delete,
''' import, locked customers, custom prices, pick mode and print. Each test makes its own rows,
''' with management codes of its own, and closes the screen it opened.
''' </summary>
Public Class ClientiTest

#Region "Jobs"
    <Fact>
    Public Sub ElencoConFiltriListinoEPadrePerNome()
        ' Builds a parent, a child linked to both the new price list and the parent, and a
        ' supplier with Tipo 1. The child's Listino and Padre are stored as codes but must be
        ' shown by name.
        Dim listino = NuovoListino("Listino Elenco")
        Dim padre = RigaCliente("EL-P", "Elenco Padre", 0)
        Dim figlio = RigaCliente("EL-F", "Elenco Figlio", 0, listino, padre)
        Dim fornitore = RigaCliente("EL-S", "Elenco Fornitore", 1)
        Dim f = ApriClienti()
        Try
            ' Only "Fornitori" ticked, then refresh: the supplier and no customer.
            UI(Sub()
                   f.chkClienti.Checked = False
                   f.chkFornitori.Checked = True
               End Sub)
            ' After the toggles change, ToolStripButton3 reloads the grid. Clic waits for its
            ' handler, so the grid is read only after it is done.
            Clic(f.ToolStripButton3)
            ' CodiciInGriglia turns the Codice column into integers, so the rows compare with the
            ' Integer codes RigaCliente returns.
            Assert.Contains(fornitore, CodiciInGriglia(f.DataGridCliente))
            Assert.DoesNotContain(figlio, CodiciInGriglia(f.DataGridCliente))
            ' Only "Clienti": the customers, price list and parent shown by name.
            UI(Sub()
                   f.chkFornitori.Checked = False
                   f.chkClienti.Checked = True
               End Sub)
            Clic(f.ToolStripButton3)
            Assert.DoesNotContain(fornitore, CodiciInGriglia(f.DataGridCliente))
            ' TestoCella reads the formatted text of the visible cell, so this checks the
            ' displayed name rather than the stored code.
            Assert.Equal("Listino Elenco", TestoCella(f.DataGridCliente, figlio, "Listino"))
            Assert.Equal("Elenco Padre", TestoCella(f.DataGridCliente, figlio, "Padre"))
        Finally
            Chiudi(f)
        End Try
    End Sub

    <Fact>
    Public Sub NuovoClienteConListinoEPadre()
        Dim listino = NuovoListino("Listino Nuovo")
        Dim padre = RigaCliente("NU-P", "Nuovo Padre", 0)
        Dim f = ApriClienti()
        Try
            ' Neither toggle ticked: the list shows customers and suppliers.
            UI(Sub()
                   f.chkClienti.Checked = False
                   f.chkFornitori.Checked = False
               End Sub)
            ' btnNuovo brings up frmAddCliente while its click is still running. Avvia lets
            ' Attendi find the dialog, and Finito(r) returns only after Conferma closes it.
            Dim r = Avvia(Sub() f.btnNuovo.PerformClick())
            Dim d = Attendi(Of frmAddCliente)()
            UI(Sub()
                   d.txtCodiceGestionale.Text = "NU-1"
                   d.txtRagioneSociale.Text = "Nuovo Cliente"
                   d.txtCitta.Text = "Lodi"
                   d.cmbListino.SelectedValue = listino
                   d.chkClienteDi.CheckState = CheckState.Checked
                   d.cmbClienteDi.SelectedValue = padre
                   d.chkFornitore.Checked = True
               End Sub)
            Clic(d.btnConferma)
            Finito(r)
            ' The dialog assigns the Codice, so the test reads it back through the management code
            ' it typed.
            Dim codice = CInt(Valore("SELECT Codice FROM Cliente WHERE CodiceGestionale=@p0", "NU-1"))
            ' Expected fields in order are name, city, price list, parent, Tipo and the last flag.
            ' Tipo is 1 because Fornitore was ticked, and the flag stays 0. With listino 7 and
            ' padre 8 the string is "Nuovo Cliente|Lodi|7|8|1|0".
            Assert.Equal("Nuovo Cliente|Lodi|" & listino & "|" & padre & "|1|0", Valore(
                "SELECT CONCAT(RagioneSociale,'|',Citta,'|',Listino,'|',Padre,'|',Tipo,'|',SyncErwin) FROM Cliente WHERE Codice=@p0", codice))
            ' Both toggles were cleared, so the grid must list the new row even though its Tipo is
            ' 1.
            Assert.Contains(codice, CodiciInGriglia(f.DataGridCliente))
        Finally
            Chiudi(f)
        End Try
    End Sub

    <Fact>
    Public Sub ModificaCliente()
        Dim listino = NuovoListino("Listino Modifica")
        Dim padre = RigaCliente("MO-P", "Modifica Padre", 0)
        Dim codice = RigaCliente("MO-1", "Modifica Prima", 0, listino, padre)
        Dim f = ApriClienti()
        Try
            ' Seleziona makes this record the current row, so btnModifica edits it. It throws if
            ' the code is not in the grid.
            Seleziona(f.DataGridCliente, codice)
            Dim r = Avvia(Sub() f.btnModifica.PerformClick())
            Dim d = Attendi(Of frmModificaCliente)()
            ' The dialog shows the record: its code, price list and parent.
            Assert.Equal("MO-1", UI(Function() d.txtCodiceGestionale.Text))
            Assert.Equal(listino, UI(Function() CInt(d.cmbListino.SelectedValue)))
            Assert.Equal(padre, UI(Function() CInt(d.cmbClienteDi.SelectedValue)))
            ' A stored Padre must also leave chkClienteDi ticked and the parent combo enabled.
            Assert.True(UI(Function() d.chkClienteDi.Checked AndAlso d.cmbClienteDi.Enabled))
            UI(Sub()
                   d.txtRagioneSociale.Text = "Modifica Dopo"
                   d.txtProvincia.Text = "MI"
               End Sub)
            Clic(d.btnConferma)
            Finito(r)
            ' The fields left alone must survive the edit. The code, price list, parent and Tipo 0
            ' come back unchanged, beside the two changed fields.
            Assert.Equal("MO-1|Modifica Dopo|MI|" & listino & "|" & padre & "|0", Valore(
                "SELECT CONCAT(CodiceGestionale,'|',RagioneSociale,'|',Provincia,'|',Listino,'|',Padre,'|',Tipo) FROM Cliente WHERE Codice=@p0", codice))
            ' The screen's grid must show the new name once the dialog has closed, with no manual
            ' refresh.
            Assert.Equal("Modifica Dopo", TestoCella(f.DataGridCliente, codice, "RagioneSociale"))
        Finally
            Chiudi(f)
        End Try
    End Sub

    <Fact>
    Public Sub CancellaClienteEIlSuoListino()
        ' A Listino row under the customer's Codice lets the test check that deleting the customer
        ' removes its prices too.
        Dim codice = RigaCliente("CA-1", "Da Cancellare", 0)
        Dim articolo = RigaArticolo("CA-A", "")
        Valore("INSERT INTO Listino (Codice, CodiceArticolo, Prezzo1) VALUES (@p0, @p1, 2)", codice, articolo)
        Dim f = ApriClienti()
        Try
            Seleziona(f.DataGridCliente, codice)
            Dim r = Avvia(Sub() f.btnCancella.PerformClick())
            ' Rispondi answers the confirmation box with Yes and returns its text, which must
            ' match exactly.
            Assert.Equal("Vuoi davvero eliminare il cliente?", Rispondi(DialogResult.Yes))
            Finito(r)
            ' COUNT(*) goes through CLng, so the comparison with 0L holds whatever integer type
            ' the query returns.
            Assert.Equal(0L, CLng(Valore("SELECT COUNT(*) FROM Cliente WHERE Codice=@p0", codice)))
            Assert.Equal(0L, CLng(Valore("SELECT COUNT(*) FROM Listino WHERE Codice=@p0", codice)))
            Assert.DoesNotContain(codice, CodiciInGriglia(f.DataGridCliente))
        Finally
            Chiudi(f)
        End Try
    End Sub

    <Fact>
    Public Sub ImportaDaFile()
        ' IM-NOTO already exists, so the file's second line must update it rather than insert a
        ' new row.
        Dim noto = RigaCliente("IM-NOTO", "Vecchio Nome", 0)
        ' A fresh folder per call keeps this file apart from any other run.
        Dim csv = Path.Combine(CartellaTemp(), "anagrafica.csv")
        File.WriteAllLines(csv, {
            RigaCsv("C", "IM-NUOVO", "Nuovo Importato", "Via Roma 1", "26900", "Lodi"),
            RigaCsv("C", "IM-NOTO", "Nome Aggiornato", "Via Po 2", "20100", "Milano"),
            "riga;troppo;corta"})
        Dim f = ApriClienti()
        Try
            ' btnSyncErwin starts the import, and ScegliFile supplies the CSV path to the file
            ' prompt that click opens.
            Dim r = Avvia(Sub() f.btnSyncErwin.PerformClick())
            ScegliFile(csv)
            ' One count per line. IM-NUOVO is inserted, IM-NOTO is updated, and the three-field
            ' line is an error.
            Assert.Equal("Inseriti: 1 - Aggiornati: 1 - Errori: 1", ChiudiMessaggio())
            Finito(r)
            ' A new row from a type "C" line must get Tipo 0 and the last flag set to 1.
            Assert.Equal("Nuovo Importato|Lodi|0|1", Valore(
                "SELECT CONCAT(RagioneSociale,'|',Citta,'|',Tipo,'|',SyncErwin) FROM Cliente WHERE CodiceGestionale=@p0", "IM-NUOVO"))
            ' The update keeps Codice noto and overwrites name and city. It also sets the flag to
            ' 1, where RigaCliente left 0.
            Assert.Equal("Nome Aggiornato|Milano|1", Valore(
                "SELECT CONCAT(RagioneSociale,'|',Citta,'|',SyncErwin) FROM Cliente WHERE Codice=@p0", noto))
        Finally
            Chiudi(f)
        End Try
    End Sub

    <Fact>
    Public Sub ClientiBloccatiAggiungiERimuovi()
        RigaCliente("LK-1", "Da Bloccare", 0)
        ' LOCK shows only on a start in full mode (Ctrl+Shift held).
        UI(Sub() Main.AVVIO_MODALITA_UTENTE = False)
        Dim f = ApriClienti()
        Try
            Dim r = Avvia(Sub() f.btnClientiStorici.PerformClick())
            Dim d = Attendi(Of frmClientiLock)()
            ' Here Seleziona matches the Codice column as text, so the management code "LK-1"
            ' finds the row.
            Seleziona(d.grdClienti, "LK-1")
            Clic(d.btnAggiungi)
            ' Aggiungi stores the code in ClientiLock and takes the row out of grdClienti.
            Assert.Equal(1L, CLng(Valore("SELECT COUNT(*) FROM ClientiLock WHERE Codice=@p0", "LK-1")))
            Assert.DoesNotContain("LK-1", Codici(d.grdClienti))
            Seleziona(d.grdLock, "LK-1")
            ' cmdElimina reverses it: the row leaves both ClientiLock and grdLock.
            Clic(d.cmdElimina)
            Assert.Equal(0L, CLng(Valore("SELECT COUNT(*) FROM ClientiLock WHERE Codice=@p0", "LK-1")))
            Assert.DoesNotContain("LK-1", Codici(d.grdLock))
            UI(Sub() d.Close())
            Finito(r)
        Finally
            ' Restored in Finally, so a failure cannot leave full mode on for the tests that
            ' follow.
            UI(Sub() Main.AVVIO_MODALITA_UTENTE = True)
            Chiudi(f)
        End Try
    End Sub

    <Fact>
    Public Sub PrezzoPersonalizzatoAggiungiModificaCancella()
        ' altro already has price 9 for this customer. That price must still be there after
        ' Cancella removes PP-A's price.
        Dim cliente = RigaCliente("PP-1", "Prezzi Cliente", 0)
        Dim articolo = RigaArticolo("PP-A", "8001234500011")
        Dim altro = RigaArticolo("PP-B", "")
        Valore("INSERT INTO Listino (Codice, CodiceArticolo, Prezzo1) VALUES (@p0, @p1, 9)", cliente, altro)
        Dim f = ApriClienti()
        Try
            Seleziona(f.DataGridCliente, cliente)
            ' Button1 opens frmPrezzoPersonalizzato for the selected customer. r stays running
            ' until btnChiudi closes it.
            Dim r = Avvia(Sub() f.Button1.PerformClick())
            Dim d = Attendi(Of frmPrezzoPersonalizzato)()
            ' By management code: no price yet, so Aggiungi.
            Cerca(d, "PP-A")
            ' The price is typed with a comma and stored as 2.5.
            UI(Sub() d.txtPrezzo.Text = "2,50")
            Clic(d.btnAggiungi)
            Assert.Equal(2.5D, CDec(Valore("SELECT Prezzo1 FROM Listino WHERE Codice=@p0 AND CodiceArticolo=@p1", cliente, articolo)))
            ' By barcode: the price is shown, and Conferma changes it.
            Cerca(d, "8001234500011")
            ' Lookup by barcode resolves to the article, so the code box is rewritten to PP-A.
            Assert.Equal("PP-A", UI(Function() d.txtCodiceGenerale.Text))
            ' CDec reads the shown text in the current culture, and it must equal the 2.5 saved
            ' above.
            Assert.Equal(2.5D, UI(Function() CDec(d.txtPrezzo.Text)))
            UI(Sub() d.txtPrezzo.Text = "3,10")
            ' btnConfermaModifica changes the existing row. The query returns the single price
            ' 3.1.
            Clic(d.btnConfermaModifica)
            Assert.Equal(3.1D, CDec(Valore("SELECT Prezzo1 FROM Listino WHERE Codice=@p0 AND CodiceArticolo=@p1", cliente, articolo)))
            ' Cancella takes this article's price away, not the customer's other prices.
            Cerca(d, "PP-A")
            ' Cancella asks for confirmation, so it runs through Avvia. Rispondi answers Yes
            ' before Finito waits for the click.
            Dim c = Avvia(Sub() d.btnCancella.PerformClick())
            Rispondi(DialogResult.Yes)
            Finito(c)
            Assert.Equal(0L, CLng(Valore("SELECT COUNT(*) FROM Listino WHERE Codice=@p0 AND CodiceArticolo=@p1", cliente, articolo)))
            Assert.Equal(1L, CLng(Valore("SELECT COUNT(*) FROM Listino WHERE Codice=@p0 AND CodiceArticolo=@p1", cliente, altro)))
            ' Closing the dialog lets the outer Button1 click, r, finish.
            Clic(d.btnChiudi)
            Finito(r)
        Finally
            Chiudi(f)
        End Try
    End Sub

    <Fact>
    Public Sub ModalitaSceltaRestituisceIlCodice()
        Dim cliente = RigaCliente("SC-1", "Da Scegliere", 0)
        Dim fornitore = RigaCliente("SC-F", "Fornitore Non Scelto", 1)
        Dim scelto As String = Nothing
        ' avvia(True, True) shows the screen as a modal picker. scelto is set only when the call
        ' returns, after Conferma.
        Dim r = Avvia(Sub() scelto = Global.Zalsarex.My.MyProject.Forms.frmClienti.avvia(True, True))
        Try
            ' The Modal predicate picks the picker, not an MDI copy of frmClienti.
            Dim f = Attendi(Of frmClienti)(Function(x) x.Modal)
            ' Only customers are offered.
            Assert.DoesNotContain(fornitore, CodiciInGriglia(f.DataGridCliente))
            Seleziona(f.DataGridCliente, cliente)
            Clic(f.btnConferma)
            Finito(r)
            ' The picker returns the integer Codice as a string, so 42 comes back as "42".
            Assert.Equal(CStr(cliente), scelto)

            ' With the customers screen open, from a new order's button "...".
            ApriClienti()
            Premi("btnOrdini")
            Dim ordini = Attendi(Of frmOrdini)()
            Dim nuovo = Avvia(Sub() ordini.btnNuovo.PerformClick())
            Dim o = Attendi(Of frmOrdine)()
            Dim s = Avvia(Sub() o.btnSceltaCliente.PerformClick())
            ' x.Modal picks the picker over the MDI frmClienti opened above.
            Dim p = Attendi(Of frmClienti)(Function(x) x.Modal)
            Seleziona(p.DataGridCliente, cliente)
            Clic(p.btnConferma)
            Finito(s)
            ' The chosen customer must land in the order's customer combo as its SelectedValue.
            Assert.Equal(cliente, UI(Function() CInt(o.cmbCodiceCliente.SelectedValue)))
            ' The order dialog is closed first so the btnNuovo click can end. The orders screen is
            ' closed after it.
            UI(Sub() o.Close())
            Finito(nuovo)
            UI(Sub() ordini.Close())
        Finally
            Chiudi(Nothing)
        End Try
    End Sub

    <Fact>
    Public Sub StampaElencoClienti()
        RigaCliente("ST-1", "Da Stampare", 0)
        Dim f = ApriClienti()
        Try
            ' TTStampaCliente opens a Stampa form, and no message box may appear with it.
            Clic(f.TTStampaCliente)
            Dim s = Attendi(Of Stampa)()
            Try
                Assert.Null(MessaggioAperto())
                ' Report rows are read from the DataGridView inside the viewer, one
                ' CodiceGestionale per row.
                Dim righe = UI(Function() GrigliaReport(s).Rows.Cast(Of DataGridViewRow)().Select(Function(x) CStr(x.Cells("CodiceGestionale").Value)).ToList())
                Assert.Contains("ST-1", righe)
            Finally
                ' The inner Finally closes the report even when an assert fails, before Chiudi
                ' deals with the screen.
                UI(Sub() s.Close())
            End Try
        Finally
            Chiudi(f)
        End Try
    End Sub
#End Region

#Region "Rules and refusals"
    <Fact>
    Public Sub NuovoSenzaCodiceGestionaleRifiutato()
        Dim f = ApriClienti()
        Try
            ' Counted before and after the refusal, so no row may be written.
            Dim prima = CLng(Valore("SELECT COUNT(*) FROM Cliente"))
            Dim r = Avvia(Sub() f.btnNuovo.PerformClick())
            Dim d = Attendi(Of frmAddCliente)()
            ' Typing and Conferma run together under Avvia because the click raises a message box.
            ' ChiudiMessaggio closes that box and returns its text.
            Dim c = Avvia(Sub()
                              d.txtRagioneSociale.Text = "Senza Codice"
                              d.btnConferma.PerformClick()
                          End Sub)
            Assert.Equal("Errore: Tentativo di creare un cliente con codice gestionale vuoto", ChiudiMessaggio())
            Finito(c)
            ' The dialog stays open after the refusal so the code can still be filled in. Annulla
            ' then closes it.
            Assert.True(UI(Function() d.Visible))
            Assert.Equal(prima, CLng(Valore("SELECT COUNT(*) FROM Cliente")))
            Clic(d.btnAnnulla)
            Finito(r)
        Finally
            Chiudi(f)
        End Try
    End Sub

    <Fact>
    Public Sub CancellaRifiutataConOrdiniODocumenti()
        Dim conOrdine = RigaCliente("RF-O", "Con Ordine", 0)
        Dim conDocumento = RigaCliente("RF-D", "Con Documento", 0)
        ' Each header takes its Codice from its own counter and ties one customer to an order or a
        ' document.
        Valore("INSERT INTO HeaderOrdine (Codice, CodiceCliente, Data) VALUES (@p0, @p1, NOW())",
               UI(Function() CInt(Main.assegnaProgressivo("CodiceOrdine"))), conOrdine)
        Valore("INSERT INTO HeaderDocumento (Codice, CodiceCliente, TipoDocumento, Data) VALUES (@p0, @p1, 'BL', NOW())",
               UI(Function() CInt(Main.assegnaProgressivo("CodiceDocumento"))), conDocumento)
        Dim f = ApriClienti()
        Try
            ' Each case pairs a customer with the exact message btnCancella must show instead of
            ' deleting.
            For Each caso In {Tuple.Create(conOrdine, "Il cliente ha ordini associati, non si può cancellare"),
                              Tuple.Create(conDocumento, "Il cliente ha documenti associati, non si può cancellare")}
                Seleziona(f.DataGridCliente, caso.Item1)
                Dim r = Avvia(Sub() f.btnCancella.PerformClick())
                Assert.Equal(caso.Item2, ChiudiMessaggio())
                Finito(r)
                ' The customer row is still there after the refusal.
                Assert.Equal(1L, CLng(Valore("SELECT COUNT(*) FROM Cliente WHERE Codice=@p0", caso.Item1)))
            Next
        Finally
            Chiudi(f)
        End Try
    End Sub

    <Fact>
    Public Sub DopoUnaSceltaLaSchermataHaDiNuovoImporta()
        ' A picker is opened and cancelled first. The MDI screen opened afterwards must show
        ' import and hide Conferma again.
        Dim r = Avvia(Sub() Global.Zalsarex.My.MyProject.Forms.frmClienti.avvia(True, True))
        Dim scelta = Attendi(Of frmClienti)(Function(x) x.Modal)
        Clic(scelta.btnAnnulla)
        Finito(r)
        Dim f = ApriClienti()
        Try
            Assert.True(UI(Function() f.btnSyncErwin.Visible))
            Assert.False(UI(Function() f.btnConferma.Visible))
        Finally
            Chiudi(f)
        End Try
    End Sub
#End Region

#Region "Helpers"
    ''' <summary>Presses "Clienti" in frmMain's bar and returns the screen it opens.</summary>
    Private Function ApriClienti() As frmClienti
        Premi("btnClienti")
        ' The MdiParent predicate skips any modal picker copy of frmClienti.
        Return Attendi(Of frmClienti)(Function(x) x.MdiParent IsNot Nothing)
    End Function

    ''' <summary>Closes the screen, and whatever a failed test left open over it.</summary>
    Private Sub Chiudi(f As frmClienti)
        UI(Sub()
               ' The forms are copied with ToList because Close changes OpenForms. Reverse closes
               ' the most recently opened forms first.
               For Each x In Application.OpenForms.Cast(Of Form)().Reverse().ToList()
                   ' Only modal forms other than Main are closed here. MDI children other than f
                   ' are left open.
                   If x IsNot Main AndAlso x.Modal Then x.Close()
               Next
               ' The test may already have closed f, so a disposed form is skipped.
               If f IsNot Nothing AndAlso Not f.IsDisposed Then f.Close()
           End Sub)
    End Sub

    ''' <summary>A price list name, as the Listini screen writes it (its code from the counter).</summary>
    Private Function NuovoListino(nome As String) As Integer
        ' Uses the CodiceCliente counter, the same one RigaCliente uses.
        Dim codice = UI(Function() CInt(Main.assegnaProgressivo("CodiceCliente")))
        Valore("INSERT INTO NomeListino (Codice, NomeListino) VALUES (@p0, @p1)", codice, nome)
        Return codice
    End Function

    ''' <summary>A Cliente row as the management software's import leaves it.</summary>
    Private Function RigaCliente(gestionale As String, nome As String, tipo As Integer, Optional listino As Object = Nothing, Optional padre As Object = Nothing) As Integer
        Dim codice = UI(Function() CInt(Main.assegnaProgressivo("CodiceCliente")))
        ' Listino and Padre become DBNull when they are not given. The last flag starts at 0, so
        ' tests can see a dialog or the import change it.
        Valore("INSERT INTO Cliente (Codice, CodiceGestionale, RagioneSociale, Listino, Padre, Tipo, SyncErwin) VALUES (@p0, @p1, @p2, @p3, @p4, @p5, 0)",
               codice, gestionale, nome, If(listino, DBNull.Value), If(padre, DBNull.Value), tipo)
        Return codice
    End Function

    ''' <summary>An article, and its barcode when one is given.</summary>
    Private Function RigaArticolo(gestionale As String, barcode As String) As Integer
        Dim codice = UI(Function() CInt(Main.assegnaProgressivo("CodiceArticolo")))
        Valore("INSERT INTO Articolo (Codice, CodiceGestionale, Descrizione, Prezzo) VALUES (@p0, @p1, @p2, 1)", codice, gestionale, "Articolo " & gestionale)
        ' An empty barcode means no Barcode row, as for CA-A and PP-B.
        If barcode <> "" Then
            Dim bc = UI(Function() CInt(Main.assegnaProgressivo("CodiceBarCode")))
            Valore("INSERT INTO Barcode (Codice, Barcode, CodiceArticolo) VALUES (@p0, @p1, @p2)", bc, barcode, codice)
        End If
        Return codice
    End Function

    ''' <summary>A line of the management software's export: 25 fields, ';'-separated.</summary>
    Private Function RigaCsv(tipo As String, gestionale As String, nome As String, via As String, cap As String, citta As String) As String
        ' campi(24) gives 25 slots, indexes 0 to 24. All start empty, so the join always writes 24
        ' separators.
        Dim campi(24) As String
        For i = 0 To 24 : campi(i) = "" : Next
        ' Fixed positions are 1 type, 2 code, 4 name, 6 street, 7 postcode and 8 city. Positions
        ' 9, 10 and 16 get fixed values.
        campi(1) = tipo : campi(2) = gestionale : campi(4) = nome : campi(6) = via : campi(7) = cap
        campi(8) = citta : campi(9) = "XX" : campi(10) = "01234567890" : campi(16) = "0123 456789"
        Return String.Join(";", campi)
    End Function

    Private Function CartellaTemp() As String
        ' The GUID in the name gives each call a new folder.
        Dim d = Path.Combine(Path.GetTempPath(), "ClientiTest-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(d)
        Return d
    End Function

    Private Function Tutti(c As Control) As IEnumerable(Of Control)
        ' Walks depth-first, each control before its descendants, recursively and lazily.
        Return c.Controls.Cast(Of Control)().SelectMany(Function(x) {x}.Concat(Tutti(x)))
    End Function

    ''' <summary>Types a code in the price dialog and presses Enter.</summary>
    Private Sub Cerca(d As frmPrezzoPersonalizzato, testo As String)
        UI(Sub() d.txtCodiceGenerale.Text = testo)
        ' OnKeyPress is protected, so reflection calls it on the text box with Enter (ChrW(13)),
        ' as a keystroke would. Finito waits for whatever lookup that starts.
        Finito(Avvia(Sub() GetType(Control).GetMethod("OnKeyPress", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(d.txtCodiceGenerale, {New KeyPressEventArgs(ChrW(13))})))
    End Sub

    ''' <summary>
    ''' Clicks and waits for the handler: a message box it leaves open fails the test (Finito's
    ''' time-out) instead of blocking it.
    ''' </summary>
    Private Sub Clic(b As Button)
        Finito(Avvia(Sub() b.PerformClick()))
    End Sub

    Private Sub Clic(b As ToolStripButton)
        ' Same as the Button overload, for toolbar buttons.
        Finito(Avvia(Sub() b.PerformClick()))
    End Sub

    ''' <summary>The grid that shows what the screen shows (the grid stand-in draws on a DataGridView).</summary>
    Private Function Vista(g As Janus.Windows.GridEX.GridEX) As DataGridView
        ' Takes the first DataGridView among the grid's descendant controls.
        Return Tutti(g).OfType(Of DataGridView)().First()
    End Function

    ''' <summary>The column "Codice" of every record the grid shows.</summary>
    Private Function Codici(g As Janus.Windows.GridEX.GridEX) As List(Of String)
        ' Codice is read as text whatever its stored type, so grids with text codes work too.
        Return UI(Function() g.GetRows().Select(Function(x) CStr(x.Cells("Codice").Value)).ToList())
    End Function

    Private Function CodiciInGriglia(g As Janus.Windows.GridEX.GridEX) As List(Of Integer)
        ' CInt throws on a non-numeric code, so this suits only grids whose Codice is an integer.
        Return Codici(g).Select(Function(x) CInt(x)).ToList()
    End Function

    ''' <summary>Makes the record with this Codice the grid's current row, as a click on it does.</summary>
    Private Sub Seleziona(g As Janus.Windows.GridEX.GridEX, codice As Object)
        UI(Sub()
               Dim righe = g.GetRows()
               For i = 0 To righe.Length - 1
                   ' g.Row takes the index of the first match, and Return stops the search there.
                   If CStr(righe(i).Cells("Codice").Value) = CStr(codice) Then g.Row = i : Return
               Next
               ' When no row matches, it throws rather than leaving another row current.
               Throw New InvalidOperationException("riga non trovata: " & CStr(codice))
           End Sub)
    End Sub

    ''' <summary>The text shown in a column of the record with this Codice.</summary>
    Private Function TestoCella(g As Janus.Windows.GridEX.GridEX, codice As Integer, colonna As String) As String
        Seleziona(g, codice)
        Return UI(Function()
                      Dim v = Vista(g)
                      ' Finds the DataGridView column whose header equals the caption of the named
                      ' GridEX column.
                      Dim col = v.Columns.Cast(Of DataGridViewColumn)().First(Function(c) c.HeaderText = g.RootTable.Columns(colonna).Caption)
                      ' Relies on CurrentRow following the row Seleziona just set. FormattedValue
                      ' gives the shown text, such as a name instead of a code.
                      Return CStr(v.CurrentRow.Cells(col.Index).FormattedValue)
                  End Function)
    End Function

    Private Function GrigliaReport(s As Stampa) As DataGridView
        ' Finds the report's grid the way Vista does, inside CrystalReportViewer1.
        Return Tutti(s.CrystalReportViewer1).OfType(Of DataGridView)().First()
    End Function
#End Region
End Class
