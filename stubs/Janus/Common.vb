' Stands in for the Janus common library (Janus.Windows.Common): the visual style manager, its
' color schemes and the super tip component. They keep what the designers set; the stand-in
' controls draw with the Windows Forms look, so no scheme is applied.
Imports System.ComponentModel

Namespace Janus.Windows.Common

    Public Class JanusColorScheme
        Public Property Name As String = ""
        Public Property HighlightTextColor As Color = SystemColors.HighlightText
        Public Property OfficeCustomColor As Color = Color.Empty
    End Class

    Public Class JanusColorSchemeCollection
        Inherits System.Collections.ObjectModel.Collection(Of JanusColorScheme)
    End Class

    Public Class VisualStyleManager
        Inherits Component

        Public Sub New()
        End Sub

        Public Sub New(container As IContainer)
            If container IsNot Nothing Then container.Add(Me)
        End Sub

        Public ReadOnly Property ColorSchemes As New JanusColorSchemeCollection()
        Public Property DefaultColorScheme As String = ""
    End Class

    Public Class JanusSuperTip
        Inherits Component

        Public Sub New()
        End Sub

        Public Sub New(container As IContainer)
            If container IsNot Nothing Then container.Add(Me)
        End Sub

        Public Property AutoPopDelay As Integer = 5000
        Public Property ImageList As ImageList
    End Class

End Namespace
