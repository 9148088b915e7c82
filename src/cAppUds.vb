' Holds fixed integer sizes for four nested classes inside ED: a width and height under RS,
' another under PA, plus one shared integer VB. Every value, including the products, is folded
' into a constant at compile time, so nothing is computed at run time.
Option Strict On
Option Explicit On
Public Class cAppUds

    Public Const VB As Integer = 15

#Region "Controles de Edición"

    Public Class ED

        Public Class Linea
            Public Const WIDTH_RS As Integer = 0
            Public Const HEIGHT_RS As Integer = 3
            Public Const WIDTH_PA As Integer = 12000
            Public Const HEIGHT_PA As Integer = 50
        End Class

        Public Class Etiqueta
            Public Const WIDTH_RS As Integer = 0
            Public Const HEIGHT_RS As Integer = 18
            Public Const WIDTH_PA As Integer = 12 * 70 + 45 'Ancho del bloque 885
            ''' <summary>
            ''' 5 * 30 + 45 = 195.
            ''' </summary>
            Public Const HEIGHT_PA As Integer = 5 * 30 + 45 'Doble de la medida base de 15 pixels.
        End Class

        Public Class Avanzado
            Public Const WIDTH_RS As Integer = 0
            ''' <summary>
            ''' 15 * 15 + 40 = 265.
            ''' </summary>
            Public Const HEIGHT_RS As Integer = 15 * 15 + 40
            Public Const WIDTH_PA As Integer = 12000
            Public Const HEIGHT_PA As Integer = 4000  ' configurado por el diseñador
        End Class

        ''' <summary>
        ''' Same four values as Etiqueta but declared separately, so editing one class leaves the
        ''' other unchanged.
        ''' </summary>
        Public Class SinDefinir
            Public Const WIDTH_RS As Integer = 0
            Public Const HEIGHT_RS As Integer = 18
            Public Const WIDTH_PA As Integer = 12 * 70 + 45 'Ancho del bloque 885
            Public Const HEIGHT_PA As Integer = 5 * 30 + 45 'Doble de la medida base de 15 pixels.
        End Class

    End Class

#End Region

End Class
