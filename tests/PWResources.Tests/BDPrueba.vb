Imports Npgsql

''' <summary>
''' A database of its own for each test: a copy of the one that scripts/with-postgres loaded with
''' the stand-in schema, so tests running in parallel share no state.
''' </summary>
Public Class BDPrueba

    Public ReadOnly Conexion As NpgsqlConnection

    Sub New()
        Dim cs As New NpgsqlConnectionStringBuilder(Environment.GetEnvironmentVariable("PWRESOURCES_PG"))
        Dim plantilla As String = cs.Database, nombre As String = "t" & Guid.NewGuid().ToString("N")
        cs.Database = "postgres"
        Using c As New NpgsqlConnection(cs.ConnectionString)
            c.Open()
            Using cmd As New NpgsqlCommand("CREATE DATABASE " & nombre & " TEMPLATE " & plantilla, c)
                cmd.ExecuteNonQuery()
            End Using
        End Using
        cs.Database = nombre
        Me.Conexion = New NpgsqlConnection(cs.ConnectionString)
    End Sub

    Function BD(ByVal type As String, Optional ByVal version As String = "2012") As cbasedatos
        Return New cbasedatos(Me.Conexion, type, version)
    End Function

    Function Leer(ByVal SQL As String) As String
        Using cmd As New NpgsqlCommand(SQL, Me.Conexion)
            Return Convert.ToString(cmd.ExecuteScalar())
        End Using
    End Function

End Class
