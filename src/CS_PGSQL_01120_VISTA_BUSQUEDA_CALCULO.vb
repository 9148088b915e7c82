''' <summary>
''' Builds, in the constructor, a PostgreSQL statement that creates or replaces the view
''' CFD_LISTACALCULOS, which gathers the SQL and script snippets kept in form-designer, data-type,
''' workflow, repository, script, mail-event, configuration, role and process-button tables into one
''' searchable list. Every UNION ALL branch must return the same ten columns in the same order:
''' form, element, element kind, an empty varchar slot, the snippet text, a detail label, source
''' table, composite ID, edit form and edit id. PostgreSQL names the view's columns from the first
''' branch only, so aliases written in later branches, such as IDFORM, have no effect. CREATE OR
''' REPLACE VIEW fails if an existing view's columns would change name, type or order, so a new
''' column can only be added at the end of every branch.
''' </summary>
Public Class CS_PGSQL_01120_VISTA_BUSQUEDA_CALCULO
    Inherits CS_01120_VISTA_BUSQUEDA_CALCULO


    ''' <summary>
    ''' The aFv argument is passed to the base constructor unchanged; this class adds only the view
    ''' text.
    ''' </summary>
    Public Sub New(ByVal aFv As System.Int64)
     ' Visual Basic requires the base constructor to run first, so the scriptSQL assignment below
     ' replaces whatever value the base constructor left in it.
     MyBase.New(aFv)
' Advanced-property branches keep rows where valor is null or empty, meaning the property comes
' from its SQL. Element kind follows the first character of campo, '^' for tab or block and '_'
' for design element. The tipo CASE has no ELSE, so an unlisted tipo makes the whole DETALLE null.
' For example, form F, field C and tipo 1 give DETALLE 'TIPO 1: ONCHANGE' and ID 'F|C|1'. For tipo
' 106 fields, subtipo1 'a|b|c' yields WHERE text 'a' and edit action 'c', and the result is empty
' when a separator is missing.
scriptSQL = "
CREATE OR REPLACE VIEW CFD_LISTACALCULOS AS
SELECT CatalogFormularioDesigner AS FORMULARIO, CatalogFormularioDesigner AS ELEMENTO, 'Formulario' AS TIPOELEMENTO,
    '' AS CALCULO_VARCHAR, dynaform AS CALCULO_TEXT,
    'FORMULARIO CONDICIONAL' AS DETALLE, 'CFD_CONDICIONAL' AS TABLA,
    CatalogFormularioDesigner || '|COND' AS ID,
    'cfd_condicional.edicion' AS EDITFORM, -- formulario para openform
    CAST(id AS character varying(10)) AS EDITID --	id para editar el formulario
FROM CFD_CONDICIONAL
UNION ALL
SELECT catalogformulariodesigner , CatalogFormularioDesigner , 'Formulario',
    '' , Dynavalidador , 
    'VALIDADOR', 'CFD_VALIDADOR' ,
    CatalogFormularioDesigner || '|VAL',
    'cfd_validador.edicion',
    CAST(id AS character varying(10))
FROM CFD_VALIDADOR
UNION ALL
SELECT CatalogFormularioDesigner AS FORMULARIO, CAMPO AS ELEMENTO,
    CASE
        WHEN CatalogFormularioDesigner = campo THEN 'Formulario'
        WHEN SUBSTR(campo,1,1) = '^' THEN 'Tab/Bloque'
        WHEN SUBSTR(campo,1,1) = '_' THEN 'Elem. Diseño'
        ELSE 'Campo'
    END AS TIPOELEMENTO,
    '' AS CALCULO_VARCHAR, Calculo AS CALCULO_TEXT,
    'TIPO ' || CAST(Tipo AS character varying(5)) || ': ' ||
    		CASE tipo
    			WHEN 0 THEN 'GENERAL (OBSOLETO)'
    			WHEN 1 THEN 'ONCHANGE'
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
    		END,
    'CFD_CALCULO'  AS TABLA,
    CatalogFormularioDesigner || '|' || Campo || '|' || CAST(Tipo AS character varying(5)) AS ID,
    CatalogFormularioDesigner AS EDITFORM,
    		'' AS IDFORM
FROM CFD_CALCULO
UNION ALL
SELECT Nombre AS FORMULARIO, Campo AS ID, 'Campo',
    '' AS CALCULO_VARCHAR, SQL AS CALCULO_TEXT, 
    'PROP. AVANZADAS CAMPO: ' || Propiedad AS DETALLE, 'CFD_CAMPO_PA' AS TABLA,
    Nombre || '|' || Campo || '|' || Propiedad,
    nombre AS EDITFORM,
    '' AS IDFORM
FROM CFD_CAMPO_PA WHERE COALESCE(valor,'')=''
UNION ALL
    SELECT CatalogFormularioDesigner, CatalogFormularioDesigner, 'Formulario',
    '' AS CALCULO_VARCHAR, SQL, 
    'PROP. AVANZADAS FORM: ' || Propiedad, 'CFD_TABLAANEXA_PA',
    CatalogFormularioDesigner || '|' || Propiedad,
    CatalogFormularioDesigner, -- editform
    '' -- editid
FROM CFD_TABLAANEXA_PA WHERE COALESCE(valor,'')='' 
UNION ALL
    SELECT TAB.RFormulario, '^' || CAST(TabId AS character varying(10)), 'Bloque',
    '', sql, 
    'PROP. AVANZADAS BLOQUE: ' || Propiedad, 'CFD_TAB_PA',
    '^' || CAST(TabId AS character varying(10)) || '|' || propiedad,
    tab.RFormulario, --editform
    '' --editid
FROM CFD_TAB_PA PA 
    INNER JOIN CFD_TAB TAB ON PA.TabId = TAB.ID
WHERE COALESCE(valor,'')='' AND TAB.Tipo = 1
UNION ALL
SELECT  ANEXATAB.CatalogFormularioDesigner,
        '^' || CAST(TAB.ID AS character varying(10)),
		'TAB',
        '', --calculo varchar
        SQL,
        'PROP. AVANZADAS TAB: ' || Propiedad ,
        'CFD_TAB_PA',
		'^' || CAST(TabId AS character varying(10)) || '|' || propiedad,
		ANEXATAB.CatalogFormularioDesigner,
		CAST(TAB.ID AS character varying(10))
FROM    CFD_TAB_PA PA
		INNER JOIN CFD_TAB TAB ON PA.TabId = TAB.ID
		INNER JOIN CFD_TABLAANEXATAB ANEXATAB ON ANEXATAB.CatalogFormularioTab = TAB.Id
WHERE   COALESCE(valor,'')='' AND TAB.Tipo = 0
UNION ALL
    SELECT ED.Formulario, '_' || CAST(EdId AS character varying(10)), 'Elem. diseño',
    '' AS CALCULO_VARCHAR, SQL, 
    'PROP. AVANZADAS E.D.: ' || PA.Propiedad, 'CFD_ED_PA',
    '_' || CAST(EdId AS character varying(10)) || '|' || PA.Propiedad,
    '', --editform
    ''  --editid
FROM CFD_ED_PA PA 
    INNER JOIN cfd_ed ED ON PA.EdId = ED.ID 
WHERE COALESCE(valor,'')='' 
UNION ALL
SELECT 'N/A', CAST(ID AS character varying(10)) || ': ' || Nombre, 'Tipo de Datos',
    '' AS CALCULO_VARCHAR, SQLINIT, 
    'SQLINIT', 'CFD_TIPODATOS',
    'TD' || CAST(Id AS character varying(10)) || '|SQLINIT',
    'cfd_tipodatos.edicion',
    CAST(Id AS character varying(10))
FROM CFD_TIPODATOS WHERE ID >= 1000
UNION ALL
SELECT 'N/A', CAST(ID AS character varying(10)) || ': ' || Nombre, 'Tipo de Datos',
    '' AS CALCULO_VARCHAR, SQLINITHIJO, 
    'SQLINITHIJO','CFD_TIPODATOS',
    'TD' || CAST(Id AS character varying(10)) || '|SQLINITHIJO',
    'cfd_tipodatos.edicion',
    CAST(Id AS character varying(10))
FROM CFD_TIPODATOS
WHERE PADRE IS NOT NULL --COALESCE(PADRE,-1) <> -1 
UNION ALL
SELECT 'N/A', CAST(ID AS character varying(10)) || ': ' || Nombre, 'Tipo de Datos',
    '' AS CALCULO_VARCHAR, SqlLeerRegistro, 
    'SQLLEERREGISTRO', 'CFD_TIPODATOS',
    'TD' || CAST(Id AS character varying(10)) || '|SQLLEERREGISTRO',
    'cfd_tipodatos.edicion',
    CAST(Id AS character varying(10))
FROM CFD_TIPODATOS WHERE ID >= 1000 AND COALESCE(SqlLeerRegistro,'')<>''
UNION ALL
SELECT 'N/A', CAST(TipoId AS character varying(10)) || '|' || Propiedad, 'Tipo de Datos',
    '' AS CALCULO_VARCHAR, SQL, 
    'PROP. AVANZADAS TIPO DATO: ' || Propiedad, 'CFD_TIPODATOS_PA',
    'TD' || CAST(TipoId AS character varying(10)) || '|' || propiedad,
    '' , -- EDITFORM
    ''  -- EDITID
FROM CFD_TIPODATOS_PA
WHERE COALESCE(VALOR,'')=''
UNION ALL
SELECT 'N/A', CAST(ID AS character varying(10)) || ': ' || Texto, 'Fase',
    '' AS CALCULO_VARCHAR, DynaFormularioDesigner,
    'DYNAFORMULARIODESIGNER (FORMULARIO DINAMICO)' ,'WF_CATALOGFASE',
    'F' || CAST(Id AS character varying(10))|| '|DYNAFORM',
    'wf_ctfase.fasesxproceso',
    CAST(Id AS character varying(10))
FROM WF_CATALOGFASE
WHERE COALESCE(DynaFormularioDesigner,'')<>'' --DynaFormularioDesigner <> ''
UNION ALL
SELECT 'N/A', CAST(ID AS character varying(10)) || ': ' || Texto, 'Respuesta',
    '' AS CALCULO_VARCHAR, ExeStoreProcedure, 
    'EXESTOREPROCEDURE (ACCIÓN)','WF_CATALOGRESPUESTA',
    'R' || CAST(Id AS character varying(10)) || '|ACCION',
    'wf_ctrespuesta.bsalidasxfase',
    CAST(Id AS character varying(10))
FROM WF_CATALOGRESPUESTA
WHERE COALESCE(ExeStoreProcedure,'')<>'' 
UNION ALL
SELECT 'N/A', CAST(ID AS character varying(10)) || ': ' || Texto, 'Respuesta',
    '' AS CALCULO_VARCHAR, DynaFormularioDesigner, 
    'DYNAFORMULARIODESIGNER (FORMULARIO DINÁMICO)','WF_CATALOGRESPUESTA',
    'R' || CAST(Id AS character varying(10)) || '|DYNAFORM',
    'wf_ctrespuesta.bsalidasxfase',
    CAST(Id AS character varying(10))
FROM WF_CATALOGRESPUESTA
WHERE COALESCE(DynaFormularioDesigner,'')<>'' 
UNION ALL
SELECT 'N/A', CAST(ID AS character varying(10)) || ': ' || Texto, 'Respuesta',
    '' AS CALCULO_VARCHAR, DynaDestino, 
    'DYNADESTINO (DESTINO DINÁMICO)','WF_CATALOGRESPUESTA',
    'R' || CAST(Id AS character varying(10)) || '|DYNADEST',
    'wf_ctrespuesta.bsalidasxfase',
    CAST(Id AS character varying(10))
FROM WF_CATALOGRESPUESTA
WHERE COALESCE(DynaDestino,'')<>''
UNION ALL
SELECT 'N/A', CAST(ID AS character varying(10)) || ': ' || Texto, 'Respuesta',
    '' AS CALCULO_VARCHAR, SQLVisible, 
    'SQLVISIBLE (VISIBILIDAD)','WF_CATALOGRESPUESTA',
    'R' || CAST(Id AS character varying(10)) || '|VISIBILIDAD',
    'wf_ctrespuesta.bsalidasxfase',
    CAST(Id AS character varying(10))
FROM WF_CATALOGRESPUESTA
WHERE COALESCE(SQLVisible,'')<>''
UNION ALL
SELECT 'N/A', CAST(ID AS character varying(10)) || ': ' || Texto, 'Respuesta',
    '', SQLAvance, 
    'SQLAVANCE','WF_CATALOGRESPUESTA',
    'R' || CAST(Id AS character varying(10)) || '|AVANCE',
    'wf_ctrespuesta.bsalidasxfase',
    CAST(Id AS character varying(10))
FROM WF_CATALOGRESPUESTA
WHERE COALESCE(SQLAvance,'')<>''
UNION ALL
SELECT 'N/A', CAST(ID AS character varying(10)) || ': ' || Texto, 'Respuesta',
    '' AS CALCULO_VARCHAR, Validador, 
    'VALIDADOR (VALIDADOR)', 'WF_CATALOGRESPUESTA',
    'R' || CAST(Id AS character varying(10)) || '|VAL',
    'wf_ctrespuesta.bsalidasxfase',
    CAST(Id AS character varying(10))
FROM WF_CATALOGRESPUESTA
WHERE COALESCE(VALIDADOR,'')<>'' 
UNION ALL
SELECT 'N/A', CAST(ID AS character varying(10)) || ': ' || Nombre, 'Repositorio',
    '' AS CALCULO_VARCHAR, SQLAcceso, 
    'SQLACCESO', 'REPOSITORIO',
    'REP' || CAST(Id AS character varying(10)) || '|SQLACCESO',
    'repositorio.dsgeneral',
    CAST(Id AS character varying(10))
FROM REPOSITORIO
UNION ALL
SELECT 'N/A', CAST(ID AS character varying(10)) || ': ' || Nombre, 'Repositorio',
    '' AS CALCULO_VARCHAR, SQLTitulo, 
    'SQLTITULO', 'REPOSITORIO',
    'REP' || CAST(Id AS character varying(10)) || '|SQLTITULO',
    'repositorio.dsgeneral',
    CAST(Id AS character varying(10))
FROM REPOSITORIO
UNION ALL
SELECT 'N/A', CAST(ID AS character varying(10)) || ': ' ||  Nombre, 'Repositorio',
    '' AS CALCULO_VARCHAR, SQLIdFormulario, 
    'SQLIDFORMULARIO', 'REPOSITORIO',
    'REP|' || CAST(Id AS character varying(10)) || '|SQLIDFORM',
    'repositorio.dsgeneral',
    CAST(Id AS character varying(10))
FROM REPOSITORIO
UNION ALL
SELECT 'N/A', CAST(ID AS character varying(10)) || ': ' || Nombre, 'Repositorio',
    '' AS CALCULO_VARCHAR, SqlNbFormulario, 
    'SQLNBFORMULARIO', 'REPOSITORIO',
    'REP' || CAST(Id AS character varying(10)) || '|SQLNBFORM',
    'repositorio.dsgeneral',
    CAST(Id AS character varying(10))
FROM REPOSITORIO
UNION ALL
SELECT 'N/A', CAST(id AS character varying(10)), 'Elemento Repositorio',
    '' AS CALCULO_VARCHAR, SQLFrom, 
    'SQLFORM', 'REPOSITORIOELEMENTO',
    'REPELEM' || CAST(Id AS character varying(10)) || '|SQLFORM',
    'repositorioelemento.dselementos',
    CAST(Id AS character varying(10))
FROM REPOSITORIOELEMENTO
UNION ALL
SELECT 'N/A', CAST(id AS character varying(10)), 'Elemento Repositorio',
    '' AS CALCULO_VARCHAR, SQLWhere, 
    'SQLWHERE', 'REPOSITORIOELEMENTO',
    'REP' || CAST(Id AS character varying(10)) || '|SQLWHERE',
    'repositorioelemento.dselementos',
    CAST(Id AS character varying(10))
FROM REPOSITORIOELEMENTO
UNION ALL
SELECT 'N/A', CAST(id AS character varying(10)), 'Elemento Repositorio',
    '' AS CALCULO_VARCHAR, SQLAccesoFormulario, 
    'SQLACCESOFORMULARIO', 'REPOSITORIOELEMENTO',
    'REPELEM' || CAST(Id AS character varying(10)) || '|SQLACCESO',
    'repositorioelemento.dselementos',
    CAST(Id AS character varying(10))
FROM REPOSITORIOELEMENTO
UNION ALL
SELECT 'N/A', CAST(id AS character varying(10)), 'Elemento Repositorio',
    '' AS CALCULO_VARCHAR, SQLNbFormularioEdiccion, 
    'SQLNBFORMULARIOEDICCION', 'REPOSITORIOELEMENTO',
    'REP' || CAST(Id AS character varying(10)) || '|NBFORM',
    'repositorioelemento.dselementos',
    CAST(Id AS character varying(10))
FROM REPOSITORIOELEMENTO
UNION ALL
SELECT 'N/A', nombre, 'Script Javascript',
    '' AS CALCULO_VARCHAR, value, 
    'TIPO: ' || CAST(tipo AS character varying(5)), 'CATALOGPRO',
    'CP|' || nombre,
    'catalogpro.general', --EDITFORM
    nombre -- EDITID
FROM CATALOGPRO
UNION ALL
SELECT 'N/A', CAST(id AS character varying(10)), 'Evento Javamail',
    '', txtsql,
    'EVENTO ' || CAST(id AS character varying(3)) || ': ' || 
    			CASE id
    				WHEN 1 THEN 'Antes de recibir'
    				WHEN 2 THEN 'Despues de recibir'
    				ELSE 'No soportado'
                end,
    'EMAILEVENTO', 
    'JME' || CAST(id AS character varying(10)),
    'emailevento.general', -- EDITFORM,
    CAST(id AS character varying(10)) -- EDITID
FROM EMAILEVENTO
UNION ALL
SELECT 'N/A', Objeto, 'Elemento de configuración',
    '', SQL,
    'CONFIGURACION', 'SYS_VISIBILIDADESWEB',
    'SYSVIS|' || Objeto,
    '', --EDIT FORM ==> ¿Editar sys_visibilidades?
    '' -- EDIT ID ==> ¿OBJETO O ID?
FROM SYS_visibilidadesWEB WHERE COALESCE(SQL,'') <> ''
UNION ALL
SELECT 'N/A', CAST(id AS character varying(10)), 'Rol Parametrizable',
    '', TxtSql,
    'TIPO ROL PARAMETRIZABLE: ' || NOMBRE, 'WF_CTTIPOROLPARAMETRIZABLE',
    'TRP' || CAST(Id AS character varying(10)),
    'wf_cttiporolparametrizable.general', --EDIT FORM
    CAST(Id AS character varying(10)) --EDITID
FROM WF_CTTIPOROLPARAMETRIZABLE
UNION ALL
SELECT 'N/A', CAST(ID AS character varying(10)), 'Boton proceso',
    '',SQLTitulo,  
    'SQLTITULO', 'WF_CTPROCESOBOTON',
    'PB' || CAST(Id AS character varying(10)) || '|SQLTITULO',
    'wf_ctprocesoboton.general',
    CAST(Id AS character varying(10))
FROM WF_CTPROCESOBOTON
WHERE COALESCE(SQLTitulo,'')<>''
UNION ALL
SELECT 'N/A', CAST(ID AS character varying(10)), 'Boton proceso',
    '', SQLTooltip,  
    'SQLTOOLTIP', 'WF_CTPROCESOBOTON',
    'PB' || CAST(Id AS character varying(10)) || '|TOOLTIP',
    'wf_ctprocesoboton.general',
    CAST(Id AS character varying(10))
FROM WF_CTPROCESOBOTON
WHERE COALESCE(SQLTooltip,'')<>''
UNION ALL
SELECT 'N/A', CAST(ID AS character varying(10)), 'Boton proceso',
    '', SQLAccion,  
    'SQLACCION', 'WF_CTPROCESOBOTON',
    'PB' || CAST(Id AS character varying(10)) || '|SQLACCION',
    'wf_ctprocesoboton.general',
    CAST(Id AS character varying(10))
FROM WF_CTPROCESOBOTON
WHERE COALESCE(SQLACCION,'')<>''
UNION ALL
SELECT 'N/A', CAST(ID AS character varying(10)), 'Boton proceso',
    '', SQLAcceso,  
    'SQLACCESO', 'WF_CTPROCESOBOTON',
    'PB' || CAST(Id AS character varying(10)) || '|SQLACCESO',
    'wf_ctprocesoboton.general',
    CAST(Id AS character varying(10))
FROM WF_CTPROCESOBOTON
WHERE COALESCE(SQLAcceso,'')<>''
UNION ALL
SELECT Nombre, Campo, 'Campo formulario (subtipo1)',
    '',
    case
    when strpos(subtipo1,'|') = 0 then ''
    else SUBSTR(SUBTIPO1, 1, strpos(subtipo1,'|')-1)
    end,
    'CONDICION WHERE','CFD_CAMPO',
    NOMBRE || '|' || CAMPO || '|WHERE',
    Nombre, --EDITFORM
    ''  --EDITID
FROM CFD_CAMPO
WHERE tipo = 106 
UNION ALL
SELECT NOMBRE, CAMPO, 'Campo formulario (subtipo1)',
    '',
    case
        when strpos(subtipo1,'|') = 0 then ''
		when strpos(substring(subtipo1, strpos(subtipo1,'|')+1, length(subtipo1)),'|') = 0 then ''
        else substring(
				substring(subtipo1, strpos(subtipo1,'|')+1, length(subtipo1)),
				strpos(substring(subtipo1, strpos(subtipo1,'|')+1, length(subtipo1)),'|')+1,
				length(subtipo1)
			)
    end,
    'ACCION AL EDITAR','CFD_CAMPO',
    NOMBRE || '|' || CAMPO || '|ACCIONEDIT',
    Nombre, --EDITFORM
    ''  --EDITID
FROM CFD_CAMPO
WHERE TIPO = 106; 
"
    End Sub


End Class
