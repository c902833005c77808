' Stand-in for the Janus GridEX edit controls (Janus.Windows.GridEX.EditControls EditBox and
' NumericEditBox): text boxes; the numeric one holds a Decimal shown with DecimalDigits decimals.
Imports System.Globalization

Namespace Janus.Windows.GridEX.EditControls

    Public Class EditBox
        Inherits TextBox
    End Class

    Public Class NumericEditBox
        Inherits TextBox

        Private mDigits As Integer = 2

        Public Sub New()
            TextAlign = HorizontalAlignment.Right
        End Sub

        Public Property DecimalDigits As Integer
            Get
                Return mDigits
            End Get
            Set(value As Integer)
                mDigits = value
                Reformat()
            End Set
        End Property

        ''' <summary>The number in the box (Italian notation); 0 when it holds none.</summary>
        Public Property Value As Decimal
            Get
                Dim d As Decimal
                Return If(Decimal.TryParse(Text, NumberStyles.Number, CultureInfo.CurrentCulture, d), d, 0D)
            End Get
            Set(value As Decimal)
                Text = value.ToString("F" & mDigits, CultureInfo.CurrentCulture)
            End Set
        End Property

        Private Sub Reformat()
            Dim d As Decimal
            If Decimal.TryParse(Text, NumberStyles.Number, CultureInfo.CurrentCulture, d) Then Value = d
        End Sub

        Protected Overrides Sub OnLeave(e As EventArgs)
            Reformat()
            MyBase.OnLeave(e)
        End Sub
    End Class

End Namespace
