''' <summary>
''' Defines an installation script, a cScript subclass, whose constructor only sets metadata and a
''' SQL text that drops and recreates the view dbo.CFD_LISTACALCULOS for the code finder. The view
''' joins, with UNION ALL, every place in the form designer, workflow, repository, data types, mail
''' events and configuration tables that stores a calculation or SQL fragment. All branches share
''' one shape: owning form (or 'N/A' when none), element, element kind, short code, long code, a
''' readable detail, source table, a composite ID, and the edit form and id to open. Nothing here
''' runs the SQL; that happens wherever the inherited script members are consumed.
''' </summary>
Public Class CS_01120_VISTA_BUSQUEDA_CALCULO
Inherits cScript

    ''' <summary>
    ''' Takes aFv and hands it to the base constructor unchanged, so this class adds no handling of
    ''' that value of its own. Every other member it touches is an inherited property, filled once
    ''' here.
    ''' </summary>
    Public Sub New(ByVal aFv As Long)
        ' Visual Basic requires the base constructor call to be the first statement of a derived
        ' constructor, so the property assignments below must follow it.
        MyBase.New(aFv)

        ' Readable description of what the script installs; the view it creates is a flat list of
        ' calculation sources meant to be searched by the code finder.
        Me.Descripcion = "VISTA PARA USAR EL BUSCADOR DE CÓDIGO"
        ' Script name, the class name without its CS_ prefix. The view it builds has a different
        ' name, CFD_LISTACALCULOS, set inside the SQL text below.
        Me.Nombre = "01120_VISTA_BUSQUEDA_CALCULO"
        ' Left empty; how an empty Check is interpreted depends on the inherited script logic, not
        ' on this class.
        Me.Check = ""
        ' The script drops the view when it exists and recreates it, so running it again replaces
        ' the definition; [%GO%] marks the batch break, needed because CREATE VIEW must start its
        ' own batch. Column names come only from the first SELECT, so later aliases such as 'Tipo
        ' Elemento' or IDFORM are ignored. Short code goes in CALCULO_VARCHAR and long code in
        ' CALCULO_TEXT, the other being '', so a search must check both. Example: CFD_CALCULO row
        ' form 'CLIENTES', Campo 'NIF', Tipo 1 gives ID 'CLIENTES|NIF|1' and DETALLE 'TIPO 1:
        ' ONCHANGE / FORMULA'; an unlisted Tipo makes the CASE NULL, and under default NULL
        ' concatenation DETALLE too.
        Me.scriptSQL = "
    IF EXISTS (SELECT * FROM sys.objects WHERE name = 'CFD_LISTACALCULOS' AND type = 'V')
    DROP VIEW CFD_LISTACALCULOS

    [%GO%]
    CREATE VIEW dbo.CFD_LISTACALCULOS AS
SELECT  CatalogFormularioDesigner AS FORMULARIO ,
        CatalogFormularioDesigner AS ELEMENTO ,
		'Formulario' AS TIPOELEMENTO,	
        '' AS CALCULO_VARCHAR ,
        DynaForm AS CALCULO_TEXT ,
        'FORMULARIO CONDICIONAL' AS DETALLE ,
        'CFD_CONDICIONAL' AS TABLA ,
        CatalogFormularioDesigner + '|COND' AS ID,
		'cfd_condicional.edicion' AS EDITFORM, -- formulario para openform
		CAST(id AS VARCHAR(10)) AS EDITID --	id para editar el formulario
FROM    dbo.CFD_CONDICIONAL
UNION ALL
SELECT  CatalogFormularioDesigner ,
        CatalogFormularioDesigner ,
		'Formulario',
        '',-- CALCULO VARCHAR
        DynaValidador ,
        'VALIDADOR' ,
        'CFD_VALIDADOR' ,
        CatalogFormularioDesigner + '|VAL',
		'cfd_validador.edicion',
		CAST(id AS VARCHAR(10))
