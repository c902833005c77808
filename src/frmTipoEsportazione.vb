' A dialog where the user picks a document type (DDT or invoice) and then an export mode (save
' only, or save and print). The tab control moves to the next page after each choice. After the
' form closes, the caller reads the choice from the two read-only properties and should check
' DialogResult first, because Cancel resets both values.
Imports Janus.Windows.UI.Tab

Public Class frmTipoEsportazione

    ''' <summary>
    ''' Holds "1" for DDT or "FAC" for invoice, and stays Nothing until OK is pressed with a type
    ''' selected.
    ''' </summary>
    Private strTipologia As String
    ''' <summary>
    ''' 1 means save only, 2 means save and print a DDT, 3 means save and print an invoice, and 0
    ''' means nothing was chosen.
    ''' </summary>
    Private intEsportazione As Integer
    Public ReadOnly Property Tipologia() As String
        Get
            Return strTipologia
        End Get
    End Property
    Public ReadOnly Property Esportazione() As Integer
        Get
            Return intEsportazione
        End Get
    End Property
    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        If optDDT.Checked = True Then
            strTipologia = "1"
        End If
        If optFattura.Checked = True Then
            strTipologia = "FAC"
        End If
        If optSalva.Checked = True Then
            intEsportazione = 1
        End If
        ' The save-and-print code depends on the type: DDT gives 2 and invoice gives 3. With no
        ' type selected, no case matches and the value stays 0.
        Select Case strTipologia
            Case "1" 'PER LA STAMPA!!!!!
                If optSalvaeStampa.Checked = True Then
                    intEsportazione = 2
                End If
            Case "FAC"
                If optSalvaeStampa.Checked = True Then
                    intEsportazione = 3
                End If
        End Select
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        strTipologia = Nothing
        ' Assigning Nothing to an Integer stores 0.
        intEsportazione = Nothing
        Me.Close()
    End Sub

    Private Sub optDDT_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optDDT.CheckedChanged
        If optDDT.Checked = True Then
            lblTipo.Text = "TIPOLOGIA: DDT"
            pnlTab.SelectedTab = pgEsportazione
        End If
    End Sub

    Private Sub optFattura_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optFattura.CheckedChanged
        If optFattura.Checked = True Then
            lblTipo.Text = "TIPOLOGIA: FATTURA"
            pnlTab.SelectedTab = pgEsportazione
        End If
    End Sub

    Private Sub optSalva_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optSalva.CheckedChanged
        ' The label and page change only once a type has been chosen, so an early mode click
        ' leaves the tab where it is.
        If optDDT.Checked = True Or optFattura.Checked = True Then
            lblStampa.Text = "ESPORTAZIONE: SOLO SALVATAGGIO"
            pnlTab.SelectedTab = pgConferma
        End If
    End Sub

    Private Sub btnSalvaeStampa_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optSalvaeStampa.CheckedChanged
        If optDDT.Checked = True Or optFattura.Checked = True Then
            lblStampa.Text = "ESPORTAZIONE: SALVA E STAMPA"
            pnlTab.SelectedTab = pgConferma
        End If
    End Sub

    Public Sub New()
        InitializeComponent()
        strTipologia = Nothing
        intEsportazione = Nothing
        ' The result starts as Cancel, so only the OK handler reports success.
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
    End Sub

    Private Sub pnlTab_SelectedTabChanged(sender As Object, e As TabEventArgs) Handles pnlTab.SelectedTabChanged

    End Sub
End Class
