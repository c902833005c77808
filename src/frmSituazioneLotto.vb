' Traces one lot. The user picks an article and then one of its lots. The lot's quantities go into
' the text boxes. The lot is seeded into the per-user table tmpAlbero, which the stored procedure
' elementi expands in both directions. Three grids are then filled from that table: documents,
' lots at positive level and lots at negative level. The three SqlCommand fields are built once in
' the constructor on the shared frmMain.MDBConnection, so tmpAlbero must be filled before
' CaricaGriglie runs them. Each loader opens the connection only if it is closed, and closes it
' only if it opened it.
Imports System.Data.SqlClient
Imports System.IO
Imports Zalsarex.dbZalsarexTableAdapters

Public Class frmSituazioneLotto
    Private cmdDocumentiCollegati As SqlCommand
    ''' <summary>
    ''' Lots in tmpAlbero with Livello &gt; 0; QtaResidua is forced to 0 when the lot's FlagEsaurito
    ''' is not 0.
    ''' </summary>
    Private cmdLottiCollegati As SqlCommand
    ''' <summary>
    ''' Lots in tmpAlbero with Livello &lt; 0; unlike cmdLottiCollegati, QtaResidua comes straight
    ''' from vwGiacenzaLotti with no FlagEsaurito check.
    ''' </summary>
    Private cmdLottiPadre As SqlCommand
    ''' <summary>
    ''' After an article is chosen, the lot fields are cleared so that a lot of the previous article
    ''' cannot stay paired with the new one. The grids and quantity boxes keep their old content
    ''' until a lot is chosen.
    ''' </summary>
    Private Sub cmdScegliArticoloLottoOrigine_Click(sender As System.Object, e As System.EventArgs) Handles cmdScegliArticoloLottoOrigine.Click
        Dim fscelta As New frmScegliArticolo
        fscelta.avvia(frmScegliArticolo.TipoVisualizzazioneGrigliaArticolo.Essenziali)
        ' Nothing means no single article came back, and the current fields are left untouched.
        If fscelta.CodiceArticolo Is Nothing Then
            'non implementata la selezione multipla
            Exit Sub
        Else
            txtIDArticoloLottoOrigine.Text = fscelta.CodiceArticolo
            txtArticoloLottoOrigine.Text = fscelta.CodiceGestionale
            txtDescrizioneArticoloLottoOrigine.Text = fscelta.Descrizione
            txtLottoOrigine.Text = ""
            dtaDataScadenzaLottoOrigine.IsNullDate = True
            txtIDLottoOrigine.Text = ""

        End If
    End Sub

    Private Sub cmdScegliLottoOrigine_Click(sender As System.Object, e As System.EventArgs) Handles cmdScegliLottoOrigine.Click
        ' The article ID text box is filled only by the article picker, so a non-numeric value
        ' means no article has been chosen yet and the lot picker is not opened.
        If Not IsNumeric(txtIDArticoloLottoOrigine.Text) Then Exit Sub
        Dim fScelta As New frmScegliLotto
        'inserito tipo di visualizzaione manualmente perchè ho ambiguità col parametro se venga associato 
        'alla funzione chiamante o all'utilizzo specifico
        fScelta.avvia(txtIDArticoloLottoOrigine.Text, False, frmScegliLotto.TipoVisualizzazioneGrigliaSceltaLotto.Altro, False)
        ' An IDLotto above -1 is a real choice. Otherwise the lot and quantity boxes are cleared,
        ' while chkEsaurito and the three grids keep the previous lot's data.
        If fScelta.IDLotto > -1 Then
            txtLottoOrigine.Text = fScelta.CodiceLotto
            dtaDataScadenzaLottoOrigine.Value = fScelta.DataScadenza
            txtIDLottoOrigine.Text = fScelta.IDLotto
            ' Each of these calls opens and closes the connection on its own. The boxes are loaded
            ' first, then tmpAlbero and the grids are rebuilt.
            CaricaDatiLotto(fScelta.IDLotto)
            CaricaDocumentiLotto(fScelta.IDLotto)
        Else
            txtLottoOrigine.Text = ""
            dtaDataScadenzaLottoOrigine.IsNullDate = True
            txtIDLottoOrigine.Text = ""
            txtQtaResidua.Text = ""
            txtQtaVenduta.Text = ""
            txtResaEffettiva.Text = ""
        End If

    End Sub
    ''' <summary>
    ''' Rebuilds this user's rows in tmpAlbero for the given lot and then reloads the grids.
    ''' Everything runs on frmMain.MDBConnection, so the grid commands built in New see the rows
    ''' just written.
    ''' </summary>
    Private Sub CaricaDocumentiLotto(ByVal intIDLotto As Integer)
        ' True means this method opened the connection and must close it. A connection that was
        ' already open is left open for its owner.
        Dim blnApriConnessione As Boolean = True
        If frmMain.MDBConnection.State = ConnectionState.Open Then
            blnApriConnessione = False

        Else
            frmMain.MDBConnection.Open()
        End If
        Try
            Dim cmd As SqlCommand
            ' Removes only the current user's previous tree, so other users' rows in the shared
            ' table are untouched, and stale lots from an earlier search cannot show up in the
            ' grids.
            cmd = New SqlCommand("delete from tmpAlbero where idutente=@IDUtente", frmMain.MDBConnection)
            cmd.Parameters.Add("@IDUtente", SqlDbType.Int)
            cmd.Parameters("@IDUtente").Value = My.Settings.IDUtente
            cmd.ExecuteNonQuery()

            ' Seed row at Livello 0. The document query includes it, but both lot queries exclude
            ' it through their Livello filters.
            cmd = New SqlCommand("insert into tmpAlbero (IDUtente, IDLotto,Livello) VALUES(@IDUtente,@IDLotto,0);", frmMain.MDBConnection)
            cmd.Parameters.Add("@IDUtente", SqlDbType.Int)
            cmd.Parameters.Add("@IDLotto", SqlDbType.Int)
            cmd.Parameters("@IDUtente").Value = My.Settings.IDUtente
            cmd.Parameters("@IDLotto").Value = intIDLotto
            cmd.ExecuteNonQuery()

            ' The same command runs twice, first with @Direzione 1 and then with -1, on the seeded
            ' user rows. The second argument is the literal 0, and vbTab is only whitespace inside
            ' the SQL text.
            cmd = New SqlCommand("EXECUTE [dbo].[elementi] @IDUtente," & vbTab & "0, @Direzione", frmMain.MDBConnection)
            cmd.Parameters.Add("@IDUtente", SqlDbType.Int)
            cmd.Parameters.Add("@Direzione", SqlDbType.Int)
            cmd.Parameters("@IDUtente").Value = My.Settings.IDUtente
            cmd.Parameters("@Direzione").Value = 1
            cmd.ExecuteNonQuery()
            ' Between the two runs only @Direzione changes; @IDUtente is reassigned the same
            ' value.
            cmd.Parameters("@IDUtente").Value = My.Settings.IDUtente
            cmd.Parameters("@Direzione").Value = -1
            cmd.ExecuteNonQuery()

            ' Runs while the connection opened above is still open, so the three Fill calls use it
            ' as is.
            CaricaGriglie()

        Catch ex As Exception
            ' Any failure in the delete, insert, procedure or grid loading ends up here. Grids
            ' loaded before the failure keep their new data, and later ones keep the old.
            frmMain.logger.Error("Errore nel recupero dei documento associati al lotto", ex)
            MsgBox("Errore nel recupero dei documento associati al lotto.", MsgBoxStyle.Exclamation)

        Finally
            ' An error while closing is swallowed so that it does not hide the earlier outcome.
            Try
                If blnApriConnessione = True Then
                    frmMain.MDBConnection.Close()
                End If
            Catch ex As Exception
            End Try
        End Try

    End Sub

    ''' <summary>
    ''' Fills one DataTable per prepared command and binds it to its grid. RetrieveStructure
    ''' rebuilds the columns from the table, which is why formatting comes after it. Both lot grids
    ''' share FormattaGrigliaLotti. NascondiCampiGriglia runs last because it overrides the quantity
    ''' column visibility set by the formatting.
    ''' </summary>
    Private Sub CaricaGriglie()
        Dim daPadri As SqlDataAdapter
        Dim daLotti As SqlDataAdapter
        Dim dgvDocumenti As DataTable
        Dim daDocumenti As SqlDataAdapter
        Dim dgvLotti As New DataTable("Lotti")
        daLotti = New SqlDataAdapter(cmdLottiCollegati)


        dgvDocumenti = New DataTable("Documenti")
        daDocumenti = New SqlDataAdapter(cmdDocumentiCollegati)
        Dim dgvPadri As New DataTable("Lotti")
        daPadri = New SqlDataAdapter(cmdLottiPadre)

        'caricamento griglia Documenti
        daDocumenti.Fill(dgvDocumenti)
        grdDocumentiAssociati.DataSource = dgvDocumenti
        grdDocumentiAssociati.RetrieveStructure()
        ' The grid allows editing, but both formatting methods set every column's EditType to
        ' NoEdit, so no cell can be changed.
        grdDocumentiAssociati.EditMode = Janus.Windows.GridEX.EditMode.EditOn
        FormattaGrigliaDocumenti(grdDocumentiAssociati)
        grdDocumentiAssociati.AutoSizeColumns()
        grdDocumentiAssociati.Refresh()
        'caricamento griglia lotti
        daLotti.Fill(dgvLotti)
        grdLottiAssociati.DataSource = dgvLotti
        grdLottiAssociati.RetrieveStructure()
        grdLottiAssociati.EditMode = Janus.Windows.GridEX.EditMode.EditOn
        FormattaGrigliaLotti(grdLottiAssociati)
        grdLottiAssociati.AutoSizeColumns()
        grdLottiAssociati.Refresh()

        'caricamento griglia Padre
        daPadri.Fill(dgvPadri)
        grdLottiPadre.DataSource = dgvPadri
        grdLottiPadre.RetrieveStructure()
        grdLottiPadre.EditMode = Janus.Windows.GridEX.EditMode.EditOn
        FormattaGrigliaLotti(grdLottiPadre)
        grdLottiPadre.AutoSizeColumns()
        grdLottiPadre.Refresh()
        NascondiCampiGriglia()


    End Sub

    ''' <summary>
    ''' The three query commands are bound to frmMain.MDBConnection and to My.Settings.IDUtente as
    ''' they are at construction. Later changes to the user setting are not seen by this form
    ''' instance.
    ''' </summary>
    Public Sub New()
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        cmdDocumentiCollegati = New SqlCommand(" SELECT tmpAlbero.IDLotto, HeaderDocumento.CodiceHeaderOrdine, HeaderDocumento.Codice, HeaderDocumento.CodiceCliente, HeaderDocumento.TipoDocumento, Cliente.CodiceGestionale, Cliente.RagioneSociale, Cliente.Telefono, HeaderDocumento.Data, Articolo.CodiceGestionale as CodiceArticolo, Articolo.Descrizione as DescArticolo, sum(MovimentoDocumento.Quantita) as Quantita  , Lotto.Lotto  FROM Cliente RIGHT OUTER JOIN HeaderDocumento ON  Cliente.Codice = HeaderDocumento.CodiceCliente  INNER JOIN MovimentoDocumento ON HeaderDocumento.Codice = MovimentoDocumento.CodiceHeaderDocumento   INNER JOIN Lotto ON MovimentoDocumento.Lotto = Lotto.Lotto AND MovimentoDocumento.CodiceArticolo = Lotto.CodArt   INNER JOIN tmpAlbero ON Lotto.ID = tmpAlbero.IDLotto   INNER JOIN Articolo on MovimentoDocumento.CodiceArticolo = Articolo.Codice  WHERE tmpAlbero.IDUtente=@IDUtente  GROUP BY tmpAlbero.IDLotto, HeaderDocumento.CodiceHeaderOrdine, HeaderDocumento.Codice, HeaderDocumento.CodiceCliente, HeaderDocumento.TipoDocumento, Cliente.CodiceGestionale, Cliente.RagioneSociale, Cliente.Telefono, HeaderDocumento.Data, Articolo.CodiceGestionale, Articolo.Descrizione , Lotto.Lotto", frmMain.MDBConnection)
        cmdDocumentiCollegati.Parameters.Add("@IDUtente", SqlDbType.Int)
        cmdDocumentiCollegati.Parameters("@IDUtente").Value = My.Settings.IDUtente

        ' The LEFT JOINs keep lots with no stock row or no supplier, showing null residual or
        ' supplier. QtaUtilizzata comes from tmpAlbero.QtaUtil, so it reflects what the procedure
        ' wrote for this user.
        cmdLottiCollegati = New SqlCommand("SELECT Lotto.TipoLavorazione, tmpAlbero.IDLotto, Articolo.CodiceGestionale, Articolo.Descrizione, Lotto.CodArt, Lotto.Lotto, Lotto.DataIns, Lotto.DataProd, Lotto.DataScad, Lotto.Qta , CASE WHEN Lotto.FLAGEsaurito=0 THEN vwGiacenzaLotti.QtaRimanente ELSE 0 END as QtaResidua, Cliente.RagioneSociale as Fornitore, tmpAlbero.QtaUtil as QtaUtilizzata " & _
                                           "FROM Lotto INNER JOIN tmpAlbero ON Lotto.ID = tmpAlbero.IDLotto " & _
                                           " INNER JOIN Articolo ON Lotto.CodArt = Articolo.Codice " & _
                                           " LEFT JOIN vwGiacenzaLotti ON Lotto.ID=vwGiacenzaLotti.IDLotto" & _
                                           " LEFT JOIN Cliente on Lotto.IDFornitore=Cliente.Codice  " & _
                                           "WHERE tmpAlbero.IDUtente=@IDUtente and tmpAlbero.Livello>0" & _
                                           " GROUP BY Lotto.TipoLavorazione, tmpAlbero.IDLotto, Lotto.Lotto, Lotto.CodArt, Lotto.DataIns, Lotto.DataProd, Lotto.DataScad, Lotto.Qta, Articolo.CodiceGestionale, Articolo.Descrizione, vwGiacenzaLotti.QtaRimanente, Cliente.RagioneSociale, tmpAlbero.QtaUtil, Lotto.FlagEsaurito " & _
                                           " Order by tmpAlbero.IDLotto", frmMain.MDBConnection)
        cmdLottiCollegati.Parameters.Add("@IDUtente", SqlDbType.Int)
        cmdLottiCollegati.Parameters("@IDUtente").Value = My.Settings.IDUtente
        ' Same shape as cmdLottiCollegati but for Livello < 0, with the column order changed. The
        ' grid positions set in FormattaGrigliaLotti make the display order the same for both.
        cmdLottiPadre = New SqlCommand("SELECT Lotto.TipoLavorazione, tmpAlbero.IDLotto, Lotto.CodArt, Articolo.CodiceGestionale, Articolo.Descrizione, Cliente.RagioneSociale as Fornitore, Lotto.Lotto, Lotto.DataIns, Lotto.DataProd, Lotto.DataScad, Lotto.Qta, vwGiacenzaLotti.QtaRimanente as QtaResidua, tmpAlbero.QtaUtil as QtaUtilizzata  " & _
                                       " FROM Lotto INNER JOIN tmpAlbero ON Lotto.ID = tmpAlbero.IDLotto " & _
                                       " INNER JOIN Articolo ON Lotto.CodArt = Articolo.Codice " & _
                                       " LEFT JOIN vwGiacenzaLotti ON Lotto.ID=vwGiacenzaLotti.IDLotto" & _
                                       " LEFT JOIN Cliente on Lotto.IDFornitore=Cliente.Codice  " & _
                                       "WHERE tmpAlbero.IDUtente=@IDUtente and tmpAlbero.Livello<0" & _
                                       " GROUP BY Lotto.TipoLavorazione, tmpAlbero.IDLotto, Lotto.Lotto, Lotto.CodArt, Lotto.DataIns, Lotto.DataProd, Lotto.DataScad, Lotto.Qta, Articolo.CodiceGestionale, Articolo.Descrizione, vwGiacenzaLotti.QtaRimanente, Cliente.RagioneSociale, tmpAlbero.QtaUtil " & _
                                       " Order by tmpAlbero.IDLotto", frmMain.MDBConnection)
        cmdLottiPadre.Parameters.Add("@IDUtente", SqlDbType.Int)
        cmdLottiPadre.Parameters("@IDUtente").Value = My.Settings.IDUtente

    End Sub

  
    ''' <summary>
    ''' Writes the three grids as separate files into the chosen folder, named from the lot code
    ''' text. For example, lot L123 gives Documenti_per_lotto_L123.xls, Lotti_per_lotto_L123.xls and
    ''' Padri_per_lotto_L123.xls, and an empty lot code gives Documenti_per_lotto_.xls. One exporter
    ''' is reused by switching its GridEX, and AllRows exports rows regardless of the current
    ''' selection.
    ''' </summary>
    Private Sub btnEsporta_Click(sender As System.Object, e As System.EventArgs) Handles btnEsporta.Click
        If dlgCartella.ShowDialog = Windows.Forms.DialogResult.OK Then
            Dim percorsoCartella As String
            Dim percorsoFile As String
            Dim fs As FileStream
            'export tabella Documenti
            percorsoCartella = dlgCartella.SelectedPath
            percorsoFile = Path.Combine(percorsoCartella, "Documenti_per_lotto_" & txtLottoOrigine.Text & ".xls")
            ' Create replaces a file that already exists with the same name.
            fs = New FileStream(percorsoFile, FileMode.Create)
            grdEsport.GridEX = grdDocumentiAssociati
            grdEsport.ExportMode = Janus.Windows.GridEX.ExportMode.AllRows
            grdEsport.Export(fs)
            fs.Close()
            'export tabella Lotti
            percorsoCartella = dlgCartella.SelectedPath
            percorsoFile = Path.Combine(percorsoCartella, "Lotti_per_lotto_" & txtLottoOrigine.Text & ".xls")
            fs = New FileStream(percorsoFile, FileMode.Create)
            grdEsport.GridEX = grdLottiAssociati
            grdEsport.ExportMode = Janus.Windows.GridEX.ExportMode.AllRows
            grdEsport.Export(fs)
            fs.Close()

            'export tabella Padri
            percorsoCartella = dlgCartella.SelectedPath
            percorsoFile = Path.Combine(percorsoCartella, "Padri_per_lotto_" & txtLottoOrigine.Text & ".xls")
            fs = New FileStream(percorsoFile, FileMode.Create)
            grdEsport.GridEX = grdLottiPadre
            grdEsport.ExportMode = Janus.Windows.GridEX.ExportMode.AllRows
            grdEsport.Export(fs)
            fs.Close()


        End If
    End Sub
    ''' <summary>
    ''' Makes every column read-only, then places the known keys left to right: TipoLavorazione,
    ''' code, description, supplier, lot, Qta, used, residual, production date, expiry. Any other
    ''' key is hidden. Keys are compared in upper case, so the casing of the SQL aliases does not
    ''' matter.
    ''' </summary>
    Private Sub FormattaGrigliaLotti(ByRef grdApp As Janus.Windows.GridEX.GridEX)
        Dim dtDesvar = New Zalsarex.dbZalsarexTableAdapters.DesvarTableAdapter()
        For Each gCol As Janus.Windows.GridEX.GridEXColumn In grdApp.RootTable.Columns
            gCol.EditType = Janus.Windows.GridEX.EditType.NoEdit
            Select Case UCase(gCol.Key)
                Case "TIPOLAVORAZIONE"
                    gCol.Visible = True
                    gCol.Position = 0
                Case "IDLOTTO"
                    gCol.Visible = False
                Case "LOTTO"
                    gCol.Visible = True
                    gCol.Position = 4
                Case "CODART"
                    gCol.Visible = False
                Case "DESCRIZIONE"
                    gCol.Visible = True
                    gCol.Caption = "Articolo: "
                    gCol.Position = 2
                Case "CODICEGESTIONALE"
                    gCol.Caption = "Codice: "
                    gCol.Visible = True
                    gCol.Position = 1
                Case "FLAGESAURITO"
                    gCol.Visible = False
                Case "QTA"
                    gCol.Visible = True
                    gCol.FormatString = "#,##0.00"
                    gCol.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
                    gCol.Position = 5
                    gCol.Caption = "Resa Effettiva"
                Case "QTARESIDUA"
                    gCol.Visible = True
                    gCol.FormatString = "#,##0.00"
                    gCol.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
                    gCol.Position = 7
                    gCol.Caption = "Qta Residua"
                Case "DATAINS"
                    gCol.Visible = False
                    gCol.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
                    gCol.Position = 10
                Case "DATAPROD"
                    gCol.Visible = True
                    gCol.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
                    gCol.Caption = "Data Prod:"
                    gCol.Position = 8
                Case "DATASCAD"
                    gCol.Visible = True
                    gCol.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
                    gCol.Caption = "Scadenza:"
                    gCol.Position = 9
                Case "FORNITORE"
                    gCol.Visible = True
                    gCol.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
                    gCol.Caption = "Fornitore:"
                    gCol.Position = 3
                Case "QTAUTILIZZATA"
                    gCol.Visible = True
                    gCol.FormatString = "#,##0.00"
                    gCol.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
                    gCol.Caption = "Utilizzato:"
                    gCol.Position = 6
                Case Else
                    gCol.Visible = False
            End Select


        Next
        Dim dropLav As Janus.Windows.GridEX.GridEXDropDown
        ' A drop-down is added to the grid each time a lot grid is formatted. It requires a
        ' TipoLavorazione column, which both lot queries select.
        dropLav = grdApp.DropDowns.Add("TipoLavorazione")

        ' The drop-down shows Descrizione for the Codice stored in the cell, so the column
        ' displays the lot type's description and its filter offers those descriptions in a combo.
        dropLav.SetDataBinding(dtDesvar.GetTipoLavorazioneLotto, "")
        dropLav.DisplayMember = "Descrizione"
        dropLav.ValueMember = "Codice"
        grdApp.RootTable.Columns("TipoLavorazione").DropDown = grdApp.DropDowns("TipoLavorazione")
        grdApp.RootTable.Columns("TipoLavorazione").FilterEditType = Janus.Windows.GridEX.FilterEditType.Combo

        Dim formatCondition As Janus.Windows.GridEX.GridEXFormatCondition
        'Aggiungo il formato condizionato precedentemente definito ma in modo specifico
        formatCondition = New Janus.Windows.GridEX.GridEXFormatCondition
        ' The four conditions colour the whole row by TipoLavorazione: 2 is light yellow, 3
        ' yellow, 4 orange and 5 orange-red. Any other value, including null, keeps the default
        ' background.
        formatCondition.FormatStyle.BackColor = Color.LightYellow
        formatCondition.Enabled = True
        formatCondition.Column = grdApp.RootTable.Columns("TipoLavorazione")
        formatCondition.Value1 = "2"
        formatCondition.ConditionOperator = Janus.Windows.GridEX.ConditionOperator.Equal
        grdApp.RootTable.FormatConditions.Add(formatCondition)

        'Aggiungo il formato condizionato precedentemente definito ma in modo specifico
        formatCondition = New Janus.Windows.GridEX.GridEXFormatCondition
        formatCondition.FormatStyle.BackColor = Color.Yellow
        formatCondition.Enabled = True
        formatCondition.Column = grdApp.RootTable.Columns("TipoLavorazione")
        formatCondition.Value1 = "3"
        formatCondition.ConditionOperator = Janus.Windows.GridEX.ConditionOperator.Equal
        grdApp.RootTable.FormatConditions.Add(formatCondition)

        'Aggiungo il formato condizionato precedentemente definito ma in modo specifico
        formatCondition = New Janus.Windows.GridEX.GridEXFormatCondition
        formatCondition.FormatStyle.BackColor = Color.Orange
        formatCondition.Enabled = True
        formatCondition.Column = grdApp.RootTable.Columns("TipoLavorazione")
        formatCondition.Value1 = "4"
        formatCondition.ConditionOperator = Janus.Windows.GridEX.ConditionOperator.Equal
        grdApp.RootTable.FormatConditions.Add(formatCondition)

        'Aggiungo il formato condizionato precedentemente definito ma in modo specifico
        formatCondition = New Janus.Windows.GridEX.GridEXFormatCondition
        formatCondition.FormatStyle.BackColor = Color.OrangeRed
        formatCondition.Enabled = True
        formatCondition.Column = grdApp.RootTable.Columns("TipoLavorazione")
        formatCondition.Value1 = "5"
        formatCondition.ConditionOperator = Janus.Windows.GridEX.ConditionOperator.Equal
        grdApp.RootTable.FormatConditions.Add(formatCondition)
    End Sub

    ''' <summary>
    ''' Same scheme as the lot grids for the document query: read-only columns, document code at
    ''' position 0 through Quantita at 9 and Ordine at 10, and every other key hidden.
    ''' </summary>
    Private Sub FormattaGrigliaDocumenti(ByRef grdApp As Janus.Windows.GridEX.GridEX)
        Dim dtDesvar = New Zalsarex.dbZalsarexTableAdapters.DesvarTableAdapter()

        For Each gCol As Janus.Windows.GridEX.GridEXColumn In grdApp.RootTable.Columns
            gCol.EditType = Janus.Windows.GridEX.EditType.NoEdit
            Select Case UCase(gCol.Key)
                Case "IDLOTTO"
                    gCol.Visible = False
                Case "CODICEHEADERORDINE"
                    gCol.Visible = True
                    gCol.Caption = "Ordine: "
                    gCol.Position = 10
                Case "CODICE"
                    gCol.Visible = True
                    gCol.Caption = "Documento"
                    gCol.Position = 0
                Case "TIPODOCUMENTO"
                    gCol.Visible = True
                    gCol.Caption = "Tipo"
                    gCol.Position = 1

                Case "CODICEGESTIONALE"
                    gCol.Caption = "Cod. Cli."
                    gCol.Visible = True
                    gCol.Position = 2

                Case "RAGIONESOCIALE"
                    gCol.Visible = True
                    gCol.Position = 3

                Case "TELEFONO"
                    gCol.Visible = True
                    gCol.Position = 4
                Case "DATA"
                    gCol.Visible = True
                    gCol.Position = 5

                Case "CODICEARTICOLO"
                    gCol.Visible = True
                    gCol.Position = 6
                    gCol.Caption = "Cod. Art."

                Case "DESCARTICOLO"
                    gCol.Visible = True
                    gCol.Caption = "Articolo:"
                    gCol.Position = 7

                Case "LOTTO"
                    gCol.Visible = True
                    gCol.Position = 8

                Case "QUANTITA"
                    gCol.Visible = True
                    gCol.Caption = "Qta in Doc."
                    gCol.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
                    gCol.FormatString = "#,##0.00"
                    gCol.Position = 9

                Case Else
                    gCol.Visible = False

            End Select

        Next
    End Sub
    ''' <summary>
    ''' Reads Qta, TipoLavorazione, FlagEsaurito and residual stock for one lot and shows them.
    ''' Nulls become 0 or False. If no row matches, all locals keep their defaults, so the boxes
    ''' show 0.00 and the checkbox is cleared.
    ''' </summary>
    Private Sub CaricaDatiLotto(ByVal intIdLotto As Integer)
        Dim apriConnessione As Boolean
        Dim esaurito As Boolean
        Dim decQtaResa As Decimal
        Dim decQtaRimanente As Decimal
        Dim rdrLotto As SqlClient.SqlDataReader = Nothing

        If frmMain.MDBConnection.State = ConnectionState.Open Then
            apriConnessione = False
        Else
            apriConnessione = True
            frmMain.MDBConnection.Open()
        End If
        Dim tipoLav As Integer
        Try
            Dim cmd As SqlCommand
            ' The LEFT JOIN keeps a lot with no row in vwGiacenzaLotti; its QtaRimanente is then
            ' null and becomes 0 below.
            cmd = New SqlCommand(" SELECT Qta,Lotto.TipoLavorazione,FlagEsaurito,ResaAttesa,vwGiacenzaLotti.QtaRimanente " & _
                                " FROM Lotto left join vwGiacenzaLotti on lotto.ID = vwGiacenzaLotti.idLotto " & _
                                " WHERE Lotto.id = @IDLotto", frmMain.MDBConnection)
            cmd.Parameters.Add("@IDLotto", SqlDbType.Int)
            cmd.Parameters("@IDLotto").Value = intIdLotto
            rdrLotto = cmd.ExecuteReader
            Dim raw As Object
            ' Only the first row is read; if the view returned several rows for the lot, the rest
            ' are ignored.
            If rdrLotto.Read Then
                raw = rdrLotto.Item("TipoLavorazione")
                If raw IsNot DBNull.Value Then
                    tipoLav = CInt(raw)
                Else
                    tipoLav = 0
                End If
                raw = rdrLotto.Item("QtaRimanente")
                If raw IsNot DBNull.Value Then
                    decQtaRimanente = CDec(raw)

                Else
                    decQtaRimanente = 0
                End If

                raw = rdrLotto.Item("FlagEsaurito")
                If raw IsNot DBNull.Value Then
                    esaurito = CBool(raw)
                Else
                    esaurito = False
                End If
                raw = rdrLotto.Item("Qta")
                If raw IsNot DBNull.Value Then
                    decQtaResa = CDec(raw)
                Else
                    decQtaResa = 0
                End If
            End If
            txtQtaResidua.Text = decQtaRimanente.ToString("#0.00")
            txtQtaVenduta.Text = 0
            txtResaEffettiva.Text = decQtaResa.ToString("#0.00")
            If esaurito Then
                chkEsaurito.Checked = True

            Else
                chkEsaurito.Checked = False
            End If
            ' For type 5 lots marked exhausted with stock still left, the leftover counts as sold.
            ' For example, QtaRimanente 12.5 gives Qta Residua 0 and Qta Venduta 12.50. In every
            ' other case Venduta stays 0.
            If tipoLav = 5 And esaurito = True And decQtaRimanente > 0 Then
                txtQtaResidua.Text = 0
                txtQtaVenduta.Text = decQtaRimanente.ToString("#0.00")
            End If
        Catch ex As Exception
            frmMain.logger.Error("Errore nel recupero dei dati del lotto selezionato", ex)
            MsgBox("Errore nel recupero dei dati del lotto selezionato.", MsgBoxStyle.Exclamation)

        Finally
            Try
                ' Close is wrapped because rdrLotto is still Nothing when the command failed
                ' before ExecuteReader returned. The reader is closed before the connection.
                rdrLotto.Close()
            Catch ex As Exception
            End Try
            ' The connection is closed only if this method opened it, matching the rule in
            ' CaricaDocumentiLotto.
            If apriConnessione Then
                frmMain.MDBConnection.Close()
            End If
        End Try

    End Sub
    ''' <summary>
    ''' When frmMain.AVVIO_MODALITA_UTENTE is set, the four label and box pairs for sold, residual,
    ''' exhausted and yield are hidden; otherwise they are shown. It is applied from the Shown
    ''' event.
    ''' </summary>
    Private Sub NascondiCampi()
        If frmMain.AVVIO_MODALITA_UTENTE Then
            Label1.Visible = False
            txtQtaVenduta.Visible = False
            Label2.Visible = False
            txtQtaResidua.Visible = False
            Label3.Visible = False
            chkEsaurito.Visible = False
            Label4.Visible = False
            txtResaEffettiva.Visible = False
        Else
            Label1.Visible = True
            txtQtaVenduta.Visible = True
            Label2.Visible = True
            txtQtaResidua.Visible = True
            Label3.Visible = True
            chkEsaurito.Visible = True
            Label4.Visible = True
            txtResaEffettiva.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Uses the same flag for the grid quantity columns. It relies on the Quantita, Qta and
    ''' QtaResidua columns that the three queries select, and it must run after
    ''' FormattaGrigliaLotti, which would otherwise make Qta and QtaResidua visible again.
    ''' </summary>
    Private Sub NascondiCampiGriglia()
        If frmMain.AVVIO_MODALITA_UTENTE Then

            grdDocumentiAssociati.RootTable.Columns("Quantita").Visible = False

            grdLottiAssociati.RootTable.Columns("Qta").Visible = False
            grdLottiAssociati.RootTable.Columns("QtaResidua").Visible = False

            grdLottiPadre.RootTable.Columns("Qta").Visible = False
            grdLottiPadre.RootTable.Columns("QtaResidua").Visible = False

        Else

            grdDocumentiAssociati.RootTable.Columns("Quantita").Visible = True

            grdLottiAssociati.RootTable.Columns("Qta").Visible = True
            grdLottiAssociati.RootTable.Columns("QtaResidua").Visible = True

            grdLottiPadre.RootTable.Columns("Qta").Visible = True
            grdLottiPadre.RootTable.Columns("QtaResidua").Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Applies the box visibility once, when the form first appears. The grid columns are handled
    ''' again each time CaricaGriglie reloads them.
    ''' </summary>
    Private Sub frmSituazioneLotto_Shown(sender As Object, e As System.EventArgs) Handles Me.Shown
        NascondiCampi()
    End Sub
End Class
