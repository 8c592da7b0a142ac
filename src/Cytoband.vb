''' <summary>
''' Holds one band record (name, start and end positions, identity and color), set once in the
''' constructor and only read back through getters.
''' </summary>
Public Class Cytoband

    Private m_chrName As String
    Private m_startPos As Integer
    Private m_endPos As Integer
    Private m_identity As String
    Private m_color As String

    ''' <summary>
    ''' Values are stored as given without checks, so a start after the end or Nothing strings reach
    ''' the getters unchanged.
    ''' </summary>
    Public Sub New(name As String, startPos As Integer, endPos As Integer, identity As String, color As String)
        m_chrName = name
        m_startPos = startPos
        m_endPos = endPos
        m_identity = identity
        m_color = color

    End Sub

    Public Function getName() As String
        Return m_chrName

    End Function

    Public Function getStartPos() As Integer
        Return m_startPos

    End Function
    Public Function getEndPos() As Integer
        Return m_endPos

    End Function

    Public Function getIdentity() As String
        Return m_identity

    End Function

    Public Function getColor() As String
        Return m_color

    End Function

End Class
