''' <summary>
''' Modal dialog where the user confirms which web orders to accept and which customer each order is
''' linked to. Apri wraps each OrdineWeb in an OrdineWebAPP, looks up the business name of any
''' customer ID already known, binds the list to the grid and shows the form modally. On OK, only
''' orders whose rows are checked are kept, and each one saves its ID links according to the
''' overwrite checkbox. A grid column button lets the user pick a customer through frmClienti, which
''' fills in the row and checks it.
''' </summary>
Public Class frmConfermaOrdiniWeb

    Public Function Apri(ByRef lstOrdiniWeb As List(Of OrdineWeb)) As List(Of OrdineWebAPP)
        Dim lstResult As New List(Of OrdineWebAPP)
        Dim lst As New List(Of OrdineWebAPP)

        For Each w In lstOrdiniWeb
            Dim ordineApp As New OrdineWebAPP(w, frmMain.MDBConnection)
            If ordineApp.IDCliente.HasValue Then
                ordineApp.RagioneSocialeIDCliente = getRagioneSocialeCliente(ordineApp.IDCliente)
            End If

            lst.Add(ordineApp)
        Next

        BindingSource1.DataSource = lst
        GridEX1.Refetch()

        Dim res As DialogResult = Me.ShowDialog()

        If res = Windows.Forms.DialogResult.OK Then
            Dim lstSelected As String = ""
            For Each r As Janus.Windows.GridEX.GridEXRow In GridEX1.GetCheckedRows
                ' Each order number is wrapped in asterisks, so orders 12 and 3 give "*12**3*";
                ' the later Contains test on "*1*" then cannot match inside 12.
                lstSelected &= "*" & r.Cells("OrdineN").Value & "*"
            Next

            For Each o As OrdineWebAPP In lst
                If lstSelected.Contains("*" & o.OrdineN & "*") Then
                    o.SalvaAssociazioniID(chkSovrascriviLegami.Checked)
                    lstResult.Add(o)
                End If
            Next

            Apri = lstResult
        Else
            ' Cancel returns an empty list rather than Nothing, so callers can loop over the
            ' result without a check.
            Apri = New List(Of OrdineWebAPP)
        End If

        Me.Close()

    End Function

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        ' Setting DialogResult on a modal form closes it and makes ShowDialog in Apri return OK.
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel

        Me.Close()
    End Sub


    Private Sub GridEX1_ColumnButtonClick(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.ColumnActionEventArgs) Handles GridEX1.ColumnButtonClick
        SelezionaDescrizioneCliente(GridEX1.GetRow(GridEX1.Row))
    End Sub

    Private Sub SelezionaDescrizioneCliente(ByRef rowApp As Janus.Windows.GridEX.GridEXRow)
        Dim frmChild As Form
        For Each frmChild In frmMain.MdiChildren
            If frmChild.Name = "frmClienti" Then
                frmChild.Dispose()
            End If
        Next
        Dim Codice As String = frmClienti.avvia(True, True)
        ' An empty code means no customer was chosen, so the row is left unchanged and unchecked.
        If Codice <> "" Then
            rowApp.Cells("IdCliente").Value = Codice
            rowApp.Cells("ClienteDaID").Value = getRagioneSocialeCliente(Codice)

            rowApp.CheckState = Janus.Windows.GridEX.RowCheckState.Checked
        End If
    End Sub

    Function getRagioneSocialeCliente(ByVal IDCliente As Int32) As String
        Dim rst As SqlClient.SqlDataReader
        Try
            ' The shared connection is opened and closed for each lookup. If Open fails, the catch
            ' shows a message, returns "" and tries to close the connection. A missing row or a
            ' null RagioneSociale also returns "".
            frmMain.MDBConnection.Open()
            frmMain.cmdLeggiCliente.Parameters("@Codice").Value = IDCliente
            rst = frmMain.cmdLeggiCliente.ExecuteReader

            If rst.Read() = True Then
                If rst.Item("RagioneSociale") Is Nothing OrElse IsDBNull(rst.Item("RagioneSociale")) Then
                    getRagioneSocialeCliente = ""
                Else
                    getRagioneSocialeCliente = rst.Item("RagioneSociale")
                End If
            Else
                getRagioneSocialeCliente = ""
            End If
            frmMain.MDBConnection.Close()
        Catch ex As Exception
            getRagioneSocialeCliente = ""
            MsgBox("Errore nel recupero della ragione sociale per il codice " & IDCliente & "." & vbCrLf & ex.Message)
            Try
                frmMain.MDBConnection.Close()
            Catch
            End Try
        End Try
    End Function

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub frmConfermaOrdiniWeb_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        For Each r As Janus.Windows.GridEX.GridEXRow In GridEX1.GetRows
            ' Rows whose ClienteDaID cell already holds a name start checked, so already linked
            ' orders are preselected.
            If CStr(r.Cells("ClienteDaID").Value) <> "" Then r.CheckState = Janus.Windows.GridEX.RowCheckState.Checked
        Next
    End Sub
 
End Class
