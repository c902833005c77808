Imports System.Reflection
Imports Zalsarex

''' <summary>
''' The price lists (btnListini: frmNomeListini, frmListino and its pickers) and the price engine
''' frmListino.caricaPrezzo. Articles and customers are rows typed in as their screens write them.
''' </summary>
Public Class ListiniTest

#Region "Jobs of the screens"

    <Fact>
    Public Sub ElencaINomiDeiListini()
        ' The list name is the given text followed by its code, so "Elenco " & l can be looked for
        ' in the grid.
        Dim l = NuovoListinoDati("Elenco")
        Dim schermo = ApriListini()
        Dim elenco = Nomi(schermo)
        Assert.Contains("Listino base", elenco)
        Assert.Contains("Elenco " & l, elenco)
        ' The grid shows every row of NomeListino, the base list included.
        Assert.Equal(CInt(Valore("SELECT COUNT(*) FROM NomeListino")), elenco.Count)
        UI(Sub() schermo.Close())
    End Sub

    <Fact>
    Public Sub NuovoListinoConFasceRiferimentoEArticoliCercati()
        Dim pane = NuovoArticolo(10, 6), focaccia = NuovoArticolo(4, 10), grissini = NuovoArticolo(2, 12)
        ' The barcode is "80" followed by the article code, which is typed later to find Focaccia
        ' by barcode.
        Valore("INSERT INTO Barcode VALUES (@p0, @p1, @p2)", focaccia, "80" & focaccia, focaccia)
        Dim schermo = ApriListini()
        Dim r = Avvia(Sub() schermo.btnNuovo.PerformClick())
        Dim f = Attendi(Of frmListino)()
        ' The code shown for the new list is kept to check the saved rows at the end.
        Dim codice = UI(Function() CInt(f.txtCodiceNomeListino.Text))
        UI(Sub() f.txtNomeListino.Text = "Nuovo " & codice)
        ' by management code, with both bands and the rules of band 1
        Cerca(f, "LT" & pane)
        UI(Sub()
               f.chkListinoStandard.Checked = True
               ' The amounts are typed with a decimal comma, as a user of the screen does.
               f.txtPrezzo1.Text = "9" : f.txtPerc1.Text = "-10" : f.txtMagg1.Text = "0,5"
               f.chkAttivaFascia2.Checked = True
               f.txtPrezzo2.Text = "8" : f.txtQuantita.Text = "12"
           End Sub)
        ' Clicca fails the test if Aggiungi opens any message box, so a silent save is part of the
        ' check.
        Clicca(f.btnAggiungi)
        ' by barcode, with the base list as reference chosen in frmScegliListino
        Cerca(f, "80" & focaccia)
        ' Reference list 0 is the base list, picked in frmScegliListino.
        ScegliListino(Sub() f.cmbCercaListinoRif.PerformClick(), 0)
        Clicca(f.btnAggiungi)
        ' loaded again and confirmed as it is, the row keeps its reference
        Cerca(f, "80" & focaccia)
        ' Confirming the unchanged row must not clear its reference, as the check on ListinoRif
        ' shows below.
        Clicca(f.btnConfermaModifica)
        ' with frmScegliArticolo
        Dim s = Avvia(Sub() f.cmdCercaArticolo.PerformClick())
        Dim scelta = Attendi(Of frmScegliArticolo)()
        UI(Sub()
               ' The picker's current row is set by position: FindIndex finds grissini's row among
               ' those of the grid.
               scelta.grdArticolo.Row = Array.FindIndex(scelta.grdArticolo.GetRows(), Function(x) CInt(x.Cells("Codice").Value) = grissini)
               scelta.btnOK.PerformClick()
           End Sub)
        Finito(s)
        ' the reference picker closed without a choice leaves the article's own rules, band 2 off
        Dim n = Avvia(Sub() f.cmbCercaListinoRif.PerformClick())
        Dim nessuno = Attendi(Of frmScegliListino)()
        UI(Sub() nessuno.btnAnnulla.PerformClick())
        Finito(n)
        ' After the picker is cancelled, the article's own rules are on and band 2 is off, so a
        ' price typed now is saved as band 1 only.
        Assert.True(UI(Function() f.chkListinoStandard.Checked And Not f.chkAttivaFascia2.Checked))
        UI(Sub()
               f.chkListinoStandard.Checked = True
               f.txtPrezzo1.Text = "3"
           End Sub)
        Clicca(f.btnAggiungi)
        Assert.Null(MessaggioAperto())
        ' Annulla closes frmListino, which lets the Nuovo click started with Avvia finish.
        UI(Sub() f.btnAnnulla.PerformClick())
        Finito(r)

        Assert.Equal("Nuovo " & codice, Valore("SELECT NomeListino FROM NomeListino WHERE Codice=@p0", codice))
        ' Band 1 is 9 with -10% and +0.5, band 2 is 8, and Qta is 12. AttivaFascia2 is stored as
        ' -1, the value VB gives to True.
        Assert.Equal("9,0000|-10,0000|0,5000|8,0000|0,0000|0,0000|-1|12,0000", Riga(codice, pane))
        Assert.Equal("0", CStr(Valore("SELECT ListinoRif FROM Listino WHERE Codice=@p0 AND CodiceArticolo=@p1", codice, focaccia)))
        Assert.Equal(3D, CDec(Valore("SELECT Prezzo1 FROM Listino WHERE Codice=@p0 AND CodiceArticolo=@p1", codice, grissini)))
        Assert.Equal(0, CInt(Valore("SELECT AttivaFascia2 FROM Listino WHERE Codice=@p0 AND CodiceArticolo=@p1", codice, grissini)))
        UI(Sub() schermo.Close())
    End Sub

    <Fact>
    Public Sub NuovoListinoColCodiceGiaUsatoNonScriveRighe()
        ' another workstation already wrote a list under the code the counter hands out next
        Dim preso = CInt(Valore("SELECT CodiceCliente FROM Progressivo WHERE Codice=1")) + 1
        Valore("INSERT INTO NomeListino VALUES (@p0, 'Altra postazione')", preso)
        Dim pane = NuovoArticolo(10, 6)
        Dim schermo = ApriListini()
        Dim r = Avvia(Sub() schermo.btnNuovo.PerformClick())
        Dim f = Attendi(Of frmListino)()
        UI(Sub() f.txtNomeListino.Text = "Nuovo " & preso)
        Cerca(f, "LT" & pane)
        UI(Sub()
               f.chkListinoStandard.Checked = True
               f.txtPrezzo1.Text = "9"
           End Sub)
        Dim a = Avvia(Sub() f.btnAggiungi.PerformClick())
        ' The clash is caught at the first Aggiungi, which answers with this message instead of
        ' saving.
        Assert.Equal("Modifica i campi: alcuni non sono corretti", ChiudiMessaggio())
        Finito(a)
        Assert.Null(MessaggioAperto())
        UI(Sub() f.btnAnnulla.PerformClick())
        Finito(r)
        ' The list written by the other workstation keeps its name, and no Listino row is added
        ' under its code.
        Assert.Equal("Altra postazione", Valore("SELECT NomeListino FROM NomeListino WHERE Codice=@p0", preso))
        Assert.Equal(0, CInt(Valore("SELECT COUNT(*) FROM Listino WHERE Codice=@p0", preso)))
        UI(Sub() schermo.Close())
    End Sub

    <Fact>
    Public Sub ModificaECancellaRigheDelListinoAutomatico()
        ' The automatic list is the one of My.Settings.CodiceListinoAutomatico (927 by default).
        Dim automatico = CInt(UI(Function() Global.Zalsarex.My.Settings.CodiceListinoAutomatico))
        ' The automatic list is created only if it is missing, so the test works whether or not it
        ' is already in the data.
        If Valore("SELECT COUNT(*) FROM NomeListino WHERE Codice=@p0", automatico) = 0 Then
            Valore("INSERT INTO NomeListino VALUES (@p0, 'Automatico')", automatico)
        End If
        ' The third argument, 1, puts the article in the automatic list (UsaListinoAutomatico).
        Dim art = NuovoArticolo(5, 6, 1)
        Dim f = ApriListino(automatico)
        Cerca(f, "LT" & art)
        UI(Sub()
               f.chkListinoStandard.Checked = True
               f.txtPrezzo1.Text = "4,5"
           End Sub)
        Clicca(f.btnAggiungi)
        ' band 1 of the automatic list becomes band 2 of the base list
        Assert.Equal("5,0000|0,0000|0,0000|4,5000|0,0000|0,0000|-1|", Riga(0, art))
        Cerca(f, "LT" & art)
        UI(Sub()
               ' Only Prezzo1 is changed, and the confirm must copy 4 to band 2 of the base list
               ' as well.
               f.txtPrezzo1.Text = "4"
           End Sub)
        Clicca(f.btnConfermaModifica)
        Assert.Equal(4D, CDec(Valore("SELECT Prezzo1 FROM Listino WHERE Codice=@p0 AND CodiceArticolo=@p1", automatico, art)))
        Assert.Equal(4D, CDec(Valore("SELECT Prezzo2 FROM Listino WHERE Codice=0 AND CodiceArticolo=@p0", art)))
        ' a row of another list keeps its own band 2
        Valore("INSERT INTO Listino (Codice, CodiceArticolo, Prezzo1, Prezzo2, AttivaFascia2, Qta) VALUES (9071, @p0, 9, 8, -1, 12)", art)
        Cerca(f, "LT" & art)
        Dim c = Avvia(Sub() f.btnCancella.PerformClick())
        Assert.Equal("Vuoi davvero eliminare il prezzo di listino?", Rispondi(DialogResult.Yes))
        Finito(c)
        Assert.Equal(0, CInt(Valore("SELECT COUNT(*) FROM Listino WHERE Codice=@p0 AND CodiceArticolo=@p1", automatico, art)))
        ' the article leaves the automatic list and its base band 2 is cleared
        Assert.Equal(0, CInt(Valore("SELECT UsaListinoAutomatico FROM Articolo WHERE Codice=@p0", art)))
        ' The base row keeps its band 1 price of 5, while band 2 and AttivaFascia2 go back to
        ' zero.
        Assert.Equal("5,0000|0,0000|0,0000|0,0000|0,0000|0,0000|0|", Riga(0, art))
        ' This value has no Replace, so it keeps the database's decimal point.
        Assert.Equal("8.0000|-1", Valore("SELECT CONCAT(Prezzo2,'|',AttivaFascia2) FROM Listino WHERE Codice=9071 AND CodiceArticolo=@p0", art))
        ChiudiListino(f)
    End Sub

    <Fact>
    Public Sub ApplicaAlleRigheSpuntateUnaPercentualeSulleDueFasce()
        Dim l = NuovoListinoDati("Applica")
        Dim a = NuovoArticolo(10, 6), b = NuovoArticolo(20, 6)
        RigaDati(l, a, 10) : RigaDati(l, b, 20)
        Dim f = ApriListino(l)
        UI(Sub()
               ' Only article a is ticked, so b serves to show that unticked rows are left as they
               ' are.
               f.grdListino.GetRows().First(Function(x) CInt(x.Cells("CodiceArticolo").Value) = a).CheckState = Janus.Windows.GridEX.RowCheckState.Checked
               f.optPercentuale.Checked = True
               f.txtValorePercentuale.Text = "-5"
               f.chkImpostaPrezzo1.Checked = True
               f.chkImpostaPrezzo2.Checked = True
               f.chkAttivaLaSecondaFascia.Checked = True
           End Sub)
        Clicca(f.btnApplica)
        Assert.Null(MessaggioAperto())
        ' For a, -5 goes into both Perc1 and Perc2 and band 2 is switched on (-1). Prices and Qta
        ' keep their values.
        Assert.Equal("10,0000|-5,0000|0,0000|0,0000|-5,0000|0,0000|-1|0,0000", Riga(l, a))
        Assert.Equal("20,0000|0,0000|0,0000|0,0000|0,0000|0,0000|0|0,0000", Riga(l, b))
        ChiudiListino(f)
    End Sub

    <Fact>
    Public Sub ApplicaAlleRigheSpuntateUnListinoDiRiferimento()
        Dim l = NuovoListinoDati("Rif"), rif = NuovoListinoDati("Usato")
        Dim a = NuovoArticolo(10, 6)
        RigaDati(l, a, 10)
        Dim f = ApriListino(l)
        UI(Sub()
               f.grdListino.GetRows().Single().CheckState = Janus.Windows.GridEX.RowCheckState.Checked
               f.optListino.Checked = True
           End Sub)
        ' The reference is chosen with cmdScegliValoreListino, and Applica then writes it to the
        ' ticked row.
        ScegliListino(Sub() f.cmdScegliValoreListino.PerformClick(), rif)
        Clicca(f.btnApplica)
        Assert.Null(MessaggioAperto())
        Assert.Equal(rif, CInt(Valore("SELECT ListinoRif FROM Listino WHERE Codice=@p0 AND CodiceArticolo=@p1", l, a)))
        ChiudiListino(f)
    End Sub

    <Fact>
    Public Sub CopiaUnListinoSottoUnNuovoNome()
        Dim l = NuovoListinoDati("Originale")
        ' The two rows are priced 9 and 18, so the copy must hold 27 in total across Prezzo1.
        RigaDati(l, NuovoArticolo(10, 6), 9) : RigaDati(l, NuovoArticolo(20, 6), 18)
        Dim schermo = ApriListini(l)
        Dim r = Avvia(Sub() schermo.btnCopia.PerformClick())
        Dim d = Attendi(Of frmRichiediNomeListino)()
        ' The code of the new list is the one shown in the name dialog.
        Dim nuovo = UI(Function() CInt(d.txtCodiceNomeListino.Text))
        UI(Sub()
               d.txtNomeListino.Text = "Copia " & l
               d.OK_Button.PerformClick()
           End Sub)
        Finito(r)
        Assert.Equal("Copia " & l, Valore("SELECT NomeListino FROM NomeListino WHERE Codice=@p0", nuovo))
        Assert.Equal(27D, CDec(Valore("SELECT SUM(Prezzo1) FROM Listino WHERE Codice=@p0", nuovo)))
        Assert.Contains("Copia " & l, Nomi(schermo))
        UI(Sub() schermo.Close())
    End Sub

    <Fact>
    Public Sub CopiaChiusaSenzaNomeNonCreaListini()
        Dim l = NuovoListinoDati("Non copiato")
        Dim prima = CInt(Valore("SELECT COUNT(*) FROM NomeListino"))
        Dim schermo = ApriListini(l)
        Dim r = Avvia(Sub() schermo.btnCopia.PerformClick())
        Dim d = Attendi(Of frmRichiediNomeListino)()
        ' The name dialog is closed with neither OK nor a name.
        UI(Sub() d.Close())
        Finito(r)
        ' The number of lists is the same as before, so nothing was created.
        Assert.Equal(prima, CInt(Valore("SELECT COUNT(*) FROM NomeListino")))
        UI(Sub() schermo.Close())
    End Sub

    <Fact>
    Public Sub CancellaUnListino()
        Dim l = NuovoListinoDati("Da cancellare")
        RigaDati(l, NuovoArticolo(10, 6), 9)
        Dim schermo = ApriListini(l)
        Dim r = Avvia(Sub() schermo.btnCancella.PerformClick())
        ' The delete is confirmed. With no customer using the list, no other message may follow.
        Rispondi(DialogResult.Yes)
        Finito(r)
        Assert.Null(MessaggioAperto())
        Assert.Equal(0, CInt(Valore("SELECT COUNT(*) FROM NomeListino WHERE Codice=@p0", l)))
        ' The list's rows go together with its name.
        Assert.Equal(0, CInt(Valore("SELECT COUNT(*) FROM Listino WHERE Codice=@p0", l)))
        Assert.DoesNotContain("Da cancellare " & l, Nomi(schermo))
        UI(Sub() schermo.Close())
    End Sub

    <Fact>
    Public Sub UnListinoDiUnClienteNonSiCancella()
        Dim l = NuovoListinoDati("Del cliente")
        RigaDati(l, NuovoArticolo(10, 6), 9)
        NuovoCliente(l)
        Dim schermo = ApriListini(l)
        Dim r = Avvia(Sub() schermo.btnCancella.PerformClick())
        ' The delete is confirmed first; the refusal comes after, because a customer uses the
        ' list.
        Rispondi(DialogResult.Yes)
        Assert.Equal("Il listino è associato ad uno o più clienti. Non si può cancellare!", ChiudiMessaggio())
        Finito(r)
        ' One name row and one price row are still there.
        Assert.Equal(1, CInt(Valore("SELECT COUNT(*) FROM NomeListino WHERE Codice=@p0", l)))
        Assert.Equal(1, CInt(Valore("SELECT COUNT(*) FROM Listino WHERE Codice=@p0", l)))
        UI(Sub() schermo.Close())
    End Sub

    <Fact>
    Public Sub StampaIlListinoNelVisualizzatore()
        Dim l = NuovoListinoDati("Stampato")
        Dim a = NuovoArticolo(10, 6)
        RigaDati(l, a, 9) : RigaDati(l, NuovoArticolo(20, 6), 18)
        Dim schermo = ApriListini(l)
        ' Clicca also fails the test if the print opens a message instead of the viewer.
        Clicca(schermo.cmdStampaListino)
        Dim stampa = Attendi(Of Stampa)()
        Assert.Null(MessaggioAperto())
        Dim righe = UI(Function()
                           Dim g = DirectCast(stampa.CrystalReportViewer1.Controls.Find("GrigliaReport", True).Single(), DataGridView)
                           ' Each row is reduced to management code, price and list name, so one
                           ' string carries all three.
                           Return g.Rows.Cast(Of DataGridViewRow)().Select(Function(x) x.Cells("CodiceGestionale").Value & " " & x.Cells("PREZZO").Value & " " & x.Cells("NomeListino").Value).ToList()
                       End Function)
        Assert.Equal(2, righe.Count)
        ' The price is shown with four decimals and a decimal comma.
        Assert.Contains("LT" & a & " 9,0000 Stampato " & l, righe)
        UI(Sub() stampa.Close())
        UI(Sub() schermo.Close())
    End Sub

