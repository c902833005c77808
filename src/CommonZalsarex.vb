Imports System.Data.SqlClient
Imports Janus.Windows.GridEX.EditControls
Imports Zalsarex.fendalia.common
Imports Zalsarex.Manager
Imports System.Data.Odbc

Module CommonZalsarex

  ''' <summary>
  ''' Exports each document ID in lst to its own fixed-width text file and an empty .smf file with
  ''' the same base name, updates the document through cmdAggiornaStatoBolle, and can launch the
  ''' configured import command. Nothing runs unless the export-type dialog returns OK.
  ''' </summary>
  Public Sub esportaFileDocumenti(ByVal lst As List(Of Integer))
    Dim strResult As String = ""
    Dim dlg As New frmTipoEsportazione
    Dim bStorno As Boolean = False
    If dlg.ShowDialog() = Windows.Forms.DialogResult.OK Then
      Dim sql As String
      Dim cod As String
      Dim strTipoDocumento As String
      Dim strTipologia As String
      Dim row As SqlDataReader
      Dim strNomeFile As String
      Dim strTesto As String
      Dim strQuantita As String
      Dim strQtaUM2 As String
      Dim concatenate As String
      Dim row2 As SqlDataReader
      Dim dbQta As Decimal
      Dim dbQtaUM2 As Decimal
      ' The connection is opened once for the whole batch and closed only in the Finally block, so
      ' every command below runs while it stays open.
      frmMain.MDBConnection.Open()
      Try
      For Each k As Integer In lst
        cod = CStr(k)
        frmMain.cmdGetTipoDocumento.Parameters("@Codice").Value = cod
        strTipoDocumento = CStr(frmMain.cmdGetTipoDocumento.ExecuteScalar)
        ' Documents of type RS are exported with the fixed type code 11 and flagged so their
        ' quantities turn negative; all others take the type chosen in the dialog.
        If strTipoDocumento IsNot Nothing AndAlso strTipoDocumento = "RS" Then
          strTipologia = "11_" & dlg.Esportazione.ToString() & "_"
          bStorno = True
        Else
          strTipologia = dlg.Tipologia.ToString() & "_" & dlg.Esportazione.ToString() & "_"
          bStorno = False
        End If

        ' The base name is export folder, company number, type code, export code and a
        ' yyyyMMddHHmmss timestamp of fourteen digits; the extensions are added when writing.
        strNomeFile = My.Settings.PathExportBolle & My.Settings.NrDitta & "_" & strTipologia & CStr(Now.Year).PadLeft(4, "0"c) & CStr(Now.Month).PadLeft(2, "0"c) & CStr(Now.Day).PadLeft(2, "0"c) & CStr(Now.Hour).PadLeft(2, "0"c) & CStr(Now.Minute).PadLeft(2, "0"c) & CStr(Now.Second).PadLeft(2, "0"c)
        sql = frmMain.cmdRigheDocumentiDaEsportare.CommandText
        ' Builds a filter such as " AND (  HeaderDocumento.Codice = 42 )": with a single term the
        ' trailing OR is always present, and it is cut before the bracket closes.
        concatenate = " AND ( "
        concatenate &= " HeaderDocumento.Codice = " & cod & " OR"
        If concatenate.Substring(concatenate.Length - 2, 2) = "OR" Then concatenate = concatenate.Substring(0, concatenate.Length - 2)
        concatenate &= ")"

        ' The filter is appended to the shared command's text; the original saved in sql is put
        ' back after the reader closes, so each document gets only its own filter.
        frmMain.cmdRigheDocumentiDaEsportare.CommandText &= concatenate
        row = frmMain.cmdRigheDocumentiDaEsportare.ExecuteReader()
        Dim filiale As String = ""
        strTesto = ""
        Do While row.Read
          If CStr(row("CodiceGestionalePadre")) = "" Then
            filiale = CStr(row("Nominativo")).PadRight(8, " "c)
          Else
            filiale = CStr(row("CodiceGestionalePadre")).PadRight(8, " "c)
          End If
          If Not CStr(row("Quantita")) = "" Then
            ' The dot becomes a comma before CDec, which parses with the current culture.
            dbQta = CDec(row("Quantita").Replace(".", ","))
            If bStorno Then
              ' For a reversal only positive values flip: 5 becomes -5, while -3 stays -3.
              If dbQta > 0 Then dbQta *= -1
              strQuantita = dbQta.ToString.PadLeft(13, " "c)
            Else
              strQuantita = dbQta.ToString.PadLeft(13, " "c)
            End If
          Else
            ' Thirteen blanks keep the column as wide as a padded quantity.
            strQuantita = "             "
          End If

          If Not CStr(row("QuantitaUM2")) = "" Then
            dbQtaUM2 = CDec(row("QuantitaUM2").Replace(".", ","))
            If bStorno Then
              If dbQtaUM2 > 0 Then dbQtaUM2 *= -1
              strQtaUM2 = dbQtaUM2.ToString.PadLeft(13, " "c)
            Else
              strQtaUM2 = dbQtaUM2.ToString.PadLeft(13, " "c)
            End If
          Else
            strQtaUM2 = "             "
          End If

          ' Appends the fixed-width part of the line: numbers are right-aligned with PadLeft, text
          ' is left-aligned with PadRight, and numeric text gets comma decimals.
          strTesto &= CStr(row("CodiceArticolo")).PadRight(20, " "c) & CStr(row("DescrizioneArticolo")).PadRight(60, " "c) & CStr(row("UM")).PadRight(6, " "c) & strQuantita & strQtaUM2 & CStr(row("DataAAAAMMGG")) & CStr(row("DataGGMMAAAA")) & filiale & CStr(row("Lotto")).PadRight(20, " "c) & CStr(row("RifNumOrdine_NostraBL")).PadRight(30, " "c) & CStr(row("RifRigaOrdine")).PadRight(30, " "c) & CStr(row("FlagSaldoAcconto")).PadRight(1, " "c) & CStr(row("NumConfezioni")).PadLeft(13, " "c).Replace(".", ",") & CStr(row("DescrizioneImballo")).PadRight(30, " "c) & CStr(row("LottoProdottoCollegato")).PadRight(20, " "c) & CStr(row("DataScadenzaLotto")).PadRight(10, " "c) & CStr(row("LottoFornitore")).PadRight(20, " "c) & CStr(row("Colli")).PadLeft(6, " "c).Replace(".", ",") & CStr(row("PrezzoUM1")).PadLeft(15, " "c).Replace(".", ",") & CStr(row("ImportoNetto")).PadLeft(14, " "c).Replace(".", ",") & CStr(row("ImportoSconto")).PadLeft(14, " "c).Replace(".", ",")

          frmMain.cmdLeggiLotto.Parameters("@IDArticolo").Value = CLng(row("IDArticolo"))
          If row("LottoInterno") Is DBNull.Value Then
            frmMain.cmdLeggiLotto.Parameters("@Lotto").Value = ""
          Else
            frmMain.cmdLeggiLotto.Parameters("@Lotto").Value = CStr(row("LottoInterno"))
          End If
          row2 = frmMain.cmdLeggiLotto.ExecuteReader()
          Dim blnLottoTrovato As Boolean = row2.Read
          ' Chooses a 60-character note and a two-letter flag. No lot and no customer reference
          ' give blanks and NN. A lot alone or a reference alone goes in the first 30 characters.
          ' Both give the lot and then the reference. Every non-blank case ends in SN.
          If Not blnLottoTrovato And CStr(row("RifOrdineCliente")) = "" Then
            strTesto &= Space(60) & "NN"
          Else
            If CStr(row("RifOrdineCliente")) = "" Then
              ' The lot text is padded and then cut to exactly 30 characters, so a long lot number
              ' cannot widen the note.
              strTesto &= ("Lot: " & If(row2("Lotto") Is DBNull.Value, "", CStr(row2("Lotto"))) & " Scad:" & If(row2("DataScad") Is DBNull.Value, "", " " & CDate(row2("DataScad")).ToString("MM/yyyy"))).PadRight(30, " "c).Substring(0, 30) & Space(30)
              strTesto &= "SN"
            ElseIf Not blnLottoTrovato Then
              strTesto &= ("Rif Ord: " & CStr(row("RifOrdineCliente"))).PadRight(30, " "c) & Space(30)
              strTesto &= "SN"
            Else
              strTesto &= ("Lot: " & If(row2("Lotto") Is DBNull.Value, "", CStr(row2("Lotto"))) & " Scad: " & If(row2("DataScad") Is DBNull.Value, "", " " & CDate(row2("DataScad")).ToString("MM/yyyy"))).PadRight(30, " "c).Substring(0, 30) & ("Rif Ord: " & CStr(row("RifOrdineCliente"))).PadRight(30, " "c)
              strTesto &= "SN"
            End If
          End If

          ' The transport date format yyyyMMdd;HHmm gives 13 characters, matching its pad width.
          strTesto &= CStr(row("RifNumOrdine_NostraBL")).PadRight(30, " "c) & CStr(row("IDVettore")).PadRight(6, " "c) & CStr(row("IDImballo")).PadRight(6, " "c) & CDate(row("DataTrasporto")).ToString("yyyyMMdd;HHmm").PadRight(13, " "c) & CStr(row("ColliTot")).PadRight(7, " "c) & CStr(row("IDFiliale")).PadRight(6, " "c) & CStr(row("RifRigaOrdine")).PadRight(30, " "c) & CStr(row("IDTrasporto")).PadRight(1, " "c) & CStr(row("IDPagamento")).PadRight(6, " "c)
          ' The lot reader is closed for each row so that cmdLeggiLotto can run again for the next
          ' row.
          row2.Close()

          strTesto &= vbCrLf
        Loop
        row.Close()
        frmMain.cmdRigheDocumentiDaEsportare.CommandText = sql
        ' The document's state is updated before its files are written.
        frmMain.cmdAggiornaStatoBolle.Parameters("@ID").Value = cod
        frmMain.cmdAggiornaStatoBolle.ExecuteNonQuery()
        IO.File.WriteAllText(strNomeFile & ".txt", strTesto)
        IO.File.WriteAllText(strNomeFile & ".smf", "")

        If My.Settings.EsportaAGestionale Then
          Try
            ' Every ? in the configured command line becomes the .txt path. Shell does not wait
            ' for the program, and a launch error is shown without stopping the loop.
            Shell(My.Settings.EsecuzioneImportGestionale.Replace("?", strNomeFile & ".txt"), AppWinStyle.NormalFocus, False)
          Catch ex As Exception
            MessageBox.Show(ex.Message)
          End Try
        End If
        ' With more than one document, the two-second pause moves the next timestamp on, so base
        ' names built from the same codes do not repeat within one second.
        If lst.Count > 1 Then Threading.Thread.Sleep(2000)
        strResult &= vbCrLf & strNomeFile
      Next
      Finally
        ' Runs also when an export fails: open readers are closed, the command text is restored
        ' and the connection is closed, so the next call starts from the original query.
        If row2 IsNot Nothing AndAlso Not row2.IsClosed Then row2.Close()
        If row IsNot Nothing AndAlso Not row.IsClosed Then row.Close()
        If sql IsNot Nothing Then frmMain.cmdRigheDocumentiDaEsportare.CommandText = sql
        frmMain.MDBConnection.Close()
      End Try
      ' Reached only if every document exported; each base name appears on its own line.
      MsgBox("Documento/i esportato/i con successo!" & strResult, MsgBoxStyle.Information)
    End If
  End Sub

  ''' <summary>
  ''' Returns False when the configured query counts at least one order for lngID on the ODBC
  ''' source. Returns True when the count is zero or when the check is turned off in CFGManager.
  ''' </summary>
  Public Function ControllaInvio(lngID As Integer) As Boolean
    If CFGManager.ControllaOrdineErwin Then
      'SI LEGGE, DAL DATABASE ERWIN VIA ODBC, L'ORDINE CON L'IDENTIFICATIVO DI INTERESSE
      Dim strCS As String = CFGManager.ConnectionStringErwin
      Dim conn As New OdbcConnection(strCS)
      Try
      conn.Open()
      Dim CMD As OdbcCommand = conn.CreateCommand()
      CMD.CommandText = CFGManager.QueryControlloOrdine
      CMD.Parameters.Add("@CHIAVEORDINE", OdbcType.Int)
      CMD.Parameters("@CHIAVEORDINE").Value = lngID
      Dim intOrdini As Integer = CMD.ExecuteScalar()
      conn.Close()
      If intOrdini > 0 Then
        Return False
      Else
        Return True
      End If
      Finally
        ' Closes the connection even if Open or the query throws; closing it again after the
        ' earlier Close does nothing.
        conn.Close()
      End Try
    Else
      Return True
    End If
  End Function

End Module
