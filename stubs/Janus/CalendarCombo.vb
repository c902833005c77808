' Stands in for the Janus CalendarCombo (Janus.Windows.CalendarCombo), a date box with a drop-down
' calendar, built on DateTimePicker. IsNullDate shows an empty box until a date is set or picked.
Imports Janus.Windows.Common

Namespace Janus.Windows.CalendarCombo

    Public Enum VisualStyle
        Standard
        Office2003
        Office2007
    End Enum

    Public Enum DateFormat
        [Short]
        [Long]
        Day
        Custom
    End Enum

    ''' <summary>The drop-down calendar's settings, as the designer sets them.</summary>
    Public Class DropDownCalendarSettings
        Public Property VisualStyle As VisualStyle
        Public Property Visible As Boolean = True
    End Class

    Public Class CalendarCombo
        Inherits DateTimePicker

        Private _isNull As Boolean
        Private _dateFormat As DateFormat = DateFormat.Short
        Private _customFormat As String = ""

        Public Sub New()
            ApplyFormat()
        End Sub

        Public ReadOnly Property DropDownCalendar As New DropDownCalendarSettings()
        ''' <summary>
        ''' In this stub, VisualStyle, VisualStyleManager, TodayButtonText and ShowNullButton are
        ''' only stored. The drop-down is the plain DateTimePicker calendar, with no today button,
        ''' no null button and no Janus visual style, unlike the Janus control, which draws them
        ''' from these settings.
        ''' </summary>
        Public Property VisualStyle As VisualStyle
        Public Property VisualStyleManager As VisualStyleManager
        Public Property TodayButtonText As String = ""
        Public Property ShowNullButton As Boolean

        Public Property [ReadOnly] As Boolean
            Get
                Return Not Enabled
            End Get
            Set(value As Boolean)
                Enabled = Not value
            End Set
        End Property

        Public Property DateFormat As DateFormat
            Get
                Return _dateFormat
            End Get
            Set(value As DateFormat)
                _dateFormat = value
                ApplyFormat()
            End Set
        End Property

        Public Shadows Property CustomFormat As String
            Get
                Return _customFormat
            End Get
            Set(value As String)
                _customFormat = value
                ApplyFormat()
            End Set
        End Property

        ''' <summary>True while the box holds no date: it shows empty.</summary>
        Public Property IsNullDate As Boolean
            Get
                Return _isNull
            End Get
            Set(value As Boolean)
                _isNull = value
                ApplyFormat()
            End Set
        End Property

        Public Shadows Property Value As Date
            Get
                Return MyBase.Value
            End Get
            Set(value As Date)
                If value < MinDate OrElse value > MaxDate Then
                    IsNullDate = True
                    Return
                End If
                MyBase.Value = value
                IsNullDate = False
            End Set
        End Property

        Private Sub ApplyFormat()
            If _isNull Then
                Format = DateTimePickerFormat.Custom
                MyBase.CustomFormat = " "
                Return
            End If
            Select Case _dateFormat
                Case DateFormat.Long
                    Format = DateTimePickerFormat.Long
                Case DateFormat.Custom
                    Format = DateTimePickerFormat.Custom
                    MyBase.CustomFormat = _customFormat
                Case Else
                    Format = DateTimePickerFormat.Short
            End Select
        End Sub

        ' A date picked by the user fills the box.
        Protected Overrides Sub OnValueChanged(e As EventArgs)
            If _isNull AndAlso Focused Then IsNullDate = False
            MyBase.OnValueChanged(e)
        End Sub

        Protected Overrides Sub OnCloseUp(e As EventArgs)
            IsNullDate = False
            MyBase.OnCloseUp(e)
        End Sub
    End Class

End Namespace