FROM    dbo.CFD_VALIDADOR
UNION ALL
SELECT  CatalogFormularioDesigner ,
        Campo ,
		CASE
			WHEN CatalogFormularioDesigner = campo THEN 'Formulario'
			WHEN LEFT(campo,1) = '^' THEN 'Tab/Bloque'
			WHEN LEFT(campo,1) = '_' THEN 'Elem. Diseño'
			ELSE 'Campo'
		END AS 'Tipo Elemento',
        ISNULL(Calculo, '') ,
        '' , --CALCULO TEXT
        'TIPO ' + CAST(Tipo AS VARCHAR(5)) + ': ' +
		CASE tipo
			WHEN 0 THEN 'GENERAL (OBSOLETO)'
			WHEN 1 THEN 'ONCHANGE / FORMULA'
			WHEN 2 THEN 'ONCLICK'
			WHEN 3 THEN 'ONLOAD'
			WHEN 4 THEN 'HOVER'
			WHEN 102 THEN 'VALIDA DELETE - PRE DELETE'
			WHEN 103 THEN 'POST DELETE'
			WHEN 104 THEN 'PRE-INSERT - AL PULSAR NUEVO'
			WHEN 105 THEN 'POST-INSERT'
			WHEN 106 THEN 'CANCEL EDIT'
			WHEN 107 THEN 'PRE-UPDATE'
			WHEN 108 THEN 'POST-UPDATE'
			WHEN 109 THEN 'MI UPDATE'
			WHEN 110 THEN 'MI INSERT'
			WHEN 111 THEN 'MI DELETE'
			WHEN 200 THEN 'PRE-LOAD - ANTES DE CARGAR LOS DATOS'
			WHEN 201 THEN 'POST-LOAD - DESPUES DE CARGAR LOS DATOS Y/O REFRESH'
			WHEN 202 THEN 'CALCULO GENERAL'
			WHEN 203 THEN 'MI VALIDADOR (OBSOLETO)'
			WHEN 204 THEN 'PRE-INSERT (FORM)'
			WHEN 205 THEN 'PRE-UPDATE (FORM)'
			WHEN 206 THEN 'MI UPDATE (FORM)'
			WHEN 207 THEN 'MI INSERT (FORM)'
			WHEN 208 THEN 'MI DELETE (FORM)'
			WHEN 209 THEN 'POST-INSERT (FORM)'
			WHEN 210 THEN 'POST-UPDATE (FORM)'
			WHEN 211 THEN 'VALIDA DELETE - PRE DELETE (FORM)'
			WHEN 212 THEN 'POST-DELENTE (FORM)'    
		END ,
        'CFD_CALCULO' ,
        CatalogFormularioDesigner + '|' + Campo + '|'
        + CAST(Tipo AS VARCHAR(5)) AS ID,
		CatalogFormularioDesigner AS EDITFORM,
		'' AS IDFORM
FROM    dbo.CFD_CALCULO
UNION ALL
SELECT  Nombre ,
        Campo ,
		'Campo',
        '' ,--CALCULO VARCHAR
        SQL ,
        'PROP. AVANZADAS CAMPO: ' + Propiedad,
        'CFD_CAMPO_PA' ,
        Nombre + '|' + Campo + '|' + Propiedad,
		nombre AS EDITFORM,
		'' AS IDFORM
FROM    dbo.CFD_CAMPO_PA
WHERE   ISNULL(valor, '') = ''
UNION ALL
SELECT  CatalogFormularioDesigner ,
        CatalogFormularioDesigner ,
		'Formulario',
        '' , --calculo varchar
        SQL ,
        'PROP. AVANZADAS FORM: ' + Propiedad ,
        'CFD_TABLAANEXA_PA' ,
        CatalogFormularioDesigner + '|' + Propiedad,
		CatalogFormularioDesigner, -- editform
		'' -- editid
