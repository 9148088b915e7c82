' Replacement for the maker's common library _Comunes (stubs/Comunes): only the members that
' src/ calls.
Imports System.Data
Imports System.Globalization

''' <summary>
''' The rows a SELECT returned, read on its first row.
''' </summary>
Public Class cSelect_

    Protected pTabla As DataTable

    Sub New(ByVal aTabla As DataTable)
        Me.pTabla = aTabla
    End Sub

    Public ReadOnly Property EOF As Boolean
        Get
            Return Me.pTabla.Rows.Count = 0
        End Get
    End Property

    ''' <summary>
    ''' The number in that column of the current row; Defecto when it is NULL or not a number.
    ''' </summary>
    Public Function CampoNumSiExiste(ByVal Indice As Integer, ByVal Defecto As Decimal) As Decimal
        Dim Numero As Decimal
        If Decimal.TryParse(Convert.ToString(Me.pTabla.Rows(0)(Indice), CultureInfo.InvariantCulture), NumberStyles.Number, CultureInfo.InvariantCulture, Numero) Then
            Return Numero
        End If
        Return Defecto
    End Function

End Class
