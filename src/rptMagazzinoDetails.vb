''' <summary>
''' Typed wrapper for the rptMagazzinoDetails.rpt layout, built by CachedrptMagazzinoDetails.
''' The preview (Stampa, "MV2") loads Reports\rptMagazzinoDetails.rpt instead.
''' </summary>
Public Class rptMagazzinoDetails
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    Public Overrides Property ResourceName() As String
        Get
            Return "rptMagazzinoDetails.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property

    Public Overrides Property FullResourceName() As String
        Get
            Return "Zalsarex.rptMagazzinoDetails.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property
End Class
