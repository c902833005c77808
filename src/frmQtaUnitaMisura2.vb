' Asks for a quantity and returns it divided by the article's QtaXConf, as text. avvia checks the
' article through frmMain's shared connection and shows the form modally. The Load handler then
' reads the same record again to fill the fields, and confirming stores the quotient that avvia
' returns.
Imports System.Data.SqlClient

Public Class frmQtaUnitaMisura2

    ''' <summary>
    ''' Set by avvia before ShowDialog and read by the Load handler, so avvia must be the entry
    ''' point.
    ''' </summary>
    Private CodiceArticolo As String
    Private QtaXConf As String
    Private result As String = ""

    Public Sub New()
        MyBase.New()

        'Chiamata richiesta da Progettazione Windows Form.
        InitializeComponent()

        'Aggiungere il codice di inizializzazione dopo la chiamata a InitializeComponent

    End Sub

    ''' <summary>
    ''' Returns "" if no row is found, if either field is null, or if the dialog closes without a
    ''' valid confirm.
    ''' </summary>
    Public Function avvia(ByVal codArt As String) As String
        CodiceArticolo = codArt

        frmMain.MDBConnection.Open()

        frmMain.cmdLeggiArticolo.Parameters("@Codice").Value = CodiceArticolo
        Dim reader As SqlDataReader = frmMain.cmdLeggiArticolo.ExecuteReader()
        If reader.Read Then
            If (reader.Item("UnitaMisura2") Is System.Convert.DBNull) Or (reader.Item("QtaXConf") Is System.Convert.DBNull) Then
                reader.Close()
                frmMain.MDBConnection.Close()
                MsgBox("Devi prima inserire i campi sull'articolo!")
                Return ""
            End If
            reader.Close()
            frmMain.MDBConnection.Close()

            ' The connection is closed first because the Load handler opens it again, and opening
            ' an already open SqlConnection throws.
            Me.ShowDialog()
        End If
        reader.Close()

        If frmMain.MDBConnection.State = ConnectionState.Open Then frmMain.MDBConnection.Close()

        Return result

    End Function

    Private Sub btnAnnulla_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAnnulla.Click
        Me.Close()
    End Sub

    Private Sub frmQtaUnitaMisura2_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        frmMain.MDBConnection.Open()

        frmMain.cmdLeggiArticolo.Parameters("@Codice").Value = CodiceArticolo
        Dim reader As SqlDataReader = frmMain.cmdLeggiArticolo.ExecuteReader()
        If reader.Read Then
            txtUnitaMisura2.Text = reader.Item("UnitaMisura2")

            QtaXConf = reader.Item("QtaXConf")
            txtQtaXConf.Text = QtaXConf

            txtQuantita.Text = ""
            txtQuantita.Focus()

            reader.Close()
            frmMain.MDBConnection.Close()
        End If
        reader.Close()

        If frmMain.MDBConnection.State = ConnectionState.Open Then frmMain.MDBConnection.Close()

    End Sub

    Private Sub btnConferma_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnConferma.Click
        If Not IsNumeric(txtQuantita.Text) Then Exit Sub
        If Not IsNumeric(QtaXConf) Then Exit Sub

        ' Worked example: "12" and "4" give 3, so the result is "3"; "10" and "4" give "2.5",
        ' written with the current culture's decimal separator.
        result = txtQuantita.Text / QtaXConf

        Me.Close()
    End Sub
End Class
