' Base type for one schema-upgrade step. It holds the SQL text, a Check description used to detect
' whether the step's objects already exist, and Fversion, the version the step brings the database
' to. exists parses Check against the cbasedatos connection. Execute splits scriptSQL on the
' [%GO%] marker and runs the non-empty pieces in order, recording the outcome in Ok. cUpd builds
' ordered lists of these objects, calls exists to choose which to run, and uses Fversion for its
' version count. The protected fields hold view-refresh SQL for SQL Server, Oracle and PostgreSQL.
Imports _Comunes

Public Class cScript

    Public Nombre As String = String.Empty
    Public Descripcion As String = String.Empty
    Public scriptSQL As String = String.Empty
    Public scriptORA As String = String.Empty

    Public Check As String = String.Empty
    ''' <summary>
    ''' Nothing until Execute runs; afterwards True or False.
    ''' </summary>
    Public Ok As Boolean?
    Public Fversion As Long = 0
    ''' <summary>
    ''' In cUpd.CheckAll an optional step that already exists does not raise the version count.
    ''' </summary>
    Public Opcional As Boolean = False

    Protected scriptSQLServerViews As String = "
        IF (SELECT COUNT(*) FROM sysobjects WHERE name='WF_CTFASE' AND type = 'V') = 1
	        exec sp_refreshview WF_CTFASE
        [%GO%]
        IF (SELECT COUNT(*) FROM sysobjects WHERE name='WF_CTRESPUESTA' AND type = 'V') = 1
	        exec sp_refreshview WF_CTRESPUESTA 
        [%GO%]
        IF (SELECT COUNT(*) FROM sysobjects WHERE name='WF_CATALOGFASE' AND type = 'V') = 1
	        exec sp_refreshview WF_CATALOGFASE
        [%GO%]
        IF (SELECT COUNT(*) FROM sysobjects WHERE name='WF_CATALOGRESPUESTA' AND type = 'V') = 1
	        exec sp_refreshview WF_CATALOGRESPUESTA
        [%GO%] "

    Protected scriptOracleViews As String = "
        BEGIN
            EXECUTE IMMEDIATE 'CREATE OR REPLACE VIEW WF_CATALOGFASE AS
                SELECT * FROM WF_CTFASE';
            EXECUTE IMMEDIATE 'CREATE OR REPLACE VIEW WF_CATALOGRESPUESTA AS
                SELECT * FROM WF_CTRESPUESTA';
        END;"
    Protected scriptPostgresViews As String = "
        CREATE OR REPLACE VIEW WF_CTFASE AS
	        SELECT * FROM WF_CATALOGFASE;
        CREATE OR REPLACE VIEW WF_CTRESPUESTA AS
	        SELECT * FROM WF_CATALOGRESPUESTA;
    "

    Sub New(ByVal aFVersion As Long)
        Me.Fversion = aFVersion
    End Sub

    Public Overridable Function exists(ByVal aBD As cbasedatos) As Boolean


        ' With no Check the step cannot be detected, so it is reported missing and will always be
        ' queued.
        If String.IsNullOrEmpty(Me.Check) Then
            Return False
        Else
            Dim _Check() As String = Me.Check.Split("|"c)

            Dim found As Boolean = True

            For i As Integer = 0 To _Check.Length - 1

                ' Prefixes T*, V*, F* and P* test a table, view, function or procedure by the
                ' remaining name.
                If (_Check(i).StartsWith("T*")) Then
                    found = aBD.ExisteTabla(_Check(i).Replace("T*", String.Empty))
                ElseIf _Check(i).StartsWith("V*") Then
                    found = aBD.ExisteVista(_Check(i).Replace("V*", String.Empty))
                ElseIf _Check(i).StartsWith("F*") Then
                    found = aBD.ExisteLaFuncion(_Check(i).Replace("F*", String.Empty))
                ElseIf _Check(i).StartsWith("P*") Then
                    found = aBD.ExisteElProcedimiento(_Check(i).Replace("P*", String.Empty))
                Else

                    Dim _Campos() As String = _Check(i).Split("*"c)

                    ' Entries that do not split into exactly three '*' parts starting with C are
                    ' ignored. found still holds True from the start or from the previous entry,
                    ' since a False would already have returned, so they count as passing.
                    If _Campos(0) = "C" And _Campos.Length = 3 Then
                        Dim _lstCampos() As String = _Campos(2).Split(","c)
                        For c As Integer = 0 To _lstCampos.Length - 1
                            found = aBD.ExisteColumna(_lstCampos(c), _Campos(1))
                            If (Not found) Then   'Si alguno de los campos deja de existir--Salir
                                Return False
                            End If
                        Next

                    End If
                End If

                If (Not found) Then
                    Return False
                End If

            Next
            ' Si viene hasta aquí es que el resto de los casos han pasado y hay que devolver cierto  
            Return True
        End If

    End Function

    Public Overridable Function Execute(ByVal aBD As cbasedatos, ByRef Mensaje As String) As Boolean

        Try

            ' StringSplitOptions.None keeps empty pieces, such as text after the last [%GO%]; the
            ' cUtilCadena.IsNull test decides which pieces are skipped.
            Dim _Lotes() As String = Me.scriptSQL.Split(New String() {"[%GO%]"}, StringSplitOptions.None)
            Dim iLote As Integer
            For iLote = 0 To _Lotes.Length - 1
                If Not cUtilCadena.IsNull(_Lotes(iLote)) Then
                    aBD.EjecutarComando(_Lotes(iLote))
                End If
            Next
            Me.Ok = True
        Catch ex As Exception
            Mensaje = ex.Message
            Me.Ok = False
        End Try

        ' Ok is set in both branches, so .Value does not throw here.
        Return Me.Ok.Value

    End Function

End Class
