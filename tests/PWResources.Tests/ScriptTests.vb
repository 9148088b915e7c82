''' <summary>
''' cScript on a database of its own: the existence checks and the batch runner.
''' </summary>
Public Class ScriptTests

    <Fact>
    Sub Execute_aplica_un_script_y_queda_instalado()
        Dim bd = New BDPrueba().BD("postgresql")
        Dim Mensaje As String = String.Empty
        Dim s As New CS_PGSQL_01160_AutenticacionPlan(20181116)
        Assert.False(s.exists(bd))
        Assert.True(New CS_PGSQL_00000_Exists(20180610).Execute(bd, Mensaje) AndAlso s.Execute(bd, Mensaje), Mensaje)
        Assert.True(s.Ok)
        Assert.True(s.exists(bd))
    End Sub

    <Fact>
    Sub Execute_se_para_en_el_primer_lote_que_falla()
        Dim prueba As New BDPrueba()
        Dim Mensaje As String = String.Empty
        Dim s As New cScript(0) With {.scriptSQL = "CREATE TABLE lotes (n int)[%GO%]INSERT INTO lotes VALUES (1)[%GO%]  [%GO%]SELECT 1/0[%GO%]INSERT INTO lotes VALUES (2)"}
        Assert.False(s.Execute(prueba.BD("postgresql"), Mensaje))
        Assert.False(s.Ok)
        Assert.Contains("division by zero", Mensaje)
        Assert.Equal("1", prueba.Leer("SELECT string_agg(n::text, ',') FROM lotes"))
    End Sub

    ''' <summary>
    ''' PostgreSQL scripts run, and run again, on tables in the default schema and on the
    ''' application's dbo schema, and leave what the pages use.
    ''' </summary>
    <Fact>
    Sub Execute_PostgreSQL_se_puede_repetir()
        Dim bd = New BDPrueba().BD("postgresql")
        Dim Mensaje As String = String.Empty
        Dim Lote As String = New CS_PGSQL_01110_P2P(0).scriptSQL.Split("[%GO%]").Single(Function(l) l.Contains("MenuFacilMostrarAlInicio"))
        Assert.True(New cScript(0) With {.scriptSQL = Lote & "[%GO%]" & Lote}.Execute(bd, Mensaje), Mensaje)
        bd.EjecutarComando("CREATE SCHEMA dbo; SET search_path TO dbo; CREATE TABLE CATALOGFORMULARIOTIPODATOS (Id int, Nombre varchar, TipoSql varchar,
            Vinculada int, TipoPGS varchar, NbTabla varchar, NbCampoId varchar, NbCampoTitulo varchar, SqlInit varchar, CatalogTipoControl int, Padre int,
            SqlInitHijo varchar, SqlLeerRegistro varchar, TiposCondicion varchar, Sistema int, FormulaSqlCamposVista varchar, Valoresfijos varchar)")
        For Each s As cScript In {New CS_PGSQL_00000_Exists(0), New CS_PGSQL_01130_DiagramaMindMap(0), New CS_PGSQL_01130_DiagramaMindMap(0), New CS_PGSQL_01140_Tablas_JavaMail(0)}
            Assert.True(s.Execute(bd, Mensaje), s.Nombre & ": " & Mensaje)
        Next
        Assert.True(New CS_PGSQL_01130_DiagramaMindMap(0).exists(bd))
        bd.EjecutarComando("INSERT INTO emailConfigCluster (nombre_maquina, ip) VALUES ('nodo', '192.168.100.200')")
    End Sub

    <Theory>
    <InlineData("T*T1|V*V1|F*F1|P*P1|C*T1*A,B", True)>
    <InlineData("T*V1", False)>
    <InlineData("V*T1", False)>
    <InlineData("F*P1", False)>
    <InlineData("P*F1", False)>
    <InlineData("T*X|T*T1", False)>
    <InlineData("C*T1*X,A|T*T1", False)>
    <InlineData("", False)>
    Sub Exists_cada_entrada_del_Check(ByVal Check As String, ByVal Esperado As Boolean)
        Dim bd = New BDPrueba().BD("postgresql")
        bd.EjecutarComando("CREATE TABLE t1 (a int, b int); CREATE VIEW v1 AS SELECT a FROM t1;
            CREATE FUNCTION f1() RETURNS int AS 'SELECT 1' LANGUAGE sql; CREATE PROCEDURE p1() AS 'SELECT 1' LANGUAGE sql;")
        Assert.Equal(Esperado, New cScript(0) With {.Check = Check}.exists(bd))
    End Sub

End Class
