' Windows Forms code for the document-entry form. It looks up articles by management code or
' barcode and prices them for the receipt or the selected customer. It switches between document
' types (receipt, delivery note, return, equipment delivery note) and builds the fiscal receipt
' text that is written to a file. It also starts printing, sends a document's rows back to the
' picking terminal and totals packages. Almost every method shares frmMain.MDBConnection and the
' prepared commands on frmMain. Most methods open the connection only when it is closed and close
' only what they opened. Others open or close it directly, so callers must watch the connection's
' state.
Imports System.Data.SqlClient


Partial Public Class frmDocumento
    Inherits Form

#Region "Delegates"
#Region "Links"


#End Region
#End Region
#Region "Funzioni"


    ''' <summary>
    ''' Prices the article before reading its data. On a receipt the price list is asked with
    ''' customer 0; otherwise the selected customer's id is used. The pPrezzoDiverso value goes from
    ''' caricaPrezzo to EvidenziaPrezzoDiverso. The method then reads one article row into the entry
    ''' fields and moves focus to quantity.
    ''' </summary>
    Private Sub caricaDatiArticolo(ByVal cod As Long, ByVal decQta As Decimal)

        Dim rdr As SqlDataReader
        Dim pPrezzoDiverso As Decimal

        If rdbScontrino.Checked = True Then
            txtPrezzo.Text = frmListino.caricaPrezzo(cod, 0, False, decQta, pPrezzoDiverso)

        Else
            txtPrezzo.Text = frmListino.caricaPrezzo(cod, CType(cmbCodiceCliente.SelectedValue, Integer), False, decQta, pPrezzoDiverso)
        End If
        EvidenziaPrezzoDiverso(pPrezzoDiverso)

        ' Opened only if needed, but closed unconditionally below, so a caller that had the
        ' connection open finds it closed afterwards.
        If frmMain.MDBConnection.State <> ConnectionState.Open Then
            frmMain.MDBConnection.Open()
        End If

        frmMain.cmdLeggiArticolo.Parameters("@Codice").Value = cod
        rdr = frmMain.cmdLeggiArticolo.ExecuteReader
        rdr.Read()
        txtCodiceGenerale.Text = rdr.Item("CodiceGestionale")
        txtDescrizione.Text = rdr.Item("Descrizione")
        txtCodice.Text = rdr.Item("Codice").ToString
        txtUnitaMisura.Text = rdr.Item("UnitaMisura").ToString
        txtPeso.Text = rdr.Item("Peso").ToString
        rdr.Close()
        ' Errors on close are swallowed so the fields already filled stay on screen.
        Try
            frmMain.MDBConnection.Close()
        Catch ex As Exception

        End Try
        txtQuantita.Focus()

    End Sub
#End Region

