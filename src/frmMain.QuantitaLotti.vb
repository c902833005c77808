' Keeps lot quantities consistent and tidies report files for the main form.
' ControlloModificaQuantita applies a quantity change to a lot and rescales the amount that each
' transformation draws from its parent lots. When a parent's remaining stock no longer covers the
' new draw, it calls itself on that parent, so one change can ripple up the lot chain over the
' shared MDBConnection. ControllaFileReport moves the .rpt files from the program folder into its
' Reports subfolder and keeps a timestamped copy of any file it replaces.
Imports System.Data.SqlClient
Imports System.IO

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    Public RemotePath As String = "http://updates.example/UpdatesFolder/Zalsarex"
    Public RemoteIPPing As String = "http://ping.example"

    Public MDBConnection As New SqlConnection
    Public MDBConnectionCalcolaPrezo As New SqlConnection
    Public MDBConnectionProgressivo As New SqlConnection
    Public MDBConnectionInsMovDoc As New SqlConnection
    Public MDBConnectionAssociaOrdine As New SqlConnection

    Public Sub New()
        InitializeComponent()
        blnTestErrato = False
    End Sub

    Public Enum TipoRicette As Integer
        Produzione = 1
        Confezionamento = 2

    End Enum

    ''' <summary>
    ''' No explicit values are given, so INPREPARAZIONE is 0 and COMPLETATO is 1.
    ''' </summary>
    Public Enum StatoLotto As Integer
        INPREPARAZIONE
        COMPLETATO
    End Enum

    Public Enum TipoArticoli As Integer
        MateriePrime = 1
        Semilavorati = 2
        ProdottiFiniti = 3
        Imballi = 4
    End Enum
    ''' <summary>
    ''' aggiorna la quantita prodotta su tutti i lotti antecedenti se coinvolti
    ''' </summary>
    ''' <param name="nuovaQta"></param>
    ''' <param name="vecchiaQta"></param>
    ''' <param name="IdLotto"></param>
    ''' <remarks></remarks>
    Public Sub ControlloModificaQuantita(ByVal nuovaQta As Decimal, ByVal vecchiaQta As Decimal, ByVal idLotto As Integer, ByVal blnAggiornaAttuale As Boolean, Optional ByVal dtaModifica As Nullable(Of DateTime) = Nothing)
        Dim conAlreadyOpen As Boolean
        ' One timestamp is fixed here and passed to every recursive call, so all transformation
        ' rows changed by one edit share the same DataMod.
        If Not dtaModifica.HasValue Then
            dtaModifica = Now
        End If

        ' Equal quantities do nothing, and the connection is not even opened.
        If nuovaQta <> vecchiaQta Then
            Try
                ' Remembers whether the connection was already open, so that only the call that
                ' opened it closes it; recursive calls find it open and leave it alone.
                If MDBConnection.State = ConnectionState.Open Then
                    conAlreadyOpen = True
                Else
                    MDBConnection.Open()
                    conAlreadyOpen = False
                End If
                'IMPOSTO LA QUANTITA MODIFICATA NEL LOTTO
                If blnAggiornaAttuale Then
                    cmdAggiornaQtaRealelotto.Parameters("@Differenza").Value = (nuovaQta - vecchiaQta)
                    cmdAggiornaQtaRealelotto.Parameters("@IDLotto").Value = idLotto
                    cmdAggiornaQtaRealelotto.ExecuteNonQuery()
                Else
                    ' When the caller skips the update of this lot, the flag is switched on so
                    ' that the parent lots reached by recursion do get their quantity updated.
                    blnAggiornaAttuale = True
                End If

                'vado a prendermi tutti i lotti padre se c'è il lotto figlio che determina il lotto
                Dim cmd As New SqlCommand("select Lotto_Lotto.ID as IDTrasf, Lotto_Lotto.IDLottoIN as LottoOrigine, Lotto_Lotto.Qta as QtaUsata, LottoPadre.Qta as  QtaLottoPadre, [vwGiacenzaLotti].QtaRimanente as QtaRimastaPadre from Lotto " &
                                          " left join Lotto_Lotto on lotto.ID=Lotto_Lotto.IDLottoOut " &
                                          " left Join [Lotto] as LottoPadre on Lotto_Lotto.IDLottoIN=LottoPadre.ID " &
                                          " left join [vwGiacenzaLotti] ON [vwGiacenzaLotti].idLotto=lottoPadre.ID " &
                                          " where Lotto.ID=@IDLotto and Lotto.TipoLavorazione>2", MDBConnection)
                ' The query returns one row per transformation feeding this lot, and only for lots
                ' with TipoLavorazione above 2. The left joins still give a row with a null
                ' QtaUsata when no transformation exists, and the loop skips that row.
                cmd.Parameters.Add(New SqlParameter("@IDLotto", SqlDbType.Int))
                cmd.Parameters("@IDLotto").Value = idLotto

                Dim dtr As SqlDataReader = Nothing
                dtr = cmd.ExecuteReader
                If dtr IsNot Nothing Then
                    While dtr.Read
                        Dim dequantitaPadreManca As Decimal
                        Dim decNuovaQTAUsata As Decimal
                        Dim decQtaRimastaPadre As Decimal
                        Dim decQtaUsata As Decimal

                        Dim objValue = dtr("QtaRimastaPadre")
                        If objValue IsNot DBNull.Value Then
                            decQtaRimastaPadre = dtr("QtaRimastaPadre")
                        Else
                            ' Nothing for a Decimal is 0, so a parent with no stock row counts as
                            ' empty, and any positive new draw sends the recursion into it.
                            decQtaRimastaPadre = Nothing
                        End If

                        objValue = dtr("QtaUsata")
                        If objValue IsNot DBNull.Value Then
                            decQtaUsata = dtr("QtaUsata")
                            dequantitaPadreManca = dtr("QtaLottoPadre")

                            ' With an old quantity of zero there is no ratio to scale by, so the
                            ' whole new quantity is used.
                            If vecchiaQta = 0 Then
                                decNuovaQTAUsata = Math.Round(nuovaQta, 3)
                            Else
                                ' The draw changes in proportion to the lot: a QtaUsata of 20 on
                                ' an old lot of 100 raised to 150 gives 20/100 × 50 = 10, rounded
                                ' to three decimals.
                                decNuovaQTAUsata = Math.Round((decQtaUsata / vecchiaQta) * (nuovaQta - vecchiaQta), 3)
                            End If


                            cmdModificaQtaATrasformazione.Parameters("@Qta").Value = decNuovaQTAUsata
                            cmdModificaQtaATrasformazione.Parameters("@IDTrasformazione").Value = dtr("IDTrasf")
                            cmdModificaQtaATrasformazione.Parameters("@UserMod").Value = Environment.UserName
                            cmdModificaQtaATrasformazione.Parameters("@DataMod").Value = dtaModifica
                            cmdModificaQtaATrasformazione.ExecuteNonQuery()


                            ' Example: if the parent has 4 left of its 50 and the new draw is 10,
                            ' the parent is recursed with new 56 and old 50, which raises it by
                            ' the 6 that are missing.
                            If decNuovaQTAUsata > decQtaRimastaPadre Then
                                'se la nuova qta rimasta nel padre è minore della quantita usata allora devo andare a modificare anche quel lotto.
                                ControlloModificaQuantita((decNuovaQTAUsata - decQtaRimastaPadre + dequantitaPadreManca), dequantitaPadreManca, dtr("LottoOrigine"), blnAggiornaAttuale, dtaModifica)
                            End If
                        End If
                    End While
                    dtr.Close()
                End If


            Catch ex As Exception
                ' The error is logged, then rethrown wrapped so callers see the failure; nested
                ' failures are logged and wrapped again at each level of recursion.
                logger.Error("Errore nell'impostazione della quantità in automatico dei lotti padre", ex)
                Throw New Exception("Errore nell'impostazione della quantità in automatico dei lotti padre", ex)
            Finally

                ' Errors while closing are swallowed so they don't hide the original exception.
                If Not conAlreadyOpen Then
                    Try
                        MDBConnection.Close()
                    Catch ex As Exception

                    End Try
                End If

            End Try
        End If


    End Sub


    Private m_ChildFormNumber As Integer = 0

    ''' <summary>
    ''' 
    ''' PROCEDURA CHE INSERISCE TUTTI I FILE REPORT DAL DIRECTORY PROGRAMMA AL DIRECT REPO SUBDIRECTORY
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub ControllaFileReport()
        Dim RptSourcePath As String
        Dim rptDestPath As String

        Dim FileNameExt As String

        ' Any failure stops the loop, so the files after the failing one stay in the program
        ' folder; the error is only logged.
        Try
            'ISERISCO TUTTI I FILE RPT PRESENTE NELLA DIRECTORY FILE
            For Each RptSourcePath In Directory.GetFiles(My.Settings.PathProgramma, "*.rpt").ToList
                'TOLGO IL PATH AL FILENAME E METTO NELLA VARIABILE DI COMPARAZIONE
                FileNameExt = System.IO.Path.GetFileName(RptSourcePath)
                'PRENDO IL FOLDER COMPLETO
                RptSourcePath = My.Computer.FileSystem.CombinePath(My.Settings.PathProgramma, FileNameExt)
                'E LO INSERISCO nella variabile destinazione 
                rptDestPath = My.Computer.FileSystem.CombinePath(My.Settings.PathProgramma, "Reports\" & FileNameExt)
                If File.Exists(rptDestPath) Then
                    ' The existing report is renamed with a yyyy-MM-dd_HHmmss suffix, so the older
                    ' copy is kept before the new one takes its name.
                    System.IO.File.Move(rptDestPath, rptDestPath & "." & Now.ToString("yyyy-MM-dd_HHmmss"))
                    File.Delete(rptDestPath)
                End If
                ' Moving rather than copying leaves no .rpt in the program folder, so the next run
                ' finds only files added since.
                System.IO.File.Move(RptSourcePath, rptDestPath)
            Next
        Catch ex As Exception
            logger.Error("Errore nello spostamento dei reports", ex)
        End Try

    End Sub
End Class