FROM    dbo.CFD_TABLAANEXA_PA
WHERE   ISNULL(valor, '') = ''
UNION ALL
SELECT  TAB.RFormulario,
        '^' + CAST(TabId AS VARCHAR(10)) ,
		'Bloque',
        '' , --calculo varchar
        SQL ,
        'PROP. AVANZADAS BLOQUE: ' + Propiedad ,
        'CFD_TAB_PA',
		'^' + CAST(TAB.ID AS VARCHAR(10))+'|'+propiedad,
		tab.RFormulario, --editform
		'' --editid
FROM    dbo.CFD_TAB_PA PA
		INNER JOIN CFD_TAB TAB ON PA.TabId = TAB.ID
WHERE   ISNULL(valor, '') = '' AND TAB.Tipo = 1
UNION ALL
SELECT  ANEXATAB.CatalogFormularioDesigner,
        '^' + CAST(TAB.ID AS VARCHAR(10)) ,
		'TAB',
        '' , --calculo varchar
        SQL ,
        'PROP. AVANZADAS TAB: ' + Propiedad ,
        'CFD_TAB_PA',
		'^' + CAST(TabId AS VARCHAR(10))+'|'+propiedad,
		ANEXATAB.CatalogFormularioDesigner,
		CAST(TAB.ID AS VARCHAR(10))
FROM    dbo.CFD_TAB_PA PA
		INNER JOIN CFD_TAB TAB ON PA.TabId = TAB.ID
		INNER JOIN CFD_TABLAANEXATAB ANEXATAB ON ANEXATAB.CatalogFormularioTab = TAB.Id
WHERE   ISNULL(valor, '') = '' AND TAB.Tipo = 0
UNION ALL
SELECT  ED.Formulario ,
        '_' + CAST(EdId AS VARCHAR(10)) ,
		'Elem. diseño',
        '' , --calculo varchar
        SQL ,
        'PROP. AVANZADAS E.D.: ' + PA.Propiedad ,
        'CFD_ED_PA',
		'_' + CAST(EdId AS VARCHAR(10)) + '|' + PA.Propiedad,
		'', --editform
		''  --editid
FROM    dbo.CFD_ED_PA PA
        INNER JOIN CFD_ED ED ON PA.EdId = ED.Id
WHERE   ISNULL(valor, '') = ''
UNION ALL
SELECT  'N/A' ,
        CAST(Id AS VARCHAR(10)) + ': ' + Nombre ,
		'Tipo de Datos',
        ISNULL(SqlInit, '') ,
        '' , -- calculo text
        'SQLINIT' ,
        'CFD_TIPODATOS',
		'TD' + CAST(Id AS VARCHAR(10)) + '|SQLINIT',
		'cfd_tipodatos.edicion',
		CAST(Id AS VARCHAR(10))
FROM    dbo.CFD_TIPODATOS
WHERE   Id >= 1000
UNION ALL
SELECT  'N/A' ,
        CAST(Id AS VARCHAR(10)) + ': ' + Nombre ,
		'Tipo de Datos',
        ISNULL(SqlInitHijo, '') ,
        '' , -- calculo text
        'SQLINITHIJO' ,
        'CFD_TIPODATOS',
		'TD' + CAST(Id AS VARCHAR(10)) + '|SQLINITHIJO',
		'cfd_tipodatos.edicion',
		CAST(Id AS VARCHAR(10))
FROM    dbo.CFD_TIPODATOS
WHERE   ISNULL(Padre, -1) <> -1
UNION ALL
SELECT  'N/A' ,
        CAST(Id AS VARCHAR(10)) + ': ' + Nombre ,
		'Tipo de Datos',
        ISNULL(SqlLeerRegistro, '') ,
        '' , --calculo text
        'SQLLEERREGISTRO' ,
        'CFD_TIPODATOS',
		'TD' + CAST(Id AS VARCHAR(10)) + '|SQLLEERREGISTRO',
		'cfd_tipodatos.edicion',
		CAST(Id AS VARCHAR(10))
FROM    dbo.CFD_TIPODATOS
WHERE   Id >= 1000
        AND ISNULL(SqlLeerRegistro, '') <> ''
