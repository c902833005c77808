Imports System.Threading
Imports Zalsarex

''' <summary>
''' Runs the program as its start does (frmMain, the My.Forms default instances, the connections
''' and commands of frmMain's Load) on a UI thread of its own, and lets a test act on it there:
''' UI runs code on that thread and waits; Avvia starts code that opens a modal dialog and
''' returns at once; Attendi waits until a form or a message box is open.
''' </summary>
Public Module Programma
    Private uiThread As Thread
    Private pronto As New ManualResetEvent(False)

    ''' <summary>frmMain's default instance of the UI thread (My.Forms keeps one per thread).</summary>
    Public Main As frmMain

    ''' <summary>Starts the program once, with frmMain shown and loaded.</summary>
    Public Sub Parti()
        If uiThread IsNot Nothing Then Return
        LeggiImpostazioni()
        uiThread = New Thread(Sub()
                                  Main = Global.Zalsarex.My.MyProject.Forms.frmMain
                                  AddHandler Main.Shown, Sub() pronto.Set()
                                  Application.Run(Main)
                              End Sub)
        uiThread.SetApartmentState(ApartmentState.STA)
        uiThread.IsBackground = True
        uiThread.Start()
        If Not pronto.WaitOne(60000) Then Throw New TimeoutException("frmMain non si è aperto")
        ' Before xunit unloads the test domain the program's loop ends and closes its windows, so
        ' no window is still painting while the domain's threads are aborted.
        AddHandler AppDomain.CurrentDomain.DomainUnload, Sub()
                                                             Main.BeginInvoke(New Action(AddressOf Application.ExitThread))
                                                             uiThread.Join(10000)
                                                         End Sub
    End Sub

    ''' <summary>
    ''' Under xunit on Mono the settings provider finds no entry assembly and gives My.Settings its
    ''' defaults: hand it the program's settings file (src/app.config, this test's config) instead.
    ''' </summary>
    Private Sub LeggiImpostazioni()
        Dim impostazioni = Global.Zalsarex.My.MySettings.Default
        Dim sezione = CType(Configuration.ConfigurationManager.GetSection("applicationSettings/Zalsarex.My.MySettings"), Configuration.ClientSettingsSection)
        For Each s As Configuration.SettingElement In sezione.Settings
            impostazioni(s.Name) = s.Value.ValueXml.InnerText
        Next
        ' MARIADB_PORT, when set, is the port tests/run.sh started MariaDB on.
        Dim porta = Environment.GetEnvironmentVariable("MARIADB_PORT")
        If Not String.IsNullOrEmpty(porta) Then
            impostazioni("DBSTRConnection") = CStr(impostazioni("DBSTRConnection")).Replace("127.0.0.1,3307", "127.0.0.1," & porta)
        End If
        ' ORDINIWEB_PORT, when set, is the port tests/run.sh started the web-orders stand-in on.
        Dim portaWeb = Environment.GetEnvironmentVariable("ORDINIWEB_PORT")
        If Not String.IsNullOrEmpty(portaWeb) Then impostazioni("WSPath") = CStr(impostazioni("WSPath")).Replace("127.0.0.1:8765/", "127.0.0.1:" & portaWeb & "/")
    End Sub

    Public Function UI(Of T)(f As Func(Of T)) As T
        Parti()
        Return DirectCast(Main.Invoke(f), T)
    End Function

    Public Sub UI(a As Action)
        Parti()
        Main.Invoke(a)
    End Sub

    ''' <summary>Presses a button of frmMain's button bar as a user does: its group, then the item.</summary>
    Public Sub Premi(chiave As String)
        UI(Sub()
               Dim barra = Main.ButtonBar1
               barra.SelectedGroup = barra.Groups.Cast(Of Janus.Windows.ButtonBar.ButtonBarGroup)().First(
                   Function(g) g.Items.Cast(Of Janus.Windows.ButtonBar.ButtonBarItem)().Any(Function(i) i.Key = chiave))
               DirectCast(barra.Controls.Find(chiave, True).Single(), Button).PerformClick()
           End Sub)
    End Sub

    ''' <summary>Starts an action that opens a modal dialog; Finito tells when it has returned.</summary>
    Public Function Avvia(a As Action) As IAsyncResult
        Parti()
        Return Main.BeginInvoke(a)
    End Function

    Public Sub Finito(r As IAsyncResult)
        If Not r.AsyncWaitHandle.WaitOne(30000) Then Throw New TimeoutException("l'azione non è terminata")
        Main.EndInvoke(r)
    End Sub

    ''' <summary>
    ''' Waits for an open, visible form that fits, and returns it. A dialog is returned once its modal
    ''' loop has had time to start: under a window manager it is visible while it is still being
    ''' mapped, and a button pressed then would not close it.
    ''' </summary>
    Public Function Attendi(Of T As Form)(Optional cond As Func(Of T, Boolean) = Nothing) As T
        For i = 1 To 300
            Dim trovato = UI(Function() Application.OpenForms.OfType(Of T)().FirstOrDefault(
                Function(x) x.Visible AndAlso (cond Is Nothing OrElse cond(x))))
            If trovato IsNot Nothing AndAlso UI(Function() trovato.Modal) Then Thread.Sleep(500)
            If trovato IsNot Nothing Then Return trovato
            Thread.Sleep(100)
        Next
        Throw New TimeoutException("form non aperto: " & GetType(T).Name)
    End Function

    ''' <summary>The text of the open message box, if one is open.</summary>
    Public Function MessaggioAperto() As String
        Return UI(Function()
                      Dim f = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(x) x.GetType().Name = "MessageBoxForm" AndAlso x.Visible)
                      Return If(f Is Nothing, Nothing, CStr(f.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(f)))
                  End Function)
    End Function

    ''' <summary>Waits for a message box (Mono's MessageBoxForm), closes it with OK and returns its text.</summary>
    Public Function ChiudiMessaggio() As String
        Return Rispondi(DialogResult.OK)
    End Function

    ''' <summary>Waits for a message box, answers it with the button given (Yes, No, OK) and returns its text.</summary>
    Public Function Rispondi(risposta As DialogResult) As String
        For i = 1 To 300
            Dim testo = UI(Function()
                               For Each f As Form In Application.OpenForms
                                   If f.GetType().Name = "MessageBoxForm" AndAlso f.Visible Then
                                       Dim campo = f.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                                       Dim s = If(campo IsNot Nothing, CStr(campo.GetValue(f)), f.Text)
                                       f.DialogResult = risposta
                                       f.Close()
                                       Return s
                                   End If
                               Next
                               Return Nothing
                           End Function)
            If testo IsNot Nothing Then Return testo
            Thread.Sleep(100)
        Next
        Throw New TimeoutException("nessun messaggio")
    End Function

    ''' <summary>In the open file dialog (Mono's), types the file's path as its name and presses Open or Save.</summary>
    Public Sub ScegliFile(percorso As String)
        For i = 1 To 300
            Dim fatto = UI(Function()
                               Dim dialogo = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(x) x.GetType().Name = "DialogForm" AndAlso x.Visible)
                               If dialogo Is Nothing Then Return False
                               Const privato = Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance
                               Dim scelta = dialogo.GetType().GetField("owner", privato).GetValue(dialogo)
                               DirectCast(GetType(FileDialog).GetField("fileNameComboBox", privato).GetValue(scelta), ComboBox).Text = percorso
                               DirectCast(GetType(FileDialog).GetField("openSaveButton", privato).GetValue(scelta), Button).PerformClick()
                               Return True
                           End Function)
            If fatto Then Return
            Threading.Thread.Sleep(100)
        Next
        Throw New TimeoutException("nessuna finestra di scelta del file")
    End Sub

    ''' <summary>Makes the record whose column has this value current, as a click on it does.</summary>
    Public Sub Seleziona(g As Janus.Windows.GridEX.GridEX, colonna As String, valore As Object)
        UI(Sub()
               Dim righe = g.GetRows()
               For i = 0 To righe.Length - 1
                   If CStr(righe(i).Cells(colonna).Value) = CStr(valore) Then g.Row = i : Return
               Next
               Throw New InvalidOperationException("riga non trovata: " & CStr(valore))
           End Sub)
    End Sub

    ''' <summary>Runs a SQL text on the program's own connection and returns the first value.</summary>
    Public Function Valore(sql As String, ParamArray parametri() As Object) As Object
        Return UI(Function()
                      Using cmd = Main.MDBConnection.CreateCommand()
                          cmd.CommandText = sql
                          For i = 0 To parametri.Length - 1
                              Dim par = cmd.CreateParameter()
                              par.ParameterName = "@p" & i
                              par.Value = parametri(i)
                              cmd.Parameters.Add(par)
                          Next
                          Dim aperta = Main.MDBConnection.State = ConnectionState.Open
                          If Not aperta Then Main.MDBConnection.Open()
                          Try
                              Return cmd.ExecuteScalar()
                          Finally
                              If Not aperta Then Main.MDBConnection.Close()
                          End Try
                      End Using
                  End Function)
    End Function
End Module
