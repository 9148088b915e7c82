' Replacement for the maker's common library _Comunes (stubs/Comunes): only the members that
' src/ calls.
Imports System.Data
Imports System.Data.Common

''' <summary>
''' Builds one SELECT, INSERT or UPDATE on Table and runs it on the database that made it. Every
''' value of Values goes to the command as a parameter, never into the text.
''' </summary>
Public Class cQueryGen

    Public Enum eTipoOperacion
        insert_
        update_
    End Enum

    Public Enum eTipoDato
        str_
    End Enum

    ''' <summary>
    ''' One column expression of the SELECT list.
    ''' </summary>
    Public Class cExpCol
        Public Expresion As String
        Sub New(ByVal aExpresion As String)
            Me.Expresion = aExpresion
        End Sub
    End Class

    ''' <summary>
    ''' One value for the column Columna, sent as the parameter @Nombre; str_, the only type src/
    ''' uses, goes as text.
    ''' </summary>
    Public Class cParam2Insert
        Public Nombre As String
        Public Valor As Object
        Public Columna As String
        Sub New(ByVal aNombre As String, ByVal aValor As Object, ByVal aTipo As eTipoDato, ByVal aColumna As String)
            Me.Nombre = aNombre
            Me.Valor = aValor
            Me.Columna = aColumna
        End Sub
    End Class

    ''' <summary>
    ''' One condition, written as SQL text.
    ''' </summary>
    Public Class cSimpleCond
        Public Texto As String
        Sub New(ByVal aTexto As String)
            Me.Texto = aTexto
        End Sub
    End Class

    ''' <summary>
    ''' The conditions of the WHERE clause, joined by AND.
    ''' </summary>
    Public Class cWhereCondition
        Public Condiciones As New List(Of cSimpleCond)
    End Class

    Public Table As String = String.Empty
    Public Columnas As New List(Of cExpCol)
    Public Values As New List(Of cParam2Insert)
    Public WhereCondition As New cWhereCondition
    Public TipoOperacion As eTipoOperacion = eTipoOperacion.insert_

    Protected pBD As cbasedatos = Nothing

    Sub New(ByVal aBD As cbasedatos)
        Me.pBD = aBD
    End Sub

    Public Shared Function _Str2SimpleCond(ByVal Texto As String) As cSimpleCond
        Return New cSimpleCond(Texto)
    End Function

    Public Function Build_And_Execute_Select() As cSelect_
        Using cmd As DbCommand = Me.NewCommand("SELECT " & String.Join(", ", Me.Columnas.Select(Function(c) c.Expresion)) & " FROM " & Me.Table & Me.Where())
            Using rd As DbDataReader = cmd.ExecuteReader()
                Dim Tabla As New DataTable
                Tabla.Load(rd)
                Return New cSelect_(Tabla)
            End Using
        End Using
    End Function

    Public Function Build_And_Execute_Insert() As Integer
        Return Me.Execute("INSERT INTO " & Me.Table & " (" & String.Join(", ", Me.Values.Select(Function(v) v.Columna)) & ") VALUES (" & String.Join(", ", Me.Values.Select(Function(v) "@" & v.Nombre)) & ")")
    End Function

    Public Function Build_And_Execute_Update() As Integer
        Return Me.Execute("UPDATE " & Me.Table & " SET " & String.Join(", ", Me.Values.Select(Function(v) v.Columna & " = @" & v.Nombre)) & Me.Where())
    End Function

    Private Function Where() As String
        If Me.WhereCondition.Condiciones.Count = 0 Then Return String.Empty
        Return " WHERE " & String.Join(" AND ", Me.WhereCondition.Condiciones.Select(Function(c) c.Texto))
    End Function

    Private Function NewCommand(ByVal SQL As String) As DbCommand
        Dim cmd As DbCommand = Me.pBD.NewCommand(SQL)
        For Each v In Me.Values
            cbasedatos.AddParameter(cmd, v.Nombre, v.Valor, DbType.String)
        Next
        Return cmd
    End Function

    Private Function Execute(ByVal SQL As String) As Integer
        Using cmd As DbCommand = Me.NewCommand(SQL)
            Return cmd.ExecuteNonQuery()
        End Using
    End Function

End Class
