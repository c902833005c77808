' Builds a new lot from a recipe and links it to the source lots it is made from
' ("trasformazioni"), through database commands and a shared connection held by frmMain. Avvia
' runs the programmatic path: it fills the recipe fields, takes the lot code and dates from the
' source lot, derives the rounds from the ingredient quantity, calls InserisciLotto, links the
' source lot, reloads the grid and shows the form. The interactive AssociaLottoDiOrigine asks for
' a quantity, saves the link through the two-argument overload, may offer a new lot code, and
' reloads the grid. Each method opens and closes frmMain.MDBConnection itself. The flags
' blnInAvvio and blnNonChiedereCambioCodice stop the prompts while code, not the user, changes
' fields.
Imports Janus.Windows.GridEX
Imports System.Data.sqlclient
Partial Public Class frmAddLotto
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Proposes a quantity to frmNuovaQta. With a current grid row it proposes the smaller of that
    ''' row's remaining requirement and the source lot's stock: required 50, already linked 20 and
    ''' stock 25 give Min(30, 25) = 25. Without a current row it proposes 0.
    ''' </summary>
    Private Sub AssociaLottoDiOrigine(ByVal intLottoIn As Integer, ByVal CodiceLotto As String, ByVal blnChiediCambioCodiceLotto As Boolean)


        Dim objFrmNuovaQta As New frmNuovaQta


        Dim decAssociando As Decimal
        Dim decGiacenzaLotto As Decimal
        Dim decGiacenzaPadre As Decimal




        If grdTrasformazioni.CurrentRow Is Nothing OrElse grdTrasformazioni.CurrentRow Is Nothing Then
            ' Stock is read in both branches because the check after saving compares it with the
            ' chosen quantity.
            decGiacenzaLotto = frmMain.GiacenzaLottoAttuale(intLottoIn)
            decAssociando = objFrmNuovaQta.avvia(0)
        Else
            ' Remaining requirement of the selected ingredient row, that is QtaRichiesta minus the
            ' quantity already linked.
            decGiacenzaPadre = grdTrasformazioni.GetValue("QtaRichiesta") - grdTrasformazioni.GetValue("Qta")
            decGiacenzaLotto = frmMain.GiacenzaLottoAttuale(intLottoIn)
            decAssociando = objFrmNuovaQta.avvia(Math.Min(decGiacenzaPadre, decGiacenzaLotto))
        End If

        ' A zero result saves nothing and skips every later step.
        If decAssociando <> 0 Then
            Try
                Dim strPrefissoLotto As String
                ' The overload inserts or updates the link and sets the lot state. Its exceptions
                ' are reported by the outer Catch.
                AssociaLottoDiOrigine(intLottoIn, decAssociando)

                If blnChiediCambioCodiceLotto Then
                    strPrefissoLotto = Me.txtPrefissoLotto.Text
                    ' A new code is offered only for prefixes SU. and CF., and only when the
                    ' current code starts with CO., SU. or CF. Its first three characters are then
                    ' swapped: "CO.1234" with prefix "SU." becomes "SU.1234". A code shorter than
                    ' three characters makes Substring throw, and the outer Catch reports it after
                    ' the link is already saved.
                    Select Case strPrefissoLotto
                        Case "SU.", "CF."
                            'Cambio Codice Lotto, cerco il precedente prefisso lotto(co.,cf.,su.)
                            If (CodiceLotto.Substring(0, 3) = "CO." Or CodiceLotto.Substring(0, 3) = "SU." Or CodiceLotto.Substring(0, 3) = "CF.") Then
                                If MsgBox("Si vuole impostare il nuovo codice lotto con il codice " & Me.txtPrefissoLotto.Text & CodiceLotto.Substring(3) & " ?", MsgBoxStyle.Question Or MsgBoxStyle.YesNo, "Cambio codice lotto") = MsgBoxResult.Yes Then
                                    Me.txtLotto.Text = Me.txtPrefissoLotto.Text & CodiceLotto.Substring(3)
                                End If
                            End If
                        Case Else


                    End Select

                End If
                ' The grid shows the new link and the next proposal reads its totals.
                CaricaGriglia()


                ' decGiacenzaLotto holds the source lot's stock, so only a quantity above it
                ' reaches this check. A failure here is only reported, and the link already saved
                ' stays.
                If decGiacenzaLotto < decAssociando Then
                    Try
                        frmMain.ControlloModificaQuantita(decAssociando, decGiacenzaLotto, intLottoIn, True)
                    Catch ex As Exception
                        MsgBox("ATTENZIONE! Il sistema non è riuscito ad aggiornare le quantità dei lotti padri!" + vbCrLf + ex.Message, MsgBoxStyle.Critical, "Errore")
                    End Try
                End If

            Catch ex As Exception
                MsgBox("Errore nell'associazione dei lotti origine. " + vbCrLf + ex.Message, MsgBoxStyle.Critical, "Errore")
            End Try
        End If


    End Sub
    ''' <summary>
    ''' Returns how many recipe units a quantity covers: qta divided by the ingredient's quantity in
    ''' the recipe. For example, 120 against a recipe quantity of 40 gives 3. It returns 0 when the
    ''' recipe has no row for the ingredient and throws when that quantity is 0. Every error is
    ''' rethrown with a common message and the original exception as inner.
    ''' </summary>
    Private Function RitornaQtaDaLottoIngrediente(ByVal intIDRicetta As Integer, ByVal intIDIngrediente As Integer, ByVal qta As Decimal) As Decimal

        Dim qtaRichiesta As Decimal = 0

        Dim decQtaDiRicetta As Decimal

        Dim Dread As SqlClient.SqlDataReader = Nothing

        Try
            frmMain.MDBConnection.Open()
            frmMain.cmdLeggiRicettaDettaglioSingoloIngrediente.Parameters("@IDRicetta").Value = intIDRicetta
            frmMain.cmdLeggiRicettaDettaglioSingoloIngrediente.Parameters("@IDArticolo").Value = intIDIngrediente

            Dread = frmMain.cmdLeggiRicettaDettaglioSingoloIngrediente.ExecuteReader


            If Dread.Read Then
                decQtaDiRicetta = Dread("Quantita")
                ' Guards the division below against a recipe quantity of zero.
                If decQtaDiRicetta.Equals(0D) = False Then
                    qtaRichiesta = qta / decQtaDiRicetta
                Else
                    Throw New Exception("ATTENZIONE! La quantita richiesta per l'articolo selezionato è 0. non è possibile valutare l'ingrediente")
                End If
            Else
                qtaRichiesta = 0
            End If
        Catch ex As Exception
            Throw New Exception("Errore Recupero della Quantita generata per l'ingrediente richiesto" + vbCrLf + ex.Message, ex)
        Finally
            Try
                If Not Dread Is Nothing Then Dread.Close()
            Catch ex As Exception
                'Niente...
            End Try

            Try : frmMain.MDBConnection.Close() : Catch ex As Exception
                'Niente
            End Try
        End Try

        Return qtaRichiesta

    End Function
    ''' <summary>
    ''' Saves the link between source lot intLottoin and the lot in txtIDLotto. It first searches
    ''' for an existing transformation for that pair. If one exists, it runs the update command with
    ''' qta and audit user and time. Otherwise it inserts a new row with qta. In both cases it then
    ''' sets the state of the new lot. Any failure is rethrown wrapped, so callers must catch it.
    ''' </summary>
    Private Sub AssociaLottoDiOrigine(ByVal intLottoin As Integer, ByVal qta As Decimal)


        Try
            '****************************************************************+
            ' Apro la connessione
            '
            frmMain.MDBConnection.Open()
            '****************************************************************+
            '****************************************************************+
            ' Cerco se la trasformazione ha le stesse item
            '
            frmMain.cmdCercaTrasformazione.Parameters("@IDLottoIN").Value = intLottoin
            ' The target lot must already be stored and its ID already in txtIDLotto, which is why
            ' Avvia calls InserisciLotto before linking.
            frmMain.cmdCercaTrasformazione.Parameters("@IDLottoOut").Value = txtIDLotto.Text

            '****************************************************************+
            Dim IDTrasformazione As Integer? = frmMain.cmdCercaTrasformazione.ExecuteScalar()

            '****************************************************************+
            ' se c'è devo modificare la quantita del lotto origine
            '
            If IDTrasformazione Is Nothing = False Then
                'Modifico qta
                frmMain.cmdModificaQtaATrasformazione.Parameters("@Qta").Value = qta
                frmMain.cmdModificaQtaATrasformazione.Parameters("@Usermod").Value = Environment.UserName
                frmMain.cmdModificaQtaATrasformazione.Parameters("@DataMod").Value = Now
                frmMain.cmdModificaQtaATrasformazione.Parameters("@IDTrasformazione").Value = IDTrasformazione.Value
                frmMain.cmdModificaQtaATrasformazione.ExecuteNonQuery()

            Else
                frmMain.cmdAggiungiTrasformazione.Parameters("@IDLottoIN").Value = intLottoin
                frmMain.cmdAggiungiTrasformazione.Parameters("@IDLottoOut").Value = txtIDLotto.Text
                frmMain.cmdAggiungiTrasformazione.Parameters("@Qta").Value = qta
                frmMain.cmdAggiungiTrasformazione.Parameters("@Data").Value = Now
                frmMain.cmdAggiungiTrasformazione.Parameters("@UserIns").Value = Environment.UserName
                frmMain.cmdAggiungiTrasformazione.Parameters("@DataIns").Value = Now

                IDTrasformazione = CInt(frmMain.cmdAggiungiTrasformazione.ExecuteScalar())

            End If

            '****************************************************************+
            'Cambio stato Al Lotto
            frmMain.cmdImpostaStatoLotto.Parameters("@IDLotto").Value = CInt(txtIDLotto.Text)
            frmMain.cmdImpostaStatoLotto.ExecuteNonQuery()
        Catch ex As Exception
            Throw New Exception("Errore nel salvataggio della trasformazione" + vbCrLf + ex.Message, ex)
        Finally
            Try : frmMain.MDBConnection.Close() : Catch ex As Exception
                'Niente
            End Try
        End Try


    End Sub
    ''' <summary>
    ''' Binds grdTrasformazioni to the per-ingredient totals of the current lot, or clears it while
    ''' the form has no lot ID yet. It then sorts by QtaRichiesta descending, sets column
    ''' visibility, attaches a supplier dropdown and records grdLotto's default column widths.
    ''' </summary>
    Private Sub CaricaGriglia()
        Dim cliente As New dbZalsarex.ClienteDataTable
        Dim LoadData As New dbZalsarexTableAdapters.DesvarTableAdapter
        Dim adpCliente As New dbZalsarexTableAdapters.ClienteTableAdapter
        Dim DaRicette As dbZalsarexTableAdapters.GetTotaliLottiConRicettaTableAdapter


        If Me.txtIDLotto.Text <> "" Then

            DaRicette = New dbZalsarexTableAdapters.GetTotaliLottiConRicettaTableAdapter
            grdTrasformazioni.DataSource = DaRicette.GetData(CInt(Me.txtIDLotto.Text))
            Me.grdTrasformazioni.Refresh()
        Else
            Me.grdTrasformazioni.DataSource = Nothing
            Me.grdTrasformazioni.Refresh()
        End If

        Me.grdTrasformazioni.RootTable.SortKeys.Clear()
        Me.grdTrasformazioni.RootTable.SortKeys.Add(grdTrasformazioni.RootTable.Columns("QtaRichiesta"), Janus.Windows.GridEX.SortOrder.Descending)


        Me.grdTrasformazioni.CollapseGroups()

        ' Column keys are compared in upper case, so the match does not depend on the case the
        ' data source uses. Columns other than these two keep their visibility.
        For Each col As GridEXColumn In Me.grdTrasformazioni.RootTable.Columns
            Select Case UCase(col.Key)
                Case "DESCRIZIONE"
                    col.Visible = True
                Case "CODICEGESTIONALE"
                    col.Visible = False
            End Select
        Next


        ' The dropdown lists suppliers by RagioneSociale and stores their Codice in the Fornitore
        ' column, which is also filtered through a combo.
        adpCliente.GetFornitori(cliente)
        Dim ddlFornitori As GridEXDropDown
        ddlFornitori = Me.grdTrasformazioni.DropDowns.Add("Fornitori")
        ddlFornitori.SetDataBinding(cliente, "")
        ddlFornitori.DisplayMember = "RagioneSociale"
        ddlFornitori.ValueMember = "Codice"

        Me.grdTrasformazioni.RootTable.Columns("Fornitore").DropDown = Me.grdTrasformazioni.DropDowns("Fornitori")

        Me.grdTrasformazioni.RootTable.Columns("Fornitore").FilterEditType = FilterEditType.Combo


        ' Widths are captured only once per form instance, guarded by
        ' blnDimensioniColonneImpostate. They are read from grdLotto, not from the transformation
        ' grid.
        If Not grdLotto.RootTable Is Nothing AndAlso blnDimensioniColonneImpostate = False Then
            lstLarghezzaColonneDefault = New List(Of Integer)
            For Each col As GridEXColumn In grdLotto.RootTable.Columns
                lstLarghezzaColonneDefault.Add(col.Width)
            Next
            blnDimensioniColonneImpostate = True
        End If


        ' Makes the first row current, which after the descending sort is the largest requirement.
        ' AssociaLottoDiOrigine reads that row for its proposal.
        Me.grdTrasformazioni.MoveFirst()


    End Sub
    ''' <summary>
    ''' Opens the recipe chooser, filtered by the selected state when there is one. It then copies
    ''' the chosen recipe code and lot prefix and reloads the recipe with the lot code regenerated.
    ''' </summary>
    Private Sub cmdScegliRicetta_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdScegliRicetta.Click

        If Not Me.cmbStato.SelectedValue Is Nothing Then
            frmScegliRicetta.avvia(CStr(Me.cmbStato.SelectedValue))
        Else
            frmScegliRicetta.avvia()
        End If

        Me.txtIDRicetta.Text = frmScegliRicetta.CodiceRicetta
        Me.txtPrefissoLotto.Text = frmScegliRicetta.PrefissoPerLotto

        CaricaDescrizioneRicetta(True)

    End Sub
    ''' <summary>
    ''' Looks up the recipe whose ID matches txtIDRicetta among all rows returned by GetData and
    ''' copies its data into the form. If no row matches, the fields keep their values. blnInAvvio
    ''' stays True meanwhile so txtMesiScadenza_LostFocus recomputes the expiry without asking.
    ''' </summary>
    Private Sub CaricaDescrizioneRicetta(ByVal blnCambiaCodiceLotto As Boolean)
        If Me.txtIDRicetta.Text <> "" Then
            blnInAvvio = True
            Dim ricetta As New dbZalsarexTableAdapters.RicettaTableAdapter
            Dim rw As dbZalsarex.RicettaRow
            rw = (From rigaRicetta In ricetta.GetData()
                    Where CInt(rigaRicetta.ID) = CInt(Me.txtIDRicetta.Text) Select rigaRicetta).FirstOrDefault

            If rw Is Nothing = False Then
                Me.txtRicetta.Text = rw.Descrizione
                Me.Text = "NUOVO LOTTO: " & rw.Descrizione
                Me.cmbArticolo.SelectedValue = rw.IDArticoloProdotto
                Me.txtResaPerGiro.Text = rw.ResaAttesa
                Me.txtQtaOGiri.Text = rw.GiriStandard
                ' Expected yield is the yield per round times the rounds: 12.5 × 4 = 50.
                Me.txtResa.Text = CDbl(Me.txtResaPerGiro.Text) * CDbl(Me.txtQtaOGiri.Text)
                Me.txtMesiScadenza.Text = rw.DurataMesi


                ' Expiry is production date plus DurataMesi months. AddMonths clamps to the
                ' month's last day, so 31 August plus 6 gives the end of February.
                Me.dtaScadenza.Value = Me.dtaProduzione.Value.AddMonths(rw.DurataMesi)
                ' blnCambiaCodiceLotto decides whether txtLotto is regenerated from the article's
                ' Codifica.
                Me.CaricaArticoloECodiceLotto(CLng(rw.IDArticoloProdotto), blnCambiaCodiceLotto)

                ' The state is taken from the recipe's type and then locked by disabling the combo
                ' below.
                cmbStato.SelectedValue = rw.Tipologia

                If rw.EtichettaTipo Is DBNull.Value Then
                    Me.txtEtichettaTipo.Text = ""
                Else
                    Me.txtEtichettaTipo.Text = rw.EtichettaTipo
                End If
                If rw.Evento1 Is DBNull.Value Then
                    Me.chkEvento1.Text = ""
                Else
                    Me.chkEvento1.Text = rw.Evento1
                End If

                ' Each event checkbox is shown only when the recipe gives it a label. Events 2 to
                ' 4 follow the same rule.
                If Me.chkEvento1.Text = "" Then
                    Me.chkEvento1.Visible = False
                Else
                    Me.chkEvento1.Visible = True
                End If

                If rw.Evento2 Is DBNull.Value Then
                    Me.chkEvento2.Text = ""
                Else
                    Me.chkEvento2.Text = rw.Evento2
                End If
                If Me.chkEvento2.Text = "" Then
                    Me.chkEvento2.Visible = False
                Else
                    Me.chkEvento2.Visible = True
                End If

                If rw.Evento3 Is DBNull.Value Then
                    Me.chkEvento3.Text = ""
                Else
                    Me.chkEvento3.Text = rw.Evento3
                End If
                If Me.chkEvento3.Text = "" Then
                    Me.chkEvento3.Visible = False
                Else
                    Me.chkEvento3.Visible = True
                End If
                Me.cmbStato.Enabled = False


                If rw.Evento4 Is DBNull.Value Then
                    Me.chkEvento4.Text = ""
                Else
                    Me.chkEvento4.Text = rw.Evento4
                End If

                If Me.chkEvento4.Text = "" Then
                    Me.chkEvento4.Visible = False
                Else
                    Me.chkEvento4.Visible = True
                End If
            End If
            blnInAvvio = False
        End If

    End Sub

    ''' <summary>
    ''' Fills dependent quantities from txtQuantita. The residual quantity is set only if still
    ''' empty. The yield is overwritten when there is no per-round yield, and otherwise set only if
    ''' empty.
    ''' </summary>
    Private Sub txtQuantita_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtQuantita.LostFocus
        If Me.txtQuantita.Text <> "" Then
            If Me.txtQuantitaresidua.Text = "" Then
                Me.txtQuantitaresidua.Text = Me.txtQuantita.Text
            End If

            If Me.txtResaPerGiro.Text <> "" Then
                If Me.txtResa.Text = "" Then Me.txtResa.Text = Me.txtQuantita.Text
            Else
                Me.txtResa.Text = Me.txtQuantita.Text
            End If


        End If
    End Sub
    ''' <summary>
    ''' Reads the article by numeric code and fills the management code, Codifica and subcategory.
    ''' It optionally regenerates the lot code from Codifica, production date and prefix. If no row
    ''' is found, txtCodifica stays cleared and the other fields keep their values. The connection
    ''' is opened before the Try, so an open failure reaches the caller with nothing to close.
    ''' </summary>
    Private Sub CaricaArticoloECodiceLotto(ByVal lngIDArticolo As Long, ByVal blnimponiCodiceLotto As Boolean)
        txtCodifica.Text = ""
        Dim lstrMyReader As sqlclient.sqlDataReader = Nothing
        frmMain.MDBConnection.Open()
        Try
        frmMain.cmdLeggiArticolo.Parameters("@Codice").Value = lngIDArticolo
        lstrMyReader = frmMain.cmdLeggiArticolo.ExecuteReader
        If lstrMyReader.Read Then
            txtGestionale.Text = lstrMyReader("CodiceGestionale")
            If lstrMyReader("Codifica") Is DBNull.Value Then
                txtCodifica.Text = ""
            Else
                txtCodifica.Text = lstrMyReader("Codifica")
            End If
            If lstrMyReader("Sottocategoria") Is DBNull.Value Then
                Me.txtSottocategoria.Text = ""
            Else
                Me.txtSottocategoria.Text = lstrMyReader("Sottocategoria")
            End If
            If blnimponiCodiceLotto Then Me.txtLotto.Text = frmMain.getCodiceLotto(txtCodifica.Text, dtaProduzione.Value, Me.txtPrefissoLotto.Text)
        End If
        Finally
            If lstrMyReader IsNot Nothing Then lstrMyReader.Close()
            frmMain.MDBConnection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Same as the numeric overload but looks the article up by management code, and it leaves the
    ''' subcategory untouched.
    ''' </summary>
    Private Sub CaricaArticoloECodiceLotto(ByVal strCodiceGeastionale As String, ByVal blnImponiCodiceLotto As Boolean)
        txtCodifica.Text = ""
        Dim lstrMyReader As sqlclient.sqlDataReader = Nothing
        frmMain.MDBConnection.Open()
        Try
        frmMain.cmdLeggiArticoloDaCodGestionale.Parameters("@CodiceGestionale").Value = strCodiceGeastionale
        lstrMyReader = frmMain.cmdLeggiArticoloDaCodGestionale.ExecuteReader
        If lstrMyReader.Read Then
            txtGestionale.Text = lstrMyReader("CodiceGestionale")
            If lstrMyReader("Codifica") Is DBNull.Value Then
                txtCodifica.Text = ""
            Else
                txtCodifica.Text = lstrMyReader("Codifica")
            End If
            If blnImponiCodiceLotto Then Me.txtLotto.Text = frmMain.getCodiceLotto(txtCodifica.Text, Me.dtaProduzione.Value, Me.txtPrefissoLotto.Text)
        End If
        Finally
            If lstrMyReader IsNot Nothing Then lstrMyReader.Close()
            frmMain.MDBConnection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Fills the state combo and sets both dates to now. The grid is loaded while txtIDLotto is
    ''' still empty, so it starts unbound.
    ''' </summary>
    Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Left False, so the date assignments below can raise dtaProduzione_ValueChanged without
        ' being silenced.
        blnNonChiedereCambioCodice = False

        ' Add any initialization after the InitializeComponent() call.
        Dim LoadData As New dbZalsarexTableAdapters.DesvarTableAdapter
        cmbStato.DataSource = LoadData.GetTipoLavorazioneLotto_NoMP()
        Me.dtaProduzione.Value = Now
        Me.dtaScadenza.Value = Now
        blnInAvvio = False

        CaricaGriglia()

        caricaCombi()

    End Sub

    ''' <summary>
    ''' Creates a lot from a recipe for a given source lot. The order matters: the recipe fields,
    ''' prefix and lot code come first, then the source dates and rounds, then the insert, and only
    ''' then the link, which needs txtIDLotto. When decQuantita exceeds decQuantitaOriginale, only
    ''' the original amount is linked and ControlloModificaQuantita gets both values for the new
    ''' lot: 80 against 60 links 60. With the default 0 and any positive decQuantita, that first
    ''' branch runs and links 0.
    ''' </summary>
    Public Sub Avvia(ByVal strCodiceRicetta As String, ByVal intTipoRicetta As Integer, ByVal intIDLotto As Integer, ByVal decQuantita As Decimal, ByVal intIdArticoloIngrediente As Integer, Optional ByVal decQuantitaOriginale As Decimal = 0)
        Try
            txtIDRicetta.Text = strCodiceRicetta
            txtPrefissoLotto.Text = frmScegliRicetta.GetPrefissoRicetta(intTipoRicetta)

            CaricaDescrizioneRicetta(False)
            ImpostaCodiceCorretto()

            ' The third argument is the prefix without dots, so "SU." is passed as "SU".
            txtLotto.Text = RecuperaCodiceLottoDaOrigine(txtPrefissoLotto.Text, intIDLotto, txtPrefissoLotto.Text.Replace(".", ""))
            ImpostaDataLottoDaLottoDiCarico(intIDLotto)
            ' The rounds are the quantity divided by the recipe's quantity for that ingredient
            ' (see RitornaQtaDaLottoIngrediente).
            txtQtaOGiri.Text = RitornaQtaDaLottoIngrediente(CInt(strCodiceRicetta), intIdArticoloIngrediente, decQuantita)

            InserisciLotto(False)

            If decQuantita > decQuantitaOriginale Then
                AssociaLottoDiOrigine(intIDLotto, decQuantitaOriginale)
                frmMain.ControlloModificaQuantita(decQuantita, decQuantitaOriginale, CInt(Me.txtIDLotto.Text), False)
            Else
                AssociaLottoDiOrigine(intIDLotto, decQuantita)
            End If


            CaricaGriglia()
            Me.ShowDialog()
        Catch ex As Exception
            ' Every failure in the Try, including one raised while the dialog is open, is rethrown
            ' with this duplication message and the original as inner exception.
            Throw New Exception("Lotto non creato per duplicazione del codice lotto/articolo!", ex)
        End Try
    End Sub

    ''' <summary>
    ''' Copies the production and expiry dates from the source lot. The flag makes
    ''' dtaProduzione_ValueChanged return at once, so it neither prompts for a new code nor
    ''' recomputes the expiry just copied. Errors are logged and shown, not rethrown, and the
    ''' Finally always resets the flag.
    ''' </summary>
    Private Sub ImpostaDataLottoDaLottoDiCarico(ByVal intIDLotto As Integer)
        Try
            frmMain.MDBConnection.Open()
            frmMain.cmdLeggiLottoFromID.Parameters("@IdLotto").Value = intIDLotto
            Dim drLotto As SqlClient.SqlDataReader = frmMain.cmdLeggiLottoFromID.ExecuteReader
            blnNonChiedereCambioCodice = True
            If drLotto.Read Then
                ' Production is set before expiry, so any handler running in between cannot
                ' overwrite the copied expiry.
                Me.dtaProduzione.Value = CDate(drLotto("DataProd"))
                Me.dtaScadenza.Value = CDate(drLotto("DataScad"))
            End If
            blnNonChiedereCambioCodice = False
        Catch ex As Exception
            frmMain.logger.Error("Errore nell' impostazione della data di scadenza.", ex)
            MsgBox("Errore nell' impostazione della data di scadenza." & vbCrLf & "Si prega di impostarla manualmente", MsgBoxStyle.Critical, "Errore")
        Finally
            blnNonChiedereCambioCodice = False
            Try
                frmMain.MDBConnection.Close()
            Catch ex As Exception
                'Niente
            End Try
        End Try
    End Sub
    ''' <summary>
    ''' Unless suppressed, offers to regenerate the lot code once the article's Codifica is known.
    ''' It then always recomputes the expiry from the months field, replacing any expiry set by
    ''' hand. For example, 12 months from 1 March gives 1 March of the next year.
    ''' </summary>
    Private Sub dtaProduzione_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtaProduzione.ValueChanged

        If blnNonChiedereCambioCodice Then Exit Sub
        If Me.txtCodifica.Text <> "" Then
            If MsgBox("Si vuole Aggiornare il codice lotto?", MsgBoxStyle.Question Or MsgBoxStyle.YesNo, "Cambio Data") = MsgBoxResult.Yes Then
                Me.txtLotto.Text = frmMain.getCodiceLotto(Me.txtCodifica.Text, Me.dtaProduzione.Value, Me.txtPrefissoLotto.Text)
            End If
        End If
        If Me.txtMesiScadenza.Text <> "" Then
            Me.dtaScadenza.Value = Me.dtaProduzione.Value.AddMonths(CInt(txtMesiScadenza.Text))
        End If

    End Sub

    ''' <summary>
    ''' Acts only once per change flagged in blnValoriModificatiCambiata and clears the flag first.
    ''' While loading (blnInAvvio) it recomputes the expiry silently; otherwise it asks first.
    ''' </summary>
    Private Sub txtMesiScadenza_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMesiScadenza.LostFocus
        If blnValoriModificatiCambiata Then
            blnValoriModificatiCambiata = False
            If Me.txtMesiScadenza.Text <> "" AndAlso blnInAvvio Then

                Me.dtaScadenza.Value = Me.dtaProduzione.Value.AddMonths(CInt(txtMesiScadenza.Text))
            Else
                If blnInAvvio = False AndAlso Me.txtMesiScadenza.Text <> "" Then
                    If MsgBox("Si vuole aggiornare la data di scadenza?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "Aggiorna Scadenza") = MsgBoxResult.Yes Then
                        Me.dtaScadenza.Value = Me.dtaProduzione.Value.AddMonths(CInt(txtMesiScadenza.Text))
                    End If
                End If

            End If
        End If
    End Sub
    ''' <summary>
    ''' Loads the lots for grdLotto: those of the given article when the code is positive, otherwise
    ''' all lots not yet used up. Errors only show their message, and the form is maximized either
    ''' way.
    ''' </summary>
    Private Sub CaricaLottiIngresso(ByVal CodiceArticolo As Integer)
        Dim daLotto As New dbZalsarexTableAdapters.LottoTableAdapter
        Try
            Dim Lotto As New dbZalsarex.LottoDataTable
            If CodiceArticolo > 0 Then
                daLotto.FillConArticolo(Lotto, CodiceArticolo, 0)
            Else
                daLotto.FillNonEsauriti(Lotto, 0)
            End If

            Me.grdLotto.DataSource = Lotto
            FormattaGrigliaLotti()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

        Me.WindowState = FormWindowState.Maximized

    End Sub
End Class
