''' <summary>
''' Shows a modal window that calls frmRilevaPicking.stampaScontrini on each timer tick and displays
''' how many checks ran and how many receipts were printed. avvia sets the interval, resets the
''' counters and the chiuso flag, then shows the dialog. Load and Deactivate start the timer.
''' FormClosing sets chiuso so that neither Deactivate nor the tick's Finally block restarts it.
''' </summary>
Public Class frmStampaAutomatica
    Dim n As Integer = 0
    Dim numeroScontrini As Integer
    Dim chiuso As Boolean = False
    Public Sub avvia(ByVal frm As Object)
        If Not frmMain.blnTestErrato Then
            ' The setting is in seconds, so a value of 5 gives 5000 ms. CInt throws if the setting
            ' is not numeric.
            TimerStampa.Interval = CInt(My.Settings.Secondi) * 1000
        Else
            TimerStampa.Interval = 1000
        End If
        n = 0
        numeroScontrini = 0
        chiuso = False

        lblSec.Text = "ogni " & My.Settings.Secondi & " secondi."
        ShowDialog(frm)
    End Sub

    Private Sub frmStampaAutomatica_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Deactivate
        ' The chiuso check keeps the timer from restarting while the form is closing.
        If Not chiuso Then
            TimerStampa.Start()
        End If
    End Sub

    Private Sub frmStampaAutomatica_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        chiuso = True
        TimerStampa.Stop()
    End Sub

    Private Sub frmStampaAutomatica_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        TimerStampa.Start()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        TimerStampa.Stop()
        Me.Close()
    End Sub

    Private Sub TimerStampa_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerStampa.Tick

        n = n + 1
        lblControlli.Text = "Controlli fatti: " & n
        Try
            ' Stopping here keeps Application.DoEvents from running another Tick while receipts
            ' print; Finally restarts the timer even when printing throws, unless the form is closing.
            If Not frmMain.blnTestErrato Then
                TimerStampa.Stop()
            End If

            Application.DoEvents()
            ' The running total adds whatever count stampaScontrini returns on each tick.
            numeroScontrini = numeroScontrini + frmRilevaPicking.stampaScontrini(True, chkFiscale.Checked)
        Catch ex As Exception
            ' The original exception is kept as InnerException, and Finally still runs before this
            ' one propagates.
            Throw New Exception("Errore nella stampa dei documenti. Si consiglia di spegnere il programma e riavviarlo!", ex)
        Finally
            If Not frmMain.blnTestErrato AndAlso Not chiuso Then
                TimerStampa.Start()
            End If
            lblEffettuate.Text = "Stampe Effetuate: " & numeroScontrini
        End Try

    End Sub
End Class