#End Region

#Region "The price engine"

    <Fact>
    Public Sub IlClienteColSuoListinoHaIlPrezzoDelListino()
        Dim art = NuovoArticolo(10, 6), proprio = NuovoListinoDati("Proprio")
        RigaDati(proprio, art, 9)
        ' The customer's list has 9 against 10 in the base list, so 9 shows the list row is used.
        Assert.Equal(9D, Prezzo(art, NuovoCliente(proprio), 1))
        Assert.Null(MessaggioAperto())
    End Sub

    <Fact>
    Public Sub LaRigaConListinoDiRiferimentoPrendeLaRigaDiQuelListino()
        Dim art = NuovoArticolo(10, 6), rif = NuovoListinoDati("Riferito"), conRif = NuovoListinoDati("Con riferimento")
        RigaDati(rif, art, 8)
        ' The row's own Prezzo1 of 1 is ignored: the price is taken from the referenced list, 8.
        Valore("INSERT INTO Listino (Codice, CodiceArticolo, ListinoRif, Prezzo1) VALUES (@p0, @p1, @p2, 1)", conRif, art, rif)
        Assert.Equal(8D, Prezzo(art, NuovoCliente(conRif), 1))
    End Sub

    <Fact>
    Public Sub IlClienteSenzaListinoHaIlListinoBase()
        Dim art = NuovoArticolo(10, 6)
        ' The base price is raised to 9.5 so it differs from the article's own price of 10.
        Valore("UPDATE Listino SET Prezzo1 = 9.5 WHERE Codice = 0 AND CodiceArticolo = @p0", art)
        Assert.Equal(9.5D, Prezzo(art, NuovoCliente(Nothing), 1))
    End Sub

    <Fact>
    Public Sub LaSecondaFasciaValeDallaQuantitaDelListinoODelCollo()
        Dim art = NuovoArticolo(10, 6)
        Dim conQta = NuovoListinoDati("Fascia qta"), collo = NuovoListinoDati("Fascia collo")
        Valore("INSERT INTO Listino (Codice, CodiceArticolo, Prezzo1, Prezzo2, AttivaFascia2, Qta) VALUES (@p0, @p1, 9, 8, -1, 12)", conQta, art)
        Valore("INSERT INTO Listino (Codice, CodiceArticolo, Prezzo1, Prezzo2, AttivaFascia2, Qta) VALUES (@p0, @p1, 9, 7, -1, 0)", collo, art)
        Dim c1 = NuovoCliente(conQta), c2 = NuovoCliente(collo)
        ' Band 2 starts at the list's Qta of 12, so 11 pieces still cost 9 and 12 pieces cost 8.
        Assert.Equal(9D, Prezzo(art, c1, 11))
        Assert.Equal(8D, Prezzo(art, c1, 12))
        ' with no quantity in the list, the article's pieces per box (6)
        Assert.Equal(9D, Prezzo(art, c2, 5))
        Assert.Equal(7D, Prezzo(art, c2, 6))
    End Sub

    <Fact>
    Public Sub PercentualeEMaggiorazioneSiSommanoAlPrezzoOAllAnagrafica()
        Dim art = NuovoArticolo(20, 6)
        Dim conPrezzo = NuovoListinoDati("Perc"), senzaPrezzo = NuovoListinoDati("Perc anagrafica")
        ' With a price of 12.5, -10% and +0.5 give 12.5 - 1.25 + 0.5 = 11.75.
        Valore("INSERT INTO Listino (Codice, CodiceArticolo, Prezzo1, Perc1, Magg1) VALUES (@p0, @p1, 12.5, -10, 0.5)", conPrezzo, art)
        Valore("INSERT INTO Listino (Codice, CodiceArticolo, Prezzo1, Perc1, Magg1) VALUES (@p0, @p1, 0, 10, 1)", senzaPrezzo, art)
        Assert.Equal(11.75D, Prezzo(art, NuovoCliente(conPrezzo), 1))
        ' a price of 0 takes the article's price (20): 20 + 10% + 1
        Assert.Equal(23D, Prezzo(art, NuovoCliente(senzaPrezzo), 1))
    End Sub

