' Runs the main form's startup sequence. An update component is asked first: if it returns True
' the form is closed. Otherwise logging is configured from a file, the splash dialog is shown,
' five connections get the stored connection string and creaCommand builds the commands. Both
' branches then go on to select toolbar groups by installation type and to set user mode from the
' keys held at launch. ControllaFileReport is called last.
Imports System.Data.SqlClient
Imports log4net

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    Public Shared ReadOnly logger As ILog = LogManager.GetLogger(GetType(frmMain))

    Private Sub frmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' DEBUG is fixed at False, so every MsgBox checkpoint and debug log below is skipped. idx
        ' numbers the checkpoints, so the first would show "Passaggio 1".
        Dim DEBUG As Boolean = False
        Dim idx As Integer = 1

        If DEBUG Then
            MsgBox("Passaggio " & idx.ToString)
        End If
        idx += 1


        Dim MyAutoUpdate As AutoUpdate.AutoUpdate = New AutoUpdate.AutoUpdate

        If DEBUG Then
            MsgBox("Passaggio " & idx.ToString)
        End If
        idx += 1

        Dim autoup As Boolean
        With MyAutoUpdate
            ' The Boolean result picks the branch below. True closes the form, and False continues
            ' with normal startup.
            autoup = .AutoUpdate("", RemotePath, RemoteIPPing, "", "", Nothing)
        End With

        If autoup = True Then

            If DEBUG Then
                MsgBox("Passaggio " & idx.ToString)
            End If
            idx += 1

            Me.Close()
        Else     'Dopo aver controllato gl aggiornamenti

            ' Logging is configured only when no update was reported, from log4net.config resolved
            ' against the working directory.
            log4net.Config.XmlConfigurator.Configure(New System.IO.FileInfo("log4net.config"))

            If DEBUG Then
                MsgBox("Passaggio " & idx.ToString)
            End If
            idx += 1


            SplashScreen.ShowDialog()


            If DEBUG Then
                MsgBox("Passaggio " & idx.ToString)
            End If
            idx += 1


            ' All five connections take the same settings string, and creaCommand is called only
            ' after they are set.
            MDBConnection.ConnectionString = My.Settings.DBSTRConnection
            MDBConnectionCalcolaPrezo.ConnectionString = My.Settings.DBSTRConnection
            MDBConnectionProgressivo.ConnectionString = My.Settings.DBSTRConnection
            MDBConnectionInsMovDoc.ConnectionString = My.Settings.DBSTRConnection
            MDBConnectionAssociaOrdine.ConnectionString = My.Settings.DBSTRConnection

            If DEBUG Then
                logger.Debug("Connessioni attivate.")
            End If
            creaCommand()

            If DEBUG Then
                logger.Debug("Command creati.")
            End If

            If DEBUG Then
                logger.Debug("Applicazione avviata.")
            End If

        End If

        If DEBUG Then
            MsgBox("Passaggio " & idx.ToString)
        End If
        idx += 1

        ' Group 1 is selected for every installation type, but tablet installs then select the
        ' "Lotti" group instead.
        ButtonBar1.Groups(1).Selected = True

        System.Windows.Forms.Application.DoEvents()

        Try
            ' If reading the Postazione setting throws, the PC installation type is used.
            CFG_strTipoInstallazione = My.Settings.Postazione
        Catch ex As Exception
            CFG_strTipoInstallazione = frmMain.TIPOINSTALLAZIONE_PC
        End Try

        If DEBUG Then
            MsgBox("Passaggio " & idx.ToString)
        End If
        idx += 1

        If CFG_strTipoInstallazione = frmMain.TIPOINSTALLAZIONE_PC Then

        End If

        If CFG_strTipoInstallazione = frmMain.TIPOINSTALLAZIONE_TABLET Then

            ButtonBar1.Groups("Lotti").Selected = True

            ButtonBar1.Groups("Anagrafiche").Visible = True
            ButtonBar1.Groups("Documenti").Visible = True
        End If


        ' Ctrl+Shift held at launch turns user mode off and leaves item 3 visible. Otherwise,
        ' non-tablet installs hide that item and turn user mode on, while tablet installs leave
        ' AVVIO_MODALITA_UTENTE unchanged.
        If My.Computer.Keyboard.CtrlKeyDown And My.Computer.Keyboard.ShiftKeyDown Then
            AVVIO_MODALITA_UTENTE = False
        ElseIf CFG_strTipoInstallazione <> frmMain.TIPOINSTALLAZIONE_TABLET Then
            ButtonBar1.Groups(1).Items(3).Visible = False
            AVVIO_MODALITA_UTENTE = True
        End If

        ControllaFileReport()

    End Sub


End Class
