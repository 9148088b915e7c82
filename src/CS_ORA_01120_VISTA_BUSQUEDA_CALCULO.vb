''' <summary>
''' Supplies an Oracle script that replaces the view CFD_LISTACALCULOS: the constructor passes its
''' argument to the base constructor, then sets the description, name, an empty check text and the
''' script. The view stacks, with UNION ALL, SQL or calculation text from form-designer, data-type,
''' workflow, repository, script, mail-event, configuration and process-button tables into ten
''' shared columns: form or 'N/A', element, element kind, two calculation columns, detail label,
''' source table, composite ID, and the form and id to open for editing. Some branches drop rows
''' whose text is null; others, such as REPOSITORIO and CFD_CALCULO, keep every row.
''' </summary>
Public Class CS_ORA_01120_VISTA_BUSQUEDA_CALCULO
  Inherits CS_01120_VISTA_BUSQUEDA_CALCULO

  ''' <summary>
  ''' aFv goes to the base constructor unchanged and is not read again here; every field below is
  ''' assigned after the base constructor has run, so these values replace whatever that constructor
  ''' may have put in the same members.
  ''' </summary>
  Public Sub New(ByVal aFv As Long)
    ' Visual Basic only allows MyBase.New as the first statement of a constructor, so the
    ' assignments below cannot be moved above it.
    MyBase.New(aFv)
    ' Descripcion is not referenced by the script, so editing this text changes no database
    ' object.
    Descripcion = "Tablas y vistas requeridas en el diseñador web del Plan"
    ' Nombre is a separate identifier from the view the script creates, CFD_LISTACALCULOS;
    ' renaming the view inside scriptSQL leaves this value unchanged, and changing this value does
    ' not rename the view.
    Nombre = "01120_VISTA_BUSQUEDA_CALCULO"
    Check = ""
    ' Oracle takes the result column names of a UNION ALL from the first SELECT only, so aliases
    ' in later branches such as AS ID or AS IDFORM rename nothing, and each branch must give the
    ' same ten columns in the same order. ID joins key parts with '|': form F1, field X and tipo 1
    ' give 'F1|X|1'. For CFD_CAMPO rows of tipo 106 with subtipo1 'A|B|C', the WHERE-condition
    ' branch returns 'A' and the edit-action branch returns 'C'; with no first (or second) '|' the
    ' text is null.
    scriptSQL = "
CREATE OR REPLACE VIEW CFD_LISTACALCULOS AS
SELECT CatalogFormularioDesigner AS FORMULARIO, CatalogFormularioDesigner AS ELEMENTO, 'Formulario' AS TIPOELEMENTO,
    '' AS CALCULO_VARCHAR, dynaform AS CALCULO_TEXT,
    'FORMULARIO CONDICIONAL' AS DETALLE, 'CFD_CONDICIONAL' AS TABLA,
    CatalogFormularioDesigner || '|COND' AS ID,
    'cfd_condicional.edicion' AS EDITFORM, -- formulario para openform
    TO_CHAR(id) AS EDITID --	id para editar el formulario
FROM CFD_CONDICIONAL
UNION ALL
SELECT catalogformulariodesigner , CatalogFormularioDesigner , 'Formulario',
    '' , Dynavalidador , 
    'VALIDADOR', 'CFD_VALIDADOR' ,
    CatalogFormularioDesigner || '|VAL',
    'cfd_validador.edicion',
    TO_CHAR(id)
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
    'TIPO ' || TO_CHAR(Tipo) || ': ' ||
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
    CatalogFormularioDesigner || '|' || Campo || '|' || TO_CHAR(Tipo) AS ID,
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
FROM CFD_CAMPO_PA WHERE valor is null
UNION ALL
    SELECT CatalogFormularioDesigner, CatalogFormularioDesigner, 'Formulario',
    '' AS CALCULO_VARCHAR, SQL, 
    'PROP. AVANZADAS FORM: ' || Propiedad, 'CFD_TABLAANEXA_PA',
    CatalogFormularioDesigner || '|' || Propiedad,
    CatalogFormularioDesigner, -- editform
    '' -- editid