#End Region

#Region "Helpers"

    ''' <summary>An article as frmAddArticolo writes it: the row and its base-list row (list 0).</summary>
    Private Function NuovoArticolo(prezzo As Decimal, pezziXCollo As Integer, Optional automatico As Integer = 0) As Integer
        ' The code comes from the application's own counter, taken on the UI thread, so it cannot
        ' clash with codes the screens hand out.
        Dim cod = UI(Function() CInt(Main.assegnaProgressivo("CodiceArticolo")))
        Valore("INSERT INTO Articolo (Codice, CodiceGestionale, Descrizione, Prezzo, UnitaMisura, PezziXCollo, UsaListinoAutomatico) VALUES (@p0, @p1, @p2, @p3, 'PZ', @p4, @p5)",
               cod, "LT" & cod, "Articolo " & cod, prezzo, pezziXCollo, automatico)
        ' Base row (list 0) with the article's price as Prezzo1 and zero for all other amounts.
        Valore("INSERT INTO Listino (Codice, CodiceArticolo, Prezzo1, Perc1, Magg1, Prezzo2, Perc2, Magg2, Note, DataMod) VALUES (0, @p0, @p1, 0, 0, 0, 0, 0, '', GETDATE())", cod, prezzo)
        Return cod
    End Function

    ''' <summary>A customer (Tipo 0) as frmAddCliente writes it, with the given list or none.</summary>
    Private Function NuovoCliente(listino As Object) As Integer
        ' Customers take their codes from the CodiceCliente counter.
        Dim cod = UI(Function() CInt(Main.assegnaProgressivo("CodiceCliente")))
        Valore("INSERT INTO Cliente (Codice, CodiceGestionale, RagioneSociale, Listino, Tipo, SyncErwin) VALUES (@p0, @p1, @p2, @p3, 0, 0)",
               cod, "C" & cod, "Cliente " & cod, If(listino, DBNull.Value))
        Return cod
    End Function

    ''' <summary>A list name with a code of the counter, as frmListino writes it.</summary>
    Private Function NuovoListinoDati(nome As String) As Integer
        ' List codes use the same CodiceCliente counter as customers.
        ' NuovoListinoColCodiceGiaUsatoNonScriveRighe reads it in Progressivo for the same reason.
        Dim cod = UI(Function() CInt(Main.assegnaProgressivo("CodiceCliente")))
        ' The code is added to the name, so each run's lists have names of their own, such as
        ' "Elenco 123".
        Valore("INSERT INTO NomeListino VALUES (@p0, @p1)", cod, nome & " " & cod)
        Return cod
    End Function

    ''' <summary>A row of band 1 with its own price, as frmListino's Aggiungi writes it.</summary>
    Private Sub RigaDati(listino As Integer, articolo As Integer, prezzo As Decimal)
        ' Band 2 is off and Qta is 0, so only Prezzo1 sets the price.
        Valore("INSERT INTO Listino (Codice, CodiceArticolo, Prezzo1, Perc1, Magg1, Prezzo2, Perc2, Magg2, Note, DataMod, AttivaFascia2, Qta) VALUES (@p0, @p1, @p2, 0, 0, 0, 0, 0, '', GETDATE(), 0, 0)",
               listino, articolo, prezzo)
    End Sub

    ''' <summary>Prezzo1|Perc1|Magg1|Prezzo2|Perc2|Magg2|AttivaFascia2|Qta of a row ("" for NULL).</summary>
    Private Function Riga(listino As Integer, articolo As Integer) As String
        Dim colonne = {"Prezzo1", "Perc1", "Magg1", "Prezzo2", "Perc2", "Magg2", "AttivaFascia2", "Qta"}
        ' Each column goes through COALESCE so a NULL gives an empty field instead of making the
        ' whole CONCAT NULL. Points then become commas, so a base row of 10 reads
        ' "10,0000|0,0000|…".
        Return CStr(Valore("SELECT CONCAT(" & String.Join(", '|', ", colonne.Select(Function(c) "COALESCE(" & c & ", '')")) & ") FROM Listino WHERE Codice=@p0 AND CodiceArticolo=@p1", listino, articolo)).Replace(".", ",")
    End Function

    Private Function Nomi(schermo As frmNomeListini) As List(Of String)
        ' IsNewRow leaves out the grid's empty row for adding new entries.
        Return UI(Function() schermo.DataGridListini.Rows.Cast(Of DataGridViewRow)().Where(Function(r) Not r.IsNewRow).Select(Function(r) CStr(r.Cells("NomeListino").Value)).ToList())
    End Function

    ''' <summary>The price as orders, documents and picking ask it of frmListino's default instance.</summary>
    Private Function Prezzo(articolo As Integer, cliente As Integer, quantita As Decimal) As Decimal
        Return UI(Function()
                      Dim anagrafica As Decimal
                      ' The call goes to the default instance of frmListino on the UI thread, with
                      ' the article, the customer and the quantity.
                      Return Global.Zalsarex.My.MyProject.Forms.frmListino.caricaPrezzo(articolo, cliente, False, quantita, anagrafica)
                  End Function)
    End Function

    ''' <summary>frmNomeListini from the bar, afresh, with the given list as current row.</summary>
    Private Function ApriListini(Optional listino As Integer = -1) As frmNomeListini
        UI(Sub()
               ' what a failed test may have left open
               For Each aperta In Application.OpenForms.OfType(Of frmListino)().Where(Function(x) x.Visible).ToList()
                   aperta.Close()
               Next
               For Each aperta In Main.MdiChildren.OfType(Of frmNomeListini)().ToList()
                   aperta.Close()
               Next
           End Sub)
        Premi("btnListini")
        ' Single throws unless pressing the button left exactly one frmNomeListini.
        Dim schermo = UI(Function() Main.MdiChildren.OfType(Of frmNomeListini)().Single())
        ' The default of -1 leaves the current row as the screen chose it.
        If listino >= 0 Then
            UI(Sub()
                   Dim g = schermo.DataGridListini
                   ' The NomeListino cell of the given list becomes current, and Single throws if
                   ' the list is not in the grid.
                   g.CurrentCell = g.Rows.Cast(Of DataGridViewRow)().Single(Function(x) CInt(x.Cells("Codice").Value) = listino).Cells("NomeListino")
               End Sub)
        End If
        Return schermo
    End Function

    ''' <summary>
    ''' These hold the state shared by ApriListino and ChiudiListino, so ChiudiListino must follow
    ''' an ApriListino within the same test. xUnit creates a new class instance for each test.
    ''' </summary>
    Private mSchermo As frmNomeListini, mModifica As IAsyncResult

    ''' <summary>frmListino opened on a list with Modifica of frmNomeListini.</summary>
    Private Function ApriListino(listino As Integer) As frmListino
        mSchermo = ApriListini(listino)
        ' Modifica opens frmListino and stays running until it closes, so it is started with Avvia
        ' and kept for ChiudiListino.
        mModifica = Avvia(Sub() mSchermo.btnModifica.PerformClick())
        Return Attendi(Of frmListino)()
    End Function

    Private Sub ChiudiListino(f As frmListino)
        UI(Sub() f.btnAnnulla.PerformClick())
        ' Annulla closes frmListino, so the Modifica click can be waited on before the list screen
        ' is closed.
        Finito(mModifica)
        UI(Sub() mSchermo.Close())
    End Sub

    ''' <summary>Types a code in Codice Articolo and presses Enter.</summary>
    Private Sub Cerca(f As frmListino, codice As String)
        ' Esegui is used so that a message box opened by the search fails the test with its text.
        Esegui(Sub()
                   f.txtCodiceGenerale.Text = codice
                   GetType(Control).GetMethod("OnKeyPress", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f.txtCodiceGenerale, {New KeyPressEventArgs(ChrW(13))})
               End Sub)
    End Sub

    ''' <summary>Opens frmScegliListino with the given button and picks the list.</summary>
    Private Sub ScegliListino(pulsante As Action, listino As Integer)
        Dim r = Avvia(pulsante)
        Dim scelta = Attendi(Of frmScegliListino)()
        UI(Sub()
               ' The list is picked by its Codice; FindIndex gives the position that Row expects.
               scelta.grdListino.Row = Array.FindIndex(scelta.grdListino.GetRows(), Function(x) CInt(x.Cells("Codice").Value) = listino)
               scelta.btnOK.PerformClick()
           End Sub)
        Finito(r)
    End Sub

    ''' <summary>Presses a button; a message box it opens fails the test with its text.</summary>
    Private Sub Clicca(pulsante As Button)
        Esegui(Sub() pulsante.PerformClick())
    End Sub

    Private Sub Esegui(azione As Action)
        Dim r = Avvia(azione)
        ' The action is waited on for up to 15 seconds. If it has not ended, a message box is
        ' assumed to be blocking it: ChiudiMessaggio closes it and its text goes into the thrown
        ' exception.
        If Not r.AsyncWaitHandle.WaitOne(15000) Then Throw New Exception("messaggio inatteso: " & ChiudiMessaggio())
        Finito(r)
    End Sub

#End Region

End Class
