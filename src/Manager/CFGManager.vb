Imports System.Xml
Imports Zalsarex.fendalia.common

Namespace Manager
  ''' <summary>
  ''' Holds settings as shared fields. caricaImpostazioni fills them from
  ''' ConfigurationFiles\Generale.xml under the startup folder, and each persisted setter writes the
  ''' file first and then the field. Until caricaImpostazioni runs, the getters return Nothing or
  ''' False.
  ''' </summary>
  Public Class CFGManager

    Private Shared PathCartellaFileXML As String = Application.StartupPath
    ''' <summary>
    ''' TempiEsecuzione lives only in memory and is never written to the file.
    ''' </summary>
    Private Shared mTempiEsecuzione As Boolean

    Public Shared Property TempiEsecuzione() As Boolean
      Get
        Return mTempiEsecuzione
      End Get
      Set(ByVal value As Boolean)
        mTempiEsecuzione = value

      End Set
    End Property
    Private Shared mControllaOrdineErwin As Boolean
    Public Shared Property ControllaOrdineErwin() As Boolean
      Get
        Return mControllaOrdineErwin
      End Get
      Set(ByVal value As Boolean)
        ' Each setter reopens the file; SetSetting saves at once and adds the key if it is
        ' missing.
        Dim conffile As New XMLFileConfig(PathCartellaFileXML & "\ConfigurationFiles\Generale.xml")
        ' The Boolean is stored as its text, True or False.
        conffile.SetSetting("ControllaOrdineErwin", value)
        mControllaOrdineErwin = value
        conffile = Nothing
      End Set
    End Property

    Private Shared mConnectionStringErwin As String
    Public Shared Property ConnectionStringErwin() As String
      Get
        Return mConnectionStringErwin
      End Get
      Set(ByVal value As String)
        Dim conffile As New XMLFileConfig(PathCartellaFileXML & "\ConfigurationFiles\Generale.xml")
        conffile.SetSetting("ConnectionStringErwin", value)
        mConnectionStringErwin = value
        conffile = Nothing
      End Set
    End Property

    Private Shared mQueryControlloOrdine As String
    Public Shared Property QueryControlloOrdine() As String
      Get
        Return mQueryControlloOrdine
      End Get
      Set(ByVal value As String)
        Dim conffile As New XMLFileConfig(PathCartellaFileXML & "\ConfigurationFiles\Generale.xml")
        conffile.SetSetting("QueryControlloOrdine", value)
        mQueryControlloOrdine = value
        conffile = Nothing
      End Set
    End Property

    Public Shared Sub caricaImpostazioni()
      Dim conffile As New XMLFileConfig(PathCartellaFileXML & "\ConfigurationFiles\Generale.xml")
      ' The stored text is converted to Boolean on assignment; a missing key gives False.
      mControllaOrdineErwin = conffile.GetSettingDefault("ControllaOrdineErwin", "False")
      mConnectionStringErwin = conffile.GetSettingDefault("ConnectionStringErwin", "")
      ' This default query is used only when the file has no QueryControlloOrdine key.
      mQueryControlloOrdine = conffile.GetSettingDefault("QueryControlloOrdine", "SELECT COUNT(*) AS FROM <TAB> WHERE ID=@CHIAVEORDINE")
      conffile = Nothing

      Dim xmlDoc As New XmlDocument()
      xmlDoc.Load(PathCartellaFileXML & "\ConfigurationFiles\Generale.xml")

    End Sub

  End Class
End Namespace
