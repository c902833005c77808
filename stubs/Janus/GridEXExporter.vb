' Stand-in for the Janus GridEX exporter (Janus.Windows.GridEX.Export.GridEXExporter): writes the
' grid's records and visible columns as a SpreadsheetML 2003 workbook, which spreadsheet programs
' open (the program saves it under an .xls name).
Imports System.ComponentModel
Imports System.IO
Imports System.Text
Imports System.Xml
Imports Janus.Windows.GridEX

Namespace Janus.Windows.GridEX.Export

    Public Class GridEXExporter
        Inherits Component

        Private Const Ns As String = "urn:schemas-microsoft-com:office:spreadsheet"

        Public Sub New()
        End Sub
        Public Sub New(container As IContainer)
            If container IsNot Nothing Then container.Add(Me)
        End Sub

        Public Property GridEX As Janus.Windows.GridEX.GridEX
        Public Property SheetName As String = "Foglio1"
        ''' <summary>
        ''' IncludeFormatStyle is never read in this stub: the header row and date cells always get
        ''' the fixed "h" and "d" styles, and no grid colours or fonts go into the file. In Janus
        ''' GridEX, this property decides whether the grid's format styles are exported.
        ''' </summary>
        Public Property IncludeFormatStyle As Boolean = True
        Public Property ExportMode As ExportMode

        ''' <summary>Writes a header row of captions, then one row per record the grid shows.</summary>
        Public Sub Export(stream As Stream)
            If GridEX Is Nothing Then Throw New InvalidOperationException("Nessuna griglia da esportare.")
            Dim cols = GridEX.ExportColumns().Where(Function(c) Not c.ActAsSelector).ToList()
            Dim settings As New XmlWriterSettings() With {.Indent = True, .Encoding = New UTF8Encoding(False), .CloseOutput = False}
            Using w = XmlWriter.Create(stream, settings)
                w.WriteStartDocument()
                w.WriteProcessingInstruction("mso-application", "progid=""Excel.Sheet""")
                w.WriteStartElement("", "Workbook", Ns)
                w.WriteAttributeString("xmlns", "ss", Nothing, Ns)
                w.WriteStartElement("", "Styles", Ns)
                WriteStyle(w, "h", "Font", "Bold", "1")
                WriteStyle(w, "d", "NumberFormat", "Format", "Short Date")
                w.WriteEndElement()
                w.WriteStartElement("", "Worksheet", Ns)
                w.WriteAttributeString("ss", "Name", Ns, SafeSheetName())
                w.WriteStartElement("", "Table", Ns)
                For Each c In cols
                    w.WriteStartElement("", "Column", Ns)
                    w.WriteAttributeString("ss", "Width", Ns, CInt(c.Width * 0.75).ToString())
                    w.WriteEndElement()
                Next
                w.WriteStartElement("", "Row", Ns)
                For Each c In cols
                    WriteCell(w, "String", Clean(c.Caption), "h")
                Next
                w.WriteEndElement()
                For Each r In GridEX.ExportRecords()
                    w.WriteStartElement("", "Row", Ns)
                    For Each c In cols
                        Dim v = GridEX.GetCellValue(r, c)
                        If v Is Nothing OrElse IsDBNull(v) Then
                            w.WriteStartElement("", "Cell", Ns) : w.WriteEndElement()
                        ElseIf TypeOf v Is Date Then
                            WriteCell(w, "DateTime", CDate(v).ToString("yyyy-MM-ddTHH:mm:ss.fff"), "d")
                        ElseIf TypeOf v Is Boolean Then
                            WriteCell(w, "Boolean", If(CBool(v), "1", "0"), Nothing)
                        ElseIf c.DropDown Is Nothing AndAlso IsNumber(v) Then
                            WriteCell(w, "Number", Convert.ToString(v, Globalization.CultureInfo.InvariantCulture), Nothing)
                        Else
                            WriteCell(w, "String", Clean(GridEX.CellText(r, c)), Nothing)
                        End If
                    Next
                    w.WriteEndElement()
                Next
                w.WriteEndElement()
                w.WriteEndElement()
                w.WriteEndElement()
                w.WriteEndDocument()
            End Using
        End Sub

        Private Shared Sub WriteStyle(w As XmlWriter, id As String, element As String, attribute As String, value As String)
            w.WriteStartElement("", "Style", Ns)
            w.WriteAttributeString("ss", "ID", Ns, id)
            w.WriteStartElement("", element, Ns)
            w.WriteAttributeString("ss", attribute, Ns, value)
            w.WriteEndElement()
            w.WriteEndElement()
        End Sub

        Private Shared Sub WriteCell(w As XmlWriter, type As String, text As String, style As String)
            w.WriteStartElement("", "Cell", Ns)
            If style IsNot Nothing Then w.WriteAttributeString("ss", "StyleID", Ns, style)
            w.WriteStartElement("", "Data", Ns)
            w.WriteAttributeString("ss", "Type", Ns, type)
            w.WriteString(text)
            w.WriteEndElement()
            w.WriteEndElement()
        End Sub

        Private Shared Function IsNumber(v As Object) As Boolean
            Select Case Type.GetTypeCode(v.GetType())
                Case TypeCode.Byte, TypeCode.SByte, TypeCode.Int16, TypeCode.UInt16, TypeCode.Int32, TypeCode.UInt32,
                     TypeCode.Int64, TypeCode.UInt64, TypeCode.Single, TypeCode.Double, TypeCode.Decimal
                    Return True
            End Select
            Return False
        End Function

        ' Drops the characters XML cannot hold.
        Private Shared Function Clean(s As String) As String
            Return New String(If(s, "").Where(Function(ch) ch >= " "c OrElse ch = vbTab OrElse ch = vbLf OrElse ch = vbCr).ToArray())
        End Function

        Private Function SafeSheetName() As String
            Dim n = New String(If(SheetName, "").Where(Function(ch) "[]:*?/\".IndexOf(ch) < 0).ToArray()).Trim()
            If n = "" Then n = "Foglio1"
            Return If(n.Length > 31, n.Substring(0, 31), n)
        End Function
    End Class

End Namespace
