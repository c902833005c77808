''' <summary>
''' Declares a base class with only a parameterless constructor and an empty nested class.
''' </summary>
Public Class ReportSourceBase

#Region " Constructor "
    Public Sub New()

        ' Default Constructor

    End Sub

#End Region

#Region " Methods "
    Class FoolMethodExps

    End Class

#End Region

End Class
