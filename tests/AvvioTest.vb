Imports Zalsarex

Public Class AvvioTest
    <Fact>
    Public Sub OgniPulsanteApreLaSuaSchermata()
        ' Maps each bar button's name to the form type its click must bring up. The loop passes
        ' each key to Premi and looks for a visible MDI child of exactly that type.
        Dim schermate As New Dictionary(Of String, Type) From {
            {"btnClienti", GetType(frmClienti)}, {"btnArticoli", GetType(frmArticoli)},
            {"btnBarcode", GetType(frmBarCodes)}, {"btnListini", GetType(frmNomeListini)},
            {"btnGiacenze", GetType(frmGiacenza)}, {"btnRicette", GetType(frmRicette)},
            {"btnOrdini", GetType(frmOrdini)}, {"btnDocumenti", GetType(frmDocumenti)},
            {"btnPicking", GetType(frmRilevaPicking)}, {"btnMP", GetType(frmAddLottoMP)},
            {"btnPF", GetType(frmAddLottoPF)}, {"btnLotti", GetType(frmLotti)},
            {"btnDocumentiCorrelati", GetType(frmSituazioneLotto)},
            {"btnLottiInLavorazione", GetType(frmLottiInLavorazione)}}
        For Each s In schermate
            Premi(s.Key)
            ' FirstOrDefault gives Nothing when the press opened nothing of that type. The next
            ' assert then fails with the button's name as its message.
            Dim aperta = UI(Function() Main.MdiChildren.FirstOrDefault(Function(f) f.GetType() Is s.Value AndAlso f.Visible))
            Assert.True(aperta IsNot Nothing, s.Key)
            Assert.Null(MessaggioAperto())
            ' Each child is closed before the next press, so a later lookup cannot match a form
            ' left over from an earlier button.
            UI(Sub() aperta.Close())
        Next
        ' On a PC started without Ctrl+Shift the stock ledger stays hidden.
        Assert.False(UI(Function() Main.ButtonBar1.Groups(1).Items(3).Visible))
    End Sub

    <Fact>
    Public Sub InfoAboutApreLaFinestraDelProgramma()
        ' The click is started with Avvia so the test can reach the AboutBox while the click is
        ' still running. Finito(r) waits for the click only after the box is closed.
        Dim r = Avvia(Sub() Main.AboutToolStripMenuItem.PerformClick())
        Dim about = Attendi(Of AboutBox)()
        UI(Sub() about.Close())
        Finito(r)
    End Sub
End Class