UNION ALL
SELECT  'N/A' ,
        CAST(TipoId AS VARCHAR(10)) + '|' + Propiedad ,
		'Tipo de Datos',
		'', --calculo varchar
        SQL ,
        'PROP. AVANZADAS TIPO DATO: ' + Propiedad ,
        'CFD_TIPODATOS_PA',
		'TD' + CAST(TipoId AS VARCHAR(10)) + '|' +propiedad,
		'' , -- EDITFORM
		''  -- EDITID
FROM    dbo.CFD_TIPODATOS_PA
WHERE   ISNULL(valor, '') = ''
UNION ALL
SELECT  'N/A' ,
        CAST(Id AS VARCHAR(10)) + ': ' + Texto ,
		'Fase',
        '' , -- calculo varchar
        DynaFormularioDesigner ,
        'DYNAFORMULARIODESIGNER (FORMULARIO DINAMICO)' ,
        'WF_CATALOGFASE',
		'F' + CAST(Id AS VARCHAR(10))+ '|DYNAFORM',
		'wf_ctfase.fasesxproceso',
		CAST(Id AS VARCHAR(10))
FROM    dbo.WF_CATALOGFASE
WHERE   ISNULL(CAST(DynaFormularioDesigner AS VARCHAR(MAX)), '') <> ''
UNION ALL
SELECT  'N/A' ,
        CAST(Id AS VARCHAR(10)) + ': ' + Texto ,
		'Respuesta',
        '' , -- calculo varchar
        ExeStoreProcedure ,
        'EXESTOREPROCEDURE (ACCIÓN)' ,
        'WF_CATALOGRESPUESTA',
		'R' + CAST(Id AS VARCHAR(10)) + '|ACCION',
		'wf_ctrespuesta.bsalidasxfase',
		CAST(Id AS VARCHAR(10))
FROM    dbo.WF_CATALOGRESPUESTA
WHERE   ISNULL(CAST(ExeStoreProcedure AS VARCHAR(MAX)), '') <> ''
UNION ALL
SELECT  'N/A' ,
        CAST(Id AS VARCHAR(10)) + ': ' + Texto ,
		'Respuesta',
        '' ,
        DynaFormularioDesigner ,
        'DYNAFORMULARIODESIGNER (FORMULARIO DINÁMICO)' ,
        'WF_CATALOGRESPUESTA',
		'R' + CAST(Id AS VARCHAR(10)) + '|DYNAFORM',
		'wf_ctrespuesta.bsalidasxfase',
		CAST(Id AS VARCHAR(10))
FROM    dbo.WF_CATALOGRESPUESTA
WHERE   ISNULL(CAST(DynaFormularioDesigner AS VARCHAR(MAX)), '') <> ''
UNION ALL
SELECT  'N/A' ,
        CAST(Id AS VARCHAR(10)) + ': ' + Texto ,
		'Respuesta',
        '' ,
        DynaDestino ,
        'DYNADESTINO (DESTINO DINÁMICO)' ,
        'WF_CATALOGRESPUESTA',
		'R' + CAST(Id AS VARCHAR(10)) + '|DYNADEST',
		'wf_ctrespuesta.bsalidasxfase',
		CAST(Id AS VARCHAR(10))
FROM    dbo.WF_CATALOGRESPUESTA
WHERE   ISNULL(CAST(DynaDestino AS VARCHAR(MAX)), '') <> ''
UNION ALL
SELECT  'N/A' ,
        CAST(Id AS VARCHAR(10)) + ': ' + Texto ,
		'Respuesta',
        '' ,
        SQLVisible ,
        'SQLVISIBLE (VISIBILIDAD)' ,
        'WF_CATALOGRESPUESTA',
		'R' + CAST(Id AS VARCHAR(10)) + '|VISIBILIDAD',
		'wf_ctrespuesta.bsalidasxfase',
		CAST(Id AS VARCHAR(10))
