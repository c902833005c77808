' Stand-in for the report viewer control of Crystal Reports
' (CrystalDecisions.Windows.Forms.CrystalReportViewer): it shows the rows of its ReportSource's
' data in a read-only grid (DataGridView).

Namespace CrystalDecisions.Windows.Forms

    ''' <summary>
    ''' Only None is defined here, while the Crystal enum also has GroupTree and ParameterPanel.
    ''' </summary>
    Public Enum ToolPanelViewType
        None = 0
    End Enum

    Public Class CrystalReportViewer
        Inherits System.Windows.Forms.UserControl

        Private ReadOnly _griglia As New System.Windows.Forms.DataGridView
        Private _origine As Object

        Public Sub New()
            _griglia.Dock = System.Windows.Forms.DockStyle.Fill
            _griglia.ReadOnly = True
            _griglia.AllowUserToAddRows = False
            _griglia.AllowUserToDeleteRows = False
            _griglia.Name = "GrigliaReport"
            Controls.Add(_griglia)
            AddHandler _griglia.DataBindingComplete, Sub() _griglia.AutoResizeColumns(System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells)
        End Sub

        Public Property ActiveViewIndex() As Integer = -1

        Public Property ToolPanelView() As ToolPanelViewType

        ''' <summary>A ReportDocument (its data is shown) or Nothing (empty grid).</summary>
        Public Property ReportSource() As Object
            Get
                Return _origine
            End Get
            Set(ByVal value As Object)
                _origine = value
                RefreshReport()
            End Set
        End Property

        Public Sub RefreshReport()
            ' A report file path or cached report gives an empty grid here, though the Crystal
            ' viewer accepts both as ReportSource.
            Dim report = TryCast(_origine, CrystalDecisions.CrystalReports.Engine.ReportDocument)
            If report Is Nothing OrElse report.Dati Is Nothing Then
                _griglia.DataSource = Nothing
                ActiveViewIndex = -1
            Else
                _griglia.DataSource = report.Dati
                ActiveViewIndex = 0
            End If
        End Sub
    End Class

End Namespace
