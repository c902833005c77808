''' <summary>
''' Holds a web order as one header object plus a list of order lines, with no logic of its own. The
''' nested TestataWeb keeps every header value as plain text, except the customer id, which may be
''' absent. The nested RigaWeb pairs an item code with an integer quantity. OrdineWeb only stores
''' and returns the header and the line list through read/write properties, with no validation and
''' no link between the two.
''' </summary>
Public Class OrdineWeb
    Public Class TestataWeb
        Private mordineN As String
        Private mcodiceUtente As String
        Private memail As String
        ''' <summary>
        ''' The creation date is stored as a string and is never parsed here, so its format is
        ''' whatever the caller assigns.
        ''' </summary>
        Private mdataCreazione As String
        Private mragioneSociale As String
        Private mnome As String
        Private mcognome As String
        Private mcitta As String
        Private mtelefono As String
        ''' <summary>
        ''' A nullable Integer, so a header can exist without a customer id; in that case HasValue
        ''' is False rather than the value being zero.
        ''' </summary>
        Private mIdCliente As System.Nullable(Of Integer)


        Public Property OrdineN() As String
            Get
                Return mordineN
            End Get
            Set(ByVal value As String)
                mordineN = value
            End Set
        End Property

        Public Property email() As String
            Get
                Return memail
            End Get
            Set(ByVal value As String)
                memail = value
            End Set
        End Property


        Public Property codiceUtente() As String
            Get
                Return mcodiceUtente
            End Get
            Set(ByVal value As String)
                mcodiceUtente = value
            End Set
        End Property

        Public Property dataCreazione() As String
            Get
                Return mdataCreazione
            End Get
            Set(ByVal value As String)
                mdataCreazione = value
            End Set
        End Property

        Public Property ragioneSociale() As String
            Get
                Return mragioneSociale
            End Get
            Set(ByVal value As String)
                mragioneSociale = value
            End Set
        End Property

        Public Property nome() As String
            Get
                Return mnome
            End Get
            Set(ByVal value As String)
                mnome = value
            End Set
        End Property

        Public Property cognome() As String
            Get
                Return mcognome
            End Get
            Set(ByVal value As String)
                mcognome = value
            End Set
        End Property

        Public Property citta() As String
            Get
                Return mcitta
            End Get
            Set(ByVal value As String)
                mcitta = value
            End Set
        End Property


        Public Property telefono() As String

            Get
                Return mtelefono
            End Get
            Set(ByVal value As String)
                mtelefono = value
            End Set
        End Property
        Public Property IDCliente() As System.Nullable(Of Integer)
            Get
                Return mIdCliente
            End Get
            Set(ByVal value As System.Nullable(Of Integer))
                mIdCliente = value
            End Set
        End Property
    End Class

    Public Class RigaWeb
        ''' <summary>
        ''' The code and quantity are set only through this constructor, but both are public fields,
        ''' so they can be changed afterwards without any checks.
        ''' </summary>
        Public Sub New(ByVal codice As String, ByVal qta As Integer)
            Me.codice = codice
            Me.qta = qta
        End Sub
        Public codice As String
        Public qta As Integer
    End Class
    Private mtestata As TestataWeb
    ''' <summary>
    ''' Starts as Nothing, so a caller must assign a list through righe before adding lines, or the
    ''' Add call will throw.
    ''' </summary>
    Private mrighe As List(Of RigaWeb)

    Public Property testata() As TestataWeb
        Get
            Return mtestata
        End Get
        Set(ByVal value As TestataWeb)
            mtestata = value
        End Set
    End Property

    ''' <summary>
    ''' List is a reference type, so the setter keeps the caller's own list, and later changes made
    ''' through either reference are visible through both.
    ''' </summary>
    Public Property righe() As List(Of RigaWeb)
        Get
            Return mrighe
        End Get
        Set(ByVal value As List(Of RigaWeb))
            mrighe = value
        End Set
    End Property
End Class
