' Derives a new lot code from an existing lot by swapping its recipe prefix, then keeps lot codes
' unique per article. The existing code is read by id, and the text before its first dot is
' replaced with the new prefix. A LIKE query lists the selected article's codes that start with
' the result, and the user is offered the next free ".n" suffix. The method opens and closes
' frmMain's shared connection itself, so it must be called while that connection is closed. Two
' buttons show and hide the lot status group.
Imports System.Data.SqlClient

Partial Public Class frmAddLotto
    Inherits System.Windows.Forms.Form

#Region "Methods"
    Private Function RecuperaCodiceLottoDaOrigine(ByVal strNuovoPrefisso As String, ByVal idLotto As Integer, ByVal PrefissoRicetta As String) As String
        Dim myReader As SqlDataReader = Nothing
        Dim myCounter As Integer = 0
        Dim Lotto As String = ""

        Try
            frmMain.MDBConnection.Open()

            'Recupera il lotto dopo di che...
            frmMain.cmdLeggiLottoFromID.Parameters("@IDLotto").Value = idLotto

            myReader = frmMain.cmdLeggiLottoFromID.ExecuteReader()

            Dim lottoPrefisso() As String

            If myReader.Read Then
                ' If no row is found, Lotto stays empty, and the LIKE below then matches every lot
                ' of the article.
                Lotto = myReader("Lotto")
                If Lotto.Contains(".") Then
                    Dim PrefissoRicettaLotto As String
                    lottoPrefisso = Lotto.Split(".")
                    PrefissoRicettaLotto = lottoPrefisso(0)
                    ' Only the first segment is dropped, together with its dot, and no dot is
                    ' re-added: "AB.1.2" with prefix "XY." gives "XY.1.2".
                    Lotto = strNuovoPrefisso & Lotto.Substring(PrefissoRicettaLotto.Length + 1)
                End If
            End If

            myReader.Close()

            ' Se il lotto esiste già chiede conferma
            Dim cmdLottoUnico As New SqlCommand("SELECT Lotto FROM Lotto WHERE Lotto like @Lotto AND CodArt = @CodArt order by Lotto", frmMain.MDBConnection)
            ' The trailing % also matches longer codes such as "L10" for "L1", so the loop keeps
            ' only exact matches or dot-numeric suffixes.
            cmdLottoUnico.Parameters.AddWithValue("@Lotto", Lotto & "%")
            cmdLottoUnico.Parameters.AddWithValue("@CodArt", cmbArticolo.SelectedValue)
            myReader = cmdLottoUnico.ExecuteReader()

            Dim nomeLotto As String
            ' Rows "L1" and "L1.2" give a counter of max(1, 3) = 3, so "L1.3" is offered.
            While myReader.Read
                nomeLotto = myReader("Lotto")
                ' An exact match sets at least 1. A suffixed row raises it to one past its suffix.
                If nomeLotto.Length = Lotto.Length Then
                    myCounter = Math.Max(myCounter, 1)
                ElseIf nomeLotto.Chars(Lotto.Length) = "."c AndAlso IsNumeric(nomeLotto.Substring(Lotto.Length + 1)) Then
                    myCounter = Math.Max(myCounter, CInt(nomeLotto.Substring(Lotto.Length + 1)) + 1)
                End If
            End While

            If myCounter <> 0 Then
                If MsgBox("ATTENZIONE! il lotto " & Lotto & " per l'articolo selezionato esiste già!" & vbCrLf & "Si Vuole creare un nuovo lotto: " & Lotto & "." & myCounter & "?", MsgBoxStyle.Exclamation + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "Lotto già esistente") = MsgBoxResult.Yes Then
                    Lotto &= "." & myCounter
                Else
                    ' The refusal goes through the Catch below, so it is logged, shown and
                    ' rethrown wrapped like any other error.
                    Throw New Exception("Codice lotto duplicato, annullamento da parte dell'utente")
                End If
            End If

        Catch ex As Exception
            frmMain.logger.Error("Errore nel recupero del codice Lotto di origine", ex)
            MsgBox("Errore nel recupero del codice Lotto di origine." & ex.Message, MsgBoxStyle.Critical, "Errore")
            Throw New Exception("Errore nel recupero del codice Lotto di origine.", ex)
        Finally
            ' myReader is Nothing if Open failed, and any error from closing is ignored, so the
            ' original exception is not masked.
            Try
                myReader.Close()
            Catch ex As Exception
            End Try

            Try
                frmMain.MDBConnection.Close()
            Catch ex As Exception
            End Try
        End Try

        Return Lotto
    End Function

#End Region

#Region "Control Events"

    Private Sub cmdApriStato_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdApriStato.Click
        grpStatoLotto.Visible = True
    End Sub

    Private Sub cmdChiudiStato_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdChiudiStato.Click
        grpStatoLotto.Visible = False
    End Sub

#End Region

End Class