FROM    dbo.WF_CATALOGRESPUESTA
WHERE   ISNULL(CAST(SQLVisible AS VARCHAR(MAX)), '') <> ''
UNION ALL
SELECT  'N/A' ,
        CAST(Id AS VARCHAR(10)) + ': ' + Texto ,
		'Respuesta',
        '' ,
        SQLAvance ,
        'SQLAVANCE' ,
        'WF_CATALOGRESPUESTA',
		'R' + CAST(Id AS VARCHAR(10)) + '|AVANCE',
		'wf_ctrespuesta.bsalidasxfase',
		CAST(Id AS VARCHAR(10))
FROM    dbo.WF_CATALOGRESPUESTA
WHERE   ISNULL(CAST(SQLAvance AS VARCHAR(MAX)), '') <> ''
UNION ALL
SELECT  'N/A' ,
        CAST(Id AS VARCHAR(10)) + ': ' + Texto ,
		'Respuesta',
        '' ,
        Validador ,
        'VALIDADOR (VALIDADOR)' ,
        'WF_CATALOGRESPUESTA',
		'R' + CAST(Id AS VARCHAR(10)) + '|VAL',
		'wf_ctrespuesta.bsalidasxfase',
		CAST(Id AS VARCHAR(10))
FROM    dbo.WF_CATALOGRESPUESTA
WHERE   ISNULL(CAST(Validador AS VARCHAR(MAX)), '') <> ''
UNION ALL
SELECT  'N/A' ,
        CAST (Id AS VARCHAR(10)) + ': ' + Nombre ,
		'Repositorio',
        '' ,
        SQLAcceso ,
        'SQLACCESO' ,
        'REPOSITORIO',
		'REP' + CAST(Id AS VARCHAR(10)) + '|SQLACCESO',
		'repositorio.dsgeneral',
		CAST (Id AS VARCHAR(10))
FROM    dbo.REPOSITORIO
UNION ALL
SELECT  'N/A' ,
        CAST (Id AS VARCHAR(10)) + ': ' + Nombre ,
		'Repositorio',
        '' ,
        SQLTitulo ,
        'SQLTITULO' ,
        'REPOSITORIO',
		'REP' + CAST(Id AS VARCHAR(10)) + '|SQLTITULO',
		'repositorio.dsgeneral',
		CAST (Id AS VARCHAR(10))
FROM    dbo.REPOSITORIO
UNION ALL
SELECT  'N/A' ,
        CAST (Id AS VARCHAR(10)) + ': ' + Nombre ,
		'Repositorio',
        '' ,
        SQLIdFormulario ,
        'SQLIDFORMULARIO' ,
        'REPOSITORIO',
		'REP|' + CAST(Id AS VARCHAR(10)) + '|SQLIDFORM',
		'repositorio.dsgeneral',
		CAST (Id AS VARCHAR(10))
FROM    dbo.REPOSITORIO
UNION ALL
SELECT  'N/A' ,
        CAST (Id AS VARCHAR(10)) + ': ' + Nombre ,
		'Repositorio',
        '' , -- calculo varchar
        SqlNbFormulario ,
        'SQLNBFORMULARIO' ,
        'REPOSITORIO',
		'REP' + CAST(Id AS VARCHAR(10)) + '|SQLNBFORM',
		'repositorio.dsgeneral',
		CAST (Id AS VARCHAR(10))
FROM    dbo.REPOSITORIO
UNION ALL
SELECT  'N/A' ,
        CAST(Id AS VARCHAR(10)) ,
		'Elemento Repositorio',
        ISNULL(SQLFrom, '') ,
        '' , -- calculo text
        'SQLFORM' ,
        'REPOSITORIOELEMENTO',
		'REPELEM' + CAST(Id AS VARCHAR(10)) + '|SQLFORM',
		'repositorioelemento.dselementos',
		CAST(Id AS VARCHAR(10))
