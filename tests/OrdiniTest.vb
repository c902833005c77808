Imports System.Drawing
Imports System.Reflection
Imports System.Threading
Imports Zalsarex

''' <summary>
''' The jobs of the orders screens (button btnOrdini): list, new, modify, delete, prints, delivery
''' note from an order, web orders. Each test makes its customers, articles and orders with codes
''' of its own (9100 and up, above what the program's counters give in a test run).
''' </summary>
Public Class OrdiniTest

#Region "Data and helpers"
    Private Shared Sub Cliente(codice As Integer, nome As String)
        Valore("INSERT INTO Cliente (Codice, CodiceGestionale, RagioneSociale, Citta, Tipo) VALUES (@p0, @p1, @p2, 'Roma', 0)", codice, "C" & codice, nome)
    End Sub

    ''' <summary>A finished product at the base list's price, packed in cartons of 6.</summary>
    Private Shared Sub Articolo(codice As Integer, gestionale As String, prezzo As Decimal, peso As Double, volume As Decimal, surgelato As Integer)
        Valore("INSERT INTO Articolo (Codice, CodiceGestionale, Descrizione, Prezzo, UnitaMisura, Peso, IVA, PezziXCollo, UnitaMisura2, QtaXConf, Categoria, SottoCategoria, Surgelato, Volume, UsaListinoAutomatico) " &
               "VALUES (@p0, @p1, @p2, @p3, 'PZ', @p4, 10, 6, 'CT', 6, '3', '31', @p5, @p6, 0)", codice, gestionale, "Articolo " & gestionale, prezzo, peso, surgelato, volume)
        Valore("INSERT INTO Listino (Codice, CodiceArticolo, Prezzo1) VALUES (0, @p0, @p1)", codice, prezzo)
    End Sub

    Private Shared Sub Ordine(codice As Integer, cliente As Integer, ParamArray righe()() As Object)
        Valore("INSERT INTO HeaderOrdine (Codice, CodiceCliente, Data, Note, NoteStampa) VALUES (@p0, @p1, @p2, '', '')", codice, cliente, Date.Today)
        For i = 0 To righe.Length - 1
            ' { article, ordered, delivered, price }
            Valore("INSERT INTO MovimentoOrdine VALUES (@p0, @p1, @p2, @p3, @p4, @p5)", codice * 10 + i, codice, righe(i)(0), righe(i)(1), righe(i)(2), righe(i)(3))
        Next
    End Sub

    ''' <summary>Opens the orders screen from the bar and selects the order, as a click on its row does.</summary>
    Private Shared Function ApriOrdine(codice As Integer) As frmOrdini
        Premi("btnOrdini")
        Dim f = Attendi(Of frmOrdini)()
        Seleziona(f, codice)
        Return f
    End Function

    Private Shared Sub Seleziona(f As frmOrdini, codice As Integer)
        ' Selected again until the screen, done loading (it reloads when activated), keeps it.
        Aspetta(Function()
                    Application.DoEvents()
                    Dim g = f.grdListaOrdini
                    If g.GetRow() IsNot Nothing AndAlso CInt(g.GetValue("Codice")) = codice Then Return True
                    g.Row = Array.FindIndex(g.GetRows(), Function(r) CInt(r.Cells("Codice").Value) = codice)
                    Return False
                End Function)
    End Sub

    ''' <summary>Waits until the condition, checked on the UI thread, holds (e.g. a grid is filled).</summary>
    Private Shared Sub Aspetta(cond As Func(Of Boolean))
        For i = 1 To 300
            If UI(Function() cond()) Then Return
            Thread.Sleep(100)
        Next
        Throw New TimeoutException("condizione non raggiunta")
    End Sub

    ''' <summary>
    ''' The activation a window manager gives a dialog when it opens (without one Mono raises
    ''' Activated only for MDI children), so that the test does not depend on it.
    ''' </summary>
    Private Shared Sub Attiva(f As Form)
        UI(Sub() GetType(Form).GetMethod("OnActivated", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f, {EventArgs.Empty}))
    End Sub

    ''' <summary>A key pressed in a control (Enter is ChrW(13)).</summary>
    Private Shared Sub Tasto(c As Control, tasto As Char)
        GetType(Control).GetMethod("OnKeyPress", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(c, {New KeyPressEventArgs(tasto)})
    End Sub

    ''' <summary>The rows of a grid of the program, as the values of one column.</summary>
    Private Shared Function Colonna(g As DataGridView, nome As String) As List(Of String)
        Return UI(Function() g.Rows.Cast(Of DataGridViewRow)().Where(Function(r) Not r.IsNewRow).Select(Function(r) Convert.ToString(r.Cells(nome).Value)).ToList())
    End Function
#End Region

    ' 1. The list shows the orders; choosing one shows its lines, those fully delivered in red.
    <Fact>
    Public Sub ElencoOrdiniConLeRigheDellOrdineScelto()
        Cliente(9101, "Bar Elenco")
        Articolo(9101, "EL-A", 2D, 1, 0D, 0)
        Articolo(9102, "EL-B", 3D, 1, 0D, 0)
        Ordine(9101, 9101, {9101, 10, 10, 2D}, {9102, 5, 2, 3D})
        Dim f = ApriOrdine(9101)
        Assert.Equal("Bar Elenco", UI(Function() CStr(f.grdListaOrdini.GetValue("RagioneSociale"))))
        Assert.Equal({"EL-A", "EL-B"}, Colonna(f.DataGridMovimentiOrdine, "CodiceGestionale").OrderBy(Function(x) x))
        Dim rosse = UI(Function() f.DataGridMovimentiOrdine.Rows.Cast(Of DataGridViewRow)().Where(Function(r) r.DefaultCellStyle.BackColor = Color.Red).Select(Function(r) CStr(r.Cells("CodiceGestionale").Value)).ToList())
        Assert.Equal({"EL-A"}, rosse)
        UI(Sub() f.Close())
    End Sub

    ' 2. A new order: customer chosen in frmClienti, lines by management code (with the pack
    '    converter), by barcode and from frmScegliArticolo; the same article twice is summed.
    <Fact>
    Public Sub NuovoOrdine()
        Cliente(9201, "Bar Nuovo")
        Articolo(9201, "NU-A", 4.5D, 1, 0.5D, 0)
        Articolo(9202, "NU-B", 2D, 3, 0.25D, 1)
        Valore("INSERT INTO Barcode VALUES (9202, '8009202000001', 9202)")
        Premi("btnOrdini")
        Dim elenco = Attendi(Of frmOrdini)()
        Dim nuovo = Avvia(Sub() elenco.btnNuovo.PerformClick())
        Dim o = Attendi(Of frmOrdine)()
        Dim codice = UI(Function() CInt(o.txtCodiceOrdine.Text))

        ' The customer from frmClienti in pick mode.
        Dim scelta = Avvia(Sub() o.btnSceltaCliente.PerformClick())
        Dim clienti = Attendi(Of frmClienti)()
        UI(Sub()
               Dim g = clienti.DataGridCliente
               g.Row = Array.FindIndex(g.GetRows(), Function(r) CInt(r.Cells("Codice").Value) = 9201)
               clienti.btnConferma.PerformClick()
           End Sub)
        Finito(scelta)
        Assert.Equal(9201, UI(Function() CInt(o.cmbCodiceCliente.SelectedValue)))

        ' By management code, 24 pieces converted into 4 cartons.
        UI(Sub()
               o.txtCodiceGenerale.Text = "NU-A"
               Tasto(o.txtCodiceGenerale, ChrW(13))
           End Sub)
        Dim confezioni = Avvia(Sub() o.Button1.PerformClick())
        Dim qta = Attendi(Of frmQtaUnitaMisura2)()
        UI(Sub()
               qta.txtQuantita.Text = "24"
               qta.btnConferma.PerformClick()
           End Sub)
        Finito(confezioni)
        Assert.Equal("4", UI(Function() o.txtQuantita.Text))
        Assert.Equal(4.5D, UI(Function() CDec(o.txtPrezzo.Text)))
        UI(Sub() o.btnAggiungi.PerformClick())

        ' By barcode.
        UI(Sub()
               o.txtCodiceGenerale.Text = "8009202000001"
               Tasto(o.txtCodiceGenerale, ChrW(13))
               o.txtQuantita.Text = "3"
               o.btnAggiungi.PerformClick()
           End Sub)

        ' From the article picker, the first article again: its quantity is added.
        Dim cerca = Avvia(Sub() o.cmdCercaArticolo.PerformClick())
        Dim art = Attendi(Of frmScegliArticolo)()
        UI(Sub()
               Dim g = art.grdArticolo
               g.Row = Array.FindIndex(g.GetRows(), Function(r) CStr(r.Cells("CodiceGestionale").Value) = "NU-A")
               art.btnOK.PerformClick()
           End Sub)
        Finito(cerca)
        Assert.Equal("NU-A", UI(Function() o.txtCodiceGenerale.Text))
        Dim somma = Avvia(Sub()
                              o.txtQuantita.Text = "2"
                              o.btnAggiungi.PerformClick()
                          End Sub)
        Assert.Contains("gia in ordine", Rispondi(DialogResult.Yes))
        Finito(somma)

        ' Volumes: 6 x 0,5 not frozen, 3 x 0,25 frozen.
        Assert.Equal({"3,00", "0,75", "3,75"}, UI(Function() {o.txtVolumeNonS.Text, o.txtVolumeSurg.Text, o.txtVolumeTotale.Text}))
        UI(Sub() o.btnConferma.PerformClick())
        Finito(nuovo)

        Assert.Equal(9201, CInt(Valore("SELECT CodiceCliente FROM HeaderOrdine WHERE Codice = @p0", codice)))
        ' The volumes, computed after the first line created the header, are written on Conferma.
        Assert.Equal("3.0000 0.7500", Valore("SELECT CONCAT_WS(' ', VolumeNonS, VolumeSurg) FROM HeaderOrdine WHERE Codice = @p0", codice))
        Assert.Equal(6.0, CDbl(Valore("SELECT Quantita FROM MovimentoOrdine WHERE CodiceHeaderOrdine = @p0 AND CodiceArticolo = 9201", codice)))
        Assert.Equal(4.5D, CDec(Valore("SELECT Prezzo FROM MovimentoOrdine WHERE CodiceHeaderOrdine = @p0 AND CodiceArticolo = 9201", codice)))
        Assert.Equal(3.0, CDbl(Valore("SELECT Quantita FROM MovimentoOrdine WHERE CodiceHeaderOrdine = @p0 AND CodiceArticolo = 9202", codice)))
        Assert.Equal(2L, CLng(Valore("SELECT COUNT(*) FROM MovimentoOrdine WHERE CodiceHeaderOrdine = @p0", codice)))
        UI(Sub() elenco.Close())
    End Sub

    ' Refused lines: an unknown code, the pack converter for an article without packs, no quantity.
    <Fact>
    Public Sub RigheRifiutate()
        Cliente(9211, "Bar Rifiuti")
        Articolo(9211, "RI-A", 2D, 1, 0D, 0)
        Valore("UPDATE Articolo SET QtaXConf = NULL WHERE Codice = 9211")
        Premi("btnOrdini")
        Dim elenco = Attendi(Of frmOrdini)()
        Dim nuovo = Avvia(Sub() elenco.btnNuovo.PerformClick())
        Dim o = Attendi(Of frmOrdine)()
        Dim codice = UI(Function() CInt(o.txtCodiceOrdine.Text))
        UI(Sub() o.cmbCodiceCliente.SelectedValue = 9211)
        Dim sconosciuto = Avvia(Sub()
                                    o.txtCodiceGenerale.Text = "RI-ZZ"
                                    Tasto(o.txtCodiceGenerale, ChrW(13))
                                End Sub)
        Assert.Contains("Articolo inesistente", ChiudiMessaggio())
        Finito(sconosciuto)
        UI(Sub()
               o.txtCodiceGenerale.Text = "RI-A"
               Tasto(o.txtCodiceGenerale, ChrW(13))
           End Sub)
        Dim confezioni = Avvia(Sub() o.Button1.PerformClick())
        Assert.Contains("inserire i campi sull'articolo", ChiudiMessaggio())
        Finito(confezioni)
        Dim aggiungi = Avvia(Sub() o.btnAggiungi.PerformClick())
        Assert.Contains("inserire una quantità", ChiudiMessaggio())
        Finito(aggiungi)
        UI(Sub() o.btnAnnulla.PerformClick())
        Finito(nuovo)
        Assert.Equal(0L, CLng(Valore("SELECT COUNT(*) FROM MovimentoOrdine WHERE CodiceHeaderOrdine = @p0", codice)))
        UI(Sub() elenco.Close())
    End Sub

    ' A line with no price, or a quantity that is not a number added to a line already in the
    ' order, is refused with a message; the next line is then added as usual.
    <Fact>
    Public Sub RigaSenzaPrezzoOQuantitaNonNumerica()
        Cliente(9221, "Bar Campi")
        Articolo(9221, "RC-A", 2D, 1, 0D, 0)
        Premi("btnOrdini")
        Dim elenco = Attendi(Of frmOrdini)()
        Dim nuovo = Avvia(Sub() elenco.btnNuovo.PerformClick())
        Dim o = Attendi(Of frmOrdine)()
        Dim codice = UI(Function() CInt(o.txtCodiceOrdine.Text))
        UI(Sub()
               o.cmbCodiceCliente.SelectedValue = 9221
               o.txtCodiceGenerale.Text = "RC-A"
               Tasto(o.txtCodiceGenerale, ChrW(13))
               o.txtQuantita.Text = "2"
               o.txtPrezzo.Text = ""
           End Sub)
        Dim senzaPrezzo = Avvia(Sub() o.btnAggiungi.PerformClick())
        ChiudiMessaggio()
        Assert.Contains("Modifica i campi", ChiudiMessaggio())
        Finito(senzaPrezzo)
        UI(Sub()
               o.txtPrezzo.Text = "2"
               o.btnAggiungi.PerformClick()
               o.txtCodiceGenerale.Text = "RC-A"
               Tasto(o.txtCodiceGenerale, ChrW(13))
               o.txtQuantita.Text = "1 pz"
           End Sub)
        Dim somma = Avvia(Sub() o.btnAggiungi.PerformClick())
        Assert.Contains("gia in ordine", Rispondi(DialogResult.Yes))
        ChiudiMessaggio()
        Assert.Contains("Modifica i campi", ChiudiMessaggio())
        Finito(somma)
        somma = Avvia(Sub()
                          o.txtQuantita.Text = "1"
                          o.btnAggiungi.PerformClick()
                      End Sub)
        Assert.Contains("gia in ordine", Rispondi(DialogResult.Yes))
        Finito(somma)
        Assert.Equal(3.0, CDbl(Valore("SELECT Quantita FROM MovimentoOrdine WHERE CodiceHeaderOrdine = @p0 AND CodiceArticolo = 9221", codice)))
        UI(Sub() o.btnAnnulla.PerformClick())
        Finito(nuovo)
        UI(Sub() elenco.Close())
    End Sub

    ' 3. Modify an order: its header, a line changed, a line removed.
    <Fact>
    Public Sub ModificaOrdine()
        Cliente(9301, "Bar Modifica")
        Articolo(9301, "MO-A", 2D, 1, 0.5D, 0)
        Articolo(9302, "MO-B", 3D, 1, 0.5D, 0)
        Ordine(9301, 9301, {9301, 10, 0, 2D}, {9302, 5, 0, 3D})
        Dim f = ApriOrdine(9301)
        Dim modifica = Avvia(Sub() f.btnModifica.PerformClick())
        Dim o = Attendi(Of frmOrdine)()
        Attiva(o)
        Aspetta(Function() o.DataGridArticoliOrdinati.RowCount = 2)
        UI(Sub()
               o.txtRirfOrdineCliente.Text = "RIF-93"
               o.txtNote.Text = "consegna al mattino"
               o.dtaDataConsegna.Checked = True
               o.dtaDataConsegna.Value = New Date(2030, 1, 15)
               Dim g = o.DataGridArticoliOrdinati
               g.CurrentCell = g.Rows.Cast(Of DataGridViewRow)().First(Function(r) CStr(r.Cells("CodiceGestionale").Value) = "MO-A").Cells("Quantita")
               o.btnModifica.PerformClick()
               o.txtQuantita.Text = "12"
               o.btnConfermaModifica.PerformClick()
               g.CurrentCell = g.Rows.Cast(Of DataGridViewRow)().First(Function(r) CStr(r.Cells("CodiceGestionale").Value) = "MO-B").Cells("Quantita")
           End Sub)
        Dim togli = Avvia(Sub() o.btnTogli.PerformClick())
        Assert.Contains("togliere", Rispondi(DialogResult.Yes))
        Finito(togli)
        UI(Sub() o.btnConferma.PerformClick())
        Finito(modifica)

        Assert.Equal("RIF-93", Valore("SELECT RifOrdineCliente FROM HeaderOrdine WHERE Codice = 9301"))
        Assert.Equal("consegna al mattino", Valore("SELECT Note FROM HeaderOrdine WHERE Codice = 9301"))
        Assert.Equal(New Date(2030, 1, 15), CDate(Valore("SELECT DataConsegnaCliente FROM HeaderOrdine WHERE Codice = 9301")).Date)
        Assert.Equal(6D, CDec(Valore("SELECT VolumeNonS FROM HeaderOrdine WHERE Codice = 9301")))
        Assert.Equal(12.0, CDbl(Valore("SELECT Quantita FROM MovimentoOrdine WHERE CodiceHeaderOrdine = 9301 AND CodiceArticolo = 9301")))
        Assert.Equal(1L, CLng(Valore("SELECT COUNT(*) FROM MovimentoOrdine WHERE CodiceHeaderOrdine = 9301")))
        UI(Sub() f.Close())
    End Sub

    ' 4. Delete an order, after the user's confirmation: its lines go with it.
    <Fact>
    Public Sub CancellaOrdineDopoConferma()
        Cliente(9401, "Bar Cancella")
        Articolo(9401, "CA-A", 2D, 1, 0D, 0)
        Ordine(9401, 9401, {9401, 1, 0, 2D})
        Dim f = ApriOrdine(9401)
        Dim no = Avvia(Sub() f.btnCancella.PerformClick())
        Assert.Contains("eliminare l'ordine", Rispondi(DialogResult.No))
        Finito(no)
        Assert.Equal(1L, CLng(Valore("SELECT COUNT(*) FROM HeaderOrdine WHERE Codice = 9401")))
        Seleziona(f, 9401)
        Dim si = Avvia(Sub() f.btnCancella.PerformClick())
        Assert.Contains("eliminare l'ordine", Rispondi(DialogResult.Yes))
        Finito(si)
        Assert.Equal(0L, CLng(Valore("SELECT COUNT(*) FROM HeaderOrdine WHERE Codice = 9401")))
        Assert.Equal(0L, CLng(Valore("SELECT COUNT(*) FROM MovimentoOrdine WHERE CodiceHeaderOrdine = 9401")))
        Assert.DoesNotContain(UI(Function() f.grdListaOrdini.GetRows()), Function(r) CInt(r.Cells("Codice").Value) = 9401)
        UI(Sub() f.Close())
    End Sub

    ' 5. The pick list (heaviest first) and the order proposal open in the report viewer.
    <Fact>
    Public Sub ListaPrelievoEPropostaOrdine()
        Cliente(9501, "Bar Stampe")
        Articolo(9501, "ST-A", 2D, 1, 0D, 0)
        Articolo(9502, "ST-Z", 3D, 5, 0D, 0)
        Ordine(9501, 9501, {9501, 4, 0, 2D}, {9502, 2, 0, 3D})
        Dim f = ApriOrdine(9501)
        UI(Sub() f.btnStampa.PerformClick())
        Assert.Equal({"ST-Z", "ST-A"}, RigheStampate("LSOR"))
        UI(Sub() f.btnPropostaOrdine.PerformClick())
        Assert.Equal({"ST-A", "ST-Z"}, RigheStampate("PROR"))
        UI(Sub() f.Close())
    End Sub

    ' 6. A delivery note from an order: the quantities still to deliver, one changed with
    '    frmNuovaQta, those at 0 left out; the document opens in frmDocumento.
    <Fact>
    Public Sub BollaDaOrdine()
        Cliente(9601, "Bar Bolla")
        Articolo(9601, "DO-A", 2D, 1, 0D, 0)
        Articolo(9602, "DO-B", 3D, 1, 0D, 0)
        Articolo(9603, "DO-C", 4D, 1, 0D, 0)
        Ordine(9601, 9601, {9601, 10, 4, 2D}, {9602, 5, 5, 3D}, {9603, 8, 0, 4D})
        Dim f = ApriOrdine(9601)
        Dim crea = Avvia(Sub() f.btnCreaDocumento.PerformClick())
        Dim c = Attendi(Of frmCreaDocumentoDaOrdine)()
        Dim g = c.DataGridMovimentiOrdine
        Assert.Equal({"DO-A 6", "DO-B 0", "DO-C 8"}, UI(Function() g.Rows.Cast(Of DataGridViewRow)().Select(Function(r) r.Cells("CodiceGestionale").Value & " " & r.Cells("Quantita").Value).OrderBy(Function(x) x).ToList()))
        Dim cambia = Avvia(Sub()
                               g.CurrentCell = g.Rows.Cast(Of DataGridViewRow)().First(Function(r) CStr(r.Cells("CodiceGestionale").Value) = "DO-C").Cells("Quantita")
                               GetType(Control).GetMethod("OnDoubleClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(g, {EventArgs.Empty})
                           End Sub)
        Dim n = Attendi(Of frmNuovaQta)()
        UI(Sub()
               n.txtQta.Text = "3"
               n.btnOK.PerformClick()
           End Sub)
        Finito(cambia)
        Dim conferma = Avvia(Sub() c.btnConferma.PerformClick())
        Dim d = Attendi(Of frmDocumento)()
        Dim documento = UI(Function() CInt(d.txtCodiceDocumento.Text))
        Assert.Equal(9601, CInt(Valore("SELECT CodiceHeaderOrdine FROM HeaderDocumento WHERE Codice = @p0 AND TipoDocumento = 'BL' AND CodiceCliente = 9601", documento)))
        Dim righe = Colonna(d.DataGridArticoliOrdinati, "CodiceGestionale")
        Assert.Equal({"DO-A", "DO-C"}, righe.OrderBy(Function(x) x))
        Assert.Equal(6.0, CDbl(Valore("SELECT Quantita FROM MovimentoDocumento WHERE CodiceHeaderDocumento = @p0 AND CodiceArticolo = 9601", documento)))
        Assert.Equal(3.0, CDbl(Valore("SELECT Quantita FROM MovimentoDocumento WHERE CodiceHeaderDocumento = @p0 AND CodiceArticolo = 9603", documento)))
        Assert.Equal(4D, CDec(Valore("SELECT Prezzo FROM MovimentoDocumento WHERE CodiceHeaderDocumento = @p0 AND CodiceArticolo = 9603", documento)))
        UI(Sub() d.btnAnnulla.PerformClick())
        Finito(conferma)
        Finito(crea)
        UI(Sub() f.Close())
    End Sub

    ''' <summary>
    ''' Writes the orders the web-orders stand-in serves as pending (tests/run.sh starts it on
    ''' run/ordiniweb.json): each { order number, web user, { code, quantity }... }.
    ''' </summary>
    Private Shared Sub OrdiniWeb(ParamArray ordini()() As Object)
        Dim h = ordini.Select(Function(o) "{""testata"":{""OrdineN"":""" & o(0) & """,""codiceUtente"":""" & o(1) & """,""email"":""" & o(1) & "@example.com"",""dataCreazione"":""2024-05-03 10:15:00"",""ragioneSociale"":""Web " & o(1) & """,""nome"":""Mario"",""cognome"":""Rossi"",""citta"":""Roma"",""telefono"":""06""},""righe"":[" &
                                  String.Join(",", o.Skip(2).Cast(Of Object()).Select(Function(r) "{""codice"":""" & r(0) & """,""qta"":" & r(1) & "}")) & "]}")
        IO.File.WriteAllText(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "..", "run", "ordiniweb.json"), "{""h"":[" & String.Join(",", h) & "]}")
    End Sub

    ''' <summary>What the web-orders service still serves as pending.</summary>
    Private Shared Function InAttesa() As String
        Using w As New Net.WebClient()
            Return w.DownloadString(Global.Zalsarex.My.MySettings.Default.WSPath)
        End Using
    End Function

    ''' <summary>Presses "Importa Ordine" and waits for the web orders to confirm.</summary>
    Private Shared Function ImportaOrdini(ByRef elenco As frmOrdini) As IAsyncResult
        Premi("btnOrdini")
        Dim f = Attendi(Of frmOrdini)()
        elenco = f
        Return Avvia(Sub() f.cmdImportaHTTP.PerformClick())
    End Function

    Private Shared Function RigaWeb(w As frmConfermaOrdiniWeb, ordine As String) As Janus.Windows.GridEX.GridEXRow
        Return UI(Function() w.GridEX1.GetRows().First(Function(r) CStr(r.Cells("OrdineN").Value) = ordine))
    End Function

    ''' <summary>Chooses the customer of a web order with the button of its Cliente cell, in frmClienti.</summary>
    Private Shared Sub ScegliClienteWeb(w As frmConfermaOrdiniWeb, ordine As String, cliente As Integer)
        Dim scelta = Avvia(Sub()
                               Dim g = w.GridEX1
                               g.Row = Array.FindIndex(g.GetRows(), Function(r) CStr(r.Cells("OrdineN").Value) = ordine)
                               Dim griglia = g.Controls.OfType(Of DataGridView)().First()
                               Dim colonna = griglia.Columns.Cast(Of DataGridViewColumn)().First(Function(c) c.HeaderText = "Cliente").Index
                               GetType(DataGridView).GetMethod("OnCellContentClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(griglia, {New DataGridViewCellEventArgs(colonna, griglia.CurrentCell.RowIndex)})
                           End Sub)
        Dim clienti = Attendi(Of frmClienti)()
        UI(Sub()
               Dim g = clienti.DataGridCliente
               g.Row = Array.FindIndex(g.GetRows(), Function(r) CInt(r.Cells("Codice").Value) = cliente)
               clienti.btnConferma.PerformClick()
           End Sub)
        Finito(scelta)
    End Sub

    ' 7. Web orders: the pending ones are shown, those ticked become orders with lines and prices
    '    and are confirmed to the service; a ticked one whose customer is not linked is reported.
    <Fact>
    Public Sub ImportaOrdiniWeb()
        Cliente(9701, "Bar Web")
        Valore("INSERT INTO ClienteWeb (CodiceUtente, IDCliente) VALUES ('web9701', 9701)")
        Articolo(9701, "WE-A", 3D, 1, 0D, 0)
        Articolo(9702, "WE-B", 5D, 1, 0D, 0)
        OrdiniWeb(New Object() {"9701", "web9701", New Object() {"WE-A", 2}, New Object() {"WE-B", 1}}, New Object() {"9702", "web9702", New Object() {"WE-A", 1}})
        Dim f As frmOrdini = Nothing
        Dim importa = ImportaOrdini(f)
        Dim w = Attendi(Of frmConfermaOrdiniWeb)()
        Assert.Equal("Bar Web", RigaWeb(w, "9701").Cells("ClienteDaID").Value)
        Assert.Equal(Janus.Windows.GridEX.RowCheckState.Checked, RigaWeb(w, "9701").CheckState)
        Assert.Equal(Janus.Windows.GridEX.RowCheckState.Unchecked, RigaWeb(w, "9702").CheckState)
        UI(Sub()
               RigaWeb(w, "9702").CheckState = Janus.Windows.GridEX.RowCheckState.Checked
               w.OK_Button.PerformClick()
           End Sub)
        Assert.Contains("9702", ChiudiMessaggio())
        Finito(importa)

        Dim codice = CInt(Valore("SELECT Codice FROM HeaderOrdine WHERE Note = 'Ordine WEB numero: 9701'"))
        Assert.Equal(9701, CInt(Valore("SELECT CodiceCliente FROM HeaderOrdine WHERE Codice = @p0", codice)))
        Assert.Equal(New Date(2024, 5, 3), CDate(Valore("SELECT Data FROM HeaderOrdine WHERE Codice = @p0", codice)).Date)
        Assert.Equal(2.0, CDbl(Valore("SELECT Quantita FROM MovimentoOrdine WHERE CodiceHeaderOrdine = @p0 AND CodiceArticolo = 9701", codice)))
        Assert.Equal(5D, CDec(Valore("SELECT Prezzo FROM MovimentoOrdine WHERE CodiceHeaderOrdine = @p0 AND CodiceArticolo = 9702", codice)))
        Assert.Equal(0L, CLng(Valore("SELECT COUNT(*) FROM HeaderOrdine WHERE Note = 'Ordine WEB numero: 9702'")))
        Dim pendenti = InAttesa()
        Assert.DoesNotContain("""9701""", pendenti)
        Assert.Contains("""9702""", pendenti)
        UI(Sub() f.Close())
    End Sub

    ' A customer chosen for a web order in the grid: the order is ticked and imported for it, and
    ' its web user is linked to it; a link already there is replaced only with "Sovrascrivi".
    <Fact>
    Public Sub ClienteSceltoPerOrdineWebELegameDellUtente()
        Cliente(9711, "Bar Legato")
        Cliente(9712, "Bar Altro")
        Articolo(9711, "WL-A", 3D, 1, 0D, 0)
        OrdiniWeb(New Object() {"9711", "web9711", New Object() {"WL-A", 1}}, New Object() {"9712", "web9711", New Object() {"WL-A", 2}})
        Dim f As frmOrdini = Nothing
        Dim importa = ImportaOrdini(f)
        Dim w = Attendi(Of frmConfermaOrdiniWeb)()
        ScegliClienteWeb(w, "9711", 9711)
        ScegliClienteWeb(w, "9712", 9712)
        Assert.Equal("Bar Legato", RigaWeb(w, "9711").Cells("ClienteDaID").Value)
        Assert.Equal(Janus.Windows.GridEX.RowCheckState.Checked, RigaWeb(w, "9712").CheckState)
        UI(Sub() w.OK_Button.PerformClick())
        Finito(importa)
        Assert.Equal(9712, CInt(Valore("SELECT CodiceCliente FROM HeaderOrdine WHERE Note = 'Ordine WEB numero: 9712'")))
        Assert.Equal(9711, CInt(Valore("SELECT IDCliente FROM ClienteWeb WHERE CodiceUtente = 'web9711'")))

        OrdiniWeb(New Object() {"9713", "web9711", New Object() {"WL-A", 3}})
        importa = ImportaOrdini(f)
        w = Attendi(Of frmConfermaOrdiniWeb)()
        Assert.Equal("Bar Legato", RigaWeb(w, "9713").Cells("ClienteDaID").Value)
        ScegliClienteWeb(w, "9713", 9712)
        UI(Sub()
               w.chkSovrascriviLegami.Checked = True
               w.OK_Button.PerformClick()
           End Sub)
        Finito(importa)
        Assert.Equal(9712, CInt(Valore("SELECT IDCliente FROM ClienteWeb WHERE CodiceUtente = 'web9711'")))
        UI(Sub() f.Close())
    End Sub

    ' A web order with an article not in the catalogue is not imported and stays pending.
    <Fact>
    Public Sub OrdineWebConArticoloNonInAnagrafica()
        Cliente(9721, "Bar Articoli")
        Valore("INSERT INTO ClienteWeb (CodiceUtente, IDCliente) VALUES ('web9721', 9721)")
        Articolo(9721, "WN-A", 3D, 1, 0D, 0)
        OrdiniWeb(New Object() {"9721", "web9721", New Object() {"WN-A", 1}, New Object() {"WN-ZZ", 2}})
        Dim f As frmOrdini = Nothing
        Dim importa = ImportaOrdini(f)
        Dim w = Attendi(Of frmConfermaOrdiniWeb)()
        UI(Sub() w.OK_Button.PerformClick())
        Dim messaggio = ChiudiMessaggio()
        Assert.Contains("articoli non presenti in anagrafica", messaggio)
        Assert.Contains("WN-ZZ", messaggio)
        Finito(importa)
        Assert.Equal(0L, CLng(Valore("SELECT COUNT(*) FROM HeaderOrdine WHERE Note = 'Ordine WEB numero: 9721'")))
        Assert.Contains("""9721""", InAttesa())
        UI(Sub() f.Close())
    End Sub

    ''' <summary>The articles in the report viewer of the print open, which is then closed.</summary>
    Private Shared Function RigheStampate(tipo As String) As List(Of String)
        Dim s = Attendi(Of Stampa)(Function(x) x.TipoDocumento = tipo)
        Dim griglia = UI(Function() s.CrystalReportViewer1.Controls.OfType(Of DataGridView)().Single())
        Dim righe = Colonna(griglia, "CodiceGestionale")
        UI(Sub() s.btnChiudi.PerformClick())
        Return righe
    End Function

End Class
