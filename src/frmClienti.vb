' Lists customers and suppliers in a GridEX grid and edits them, in two modes chosen by avvia: a
' modeless management view or a modal picker that hands back the chosen customer code.
' aggiornaDatagrid reloads the shared typed dataset DbZalsarex.Cliente according to two filter
' checkboxes and rebuilds the lookup dropdowns; the edit, delete and import handlers call it again
' afterwards. Database work goes through the connection and prepared commands owned by frmMain,
' and each handler opens the connection and closes it again itself. The import reads a
' semicolon-separated file with 25 fields per line. It matches each line on the management code
' and the type, then inserts or updates one row.
Imports Janus.Windows.GridEX
Imports System.IO
Imports Janus.Windows

Public Class frmClienti

    ''' <summary>
    ''' Activated maximizes the window only while this is False, its default, so it is the only
    ''' thing that keeps the form at its designed size.
    ''' </summary>
    Public ModalitaSceltaCliente As Boolean = False
    ''' <summary>
    ''' Holds the picked code as text. avvia resets it to empty and btnConferma_Click fills it, so
    ''' an empty result means the picker was closed without confirming.
    ''' </summary>
    Public CodiceScelto As String = ""

    ''' <summary>
    ''' Returns the chosen code only in picker mode. In picker mode ShowDialog blocks until the form
    ''' closes. In the other mode Show returns at once and the function returns an empty string.
    ''' </summary>
    Public Function avvia(ByVal ModalitaScelta As Boolean, ByVal blnSoloClienti As Boolean) As String
        ' This only sets the checkboxes. The rows are filtered by them when aggiornaDatagrid runs,
        ' on Load or on the next refresh.
        If blnSoloClienti Then
            chkClienti.Checked = True
            chkFornitori.Checked = False
        End If

        ' The historical-customers button is hidden when frmMain runs in user mode and shown
        ' otherwise.
        If frmMain.AVVIO_MODALITA_UTENTE Then
            btnClientiStorici.Visible = False
        Else
            btnClientiStorici.Visible = True
        End If

        ' Cleared before the dialog opens, so a value left over from an earlier pick on this
        ' instance is never returned.
        CodiceScelto = ""
        ' Picker mode leaves only Annulla and Conferma, and Conferma takes the place of the Nuovo
        ' button on the form.
        If ModalitaScelta Then
            'setto la modalita di scelta cliente
            Button1.Visible = False
            btnCancella.Visible = False
            btnModifica.Visible = False
            btnNuovo.Visible = False
            btnAnnulla.Visible = True
            btnConferma.Visible = True
            btnConferma.Location = btnNuovo.Location

            Button1.Visible = False
            btnCancella.Visible = False
            btnModifica.Visible = False
            btnNuovo.Visible = False
            btnAnnulla.Visible = True
            btnConferma.Visible = True

            btnSyncErwin.Visible = False 'non viene visualizzato in questo modo

            ' Removes any row filter left on the grid so the picker starts with every loaded row.
            DataGridCliente.RootTable.ApplyFilter(Nothing)
            ' Blocks here until btnConferma_Click or btnAnnulla_Click closes the form.
            ' CodiceScelto has been set by then.
            Me.ShowDialog()
            Return CodiceScelto
        Else
            ' Management mode shows the edit buttons and hides Conferma, because there is no
            ' caller waiting for a result.
            Button1.Visible = True
            btnCancella.Visible = True
            btnModifica.Visible = True
            btnNuovo.Visible = True
            btnAnnulla.Visible = True
            btnConferma.Visible = False
            ' A pick (above) hides Importa on this same instance.
            btnSyncErwin.Visible = True
            Me.Show()
            Return ""
        End If
    End Function

    ''' <summary>
    ''' Runs each time the form gets focus, so the window is maximized again whenever it is
    ''' re-activated outside picker mode.
    ''' </summary>
    Private Sub frmClienti_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        If Not ModalitaSceltaCliente Then
            Me.WindowState = FormWindowState.Maximized
        End If
    End Sub

    ''' <summary>
    ''' The grid is first loaded here, after avvia has set the checkboxes and before the form is
    ''' displayed.
    ''' </summary>
    Private Sub frmClienti_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
            aggiornaDatagrid()
    End Sub


    ''' <summary>
    ''' Reloads DbZalsarex.Cliente through ClienteTableAdapter. It then binds the Padre and Listino
    ''' columns to code-to-text dropdowns and resizes the columns. Every handler that changes data
    ''' calls it to show the new state.
    ''' </summary>
    Public Sub aggiornaDatagrid()
            ' Each refresh replaces the rows in DbZalsarex.Cliente instead of merging them with
            ' the previous fill.
            ClienteTableAdapter.ClearBeforeFill = True

            ' With only Clienti ticked it loads customers, and with only Fornitori ticked it loads
            ' suppliers. With both ticked, or neither, Fill loads every row.
            If chkClienti.Checked And Not chkFornitori.Checked Then
            ClienteTableAdapter.GetClienti(DbZalsarex.Cliente)
        ElseIf Not chkClienti.Checked And chkFornitori.Checked Then
            ClienteTableAdapter.GetFornitori(DbZalsarex.Cliente)
        Else
            ClienteTableAdapter.Fill(DbZalsarex.Cliente)
        End If

        ' Tipo is 1 for a supplier, as the import below maps "F" to 1, so the column is captioned
        ' as a supplier flag.
        DataGridCliente.RootTable.Columns("Tipo").Caption = "Fornitore"

        Dim TAPadre As New dbZalsarexTableAdapters.ComboPadreTableAdapter
        Dim DDPadre As GridEXDropDown
        ' The dropdown stores Codice in the Padre column but shows Descrizione, and it is read
        ' from a new ComboPadre adapter on each refresh.
        DDPadre = DataGridCliente.DropDowns.Add("ddPadre")
        DDPadre.SetDataBinding(TAPadre.GetDataCmbPadre, "")
        DDPadre.DisplayMember = "Descrizione"
        DDPadre.ValueMember = "Codice"
        ' Binds the column to the dropdown by the key it was added under, so the two names must
        ' stay equal.
        DataGridCliente.RootTable.Columns("Padre").DropDown = DataGridCliente.DropDowns("ddPadre")

        ' Same pattern for the price list: Listino stores Codice and the grid shows NomeListino.
        Dim TAListino As New dbZalsarexTableAdapters.ComboListinoTableAdapter
        Dim DD As GridEXDropDown
        DD = DataGridCliente.DropDowns.Add("ddListino")
        DD.SetDataBinding(TAListino.GetDataCmbListino, "")
        DD.DisplayMember = "NomeListino"
        DD.ValueMember = "Codice"
        DataGridCliente.RootTable.Columns("Listino").DropDown = DataGridCliente.DropDowns("ddListino")

        ' Sizing to cells and headers fits every column to its widest content after each reload.
        DataGridCliente.ColumnAutoSizeMode = ColumnAutoSizeMode.AllCellsAndHeader
        DataGridCliente.AutoSizeColumns()
    End Sub



    ''' <summary>
    ''' Despite its name, this handles btnNuovo and opens the add form modally. The grid is not
    ''' reloaded here; ToolStripButton3 reloads it.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNuovo.Click
        frmAddCliente.ShowDialog()
    End Sub

    ''' <summary>
    ''' A delete is refused while the customer has any orders or documents. Only after both counts
    ''' are zero and the user confirms does it remove the customer and its price list in one
    ''' transaction.
    ''' </summary>
    Private Sub btnCancella_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancella.Click
        If DataGridCliente.CurrentRow Is Nothing Then
            MsgBox("Devi selezionare un Cliente!", MsgBoxStyle.Information)
            Exit Sub
        End If

        ' Codice is read from the current grid row and used as the key for both checks and both
        ' deletes.
        Dim ClienteDaCancellare As Long = CLng(DataGridCliente.CurrentRow.Cells("Codice").Value)

        ' The connection stays open for both count queries. Each early exit closes it first, so
        ' the next Open on the shared connection does not fail.
        frmMain.MDBConnection.Open()
        frmMain.cmdLeggiNumeroOrdiniCliente.Parameters("@CodiceCliente").Value = ClienteDaCancellare
        Dim NumeroOrdini As Long = CLng(frmMain.cmdLeggiNumeroOrdiniCliente.ExecuteScalar)
        If NumeroOrdini <> 0 Then
            MsgBox("Il cliente ha ordini associati, non si può cancellare", MsgBoxStyle.Exclamation)
            frmMain.MDBConnection.Close()
            Exit Sub
        End If

        frmMain.cmdLeggiNumeroDocumentiCliente.Parameters("@CodiceCliente").Value = ClienteDaCancellare
        Dim NumeroDocumenti As Long = CLng(frmMain.cmdLeggiNumeroDocumentiCliente.ExecuteScalar)
        If NumeroDocumenti <> 0 Then
            MsgBox("Il cliente ha documenti associati, non si può cancellare", MsgBoxStyle.Exclamation)
            frmMain.MDBConnection.Close()
            Exit Sub
        End If
        frmMain.MDBConnection.Close()

        ' Both checks run before the question, so the user is asked only when the delete is
        ' allowed.
        If MsgBox("Vuoi davvero eliminare il cliente?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            Try
                'prima apro la connessione
                frmMain.MDBConnection.Open()

                ' The transaction is stored on frmMain, and each command must be given it before
                ' it runs, or the command would not be part of it.
                frmMain.TransactionReadCommitted = frmMain.MDBConnection.BeginTransaction(IsolationLevel.ReadCommitted)

                frmMain.cmdCancellaCliente.Transaction = frmMain.TransactionReadCommitted
                frmMain.cmdCancellaCliente.Parameters("@Codice").Value = ClienteDaCancellare
                frmMain.cmdCancellaCliente.ExecuteNonQuery()

                ' The price list rows with the same code are deleted in the same transaction. If
                ' either delete fails, neither is committed.
                frmMain.cmdCancellaListino.Transaction = frmMain.TransactionReadCommitted
                frmMain.cmdCancellaListino.Parameters("@Codice").Value = ClienteDaCancellare
                frmMain.cmdCancellaListino.ExecuteNonQuery()
                ' Reached only if both deletes succeeded. Any exception goes to the Catch and
                ' rolls back instead.
                frmMain.TransactionReadCommitted.Commit()

                frmMain.logger.Debug("Cancellazione cliente effettuata.")
            Catch ex As Exception
                frmMain.logger.Debug("Cancellazione cliente non eseguita.")
                ' Rollback can itself throw, for example when the failure broke the connection. It
                ' is wrapped so that the Finally block still closes the connection. The user is
                ' told either way.
                Try
                    frmMain.TransactionReadCommitted.Rollback()
                    frmMain.logger.Debug("Rollback cancellazione cliente eseguita.")
                Catch
                End Try
                MsgBox("Cancellazione cliente non eseguita.", MsgBoxStyle.Exclamation)

            Finally
                frmMain.MDBConnection.Close()
            End Try
        End If

        ' Runs whether the user said yes or no, or the delete failed, so the grid always shows the
        ' current database state.
        aggiornaDatagrid()
    End Sub

    ''' <summary>
    ''' Only checks that a row is selected. frmModificaCliente is opened modally and is not passed
    ''' the row here.
    ''' </summary>
    Private Sub btnModifica_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnModifica.Click
        If DataGridCliente.CurrentRow Is Nothing Then
            MsgBox("Devi selezionare un Cliente!", MsgBoxStyle.Information)
            Exit Sub
        End If

        frmModificaCliente.ShowDialog()
    End Sub

    Private Sub btnAnnulla_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAnnulla.Click
        Me.Close()
    End Sub


    ''' <summary>
    ''' Opens the custom-price screen for the selected customer, passing its numeric Codice.
    ''' </summary>
    Private Sub Button1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If DataGridCliente.CurrentRow Is Nothing Then
            MsgBox("Devi selezionare un Cliente!", MsgBoxStyle.Information)
            Exit Sub
        End If

        Dim CodiceCliente As Long = CLng(DataGridCliente.CurrentRow.Cells("Codice").Value)

        frmPrezzoPersonalizzato.avvia(CodiceCliente)
    End Sub

    ''' <summary>
    ''' Copies the selected row's Codice as text into CodiceScelto. Closing the form then ends
    ''' ShowDialog in avvia, which returns that value.
    ''' </summary>
    Private Sub btnConferma_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnConferma.Click
        If DataGridCliente.CurrentRow Is Nothing Then
            MsgBox("Devi selezionare un Cliente!", MsgBoxStyle.Information)
            Exit Sub
        End If

        CodiceScelto = CStr(DataGridCliente.CurrentRow.Cells("Codice").Value)

        Me.Close()
    End Sub

    ''' <summary>
    ''' Imports customers and suppliers from a semicolon-separated file. It reads the file twice:
    ''' once to size the progress bar and once to write to the database. Each line is inserted or
    ''' updated on its own connection open, and the totals are shown at the end.
    ''' </summary>
    Private Sub btnSyncErwin_Click(sender As System.Object, e As System.EventArgs) Handles btnSyncErwin.Click
        Dim Aggiornati As Integer = 0

        Dim CodiceFiscale As String
        Dim TipoStr As String
        Dim CodiceGestionale As String

        Dim PartitaIva As String

        Dim Inseriti As Integer = 0
        Dim Errori As Integer = 0


        'PASSO 1 CREAZIONE DEL FILE DA IMPORTARE (GENERATO DA ERWIN)
        'PASSO 2 SELEZIONE DEL FILE
        'PASSO 3 CONTROLLO DEL FILE
        '           se tutto diverso le entry sono da inserire
        '           PASSO 3A INSERT
        '           Se il codice gestionale esiste bisogna controllare se c'e stata una modifica e quindi fare un update
        '           PASSO 3B UPDATE


        Dim openFileDialog1 As New OpenFileDialog()

        ' Cancelling the dialog jumps to the Else branch and leaves without touching the database
        ' or the grid.
        openFileDialog1.InitialDirectory = My.Computer.FileSystem.SpecialDirectories.MyDocuments
        openFileDialog1.Filter = "CSV Files (*.csv)|*.csv|All Files (*.*)|*.*"
        If openFileDialog1.ShowDialog(Me) = DialogResult.OK Then
            Dim fileName As String
            fileName = openFileDialog1.FileName()

            Dim readfile As New Microsoft.VisualBasic.FileIO.TextFieldParser(fileName)
            readfile.TextFieldType = FileIO.FieldType.Delimited
            readfile.Delimiters = New String() {";"}
            ' Quotes are not treated as enclosing fields, so a semicolon inside a value always
            ' starts a new field and changes the field count.
            readfile.HasFieldsEnclosedInQuotes = False


            ' ReadLine returns each physical line without splitting it, so maxLines is the number
            ' of lines and becomes the bar's Maximum. For example, a file of 120 lines gives
            ' Maximum 120.
            Dim maxLines As Integer = 0
            While (Not readfile.EndOfData)
                readfile.ReadLine()
                maxLines = maxLines + 1
            End While
            readfile.Close()


            ProgBar.Visible = True
            ProgBar.Value = 0
            ProgBar.Maximum = maxLines
            ProgBar.Step = 1

            ' The first parser has reached end of data, so a new one is opened on the same file to
            ' read from the start.
            readfile = New Microsoft.VisualBasic.FileIO.TextFieldParser(fileName)
            readfile.TextFieldType = FileIO.FieldType.Delimited
            readfile.Delimiters = New String() {";"}
            readfile.HasFieldsEnclosedInQuotes = False


            While (Not readfile.EndOfData)
                Try

                    Dim values As String()
                    ' Only lines with exactly 25 fields, indices 0 to 24, are imported. For
                    ' example, a line with 24 fields is counted in Errori and skipped before the
                    ' inner Try, so it does not advance ProgBar.
                    values = readfile.ReadFields()
                    Dim readfields As Integer = values.Count()

                    'se sono 25 in tutto
                    ' 12, 14 e 15
                    'hanno il cod bis che sono da saltare

                    If values.Count <> 25 Then
                        Console.WriteLine(String.Format("Numero campi CSV errato.", Inseriti))
                        ' Counted, so that the closing message reports the skipped line.
                        Errori += 1
                        Continue While
                    End If

                    Try
                        ' Field 1 is the type and field 2 is the management code. "F" becomes "1",
                        ' a supplier, and any other value becomes "0", a customer. The later CInt
                        ' turns it into a number.
                        TipoStr = values(1)
                        CodiceGestionale = values(2)
                        If TipoStr = "F" Then
                            TipoStr = 1
                        Else
                            TipoStr = 0
                        End If

                        ' The other columns are read by position: 4 company name, 6 street, 7
                        ' postal code, 8 city, 9 province, 10 VAT number, 11 tax code, 16 to 18
                        ' phones, 19 fax, 20 email. Changing the file layout means changing these
                        ' indices.
                        Dim RagioneSociale As String = values(4)
                        Dim Via As String = values(6)
                        Dim Cap As String = values(7)
                        Dim Citta As String = values(8)
                        Dim Provincia As String = values(9)
                        PartitaIva = values(10)
                        CodiceFiscale = values(11)
                        Dim Telefono1 As String = values(16)
                        Dim Telefono2 As String = values(17)
                        Dim Telefono3 As String = values(18)
                        Dim FaxString As String = values(19)
                        Dim eMailString As String = values(20)

                        ' The connection is opened separately for each line. The Finally below
                        ' closes it, including on errors.
                        frmMain.MDBConnection.Open()
                        'leggo se esiste il record
                        frmMain.cmdGetCodiceFromCodiceGestionale.Parameters("@CodiceGestionale").Value = CodiceGestionale
                        frmMain.cmdGetCodiceFromCodiceGestionale.Parameters("@Tipo").Value = TipoStr
                        ' The existing record is looked up by management code and type together,
                        ' so the same code with a different type is a different record.
                        Dim CodiceEsiste As String = frmMain.cmdGetCodiceFromCodiceGestionale.ExecuteScalar

                        ' No result means a new record. It gets its Codice from
                        ' frmMain.assegnaProgressivo("CodiceCliente"), with no price list and no
                        ' parent. If a result is found, every imported field of that row is
                        ' overwritten, matched by the found Codice.
                        If CodiceEsiste Is Nothing Then
                            Dim ProgressivoCliente = frmMain.assegnaProgressivo("CodiceCliente")
                            frmMain.cmdInserisciCliente.Parameters("@Codice").Value = ProgressivoCliente
                            frmMain.cmdInserisciCliente.Parameters("@CodiceGestionale").Value = CodiceGestionale
                            frmMain.cmdInserisciCliente.Parameters("@RagioneSociale").Value = RagioneSociale
                            frmMain.cmdInserisciCliente.Parameters("@Cap").Value = Cap
                            frmMain.cmdInserisciCliente.Parameters("@Via").Value = Via
                            frmMain.cmdInserisciCliente.Parameters("@Citta").Value = Citta
                            frmMain.cmdInserisciCliente.Parameters("@Provincia").Value = Provincia
                            frmMain.cmdInserisciCliente.Parameters("@Telefono").Value = Telefono1
                            frmMain.cmdInserisciCliente.Parameters("@Fax").Value = FaxString
                            frmMain.cmdInserisciCliente.Parameters("@Listino").Value = DBNull.Value
                            frmMain.cmdInserisciCliente.Parameters("@PartitaIva").Value = PartitaIva
                            frmMain.cmdInserisciCliente.Parameters("@CodiceFiscale").Value = CodiceFiscale
                            frmMain.cmdInserisciCliente.Parameters("@ClienteDi").Value = DBNull.Value
                            ' Only Telefono1 is written. Both the insert and the update set
                            ' SyncErwin to 1, which marks the row as imported.
                            frmMain.cmdInserisciCliente.Parameters("@Tipo").Value = CInt(TipoStr)
                            frmMain.cmdInserisciCliente.Parameters("@SyncErwin").Value = 1
                            frmMain.cmdInserisciCliente.ExecuteNonQuery()
                            Console.WriteLine(String.Format("Cliente {0} inserito.", CodiceGestionale))
                            Inseriti += 1
                        Else 'esiste gia quindi devo aggiornare i dati
                            'per ora lo aggiorno sempre
                            frmMain.cmdModificaClienteImport.Parameters("@CodiceGestionale").Value = CodiceGestionale
                            frmMain.cmdModificaClienteImport.Parameters("@RagioneSociale").Value = RagioneSociale
                            frmMain.cmdModificaClienteImport.Parameters("@Cap").Value = Cap
                            frmMain.cmdModificaClienteImport.Parameters("@Via").Value = Via
                            frmMain.cmdModificaClienteImport.Parameters("@Citta").Value = Citta
                            frmMain.cmdModificaClienteImport.Parameters("@Provincia").Value = Provincia
                            frmMain.cmdModificaClienteImport.Parameters("@Telefono").Value = Telefono1
                            frmMain.cmdModificaClienteImport.Parameters("@Fax").Value = FaxString
                            frmMain.cmdModificaClienteImport.Parameters("@PartitaIva").Value = PartitaIva
                            frmMain.cmdModificaClienteImport.Parameters("@CodiceFiscale").Value = CodiceFiscale
                            frmMain.cmdModificaClienteImport.Parameters("@Tipo").Value = CInt(TipoStr)
                            frmMain.cmdModificaClienteImport.Parameters("@SyncErwin").Value = 1
                            frmMain.cmdModificaClienteImport.Parameters("@Codice").Value = CodiceEsiste
                            frmMain.cmdModificaClienteImport.ExecuteNonQuery()
                            Console.WriteLine(String.Format("Cliente {0} aggiornato.", CodiceGestionale))
                            Aggiornati += 1
                        End If
                    Catch ex As Exception
                        ' A database or conversion failure counts as an error for this line.
                        ' Continue While still runs the Finally first, so the connection is closed
                        ' and the bar advances.
                        Errori += 1
                        Console.WriteLine("Errore: {0}", ex)
                        Continue While
                    Finally
                        ' Runs for every line that reached the inner Try, whether it succeeded or
                        ' failed. DoEvents keeps the form repainting the bar during the loop.
                        frmMain.MDBConnection.Close()
                        ProgBar.PerformStep()
                        Application.DoEvents()
                    End Try

                Catch ex As Microsoft.VisualBasic.FileIO.MalformedLineException
                    ' Raised by ReadFields for a line it cannot parse. The line is not added to
                    ' any of the three totals and the loop goes on with the next line.
                    System.Diagnostics.Debugger.Break()
                End Try
            End While
            readfile.Close()


            ' The same totals go to the console and to the message box, after the grid has been
            ' reloaded with the imported rows.
            Dim msg As String = String.Format("Inseriti: {0} - Aggiornati: {1} - Errori: {2}", Inseriti, Aggiornati, Errori)
            Console.WriteLine("-------------------------------------")
            Console.WriteLine(msg)
            aggiornaDatagrid()

            MsgBox(msg)

            ProgBar.Visible = False


        Else
            Exit Sub
        End If

    End Sub


    ''' <summary>
    ''' Same two-pass import as btnSyncErwin_Click. It differs in one way: a line with the wrong
    ''' field count is skipped without adding to Errori. It has no Handles clause, so it runs only
    ''' where it is attached or called.
    ''' </summary>
    Private Sub ImportaDaErwinDB(sender As System.Object, e As System.EventArgs)
        Dim Aggiornati As Integer = 0

        Dim CodiceFiscale As String
        Dim TipoStr As String
        Dim CodiceGestionale As String

        Dim PartitaIva As String

        Dim Inseriti As Integer = 0
        Dim Errori As Integer = 0


        'PASSO 1 CREAZIONE DEL FILE DA IMPORTARE (GENERATO DA ERWIN)
        'PASSO 2 SELEZIONE DEL FILE
        'PASSO 3 CONTROLLO DEL FILE
        '           se tutto diverso le entry sono da inserire
        '           PASSO 3A INSERT
        '           Se il codice gestionale esiste bisogna controllare se c'e stata una modifica e quindi fare un update
        '           PASSO 3B UPDATE


        Dim openFileDialog1 As New OpenFileDialog()

        openFileDialog1.InitialDirectory = My.Computer.FileSystem.SpecialDirectories.MyDocuments
        openFileDialog1.Filter = "CSV Files (*.csv)|*.csv|All Files (*.*)|*.*"
        If openFileDialog1.ShowDialog(Me) = DialogResult.OK Then
            Dim fileName As String
            fileName = openFileDialog1.FileName()

            Dim readfile As New Microsoft.VisualBasic.FileIO.TextFieldParser(fileName)
            readfile.TextFieldType = FileIO.FieldType.Delimited
            readfile.Delimiters = New String() {";"}
            readfile.HasFieldsEnclosedInQuotes = False


            Dim maxLines As Integer = 0
            While (Not readfile.EndOfData)
                readfile.ReadLine()
                maxLines = maxLines + 1
            End While
            readfile.Close()


            ProgBar.Visible = True
            ProgBar.Value = 0
            ProgBar.Maximum = maxLines
            ProgBar.Step = 1

            readfile = New Microsoft.VisualBasic.FileIO.TextFieldParser(fileName)
            readfile.TextFieldType = FileIO.FieldType.Delimited
            readfile.Delimiters = New String() {";"}
            readfile.HasFieldsEnclosedInQuotes = False


            While (Not readfile.EndOfData)
                Try

                    Dim values As String()
                    values = readfile.ReadFields()
                    Dim readfields As Integer = values.Count()

                    'se sono 25 in tutto
                    ' 12, 14 e 15
                    'hanno il cod bis che sono da saltare

                    If values.Count <> 25 Then
                        ' This line has no {0} placeholder, so Inseriti is not printed. The line
                        ' is skipped without being counted.
                        Console.WriteLine(String.Format("Numero campi CSV errato.", Inseriti))
                        Continue While
                    End If

                    Try
                        TipoStr = values(1)
                        CodiceGestionale = values(2)
                        If TipoStr = "F" Then
                            TipoStr = 1
                        Else
                            TipoStr = 0
                        End If

                        Dim RagioneSociale As String = values(4)
                        Dim Via As String = values(6)
                        Dim Cap As String = values(7)
                        Dim Citta As String = values(8)
                        Dim Provincia As String = values(9)
                        PartitaIva = values(10)
                        CodiceFiscale = values(11)
                        Dim Telefono1 As String = values(16)
                        Dim Telefono2 As String = values(17)
                        Dim Telefono3 As String = values(18)
                        Dim FaxString As String = values(19)
                        Dim eMailString As String = values(20)

                        ' As in btnSyncErwin_Click, each line opens the shared connection, and the
                        ' Finally closes it again.
                        frmMain.MDBConnection.Open()
                        'leggo se esiste il record
                        frmMain.cmdGetCodiceFromCodiceGestionale.Parameters("@CodiceGestionale").Value = CodiceGestionale
                        frmMain.cmdGetCodiceFromCodiceGestionale.Parameters("@Tipo").Value = TipoStr
                        Dim CodiceEsiste As String = frmMain.cmdGetCodiceFromCodiceGestionale.ExecuteScalar

                        If CodiceEsiste Is Nothing Then
                            Dim ProgressivoCliente = frmMain.assegnaProgressivo("CodiceCliente")
                            frmMain.cmdInserisciCliente.Parameters("@Codice").Value = ProgressivoCliente
                            frmMain.cmdInserisciCliente.Parameters("@CodiceGestionale").Value = CodiceGestionale
                            frmMain.cmdInserisciCliente.Parameters("@RagioneSociale").Value = RagioneSociale
                            frmMain.cmdInserisciCliente.Parameters("@Cap").Value = Cap
                            frmMain.cmdInserisciCliente.Parameters("@Via").Value = Via
                            frmMain.cmdInserisciCliente.Parameters("@Citta").Value = Citta
                            frmMain.cmdInserisciCliente.Parameters("@Provincia").Value = Provincia
                            frmMain.cmdInserisciCliente.Parameters("@Telefono").Value = Telefono1
                            frmMain.cmdInserisciCliente.Parameters("@Fax").Value = FaxString
                            frmMain.cmdInserisciCliente.Parameters("@Listino").Value = DBNull.Value
                            frmMain.cmdInserisciCliente.Parameters("@PartitaIva").Value = PartitaIva
                            frmMain.cmdInserisciCliente.Parameters("@CodiceFiscale").Value = CodiceFiscale
                            frmMain.cmdInserisciCliente.Parameters("@ClienteDi").Value = DBNull.Value
                            frmMain.cmdInserisciCliente.Parameters("@Tipo").Value = CInt(TipoStr)
                            frmMain.cmdInserisciCliente.Parameters("@SyncErwin").Value = 1
                            frmMain.cmdInserisciCliente.ExecuteNonQuery()
                            Console.WriteLine(String.Format("Cliente {0} inserito.", CodiceGestionale))
                            Inseriti += 1
                        Else 'esiste gia quindi devo aggiornare i dati
                            'per ora lo aggiorno sempre
                            frmMain.cmdModificaClienteImport.Parameters("@CodiceGestionale").Value = CodiceGestionale
                            frmMain.cmdModificaClienteImport.Parameters("@RagioneSociale").Value = RagioneSociale
                            frmMain.cmdModificaClienteImport.Parameters("@Cap").Value = Cap
                            frmMain.cmdModificaClienteImport.Parameters("@Via").Value = Via
                            frmMain.cmdModificaClienteImport.Parameters("@Citta").Value = Citta
                            frmMain.cmdModificaClienteImport.Parameters("@Provincia").Value = Provincia
                            frmMain.cmdModificaClienteImport.Parameters("@Telefono").Value = Telefono1
                            frmMain.cmdModificaClienteImport.Parameters("@Fax").Value = FaxString
                            frmMain.cmdModificaClienteImport.Parameters("@PartitaIva").Value = PartitaIva
                            frmMain.cmdModificaClienteImport.Parameters("@CodiceFiscale").Value = CodiceFiscale
                            frmMain.cmdModificaClienteImport.Parameters("@Tipo").Value = CInt(TipoStr)
                            frmMain.cmdModificaClienteImport.Parameters("@SyncErwin").Value = 1
                            frmMain.cmdModificaClienteImport.Parameters("@Codice").Value = CodiceEsiste
                            frmMain.cmdModificaClienteImport.ExecuteNonQuery()
                            Console.WriteLine(String.Format("Cliente {0} aggiornato.", CodiceGestionale))
                            Aggiornati += 1
                        End If
                    Catch ex As Exception
                        Errori += 1
                        Console.WriteLine("Errore: {0}", ex)
                        Continue While
                    Finally
                        frmMain.MDBConnection.Close()
                        ProgBar.PerformStep()
                        Application.DoEvents()
                    End Try

                Catch ex As Microsoft.VisualBasic.FileIO.MalformedLineException
                    System.Diagnostics.Debugger.Break()
                End Try
            End While
            readfile.Close()


            Dim msg As String = String.Format("Inseriti: {0} - Aggiornati: {1} - Errori: {2}", Inseriti, Aggiornati, Errori)
            Console.WriteLine("-------------------------------------")
            Console.WriteLine(msg)
            aggiornaDatagrid()

            MsgBox(msg)

            ProgBar.Visible = False


        Else
            Exit Sub
        End If

    End Sub

    ''' <summary>
    ''' Stampa is set to Nothing before avvia is called on it with 0 and "CL".
    ''' </summary>
    Private Sub TTStampaCliente_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TTStampaCliente.Click
        Stampa = Nothing
        Stampa.avvia(0, "CL")
    End Sub

    Private Sub DataGridCliente_FormattingRow(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.RowLoadEventArgs) Handles DataGridCliente.FormattingRow
    End Sub

    ''' <summary>
    ''' Reloads the grid with the current checkbox filter, for example after adding or editing in a
    ''' dialog.
    ''' </summary>
    Private Sub ToolStripButton3_Click(sender As Object, e As EventArgs) Handles ToolStripButton3.Click
        aggiornaDatagrid()
    End Sub

    ''' <summary>
    ''' Opens the historical-customers form modally. Its button is hidden by avvia when frmMain runs
    ''' in user mode.
    ''' </summary>
    Private Sub btnClientiStorici_Click(sender As System.Object, e As System.EventArgs) Handles btnClientiStorici.Click
        frmClientiLock.ShowDialog()
    End Sub

End Class
