' Stand-in for the Symbol scanner SDK (Symbol.Barcode): while EnableScanner is True, each line typed on
' standard input is raised as one successful OnRead.
Namespace Symbol
    Public Enum Results
        SUCCESS = 0
        FAILURE = 1
    End Enum
End Namespace

Namespace Symbol.Barcode
    Public Class ReaderData
        Private ReadOnly prp_Result As Symbol.Results
        Private ReadOnly prp_Text As String

        Public Sub New(ByVal u_Result As Symbol.Results, ByVal u_Text As String)
            prp_Result = u_Result
            prp_Text = u_Text
        End Sub

        Public ReadOnly Property Result() As Symbol.Results
            Get
                Return prp_Result
            End Get
        End Property

        Public ReadOnly Property Text() As String
            Get
                Return prp_Text
            End Get
        End Property
    End Class

    Public Class Barcode
        Implements IDisposable

        Public Event OnRead(ByVal sender As Object, ByVal readerData As ReaderData)
        Private prp_EnableScanner As Boolean = False

        Public Property EnableScanner() As Boolean
            Get
                Return prp_EnableScanner
            End Get
            Set(ByVal value As Boolean)
                If value = prp_EnableScanner Then Return
                prp_EnableScanner = value
                StandardInputScanner.Listen(AddressOf Scanned, value)
            End Set
        End Property

        Private Sub Scanned(ByVal u_Text As String)
            RaiseEvent OnRead(Me, New ReaderData(Symbol.Results.SUCCESS, u_Text))
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            EnableScanner = False
        End Sub
    End Class
End Namespace
