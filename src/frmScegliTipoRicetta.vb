''' <summary>
''' Modal chooser among three buttons whose availability the constructor sets. Avvia shows it and
''' returns the code of the clicked button: 2, 3 or 4.
''' </summary>
Public Class frmScegliTipoRicetta

    ''' <summary>
    ''' Stays 0 if the form is closed without clicking a button, so Avvia then returns 0.
    ''' </summary>
    Private intValore As Int32

    Public Sub New(ByVal blnCottura As Boolean, ByVal blnSurgelazione As Boolean, ByVal blnConfezionamento As Boolean)
        Me.InitializeComponent()
        btnCottura.Enabled = blnCottura
        btnSurgelazione.Enabled = blnSurgelazione
        btnConfezionamento.Enabled = blnConfezionamento
    End Sub


    Private Sub btnCottura_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCottura.Click
        intValore = 2
        Me.Close()
    End Sub

    Private Sub btnSurgelazione_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSurgelazione.Click
        intValore = 3
        Me.Close()
    End Sub

    Private Sub btnConfezionamento_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnConfezionamento.Click
        intValore = 4
        Me.Close()
    End Sub

    Public Function Avvia() As Int32
        Me.ShowDialog()
        Return intValore
    End Function

End Class
