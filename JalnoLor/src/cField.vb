''' <summary>
''' Holds one named column of strings in an array indexed by row. Reading a negative row, a row past
''' the end, or any row of an empty column returns "" instead of failing. Writing past the end grows
''' the array with `ReDim Preserve`. `Rows` reports the highest index, or -1 when empty, and setting
''' it can only grow the array.
''' </summary>
Class cField


    Private m_Value() As String, m_ColName As String
    Public Property ColName() As String
        Get
            Return m_ColName
        End Get
        Set(ByVal Value As String)
            m_ColName = Value
        End Set
    End Property

    Default Public Property Data(ByVal iRow As Integer) As String
        Get
            If iRow < 0 Then
                Return ""
            End If
            If m_Value Is Nothing Then
                Return ""
            End If
            If iRow > UBound(m_Value) Then
                Return ""
            End If
            Try
                Return m_Value(iRow)
            Catch
                Return ""
            End Try
        End Get
        Set(ByVal Value As String)
            If iRow < 0 Then
                Exit Property
            End If
            If m_Value Is Nothing Then
                ' For example, setting row 3 on an empty column creates indexes 0 to 3. Rows 0 to
                ' 2 stay `Nothing`, and the getter returns `Nothing` for them, not "".
                ReDim m_Value(iRow)
            Else
                If iRow > UBound(m_Value) Then
                    ReDim Preserve m_Value(iRow)
                End If
            End If
            m_Value(iRow) = Value
        End Set
    End Property

    Public Property Rows() As Integer
        Get
            If m_Value Is Nothing Then
                Return (-1)
            Else
                ' The row count is this value plus one; an array holding rows 0 to 4 reports 4.
                Return UBound(m_Value)
            End If
        End Get
        Set(ByVal num As Integer)
            If m_Value Is Nothing Then
                ReDim m_Value(num)
                m_Value(num) = ""
            Else
                ' A value at or below the current upper bound is ignored, so the array never
                ' shrinks.
                If num > UBound(m_Value) Then
                    ReDim Preserve m_Value(num)
                    m_Value(num) = ""
                End If
            End If
        End Set
    End Property
End Class