FROM CFD_TABLAANEXA_PA WHERE valor IS NULL
UNION ALL
    SELECT TAB.RFormulario, '^' || TO_CHAR(TabId), 'Bloque',
    '', sql, 
    'PROP. AVANZADAS BLOQUE: ' || Propiedad, 'CFD_TAB_PA',
    '^' || TO_CHAR(TabId) || '|' || propiedad,
    tab.RFormulario, --editform
    '' --editid
FROM CFD_TAB_PA PA 
    INNER JOIN CFD_TAB TAB ON PA.TabId = TAB.ID
WHERE valor IS NULL AND TAB.Tipo = 1
UNION ALL
SELECT  ANEXATAB.CatalogFormularioDesigner,
        '^' || TO_CHAR(TAB.ID),
		'TAB',
        '', --calculo varchar
        SQL,
        'PROP. AVANZADAS TAB: ' || Propiedad ,
        'CFD_TAB_PA',
		'^' || TO_CHAR(TabId) || '|' || propiedad,
		ANEXATAB.CatalogFormularioDesigner,
		TO_CHAR(TAB.ID)
FROM    CFD_TAB_PA PA
		INNER JOIN CFD_TAB TAB ON PA.TabId = TAB.ID
		INNER JOIN CFD_TABLAANEXATAB ANEXATAB ON ANEXATAB.CatalogFormularioTab = TAB.Id
WHERE   valor IS NULL AND TAB.Tipo = 0
UNION ALL
    SELECT ED.Formulario, '_' || TO_CHAR(EdId), 'Elem. diseño',
    '' AS CALCULO_VARCHAR, SQL, 
    'PROP. AVANZADAS E.D.: ' || PA.Propiedad, 'CFD_ED_PA',
    '_' || TO_CHAR(EdId) || '|' || PA.Propiedad,
    '', --editform
    ''  --editid
FROM CFD_ED_PA PA 
    INNER JOIN cfd_ed ED ON PA.EdId = ED.ID 
WHERE valor IS NULL
UNION ALL
SELECT 'N/A', TO_CHAR(ID) || ': ' || Nombre, 'Tipo de Datos',
    '' AS CALCULO_VARCHAR, SQLINIT, 
    'SQLINIT', 'CFD_TIPODATOS',
    'TD' || TO_CHAR(Id) || '|SQLINIT',
    'cfd_tipodatos.edicion',
    TO_CHAR(Id)
FROM CFD_TIPODATOS WHERE ID >= 1000
UNION ALL
SELECT 'N/A', TO_CHAR(ID) || ': ' || Nombre, 'Tipo de Datos',
    '' AS CALCULO_VARCHAR, SQLINITHIJO, 
    'SQLINITHIJO','CFD_TIPODATOS',
    'TD' || TO_CHAR(Id) || '|SQLINITHIJO',
    'cfd_tipodatos.edicion',
    TO_CHAR(Id)
FROM CFD_TIPODATOS
WHERE PADRE IS NOT NULL
UNION ALL
SELECT 'N/A', TO_CHAR(ID) || ': ' || Nombre, 'Tipo de Datos',
    '' AS CALCULO_VARCHAR, SqlLeerRegistro, 
    'SQLLEERREGISTRO', 'CFD_TIPODATOS',
    'TD' || TO_CHAR(Id) || '|SQLLEERREGISTRO',
    'cfd_tipodatos.edicion',
    TO_CHAR(Id)
FROM CFD_TIPODATOS WHERE ID >= 1000 AND SqlLeerRegistro is not null
UNION ALL
SELECT 'N/A', TO_CHAR(TipoId) || '|' || Propiedad, 'Tipo de Datos',
    '' AS CALCULO_VARCHAR, SQL, 
    'PROP. AVANZADAS TIPO DATO: ' || Propiedad, 'CFD_TIPODATOS_PA',
    'TD' || TO_CHAR(TipoId) || '|' || propiedad,
    '' , -- EDITFORM
    ''  -- EDITID
