' Keeps the logged-in user's name and ID and the connection string as simple properties. Only
' `UserID` changes what it is given.
Option Compare Text

Class cGlobals

    Private m_UserID As String
    Private m_UserName As String
    Private m_ConnectionString As String
    Public Property UserName() As String
        Get
            Return m_UserName
        End Get
        Set(ByVal Value As String)
            m_UserName = Value
        End Set
    End Property

    Public Property UserID() As String
        Get
            Return m_UserID
        End Get
        Set(ByVal Value As String)
            m_UserID = Value
            ' Every comma is replaced with a period when the ID is set, so "12,3" is stored and
            ' read back as "12.3".
            m_UserID = Replace(m_UserID, ",", ".")
        End Set
    End Property
    Public Property ConnectionString() As String
        Get
            Return m_ConnectionString
        End Get
        Set(ByVal Value As String)
            m_ConnectionString = Value
        End Set
    End Property
End Class
