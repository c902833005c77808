' Stands in for the Janus button bar (Janus.Windows.ButtonBar), the side bar of frmMain: a column
' of group headers; the selected group shows its visible items as buttons (image above text).
' Clicking an item makes it SelectedItem and raises ItemClick.
Imports System.ComponentModel

Namespace Janus.Windows.ButtonBar

    Public Enum Alignment
        Near
        Center
        Far
    End Enum

    Public Class ItemEventArgs
        Inherits EventArgs

        Public Sub New(item As ButtonBarItem)
            Me.Item = item
        End Sub

        Public ReadOnly Property Item As ButtonBarItem
    End Class

    Public Delegate Sub ItemEventHandler(sender As Object, e As ItemEventArgs)

    Public Class ButtonBarItem
        Private _visible As Boolean = True
        Friend Group As ButtonBarGroup

        Public Property Key As String = ""
        Public Property Text As String = ""
        Public Property Image As Image
        Public Property Icon As Icon
        ''' <summary>
        ''' ImageAlignment is only stored in this stub. Rebuild always puts the image above the
        ''' text, whatever value is set, unlike the Janus bar, which places the image by this
        ''' setting.
        ''' </summary>
        Public Property ImageAlignment As Alignment = Alignment.Center

        Public Property Visible As Boolean
            Get
                Return _visible
            End Get
            Set(value As Boolean)
                _visible = value
                Group?.Changed()
            End Set
        End Property
    End Class

    Public Class ButtonBarItemCollection
        Inherits System.Collections.ObjectModel.Collection(Of ButtonBarItem)
        Private ReadOnly _group As ButtonBarGroup

        Friend Sub New(group As ButtonBarGroup)
            _group = group
        End Sub

        Public Sub AddRange(items As ButtonBarItem())
            For Each it In items
                Add(it)
            Next
        End Sub

        Protected Overrides Sub InsertItem(index As Integer, item As ButtonBarItem)
            item.Group = _group
            MyBase.InsertItem(index, item)
            _group.Changed()
        End Sub
    End Class

    Public Class ButtonBarGroup
        Private _visible As Boolean = True
        Friend Bar As ButtonBar

        Public Sub New()
            Items = New ButtonBarItemCollection(Me)
        End Sub

        Public Property Key As String = ""
        Public Property Text As String = ""
        Public ReadOnly Property Items As ButtonBarItemCollection

        Public Property Visible As Boolean
            Get
                Return _visible
            End Get
            Set(value As Boolean)
                _visible = value
                Changed()
            End Set
        End Property

        ''' <summary>True for the group whose items show; setting it selects this group.</summary>
        Public Property Selected As Boolean
            Get
                Return Bar IsNot Nothing AndAlso Bar.SelectedGroup Is Me
            End Get
            Set(value As Boolean)
                If Bar Is Nothing Then Return
                If value Then
                    Bar.SelectedGroup = Me
                ElseIf Selected Then
                    Bar.SelectedGroup = Nothing
                End If
            End Set
        End Property

        Friend Sub Changed()
            Bar?.Rebuild()
        End Sub
    End Class

    Public Class ButtonBarGroupCollection
        Inherits System.Collections.ObjectModel.Collection(Of ButtonBarGroup)
        Private ReadOnly _bar As ButtonBar

        Friend Sub New(bar As ButtonBar)
            _bar = bar
        End Sub

        Default Public Overloads ReadOnly Property Item(key As String) As ButtonBarGroup
            Get
                For Each g In Me
                    If String.Equals(g.Key, key, StringComparison.OrdinalIgnoreCase) Then Return g
                Next
                Return Nothing
            End Get
        End Property

        Public Sub AddRange(groups As ButtonBarGroup())
            For Each g In groups
                Add(g)
            Next
        End Sub

        Protected Overrides Sub InsertItem(index As Integer, item As ButtonBarGroup)
            item.Bar = _bar
            MyBase.InsertItem(index, item)
            _bar.Rebuild()
        End Sub
    End Class

    Public Class ButtonBar
        Inherits Panel
        Implements ISupportInitialize

        Private Const HeaderHeight As Integer = 26
        Private _selectedGroup As ButtonBarGroup
        Private _initializing As Boolean
        Private ReadOnly _itemsPanel As New Panel() With {.AutoScroll = True, .BackColor = SystemColors.AppWorkspace}
        Private ReadOnly _headers As New List(Of Button)
        Private ReadOnly HeaderFont As New Font(SystemFonts.DefaultFont.FontFamily, 7.0F)

        Public Event ItemClick As ItemEventHandler

        Public Sub New()
            Groups = New ButtonBarGroupCollection(Me)
            BackColor = SystemColors.AppWorkspace
            Controls.Add(_itemsPanel)
        End Sub

        Public ReadOnly Property Groups As ButtonBarGroupCollection
        Public Property SelectedItem As ButtonBarItem

        Public Property SelectedGroup As ButtonBarGroup
            Get
                If _selectedGroup Is Nothing OrElse Not Groups.Contains(_selectedGroup) Then
                    For Each g In Groups
                        If g.Visible Then Return g
                    Next
                End If
                Return _selectedGroup
            End Get
            Set(value As ButtonBarGroup)
                _selectedGroup = value
                Rebuild()
            End Set
        End Property

        ''' <summary>Builds the header and item buttons from the groups again.</summary>
        Friend Sub Rebuild()
            If _initializing Then Return
            SuspendLayout()
            For Each b In _headers
                Controls.Remove(b)
                b.Dispose()
            Next
            _headers.Clear()
            Dim old = _itemsPanel.Controls.Cast(Of Control).ToList()
            _itemsPanel.Controls.Clear()
            old.ForEach(Sub(c) c.Dispose())
            Dim sel = SelectedGroup
            For Each g In Groups
                If Not g.Visible Then Continue For
                Dim grp = g
                Dim h As New Button() With {.Text = g.Text, .Tag = g, .FlatStyle = FlatStyle.Flat, .Font = HeaderFont,
                                            .BackColor = If(g Is sel, SystemColors.ActiveCaption, SystemColors.Control)}
                AddHandler h.Click, Sub() SelectedGroup = grp
                _headers.Add(h)
                Controls.Add(h)
            Next
            If sel IsNot Nothing Then
                For Each it In sel.Items
                    If Not it.Visible Then Continue For
                    Dim item = it
                    Dim img As Image = If(it.Image, it.Icon?.ToBitmap())
                    If img IsNot Nothing AndAlso (img.Width > 32 OrElse img.Height > 32) Then img = New Bitmap(img, 32, 32)
                    Dim b As New Button() With {.Text = it.Text, .Image = img, .Name = it.Key,
                                                .TextImageRelation = TextImageRelation.ImageAboveText,
                                                .FlatStyle = FlatStyle.Flat, .ForeColor = Color.White, .Font = HeaderFont,
                                                .BackColor = SystemColors.AppWorkspace}
                    b.FlatAppearance.BorderSize = 0
                    AddHandler b.Click, Sub() OnItemClick(item)
                    _itemsPanel.Controls.Add(b)
                Next
            End If
            ResumeLayout(True)
        End Sub

        Private Sub OnItemClick(item As ButtonBarItem)
            SelectedItem = item
            RaiseEvent ItemClick(Me, New ItemEventArgs(item))
        End Sub

        ' Headers down to the selected group at the top, its items below them, the other headers at
        ' the bottom.
        Protected Overrides Sub OnLayout(levent As LayoutEventArgs)
            MyBase.OnLayout(levent)
            Dim w = ClientSize.Width
            Dim sel = SelectedGroup
            Dim iSel = _headers.FindIndex(Function(h) h.Tag Is sel)
            Dim y = 0
            For i = 0 To _headers.Count - 1
                If i <= iSel Then
                    _headers(i).SetBounds(0, y, w, HeaderHeight)
                    y += HeaderHeight
                End If
            Next
            Dim below = _headers.Count - 1 - iSel
            Dim bottom = ClientSize.Height - below * HeaderHeight
            For i = iSel + 1 To _headers.Count - 1
                _headers(i).SetBounds(0, bottom + (i - iSel - 1) * HeaderHeight, w, HeaderHeight)
            Next
            _itemsPanel.SetBounds(0, y, w, Math.Max(0, bottom - y))
            Dim iw = _itemsPanel.ClientSize.Width
            Dim iy = 4
            For Each b As Control In _itemsPanel.Controls
                Dim th = TextRenderer.MeasureText(b.Text, b.Font, New Size(iw - 6, 0), TextFormatFlags.WordBreak).Height
                Dim bh = Math.Max(64, 44 + th)
                b.SetBounds(0, iy + _itemsPanel.AutoScrollPosition.Y, iw, bh)
                iy += bh + 4
            Next
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
            _initializing = True
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            _initializing = False
            Rebuild()
        End Sub
    End Class

End Namespace