FROM CFD_TIPODATOS_PA
WHERE VALOR IS NULL
UNION ALL
SELECT 'N/A', TO_CHAR(ID) || ': ' || Texto, 'Fase',
    '' AS CALCULO_VARCHAR, DynaFormularioDesigner,
    'DYNAFORMULARIODESIGNER (FORMULARIO DINAMICO)' ,'WF_CATALOGFASE',
    'F' || TO_CHAR(Id)|| '|DYNAFORM',
    'wf_ctfase.fasesxproceso',
    TO_CHAR(Id)
FROM WF_CATALOGFASE
WHERE DynaFormularioDesigner IS NOT NULL
UNION ALL
SELECT 'N/A', TO_CHAR(ID) || ': ' || Texto, 'Respuesta',
    '' AS CALCULO_VARCHAR, ExeStoreProcedure, 
    'EXESTOREPROCEDURE (ACCIÓN)','WF_CATALOGRESPUESTA',
    'R' || TO_CHAR(Id) || '|ACCION',
    'wf_ctrespuesta.bsalidasxfase',
    TO_CHAR(Id)
FROM WF_CATALOGRESPUESTA
WHERE  ExeStoreProcedure IS NOT NULL
UNION ALL
SELECT 'N/A', TO_CHAR(ID) || ': ' || Texto, 'Respuesta',
    '' AS CALCULO_VARCHAR, DynaFormularioDesigner, 
    'DYNAFORMULARIODESIGNER (FORMULARIO DINÁMICO)','WF_CATALOGRESPUESTA',
    'R' || TO_CHAR(Id) || '|DYNAFORM',
    'wf_ctrespuesta.bsalidasxfase',
    TO_CHAR(Id)
FROM WF_CATALOGRESPUESTA
WHERE DynaFormularioDesigner IS NOT NULL
UNION ALL
SELECT 'N/A', TO_CHAR(ID) || ': ' || Texto, 'Respuesta',
    '' AS CALCULO_VARCHAR, DynaDestino, 
    'DYNADESTINO (DESTINO DINÁMICO)','WF_CATALOGRESPUESTA',
    'R' || TO_CHAR(Id) || '|DYNADEST',
    'wf_ctrespuesta.bsalidasxfase',
    TO_CHAR(Id)
FROM WF_CATALOGRESPUESTA
WHERE DynaDestino IS NOT NULL
UNION ALL
SELECT 'N/A', TO_CHAR(ID) || ': ' || Texto, 'Respuesta',
    '' AS CALCULO_VARCHAR, SQLVisible, 
    'SQLVISIBLE (VISIBILIDAD)','WF_CATALOGRESPUESTA',
    'R' || TO_CHAR(Id) || '|VISIBILIDAD',
    'wf_ctrespuesta.bsalidasxfase',
    TO_CHAR(Id)
FROM WF_CATALOGRESPUESTA
WHERE SQLVisible IS NOT NULL
UNION ALL
SELECT 'N/A', TO_CHAR(ID) || ': ' || Texto, 'Respuesta',
    '', SQLAvance, 
    'SQLAVANCE','WF_CATALOGRESPUESTA',
    'R' || TO_CHAR(Id) || '|AVANCE',
    'wf_ctrespuesta.bsalidasxfase',
    TO_CHAR(Id)
FROM WF_CATALOGRESPUESTA
WHERE SQLAvance is not null
UNION ALL
SELECT 'N/A', TO_CHAR(ID) || ': ' || Texto, 'Respuesta',
    '' AS CALCULO_VARCHAR, Validador, 
    'VALIDADOR (VALIDADOR)', 'WF_CATALOGRESPUESTA',
    'R' || TO_CHAR(Id) || '|VAL',
    'wf_ctrespuesta.bsalidasxfase',
    TO_CHAR(Id)
