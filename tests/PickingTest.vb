Imports System.IO
Imports Zalsarex

''' <summary>
''' The picking screen (frmMain's button "Picking") and the automatic receipts. The barcode
''' terminals are another program: a test writes Picking rows as they do, one session per
''' terminal and key, with a terminal code and a key of its own. Each test makes its customer,
''' article, barcode and lot, and closes the screen it opened.
''' </summary>
Public Class PickingTest

#Region "Jobs"
    ''' <summary>
    ''' The grid is expected to show one entry per pair of IDTerminale and Chiave, so the two E1
    ''' rows collapse into a single session while E2 stays a session of its own.
    ''' </summary>
    <Fact>
    Public Sub SessioniPerTerminaleEChiaveConRigheEQuantita()
        Dim art = RigaArticolo("PK-E1", "8009000000011", 2D)
        ' Both E1 rows share the barcode and the key, so they belong to one session and their
        ' quantities 2 and 3.5 add up to the total checked below; the lot is an empty string here,
        ' not NULL.
        Sessione("E1", "111-BL", "8009000000011", 2, "")
        Sessione("E1", "111-BL", "8009000000011", 3.5, "")
        Sessione("E2", "112-RS", "8009000000011", 1, "")
        Dim p = ApriPicking()
        Try
            ' Each grid row is flattened to "terminal|key" inside UI, because the grid is read on
            ' the program's UI thread; the list is then checked on the test thread.
            Dim sessioni = UI(Function() p.dgvPicking.Rows.Cast(Of DataGridViewRow)().Select(Function(r) CStr(r.Cells("IDTerminale").Value) & "|" & CStr(r.Cells("Chiave").Value)).ToList())
            Assert.Contains("E1|111-BL", sessioni)
            Assert.Contains("E2|112-RS", sessioni)
            ' The lines and the quantity of the chosen session; its key's suffix chooses the document.
            ScegliSessione(p, "E1", "111-BL")
            ' Two lines, not one: the session's rows stay separate lines even with the same
            ' barcode, and the label shows the sum 2 + 3.5 with a comma as 5,5.
            Assert.Equal(2, UI(Function() p.dgvNuovoDocumento.Rows.Count))
            Assert.Equal("Righe: 2    Tot. Quantità: 5,5", UI(Function() p.lblQta.Text))
            ' Key 111-BL ends in BL and selects the delivery-note option; 112-RS, checked next,
            ' ends in RS and selects the return option.
            Assert.True(UI(Function() p.rdbBolla.Checked))
            ScegliSessione(p, "E2", "112-RS")
            ' The description is the text RigaArticolo builds from the article's code, which shows
            ' that the session's barcode was resolved to that article.
            Assert.Equal("Articolo PK-E1", UI(Function() CStr(p.dgvNuovoDocumento.Rows(0).Cells("Descrizione").Value)))
            Assert.True(UI(Function() p.rdbReso.Checked))
        Finally
            Chiudi(p)
        End Try
    End Sub

    ''' <summary>
    ''' The two rows, one with lot LB01 and one with a NULL lot, are expected to become two movement
    ''' lines priced from the article's 5.5, and the reload is expected to undo the whole document.
    ''' </summary>
    <Fact>
    Public Sub BollaDaSessioneConPrezzoELottoPoiRiportataNelPicking()
        Dim cliente = RigaCliente("PK-B", "Bolla Cliente")
        Dim art = RigaArticolo("PK-B1", "8009000000028", 5.5D)
        ' The lot has to exist for this article before a session row names it.
        RigaLotto("LB01", art)
        Sessione("B1", "121-BL", "8009000000028", 3, "LB01")
        ' Passing Nothing makes Sessione write DBNull into Lotto, so this line is expected to show
        ' '-' through COALESCE.
        Sessione("B1", "121-BL", "8009000000028", 1, Nothing)
        Dim p = ApriPicking()
        Try
            ScegliSessione(p, "B1", "121-BL")
            ' The customer combo is bound by value, so assigning the Codice that RigaCliente
            ' returned selects that customer.
            UI(Sub() p.cmbClienti.SelectedValue = cliente)
            ' Creating the document opens frmDocumento modally, so the click runs through Avvia
            ' and returns at once; Finito(r) waits until the reload button has closed that dialog.
            Dim r = Avvia(Sub() p.btnCreaDocumento.PerformClick())
            Dim d = Attendi(Of frmDocumento)()
            ' The header is found by InfoPicking, which the assertions show is built as "Dev:
            ' <terminal> - Rif: <key>".
            Dim doc = CInt(Valore("SELECT Codice FROM HeaderDocumento WHERE InfoPicking=@p0", "Dev: B1 - Rif: 121-BL"))
            Assert.Equal("BL|" & cliente, Valore("SELECT CONCAT(TipoDocumento,'|',CodiceCliente) FROM HeaderDocumento WHERE Codice=@p0", doc))
            ' Lines come in movement-code order: quantity 3 with lot LB01, then 1 with no lot; the
            ' price comes back with four decimals, the scale the column gives it.
            Assert.Equal("3|5.5000|LB01;1|5.5000|-", Valore(
                "SELECT GROUP_CONCAT(CONCAT(Quantita,'|',Prezzo,'|',COALESCE(Lotto,'-')) ORDER BY Codice SEPARATOR ';') FROM MovimentoDocumento WHERE CodiceHeaderDocumento=@p0", doc))
            ' As soon as the document exists, the session's Picking rows are gone.
            Assert.Equal(0L, RighePicking("B1", "121-BL"))
            Assert.Equal(CStr(doc), UI(Function() d.txtCodiceDocumento.Text))
            ' "Ricarica righe Picking": the rows go back to the session and the document goes.
            UI(Sub() d.btnRicaricaPicking.PerformClick())
            ' Closing frmDocumento through the reload lets the modal call started by Avvia return.
            Finito(r)
            ' Both rows are back under the same terminal and key, while the header and its
            ' movements are deleted.
            Assert.Equal(2L, RighePicking("B1", "121-BL"))
            Assert.Equal(0L, CLng(Valore("SELECT COUNT(*) FROM HeaderDocumento WHERE Codice=@p0", doc)))
            Assert.Equal(0L, CLng(Valore("SELECT COUNT(*) FROM MovimentoDocumento WHERE CodiceHeaderDocumento=@p0", doc)))
        Finally
            Chiudi(p)
        End Try
    End Sub

    ''' <summary>
    ''' Answering No to the fiscal question must give a receipt with no customer and no file;
    ''' answering Yes must write SCONTRINO&lt;code&gt;.TXT in the scontrini folder.
    ''' </summary>
    <Fact>
    Public Sub ScontrinoDaSessioneFiscalizzatoONo()
        ' The screen sets its customer list back to the first customer after every document.
        RigaCliente("PK-S", "Scontrino Cliente")
        RigaArticolo("PK-S1", "8009000000035", 5.5D)
        Sessione("S1", "131-SC", "8009000000035", 1, "")
        Sessione("S2", "132-SC", "8009000000035", 2, "")
        Dim p = ApriPicking()
        Try
            ' The non-fiscal receipt is made first; its header is expected to have a NULL customer
            ' and exactly one movement line.
            Dim nonFiscale = CreaScontrino(p, "S1", "131-SC", DialogResult.No)
            Dim fiscale = CreaScontrino(p, "S2", "132-SC", DialogResult.Yes)
            ' COUNT(*) over the join counts the movement lines, and COALESCE turns the NULL
            ' customer into '-'.
            Assert.Equal("SC|-|1", Valore("SELECT CONCAT(h.TipoDocumento,'|',COALESCE(h.CodiceCliente,'-'),'|',COUNT(*)) FROM HeaderDocumento h JOIN MovimentoDocumento m ON m.CodiceHeaderDocumento=h.Codice WHERE h.Codice=@p0 GROUP BY h.Codice", nonFiscale))
            Assert.False(File.Exists(Path.Combine("scontrini", "SCONTRINO" & nonFiscale & ".TXT")))
            ' 2 x 5,50 at VAT 10 (department 2): 12,10.
            Dim testo = File.ReadAllText(Path.Combine("scontrini", "SCONTRINO" & fiscale & ".TXT"))
            ' The lines are matched as substrings of the file, so field order and spacing,
            ' including the empty field before the VAT text, must stay exactly as written.
            Assert.Contains("1021 ; 1 ; 1 ; 2 ; 1 ;  ; IVA 10% ; 12,10", testo)
            ' The receipt carries the session's InfoPicking text as a line of its own.
            Assert.Contains("112 ; Dev: S2 - Rif: 132-SC", testo)
            Assert.Contains("1030 ; 1 ; 1 ; ; 12,10", testo)
            ' The fiscal receipt also consumes the session's Picking rows.
            Assert.Equal(0L, RighePicking("S2", "132-SC"))
        Finally
            Chiudi(p)
        End Try
    End Sub

    ''' <summary>
    ''' The DELETE removes every Picking row, other tests' sessions included, so this test's counts
    ''' hold only while no other test writes Picking at the same time.
    ''' </summary>
    <Fact>
    Public Sub EliminaSessione()
        RigaArticolo("PK-D1", "8009000000042", 1D)
        ' Only this test's sessions, so that deleting them leaves the list empty.
        Valore("DELETE FROM Picking")
        ' Two sessions of the same terminal that differ only by key, so the deletion can be seen
        ' to act on the key rather than on the terminal.
        Sessione("D1", "141-BL", "8009000000042", 4, "")
        Sessione("D1", "142-BL", "8009000000042", 4, "")
        Dim p = ApriPicking()
        Try
            ScegliSessione(p, "D1", "141-BL")
            ' "No" keeps the session, "Sì" deletes it and only it.
            Dim r = Avvia(Sub() p.btnElimina.PerformClick())
            ' Rispondi returns the box's text, which pins the exact Italian question.
            Assert.Equal("Vuoi davvero eliminare la merce del cliente?", Rispondi(DialogResult.No))
            Finito(r)
            Assert.Equal(1L, RighePicking("D1", "141-BL"))
            r = Avvia(Sub() p.btnElimina.PerformClick())
            Rispondi(DialogResult.Yes)
            Finito(r)
            ' After Yes only 141-BL is gone; 142-BL keeps its one row, and the grid no longer
            ' lists 141-BL.
            Assert.Equal(0L, RighePicking("D1", "141-BL"))
            Assert.Equal(1L, RighePicking("D1", "142-BL"))
            Assert.DoesNotContain("141-BL", UI(Function() p.dgvPicking.Rows.Cast(Of DataGridViewRow)().Select(Function(x) CStr(x.Cells("Chiave").Value)).ToList()))
            ' The last session deleted: nothing stays selected, and no document is made from it.
            ScegliSessione(p, "D1", "142-BL")
            r = Avvia(Sub() p.btnElimina.PerformClick())
            Rispondi(DialogResult.Yes)
            Finito(r)
            ' With both sessions gone the grid is empty, which holds only because the table was
            ' cleared at the start.
            Assert.Equal(0, UI(Function() p.dgvPicking.Rows.Count))
            ' The header count taken before the click lets the test prove that the refused
            ' creation wrote nothing.
            Dim documenti = CLng(Valore("SELECT COUNT(*) FROM HeaderDocumento"))
            r = Avvia(Sub() p.btnCreaDocumento.PerformClick())
            ' With no session selected the click only shows this message, and OK dismisses it.
            Assert.Equal("Non è selezionato nessun gruppo di movimenti!", Rispondi(DialogResult.OK))
            Finito(r)
            Assert.Equal(documenti, CLng(Valore("SELECT COUNT(*) FROM HeaderDocumento")))
        Finally
            Chiudi(p)
        End Try
    End Sub

    ''' <summary>
    ''' Changing a session's customer rewrites the rows' IDCliente, the session key, to the chosen
    ''' customer's Codice, as the RighePicking counts below show.
    ''' </summary>
    <Fact>
    Public Sub CambiaClienteDellaSessione()
        Dim cliente = RigaCliente("PK-C", "Cambio Cliente")
        ' Created with Tipo 1 so that the picker can be seen to leave it out.
        Dim fornitore = RigaCliente("PK-CF", "Cambio Fornitore", 1)
        RigaArticolo("PK-C1", "8009000000059", 1D)
        Sessione("C1", "151", "8009000000059", 2, "")
        Dim p = ApriPicking()
        Try
            ScegliSessione(p, "C1", "151")
            Dim r = Avvia(Sub() p.btnCambiaCliente.PerformClick())
            ' frmScegliCliente is modal, so it is waited for on its own; Attendi gives its modal
            ' loop time to start before the grid is read.
            Dim s = Attendi(Of frmScegliCliente)()
            ' The picker lists the customers, not the suppliers.
            Dim codici = UI(Function() s.grdCliente.GetRows().Select(Function(x) CStr(x.Cells("Codice").Value)).ToList())
            Assert.Contains(CStr(cliente), codici)
            Assert.DoesNotContain(CStr(fornitore), codici)
            Seleziona(s.grdCliente, "Codice", cliente)
            UI(Sub() s.btnOK.PerformClick())
            Finito(r)
            ' The row that sat under key 151 now sits under the customer's Codice as its key.
            Assert.Equal(0L, RighePicking("C1", "151"))
            Assert.Equal(1L, RighePicking("C1", CStr(cliente)))
            ' With no session left none is selected: the change fails with a message, and the
            ' screen still reloads and changes the next session.
            Valore("DELETE FROM Picking")
            ' Button1 rebuilds the list from the now empty table, so no session is current when
            ' the change is tried.
            UI(Sub() p.Button1.PerformClick())
            r = Avvia(Sub() p.btnCambiaCliente.PerformClick())
            s = Attendi(Of frmScegliCliente)()
            Seleziona(s.grdCliente, "Codice", cliente)
            UI(Sub() s.btnOK.PerformClick())
            ' The failure message's text is not checked; closing the box lets the click started by
            ' Avvia finish.
            ChiudiMessaggio()
            Finito(r)
            ' A fresh session for the same terminal, added after the failure, checks that the
            ' screen still changes customers normally.
            Sessione("C1", "152", "8009000000059", 1, "")
            UI(Sub() p.Button1.PerformClick())
            ScegliSessione(p, "C1", "152")
            r = Avvia(Sub() p.btnCambiaCliente.PerformClick())
            s = Attendi(Of frmScegliCliente)()
            Seleziona(s.grdCliente, "Codice", cliente)
            UI(Sub() s.btnOK.PerformClick())
            Finito(r)
            ' Still one row under the customer's key, because the DELETE had removed the first
            ' session's row and this count is the new session's only.
            Assert.Equal(1L, RighePicking("C1", CStr(cliente)))
        Finally
            Chiudi(p)
        End Try
    End Sub

    ''' <summary>
    ''' The timer is expected to turn the SC sessions into printed receipt documents and to leave
    ''' the BL session untouched.
    ''' </summary>
    <Fact>
    Public Sub StampaAutomaticaDegliScontriniFinoAFine()
        RigaArticolo("PK-A1", "8009000000066", 3D)
        Sessione("A1", "161-SC", "8009000000066", 1, "")
        ' The two rows of A1/161-SC make one receipt with two movement lines; A2 has one receipt
        ' session and one delivery-note session.
        Sessione("A1", "161-SC", "8009000000066", 2, "")
        Sessione("A2", "162-SC", "8009000000066", 1, "")
        Sessione("A2", "163-BL", "8009000000066", 1, "")
        ' Printed receipts are looked for in the Stampe folder beside the test binaries.
        Dim stampe = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Stampe")
        ' Files last written before this moment are ignored, so leftovers from earlier runs do not
        ' count; the second taken off still admits a file written within the same second as the
        ' start.
        Dim inizio = Now.AddSeconds(-1)
        Dim p = ApriPicking()
        Try
            ' Button2 opens frmStampaAutomatica modally, so it runs through Avvia while the test
            ' polls the database from its own thread.
            Dim r = Avvia(Sub() p.Button2.PerformClick())
            Dim a = Attendi(Of frmStampaAutomatica)()
            ' Every My.Settings.Secondi seconds the pending receipt sessions become printed receipts.
            For i = 1 To 600
                ' Up to 600 polls at 100 ms, about one minute, until both receipt sessions have no
                ' rows left.
                If RighePicking("A1", "161-SC") + RighePicking("A2", "162-SC") = 0 Then Exit For
                Threading.Thread.Sleep(100)
            Next
            ' Checked again after the loop, so running out of polls fails here rather than in the
            ' queries below.
            Assert.Equal(0L, RighePicking("A1", "161-SC") + RighePicking("A2", "162-SC"))
            Dim doc = CInt(Valore("SELECT Codice FROM HeaderDocumento WHERE InfoPicking=@p0", "Dev: A1 - Rif: 161-SC"))
            ' One header with two movement lines, one for each of A1's rows.
            Assert.Equal("SC|2", Valore("SELECT CONCAT(h.TipoDocumento,'|',COUNT(*)) FROM HeaderDocumento h JOIN MovimentoDocumento m ON m.CodiceHeaderDocumento=h.Codice WHERE h.Codice=@p0 GROUP BY h.Codice", doc))
            Assert.Equal(1L, CLng(Valore("SELECT COUNT(*) FROM HeaderDocumento WHERE InfoPicking=@p0", "Dev: A2 - Rif: 162-SC")))
            ' A delivery-note session is left for the user.
            Assert.Equal(1L, RighePicking("A2", "163-BL"))
            ' Among the recent Scontrino_*.txt files exactly one must carry A1's InfoPicking text,
            ' and it must hold SC between tabs.
            Dim stampato = Directory.GetFiles(stampe, "Scontrino_*.txt").Where(Function(f) File.GetLastWriteTime(f) >= inizio).Select(Function(f) File.ReadAllText(f)).Where(Function(t) t.Contains("Dev: A1 - Rif: 161-SC")).ToList()
            Assert.Single(stampato)
            Assert.Contains(vbTab & "SC" & vbTab, stampato(0))
            ' "Fine" stops the timer and closes the window.
            UI(Sub() a.Button2.PerformClick())
            Finito(r)
            ' The timer is read through UI after the window has closed; it must be off so that no
            ' print runs after Fine.
            Assert.False(UI(Function() a.TimerStampa.Enabled))
        Finally
            Chiudi(p)
        End Try
    End Sub

    ''' <summary>
    ''' One movement code is already taken, so the second row of the new document is refused and
    ''' reported, the document keeps the first row, and the reload restores both rows.
    ''' </summary>
    <Fact>
    Public Sub RigaRifiutataDalDatabaseSegnalataPoiRiportataNelPicking()
        Dim cliente = RigaCliente("PK-M", "Movimento Cliente")
        RigaArticolo("PK-M1", "8009000000080", 2D)
        Sessione("M1", "181-BL", "8009000000080", 1, "")
        Sessione("M1", "181-BL", "8009000000080", 2, "")
        ' A movement of an older document already has the code the counter gives the second row.
        Dim vecchio = UI(Function() CInt(Main.assegnaProgressivo("CodiceDocumento")))
        Valore("INSERT INTO HeaderDocumento (Codice, CodiceCliente, TipoDocumento, Data, Note, NoteStampa, InfoPicking, Colli, DataTrasporto) VALUES (@p0, @p1, 'BL', NOW(), '', '', '', 0, NOW())", vecchio, cliente)
        ' For example, with CodiceMovimentoDocumento at 40 this row takes 42, so the new
        ' document's first row can be stored and its second cannot.
        Valore("INSERT INTO MovimentoDocumento (Codice, CodiceHeaderDocumento, Quantita, Prezzo) SELECT CodiceMovimentoDocumento + 2, @p0, 1, 0 FROM Progressivo WHERE Codice = 1", vecchio)
        Dim p = ApriPicking()
        Try
            ScegliSessione(p, "M1", "181-BL")
            UI(Sub() p.cmbClienti.SelectedValue = cliente)
            Dim r = Avvia(Sub() p.btnCreaDocumento.PerformClick())
            ' The user is told which row is missing; the document opens with the other one.
            Assert.StartsWith("Riga non inserita nel documento: 8009000000080 Articolo PK-M1", ChiudiMessaggio())
            Dim d = Attendi(Of frmDocumento)()
            ' Only quantity 1 reached the document; the row with quantity 2 was refused.
            Assert.Equal("1", Valore("SELECT GROUP_CONCAT(m.Quantita) FROM HeaderDocumento h JOIN MovimentoDocumento m ON m.CodiceHeaderDocumento=h.Codice WHERE h.InfoPicking=@p0", "Dev: M1 - Rif: 181-BL"))
            ' "Ricarica righe Picking" puts both rows back, and the next document has them both.
            UI(Sub() d.btnRicaricaPicking.PerformClick())
            Finito(r)
            ' Both rows come back, including the one that never reached the document.
            Assert.Equal(2L, RighePicking("M1", "181-BL"))
            ScegliSessione(p, "M1", "181-BL")
            UI(Sub() p.cmbClienti.SelectedValue = cliente)
            r = Avvia(Sub() p.btnCreaDocumento.PerformClick())
            d = Attendi(Of frmDocumento)()
            ' The second document holds both lines, in movement-code order 1;2.
            Assert.Equal("1;2", Valore("SELECT GROUP_CONCAT(m.Quantita ORDER BY m.Codice SEPARATOR ';') FROM HeaderDocumento h JOIN MovimentoDocumento m ON m.CodiceHeaderDocumento=h.Codice WHERE h.InfoPicking=@p0", "Dev: M1 - Rif: 181-BL"))
            ' Annulla closes the dialog so that the call started by Avvia can end.
            UI(Sub() d.btnAnnulla.PerformClick())
            Finito(r)
        Finally
            Chiudi(p)
        End Try
    End Sub
#End Region

#Region "Rules"
    ''' <summary>
    ''' A return with no customer is refused and writes nothing; once a customer is chosen through
    ''' frmClienti, the same session becomes a return document.
    ''' </summary>
    <Fact>
    Public Sub ResoSenzaClienteRifiutatoPoiColClienteScelto()
        Dim cliente = RigaCliente("PK-R", "Reso Cliente")
        RigaArticolo("PK-R1", "8009000000073", 2D)
        Sessione("R1", "171-RS", "8009000000073", 4, "")
        Dim p = ApriPicking()
        Try
            ScegliSessione(p, "R1", "171-RS")
            ' SelectedIndex -1 leaves the combo with no customer.
            UI(Sub() p.cmbClienti.SelectedIndex = -1)
            Dim r = Avvia(Sub() p.btnCreaDocumento.PerformClick())
            Assert.Equal("Selezionare un cliente!", ChiudiMessaggio())
            Finito(r)
            ' After the refusal the session still has its single row.
            Assert.Equal(1L, RighePicking("R1", "171-RS"))
            Assert.Equal(0L, CLng(Valore("SELECT COUNT(*) FROM HeaderDocumento WHERE InfoPicking=@p0", "Dev: R1 - Rif: 171-RS")))
            ' "..." chooses the customer in the customers screen, in pick mode.
            r = Avvia(Sub() p.btnSceltaCliente.PerformClick())
            ' Only a modal frmClienti matches, so a customers screen already open as an ordinary
            ' window is not taken for the chooser.
            Dim c = Attendi(Of frmClienti)(Function(x) x.Modal)
            Seleziona(c.DataGridCliente, "Codice", cliente)
            UI(Sub() c.btnConferma.PerformClick())
            Finito(r)
            ' The chosen customer comes back into the combo as its SelectedValue.
            Assert.Equal(cliente, UI(Function() CInt(p.cmbClienti.SelectedValue)))
            r = Avvia(Sub() p.btnCreaDocumento.PerformClick())
            Dim d = Attendi(Of frmDocumento)()
            Assert.Equal("RS|" & cliente & "|4", Valore("SELECT CONCAT(h.TipoDocumento,'|',h.CodiceCliente,'|',m.Quantita) FROM HeaderDocumento h JOIN MovimentoDocumento m ON m.CodiceHeaderDocumento=h.Codice WHERE h.InfoPicking=@p0", "Dev: R1 - Rif: 171-RS"))
            UI(Sub() d.btnAnnulla.PerformClick())
            Finito(r)
            ' The rows were used when the document was created, so Annulla does not bring them
            ' back.
            Assert.Equal(0L, RighePicking("R1", "171-RS"))
        Finally
            Chiudi(p)
        End Try
    End Sub
#End Region

#Region "Helpers"
    ''' <summary>
    ''' Opens the screen from the button bar and returns the instance that is an MDI child of
    ''' frmMain.
    ''' </summary>
    Private Function ApriPicking() As frmRilevaPicking
        Premi("btnPicking")
        Return Attendi(Of frmRilevaPicking)(Function(x) x.MdiParent IsNot Nothing)
    End Function

    ''' <summary>
    ''' Closes the form only if it is not disposed yet, so the Finally blocks can still run after a
    ''' test that failed halfway.
    ''' </summary>
    Private Sub Chiudi(f As Form)
        UI(Sub() If Not f.IsDisposed Then f.Close())
    End Sub

    ''' <summary>Makes the session of this terminal and key the current row, as a click on it does.</summary>
    Private Sub ScegliSessione(p As frmRilevaPicking, terminale As String, chiave As String)
        ' The rows are searched on the UI thread; setting CurrentCell moves the grid's current
        ' row, which the screen follows as it does after a click.
        UI(Sub()
               For Each r As DataGridViewRow In p.dgvPicking.Rows
                   If CStr(r.Cells("IDTerminale").Value) = terminale AndAlso CStr(r.Cells("Chiave").Value) = chiave Then
                       p.dgvPicking.CurrentCell = r.Cells(0)
                       Return
                   End If
               Next
               ' Reached only when no row matched, so a missing session fails the test at once
               ' instead of acting on whatever row was current.
               Throw New InvalidOperationException("sessione non trovata: " & terminale & " " & chiave)
           End Sub)
    End Sub

    ''' <summary>Presses "Crea Documento" on a receipt session, answers the fiscal question, closes the receipt.</summary>
    Private Function CreaScontrino(p As frmRilevaPicking, terminale As String, chiave As String, fiscale As DialogResult) As Integer
        ' The key's SC suffix is expected to have selected the receipt option.
        ScegliSessione(p, terminale, chiave)
        Assert.True(UI(Function() p.rdbScontrino.Checked))
        Dim r = Avvia(Sub() p.btnCreaDocumento.PerformClick())
        ' The fiscal question comes before frmDocumento opens, and the answer decides whether the
        ' receipt file is written.
        Assert.Equal("Si vuole fiscalizzare lo scontrino?", Rispondi(fiscale))
        Dim d = Attendi(Of frmDocumento)()
        ' The receipt's code is read from the open document before Annulla closes it.
        Dim codice = UI(Function() CInt(d.txtCodiceDocumento.Text))
        UI(Sub() d.btnAnnulla.PerformClick())
        Finito(r)
        Return codice
    End Function

    ''' <summary>A row of Picking as a barcode terminal writes it.</summary>
    Private Sub Sessione(terminale As String, chiave As String, barcode As String, quantita As Double, lotto As String)
        ' Codice is MAX+1 over the table, and 1 when the table is empty; chiave is written into
        ' IDCliente, the session key; a Nothing lot becomes DBNull, while an empty string is
        ' stored as it is.
        Valore("INSERT INTO Picking (Codice, IDTerminale, IDCliente, DataOra, BarCode, Quantita, Lotto) SELECT COALESCE(MAX(Codice),0)+1, @p0, @p1, NOW(), @p2, @p3, @p4 FROM Picking",
               terminale, chiave, barcode, quantita, If(CObj(lotto), DBNull.Value))
    End Sub

    Private Function RighePicking(terminale As String, chiave As String) As Long
        ' Counts by the same two columns Sessione writes, IDTerminale and IDCliente.
        Return CLng(Valore("SELECT COUNT(*) FROM Picking WHERE IDTerminale=@p0 AND IDCliente=@p1", terminale, chiave))
    End Function

    Private Function RigaCliente(gestionale As String, nome As String, Optional tipo As Integer = 0) As Integer
        ' Customer codes come from the program's own counter through assegnaProgressivo, called on
        ' the UI thread.
        Dim codice = UI(Function() CInt(Main.assegnaProgressivo("CodiceCliente")))
        Valore("INSERT INTO Cliente (Codice, CodiceGestionale, RagioneSociale, Tipo, SyncErwin) VALUES (@p0, @p1, @p2, @p3, 0)", codice, gestionale, nome, tipo)
        Return codice
    End Function

    ''' <summary>An article at VAT 10 with its barcode and its base price list row, as the Articoli screen makes them.</summary>
    Private Function RigaArticolo(gestionale As String, barcode As String, prezzo As Decimal) As Integer
        ' The article, its barcode row and its price list row each take a code from its own
        ' counter or key.
        Dim codice = UI(Function() CInt(Main.assegnaProgressivo("CodiceArticolo")))
        Valore("INSERT INTO Articolo (Codice, CodiceGestionale, Descrizione, Prezzo, IVA, UnitaMisura, PezziXCollo, QtaXConf, QtaMinima, Categoria, Export, Surgelato, Volume, UsaListinoAutomatico) VALUES (@p0, @p1, @p2, @p3, 10, 'KG', 1, 1, 0, '3', 0, 0, 0, 0)",
               codice, gestionale, "Articolo " & gestionale, prezzo)
        ' The price list row has Codice 0 and the article's price in Prezzo1.
        Valore("INSERT INTO Listino (Codice, CodiceArticolo, Prezzo1, Perc1, Magg1, Prezzo2, Perc2, Magg2, Note, DataMod) VALUES (0, @p0, @p1, 0, 0, 0, 0, 0, '', NOW())", codice, prezzo)
        Dim bc = UI(Function() CInt(Main.assegnaProgressivo("CodiceBarCode")))
        ' This row links the barcode text to the article's Codice, which is how a session's
        ' barcode reaches the article.
        Valore("INSERT INTO Barcode (Codice, Barcode, CodiceArticolo) VALUES (@p0, @p1, @p2)", bc, barcode, codice)
        Return codice
    End Function

    Private Sub RigaLotto(lotto As String, articolo As Integer)
        ' The lot expires 30 days from now, holds quantity 10 and is not flagged as exhausted.
        Valore("INSERT INTO Lotto (Lotto, CodArt, DataIns, DataProd, DataScad, Qta, FlagEsaurito) VALUES (@p0, @p1, NOW(), NOW(), NOW() + INTERVAL 30 DAY, 10, 0)", lotto, articolo)
    End Sub

#End Region
End Class
