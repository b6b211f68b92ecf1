''' <summary>
''' The table behind the program's hidden strings. The first commit holds no table, so every
''' string it hides reads as empty.
''' </summary>
Public Module StringTable

    Public Function GetString(ByVal id As Integer) As String
        Return String.Empty
    End Function

    Public Function om(ByVal id As Integer) As String
        Return GetString(id)
    End Function

    Public Function Decode(ByVal id As Integer) As String
        Return GetString(id)
    End Function

    Public Function Lookup(ByVal id As Integer) As String
        Return GetString(id)
    End Function

    Public Function GetText(ByVal id As Integer) As String
        Return GetString(id)
    End Function

End Module

''' <summary>
''' The same hidden-string table under the name some windows use.
''' </summary>
Public Module StringLookup

    Public Function om(ByVal id As Integer) As String
        Return StringTable.GetString(id)
    End Function

End Module

Namespace My.Resources

    ''' <summary>
    ''' Hidden designer strings read as empty, like the string table; the pictures are blank.
    ''' </summary>
    Public Module Resources
        Public ReadOnly Property Message0 As String = String.Empty
        Public ReadOnly Property Message1 As String = String.Empty
        Public ReadOnly Property Message2 As String = String.Empty
        Public ReadOnly Property Message3 As String = String.Empty
        Public ReadOnly Property Message4 As String = String.Empty
        Public ReadOnly Property Message5 As String = String.Empty
        Public ReadOnly Property Message6 As String = String.Empty
        Public ReadOnly Property Message7 As String = String.Empty
        Public ReadOnly Property Message8 As String = String.Empty
        Public ReadOnly Property Message9 As String = String.Empty
        Public ReadOnly Property Message10 As String = String.Empty
        Public ReadOnly Property Message11 As String = String.Empty
        Public ReadOnly Property Message12 As String = String.Empty
        Public ReadOnly Property Message13 As String = String.Empty
        Public ReadOnly Property Message14 As String = String.Empty
        Public ReadOnly Property BGMiolo2 As Bitmap = ImageResources.Blank()
        Public ReadOnly Property BGMioloGreen As Bitmap = ImageResources.Blank()
        Public ReadOnly Property BGMioloRed As Bitmap = ImageResources.Blank()
    End Module

End Namespace
