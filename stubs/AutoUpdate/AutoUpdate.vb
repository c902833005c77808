' Stand-in for the AutoUpdate library that frmMain calls at start to look for a newer version of
' the program. It asks RemoteIPPing first (HTTP, short timeout); when that answers, it reads
' RemotePath/version.txt, whose first line is a version (e.g. 1.2.0.0), and answers True only when
' that version is newer than the program's, so the caller closes. Otherwise (no answer, no file,
' not newer) it answers False and the start goes on. It downloads and installs nothing.
' The program's settings file points the update server at this machine: its appSettings key
' AutoUpdate.Server (e.g. http://127.0.0.1:8766) takes the place of the host of both addresses.

Namespace AutoUpdate

    Public Class AutoUpdate

        ' Timeout of each HTTP request, in milliseconds.
        Private Const Timeout As Integer = 3000

        ''' <param name="LocalPath">The program file to compare; empty for the running program.</param>
        ''' <param name="RemotePath">Base URL holding version.txt.</param>
        ''' <param name="RemoteIPPing">URL (or host) that must answer before RemotePath is asked; empty to skip.</param>
        ''' <param name="UserName">User for the HTTP requests; empty for none.</param>
        ''' <param name="Password">Password for the HTTP requests.</param>
        ''' <param name="Proxy">Proxy for the HTTP requests; Nothing for the default.</param>
        Public Function AutoUpdate(ByVal LocalPath As String, ByVal RemotePath As String, ByVal RemoteIPPing As String,
                                   ByVal UserName As String, ByVal Password As String,
                                   ByVal Proxy As System.Net.IWebProxy) As Boolean
            Try
                If Not String.IsNullOrEmpty(RemoteIPPing) Then
                    Dim indirizzo As String = If(RemoteIPPing.Contains("://"), RemoteIPPing, "http://" & RemoteIPPing)
                    Leggi(indirizzo, UserName, Password, Proxy)
                End If
                If String.IsNullOrEmpty(RemotePath) Then Return False
                Dim testo As String = Leggi(RemotePath.TrimEnd("/"c) & "/version.txt", UserName, Password, Proxy)
                Dim righe() As String = testo.Split({vbCr, vbLf}, StringSplitOptions.RemoveEmptyEntries)
                If righe.Length = 0 Then Return False
                Dim remota As New Version(righe(0).Trim())
                Dim locale As Version
                If String.IsNullOrEmpty(LocalPath) Then
                    locale = Reflection.Assembly.GetEntryAssembly().GetName().Version
                Else
                    locale = Reflection.AssemblyName.GetAssemblyName(LocalPath).Version
                End If
                Return remota > locale
            Catch ex As Exception
                ' No answer, no version file or an unreadable version: no update.
                Return False
            End Try
        End Function

        Private Function Leggi(ByVal indirizzo As String, ByVal utente As String, ByVal password As String,
                               ByVal proxy As System.Net.IWebProxy) As String
            Dim server As String = System.Configuration.ConfigurationManager.AppSettings("AutoUpdate.Server")
            If Not String.IsNullOrEmpty(server) Then indirizzo = server.TrimEnd("/"c) & New Uri(indirizzo).PathAndQuery
            Dim richiesta = DirectCast(System.Net.WebRequest.Create(indirizzo), System.Net.HttpWebRequest)
            richiesta.Timeout = Timeout
            richiesta.ReadWriteTimeout = Timeout
            If proxy IsNot Nothing Then richiesta.Proxy = proxy
            If Not String.IsNullOrEmpty(utente) Then richiesta.Credentials = New System.Net.NetworkCredential(utente, password)
            Using risposta = richiesta.GetResponse(), lettore As New IO.StreamReader(risposta.GetResponseStream())
                Return lettore.ReadToEnd()
            End Using
        End Function
    End Class

End Namespace
