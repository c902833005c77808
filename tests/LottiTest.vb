Imports System.Reflection
Imports Zalsarex

''' <summary>
''' The lot screens: raw-material lots (btnMP), finished-product lots (btnPF), semi-finished lots
''' made from a recipe (frmAddLotto, frmModificaLotto) and the lot list (btnLotti).
''' </summary>
Public Class LottiTest

#Region "Jobs"

    <Fact>
    Public Sub LottoDiMateriaPrimaNuovoEModificato()
        Articolo(9101, "L-MP1", "Farina lotti", "1", "11")
        Fornitore(9101, "40101", "Mulino dei lotti")
        Dim id = NuovoLottoMP("L-MP1", 9101, "FA77", "120", "DDT 5")
        Assert.Equal("FA77.1", Valore("SELECT Lotto FROM Lotto WHERE ID = @p0", id))
        Assert.Equal(9101, CInt(Valore("SELECT IDFornitore FROM Lotto WHERE ID = @p0", id)))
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
        Assert.Equal(9101, CInt(Valore("SELECT IDFornitore FROM Lotto WHERE ID = @p0", id)))
        ChiudiLista()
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
    ''' supplier from the picker, the supplier's lot number, quantity and DDT; returns its ID.</summary>
    Private Shared Function NuovoLottoMP(gestionale As String, fornitore As Integer, lottoFornitore As String, qta As String, ddt As String) As Integer
        Premi("btnMP")
        Dim f = Attendi(Of frmAddLottoMP)()
        UI(Sub()
               f.txtGestionale.Text = gestionale
               Tasto(f.txtGestionale, Keys.Enter)
           End Sub)
        Dim r = Avvia(Sub() f.cmdScegliFornitore.PerformClick())
        Dim scelta = Attendi(Of frmScegliCliente)()
        UI(Sub()
               VaiA(scelta.grdCliente, "Codice", fornitore)
               scelta.btnOK.PerformClick()
           End Sub)
        Finito(r)
        UI(Sub()
               f.txtRifLottoFornitore.Text = lottoFornitore
               f.txtQuantita.Text = qta
               f.txtRifDDT.Text = ddt
           End Sub)
        Assert.Null(Clic(f.btnConferma))
        UI(Sub() f.Close())
        Return CInt(Valore("SELECT MAX(ID) FROM Lotto WHERE CodArt = (SELECT Codice FROM Articolo WHERE CodiceGestionale = @p0)", gestionale))
    End Function

    ''' <summary>Opens the lot list, selects the lot and presses Modifica; returns the screen it
    ''' opens (a modal dialog, so the list waits for it).</summary>
    Private Shared Function ApriDaLista(Of T As Form)(idLotto As Integer) As T
        Premi("btnLotti")
        Dim lista = Attendi(Of frmLotti)()
        UI(Sub() VaiA(lista.DataGridArticoli, "ID", idLotto))
        modifica = Avvia(Sub() lista.btnModifica.PerformClick())
        Return Attendi(Of T)(Function(x) x.Modal)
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

    ''' <summary>A double click on a control (a grid row: make it current first).</summary>
    Private Shared Sub DoppioClic(c As Control)
        GetType(Control).GetMethod("OnDoubleClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(c, {EventArgs.Empty})
    End Sub

    ''' <summary>Makes current the grid row whose column holds the value.</summary>
    Private Shared Sub VaiA(g As Janus.Windows.GridEX.GridEX, colonna As String, valore As Object)
        For i = 0 To g.RowCount - 1
            Dim riga = g.GetRow(i)
            If riga.RowType = Janus.Windows.GridEX.RowType.Record AndAlso CStr(riga.Cells(colonna).Value) = CStr(valore) Then
                g.Row = i
                Return
            End If
        Next
        Throw New InvalidOperationException("nessuna riga con " & colonna & " = " & CStr(valore))
    End Sub

    ''' <summary>Answers the open Yes/No message box; returns its text.</summary>
    Private Shared Function Rispondi(risposta As DialogResult) As String
        For i = 1 To 300
            Dim testo = UI(Function()
                               For Each f As Form In Application.OpenForms
                                   If f.GetType().Name = "MessageBoxForm" AndAlso f.Visible Then
                                       Dim s = CStr(f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f))
                                       f.DialogResult = risposta
                                       f.Close()
                                       Return s
                                   End If
                               Next
                               Return Nothing
                           End Function)
            If testo IsNot Nothing Then Return testo
            Threading.Thread.Sleep(100)
        Next
        Throw New TimeoutException("nessun messaggio")
    End Function

#End Region

End Class
