' Decides which upgrade steps a database needs and tracks the schema version stored under the
' VERSION_BBDD_PLANWEB key of the OPCIONES table. AllScripts picks a list by the connection's type
' (oracle, postgresql, or otherwise classic or CFD by data model). Each list reads the stored
' version and adds steps whose threshold is above it, plus some steps added on every call.
' CheckAll asks each step whether its objects exist, collects the missing ones in list order, and
' can write back the highest version reached before the first missing step. No member here calls
' Execute on the returned steps.
Imports _Comunes

Public Class cUpd
    ''' <summary>
    ''' Equals the highest Fversion used in any of the lists below.
    ''' </summary>
    Public Const ULTIMAVERSION As Integer = 20181116

    Public LastUpdate As New cCIBFecha
    Public Scripts As New List(Of cScript)

    Protected pBD As cbasedatos = Nothing
    Protected pChecked As Boolean = False
    Protected pDatamodelVersion As enum_DatamodelVersion = enum_DatamodelVersion.CATALOGFORMULARIODESIGNER

    ''' <summary>
    ''' -1 until a list or CheckAll reads the stored value; -1 is also what
    ''' Check_VERSION_BBDD_PLANWEB returns when the key has no row.
    ''' </summary>
    Public Version As Long = -1

    Public Const VERSION_BBDD_PLANWEB As String = "VERSION_BBDD_PLANWEB"
    Protected Const VERSION_BBDD_PLANWEB_TEXTO As String = "¬VERSION DE LA METADATA PARA LA WEB (NO CAMBIAR A MANO)"

    Sub New(ByVal aBD As cbasedatos, ByVal aDataModelVersion As enum_DatamodelVersion)
        Me.pBD = aBD
        Me.pDatamodelVersion = aDataModelVersion
    End Sub

    ''' <summary>
    ''' Reads VALOR for the key. An empty result gives -1; otherwise the first column is read
    ''' through CampoNumSiExiste(0, 0).
    ''' </summary>
    Function Check_VERSION_BBDD_PLANWEB() As Long
        Dim SQL As cQueryGen = Me.pBD.NewQueryGenerator
        SQL.Columnas.Add(New cQueryGen.cExpCol("VALOR"))
        SQL.Table = "OPCIONES"
        SQL.WhereCondition.Condiciones.Add(cQueryGen._Str2SimpleCond("CLAVE=" & cUtilCadena.SQL(VERSION_BBDD_PLANWEB, True, -1)))
        Dim RS As cSelect_ = SQL.Build_And_Execute_Select()
        If RS.EOF Then
            Return -1
        Else
            Return RS.CampoNumSiExiste(0, 0)
        End If
    End Function

    ''' <summary>
    ''' Inserts key, value and TEXTO description when the read gives -1, otherwise updates VALOR on
    ''' the existing row. The value is written as text, and -1 is returned in both branches.
    ''' </summary>
    Function Set_VERSION_BBDD_PLANWEB(ByVal FVersionActual As Long) As Long
        Dim dbVersion As Long = Me.Check_VERSION_BBDD_PLANWEB(), SQL As cQueryGen = Me.pBD.NewQueryGenerator
        SQL.Table = "OPCIONES"
        SQL.Values.Add(New cQueryGen.cParam2Insert("PV", FVersionActual.ToString, cQueryGen.eTipoDato.str_, "VALOR"))
        If dbVersion < 0 Then
            SQL.TipoOperacion = cQueryGen.eTipoOperacion.insert_
            SQL.Values.Add(New cQueryGen.cParam2Insert("PK", VERSION_BBDD_PLANWEB, cQueryGen.eTipoDato.str_, "CLAVE"))
            SQL.Values.Add(New cQueryGen.cParam2Insert("PD", VERSION_BBDD_PLANWEB_TEXTO, cQueryGen.eTipoDato.str_, "TEXTO"))
            SQL.Build_And_Execute_Insert()
        Else
            SQL.TipoOperacion = cQueryGen.eTipoOperacion.update_
            SQL.WhereCondition.Condiciones.Add(cQueryGen._Str2SimpleCond("CLAVE='VERSION_BBDD_PLANWEB'"))
            SQL.Build_And_Execute_Update()
        End If
        Return -1
    End Function

    ''' <summary>
    ''' Does no work and reports success.
    ''' </summary>
    Public Overridable Function UpdateAll(ByVal Mensaje As String) As Boolean
        Return True
    End Function

    Public Overridable Function CheckAll(ByRef Mensaje As String, ByVal ActualizarVersion As Boolean) As List(Of cScript)
        Dim Scr = Me.AllScripts(Mensaje)
        Dim Scr2Run As New List(Of cScript)
        ' The lists raise Version while they are built; the count starts again from the stored one.
        Version = Me.Check_VERSION_BBDD_PLANWEB()

        ' Revisa que scripts hay que ejecutar
        For Each s In Scr
            ' A missing step is queued. Once anything is queued, later steps that exist are still
            ' checked but no longer raise Version.
            If Not s.exists(Me.pBD) Then
                Scr2Run.Add(s)
            Else
                ' Example: CS_OK has an empty Check and is always queued, so in the classic list
                ' stored at 20180101, with every step present, Version stops at
                ' CS_00011_Revision's 20180117.
                If (Scr2Run.Count = 0) Then
                    If (Not s.Opcional) Then
                        Version = s.Fversion
                    End If
                End If
            End If
        Next
        If (ActualizarVersion) Then
            ' The stored value is read again, so the write only moves the version upward.
            If (Version > Me.Check_VERSION_BBDD_PLANWEB()) Then
                Me.Set_VERSION_BBDD_PLANWEB(Version)
            End If
        End If
        Return Scr2Run
    End Function

    Public Overridable Function AllScripts(ByRef Mensaje As String) As List(Of cScript)
        ' type is compared as exact lowercase text; any other value falls to the data-model
        ' choice.
        Select Case Me.pBD.type
            Case "oracle"
                Return Me.AllScripts_Oracle(Mensaje)
            Case "postgresql"
                Return Me.AllScripts_PgSQL(Mensaje)
            Case Else
                If (Me.pDatamodelVersion = enum_DatamodelVersion.CFD_) Then
                    Return Me.AllScripts_CFD(Mensaje)
                Else
                    Return Me.AllScripts_Clasic(Mensaje)
                End If
        End Select

    End Function

    Public Overridable Function AllScripts_Clasic(ByRef Mensaje As String) As List(Of cScript)
        Me.Version = Me.Check_VERSION_BBDD_PLANWEB()
        Dim Scr As New List(Of cScript)

        ' Below 20170000, Version is raised to 20171001 and the base set is added with that
        ' Fversion. The next block then also matches and raises Version to 20171010, so later
        ' thresholds are compared against 20171010.
        If (Me.Version < 20170000) Then

            Me.Version = 20171001
            Scr.Add(New CS_00000_Exists(Me.Version))
            Scr.Add(New cS_00010_PWCatalogProcesoBoton(Me.Version))

            Scr.Add(New CS_00020_SYS_TokenAccesos(Me.Version))
            Scr.Add(New CS_00021_SYS_Credencial(Me.Version))

            Scr.Add(New CS_00100_Propiedades_Avanzadas_Para_formularios(Me.Version))
            Scr.Add(New CS_00110_PLAN_pc_GenerarEsquemaXMLFormulario(Me.Version))
            Scr.Add(New CS_00120_Campos_FechaHora_FechaHoraSegundos_Hora(Me.Version))
            Scr.Add(New CS_00121_Editor_HTML(Me.Version))
            Scr.Add(New CS_00130_Auditoria(Me.Version))
            Scr.Add(New CS_00150_CATALOGPRO(Me.Version))

            Scr.Add(New CS_01060_CamposSemaforo(Me.Version))
        End If
        If (Me.Version < 20171010) Then

            Me.Version = 20171010
            Scr.Add(New CS_00140_SYS_EsquemaXML(Me.Version))
        End If
        ' From here, blocks pass their version directly and leave Me.Version at the stored or
        ' raised value.
        If (Me.Version < 20171129) Then
            Scr.Add(New CS_00130_Auditoria(20171129))
        End If

        If (Me.Version < 20171214) Then
            Scr.Add(New CS_01100_TipoCampos_P2P(20171214))
        End If

        If (Me.Version < 20180102) Then
            Scr.Add(New CS_01050_Modelo_Responsive(20180102))
        End If
        If (Me.Version < 20180109) Then
            Scr.Add(New CS_01090_Vistas_CFD_Para_PLAN2PLAN(20180109))
        End If
        If (Me.Version < 20180117) Then
            Scr.Add(New CS_00011_Revision(20180117))
        End If

        If (Me.Version < 20180222) Then
            Scr.Add(New CS_OK(20180222))
        End If

        ' AndAlso skips the version text when the threshold fails; otherwise CInt converts
        ' pBD.version and throws if it is not numeric. Only versions above 2005 get this step.
        If (Me.Version < 20181026 AndAlso CInt(Me.pBD.version) > 2005) Then
            Scr.Add(New CS_01120_VISTA_BUSQUEDA_CALCULO(20181026))
        End If

        ' Blocks are independent, so Fversion is not sorted: 20181026 comes before 20180808 here.
        If (Me.Version < 20180808) Then
            Scr.Add(New CS_01170_DiagramaWF(20180808))
        End If

        If (Me.Version < 20181116) Then
            Scr.Add(New CS_01110_P2P(20181116))
        End If
        ' Added on every call whatever the stored version; their own Check lets CheckAll skip them
        ' once applied.
        Scr.Add(New CS_01130_DiagramaMindMap(20181116))
        Scr.Add(New CS_011500_MotorDeReglas(20181116))
        Scr.Add(New CS_00151_Culture_diccionario_Timezone(20181116))


        Scr.Add(New CS_01160_AutenticacionPlan(20181116))
        Scr.Add(New CS_01180_CtrlAccesProced_WebService(20181116))

        If (Me.Version < 20181116) Then
            Scr.Add(New CS_OK(20181116))
        End If

        Return Scr
    End Function
    ''' <summary>
    ''' Same scheme as the classic list with CFD variants. Below 20170000, Version becomes 20171001
    ''' but is not raised to 20171010. CS_01140_Tablas_JavaMail is added on every call.
    ''' </summary>
    Public Overridable Function AllScripts_CFD(ByRef Mensaje As String) As List(Of cScript)

        Me.Version = Me.Check_VERSION_BBDD_PLANWEB()
        Dim Scr As New List(Of cScript)

        If (Me.Version < 20170000) Then

            Me.Version = 20171001
            'versiones con CFD_
            Scr.Add(New CS_00000_Exists(Me.Version))
            Scr.Add(New CFD_CS_00010_PWCatalogProcesoBoton(Me.Version))

            Scr.Add(New CS_00020_SYS_TokenAccesos(Me.Version))
            Scr.Add(New CS_00021_SYS_Credencial(Me.Version))

            Scr.Add(New CFD_CS_00120_Campos_FechaHora_FechaHoraSegundos_Hora(Me.Version))
            Scr.Add(New CFD_CS_00121_Editor_HTML(Me.Version))
            Scr.Add(New CS_00150_CATALOGPRO(Me.Version))

            Scr.Add(New CS_01060_CamposSemaforo(Me.Version))
        End If
        If (Me.Version < 20171010) Then
            Scr.Add(New CS_00140_SYS_EsquemaXML(20171010))
        End If
        If (Me.Version < 20171129) Then
            Scr.Add(New CS_00130_Auditoria(20171129))
        End If

        If (Me.Version < 20171214) Then
            Scr.Add(New CS_CFD_01100_TipoCampos_P2P(20171214))
        End If

        If (Me.Version < 20180102) Then
            Scr.Add(New CFD_CS_01050_Modelo_Responsive(20180102))
        End If
        If (Me.Version < 20180117) Then
            Scr.Add(New CFD_CS_00011_Revision(20180117))
        End If
        If (Me.Version < 20180222) Then
            Scr.Add(New CS_OK(20180222))

        End If
        If (Me.Version < 20181026 AndAlso CInt(Me.pBD.version) > 2005) Then
            Scr.Add(New CS_01120_VISTA_BUSQUEDA_CALCULO(20181026))
        End If

        If (Me.Version < 20180808) Then
            Scr.Add(New CS_CFD_01170_DiagramaWF(20180808))
        End If


        If (Me.Version < 20181116) Then
            Scr.Add(New CS_CFD_01110_P2P(20181116))
        End If
        Scr.Add(New CS_CFD_01130_DiagramaMindMap(20181116))
        Scr.Add(New CS_01140_Tablas_JavaMail(20181116))
        Scr.Add(New CS_011500_MotorDeReglas(20181116))
        Scr.Add(New CS_00151_Culture_diccionario_Timezone(20181116))

        Scr.Add(New CS_01160_AutenticacionPlan(20181116))
        Scr.Add(New CS_01180_CtrlAccesProced_WebService(20181116))

        If (Me.Version < 20181116) Then
            Scr.Add(New CS_OK(20181116))
        End If

        Return Scr
    End Function

    Public Overridable Function AllScripts_Oracle(ByRef Mensaje As String) As List(Of cScript)

        Me.Version = Me.Check_VERSION_BBDD_PLANWEB()
        Dim Scr As New List(Of cScript)

        ' No base-set raise here: below 20180221 four steps are added with that Fversion, and
        ' Version keeps the stored value.
        If (Me.Version < 20180221) Then

            Scr.Add(New CS_ORA_0001_Revision(20180221))
            Scr.Add(New CS_ORA_00151_Timezone(20180221))
            Scr.Add(New CS_ORA_00150_CATALOGPRO(20180221))

            Scr.Add(New CS_ORA_01100_TipoCampos_P2P(20180221))
        End If
        If (Me.Version < 20181022) Then
            Scr.Add(New CS_ORA_01120_VISTA_BUSQUEDA_CALCULO(20181022))
        End If
        If (Me.Version < 20180808) Then
            Scr.Add(New CS_ORA_01170_DiagramaWF(20180808))
        End If

        If (Me.Version < 20181116) Then
            Scr.Add(New CS_ORA_CFD_01110_P2P(20181116))
        End If

        ' pBD.version compared as text: exactly "11" selects the 11 step, any other value the 12
        ' step.
        If (Me.pBD.version = "11") Then
            Scr.Add(New CS_ORA11_01180_CtrlAccesProced_WebService(20181116))

        Else
            Scr.Add(New CS_ORA12_01180_CtrlAccesProced_WebService(20181116))

        End If
        ' When the stored version is below 20180221, CS_ORA_00151_Timezone appears twice, with
        ' Fversions 20180221 and 20181116.
        Scr.Add(New CS_ORA_00151_Timezone(20181116))
        Scr.Add(New CS_ORA_01160_AutenticacionPlan(20181116))

        If (Me.Version < 20181116) Then
            Scr.Add(New CS_OK(20181116))
        End If

        Return Scr
    End Function
    ''' <summary>
    ''' PostgreSQL list, built like the Oracle one and read from the stored version without any
    ''' raise.
    ''' </summary>
    Public Overridable Function AllScripts_PgSQL(ByRef Mensaje As String) As List(Of cScript)
        Me.Version = Me.Check_VERSION_BBDD_PLANWEB()
        Dim Scr As New List(Of cScript)
        If (Me.Version < 20180610) Then

            Scr.Add(New CS_PGSQL_00000_Exists(20180610))
            Scr.Add(New CS_PGSQL_0001_Revision(20180610))

        End If

        If (Me.Version < 20180808) Then
            Scr.Add(New CS_PGSQL_01170_DiagramaWF(20180808))
        End If

        If (Me.Version < 20181022) Then
            Scr.Add(New CS_PGSQL_01120_VISTA_BUSQUEDA_CALCULO(20181022))
        End If

        If (Me.Version < 20181116) Then
            Scr.Add(New CS_PGSQL_01110_P2P(20181116))
        End If
        Scr.Add(New CS_PGSQL_01160_AutenticacionPlan(20181116))
        Scr.Add(New CS_PGSQL_01180_CtrlAccesProced_WebService(20181116))

        If (Me.Version < 20181116) Then
            Scr.Add(New CS_OK(20181116))
        End If


        Return Scr
    End Function

End Class
