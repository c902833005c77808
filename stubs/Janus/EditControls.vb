' Stands in for the Janus edit controls (Janus.Windows.EditControls): UIButton, UICheckBox,
' UIRadioButton, UIGroupBox, UIProgressBar and UIComboBox, each built on the Windows Forms control
' of the same kind. UIComboBox takes either a DataSource or UIComboBoxItem items (Text, Value),
' and SelectedValue works on both.
Imports System.ComponentModel
Imports Janus.Windows.Common

Namespace Janus.Windows.EditControls

    Public Enum TextAlignment
        Near
        Center
        Far
    End Enum

    Public Enum ComboStyle
        Combo
        DropDownList
    End Enum

    Friend Module Align
        Function ToContent(a As TextAlignment) As ContentAlignment
            Select Case a
                Case TextAlignment.Center : Return ContentAlignment.MiddleCenter
                Case TextAlignment.Far : Return ContentAlignment.MiddleRight
                Case Else : Return ContentAlignment.MiddleLeft
            End Select
        End Function
    End Module

    Public Class UIButton
        Inherits Button
        Public Property VisualStyleManager As VisualStyleManager
    End Class

    Public Class UICheckBox
        Inherits CheckBox
        Private _align As TextAlignment = TextAlignment.Near
        Public Property VisualStyleManager As VisualStyleManager

        Public Property TextAlignment As TextAlignment
            Get
                Return _align
            End Get
            Set(value As TextAlignment)
                _align = value
                TextAlign = ToContent(value)
            End Set
        End Property

        ' The second click of a double click raises DoubleClick (Mono's CheckBox does, on its
        ' WM_LBUTTONDBLCLK) and, as in Janus, neither clicks nor toggles the box again.
        Private _doppio As Boolean
        Protected Overrides Sub OnMouseUp(e As MouseEventArgs)
            _doppio = e.Clicks > 1
            MyBase.OnMouseUp(e)
            _doppio = False
        End Sub

        Protected Overrides Sub OnClick(e As EventArgs)
            If Not _doppio Then MyBase.OnClick(e)
        End Sub
    End Class

    Public Class UIRadioButton
        Inherits RadioButton
        Private _align As TextAlignment = TextAlignment.Near
        Public Property VisualStyleManager As VisualStyleManager

        Public Property TextAlignment As TextAlignment
            Get
                Return _align
            End Get
            Set(value As TextAlignment)
                _align = value
                TextAlign = ToContent(value)
            End Set
        End Property
    End Class

    Public Class UIGroupBox
        Inherits GroupBox
        Implements ISupportInitialize
        Public Property VisualStyleManager As VisualStyleManager
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class UIProgressBar
        Inherits ProgressBar
        Public Property VisualStyleManager As VisualStyleManager
    End Class

    ''' <summary>An item of a UIComboBox: shows Text, stands for Value.</summary>
    Public Class UIComboBoxItem
        Public Sub New()
        End Sub

        Public Sub New(text As String, value As Object)
            Me.Text = text
            Me.Value = value
        End Sub

        Public Property Text As String = ""
        Public Property Value As Object
        Public Property IsSeparator As Boolean
        Public ReadOnly Property FormatStyle As New ItemFormatStyle()

        Public Overrides Function ToString() As String
            Return Text
        End Function
    End Class

    Public Class ItemFormatStyle
        Public Property Alpha As Integer
    End Class

    Public Class UIComboBox
        Inherits ComboBox
        Private _quiet As Boolean

        Public Sub New()
            DropDownStyle = ComboBoxStyle.DropDown
        End Sub

        Public Property VisualStyleManager As VisualStyleManager

        Public Property ComboStyle As ComboStyle
            Get
                Return If(DropDownStyle = ComboBoxStyle.DropDownList, ComboStyle.DropDownList, ComboStyle.Combo)
            End Get
            Set(value As ComboStyle)
                DropDownStyle = If(value = ComboStyle.DropDownList, ComboBoxStyle.DropDownList, ComboBoxStyle.DropDown)
            End Set
        End Property

        ''' <summary>The value of an item: a UIComboBoxItem's Value, or the ValueMember field of a
        ''' bound item.</summary>
        Private Function ValueOf(item As Object) As Object
            If TypeOf item Is UIComboBoxItem Then Return DirectCast(item, UIComboBoxItem).Value
            If DataSource Is Nothing OrElse String.IsNullOrEmpty(ValueMember) Then Return item
            Return FilterItemOnProperty(item, ValueMember)
        End Function

        Private Shared Function SameValue(a As Object, b As Object) As Boolean
            If a Is Nothing OrElse b Is Nothing OrElse TypeOf a Is DBNull OrElse TypeOf b Is DBNull Then Return False
            If a.Equals(b) Then Return True
            If IsNumber(a) AndAlso IsNumber(b) Then Return Convert.ToDecimal(a) = Convert.ToDecimal(b)
            If TypeOf a Is String OrElse TypeOf b Is String Then Return String.Equals(a.ToString(), b.ToString())
            Return False
        End Function

        Private Shared Function IsNumber(o As Object) As Boolean
            Select Case Type.GetTypeCode(o.GetType())
                Case TypeCode.Byte, TypeCode.SByte, TypeCode.Int16, TypeCode.UInt16, TypeCode.Int32, TypeCode.UInt32,
                     TypeCode.Int64, TypeCode.UInt64, TypeCode.Single, TypeCode.Double, TypeCode.Decimal
                    Return True
            End Select
            Return False
        End Function

        ''' <summary>
        ''' Unlike ComboBox's own SelectedValue, which works only through a bound list and throws on
        ''' setting when ValueMember is empty, this one searches Items in every case and clears the
        ''' selection when nothing matches. Values also match across numeric types or by text, so 5
        ''' finds 5D or "5". It is declared Shadows, so code that holds the box as a ComboBox gets
        ''' the base property.
        ''' </summary>
        Public Shadows Property SelectedValue As Object
            Get
                If SelectedIndex < 0 OrElse SelectedIndex >= Items.Count Then Return Nothing
                Return ValueOf(Items(SelectedIndex))
            End Get
            Set(value As Object)
                For i = 0 To Items.Count - 1
                    If SameValue(ValueOf(Items(i)), value) Then
                        SelectedIndex = i
                        Return
                    End If
                Next
                SelectedIndex = -1
            End Set
        End Property

        ' Clearing the selection of a bound list moves the list's position to -1, which the list
        ' turns into its first row, and the box then selects that row. Moving to the first row
        ' beforehand (quietly) lets the clearing stick.
        Public Overrides Property SelectedIndex As Integer
            Get
                Return MyBase.SelectedIndex
            End Get
            Set(value As Integer)
                If value = -1 AndAlso DataManager IsNot Nothing AndAlso DataManager.Position > 0 Then
                    _quiet = True
                    Try
                        DataManager.Position = 0
                    Finally
                        _quiet = False
                    End Try
                End If
                MyBase.SelectedIndex = value
            End Set
        End Property

        Protected Overrides Sub OnSelectedIndexChanged(e As EventArgs)
            ' While _quiet, the move to row 0 raises neither SelectedIndexChanged nor
            ' SelectedValueChanged, as a plain ComboBox would, so handlers see only the final -1.
            If Not _quiet Then MyBase.OnSelectedIndexChanged(e)
        End Sub

        Protected Overrides Sub OnSelectedValueChanged(e As EventArgs)
            If Not _quiet Then MyBase.OnSelectedValueChanged(e)
        End Sub
    End Class

End Namespace
