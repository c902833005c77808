''' <summary>
''' Pairs a display text with a separate value string. ToString returns the display text, so a list
''' control that shows items through ToString shows Display while Value carries the code.
''' </summary>
Public Class cmbValue

#Region "PROPERTIES"

  Private sDisplay As String
  Public Property Display As String
    Get
      Return sDisplay
    End Get
    Set(ByVal value As String)
      sDisplay = value
    End Set
  End Property

  Private sValue As String
  Public Property Value As String
    Get
      Return sValue
    End Get
    Set(ByVal value As String)
      sValue = value
    End Set
  End Property

#End Region

#Region "CONSTRUCTOR"

  Public Sub New(ByVal sDisplay As String, ByVal sValue As String)
    Me.Display = sDisplay
    Me.Value = sValue
  End Sub

#End Region

  Public Overrides Function ToString() As String
    Return Display
  End Function

End Class
