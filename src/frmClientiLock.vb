' Lets the user move customers between two Janus grids: customers with no row in ClientiLock, and
' the codes that are in ClientiLock. The constructor builds four SQL commands on the shared
' frmMain.MDBConnection, and Load fills both grids through CaricaGriglie. The add and remove
' buttons insert or delete the selected code and then reload both grids. Each database method
' opens the shared connection only if it is closed, and closes it only in that case, so a nested
' call leaves it open for its caller. Errors are logged, not shown to the user.
Imports Janus.Windows.GridEX


Public Class frmClientiLock

    ''' <summary>
    ''' Built once in Init and reused on every reload or click; they are bound to
    ''' frmMain.MDBConnection, so they run only while that connection is open.
    ''' </summary>
    Private cmdClienti As SqlClient.SqlCommand
    Private cmdLock As SqlClient.SqlCommand
    Private cmdAggiungi As SqlClient.SqlCommand
    Private cmdRimuovi As SqlClient.SqlCommand

    Private Sub frmClientiLock_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        CaricaGriglie()

    End Sub

    ''' <summary>
    ''' Fills the lock grid first, then the customer grid. RetrieveStructure rebuilds the grid
    ''' columns from the new DataTable on each call.
    ''' </summary>
    Private Sub CaricaGriglie()
        ' True means the connection was already open on entry, so the caller owns it and this
        ' method must not close it.
        Dim connOpened As Boolean = False

        Try
            If frmMain.MDBConnection.State = ConnectionState.Open Then
                connOpened = True
            Else
                frmMain.MDBConnection.Open()
            End If

            Dim dtLock As New DataTable
            Dim dtClienti As New DataTable

            Dim dadLock As New SqlClient.SqlDataAdapter(cmdLock)
            dadLock.Fill(dtLock)
            grdLock.DataSource = dtLock
            grdLock.RetrieveStructure()
            grdLock.AutoSizeColumns()
            grdLock.FilterMode = FilterMode.Automatic

            Dim dadClienti As New SqlClient.SqlDataAdapter(cmdClienti)
            dadClienti.Fill(dtClienti)
            grdClienti.DataSource = dtClienti
            grdClienti.RetrieveStructure()
            grdClienti.AutoSizeColumns()
            grdClienti.FilterMode = FilterMode.Automatic

        Catch ex As Exception
            frmMain.logger.Error("Errore nel caricamento dei dati in griglia LOCK Cliente", ex)

        Finally
            ' Close errors are swallowed so they cannot hide an error that was already logged.
            If Not connOpened Then
                Try
                    frmMain.MDBConnection.Close()
                Catch ex As Exception
                End Try
            End If
        End Try

    End Sub

    Public Sub New()

        ' Chiamata richiesta da Progettazione.
        InitializeComponent()
        ' Runs before Load fires, so the commands exist when CaricaGriglie first uses them.
        Init()
        ' Aggiungi le eventuali istruzioni di inizializzazione dopo la chiamata a InitializeComponent().

    End Sub

    Private Sub Init()
        ' LEFT JOIN to ClientiLock plus the IS NULL filter keeps only customers that are not
        ' locked. A missing price list is shown as '-NESSUNO-'.
        cmdClienti = New SqlClient.SqlCommand(" SELECT [CodiceGestionale] as Codice ,[RagioneSociale] ,[Citta] ,COALESCE(NomeListino,'-NESSUNO-') as Listino " & _
                                              " FROM [Cliente] LEFT JOIN NomeListino on Listino=NomeListino.Codice " & _
                                              " left join ClientiLock on CodiceGestionale=ClientiLock.Codice " & _
                                              " WHERE ClientiLock.Codice Is null", frmMain.MDBConnection)

        ' Driven by ClientiLock, so a locked code with no matching Cliente row still appears, with
        ' empty name and city.
        cmdLock = New SqlClient.SqlCommand(" SELECT ClientiLock.[Codice] as Codice ,[RagioneSociale] ,[Citta] ,COALESCE(NomeListino,'-NESSUNO-') as Listino " & _
                                              " FROM ClientiLock  LEFT JOIN [Cliente] on CodiceGestionale=ClientiLock.Codice LEFT JOIN NomeListino on Listino=NomeListino.Codice", frmMain.MDBConnection)

        cmdAggiungi = New SqlClient.SqlCommand(" INSERT INTO ClientiLock VALUES (@Codice) ", frmMain.MDBConnection)
        cmdAggiungi.Parameters.Add("@Codice", SqlDbType.NVarChar, 50)

        cmdRimuovi = New SqlClient.SqlCommand(" DELETE FROM ClientiLock WHERE Codice=@Codice ", frmMain.MDBConnection)
        cmdRimuovi.Parameters.Add("@Codice", SqlDbType.NVarChar, 50)


    End Sub


    Private Sub uiPanel2Container_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uiPanel2Container.Click

    End Sub

    Private Sub btnAggiungi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAggiungi.Click
        Dim connOpened As Boolean = False

        Try
            If frmMain.MDBConnection.State = ConnectionState.Open Then
                connOpened = True
            Else
                frmMain.MDBConnection.Open()
            End If

            ' Both queries alias the code column as Codice, so each grid's current row supplies
            ' the parameter value.
            cmdAggiungi.Parameters("@Codice").Value = grdClienti.GetValue("Codice").ToString
            cmdAggiungi.ExecuteNonQuery()
            ' The connection is open here, so CaricaGriglie leaves it open. The Finally block
            ' below then closes it, if this handler opened it.
            CaricaGriglie()

        Catch ex As Exception
            frmMain.logger.Error("Errore nel caricamento dei dati in griglia LOCK Cliente", ex)

        Finally
            If Not connOpened Then
                Try
                    frmMain.MDBConnection.Close()
                Catch ex As Exception
                End Try
            End If
        End Try
    End Sub

    Private Sub cmdElimina_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdElimina.Click
        Dim connOpened As Boolean = False

        Try
            If frmMain.MDBConnection.State = ConnectionState.Open Then
                connOpened = True
            Else
                frmMain.MDBConnection.Open()
            End If

            ' Takes the code from the current row of the lock grid. After the delete, the customer
            ' reappears in the customer grid on reload.
            cmdRimuovi.Parameters("@Codice").Value = grdLock.GetValue("Codice").ToString
            cmdRimuovi.ExecuteNonQuery()
            CaricaGriglie()

        Catch ex As Exception
            frmMain.logger.Error("Errore nel caricamento dei dati in griglia LOCK Cliente", ex)

        Finally
            If Not connOpened Then
                Try
                    frmMain.MDBConnection.Close()
                Catch ex As Exception
                End Try
            End If
        End Try
    End Sub
End Class
