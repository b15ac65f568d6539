''' <summary>
''' Pairs a string with an integer key through two read-write properties that store and return
''' private fields without checks.
''' </summary>
Friend Class cPicklist
    Private sValue As String
    Private iKey As Integer

    ''' <summary>
    ''' The Boolean argument is never read, so every call returns or sets the same text.
    ''' </summary>
    Public Property sText(ByVal dummy As Boolean) As String
        Get
            sText = sValue
        End Get
        Set(ByVal Value As String)
            sValue = Value
        End Set
    End Property

    Public Property Key() As Integer
        Get
            Key = iKey
        End Get
        Set(ByVal Value As Integer)
            iKey = Value
        End Set
    End Property
End Class