FROM    dbo.REPOSITORIOELEMENTO
UNION ALL
SELECT  'N/A' ,
        CAST(Id AS VARCHAR(10)) ,
		'Elemento Repositorio',
        ISNULL(SQLWhere, '') ,
        '' ,
        'SQLWHERE' ,
        'REPOSITORIOELEMENTO',
		'REP' + CAST(Id AS VARCHAR(10)) + '|SQLWHERE',
		'repositorioelemento.dselementos',
		CAST(Id AS VARCHAR(10))
FROM    dbo.REPOSITORIOELEMENTO
UNION ALL
SELECT  'N/A' ,
        CAST(Id AS VARCHAR(10)) ,
		'Elemento Repositorio',
        ISNULL(SQLAccesoFormulario, '') ,
        '' ,
        'SQLACCESOFORMULARIO' ,
        'REPOSITORIOELEMENTO',
		'REPELEM' + CAST(Id AS VARCHAR(10)) + '|SQLACCESO',
		'repositorioelemento.dselementos',
		CAST(Id AS VARCHAR(10))
FROM    dbo.REPOSITORIOELEMENTO
UNION ALL
SELECT  'N/A' ,
        CAST(Id AS VARCHAR(10)) ,
		'Elemento Repositorio',
        ISNULL(SQLNbFormularioEdiccion, '') ,
        '' ,
        'SQLNBFORMULARIOEDICCION' ,
        'REPOSITORIOELEMENTO',
		'REP' + CAST(Id AS VARCHAR(10)) + '|NBFORM',
		'repositorioelemento.dselementos',
		CAST(Id AS VARCHAR(10))
FROM    dbo.REPOSITORIOELEMENTO
UNION ALL
SELECT  'N/A' ,
        nombre ,
		'Script Javascript' ,
        '' ,
        value ,
        'TIPO: ' + CAST (tipo AS VARCHAR(5)),
        'CATALOGPRO',
		'CP|'+nombre,
		'catalogpro.general', --EDITFORM
		nombre -- EDITID
FROM    CATALOGPRO
UNION ALL
SELECT  'N/A' ,
        CAST(id AS VARCHAR(10)) ,
		'Evento Javamail',
        '' ,
        txtsql ,
        'EVENTO ' + CAST(id AS VARCHAR(3)) + ': ' + 
			CASE id
				WHEN 1 THEN 'Antes de recibir'
				WHEN 2 THEN 'Despues de recibir'
				ELSE 'No soportado'
			end,
        'EMAILEVENTO',
		'JME|' + CAST(id AS VARCHAR(10)),
		'emailevento.general', -- EDITFORM,
		CAST(id AS VARCHAR(10)) -- EDITID
FROM    dbo.EMAILEVENTO
UNION ALL
SELECT  'N/A' ,
        Objeto ,
		'Elemento de configuración',
        '' , --CALCULO VARCHAR
        SQL ,
        'CONFIGURACION' ,
        'SYS_VISIBILIDADESWEB',
		'SYSVIS|' + Objeto,
		'', --EDIT FORM ==> ¿Editar sys_visibilidades?
		'' -- EDIT ID ==> ¿OBJETO O ID?
FROM    dbo.SYS_visibilidadesWEB
WHERE   ISNULL(CAST(SQL AS VARCHAR(MAX)), '') <> ''
UNION ALL
SELECT  'N/A' ,
        CAST(Id AS VARCHAR(10)) ,
		'Rol Parametrizable',
        ISNULL(TxtSql, '') ,
        '' ,
        'TIPO ROL PARAMETRIZABLE: ' + NOMBRE ,
        'WF_CTTIPOROLPARAMETRIZABLE',
		'TRP' + CAST(Id AS VARCHAR(10)),
		'wf_cttiporolparametrizable.general', --EDIT FORM
		CAST(Id AS VARCHAR(10)) --EDITID
FROM    dbo.WF_CTTIPOROLPARAMETRIZABLE
UNION ALL
SELECT  'N/A' ,
        CAST(Id AS VARCHAR(10)) ,
		'Boton proceso',
        '' ,
        SQLTitulo ,
        'SQLTITULO' ,
        'WF_CTPROCESOBOTON',
		'PB' + CAST(Id AS VARCHAR(10)) +'|SQLTITULO',
		'wf_ctprocesoboton.general',
		CAST(Id AS VARCHAR(10))
