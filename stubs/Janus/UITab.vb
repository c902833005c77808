' Stands in for the Janus tab control (Janus.Windows.UI.Tab): UITab and UITabPage on TabControl
' and TabPage, with SelectedTabChanged raising TabEventArgs.
Imports System.ComponentModel
Imports Janus.Windows.Common

Namespace Janus.Windows.UI.Tab

    Public Enum TabStripAlignment
        Top
        Bottom
        Left
        Right
    End Enum

    Public Enum TextOrientation
        Horizontal
        Rotate90
        Rotate270
    End Enum

    Public Class TabEventArgs
        Inherits EventArgs

        Public Sub New(page As UITabPage)
            Me.Page = page
        End Sub

        Public ReadOnly Property Page As UITabPage
    End Class

    Public Delegate Sub TabEventHandler(sender As Object, e As TabEventArgs)

    ''' <summary>A page's look: only its back color is used.</summary>
    Public Class PanelFormatStyle
        Private ReadOnly _page As Control

        Friend Sub New(page As Control)
            _page = page
        End Sub

        Public Property BackColor As Color
            Get
                Return _page.BackColor
            End Get
            Set(value As Color)
                _page.BackColor = value
            End Set
        End Property
    End Class

    Public Class UITabPage
        Inherits TabPage

        Public Sub New()
            PanelFormatStyle = New PanelFormatStyle(Me)
            UseVisualStyleBackColor = False
        End Sub

        Public ReadOnly Property PanelFormatStyle As PanelFormatStyle
    End Class

    Public Class UITab
        Inherits TabControl
        Implements ISupportInitialize

        Private _strip As TabStripAlignment = TabStripAlignment.Top

        Public Event SelectedTabChanged As TabEventHandler

        Public Property VisualStyleManager As VisualStyleManager
        Public Property FirstTabOffset As Integer
        Public Property TextOrientation As TextOrientation

        Public Property TabStripAlignment As TabStripAlignment
            Get
                Return _strip
            End Get
            Set(value As TabStripAlignment)
                _strip = value
                Alignment = CType([Enum].Parse(GetType(TabAlignment), value.ToString()), TabAlignment)
            End Set
        End Property

        Protected Overrides Sub OnSelectedIndexChanged(e As EventArgs)
            MyBase.OnSelectedIndexChanged(e)
            RaiseEvent SelectedTabChanged(Me, New TabEventArgs(TryCast(SelectedTab, UITabPage)))
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

End Namespace
