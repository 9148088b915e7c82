' Replacement for the maker's common library _Comunes (stubs/Comunes): only the members that
' src/ calls.

Public Class cUtilCadena

    ''' <summary>
    ''' True for Nothing, empty or blank text.
    ''' </summary>
    Public Shared Function IsNull(ByVal Texto As String) As Boolean
        Return String.IsNullOrWhiteSpace(Texto)
    End Function

    ''' <summary>
    ''' The text as an SQL string literal: quotes doubled, wrapped in quotes when Entrecomillar,
    ''' cut to Longitud characters when that is above 0.
    ''' </summary>
    Public Shared Function SQL(ByVal Texto As String, ByVal Entrecomillar As Boolean, ByVal Longitud As Integer) As String
        If Texto Is Nothing Then Texto = String.Empty
        If Longitud > 0 AndAlso Texto.Length > Longitud Then Texto = Texto.Substring(0, Longitud)
        Texto = Texto.Replace("'", "''")
        Return If(Entrecomillar, "'" & Texto & "'", Texto)
    End Function

End Class
