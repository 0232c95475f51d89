''' <summary>
''' Carries an integer error code and a message with an event, each a plain read-write property over
''' a private field; until set, the code is 0 and the message Nothing.
''' </summary>
Public Class ComEventArgs
    Inherits EventArgs

#Region " Property "
    Private m_Errmsg As String
    Property ErrCode() As Integer
        Get
            Return m_ErrCode
        End Get
        Set(ByVal value As Integer)
            m_ErrCode = value
        End Set
    End Property
    Private m_ErrCode As Integer
    Property ErrMsg() As String
        Get
            Return m_Errmsg
        End Get
        Set(ByVal value As String)
            m_Errmsg = value
        End Set
    End Property
#End Region

End Class
