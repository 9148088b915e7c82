Public Class UpdTests

    <Fact>
    Sub PostgreSQL_todos_pendientes_en_orden()
        Dim bd = New BDPrueba().BD("postgresql")
        Dim Mensaje As String = String.Empty
        Dim lst = New cUpd(bd, enum_DatamodelVersion.CATALOGFORMULARIODESIGNER).CheckAll(Mensaje, False)
        Assert.Equal({"CS_PGSQL_00000_Exists", "CS_PGSQL_0001_Revision", "CS_PGSQL_01170_DiagramaWF", "CS_PGSQL_01120_VISTA_BUSQUEDA_CALCULO", "CS_PGSQL_01110_P2P", "CS_PGSQL_01160_AutenticacionPlan", "CS_PGSQL_01180_CtrlAccesProced_WebService", "CS_OK"}, lst.Select(Function(s) s.GetType().Name))
    End Sub

End Class