#Region "Subs"

    ''' <summary>
    ''' Receipts have no customer, so customer selection is disabled and any equipment delivery-note
    ''' number is cleared.
    ''' </summary>
    Private Sub rdbScontrino_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdbScontrino.Click
        cmbCodiceCliente.Enabled = False
        btnSceltaCliente.Enabled = False
        txtDDTAttrezzature.Visible = False
        txtDDTAttrezzature.Text = ""
    End Sub

    ''' <summary>
    ''' A delivery note needs a customer. With an empty customer list the form falls back to receipt
    ''' mode, disabling the customer controls here directly.
    ''' </summary>
    Private Sub rdbBolla_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdbBolla.Click
        If cmbCodiceCliente.Items.Count = 0 Then
            MsgBox("Deve asserci almeno un cliente!")
            cmbCodiceCliente.Enabled = False
            btnSceltaCliente.Enabled = False
            rdbScontrino.Checked = True
        Else
            cmbCodiceCliente.Enabled = True
            btnSceltaCliente.Enabled = True
            txtDDTAttrezzature.Visible = False
        End If
        txtDDTAttrezzature.Text = ""
    End Sub

    Private Sub txtCodiceGenerale_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCodiceGenerale.KeyPress
        ' Enter runs a two-step lookup: first by management code, then, if nothing matches, by
        ' barcode.
        If e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Return) Then
            frmMain.MDBConnection.Open()
            frmMain.cmdTrovaCodiceArticoloDaCodiceGestionale.Parameters("@CodiceGestionale").Value = txtCodiceGenerale.Text
            ' When there is no row, ExecuteScalar returns Nothing, which converts to 0 in a Long,
            ' so 0 means "not found" for both lookups.
            Dim res As Long = frmMain.cmdTrovaCodiceArticoloDaCodiceGestionale.ExecuteScalar

            If res <> 0 Then

                ' The connection is closed before caricaDatiArticolo, which opens it again itself
                ' and closes it when done.
                frmMain.MDBConnection.Close()
                caricaDatiArticolo(res.ToString, 0)
                txtQuantita.Focus()

            Else    '' non esiste uno con quel codice gestionale, perciò cerco anche il qBarcode

                frmMain.cmdTrovaCodiceArticoloDaBarCode.Parameters("@Barcode").Value = txtCodiceGenerale.Text
                res = frmMain.cmdTrovaCodiceArticoloDaBarCode.ExecuteScalar

                If res <> 0 Then  'esiste un articolo con quel codice a barre

                    frmMain.MDBConnection.Close()
                    caricaDatiArticolo(res.ToString, 0)
                    txtQuantita.Focus()

                Else                  'non esistono articoli con quel codice 

                    ' The connection is closed on this branch too, so every path through the
                    ' handler leaves it closed.
                    MsgBox("Articolo inesistente!")
                    frmMain.MDBConnection.Close()
                    txtCodiceGenerale.Focus()

                End If

            End If
        End If

    End Sub

    ''' <summary>
    ''' Confirmation only delegates to Salva.
    ''' </summary>
    Private Sub btnConferma_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnConferma.Click
        Salva()

    End Sub
    ''' <summary>
    ''' Builds the fiscal receipt text for document intDocumento and writes it as a file for the
    ''' cash register. Errors are logged and the user is told to print the receipt by hand.
    ''' </summary>
    Public Sub GeneraEStampaScontrino(ByVal intDocumento As Integer)
        ' Remembers whether this method opened the connection, so the Finally block closes only a
        ' connection it owns.
        Dim ChiudereConnessione As Boolean
        If frmMain.MDBConnection.State <> ConnectionState.Open Then
            frmMain.MDBConnection.Open()
            ChiudereConnessione = True
        Else
            ChiudereConnessione = False
        End If
        Try

            Dim rdrRiga As SqlDataReader
            Dim InfoPicking As String = ""


            frmMain.cmdRepartiFiscaliDaScontrino.Parameters("@idTestata").Value = intDocumento
            rdrRiga = frmMain.cmdRepartiFiscaliDaScontrino.ExecuteReader

            If rdrRiga Is Nothing Then
                '' è un DDT, non faccio nulla
            Else
                ' sommaDecimali adds the values as they are printed, rounded to two decimals, so
                ' the total line matches the item lines. For example, 3.456 and 1.004 print as
                ' 3.46 and 1.00 and give a total of 4.46.
                Dim sommaDecimali As Decimal = 0
                Dim strScontrino As String = String.Empty
                Dim decImportoRiga As Decimal

                While rdrRiga.Read
                    decImportoRiga = Math.Round(CDec(rdrRiga("Importo")), 2)

                    ' One text line per fiscal department row: fixed fields, the department, the
                    ' description and the amount. The amount is formatted with "0.00", which uses
                    ' the current culture's decimal separator.
                    strScontrino = strScontrino & "1021 ; 1 ; 1 ; " & rdrRiga("Reparto") & " ; 1 ;  ; " & rdrRiga("Descrizione") & " ; " & decImportoRiga.ToString("0.00") & vbNewLine
                    sommaDecimali = sommaDecimali + Math.Round(decImportoRiga, 2)
                    ' Only the last row's InfoPicking survives the loop. A read or conversion
                    ' error there just leaves it empty.
                    Try
                        InfoPicking = rdrRiga("InfoPicking")
                    Catch ex As Exception
                        InfoPicking = ""
                    End Try


                End While
                rdrRiga.Close()
                ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
                ''''''''''''''''''''''''''''''''    MODIFICA DEL  07/01/2013  Inseriti sacchetti fiscali 
                ''''''''''''''
                ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
                frmMain.cmdSacchettiPerScontrino.Parameters("@idTestata").Value = intDocumento
                rdrRiga = frmMain.cmdSacchettiPerScontrino.ExecuteReader
                If rdrRiga Is Nothing Then

                Else
                    ' Bag rows are expanded into one identical line per unit. For example,
                    ' Quantita 3 at 0.10 adds three lines and 0.30 to the total.
                    While rdrRiga.Read
                        decImportoRiga = Math.Round(CDec(rdrRiga("Importo")), 2)
                        Dim qtaSacchetti As Integer = CInt(rdrRiga("Quantita"))
                        For i As Integer = 1 To qtaSacchetti
                            strScontrino = strScontrino & "1021 ; 1 ; 1 ; " & rdrRiga("Reparto") & " ; 1 ;  ; " & rdrRiga("Descrizione") & " ; " & decImportoRiga.ToString("0.00") & vbNewLine
                            sommaDecimali = sommaDecimali + Math.Round(decImportoRiga, 2)
                        Next
                    End While
                End If
                rdrRiga.Close()

                ' After the items come the closing lines: InfoPicking, the document id in
                ' parentheses (document 42 gives "(42)"), the rounded total and a final fixed
                ' line.
                strScontrino = strScontrino & "1028" & vbNewLine
                strScontrino = strScontrino & "112 ; " & InfoPicking & "  ; 0 ; 1 ; 1 " & vbNewLine & "112 ; (" & intDocumento & ") ; 0 ; 1 ; 1 " & vbNewLine
                strScontrino = strScontrino & "1030 ; 1 ; 1 ; ; " & sommaDecimali.ToString("0.00") & " " & vbNewLine
                strScontrino = strScontrino & "1029 ; 1"

                ' StampaScontrino creates the file outside its own Try, so errors opening the file
                ' reach the Catch below.
                StampaScontrino(strScontrino, intDocumento)

            End If

            If ChiudereConnessione Then
                frmMain.MDBConnection.Close()
            End If

        Catch ex As Exception
            ' Any failure while reading the rows or writing the file ends here. The user is told
            ' to print by hand and the error is logged, so nothing is raised to the caller.
            MsgBox("Attenzione! non è stato possibile creare lo scontrino fiscale. Eseguire la stampa a mano!")
            frmMain.logger.Error("Errore nella Stampa dello scontrino", ex)
        Finally
            If ChiudereConnessione Then
                Try
                    frmMain.MDBConnection.Close()
                Catch ex As Exception

                End Try
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Picks the print type from the selected document kind. Delivery notes and equipment delivery
    ''' notes both print as "BL", returns as "RS", anything else as "SC". An equipment delivery note
    ''' first stores its number on the document.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Cursor = Cursors.WaitCursor
        '' questa sub serve a stampare il documento
        If rdbBolla.Checked = True Then
            Stampa = Nothing
            Stampa.avvia(CodiceDocumento, "BL")
        ElseIf rdbDDTAttrezzature1.Checked Then
            ImpostaDDTAttrezzature(CodiceDocumento)
            Stampa = Nothing
            Stampa.avvia(CodiceDocumento, "BL")
        ElseIf rdbReso.Checked = True Then
            Stampa = Nothing
            Stampa.avvia(CodiceDocumento, "RS")
        Else
            Stampa = Nothing
            Stampa.avvia(CodiceDocumento, "SC")
        End If
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub cmbCodiceCliente_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbCodiceCliente.KeyUp
        ComboTools.AutoComplete(cmbCodiceCliente, e)
    End Sub

    Private Sub rdbReso_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdbReso.Click
        If cmbCodiceCliente.Items.Count = 0 Then
            MsgBox("Deve asserci almeno un cliente!")
            cmbCodiceCliente.Enabled = False
            btnSceltaCliente.Enabled = False
            rdbScontrino.Checked = True
        Else
            cmbCodiceCliente.Enabled = True
            btnSceltaCliente.Enabled = True
            txtDDTAttrezzature.Visible = False
        End If
        txtDDTAttrezzature.Text = ""
    End Sub

    Private Sub btnSceltaCliente_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSceltaCliente.Click
        '' chiamo la maschera dei clienti per nuovo cliente
        Dim strRitorno As String
        Dim frmC As System.Windows.Forms.Form
        ' Any open customer window is disposed before frmClienti.avvia is called again.
        For Each frmC In frmMain.MdiChildren
            If frmC.Name = "frmClienti" Then
                frmC.Dispose()
            End If
        Next
        strRitorno = frmClienti.avvia(True, True)
        ' A non-empty return is taken as the numeric customer id and selected in the combo. An
        ' empty return clears the selection.
        If strRitorno <> "" Then
            cmbCodiceCliente.SelectedValue = CInt(strRitorno)
        Else
            cmbCodiceCliente.SelectedIndex = -1
        End If
    End Sub
    ''' <summary>
    ''' Steps run in this order: every picking row is inserted on the terminal first, then the
    ''' document header is deleted. Only after that are the picking list reloaded, the stored rows
    ''' dropped and this form closed. An insert failure throws before anything is deleted.
    ''' </summary>
    Private Sub riportaDocumentoNelPicking(CodiceDocumento As String, righePicking As List(Of frmRilevaPicking.picking))
        '' passaggio 1: aggiungo le righe al terminale del picking.
        frmMain.MDBConnection.Open()
        For Each picking As frmRilevaPicking.picking In righePicking
            frmMain.cmdInserisciPicking.Parameters("@Codice").Value = picking.Codice
            frmMain.cmdInserisciPicking.Parameters("@IDTerminale").Value = picking.IDTerminale
            frmMain.cmdInserisciPicking.Parameters("@IDCliente").Value = picking.IDCliente
            frmMain.cmdInserisciPicking.Parameters("@DataOra").Value = picking.DataOra
            frmMain.cmdInserisciPicking.Parameters("@BarCode").Value = picking.BarCode
            frmMain.cmdInserisciPicking.Parameters("@Quantita").Value = picking.Quantita
            frmMain.cmdInserisciPicking.Parameters("@Lotto").Value = picking.Lotto
            frmMain.cmdInserisciPicking.ExecuteNonQuery()
        Next

        '' cancella i dati del documento

        frmMain.cmdCancellaHeaderDocumento.Parameters("@Codice").Value = CodiceDocumento
        frmMain.cmdCancellaHeaderDocumento.ExecuteNonQuery()
        '' 3. refresh del picking e toglimento pulsante dal form

        frmMain.MDBConnection.Close()

        frmRilevaPicking.caricaDataPicking()
        frmRilevaPicking.righePicking = Nothing
        btnRicaricaPicking.Visible = False

        Me.Close()
        frmRilevaPicking.Focus()

    End Sub
    Private Sub btnRicaricaPicking_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRicaricaPicking.Click

        riportaDocumentoNelPicking(CodiceDocumento, righePicking)


    End Sub

    Private Sub GroupBox3_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupBox3.Enter

    End Sub

    Private Sub txtCodiceGenerale_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCodiceGenerale.TextChanged

    End Sub

    Private Sub cmdCercaArticolo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCercaArticolo.Click
        Dim pCodiceArticolo As String
        Dim frmScArt As New frmScegliArticolo

        frmScArt.avvia(frmScegliArticolo.TipoVisualizzazioneGrigliaArticolo.ListinoCliente, frmScegliArticolo.TipoVisualizzazioneGrigliaArticolo.Altro)

        If Not frmScArt.CodiceArticolo Is Nothing Then

            ' The chosen code is converted to an integer and then loaded through the same path as
            ' a typed code, with quantity 0.
            pCodiceArticolo = CInt(frmScArt.CodiceArticolo)
            caricaDatiArticolo(pCodiceArticolo, 0)
            txtQuantita.Focus()

        End If
    End Sub

    Private Sub cmdCercaLotto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCercaLotto.Click
        Dim frmSL As New frmScegliLotto
        frmSL.avvia(txtCodice.Text, True, frmScegliLotto.TipoVisualizzazioneGrigliaSceltaLotto.Altro, True)

        ' When no lot is chosen, both the lot text and its id are cleared so they stay consistent.
        If frmSL.CodiceLotto Is Nothing Then
            '' non ha scelto niente, annullare il lotto
            txtLotto.Text = ""
            txtIDLotto.Text = ""

        Else

            ''assegna il lotto scelto dall'utente
            CaricaLotto(frmSL.IDLotto)

        End If

    End Sub

    Private Sub txtQuantita_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtQuantita.LostFocus
    End Sub

    ''' <summary>
    ''' Reprices on every change so quantity tiers apply at once, using the same customer choice as
    ''' caricaDatiArticolo.
    ''' </summary>
    Private Sub txtQuantita_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtQuantita.TextChanged
        '' devo modificare il pezzo in rapporto alla quantità (quindi in base agli scaglioni)
        If txtQtaPrecedente.Text = "" Then txtQtaPrecedente.Text = 0

        ' An empty article code or a non-numeric quantity makes the conversions throw. The error
        ' is swallowed and the previous price stays.
        Try
            Dim pPrezzoDiverso As Decimal

            If rdbScontrino.Checked = True Then
                txtPrezzo.Text = frmListino.caricaPrezzo(CLng(txtCodice.Text), 0, False, CDec(txtQuantita.Text), pPrezzoDiverso)

            Else
                txtPrezzo.Text = frmListino.caricaPrezzo(CLng(txtCodice.Text), CInt(cmbCodiceCliente.SelectedValue), False, CDec(txtQuantita.Text), pPrezzoDiverso)
            End If
            EvidenziaPrezzoDiverso(pPrezzoDiverso)

        Catch ex As Exception

        End Try

    End Sub


    Private Sub StampaScontrino(strScontrino As String, idUnivoco As Integer)
        ' The document id goes before the extension. For example, setting "c:\cassa\scontrino.txt"
        ' with id 42 gives "c:\cassa\SCONTRINO42.TXT". Without ".TXT" in the setting, every
        ' receipt goes to the same file. CreateText overwrites an existing file.
        Dim FileOutput As String = IO.Path.Combine(IO.Path.GetDirectoryName(My.Settings.FileScontrino), IO.Path.GetFileName(My.Settings.FileScontrino).ToUpper)
        FileOutput = FileOutput.Replace(".TXT", idUnivoco & ".TXT")
        ' CreateText sits outside the Try, so a bad path or locked file is not handled here and
        ' goes to the caller.
        Dim mySw As System.IO.StreamWriter = System.IO.File.CreateText(FileOutput)
        Try

            mySw.Write(strScontrino)
            mySw.Close()
        Catch ex As Exception
            MsgBox("Attenzione! non è stato possibile creare lo scontrino fiscale. Eseguire la stampa a mano!")
            frmMain.logger.Error("Attenzione! non è stato possibile creare lo scontrino fiscale. Eseguire la stampa a mano!", ex)
        Finally
            Try
                ' Close runs again in Finally, wrapped so a second close cannot raise.
                mySw.Close()
            Catch ex As Exception

            End Try

        End Try
    End Sub

    Private Sub CmdStampaFiscale_Click(sender As Object, e As EventArgs) Handles CmdStampaFiscale.Click
        StampaDaInterfaccia()

    End Sub

    ''' <summary>
    ''' Fiscal printing needs a saved document (a numeric code) and an explicit Yes from the user.
    ''' </summary>
    Private Sub StampaDaInterfaccia()
        If IsNumeric(txtCodiceDocumento.Text) Then
            If vbYes = MsgBox("Si vuole FISCALIZZARE il documento?", vbYesNo, "Scontrino Fiscale") Then
                GeneraEStampaScontrino(CInt(txtCodiceDocumento.Text))
            End If
        Else
            MsgBox("Non è possibile stampare il documento fino a quando non è stato confermato.", MsgBoxStyle.Information, "Salva documento")
        End If
    End Sub


    ''' <summary>
    ''' Equipment delivery notes need a customer, just as ordinary delivery notes do. With no
    ''' customers the handler resets to receipt mode and returns before touching the database.
    ''' </summary>
    Private Sub rdbDDTAttrezzature1_Click(sender As Object, e As EventArgs) Handles rdbDDTAttrezzature1.Click
        If cmbCodiceCliente.Items.Count = 0 Then
            MsgBox("Deve asserci almeno un cliente!")
            cmbCodiceCliente.Enabled = False
            btnSceltaCliente.Enabled = False
            rdbScontrino.Checked = True
            txtDDTAttrezzature.Visible = False
            Return
        Else
            cmbCodiceCliente.Enabled = True
            btnSceltaCliente.Enabled = True
            txtDDTAttrezzature.Visible = True
        End If
        '' recupero il numero di DDT attrezzature se caricate 
        frmMain.MDBConnection.Open()
        Try
        ' The number comes from the saved document if there is one. RecuperaNumeroDDT and
        ' ImpostaDDTAttrezzature see the connection already open and leave closing to the Finally
        ' below.
        If txtCodiceDocumento.Text = "" Then
            '' se non c'è documento allora faccio riperdere il DDT
            txtDDTAttrezzature.Text = ""
        Else
            RecuperaNumeroDDT(CInt(txtCodiceDocumento.Text))
        End If

        ' Blank and "0" both count as "no number". For these, CaricaNumeroDDT is asked for a
        ' number based on the year of the document date.
        If txtDDTAttrezzature.Text = "" Or txtDDTAttrezzature.Text = "0" Then
            txtDDTAttrezzature.Text = CaricaNumeroDDT(txtData.Value.Year)
        End If
        ' Pre-fills the print notes with a template only when they are empty, so text the user
        ' typed is kept.
        If txtNoteStampa.Text = "" Then txtNoteStampa.Text = "SIG.: " & vbNewLine & "TEL.: " & vbNewLine

        If DocumentoCreato Then
            If vbYes = MsgBox("Si vuole imporre la Bolla come DDT Attrezzature?", vbYesNo + MsgBoxStyle.Question, "Cambio documento") Then
                ImpostaDDTAttrezzature(CodiceDocumento)
            End If
        End If
        Finally
            frmMain.MDBConnection.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Converts ExecuteScalar's result to String as returned. The caller must have opened the
    ''' connection, because this function does not.
    ''' </summary>
    Private Function CaricaNumeroDDT(intAnno As Integer) As String

        frmMain.cmdLeggiUltimoDDTAttrezzatureperAnno.Parameters("@Anno").Value = intAnno
        Return frmMain.cmdLeggiUltimoDDTAttrezzatureperAnno.ExecuteScalar

    End Function

    Private Sub RecuperaNumeroDDT(CodiceDocumento As Integer)
        Dim ChiudiereConnessione As Boolean
        If frmMain.MDBConnection.State = ConnectionState.Open Then
            ChiudiereConnessione = False
        Else
            frmMain.MDBConnection.Open()
            ChiudiereConnessione = True
        End If

        frmMain.cmdLeggiDDTAttrezzatureDocumento.Parameters("@Codice").Value = CodiceDocumento
        ' A document row with a null number gives DBNull and an empty box. With no row,
        ' ExecuteScalar gives Nothing, CInt turns that into 0, and the box shows "0", which the
        ' caller treats like empty.
        Dim res = frmMain.cmdLeggiDDTAttrezzatureDocumento.ExecuteScalar
        If res Is DBNull.Value Then
            txtDDTAttrezzature.Text = ""
        Else
            txtDDTAttrezzature.Text = CInt(res).ToString
        End If

        If ChiudiereConnessione Then frmMain.MDBConnection.Close()

    End Sub
    Private Sub rdbDDTAttrezzature1_CheckedChanged(sender As Object, e As EventArgs) Handles rdbDDTAttrezzature1.CheckedChanged

    End Sub
    Private Sub ImpostaDDTAttrezzature(CodiceDocumento As Integer)
        ' Without a number there is nothing to store, so the connection is never touched.
        If txtDDTAttrezzature.Text = "" Then Return

        Dim ChiudiereConnessione As Boolean

        If frmMain.MDBConnection.State = ConnectionState.Open Then
            ChiudiereConnessione = False

        Else
            ChiudiereConnessione = True
            frmMain.MDBConnection.Open()
        End If
        frmMain.cmdImpostaDDTAttrezzatureDocumento.Parameters("@Codice").Value = CodiceDocumento
        frmMain.cmdImpostaDDTAttrezzatureDocumento.Parameters("@CodiceDDT").Value = txtDDTAttrezzature.Text
        Try
            frmMain.cmdImpostaDDTAttrezzatureDocumento.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox("Errore nell'impostazione del numero DDT Attrezzature")
            MsgBox(ex.Message)

            frmMain.logger.Error("Modifica la testata dell'ordine: alcuni valori non sono corretti", ex)
            ' On failure the shared connection is closed even if the caller opened it. Finally
            ' still runs after Exit Sub and may call Close again.
            frmMain.MDBConnection.Close()
            Exit Sub
        Finally
            If ChiudiereConnessione Then frmMain.MDBConnection.Close()
        End Try


    End Sub

    ''' <summary>
    ''' Clears both lot fields together, the same way as an empty lot choice.
    ''' </summary>
    Private Sub UiButton1_Click(sender As Object, e As EventArgs) Handles UiButton1.Click
        txtLotto.Text = ""
        txtIDLotto.Text = ""
    End Sub

    Private Sub cmbCodiceCliente_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbCodiceCliente.SelectedIndexChanged
        '' carico la filiale 
        Try
            Dim idCliente As Integer
            ' TryParse skips loading branches when SelectedValue is Nothing or not a whole number.
            If Integer.TryParse(cmbCodiceCliente.SelectedValue, idCliente) Then
                CaricaComboFiliale(idCliente, False)
            End If
        Catch ex As Exception
            MsgBox("Errore nel recupero delle filiali." & vbNewLine & ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub


    Private Sub btnEsporta_Click(sender As Object, e As EventArgs) Handles btnEsporta.Click
        ' Saves first so txtCodiceDocumento holds the code used for the single-document export.
        Salva()
        Dim arrIDDocumenti As New List(Of Integer)
        arrIDDocumenti.Add(CInt(txtCodiceDocumento.Text))
        CommonZalsarex.esportaFileDocumenti(arrIDDocumenti)
    End Sub

    ''' <summary>
    ''' Counts packages row by row as the ceiling of quantity / PezziXCollo, and stores the total on
    ''' the document. For example, 25 pieces with 12 per package give 2.08, so 3 packages.
    ''' Because rounding is per row, two rows of 5 pieces each count 2 packages, not 1.
    ''' </summary>
    Private Function CalcolaImballiTotali(CodiceDocumento As Integer) As Decimal
        Dim Ritorno As Decimal = 0
        Dim Quantita As Decimal
        Dim chiudereConnessione As Boolean
        If frmMain.MDBConnection.State <> ConnectionState.Open Then
            chiudereConnessione = True
            frmMain.MDBConnection.Open()
        End If
        Dim codice As String

        For Each riga As DataGridViewRow In DataGridArticoliOrdinati.Rows()

            ' Each grid row is looked up separately, so an article that appears on two rows is
            ' rounded twice.
            codice = CStr(riga.Cells("CodiceArticolo").Value)
            Quantita = CDec(riga.Cells("Quantita").Value)

            frmMain.cmdLeggiArticolo.Parameters("@Codice").Value = codice
            Dim rsArticoli = frmMain.cmdLeggiArticolo.ExecuteReader
            Dim dblNumeroColli As Decimal = Quantita
            If rsArticoli.Read Then
                ' With no article row or a null PezziXCollo, the quantity itself counts as
                ' packages. For example, 7 pieces give 7 packages and 2.3 give 3.
                If rsArticoli("PezziXCollo") IsNot Convert.DBNull Then dblNumeroColli = Quantita / CDec(rsArticoli("PezziXCollo"))
            End If
            rsArticoli.Close()
            Ritorno = Ritorno + Math.Ceiling(dblNumeroColli)

        Next

        ' The total is saved on the document and also returned to the caller.
        frmMain.cmdSettaColliTotaliDocumento.Parameters("@Codice").Value = CodiceDocumento
        frmMain.cmdSettaColliTotaliDocumento.Parameters("@NumeroColli").Value = Ritorno
        frmMain.cmdSettaColliTotaliDocumento.ExecuteNonQuery()

        Try
            If chiudereConnessione Then
                frmMain.MDBConnection.Close()

            End If
        Catch ex As Exception

        End Try
        Return Ritorno
    End Function

    Private Sub btnImballo_Click(sender As Object, e As EventArgs) Handles btnImballo.Click
        Dim frmVar As New frmScegliDesVar
        ' Opens the chooser for the "GIM" list and selects whatever code it returns in the
        ' packaging combo.
        frmVar.avvia("GIM")
        cmbImballo.SelectedValue = frmVar.Codice
    End Sub


#End Region


End Class