FROM WF_CATALOGRESPUESTA
WHERE VALIDADOR IS NOT NULL
UNION ALL
SELECT 'N/A', TO_CHAR(ID) || ': ' || Nombre, 'Repositorio',
    '' AS CALCULO_VARCHAR, SQLAcceso, 
    'SQLACCESO', 'REPOSITORIO',
    'REP' || TO_CHAR(Id) || '|SQLACCESO',
    'repositorio.dsgeneral',
    TO_CHAR(Id)
FROM REPOSITORIO
UNION ALL
SELECT 'N/A', TO_CHAR(ID) || ': ' || Nombre, 'Repositorio',
    '' AS CALCULO_VARCHAR, SQLTitulo, 
    'SQLTITULO', 'REPOSITORIO',
    'REP' || TO_CHAR(Id) || '|SQLTITULO',
    'repositorio.dsgeneral',
    TO_CHAR(Id)
FROM REPOSITORIO
UNION ALL
SELECT 'N/A', TO_CHAR(ID) || ': ' ||  Nombre, 'Repositorio',
    '' AS CALCULO_VARCHAR, SQLIdFormulario, 
    'SQLIDFORMULARIO', 'REPOSITORIO',
    'REP|' || TO_CHAR(Id) || '|SQLIDFORM',
    'repositorio.dsgeneral',
    TO_CHAR(Id)
FROM REPOSITORIO
UNION ALL
SELECT 'N/A', TO_CHAR(ID) || ': ' || Nombre, 'Repositorio',
    '' AS CALCULO_VARCHAR, SqlNbFormulario, 
    'SQLNBFORMULARIO', 'REPOSITORIO',
    'REP' || TO_CHAR(Id) || '|SQLNBFORM',
    'repositorio.dsgeneral',
    TO_CHAR(Id)
FROM REPOSITORIO
UNION ALL
SELECT 'N/A', TO_CHAR(id), 'Elemento Repositorio',
    '' AS CALCULO_VARCHAR, SQLFrom, 
    'SQLFORM', 'REPOSITORIOELEMENTO',
    'REPELEM' || TO_CHAR(Id) || '|SQLFORM',
    'repositorioelemento.dselementos',
    TO_CHAR(Id)
FROM REPOSITORIOELEMENTO
UNION ALL
SELECT 'N/A', TO_CHAR(id), 'Elemento Repositorio',
    '' AS CALCULO_VARCHAR, SQLWhere, 
    'SQLWHERE', 'REPOSITORIOELEMENTO',
    'REP' || TO_CHAR(Id) || '|SQLWHERE',
    'repositorioelemento.dselementos',
    TO_CHAR(Id)
FROM REPOSITORIOELEMENTO
UNION ALL
SELECT 'N/A', TO_CHAR(id), 'Elemento Repositorio',
    '' AS CALCULO_VARCHAR, SQLAccesoFormulario, 
    'SQLACCESOFORMULARIO', 'REPOSITORIOELEMENTO',
    'REPELEM' || TO_CHAR(Id) || '|SQLACCESO',
    'repositorioelemento.dselementos',
    TO_CHAR(Id)
FROM REPOSITORIOELEMENTO
UNION ALL
SELECT 'N/A', TO_CHAR(id), 'Elemento Repositorio',
    '' AS CALCULO_VARCHAR, SQLNbFormularioEdiccion, 
    'SQLNBFORMULARIOEDICCION', 'REPOSITORIOELEMENTO',
    'REP' || TO_CHAR(Id) || '|NBFORM',
    'repositorioelemento.dselementos',
    TO_CHAR(Id)
FROM REPOSITORIOELEMENTO
UNION ALL
SELECT 'N/A', nombre, 'Script Javascript',
    '' AS CALCULO_VARCHAR, value, 
    'TIPO: ' || TO_CHAR(tipo), 'CATALOGPRO',
    'CP|' || nombre,
    'catalogpro.general', --EDITFORM
    nombre -- EDITID
