''' <summary>
''' Checks that Main.getCodiceLotto writes one date in two lot-code formats, "0" giving letters and
''' "1" giving dots, and that getDataDaCodiceLotto turns each code back into that same date.
''' </summary>
Public Class CodiceLottoTest
    <Fact>
    Public Sub IlCodiceDelLottoRiportaAllaSuaData()
        Dim giorno As New Date(2021, 3, 5)
        Dim lettere = UI(Function() Main.getCodiceLotto("0", giorno, ""))
        Dim punti = UI(Function() Main.getCodiceLotto("1", giorno, ""))
        Assert.Equal("EO05", lettere)
        Assert.Equal("05.03.21", punti)
        Assert.Equal(giorno, UI(Function() Main.getDataDaCodiceLotto(lettere)))
        Assert.Equal(giorno, UI(Function() Main.getDataDaCodiceLotto(punti)))
    End Sub
End Class
