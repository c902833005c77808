''' <summary>
''' A modal picker that lists articles in a Janus GridEX and returns the one the user confirms.
''' Callers pick an avvia overload, which clears the previous return values, stores a query mode in
''' ScegliSelect and a column layout in TipoVisualizzazioneScelta, then calls ShowDialog. Load turns
''' those fields into a grid through CaricaGriglia, then caricaComboGriglia. Double-clicking a
''' checkbox or pressing Button1 reruns both through AggiornaGriglia. Once ShowDialog returns, the
''' caller reads CodiceArticolo, CodiceGestionale, UM and Descrizione; they stay Nothing unless
''' conferma ran.
''' </summary>
Public Class frmScegliArticolo

    Public Enum TipoVisualizzazioneGrigliaArticolo
        Altro
        MateriePrime
        Essenziali
        ''' <summary>
        ''' Passed by frmDocumento as the first argument of avvia(Integer, ...), so its value is
        ''' the article category: 3, the finished products a document sells.
        ''' </summary>
        ListinoCliente = 3
    End Enum
    ''' <summary>
    ''' Chooses which shared frmMain command CaricaGriglia runs. Tutti is the default member, so a
    ''' fresh form lists all articles until an avvia overload or AggiornaGriglia sets another mode.
    ''' </summary>
    Private Enum TipoSelect
        Tutti
        SingolaTipologia
        DoppiaTipologia
        Altri
    End Enum
    ''' <summary>
    ''' Nullable, so a dialog closed without confirming leaves CodiceArticolo with no value rather
    ''' than zero.
    ''' </summary>
    Private mCodice As Integer?
    Private mCodiceGestionale As String
    Private mUnitaMisura As String
    Private mDescrizione As String
    Private intPrimaTipologia As Integer
    Private intSecondaTipologia As Integer
    Private ScegliSelect As TipoSelect
    Private TipoVisualizzazioneScelta As TipoVisualizzazioneGrigliaArticolo


    Public ReadOnly Property CodiceArticolo() As Integer?
        Get
            Return mCodice
        End Get
    End Property

    Public ReadOnly Property CodiceGestionale() As String
        Get
            Return mCodiceGestionale
        End Get
    End Property

    Public ReadOnly Property UM() As String
        Get
            Return mUnitaMisura
        End Get
    End Property

    Public ReadOnly Property Descrizione() As String
        Get
            Return mDescrizione
        End Get
    End Property 

    ''' <summary>
    ''' Any error from the two loaders lands here and shows only the outer wrapper message. The form
    ''' still opens maximized, with an empty or partly set up grid.
    ''' </summary>
    Private Sub frmSceltaArticolo_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim dtaTipoArticolo As New dbZalsarexTableAdapters.DesvarTableAdapter
        Try
            CaricaGriglia()
            caricaComboGriglia()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        Me.WindowState = FormWindowState.Maximized


    End Sub

    Private Sub CaricaGriglia()
        Dim dta As SqlClient.SqlDataAdapter

        Try
            Select Case ScegliSelect
                Case TipoSelect.Tutti
                    dta = New SqlClient.SqlDataAdapter(frmMain.cmdLeggiArticoli)
                Case TipoSelect.SingolaTipologia
                    frmMain.cmdLeggiArticoliSingoloTipo.Parameters("@Categoria1").Value = intPrimaTipologia
                    dta = New SqlClient.SqlDataAdapter(frmMain.cmdLeggiArticoliSingoloTipo)
                Case TipoSelect.DoppiaTipologia
                    frmMain.cmdLeggiArticoliDoppioTipo.Parameters("@Categoria1").Value = intPrimaTipologia
                    frmMain.cmdLeggiArticoliDoppioTipo.Parameters("@Categoria2").Value = intSecondaTipologia
                    dta = New SqlClient.SqlDataAdapter(frmMain.cmdLeggiArticoliDoppioTipo)
                Case TipoSelect.Altri
                    frmMain.cmdLeggiArticoliPerCategoriaSottocategoria.Parameters("@Categoria1").Value = If(optTipo1.Checked, 1, -1)
                    frmMain.cmdLeggiArticoliPerCategoriaSottocategoria.Parameters("@Categoria2").Value = If(optTipo2.Checked, 2, -1)
                    frmMain.cmdLeggiArticoliPerCategoriaSottocategoria.Parameters("@Categoria3").Value = If(optTipo3.Checked, 3, -1)

                    dta = New SqlClient.SqlDataAdapter(frmMain.cmdLeggiArticoliPerCategoriaSottocategoria)
                Case Else
                    dta = New SqlClient.SqlDataAdapter(frmMain.cmdLeggiArticoli)
            End Select

            Dim dtaArticoli As New DataTable
            dta.Fill(dtaArticoli)
            grdArticolo.DataSource = dtaArticoli
            ' RetrieveStructure rebuilds the columns from the new table, so the QtaMinima format,
            ' ImpostaColonne and the dropdown links in caricaComboGriglia must all come after it.
            ' The result set is expected to contain a QtaMinima column.
            grdArticolo.RetrieveStructure()
            grdArticolo.RootTable.Columns("QtaMinima").FormatString = "#,##0.000"
            grdArticolo.RootTable.Columns("QtaMinima").TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
            grdArticolo.AutoSizeColumns()
            ImpostaColonne()
            grdArticolo.Refresh()

        Catch ex As Exception
            Throw New Exception("Errore nella visualizzazione della lista articoli", ex)
        End Try
    End Sub
    ''' <summary>
    ''' Keys are compared in upper case, so column name casing does not matter. Altro and
    ''' ListinoCliente match no Case, so every retrieved column stays as RetrieveStructure left it.
    ''' </summary>
    Private Sub ImpostaColonne()

        Select Case TipoVisualizzazioneScelta
            Case TipoVisualizzazioneGrigliaArticolo.MateriePrime
                For Each clCurrentColumn As Janus.Windows.GridEX.GridEXColumn In grdArticolo.RootTable.Columns
                    Select Case clCurrentColumn.Key.ToUpper
                        Case "CODICEGESTIONALE", "DESCRIZIONE", "NOTE"
                            clCurrentColumn.Visible = True
                            clCurrentColumn.AutoSizeMode = Janus.Windows.GridEX.ColumnAutoSizeMode.DisplayedCellsAndHeader
                        Case Else
                            clCurrentColumn.Visible = False
                    End Select

                Next
            Case TipoVisualizzazioneGrigliaArticolo.Essenziali
                For Each clCurrentColumn As Janus.Windows.GridEX.GridEXColumn In grdArticolo.RootTable.Columns
                    Select Case clCurrentColumn.Key.ToUpper
                        Case "CODICEGESTIONALE", "DESCRIZIONE", "NOTE"
                            clCurrentColumn.Visible = True
                        ' These three columns get a width and an autosize mode, but their Visible
                        ' flag is not touched, so they keep the visibility they had after
                        ' RetrieveStructure.
                        Case "CODIFICA", "CATEGORIA", "SOTTOCATEGORIA"

                            clCurrentColumn.Width = 100
                            clCurrentColumn.AutoSizeMode = Janus.Windows.GridEX.ColumnAutoSizeMode.AllCells
                        Case Else
                            clCurrentColumn.Visible = False
                    End Select
                Next

        End Select

    End Sub

    ''' <summary>
    ''' Adds four lookup dropdowns to the grid, each keyed by the name of the column it serves. The
    ''' grid then shows each Descrizione in place of the stored Codice and offers a combo in the
    ''' filter row. It must run after CaricaGriglia, because the four columns exist only once
    ''' RetrieveStructure has built them.
    ''' </summary>
    Private Sub caricaComboGriglia()
        Dim dtaTipoAliquote As New dbZalsarexTableAdapters.DesvarTableAdapter
        Dim cboGriglia As Janus.Windows.GridEX.GridEXDropDown
        Try
            cboGriglia = grdArticolo.DropDowns.Add("TipoFiscale")
            cboGriglia.SetDataBinding(dtaTipoAliquote.GetTipoFiscale, "")
            cboGriglia.DisplayMember = "Descrizione"
            cboGriglia.ValueMember = "Codice"
            grdArticolo.RootTable.Columns("TipoFiscale").DropDown = grdArticolo.DropDowns("TipoFiscale")
            grdArticolo.RootTable.Columns("TipoFiscale").FilterEditType = Janus.Windows.GridEX.FilterEditType.Combo

            cboGriglia = grdArticolo.DropDowns.Add("Codifica")
            cboGriglia.SetDataBinding(dtaTipoAliquote.GetCodificaArticolo, "")
            cboGriglia.DisplayMember = "Descrizione"
            cboGriglia.ValueMember = "Codice"
            grdArticolo.RootTable.Columns("Codifica").DropDown = grdArticolo.DropDowns("Codifica")
            grdArticolo.RootTable.Columns("Codifica").FilterEditType = Janus.Windows.GridEX.FilterEditType.Combo

            cboGriglia = grdArticolo.DropDowns.Add("Categoria")
            cboGriglia.SetDataBinding(dtaTipoAliquote.GetCategoriaArticolo, "")
            cboGriglia.DisplayMember = "Descrizione"
            cboGriglia.ValueMember = "Codice"
            grdArticolo.RootTable.Columns("Categoria").DropDown = grdArticolo.DropDowns("Categoria")
            grdArticolo.RootTable.Columns("Categoria").FilterEditType = Janus.Windows.GridEX.FilterEditType.Combo

            cboGriglia = grdArticolo.DropDowns.Add("SottoCategoria")
            cboGriglia.SetDataBinding(dtaTipoAliquote.GetSottoCategoriaArticolo, "")
            cboGriglia.DisplayMember = "Descrizione"
            cboGriglia.ValueMember = "Codice"
            grdArticolo.RootTable.Columns("SottoCategoria").DropDown = grdArticolo.DropDowns("SottoCategoria")
            grdArticolo.RootTable.Columns("SottoCategoria").FilterEditType = Janus.Windows.GridEX.FilterEditType.Combo
        Catch ex As Exception
            Throw New Exception("Errore nel caricamento Combo della griglia", ex)
        End Try

    End Sub

    ''' <summary>
    ''' Lists every article. The two checkbox resets run only after the modal dialog has been
    ''' closed, because ShowDialog blocks until then.
    ''' </summary>
    Public Sub avvia(Optional ByVal scegliVisualizzazione As TipoVisualizzazioneGrigliaArticolo = TipoVisualizzazioneGrigliaArticolo.Altro)
        ResetValoriDiRitorno()
        ScegliSelect = TipoSelect.Tutti
        TipoVisualizzazioneScelta = scegliVisualizzazione
        Me.ShowDialog()
        optTipo1.Checked = False
        optTipo2.Checked = False
    End Sub

    Public Sub avvia(ByVal blnTipo1 As Boolean, ByVal blnTipo2 As Boolean, ByVal blnTipo3 As Boolean, ByVal blnTipo4 As Boolean, ByVal blnTipo5 As Boolean, Optional ByVal scegliVisualizzazione As TipoVisualizzazioneGrigliaArticolo = TipoVisualizzazioneGrigliaArticolo.Altro)
        ResetValoriDiRitorno()
        TipoVisualizzazioneScelta = scegliVisualizzazione
        optTipo1.Checked = blnTipo1
        optTipo2.Checked = blnTipo2
        optTipo3.Checked = blnTipo3
        ScegliSelect = TipoSelect.Altri
        Me.ShowDialog()
    End Sub

    Public Sub avvia(ByVal singolaTipologia As Integer, Optional ByVal scegliVisualizzazione As TipoVisualizzazioneGrigliaArticolo = TipoVisualizzazioneGrigliaArticolo.Altro)
        ResetValoriDiRitorno()
        TipoVisualizzazioneScelta = scegliVisualizzazione
        ScegliSelect = TipoSelect.SingolaTipologia
        Select Case singolaTipologia
            Case 1
                optTipo1.Checked = True
            Case 2
                optTipo2.Checked = True
            Case 3
                optTipo3.Checked = True
            Case Else
                Me.optTipo1.Checked = False
                Me.optTipo2.Checked = False
                Me.optTipo3.Checked = False
        End Select



        intPrimaTipologia = singolaTipologia
        Me.ShowDialog()
    End Sub
    ''' <summary>
    ''' Both values go to the query unchanged; the checkboxes only reflect them. The second Select
    ''' runs after the first, so an out-of-range second value clears the box the first one checked.
    ''' For example, (1, 5) ends with no box checked but still queries categories 1 and 5.
    ''' </summary>
    Public Sub avvia(ByVal primaTipologia As Integer, ByVal secondaTipologia As Integer, Optional ByVal scegliVisualizzazione As TipoVisualizzazioneGrigliaArticolo = TipoVisualizzazioneGrigliaArticolo.Altro)
        ResetValoriDiRitorno()
        TipoVisualizzazioneScelta = scegliVisualizzazione
        ScegliSelect = TipoSelect.DoppiaTipologia

        intPrimaTipologia = primaTipologia
        intSecondaTipologia = secondaTipologia

        Select Case intPrimaTipologia
            Case 1
                Me.optTipo1.Checked = True
            Case 2
                Me.optTipo2.Checked = True
            Case 3
                Me.optTipo3.Checked = True
            Case Else
                Me.optTipo1.Checked = False
                Me.optTipo2.Checked = False
                Me.optTipo3.Checked = False
        End Select
        Select Case intSecondaTipologia
            Case 1
                Me.optTipo1.Checked = True
            Case 2
                Me.optTipo2.Checked = True
            Case 3
                Me.optTipo3.Checked = True
            Case Else
                Me.optTipo1.Checked = False
                Me.optTipo2.Checked = False
                Me.optTipo3.Checked = False
        End Select
        Me.ShowDialog()
    End Sub
    
    ''' <summary>
    ''' Leaves ScegliSelect and TipoVisualizzazioneScelta as they are, so the grid uses whatever
    ''' mode the previous call set, or Tutti and Altro on a new instance.
    ''' </summary>
    Public Sub Tipologia()
        ResetValoriDiRitorno()

        Me.ShowDialog()
    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        ' Only data rows count, so pressing OK with a group or filter row current does nothing and
        ' the dialog stays open.
        If grdArticolo.CurrentRow IsNot Nothing AndAlso grdArticolo.CurrentRow.RowType = Janus.Windows.GridEX.RowType.Record Then
            conferma()
        End If
        
    End Sub

    ''' <summary>
    ''' Copies the current row into the return fields before closing, so the caller can read them
    ''' once ShowDialog returns. Codice goes through CInt, which expects a non-null value in that
    ''' column.
    ''' </summary>
    Private Sub conferma()
        mCodice = CInt(grdArticolo.GetValue("Codice"))
        mCodiceGestionale = CStr(grdArticolo.GetValue("CodiceGestionale"))
        mUnitaMisura = CStr(grdArticolo.GetValue("UnitaMisura"))
        mDescrizione = CStr(grdArticolo.GetValue("Descrizione"))
        Me.Close()
    End Sub

    Private Sub grdArticolo_DoubleClick(sender As Object, e As EventArgs) Handles grdArticolo.DoubleClick
        If grdArticolo.CurrentRow IsNot Nothing AndAlso grdArticolo.CurrentRow.RowType = Janus.Windows.GridEX.RowType.Record Then
            conferma()
        End If
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click

        AggiornaGriglia()
    End Sub

    ''' <summary>
    ''' Clearing at the start of every entry point stops a reused form instance from returning the
    ''' article picked in an earlier session.
    ''' </summary>
    Private Sub ResetValoriDiRitorno()
        mCodice = Nothing
        mCodiceGestionale = Nothing
        mUnitaMisura = Nothing
        mDescrizione = Nothing

    End Sub

    Private Sub grdArticolo_FormattingRow(sender As Object, e As Janus.Windows.GridEX.RowLoadEventArgs) Handles grdArticolo.FormattingRow
    End Sub

    Private Sub optTipo1_CheckedChanged(sender As Object, e As EventArgs) Handles optTipo1.CheckedChanged
    End Sub

    ''' <summary>
    ''' A double-click makes the chosen checkbox the only one checked, then reloads the grid. The
    ''' same pattern is used for the other two boxes.
    ''' </summary>
    Private Sub chkMateriePrime_DoubleClick(sender As Object, e As EventArgs) Handles optTipo1.DoubleClick

        Me.optTipo1.Checked = True
        Me.optTipo2.Checked = False
        Me.optTipo3.Checked = False
        AggiornaGriglia()
    End Sub
    Private Sub chkSemilavorati_DoubleClick(sender As Object, e As EventArgs) Handles optTipo2.DoubleClick
        Me.optTipo1.Checked = False
        Me.optTipo2.Checked = True
        Me.optTipo3.Checked = False
        AggiornaGriglia()
    End Sub
    Private Sub chkProdottiFiniti_DoubleClick(sender As Object, e As EventArgs) Handles optTipo3.DoubleClick
        Me.optTipo1.Checked = False
        Me.optTipo2.Checked = False
        Me.optTipo3.Checked = True
        AggiornaGriglia()
    End Sub

    ''' <summary>
    ''' In VB, And binds tighter than Or, so the condition reads as "all three checked, or none
    ''' checked". Both cases list everything. Any other mix switches to Altri, even if an avvia
    ''' overload had set SingolaTipologia or DoppiaTipologia. For example, with only optTipo2
    ''' checked the mode becomes Altri, with parameters -1, 2, -1.
    ''' </summary>
    Private Sub AggiornaGriglia()
        If Me.optTipo1.Checked And Me.optTipo2.Checked And Me.optTipo3.Checked Or (Not Me.optTipo1.Checked) And (Not Me.optTipo2.Checked) And (Not Me.optTipo3.Checked) Then
            Me.ScegliSelect = TipoSelect.Tutti
        Else
            Me.ScegliSelect = TipoSelect.Altri
        End If
        CaricaGriglia()
        caricaComboGriglia()

    End Sub

End Class
