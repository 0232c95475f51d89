''' <summary>
''' Exception type that holds text in a writable ExMsg property, kept apart from Message.
''' </summary>
Public Class MyAppEx
    Inherits Exception
    Private msg As String
    Public Property ExMsg() As String
        Get
            Return msg
        End Get
        Set(ByVal Value As String)
            msg = Value
        End Set
    End Property
End Class
