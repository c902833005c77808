' Stand-in for the report engine of Crystal Reports (CrystalDecisions.CrystalReports.Engine):
' ReportDocument, ReportClass, ReportDefinition and Section, only as far as src/ uses them.
' There is no renderer: a report file is only checked for existence, and printing or exporting
' writes a plain-text rendering of the data handed to SetDataSource (column names, then each row).

Namespace CrystalDecisions.CrystalReports.Engine

    Public Class ReportDocument
        Inherits System.ComponentModel.Component

        Private _percorso As String = ""
        Private _dati As DataTable
        Private ReadOnly _definizione As New ReportDefinition

        ''' <summary>Opens a report file; fails, as a renderer would, when the file is not there.</summary>
        Public Overridable Sub Load(ByVal filename As String)
            Dim percorso As String = PercorsoLocale(filename)
            If Not IO.File.Exists(percorso) Then
                Throw New IO.FileNotFoundException("Caricamento del report non riuscito: file non trovato '" & filename & "'.", filename)
            End If
            _percorso = percorso
        End Sub

        ''' <summary>Takes a DataTable, or a DataSet (its first table), as the report's data.</summary>
        Public Overridable Sub SetDataSource(ByVal dataSet As Object)
            If TypeOf dataSet Is DataTable Then
                _dati = DirectCast(dataSet, DataTable)
            ElseIf TypeOf dataSet Is DataSet AndAlso DirectCast(dataSet, DataSet).Tables.Count > 0 Then
                _dati = DirectCast(dataSet, DataSet).Tables(0)
            Else
                Throw New ArgumentException("Origine dati non supportata.", "dataSet")
            End If
        End Sub

        Public ReadOnly Property ReportDefinition() As ReportDefinition
            Get
                Return _definizione
            End Get
        End Property

        ''' <summary>
        ''' Prints into the folder Stampe beside the program: one text file per call, holding the
        ''' rendering once per copy. The page range is not used (a text rendering has no pages).
        ''' </summary>
        Public Overridable Sub PrintToPrinter(ByVal nCopies As Integer, ByVal collated As Boolean, ByVal startPageN As Integer, ByVal endPageN As Integer)
            Dim cartella As String = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Stampe")
            IO.Directory.CreateDirectory(cartella)
            Dim nome As String = IO.Path.GetFileNameWithoutExtension(NomeReport()) & "_" & Now.ToString("yyyyMMdd_HHmmss_fff")
            Dim file As String = IO.Path.Combine(cartella, nome & ".txt")
            Dim n As Integer = 1
            While IO.File.Exists(file)
                n += 1
                file = IO.Path.Combine(cartella, nome & "_" & n & ".txt")
            End While
            Dim testo As New Text.StringBuilder
            For i As Integer = 1 To Math.Max(1, nCopies)
                testo.Append(Rendering())
            Next
            IO.File.WriteAllText(file, testo.ToString())
        End Sub

        ''' <summary>Writes the plain-text rendering to the file given, whatever the format asked.</summary>
        Public Overridable Sub ExportToDisk(ByVal formatType As CrystalDecisions.Shared.ExportFormatType, ByVal fileName As String)
            Dim file As String = PercorsoLocale(fileName)
            Dim cartella As String = IO.Path.GetDirectoryName(IO.Path.GetFullPath(file))
            IO.Directory.CreateDirectory(cartella)
            IO.File.WriteAllText(file, Rendering())
        End Sub

        Public Overridable Sub Close()
            _dati = Nothing
            _percorso = ""
        End Sub

        ''' <summary>The data given to SetDataSource, for the viewer.</summary>
        Friend ReadOnly Property Dati() As DataTable
            Get
                Return _dati
            End Get
        End Property

        Friend Overridable Function NomeReport() As String
            If _percorso = "" Then Return "Report"
            Return IO.Path.GetFileName(_percorso)
        End Function

        Friend Function Rendering() As String
            Dim sb As New Text.StringBuilder
            sb.AppendLine("Report: " & NomeReport())
            If _dati Is Nothing Then
                sb.AppendLine("(nessun dato)")
                Return sb.ToString()
            End If
            Dim nomi As New List(Of String)
            For Each c As DataColumn In _dati.Columns
                nomi.Add(c.ColumnName)
            Next
            sb.AppendLine(String.Join(vbTab, nomi))
            For Each r As DataRow In _dati.Rows
                If r.RowState = DataRowState.Deleted Then Continue For
                Dim valori As New List(Of String)
                For Each v As Object In r.ItemArray
                    valori.Add(If(v Is Nothing OrElse v Is DBNull.Value, "", Convert.ToString(v)))
                Next
                sb.AppendLine(String.Join(vbTab, valori))
            Next
            sb.AppendLine("Righe: " & _dati.Rows.Count)
            Return sb.ToString()
        End Function

        ' Paths in the program are written with backslashes; on Linux they are turned into
        ' slashes when the path as given does not exist.
        Private Shared Function PercorsoLocale(ByVal percorso As String) As String
            If percorso Is Nothing Then Return ""
            If IO.Path.DirectorySeparatorChar = "/"c AndAlso Not IO.File.Exists(percorso) Then
                Return percorso.Replace("\"c, "/"c)
            End If
            Return percorso
        End Function
    End Class

    ''' <summary>Base of the typed report classes; their layout is named by the resource properties.</summary>
    Public Class ReportClass
        Inherits ReportDocument

        Public Overridable Property ResourceName() As String = ""

        Public Overridable Property NewGenerator() As Boolean

        Public Overridable Property FullResourceName() As String = ""

        Friend Overrides Function NomeReport() As String
            Dim nome As String = MyBase.NomeReport()
            If nome = "Report" AndAlso ResourceName <> "" Then Return ResourceName
            Return nome
        End Function
    End Class

    ''' <summary>The layout's sections, in the usual order of a report.</summary>
    Public Class ReportDefinition
        Private ReadOnly _sezioni As New Sections

        Public ReadOnly Property Sections() As Sections
            Get
                Return _sezioni
            End Get
        End Property
    End Class

    Public Class Sections
        Inherits System.Collections.ObjectModel.ReadOnlyCollection(Of Section)

        Friend Sub New()
            MyBase.New(New List(Of Section) From {New Section, New Section, New Section, New Section, New Section})
        End Sub
    End Class

    ''' <summary>One section of the layout (report header, page header, details, report footer, page footer).</summary>
    Public Class Section
        Friend Sub New()
        End Sub
    End Class

End Namespace
