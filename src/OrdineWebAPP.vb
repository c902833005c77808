''' <summary>
''' A web order as the program handles it: the header fields of OrdineWeb.TestataWeb (which the
''' grid of frmConfermaOrdiniWeb binds), its lines, and the customer (Cliente.Codice) the web user
''' is linked to. The links are kept in table ClienteWeb (CodiceUtente = the web user's
''' codiceUtente, IDCliente = Cliente.Codice).
''' </summary>
Public Class OrdineWebAPP
    Inherits OrdineWeb.TestataWeb

    Private mConnessione As SqlClient.SqlConnection
    Private mRagioneSocialeIDCliente As String
    Private mRighe As List(Of OrdineWeb.RigaWeb)

    ''' <summary>
    ''' Copies the header and the lines of the web order, then reads the customer linked to its web
    ''' user. Without a stored link, IDCliente keeps what the web sent (usually Nothing).
    ''' </summary>
    Public Sub New(ByVal ordine As OrdineWeb, ByVal connessione As SqlClient.SqlConnection)
        mConnessione = connessione

        If ordine.testata IsNot Nothing Then
            Me.OrdineN = ordine.testata.OrdineN
            Me.codiceUtente = ordine.testata.codiceUtente
            Me.email = ordine.testata.email
            Me.dataCreazione = ordine.testata.dataCreazione
            Me.ragioneSociale = ordine.testata.ragioneSociale
            Me.nome = ordine.testata.nome
            Me.cognome = ordine.testata.cognome
            Me.citta = ordine.testata.citta
            Me.telefono = ordine.testata.telefono
            Me.IDCliente = ordine.testata.IDCliente
        End If

        If ordine.righe Is Nothing Then
            mRighe = New List(Of OrdineWeb.RigaWeb)
        Else
            mRighe = ordine.righe
        End If

        Dim idCollegato As Integer? = LeggiAssociazioneID()
        If idCollegato.HasValue Then
            Me.IDCliente = idCollegato
        End If
    End Sub

    ''' <summary>
    ''' The customer's name shown in the grid column ClienteDaID.
    ''' </summary>
    Public Property RagioneSocialeIDCliente() As String
        Get
            Return mRagioneSocialeIDCliente
        End Get
        Set(ByVal value As String)
            mRagioneSocialeIDCliente = value
        End Set
    End Property

    ''' <summary>
    ''' The grid's name for RagioneSocialeIDCliente; writing the cell writes the same value.
    ''' </summary>
    Public Property ClienteDaID() As String
        Get
            Return mRagioneSocialeIDCliente
        End Get
        Set(ByVal value As String)
            mRagioneSocialeIDCliente = value
        End Set
    End Property

    ''' <summary>
    ''' The order's lines. Hidden from data binding, so the grid shows only header fields.
    ''' </summary>
    <System.ComponentModel.Browsable(False)> _
    Public ReadOnly Property righe() As List(Of OrdineWeb.RigaWeb)
        Get
            Return mRighe
        End Get
    End Property

    ''' <summary>
    ''' Saves the link between the web user and IDCliente. An existing link to another customer
    ''' is replaced only when blnSovrascrivi is True. Nothing is saved without a web user or a
    ''' customer.
    ''' </summary>
    Public Sub SalvaAssociazioniID(ByVal blnSovrascrivi As Boolean)
        If String.IsNullOrEmpty(Me.codiceUtente) OrElse Not Me.IDCliente.HasValue Then
            Exit Sub
        End If

        Dim blnAperta As Boolean = ApriConnessione()
        Try
            Dim idEsistente As Integer? = LeggiAssociazioneID()
            Dim cmd As SqlClient.SqlCommand = Nothing
            If Not idEsistente.HasValue Then
                cmd = New SqlClient.SqlCommand("INSERT INTO ClienteWeb (CodiceUtente, IDCliente) VALUES (@CodiceUtente, @IDCliente)", mConnessione)
            ElseIf idEsistente.Value <> Me.IDCliente.Value AndAlso blnSovrascrivi Then
                cmd = New SqlClient.SqlCommand("UPDATE ClienteWeb SET IDCliente = @IDCliente WHERE CodiceUtente = @CodiceUtente", mConnessione)
            End If
            If cmd IsNot Nothing Then
                cmd.Parameters.Add(New SqlClient.SqlParameter("@CodiceUtente", SqlDbType.NVarChar, 50))
                cmd.Parameters.Add(New SqlClient.SqlParameter("@IDCliente", SqlDbType.Int))
                cmd.Parameters("@CodiceUtente").Value = Me.codiceUtente
                cmd.Parameters("@IDCliente").Value = Me.IDCliente.Value
                cmd.ExecuteNonQuery()
            End If
        Finally
            If blnAperta Then mConnessione.Close()
        End Try
    End Sub

    ''' <summary>
    ''' The customer linked to the web user, or Nothing when there is no link or no web user.
    ''' </summary>
    Private Function LeggiAssociazioneID() As Integer?
        If String.IsNullOrEmpty(Me.codiceUtente) OrElse mConnessione Is Nothing Then
            Return Nothing
        End If

        Dim blnAperta As Boolean = ApriConnessione()
        Try
            Dim cmd As New SqlClient.SqlCommand("SELECT IDCliente FROM ClienteWeb WHERE CodiceUtente = @CodiceUtente", mConnessione)
            cmd.Parameters.Add(New SqlClient.SqlParameter("@CodiceUtente", SqlDbType.NVarChar, 50))
            cmd.Parameters("@CodiceUtente").Value = Me.codiceUtente
            Dim valore As Object = cmd.ExecuteScalar()
            If valore Is Nothing OrElse valore Is DBNull.Value Then
                Return Nothing
            End If
            Return CInt(valore)
        Finally
            If blnAperta Then mConnessione.Close()
        End Try
    End Function

    ''' <summary>
    ''' Opens the shared connection when it is closed; True means it was opened here and the
    ''' caller closes it.
    ''' </summary>
    Private Function ApriConnessione() As Boolean
        If mConnessione.State = ConnectionState.Open Then
            Return False
        End If
        mConnessione.Open()
        Return True
    End Function

End Class