FROM    dbo.WF_CTPROCESOBOTON
WHERE   ISNULL(CAST(SQLTitulo AS VARCHAR(MAX)), '') <> ''
UNION ALL
SELECT  'N/A' ,
        CAST(Id AS VARCHAR(10)) ,
		'Boton proceso',
        '' ,
        SQLTooltip ,
        'SQLTOOLTIP' ,
        'WF_CTPROCESOBOTON',
		'PB' + CAST(Id AS VARCHAR(10)) +'|TOOLTIP',
		'wf_ctprocesoboton.general',
		CAST(Id AS VARCHAR(10))
FROM    dbo.WF_CTPROCESOBOTON
WHERE   ISNULL(CAST(SQLTooltip AS VARCHAR(MAX)), '') <> ''
UNION ALL
SELECT  'N/A' ,
        CAST(Id AS VARCHAR(10)) ,
		'Boton proceso',
        '' ,
        SQLAccion ,
        'SQLACCION' ,
        'WF_CTPROCESOBOTON',
		'PB' + CAST(Id AS VARCHAR(10)) +'|SQLACCION',
		'wf_ctprocesoboton.general',
		CAST(Id AS VARCHAR(10))
FROM    dbo.WF_CTPROCESOBOTON
WHERE   ISNULL(CAST(SQLAccion AS VARCHAR(MAX)), '') <> ''
UNION ALL
SELECT  'N/A' ,
        CAST(Id AS VARCHAR(10)) ,
		'Boton proceso',
        '' ,
        SQLAcceso ,
        'SQLACCESO' ,
        'WF_CTPROCESOBOTON',
		'PB' + CAST(Id AS VARCHAR(10)) +'|SQLACCESO',
		'wf_ctprocesoboton.general',
		CAST(Id AS VARCHAR(10))
FROM    dbo.WF_CTPROCESOBOTON
WHERE   ISNULL(CAST(SQLAcceso AS VARCHAR(MAX)), '') <> ''
UNION ALL
SELECT  Nombre,
        Campo,
		'Campo formulario (subtipo1)',
        CASE WHEN CHARINDEX('|', SubTipo1) = 0 THEN ISNULL(subtipo1,'')
			 ELSE SUBSTRING(SubTipo1, 0, CHARINDEX('|', SubTipo1)) 
		END,
        '' ,
        'CONDICION WHERE',
        'CFD_CAMPO',
		NOMBRE + '|' + CAMPO + '|WHERE',
		Nombre, --EDITFORM
		''  --EDITID
FROM    dbo.CFD_CAMPO
WHERE   Tipo = 106
UNION ALL
SELECT Nombre ,
       Campo ,
	   'Campo formulario (subtipo1)',
            CASE WHEN CHARINDEX('|',SubTipo1) = 0 THEN ''
			WHEN CHARINDEX('|', SUBSTRING(SubTipo1, CHARINDEX('|', SubTipo1)+1, LEN(cast(subTipo1 as varchar(max))))) = 0 THEN ''
	        ELSE SUBSTRING(SUBSTRING(SubTipo1, CHARINDEX('|', SubTipo1)+1, LEN(cast(SubTipo1 as varchar(max)))), CHARINDEX('|', SUBSTRING(SubTipo1, CHARINDEX('|', SubTipo1)+1, LEN(cast(SubTipo1 as varchar(max)))))+1,LEN(cast(SubTipo1 as varchar(max))))
       END ,
       '' ,
       'ACCION AL EDITAR' ,
       'CFD_CAMPO',
		NOMBRE + '|' + CAMPO + '|ACCIONEDIT',
		Nombre, --EDITFORM
		''  --EDITID
FROM    dbo.CFD_CAMPO
WHERE   Tipo = 106
"
    End Sub

End Class