FROM CATALOGPRO
UNION ALL
SELECT 'N/A', TO_CHAR(id), 'Evento Javamail',
    '', txtsql,
    'EVENTO ' || TO_CHAR(id) || ': ' || 
    			CASE id
    				WHEN 1 THEN 'Antes de recibir'
    				WHEN 2 THEN 'Despues de recibir'
    				ELSE 'No soportado'
                end,
    'EMAILEVENTO', 
    'JME' || TO_CHAR(id),
    'emailevento.general', -- EDITFORM,
    TO_CHAR(id) -- EDITID
FROM EMAILEVENTO
UNION ALL
SELECT 'N/A', Objeto, 'Elemento de configuración',
    TO_CHAR(SQL), null,
    'CONFIGURACION', 'SYS_VISIBILIDADESWEB',
    'SYSVIS|' || Objeto,
    '', --EDIT FORM ==> ¿Editar sys_visibilidades?
    '' -- EDIT ID ==> ¿OBJETO O ID?
FROM SYS_visibilidadesWEB WHERE SQL IS NOT NULL
UNION ALL
SELECT 'N/A', TO_CHAR(id), 'Rol Parametrizable',
    '', TxtSql,
    'TIPO ROL PARAMETRIZABLE: ' || NOMBRE, 'WF_CTTIPOROLPARAMETRIZABLE',
    'TRP' || TO_CHAR(Id),
    'wf_cttiporolparametrizable.general', --EDIT FORM
    TO_CHAR(Id) --EDITID
FROM WF_CTTIPOROLPARAMETRIZABLE
UNION ALL
SELECT 'N/A', TO_CHAR(ID), 'Boton proceso',
    '',SQLTitulo,  
    'SQLTITULO', 'WF_CTPROCESOBOTON',
    'PB' || TO_CHAR(Id) || '|SQLTITULO',
    'wf_ctprocesoboton.general',
    TO_CHAR(Id)
FROM WF_CTPROCESOBOTON
WHERE SQLTitulo IS NOT NULL
UNION ALL
SELECT 'N/A', TO_CHAR(ID), 'Boton proceso',
    '', SQLTooltip,  
    'SQLTOOLTIP', 'WF_CTPROCESOBOTON',
    'PB' || TO_CHAR(Id) || '|TOOLTIP',
    'wf_ctprocesoboton.general',
    TO_CHAR(Id)
FROM WF_CTPROCESOBOTON
WHERE SQLTooltip IS NOT NULL
UNION ALL
SELECT 'N/A', TO_CHAR(ID), 'Boton proceso',
    '', SQLAccion,  
    'SQLACCION', 'WF_CTPROCESOBOTON',
    'PB' || TO_CHAR(Id) || '|SQLACCION',
    'wf_ctprocesoboton.general',
    TO_CHAR(Id)
FROM WF_CTPROCESOBOTON
WHERE SQLACCION IS NOT NULL
UNION ALL
SELECT 'N/A', TO_CHAR(ID), 'Boton proceso',
    '', SQLAcceso,  
    'SQLACCESO', 'WF_CTPROCESOBOTON',
    'PB' || TO_CHAR(Id) || '|SQLACCESO',
    'wf_ctprocesoboton.general',
    TO_CHAR(Id)
FROM WF_CTPROCESOBOTON
WHERE SQLAcceso IS NOT NULL
UNION ALL
SELECT Nombre, Campo, 'Campo formulario (subtipo1)',
    '',
    case
    when INSTR(subtipo1,'|') = 0 then null
    else SUBSTR(SUBTIPO1,0,INSTR(SUBTIPO1,'|')-1)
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
        when INSTR(subtipo1,'|',1,2) = 0 then null
        else SUBSTR(subtipo1,INSTR(subtipo1,'|',1,2)+1,LENGTH(subtipo1))
    end,
    'ACCION AL EDITAR','CFD_CAMPO',
    NOMBRE || '|' || CAMPO || '|ACCIONEDIT',
    Nombre, --EDITFORM
    ''  --EDITID
FROM CFD_CAMPO
WHERE TIPO = 106 
"
  End Sub
End Class
