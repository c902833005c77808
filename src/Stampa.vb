' Form that shows a report in a viewer, or sends a receipt straight to the printer, after filling
' it from the database. Callers pass a type code and header code to avvia, which stores them and
' shows the form. The Load handler then chooses a .rpt file by type, fills a DataTable through one
' of frmMain's shared SqlCommands over the shared MDBConnection, binds the table and hands the
' report to the viewer. stampaScontrinoDirettamente skips the viewer and prints one copy at once.
' Both paths open and close the shared connection themselves, and on error they close it only if
' it was closed on entry.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Public Class Stampa
    ' Per gestione attributi stampante :http://support.microsoft.com/kb/954768/it
    Dim NumeroStampe As Integer
    ''' <summary>
    ''' The Load handler reads CodiceHeader and TipoDocumento, so they must be set, normally through
    ''' avvia, before the form is shown for the first time.
    ''' </summary>
    Public CodiceHeader As Long
    Public TipoDocumento As String
    'http://www.vbcity.com/forums/topic.asp?tid=171039
    Dim myReport As CrystalDecisions.CrystalReports.Engine.ReportDocument
    ''' <summary>
    ''' Runs on every activation, not only the first, so the viewer goes back to full screen
    ''' whenever the user switches back to it.
    ''' </summary>
    Private Sub Stampa_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Me.WindowState = FormWindowState.Maximized
    End Sub
    ''' <summary>
    ''' Stores type and code before Show because Show raises Load, which reads them straight away.
    ''' When no open form is modal, LastOrDefault returns Nothing and the viewer has no owner.
    ''' </summary>
    Public Sub avvia(ByVal Codice As Long, ByVal Tipo As String)
        TipoDocumento = Tipo
        CodiceHeader = Codice
        ' Started from a modal screen (frmDocumento), the viewer is owned by it, so it shows in front of it.
        Me.Owner = Application.OpenForms.OfType(Of Form)().LastOrDefault(Function(f) f.Modal)
        Me.Show()
    End Sub
    ''' <summary>
    ''' Stampa lo scontrino direttamente ( senza pulsante conferma ). In caso di problemi restituisce false
    ''' </summary>
    Public Function stampaScontrinoDirettamente(ByVal Cod As Long) As Boolean
        Dim RutaReportDestinazione As String = ""
        ' Records whether the shared connection was already open, so the Catch block closes only a
        ' connection this method opened.
        Dim ConnGiaAperta As Boolean = (frmMain.MDBConnection.State <> ConnectionState.Closed)
        Try
            myReport = New ReportDocument
            ' A non-empty PathProgramma setting replaces the install folder as the base. For
            ' example, a setting of D:\Prog gives D:\Prog\Reports\Scontrino.rpt. The Load handler
            ' below always uses the install folder.
            If My.Settings.PathProgramma <> "" Then
                RutaReportDestinazione = My.Computer.FileSystem.CombinePath(My.Settings.PathProgramma, "Reports\Scontrino.rpt")
            Else
                RutaReportDestinazione = My.Computer.FileSystem.CombinePath(My.Application.Info.DirectoryPath, "Reports\Scontrino.rpt")
            End If
            myReport.Load(RutaReportDestinazione)
            ' Leggi dati:
            frmMain.MDBConnection.Open()
            ' Uses the same cmdReportDocumento query as the SC preview case, so a printed receipt
            ' and a previewed one get the same rows.
            frmMain.cmdReportDocumento.Parameters("@Codice").Value = Cod
            Dim SDA As New Data.SqlClient.SqlDataAdapter(frmMain.cmdReportDocumento)
            Dim DtReport As New DataTable
            ' Fill copies the rows into memory, and the report then reads only from DtReport.
            SDA.Fill(DtReport)
            myReport.SetDataSource(DtReport)
            ' faccio partire la stampa direttamente:
            myReport.PrintToPrinter(1, False, 0, 0)
            ' Blocks the calling thread for two seconds after the print call returns, before the
            ' connection is closed.
            System.Threading.Thread.Sleep(2000)
            frmMain.MDBConnection.Close()
            ' When frmMain.blnTestErrato is set, the report is left open. Otherwise it is closed
            ' here. In both cases myReport still refers to it.
            If frmMain.blnTestErrato Then

            Else
                myReport.Close()
            End If
            ' This is the only return. Any failure is logged and rethrown below, so callers must
            ' handle an exception rather than test for False.
            Return True
        Catch ex As Exception
            If Not ConnGiaAperta AndAlso frmMain.MDBConnection.State <> ConnectionState.Closed Then
                frmMain.MDBConnection.Close()
            End If
            ' Logs the resolved report path together with the message, so a missing or misplaced
            ' .rpt can be traced.
            frmMain.logger.Error("Errore nella generazione della stampa automatica." & vbNewLine & "Report Caricato:'" & RutaReportDestinazione & "'" & vbNewLine & ex.Message, ex)
            Throw New Exception("Errore nella generazione della stampa automatica!", ex)
        End Try
    End Function
    Private Sub btnChiudi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnChiudi.Click
        Me.Close()
    End Sub
    Private Sub Stampa_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim RutaReportDestinazione As String
        Dim ConnGiaAperta As Boolean = (frmMain.MDBConnection.State <> ConnectionState.Closed)
        ' Per gestione attributi stampante :http://support.microsoft.com/kb/954768/it
        NumeroStampe = 1
        Try
            ' Each case maps a type code to one .rpt under the install folder's Reports directory
            ' and to one frmMain command. An unknown code throws, and the Catch block shows a
            ' message instead of a report.
            Select Case TipoDocumento
                Case "LSOR"
                    myReport = New ReportDocument
                    RutaReportDestinazione = My.Computer.FileSystem.CombinePath(My.Application.Info.DirectoryPath, "Reports\ListaPrelievoOrdine.rpt")
                    myReport.Load(RutaReportDestinazione)
                    ' Leggi dati:
                    frmMain.MDBConnection.Open()
                    ' Rewrites the shared command's ORDER BY so rows sort by Articolo.Peso
                    ' descending, then by CodiceGestionale. The change is undone after the fill,
                    ' and again in Catch, so other users of cmdReportOrdine keep the original
                    ' order. If the exact clause is not in the text, Replace leaves it as it is.
                    frmMain.cmdReportOrdine.CommandText = frmMain.cmdReportOrdine.CommandText.Replace("ORDER BY Articolo.CodiceGestionale", "ORDER BY Articolo.Peso DESC, Articolo.CodiceGestionale")
                    frmMain.cmdReportOrdine.Parameters("@Codice").Value = CodiceHeader
                    Dim SDA As New Data.SqlClient.SqlDataAdapter(frmMain.cmdReportOrdine)
                    Dim DtReport As New DataTable
                    SDA.Fill(DtReport)
                    myReport.SetDataSource(DtReport)
                    frmMain.MDBConnection.Close()
                    ' Restores the original clause. The search string must match the text inserted
                    ' above character for character, or the sorted ORDER BY stays on the shared
                    ' command.
                    frmMain.cmdReportOrdine.CommandText = frmMain.cmdReportOrdine.CommandText.Replace("ORDER BY Articolo.Peso DESC, Articolo.CodiceGestionale", "ORDER BY Articolo.CodiceGestionale")
                Case "BL"  'Bolla
                    ' DDTAttrezzature queries the database and opens and closes the connection
                    ' itself, before this branch opens it again.
                    If DDTAttrezzature(CodiceHeader) Then
                        myReport = New ReportDocument
                        RutaReportDestinazione = My.Computer.FileSystem.CombinePath(My.Application.Info.DirectoryPath, "Reports\rptDDTAttrezzature.rpt")
                        myReport.Load(RutaReportDestinazione)
                        NumeroStampe = 3
                        ' Leggi dati:
                        frmMain.MDBConnection.Open()
                        frmMain.cmdReportDocumentoDDTAttrezzature.Parameters("@Codice").Value = CodiceHeader
                        Dim SDA As New Data.SqlClient.SqlDataAdapter(frmMain.cmdReportDocumentoDDTAttrezzature)
                        Dim DtReport As New DataTable
                        SDA.Fill(DtReport)
                        myReport.SetDataSource(DtReport)
                        frmMain.MDBConnection.Close()
                    Else
                        myReport = New ReportDocument
                        RutaReportDestinazione = My.Computer.FileSystem.CombinePath(My.Application.Info.DirectoryPath, "Reports\Bolla.rpt")
                        myReport.Load(RutaReportDestinazione)
                        ' Leggi dati:
                        frmMain.MDBConnection.Open()
                        frmMain.cmdReportDocumento.Parameters("@Codice").Value = CodiceHeader
                        Dim SDA As New Data.SqlClient.SqlDataAdapter(frmMain.cmdReportDocumento)
                        Dim DtReport As New DataTable
                        SDA.Fill(DtReport)
                        myReport.SetDataSource(DtReport)
                        frmMain.MDBConnection.Close()
                    End If
                ' Runs the same cmdReportDocumento query as BL and SC, only with the return-note
                ' layout.
                Case "RS"  'Bolla
                    myReport = New ReportDocument
                    RutaReportDestinazione = My.Computer.FileSystem.CombinePath(My.Application.Info.DirectoryPath, "Reports\rptBollaReso.rpt")
                    myReport.Load(RutaReportDestinazione)
                    ' Leggi dati:
                    frmMain.MDBConnection.Open()
                    frmMain.cmdReportDocumento.Parameters("@Codice").Value = CodiceHeader
                    Dim SDA As New Data.SqlClient.SqlDataAdapter(frmMain.cmdReportDocumento)
                    Dim DtReport As New DataTable
                    SDA.Fill(DtReport)
                    myReport.SetDataSource(DtReport)
                    frmMain.MDBConnection.Close()
                Case "CL"
                    myReport = New ReportDocument
                    RutaReportDestinazione = My.Computer.FileSystem.CombinePath(My.Application.Info.DirectoryPath, "Reports\Clienti.rpt")
                    myReport.Load(RutaReportDestinazione)
                    ' Leggi dati:
                    frmMain.MDBConnection.Open()
                    ' The CL, AR, BC, MV1 and MV2 cases bind no parameter, so their commands run
                    ' as configured in frmMain whatever CodiceHeader holds.
                    Dim SDA As New Data.SqlClient.SqlDataAdapter(frmMain.cmdReportClienti)
                    Dim DtReport As New DataTable
                    SDA.Fill(DtReport)
                    myReport.SetDataSource(DtReport)
                    frmMain.MDBConnection.Close()
                Case "AR"
                    myReport = New ReportDocument
                    RutaReportDestinazione = My.Computer.FileSystem.CombinePath(My.Application.Info.DirectoryPath, "Reports\Articoli.rpt")
                    myReport.Load(RutaReportDestinazione)
                    ' Leggi dati:
                    frmMain.MDBConnection.Open()
                    Dim SDA As New Data.SqlClient.SqlDataAdapter(frmMain.cmdReportArticoli)
                    Dim DtReport As New DataTable
                    SDA.Fill(DtReport)
                    myReport.SetDataSource(DtReport)
                    frmMain.MDBConnection.Close()
                Case "BC"
                    myReport = New ReportDocument
                    RutaReportDestinazione = My.Computer.FileSystem.CombinePath(My.Application.Info.DirectoryPath, "Reports\BarCodes.rpt")
                    myReport.Load(RutaReportDestinazione)
                    ' Leggi dati:
                    frmMain.MDBConnection.Open()
                    Dim SDA As New Data.SqlClient.SqlDataAdapter(frmMain.cmdReportBarCodes)
                    Dim DtReport As New DataTable
                    SDA.Fill(DtReport)
                    myReport.SetDataSource(DtReport)
                    frmMain.MDBConnection.Close()
                Case "LS"
                    myReport = New ReportDocument
                    RutaReportDestinazione = My.Computer.FileSystem.CombinePath(My.Application.Info.DirectoryPath, "Reports\Listino.rpt")
                    myReport.Load(RutaReportDestinazione)
                    ' Leggi dati:
                    frmMain.MDBConnection.Open()
                    frmMain.cmdReportListino.Parameters("@Codice").Value = CodiceHeader
                    Dim SDA As New Data.SqlClient.SqlDataAdapter(frmMain.cmdReportListino)
                    Dim DtReport As New DataTable
                    SDA.Fill(DtReport)
                    myReport.SetDataSource(DtReport)
                    frmMain.MDBConnection.Close()
                Case "SC"  'scontrino
                    myReport = New ReportDocument
                    RutaReportDestinazione = My.Computer.FileSystem.CombinePath(My.Application.Info.DirectoryPath, "Reports\Scontrino.rpt")
                    myReport.Load(RutaReportDestinazione)
                    ' Leggi dati:
                    frmMain.MDBConnection.Open()
                    frmMain.cmdReportDocumento.Parameters("@Codice").Value = CodiceHeader
                    Dim SDA As New Data.SqlClient.SqlDataAdapter(frmMain.cmdReportDocumento)
                    Dim DtReport As New DataTable
                    SDA.Fill(DtReport)
                    myReport.SetDataSource(DtReport)
                    frmMain.MDBConnection.Close()
                Case "PROR"  'POROPSTA RIORDINO
                    myReport = New ReportDocument
                    RutaReportDestinazione = My.Computer.FileSystem.CombinePath(My.Application.Info.DirectoryPath, "Reports\PropostaOrdine.rpt")
                    myReport.Load(RutaReportDestinazione)
                    ' Leggi dati:
                    frmMain.MDBConnection.Open()
                    frmMain.cmdReportPropostaOrdine.Parameters("@Codice").Value = CodiceHeader
                    Dim SDA As New Data.SqlClient.SqlDataAdapter(frmMain.cmdReportPropostaOrdine)
                    Dim DtReport As New DataTable
                    SDA.Fill(DtReport)
                    myReport.SetDataSource(DtReport)
                    frmMain.MDBConnection.Close()
                Case "MV1"

                    myReport = New ReportDocument
                    RutaReportDestinazione = My.Computer.FileSystem.CombinePath(My.Application.Info.DirectoryPath, "Reports\rptMagazzino.rpt")
                    myReport.Load(RutaReportDestinazione)
                    ' Leggi dati:
                    frmMain.MDBConnection.Open()
                    Dim SDA As New Data.SqlClient.SqlDataAdapter(frmMain.cmdReportMagazzino)
                    Dim DtReport As New DataTable
                    SDA.Fill(DtReport)
                    myReport.SetDataSource(DtReport)
                    frmMain.MDBConnection.Close()
                Case "MV2"

                    myReport = New ReportDocument
                    RutaReportDestinazione = My.Computer.FileSystem.CombinePath(My.Application.Info.DirectoryPath, "Reports\rptMagazzinoDetails.rpt")
                    myReport.Load(RutaReportDestinazione)
                    ' Leggi dati:
                    frmMain.MDBConnection.Open()
                    Dim SDA As New Data.SqlClient.SqlDataAdapter(frmMain.cmdReportMagazzinodetails)
                    Dim DtReport As New DataTable
                    SDA.Fill(DtReport)
                    myReport.SetDataSource(DtReport)
                    frmMain.MDBConnection.Close()
                ' The exception is caught below, so an unknown type shows the error dialog and the
                ' viewer gets no report.
                Case Else
                    Throw New Exception("TIPOLOGIA DI STAMPA NON RICONOSCIUTA!")
            End Select

            ' Reached only when a case succeeded, so myReport holds the report that case built and
            ' filled.
            CrystalReportViewer1.ReportSource = myReport ' report
            CrystalReportViewer1.RefreshReport()
        Catch ex As Exception
            ' Restores the ORDER BY here as well, because a failure between the rewrite and the
            ' restore would otherwise leave the sorted text on the shared command.
            If TipoDocumento = "LSOR" Then
                frmMain.cmdReportOrdine.CommandText = frmMain.cmdReportOrdine.CommandText.Replace("ORDER BY Articolo.Peso DESC, Articolo.CodiceGestionale", "ORDER BY Articolo.CodiceGestionale")
            End If
            If Not ConnGiaAperta AndAlso frmMain.MDBConnection.State <> ConnectionState.Closed Then
                frmMain.MDBConnection.Close()
            End If
            ' The user sees a dialog and the form stays open with no report, so no exception
            ' escapes Load.
            MsgBox("Errore nella generazione della stampa. E' consigliabile riprovare l'operazione o verificare i log di stampa." & vbNewLine & ex.Message, MsgBoxStyle.Exclamation, "Errore")
            frmMain.logger.Error("Errore nella generazione della stamp" & vbNewLine & ex.Message, ex)
        End Try

    End Sub
    ''' <summary>
    ''' Returns True when cmdLeggiDDTAttrezzatureDocumento gives a non-DBNull scalar for the code.
    ''' If the query returns no rows, ExecuteScalar gives Nothing, and Nothing IsNot DBNull.Value is
    ''' True, so that case also returns True. The connection is opened only when it is not already
    ''' Open and is closed in Finally only in that case, so a query error still puts the connection
    ''' back as it was.
    ''' </summary>
    Private Function DDTAttrezzature(ByVal Codice As Long) As Boolean
        Dim Rit As Boolean = False
        Dim VarScalare As Object
        Dim ChiudiCon As Boolean = False
        If frmMain.MDBConnection.State = ConnectionState.Open Then
            ChiudiCon = False
        Else
            frmMain.MDBConnection.Open()
            ChiudiCon = True
        End If
        '**************************************
        ' Se il documento ha dei parametri per la gestione delle Attrezzature
        '**************************************
        Try
            frmMain.cmdLeggiDDTAttrezzatureDocumento.Parameters("@Codice").Value = Codice
            VarScalare = frmMain.cmdLeggiDDTAttrezzatureDocumento.ExecuteScalar
            If VarScalare IsNot DBNull.Value Then
                Rit = True
            End If
            '**************************************
        Finally
            If ChiudiCon = True Then
                frmMain.MDBConnection.Close()
            End If
        End Try
        Return Rit
    End Function
    Private Sub Bolla1_InitReport(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub ListaPrelievoOrdine1_InitReport(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub Clienti1_InitReport(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub
End Class
