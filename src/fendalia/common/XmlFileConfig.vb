Imports System.Xml

Namespace fendalia.common
  ''' <summary>
  ''' Gestione per il caricamento e il salvataggio delle impostazioni su un file xml
  ''' </summary>
  Public Class XMLFileConfig

    ''' <summary>
    ''' Path the document was loaded from and is saved back to.
    ''' </summary>
    Private _StrFile As String
    Private _Doc As New XmlDocument()

    ''' <summary>
    ''' The file is loaded at construction, so a missing or malformed file fails here rather than on
    ''' the first read.
    ''' </summary>
    Public Sub New(ByVal StrFile As String)
      _StrFile = StrFile
      _Doc.Load(_StrFile)
    End Sub

    'gestione impostazioni generali
    Public Function GetSettingDefault(ByVal StrKey As String, ByVal StrDefault As String) As String
      ' Keys sit inside a quoted XPath literal, so a key must not contain an apostrophe; a missing
      ' key returns the default.
      Dim _xNode As XmlNode = _Doc.SelectSingleNode("configuration/appSettings/add[@key='" & StrKey & "']")
      If _xNode Is Nothing Then
        Return StrDefault
      End If
      ' Reads the value attribute, falling back to the default when its text is Nothing.
      Return ReadWithDefault(_xNode.Attributes("value").Value, StrDefault)
    End Function

    ''' <summary>
    ''' Updates an existing key in place and saves the file, or hands off to CreateSetting, which
    ''' saves on its own. Any error is rethrown with the key and value in the message.
    ''' </summary>
    Public Sub SetSetting(ByVal StrKey As String, ByVal StrValue As String)
      Try

        Dim _xNode As XmlNode = _Doc.SelectSingleNode("configuration/appSettings/add[@key='" & StrKey & "']")
        If _xNode Is Nothing Then
          Call CreateSetting(StrKey, StrValue)
        Else
          _xNode.Attributes("value").Value = StrValue
          _Doc.Save(_StrFile)
        End If

      Catch ex As Exception
        Throw New Exception("Errore nell'impostazione della proprietà " & StrKey & " con valore " & StrValue, ex)

      End Try
    End Sub

    ''' <summary>
    ''' Does nothing if the key exists. Otherwise it adds an add element with key and value
    ''' attributes under configuration/appSettings, creating appSettings when absent, and saves. The
    ''' document root must be configuration.
    ''' </summary>
    Public Sub CreateSetting(ByVal StrKey As String, ByVal StrValue As String)
      Dim _xNode As XmlNode = _Doc.SelectSingleNode("configuration/appSettings/add[@key='" & StrKey & "']")
      If _xNode Is Nothing Then

        _xNode = _Doc.SelectSingleNode("configuration/appSettings")
        If _xNode Is Nothing Then
          _xNode = _Doc.SelectSingleNode("configuration").AppendChild(_Doc.CreateElement("appSettings"))
        End If

        Dim _xNodeNew As XmlNode = _Doc.CreateNode(XmlNodeType.Element, "add", "")
        Dim _xAttrKey As XmlAttribute = _Doc.CreateAttribute("key")
        _xAttrKey.Value = StrKey
        Dim _xAttrValue As XmlAttribute = _Doc.CreateAttribute("value")
        _xAttrValue.Value = StrValue

        _xNodeNew.Attributes.Append(_xAttrKey)
        _xNodeNew.Attributes.Append(_xAttrValue)

        _xNode.AppendChild(_xNodeNew)

        _Doc.Save(_StrFile)
      End If
    End Sub

    Private Function ReadWithDefault(ByVal StrValue As String, ByVal StrDefault As String) As String
      ' IIf returns Object, which is converted back to String on return.
      Return IIf(StrValue Is Nothing, StrDefault, StrValue)
    End Function

    'gestione impostazioni utente
    Public Function GetNodeDefault(ByVal StrNode As String, _
                                   ByVal StrKey As String, _
                                   ByVal StrDefault As String) As String

      ' Same lookup as GetSettingDefault, but in the section named by StrNode instead of
      ' appSettings.
      Dim _xNode As XmlNode = _Doc.SelectSingleNode("configuration/" & StrNode & "/add[@key='" & StrKey & "']")
      If _xNode Is Nothing Then
        Return StrDefault
      End If
      Return ReadWithDefault(_xNode.Attributes("value").Value, StrDefault)
    End Function

    'gestione impostazioni utente
    Public Sub SetNodeValue(ByVal StrNode As String, _
                            ByVal StrKey As String, _
                            ByVal StrValue As String)
      ' Creates the section and the add element when missing, then sets the value and saves, so
      ' one call both inserts and updates.
      Dim _xNode As XmlNode = _Doc.SelectSingleNode("configuration/" & StrNode & "/add[@key='" & StrKey & "']")
      If _xNode Is Nothing Then
        Dim _xSection As XmlNode = _Doc.SelectSingleNode("configuration/" & StrNode)
        If _xSection Is Nothing Then
          _xSection = _Doc.SelectSingleNode("configuration").AppendChild(_Doc.CreateElement(StrNode))
        End If
        Dim _xNew As XmlElement = _Doc.CreateElement("add")
        _xNew.SetAttribute("key", StrKey)
        _xNew.SetAttribute("value", StrValue)
        _xNode = _xSection.AppendChild(_xNew)
      End If
      _xNode.Attributes("value").Value = StrValue
      _Doc.Save(_StrFile)
    End Sub

  End Class
End Namespace
