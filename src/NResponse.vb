''' <summary>
''' Plain data holder with three read/write properties, other, message and code, each stored in its
''' own private field with no validation. A new instance has Nothing for both strings and 0 for
''' code.
''' </summary>
Public Class NResponse
    Private _other As String
    Public Property other() As String
        Get
            Return _other
        End Get
        Set(ByVal value As String)
            _other = value
        End Set
    End Property
    Private _message As String
    Public Property message() As String
        Get
            Return _message
        End Get
        Set(ByVal value As String)
            _message = value
        End Set
    End Property
    Private _code As Integer
    Public Property code() As Integer
        Get
            Return _code
        End Get
        Set(ByVal value As Integer)
            _code = value
        End Set
    End Property
End Class
