' Extends the main MDI form with lot-code and stock helpers plus the handlers that open child
' forms. getCodiceLotto turns a production date into a lot code in one of two formats, and
' getDataDaCodiceLotto turns a code of either shape back into a date. assegnaProgressivo hands out
' the next value of a named counter column, reading and writing it in one serializable transaction
' on its own connection. GiacenzaLottoAttuale and ChiediQuantitaDaConfezionare use the shared
' MDBConnection and close it only if they opened it themselves. creaNuovoLotto uses
' ChiediQuantitaDaConfezionare to size packaging lots before opening the lot entry form.
Imports System.Windows.Forms
Imports System.Data.Sql
Imports System.Data.SqlClient
Imports log4net

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns the next value of the counter column named by nome, or 0 if any step fails. For
    ''' example, a stored 41 is rewritten as 42 and 42 is returned.
    ''' </summary>
    Public Function assegnaProgressivo(ByVal nome As String) As Int64
        Dim progressivo As Int64
        Dim progressivo2 As Int64
        Try
            MDBConnectionprogressivo.Open()
            ' Serializable isolation keeps the locks from the read until Commit, so another caller
            ' cannot change the same counter between this read and the update.
            TransactionSerializable = MDBConnectionprogressivo.BeginTransaction(IsolationLevel.Serializable)

            cmdCercaProgressivo.Transaction = TransactionSerializable
            Dim objReader As SqlDataReader = cmdCercaProgressivo.ExecuteReader()
            If objReader.Read() Then
                ' The column is read by the name passed in. If the reader returns no row,
                ' progressivo2 stays 0, and 0 is then written and returned.
                progressivo2 = objReader(nome) + 1

            End If
            objReader.Close()

            ' The column name is wrapped in brackets with any "]" doubled, so it is treated as a
            ' single identifier. The new value is concatenated as a number into the SQL text.
            cmdSettaProgressivo = New SqlCommand("Update Progressivo SET [" & nome.Replace("]", "]]") & "] = " & progressivo2 & " WHERE Codice = 1", MDBConnectionprogressivo)
            cmdSettaProgressivo.Transaction = TransactionSerializable
            cmdSettaProgressivo.ExecuteNonQuery()

            TransactionSerializable.Commit()

            MDBConnectionProgressivo.Close()
            ' progressivo is set only after Commit succeeds. An exception anywhere above leaves it
            ' at its default of 0, and that 0 is what the caller receives.
            progressivo = progressivo2
            logger.Debug("Progressivo tabella " & nome & " assegnato (" & progressivo & ").")
        Catch ex As Exception
            MsgBox("Progressivo non asseganto." & ControlChars.NewLine & "Contattare l'amministratore." & ControlChars.NewLine & ex.Message)
            logger.Error("Progressivo non asseganto.")
            Try
                ' Rollback and Close each have their own empty Catch. A failure that happens
                ' before the transaction or connection exists does not stop the other cleanup
                ' step.
                TransactionSerializable.Rollback()
                logger.Debug("Rollback eseguito.")
            Catch
            End Try
            Try
                MDBConnectionprogressivo.Close()
            Catch
            End Try
        End Try

        Return progressivo

    End Function

    Private Sub OpenFile(ByVal sender As Object, ByVal e As EventArgs)
        Dim OFD As New OpenFileDialog()
        OFD.InitialDirectory = My.Computer.FileSystem.SpecialDirectories.MyDocuments
        OFD.Filter = "Text Files (*.txt)|*.txt|All Files (*.*)|*.*"
        If (OFD.ShowDialog(Me) = DialogResult.OK) Then
            Dim FileName As String = OFD.FileName
        End If
    End Sub

    Private Sub SaveAsToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs)
        Dim SFD As New SaveFileDialog()
        SFD.InitialDirectory = My.Computer.FileSystem.SpecialDirectories.MyDocuments
        SFD.Filter = "Text Files (*.txt)|*.txt|All Files (*.*)|*.*"
        If (SFD.ShowDialog(Me) = DialogResult.OK) Then
            Dim FileName As String = SFD.FileName
        End If
    End Sub

    ''' <summary>
    ''' Application.Exit closes every open form, including the MDI children, and ends the message
    ''' loop.
    ''' </summary>
    Private Sub ExitToolsStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        Application.Exit()
    End Sub

    Private Sub CutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub CopyToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub PasteToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' The four layout handlers only rearrange the MDI children that are currently open inside this
    ''' form.
    ''' </summary>
    Private Sub CascadeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        LayoutMdi(MdiLayout.Cascade)
    End Sub

    Private Sub TileVerticleToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        LayoutMdi(MdiLayout.TileVertical)
    End Sub

    Private Sub TileHorizontalToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        LayoutMdi(MdiLayout.TileHorizontal)
    End Sub

    Private Sub ArrangeIconsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        LayoutMdi(MdiLayout.ArrangeIcons)
    End Sub

    Private Sub CloseAllToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Close all child forms of the parent.
        For Each ChildForm As Form In Me.MdiChildren
            ChildForm.Close()
        Next
    End Sub

    ''' <summary>
    ''' Dispatches on the Key of the selected button-bar item. Each case sets MdiParent to this form
    ''' before showing its form, so the form opens inside this window, and Focus brings an already
    ''' open one to the front. Keys not listed here do nothing.
    ''' </summary>
    Private Sub ButtonBar1_ItemClick(ByVal sender As Object, ByVal e As Janus.Windows.ButtonBar.ItemEventArgs) Handles ButtonBar1.ItemClick
        Dim cmd As String
        cmd = Me.ButtonBar1.SelectedItem.Key()

        Select Case cmd
            Case "btnClienti"
                ' The customer form is opened through its own avvia method instead of Show. The
                ' flag is reset first so the form opens for normal browsing rather than for
                ' picking a customer.
                frmClienti.ModalitaSceltaCliente = False
                frmClienti.MdiParent = Me
                frmClienti.avvia(False, False)
                frmClienti.Focus()
            Case "btnArticoli"
                frmArticoli.MdiParent = Me
                frmArticoli.Show()
                frmArticoli.Focus()
            Case "btnBarcode"
                frmBarCodes.MdiParent = Me
                frmBarCodes.Show()
                frmBarCodes.Focus()
            Case "btnListini"
                frmNomeListini.MdiParent = Me
                frmNomeListini.Show()
                frmNomeListini.Focus()
            Case "btnOrdini"
                frmOrdini.MdiParent = Me
                frmOrdini.Show()
                frmOrdini.Focus()
            Case "btnDocumenti"
                frmDocumenti.MdiParent = Me
                frmDocumenti.Show()
                frmDocumenti.Focus()
            Case "btnPicking"
                frmRilevaPicking.MdiParent = Me
                frmRilevaPicking.Show()
                frmRilevaPicking.Focus()
            Case "btnMagazzino"
                frmMovimenti.MdiParent = Me
                frmMovimenti.Show()
                frmMovimenti.Focus()
            Case "btnMP"
                frmAddLottoMP.MdiParent = Me
                frmAddLottoMP.Show()
                frmAddLottoMP.Focus()
            Case "btnPF"
                frmAddLottoPF.MdiParent = Me
                frmAddLottoPF.Show()
                frmAddLottoPF.Focus()
            Case "btnLotti"
                frmLotti.MdiParent = Me
                frmLotti.Show()
                frmLotti.Focus()
            Case "btnTrasformazioni"
                frmTrasformazioniLotti.MdiParent = Me
                frmTrasformazioniLotti.Show()
                frmTrasformazioniLotti.Focus()
            Case "btnGiacenze"
                VisualizzaGiacenze()
            Case "btnRicette"
                frmRicette.MdiParent = Me
                frmRicette.Show()
                frmRicette.Focus()
            Case "btnDocumentiCorrelati"
                frmSituazioneLotto.MdiParent = Me
                frmSituazioneLotto.Show()
                frmSituazioneLotto.Focus()
            Case "btnLottiInLavorazione"
                frmLottiInLavorazione.MdiParent = Me
                frmLottiInLavorazione.Show()
                frmLottiInLavorazione.Focus()
        End Select
    End Sub

    ''' <summary>
    ''' Builds a lot code from a production date. Codifica "1" gives prefix + dd.mm.yy. Any other
    ''' value gives prefix + year letter + month letter + two-digit day. For 5 March 2024 with an
    ''' empty prefix, the results are "05.03.24" and "HO05".
    ''' </summary>
    Public Function getCodiceLotto(ByVal strCodifica As String, ByVal dtaData As Date, ByVal strPrefisso As String) As String
        Dim strLettera As String
        Dim strLotto As String

        Select Case strCodifica
            Case "1"
                strLettera = dtaData.Year
                ' Keeps the last two digits of the year, so 2024 becomes "24".
                strLettera = strLettera.Substring(strLettera.Length() - 2)
                strLotto = strPrefisso & "" & CStr(dtaData.Day).PadLeft(2, "0"c) & "." & CStr(dtaData.Month).PadLeft(2, "0"c) & "." & strLettera
            Case Else
                ' Years repeat their letter every ten years: 2014 and 2024 both give "H". Only
                ' 2007 to 2026 are mapped, and any other year throws.
                Select Case dtaData.Year()
                    Case 2007, 2017
                        strLettera = "A"
                    Case 2008, 2018
                        strLettera = "B"
                    Case 2009, 2019
                        strLettera = "C"
                    Case 2010, 2020
                        strLettera = "D"
                    Case 2011, 2021
                        strLettera = "E"
                    Case 2012, 2022
                        strLettera = "F"
                    Case 2013, 2023
                        strLettera = "G"
                    Case 2014, 2024
                        strLettera = "H"
                    Case 2015, 2025
                        strLettera = "I"
                    Case 2016, 2026
                        strLettera = "L"
                    Case Else
                        Throw New Exception("ERRORE NELL'ANNO INDICATO DI PRODUZIONE: " & dtaData.Year())
                End Select
                ' The prefix goes in front of the year letter, so with prefix "P" and 2024 the
                ' code starts "PH".
                strLettera = strPrefisso & "" & strLettera
                strLotto = strLettera
                ' Months are coded M to Z in order, without X and Y. Month is always 1 to 12 for a
                ' Date, so the Else branch cannot be reached from a valid date.
                Select Case dtaData.Month
                    Case 1
                        strLettera = "M"
                    Case 2
                        strLettera = "N"
                    Case 3
                        strLettera = "O"
                    Case 4
                        strLettera = "P"
                    Case 5
                        strLettera = "Q"
                    Case 6
                        strLettera = "R"
                    Case 7
                        strLettera = "S"
                    Case 8
                        strLettera = "T"
                    Case 9
                        strLettera = "U"
                    Case 10
                        strLettera = "V"
                    Case 11
                        strLettera = "W"
                    Case 12
                        strLettera = "Z"
                    Case Else
                        Throw New Exception("... IL MESE E' OLTRE DICEMBRE...: " & dtaData.Year)
                End Select
                strLotto = strLotto & "" & strLettera
                strLotto = strLotto & "" & CStr(dtaData.Day).PadLeft(2, "0"c)
        End Select

        Return strLotto
    End Function

    ''' <summary>
    ''' Reverses getCodiceLotto by looking only at the length of the code. An 8-character code is
    ''' read as dd.mm.yy and a 4-character code as year letter, month letter and day. It therefore
    ''' handles only codes without a prefix.
    ''' </summary>
    Public Function getDataDaCodiceLotto(ByVal strCodice As String) As Date
        Dim strData As String
        Dim intMese As Integer
        Dim intAnno As Integer

        Select Case Len(strCodice)
            Case "8"
                ' "05.03.24" becomes "05/03/24" before conversion. How the day and month are
                ' ordered then depends on the current culture's date format.
                strCodice = strCodice.Replace(".", "/")
                strData = CType(strCodice, Date)
            Case "4"
                Dim intAnnoCorrente As Integer = Year(Now)
                ' The ten-year window from the current year minus 9 up to the current year
                ' contains each final digit exactly once. The year letter therefore picks the
                ' single year in that window with the matching digit. For example, in 2025 the
                ' letter "H" means 2024 and "A" means 2017.
                Dim intAnnoStart As Integer = intAnnoCorrente - 9
                Dim intAnno1 As String
                For intAnnoProva As Integer = intAnnoStart To intAnnoCorrente
                    intAnno1 = intAnnoProva.ToString().Substring(Len(intAnnoProva.ToString) - 1, 1)
                    Select Case intAnno1
                        Case "7"
                            If strCodice.Substring(0, 1) = "A" Then
                                intAnno = intAnnoProva
                            End If
                        Case "8"
                            If strCodice.Substring(0, 1) = "B" Then
                                intAnno = intAnnoProva
                            End If
                        Case "9"
                            If strCodice.Substring(0, 1) = "C" Then
                                intAnno = intAnnoProva
                            End If
                        Case "0"
                            If strCodice.Substring(0, 1) = "D" Then
                                intAnno = intAnnoProva
                            End If
                        Case "1"
                            If strCodice.Substring(0, 1) = "E" Then
                                intAnno = intAnnoProva
                            End If
                        Case "2"
                            If strCodice.Substring(0, 1) = "F" Then
                                intAnno = intAnnoProva
                            End If
                        Case "3"
                            If strCodice.Substring(0, 1) = "G" Then
                                intAnno = intAnnoProva
                            End If
                        Case "4"
                            If strCodice.Substring(0, 1) = "H" Then
                                intAnno = intAnnoProva
                            End If
                        Case "5"
                            If strCodice.Substring(0, 1) = "I" Then
                                intAnno = intAnnoProva
                            End If
                        Case "6"
                            If strCodice.Substring(0, 1) = "L" Then
                                intAnno = intAnnoProva
                            End If
                        Case Else
                            Throw New Exception("ERRORE NEL RECUPERO DELL'ANNO INDICATO DI PRODUZIONE: " & strCodice)
                    End Select
                Next
                Select Case strCodice.Substring(1, 1)
                    Case "M"
                        intMese = 1
                    Case "N"
                        intMese = 2
                    Case "O"
                        intMese = 3
                    Case "P"
                        intMese = 4
                    Case "Q"
                        intMese = 5
                    Case "R"
                        intMese = 6
                    Case "S"
                        intMese = 7
                    Case "T"
                        intMese = 8
                    Case "U"
                        intMese = 9
                    Case "V"
                        intMese = 10
                    Case "W"
                        intMese = 11
                    Case "Z"
                        intMese = 12
                    Case Else
                        Throw New Exception("... IL MESE E' OLTRE DICEMBRE...: " & strCodice)
                End Select
                ' Characters 3 and 4 are the day. If the first letter matched no year, intAnno is
                ' still 0 and this constructor throws, because year 0 is out of range.
                Dim dtaTmp As New Date(intAnno, intMese, CInt(strCodice.Substring(2, 2)))
                strData = dtaTmp
            Case Else
                strData = Nothing
        End Select

        ' Both branches store the date in a String, and CDate converts it back here.
        Return CDate(strData)
    End Function

    ''' <summary>
    ''' Returns the remaining quantity of the given lot from the stock view, or 0 if the query
    ''' fails.
    ''' </summary>
    Public Function GiacenzaLottoAttuale(ByVal intIDLotto As Integer) As Decimal
        Dim decQta As Decimal = 0
        Dim aperta As Boolean
        Try
            If MDBConnection.State = ConnectionState.Open Then
                aperta = True
            Else
                MDBConnection.Open()
                ' Assigning Nothing to a Boolean gives False. The later checks therefore close the
                ' connection only when this method opened it, and a connection the caller had open
                ' stays open.
                aperta = Nothing
            End If

            Dim cmdLotti As New SqlCommand("Select QtaRimanente from vwGiacenzaLotti where idLotto=@idLotto", MDBConnection)
            cmdLotti.Parameters.Add("@IDLotto", SqlDbType.Int)
            cmdLotti.Parameters("@IDLotto").Value = intIDLotto
            ' If no row is found, ExecuteScalar returns Nothing, which converts to 0. A DBNull
            ' value fails the conversion, so the Catch logs it and 0 is returned.
            decQta = cmdLotti.ExecuteScalar()

            If aperta = False Then MDBConnection.Close()
        Catch ex As Exception
            logger.Error("Errore nel recupero delle qta disponibili per il lotto ", ex)
            If aperta = False Then
                Try
                    MDBConnection.Close()
                Catch ex1 As Exception
                End Try
            End If
        End Try

        Return decQta
    End Function

    Private Sub VisualizzaGiacenze()
        frmGiacenza.MdiParent = Me
        frmGiacenza.Show()
        frmGiacenza.Focus()
    End Sub

    ''' <summary>
    ''' Opens the lot creation form that matches the recipe type. Types 2 and 3 use the quantity as
    ''' given. Type 4 first asks how many packs to make and passes the resulting ingredient quantity
    ''' plus the original amount. Type 5 uses the finished-product form. Any other type does
    ''' nothing.
    ''' </summary>
    Public Sub creaNuovoLotto(ByVal strCodiceRicetta As String, ByVal intTipoRicetta As Integer, ByVal intIDLotto As Integer, ByVal decQuantita As Decimal, ByVal intIDArticoloIngrediente As Integer)
        Try
            Select Case intTipoRicetta
                Case 2, 3
                    Dim frmTmp As New frmAddLotto
                    frmTmp.Avvia(strCodiceRicetta, intTipoRicetta, intIDLotto, decQuantita, intIDArticoloIngrediente, Nothing)
                Case 4
                    Dim frmTmp As New frmAddLotto
                    Dim decQtaDaProdurre As Decimal = ChiediQuantitaDaConfezionare(CInt(strCodiceRicetta), intIDArticoloIngrediente, decQuantita)
                    ' A result of 0 means the prompt was cancelled or the input was invalid, so no
                    ' form is opened.
                    If decQtaDaProdurre > 0 Then
                        frmTmp.Avvia(strCodiceRicetta, intTipoRicetta, intIDLotto, decQtaDaProdurre, intIDArticoloIngrediente, decQuantita)
                    End If
                Case 5
                    Dim frmTmp As New frmAddLottoPF
                    frmTmp.Avvia(strCodiceRicetta, intTipoRicetta, intIDLotto, decQuantita)
            End Select
        Catch ex As Exception
            logger.Error("Errore nella generazione del lotto figlio", ex)
            MsgBox("Errore nella generazione del lotto figlio." & ex.Message, MsgBoxStyle.Critical, "Errore")
        End Try
    End Sub

    ''' <summary>
    ''' Asks the user how many packs to produce and returns the ingredient quantity those packs
    ''' need. The per-pack amount of the ingredient is read from the recipe detail.
    ''' </summary>
    Private Function ChiediQuantitaDaConfezionare(ByVal IdRicetta As Integer, ByVal IdIngrediente As Integer, ByVal decQuantitaDisponibile As Decimal) As Decimal
        Dim decQtaDaProdurre As Decimal
        Dim decQtaIngrediente As Decimal
        Dim inputQta As Object
        Dim aperta As Boolean
        ' The starting value is the available quantity, so any exception below returns that amount
        ' unchanged.
        decQtaDaProdurre = decQuantitaDisponibile
        Try
            If MDBConnection.State = ConnectionState.Open Then
                aperta = True
            Else
                MDBConnection.Open()
                aperta = Nothing
            End If

            Dim cmdDettaglio As New SqlCommand("Select coalesce(Quantita,0) from RicettaDettaglio where IDRicetta=@IDRicetta and IDArticolo=@IDArticolo", MDBConnection)
            cmdDettaglio.Parameters.Add("@IDRicetta", SqlDbType.Int)
            cmdDettaglio.Parameters.Add("@IDArticolo", SqlDbType.Int)
            cmdDettaglio.Parameters("@IDRicetta").Value = IdRicetta
            cmdDettaglio.Parameters("@IDArticolo").Value = IdIngrediente
            decQtaIngrediente = cmdDettaglio.ExecuteScalar()
            ' A missing row (Nothing) or a stored 0 both arrive here as 0. Throwing then prevents
            ' the division by zero in the suggested value below.
            If decQtaIngrediente = 0 Then
                Throw New Exception("ATTENZIONE! L'articolo non è contemplato nella ricetta richiesta!")
            End If
            Dim strMsg As String
            strMsg = "Quantità che si desidera confezionare:" & ControlChars.NewLine & "Inserire il numero di confezioni che si desidera produrre."
            ' The suggested pack count is the whole number of packs that the available quantity
            ' covers. For example, 10.5 available at 0.25 per pack suggests 42.
            inputQta = InputBox(strMsg, "Conferma Qta", Fix(decQuantitaDisponibile / decQtaIngrediente))
            ' Cancelling InputBox returns an empty string, which fails TryParse and yields 0.
            If Not Decimal.TryParse(inputQta, decQtaDaProdurre) Then
                decQtaDaProdurre = 0
            End If
            ' Converts packs back to ingredient quantity. Entering 40 packs at 0.25 each returns
            ' 10.
            decQtaDaProdurre = decQtaDaProdurre * decQtaIngrediente
            If aperta = False Then MDBConnection.Close()
        Catch ex As Exception
            logger.Error("Errore nel recupero delle qta da produrre per il lotto ", ex)

            If aperta = False Then
                Try
                    MDBConnection.Close()
                Catch ex1 As Exception
                End Try
            End If
        End Try
        Return decQtaDaProdurre
    End Function

    Private Sub AboutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutToolStripMenuItem.Click
        ' Shows the About box modally over this form.
        AboutBox.ShowDialog()
    End Sub

End Class
