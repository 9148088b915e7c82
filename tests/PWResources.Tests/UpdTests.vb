''' <summary>
''' cUpd on a database of its own: the script lists of each engine and data model, and the version
''' kept in OPCIONES.
''' </summary>
Public Class UpdTests

    Private Shared Function Pendientes(ByVal bd As cbasedatos, Optional ByVal Modelo As enum_DatamodelVersion = enum_DatamodelVersion.CATALOGFORMULARIODESIGNER, Optional ByVal ActualizarVersion As Boolean = False) As String()
        Dim Mensaje As String = String.Empty
        Return New cUpd(bd, Modelo).CheckAll(Mensaje, ActualizarVersion).Select(Function(s) s.GetType().Name).ToArray()
    End Function

    ''' <summary>
    ''' Runs the given scripts instead of an engine's list, for the bookkeeping rules.
    ''' </summary>
    Private Class cUpdLista
        Inherits cUpd
        Private ReadOnly pLista As List(Of cScript)
        Sub New(ByVal aBD As cbasedatos, ByVal ParamArray aLista() As cScript)
            MyBase.New(aBD, enum_DatamodelVersion.CATALOGFORMULARIODESIGNER)
            Me.pLista = aLista.ToList()
        End Sub
        Public Overrides Function AllScripts(ByRef Mensaje As String) As List(Of cScript)
            Return Me.pLista
        End Function
    End Class

    <Fact>
    Sub PostgreSQL_pendientes_en_orden_y_version_guardada()
        Dim bd = New BDPrueba().BD("postgresql")
        Assert.Equal({"CS_PGSQL_00000_Exists", "CS_PGSQL_0001_Revision", "CS_PGSQL_01170_DiagramaWF", "CS_PGSQL_01120_VISTA_BUSQUEDA_CALCULO", "CS_PGSQL_01110_P2P", "CS_PGSQL_01160_AutenticacionPlan", "CS_PGSQL_01180_CtrlAccesProced_WebService", "CS_OK"}, Pendientes(bd))
        Dim Mensaje As String = String.Empty
        Assert.True(New CS_PGSQL_00000_Exists(20180610).Execute(bd, Mensaje), Mensaje)
        Assert.Equal("CS_PGSQL_0001_Revision", Pendientes(bd, ActualizarVersion:=True).First())
        Assert.Equal(20180610, New cUpd(bd, enum_DatamodelVersion.CATALOGFORMULARIODESIGNER).Check_VERSION_BBDD_PLANWEB())
    End Sub

    <Theory>
    <InlineData("2012", True)>
    <InlineData("2005", False)>
    Sub Clasico_vista_busqueda_solo_despues_de_2005(ByVal version As String, ByVal ConVista As Boolean)
        Dim Nombres = Pendientes(New BDPrueba().BD("sqlserver", version))
        Assert.Equal("CS_00000_Exists", Nombres.First())
        Assert.Equal(ConVista, Nombres.Contains("CS_01120_VISTA_BUSQUEDA_CALCULO"))
        Assert.Equal(If(ConVista, 27, 26), Nombres.Length)
    End Sub

    <Fact>
    Sub CFD_lista_del_modelo_CFD()
        Assert.Equal({"CS_00000_Exists", "CFD_CS_00010_PWCatalogProcesoBoton", "CS_00020_SYS_TokenAccesos", "CS_00021_SYS_Credencial",
                      "CFD_CS_00120_Campos_FechaHora_FechaHoraSegundos_Hora", "CFD_CS_00121_Editor_HTML", "CS_00150_CATALOGPRO", "CS_01060_CamposSemaforo",
                      "CS_00140_SYS_EsquemaXML", "CS_00130_Auditoria", "CS_CFD_01100_TipoCampos_P2P", "CFD_CS_01050_Modelo_Responsive", "CFD_CS_00011_Revision",
                      "CS_OK", "CS_01120_VISTA_BUSQUEDA_CALCULO", "CS_CFD_01170_DiagramaWF", "CS_CFD_01110_P2P", "CS_CFD_01130_DiagramaMindMap",
                      "CS_01140_Tablas_JavaMail", "CS_011500_MotorDeReglas", "CS_00151_Culture_diccionario_Timezone", "CS_01160_AutenticacionPlan",
                      "CS_01180_CtrlAccesProced_WebService", "CS_OK"},
                     Pendientes(New BDPrueba().BD("sqlserver"), enum_DatamodelVersion.CFD_))
    End Sub

    <Theory>
    <InlineData("11", "CS_ORA11_01180_CtrlAccesProced_WebService")>
    <InlineData("12", "CS_ORA12_01180_CtrlAccesProced_WebService")>
    Sub Oracle_script_de_webservice_segun_version(ByVal version As String, ByVal Esperado As String)
        Assert.Equal({"CS_ORA_0001_Revision", "CS_ORA_00151_Timezone", "CS_ORA_00150_CATALOGPRO", "CS_ORA_01100_TipoCampos_P2P",
                      "CS_ORA_01120_VISTA_BUSQUEDA_CALCULO", "CS_ORA_01170_DiagramaWF", "CS_ORA_CFD_01110_P2P", Esperado,
                      "CS_ORA_00151_Timezone", "CS_ORA_01160_AutenticacionPlan", "CS_OK"},
                     Pendientes(New BDPrueba().BD("oracle", version)))
    End Sub

    <Fact>
    Sub Version_ultima_deja_solo_los_scripts_de_cada_vez()
        Dim bd = New BDPrueba().BD("postgresql")
        Call New cUpd(bd, enum_DatamodelVersion.CATALOGFORMULARIODESIGNER).Set_VERSION_BBDD_PLANWEB(cUpd.ULTIMAVERSION)
        Assert.Equal({"CS_PGSQL_01160_AutenticacionPlan", "CS_PGSQL_01180_CtrlAccesProced_WebService"}, Pendientes(bd))
    End Sub

    <Fact>
    Sub Version_avanza_solo_por_los_primeros_existentes()
        Dim prueba As New BDPrueba(), bd = prueba.BD("sqlserver")
        Dim upd As New cUpd(bd, enum_DatamodelVersion.CATALOGFORMULARIODESIGNER)
        ' Nothing installed: nothing is recorded, and the first scripts stay pending.
        Assert.Equal("CS_00000_Exists", Pendientes(bd, ActualizarVersion:=True).First())
        Assert.Equal(-1, upd.Check_VERSION_BBDD_PLANWEB())
        Assert.Equal("CS_00000_Exists", Pendientes(bd).First())
        ' The first exists, the second does not: a later existing script does not count.
        Dim Mensaje As String = String.Empty
        Assert.True(New CS_PGSQL_00000_Exists(0).Execute(bd, Mensaje), Mensaje)
        bd.EjecutarComando("CREATE TABLE CATALOGPRO (nombre varchar)")
        Assert.Equal("cS_00010_PWCatalogProcesoBoton", Pendientes(bd, ActualizarVersion:=True).First())
        Assert.Equal(20171001, upd.Check_VERSION_BBDD_PLANWEB())
    End Sub

    <Fact>
    Sub Version_ni_la_mueve_un_opcional_ni_baja()
        Dim bd = New BDPrueba().BD("postgresql")
        Dim Mensaje As String = String.Empty
        Dim Funciones As New CS_PGSQL_00000_Exists(20180610), Opcional As New CS_PGSQL_01160_AutenticacionPlan(20181116)
        Assert.True(Funciones.Execute(bd, Mensaje) AndAlso Opcional.Execute(bd, Mensaje), Mensaje)
        Dim upd As New cUpdLista(bd, Funciones, Opcional)
        upd.CheckAll(Mensaje, True)
        Assert.Equal(20180610, upd.Check_VERSION_BBDD_PLANWEB())
        upd.Set_VERSION_BBDD_PLANWEB(20181116)
        upd.CheckAll(Mensaje, True)
        Assert.Equal(20181116, upd.Check_VERSION_BBDD_PLANWEB())
    End Sub

    <Fact>
    Sub Version_en_OPCIONES_se_inserta_y_luego_se_actualiza()
        Dim prueba As New BDPrueba(), upd As New cUpd(prueba.BD("postgresql"), enum_DatamodelVersion.CATALOGFORMULARIODESIGNER)
        Assert.Equal(-1, upd.Check_VERSION_BBDD_PLANWEB())
        upd.Set_VERSION_BBDD_PLANWEB(20180610)
        Assert.Equal(20180610, upd.Check_VERSION_BBDD_PLANWEB())
        Assert.Equal("¬VERSION DE LA METADATA PARA LA WEB (NO CAMBIAR A MANO)", prueba.Leer("SELECT TEXTO FROM OPCIONES WHERE CLAVE = 'VERSION_BBDD_PLANWEB'"))
        prueba.Leer("UPDATE OPCIONES SET TEXTO = 'propio'")
        upd.Set_VERSION_BBDD_PLANWEB(20181116)
        Assert.Equal(20181116, upd.Check_VERSION_BBDD_PLANWEB())
        Assert.Equal("propio", prueba.Leer("SELECT TEXTO FROM OPCIONES"))
        Assert.Equal("1", prueba.Leer("SELECT COUNT(*) FROM OPCIONES"))
    End Sub

End Class
