' Modal picker that lists recipes in a Janus GridEX and hands the chosen one back to the caller.
' One of the avvia overloads sets the filter fields and opens the dialog. The Load handler then
' fills the grid with one of three queries, and FormattaGriglia with CaricaComboGriglia attaches
' lookup drop-downs and hides columns. Conferma records the selected row's ID and lot prefix
' before closing, and the caller reads CodiceRicetta and PrefissoPerLotto after ShowDialog
' returns.
Imports System.Data.SqlClient

Public Class frmScegliRicetta

    ''' <summary>
    ''' Selected recipe ID. Every avvia overload resets it to Nothing, so it stays Nothing if the
    ''' dialog closes without a confirmed row.
    ''' </summary>
    Private mCodice As String
    ''' <summary>
    ''' When set, Load restricts the list through FillByRicettaPerArticoloDaUtilizzare for this
    ''' article ID.
    ''' </summary>
    Private mIDArticoloFiglio As Integer?
    ''' <summary>
    ''' Recipe type filter. Nothing means every recipe is loaded and the Tipologia column is shown
    ''' with its drop-down.
    ''' </summary>
    Private mTipologia As String
    ''' <summary>
    ''' Written only by Conferma. The avvia overloads do not clear it, so it keeps the last
    ''' confirmed value.
    ''' </summary>
    Private mPrefissoPerLotto As String

    ''' <summary>
    ''' The recipe types that have a lot prefix, with the codes GetPrefissoRicetta maps: 2 "CO.",
    ''' 3 "SU.", 4 "CF.".
    ''' </summary>
    Public Enum TipologiaRicetta
        Cosmesi = 2
        Surgelati = 3
        ConsegnatoFinito = 4
    End Enum

    Public ReadOnly Property CodiceRicetta() As String
        Get
            Return mCodice
        End Get
    End Property

    Public ReadOnly Property PrefissoPerLotto() As String
        Get
            Return mPrefissoPerLotto
        End Get
    End Property

    Private Sub frmSceltaRicetta_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim da As New dbZalsarexTableAdapters.RicettaTableAdapter
        Dim dt As dbZalsarex.RicettaDataTable

        Try
            dt = New dbZalsarex.RicettaDataTable
            ' Query choice: with no article and no type, all recipes are loaded; with a type
            ' alone, they are filtered by type; with an article, the per-article query is used and
            ' the type is passed even when it is Nothing.
            If Not mIDArticoloFiglio.HasValue Then
                If mTipologia Is Nothing Then
                   da.Fill(dt)
                Else
                    da.FillByTipologia(dt, mTipologia)
                End If
               
            Else
                da.FillByRicettaPerArticoloDaUtilizzare(dt, mIDArticoloFiglio, mTipologia)
            End If
            grdRicetta.DataSource = dt
            ' RetrieveStructure rebuilds the columns from the bound table, which FormattaGriglia
            ' needs before it can look columns up by key.
            grdRicetta.RetrieveStructure()

            FormattaGriglia()

            grdRicetta.AutoSizeColumns()
        Catch ex As Exception
            ' Errors here are only shown, including the wrapped one from CaricaComboGriglia, and
            ' the form still opens, possibly with an empty or unformatted grid.
            MsgBox(ex.Message)
        End Try
        Me.WindowState = FormWindowState.Maximized

    End Sub

    ''' <summary>
    ''' Each overload clears the previous result before ShowDialog, so the same instance can be
    ''' shown again.
    ''' </summary>
    Public Sub avvia()
        mCodice = Nothing
        mIDArticoloFiglio = Nothing
        mTipologia = Nothing
        Me.ShowDialog()
    End Sub

    Public Sub avvia(ByVal strCodiceTipologia As String)
        mCodice = Nothing
        mIDArticoloFiglio = Nothing
        mTipologia = strCodiceTipologia
        Me.ShowDialog()
    End Sub

    Public Sub avvia(ByVal strCodiceTipologia As String, ByVal idArticolo As Integer)
        mCodice = Nothing
        mIDArticoloFiglio = idArticolo
        mTipologia = strCodiceTipologia
        Me.ShowDialog()
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' Only a data record can be confirmed, and other row types such as group headers are
        ' ignored.
        If Not grdRicetta.CurrentRow Is Nothing AndAlso grdRicetta.CurrentRow.RowType = Janus.Windows.GridEX.RowType.Record Then
            Conferma()
        End If
    End Sub

    Private Sub Conferma()
        mCodice = grdRicetta.GetValue("ID")
        ' GetValue returns an Object that is converted to Int32 for the call. For example, a type
        ' code of 3 gives "SU.".
        mPrefissoPerLotto = GetPrefissoRicetta(grdRicetta.GetValue("Tipologia"))
        Me.Close()
    End Sub

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Overwritten by every avvia overload, which sets the code to Nothing before showing the
        ' form.
        mCodice = ""
        mTipologia = Nothing

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Private Sub grdRicetta_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdRicetta.DoubleClick
        If Not grdRicetta.CurrentRow Is Nothing AndAlso grdRicetta.CurrentRow.RowType = Janus.Windows.GridEX.RowType.Record Then
            Conferma()
        End If
    End Sub

    Public Shared Function GetPrefissoRicetta(ByVal intTipologia As Int32) As String
        ' Any code other than 2, 3 or 4 reaches Case Else and yields an empty prefix.
        Dim strPrefisso As Object = ""
        Select Case intTipologia
            Case TipologiaRicetta.Cosmesi
                strPrefisso = "CO."
            Case TipologiaRicetta.Surgelati
                strPrefisso = "SU."
            Case TipologiaRicetta.ConsegnatoFinito
                strPrefisso = "CF."
            Case Else
                strPrefisso = ""
        End Select
        Return strPrefisso
    End Function

    Private Sub FormattaGriglia()
        'Popolazione delle combo di griglia
        CaricaComboGriglia()
        'Formattazione degli attributi delle colonne

        For Each col As Janus.Windows.GridEX.GridEXColumn In grdRicetta.RootTable.Columns
            Select Case col.Key.ToUpper
                Case "DESCRIZIONE", "NOTE", "IDARTICOLOPRODOTTO"
                    col.Visible = True
                Case "TIPOLOGIA"
                    ' Shown only when no type filter was given, which matches CaricaComboGriglia
                    ' binding the Tipologia drop-down only in that case.
                    If mTipologia Is Nothing Then
                        col.Visible = True
                    Else
                        col.Visible = False
                    End If

                ' Every other column is hidden, including the ID that Conferma reads.
                Case Else
                    col.Visible = False
            End Select
        Next
    End Sub


    Private Sub CaricaComboGriglia()
        ' tipologia
        Dim da As New dbZalsarexTableAdapters.DesvarTableAdapter
        Dim combo As Janus.Windows.GridEX.GridEXDropDown
        Try
            If mTipologia Is Nothing Then
                combo = grdRicetta.DropDowns.Add("Tipologia")
                combo.SetDataBinding(da.GetTipologiaRicetta, "")
                combo.DisplayMember = "Descrizione"
                combo.ValueMember = "Codice"
                grdRicetta.RootTable.Columns("Tipologia").DropDown = grdRicetta.DropDowns("Tipologia")
                ' CompareTarget Text makes filtering and sorting compare the displayed description
                ' rather than the stored code.
                grdRicetta.RootTable.Columns("Tipologia").FilterEditType = Janus.Windows.GridEX.FilterEditType.Combo
                grdRicetta.RootTable.Columns("Tipologia").CompareTarget = Janus.Windows.GridEX.ColumnCompareTarget.Text
            End If


            'Articoli
            frmMain.MDBConnection.Open()
            ' The shared frmMain connection is opened just above, and the Finally block closes it
            ' whether loading succeeds or fails.
            Dim dapdt As New SqlDataAdapter(frmMain.cmdCaricaComboArticoli)
            Dim dt2 As New DataTable
            dapdt.Fill(dt2)

            combo = grdRicetta.DropDowns.Add("Articoli")
            combo.SetDataBinding(dt2, "")
            combo.DisplayMember = "Descrizione"
            combo.ValueMember = "Codice"
            grdRicetta.RootTable.Columns("IDArticoloProdotto").DropDown = grdRicetta.DropDowns("Articoli")
            grdRicetta.RootTable.Columns("IDArticoloProdotto").FilterEditType = Janus.Windows.GridEX.FilterEditType.Combo
            grdRicetta.RootTable.Columns("IDArticoloProdotto").CompareTarget = Janus.Windows.GridEX.ColumnCompareTarget.Text
        Catch ex As Exception
            ' Wrapped with a generic message, and Load's handler shows only this outer message,
            ' not the inner cause.
            Throw New Exception("Errore nel caricamento Combo della griglia", ex)
        Finally
            frmMain.MDBConnection.Close()
        End Try
    End Sub


End Class
