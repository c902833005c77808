''' <summary>
''' Prompts for a new listino name whose code comes from frmMain.assegnaProgressivo("CodiceCliente")
''' and is shown read-only. OK keeps the dialog open while the name box is empty; otherwise it
''' stores the name and closes. After Avvia returns, callers read CodiceListino and NomeListino,
''' where -1 means no name was entered.
''' </summary>
Public Class frmRichiediNomeListino
    Private mcodiceNomeListino As Long
    Private mNomeListino As String

    Public ReadOnly Property CodiceListino() As Long
        Get
            Return mcodiceNomeListino
        End Get
    End Property
    Public ReadOnly Property NomeListino() As String
        Get
            Return mNomeListino
        End Get
    End Property
    Sub Avvia()
        txtCodiceNomeListino.ReadOnly = True
        txtNomeListino.ReadOnly = False

        mcodiceNomeListino = frmMain.assegnaProgressivo("CodiceCliente")
        txtCodiceNomeListino.Text = mcodiceNomeListino
        txtNomeListino.Text = ""
        mNomeListino = ""
        Me.ShowDialog()
        ' Closed without a name (Annulla or the window's X): no new list.
        If mNomeListino = "" Then mcodiceNomeListino = -1
    End Sub
    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        If txtNomeListino.Text = "" Then
            Exit Sub
        End If
        mNomeListino = txtNomeListino.Text
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click

        ' Sets -1 without closing the form; Avvia also sets -1 whenever the name is still empty
        ' after the dialog.
        mcodiceNomeListino = -1
    End Sub
End Class
