' Stands in for the Janus command bars (Janus.Windows.UI.CommandBars): UICommandManager and the
' four UIRebar strips. The program's designers set them up without any command, so the strips
' stay empty panels docked at the form's edges and the manager keeps what is set.
Imports System.ComponentModel
Imports Janus.Windows.Common

Namespace Janus.Windows.UI.CommandBars

    Public Class UIContextMenu
        Public Property Key As String = ""
    End Class

    Public Class UICommandManager
        Inherits Component
        Implements ISupportInitialize

        Public Sub New()
        End Sub

        Public Sub New(container As IContainer)
            If container IsNot Nothing Then container.Add(Me)
        End Sub

        Public Property ContainerControl As Control
        Public Property Id As Guid
        Public Property VisualStyleManager As VisualStyleManager
        Public Property TopRebar As UIRebar
        Public Property BottomRebar As UIRebar
        Public Property LeftRebar As UIRebar
        Public Property RightRebar As UIRebar
        Public ReadOnly Property EditContextMenu As New UIContextMenu()

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class UIRebar
        Inherits Panel
        Implements ISupportInitialize

        Public Property CommandManager As UICommandManager

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

End Namespace
