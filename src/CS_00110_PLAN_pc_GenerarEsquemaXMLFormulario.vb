Imports _Comunes

''' <summary>
''' Upgrade step whose SQL replaces the body of PLAN_pc_GenerarEsquemaXMLFormulario; all run-time
''' behaviour lives in scriptSQL.
''' </summary>
Public Class CS_00110_PLAN_pc_GenerarEsquemaXMLFormulario
  Inherits cScript

  Public Sub New(ByVal aF As System.Int64)
    ' aF is handed to cScript unchanged and nothing else in this class reads it. The base
    ' constructor runs first, so the four assignments below are made after it and replace any
    ' value it gives these members.
    MyBase.New(aF)
    ' The tag in parentheses is the same version marker the script writes as a comment in the
    ' procedure header, so keep the two in step whenever the SQL text changes. In the script,
    ' design elements carry DATALENGTH(datos), the byte size of that column rather than its
    ' contents. Type ids below 1000 get a tipocampo row only when they have rows in
    ' CATALOGFORMULARIOTIPODATOS_PA, and that row carries just the id.
    Descripcion = "PLAN_pc_GenerarEsquemaXMLFormulario (20171010)"
    ' Nombre repeats the class name without its CS_ prefix. In the script, @SelectAsterisco is a
    ' comma list of the annex table's column names taken from sys.columns, leaving out every name
    ' ending in Datos; columns Id, Nombre and FotoDatos on table T give 'SELECT Id,Nombre FROM T'
    ' as the form's selectasterisco attribute. The DynaForm, DynaValidador and PostModificar
    ' subqueries are scalar, so each must find at most one non-null row for the form, or the form
    ' INSERT raises an error.
    Nombre = "00110_PLAN_pc_GenerarEsquemaXMLFormulario"
    ' In the script, calculations are routed by CATALOGFORMULARIODESIGNERCALCULO.Campo: '^7' with
    ' Tipo NULL, 0 or 3 goes under tab 7, '_42' goes under design element 42, a Campo equal to the
    ' form name becomes a calculoformulario child of the form, and other values matching a field's
    ' Campo go under that field. Grupo, AuxY and AuxX are declared as form!1 columns, so FOR XML
    ' EXPLICIT outputs them only as form attributes. Child forms are regenerated with @BuscarHijos
    ' = 0, so only direct children are rebuilt and a nested call never declares Sel1.
    Check = ""
    ' The final UPDATE uses FOR XML EXPLICIT, which places each row under the most recently opened
    ' element whose tag equals that row's Parent. Rows reach the right element only through the
    ' UPDATE's ORDER BY on Grupo, AuxY, AuxX, Campo ID, ElementoDiseno ID and Tag. The order of
    ' the INSERTs, and any ORDER BY inside them, has no effect on the result.
    scriptSQL = "
ALTER  PROCEDURE [dbo].[PLAN_pc_GenerarEsquemaXMLFormulario]
    @Formulario VARCHAR(8000) = NULL ,
    @BuscarHijos INT = 1
AS -- Creado por PLAN version 20171010
    BEGIN
        DECLARE @SelectAsterisco VARCHAR(8000) ,
            @campo VARCHAR(8000)
        
        SET NOCOUNT ON      
		

        DECLARE @Tb TABLE
            ( tag INT NOT NULL ,
              parent INT ,
              [form!1!id] VARCHAR(8000) ,
              [form!1!tablaanexa] VARCHAR(8000) ,
              [form!1!nbcampoid] VARCHAR(8000) ,
              [form!1!nombreexterno] VARCHAR(8000) ,
              [form!1!nbtablaoriginal] VARCHAR(8000) ,
              [form!1!estilo] INT ,
              [form!1!modocalculo] INT ,
              [form!1!nombrepadreid] VARCHAR(8000) ,
              [form!1!omitirpadreid] INT ,
              [form!1!condiferencias] SMALLINT ,
              [form!1!ayuda] TEXT ,              
              [form!1!dynaplantilla] TEXT ,
              [form!1!sqlcamposvista] TEXT ,
              [form!1!dynaform] TEXT ,
              [form!1!dynavalidador] TEXT ,
              [form!1!postmodificar] TEXT ,
              [form!1!selectasterisco] TEXT ,              
              [tipocampo!10!id] VARCHAR(8000) ,
              [tipocampo!10!nombre] VARCHAR(8000) ,
              [tipocampo!10!nbtabla] VARCHAR(8000) ,
              [tipocampo!10!nbcampoid] VARCHAR(8000) ,
              [tipocampo!10!nbcampotitulo] VARCHAR(8000) ,
              [tipocampo!10!sqlinit] VARCHAR(8000) ,
              [tipocampo!10!catalogtipocontrol] SMALLINT ,
              [tipocampo!10!tipopgs] VARCHAR(8000) ,
              [tipocampo!10!padre] INT ,
              [tipocampo!10!sqlinithijo] VARCHAR(8000) ,
              [tipocampo!10!sqlleerregistro] VARCHAR(8000) ,
              [tipocampo!10!valoresfijos] INT ,
              [tab!11!catalogformulariodesigner] VARCHAR(8000) ,
              [tab!11!id] INT ,
              [tab!11!titulo] VARCHAR(8000) ,
              [tab!11!orden] SMALLINT ,
              [tab!11!cssclass] VARCHAR(8000) ,
              [campo!12!id] VARCHAR(8000) ,
              [campo!12!titulo] VARCHAR(8000) ,
              [campo!12!publico] SMALLINT ,
              [campo!12!obligatorio] SMALLINT ,
              [campo!12!sololectura] SMALLINT ,
              [campo!12!tipo] INT ,
              [campo!12!campohijo] VARCHAR(8000) ,
              [campo!12!x] INT ,
              [campo!12!y] INT ,
              [campo!12!width] INT ,
              [campo!12!height] INT ,
              [campo!12!xlabel] INT ,
              [campo!12!ylabel] INT ,
              [campo!12!widthobj] INT ,
              [campo!12!heightobj] INT ,
              [campo!12!widthlbl] INT ,
              [campo!12!heightlbl] INT ,
              [campo!12!distobjtop] INT ,
              [campo!12!distobjbottom] INT ,
              [campo!12!distobjright] INT ,
              [campo!12!distobjleft] INT ,
              [campo!12!distlbltop] INT ,
              [campo!12!distlblbottom] INT ,
              [campo!12!distlblright] INT ,
              [campo!12!distlblleft] INT ,
              [campo!12!bloqueoobjtop] SMALLINT ,
              [campo!12!bloqueoobjbottom] SMALLINT ,
              [campo!12!bloqueoobjleft] SMALLINT ,
              [campo!12!bloqueoobjright] SMALLINT ,
              [campo!12!bloqueolbltop] SMALLINT ,
              [campo!12!bloqueolblbottom] SMALLINT ,
              [campo!12!bloqueolblleft] SMALLINT ,
              [campo!12!bloqueolblright] SMALLINT ,
              [campo!12!fontcampo] VARCHAR(8000) ,
              [campo!12!fontlabel] VARCHAR(8000) ,
              [campo!12!colorcampo] INT ,
              [campo!12!colorlabel] INT ,
              [campo!12!valorxdefecto] VARCHAR(8000) ,
              [campo!12!ayuda] VARCHAR(8000) ,
              [campo!12!subtipo] VARCHAR(8000) ,
              [campo!12!subtipo1] VARCHAR(8000) ,
              [campo!12!catalogtipocontrol] INT ,             
              [elementodiseno!13!id] INT ,
              [elementodiseno!13!titulo] VARCHAR(8000) ,
              [elementodiseno!13!formulario] VARCHAR(8000) ,
              [elementodiseno!13!catalogelementodiseno] INT ,
              [elementodiseno!13!catalogformulariotab] INT ,
              [elementodiseno!13!creador] INT ,
              [elementodiseno!13!publico] SMALLINT ,
              [elementodiseno!13!height] INT ,
              [elementodiseno!13!width] INT ,
              [elementodiseno!13!distelemtop] INT ,
              [elementodiseno!13!distelembottom] INT ,
              [elementodiseno!13!distelemright] INT ,
              [elementodiseno!13!distelemleft] INT ,
              [elementodiseno!13!bloqueoelemtop] INT ,
              [elementodiseno!13!bloqueoelembottom] INT ,
              [elementodiseno!13!bloqueoelemright] INT ,
              [elementodiseno!13!bloqueoelemleft] INT ,
              [elementodiseno!13!fontelem] VARCHAR(8000) ,
              [elementodiseno!13!colorelem] INT ,
              [elementodiseno!13!datoslength] INT ,
              [elementodiseno!13!idorigencopia] INT ,
              [elementodiseno!13!cssclass] VARCHAR(8000) ,
              [elementodiseno!13!msjconfirm] VARCHAR(8000) ,
              [elementodiseno!13!msjayuda] VARCHAR(8000) ,
              [calculoformulario!14!calculo] VARCHAR(8000) ,
              [calculoformulario!14!tipo] INT ,
              [union!15!id] INT ,
              [union!15!catalogformulariodesignertablaanexasecundario] VARCHAR(8000) ,
              [union!15!fromconsulta] VARCHAR(8000) ,
              [union!15!whereunion] VARCHAR(8000) ,
              [union!15!permitirescritura] INT ,             
              [calculo!20!tipo] INT ,
              [calculo!20!calculo] VARCHAR(8000) ,
              [calculo!20!catalogformulariodesigner] VARCHAR(8000) ,
              [calculo!20!campo] VARCHAR(8000) , 
              [calculo!20!orden] INT ,
              [calculo!20!asincrono] INT ,              
              [tabsasociados!21!catalogformulariotab] INT ,
              [pa!22!nombre] VARCHAR(100) ,
              [pa!22!valor] VARCHAR(1000) ,              
              [pa!22!sql] TEXT ,              
              [pa!22!tpsql] SMALLINT ,             
              [form!1!grupo] VARCHAR(8000) ,
              [form!1!auxy] INT ,
              [form!1!auxx] INT )    
              
--Actualizar SQL vistas  XML
EXEC [dbo].[PLAN_pc_ActualizarSQLCamposVistaFormulario] @Formulario

-- Formulario
        DECLARE Sel CURSOR
        FOR
            SELECT  sys.columns.name
            FROM    sys.columns
            INNER JOIN sys.objects ON sys.objects.object_id = sys.columns.object_id
            INNER JOIN CATALOGFORMULARIODESIGNERTABLAANEXA ON CATALOGFORMULARIODESIGNERTABLAANEXA.CatalogFormularioDesigner = @Formulario
            WHERE   sys.objects.name = CATALOGFORMULARIODESIGNERTABLAANEXA.TablaAnexa AND
                    sys.columns.name NOT LIKE '%Datos' AND
                    sys.columns.name <> 'Datos'

        OPEN Sel

        SET @SelectAsterisco = ''

        FETCH NEXT FROM Sel
INTO @campo
        WHILE @@FETCH_STATUS = 0 
            BEGIN
                IF @SelectAsterisco <> '' 
                    SET @SelectAsterisco = @SelectAsterisco + ','
            
                SET @SelectAsterisco = @SelectAsterisco + @campo

                FETCH NEXT FROM Sel
        INTO @campo 
            END
        CLOSE Sel
        
        DEALLOCATE Sel
        


-- Formulario
        INSERT  INTO @Tb ( Tag, Parent, [Form!1!Grupo], [Form!1!AuxY], [Form!1!AuxX], [Form!1!ID], [Form!1!TablaAnexa],
                           [Form!1!NbCampoId], [Form!1!NombreExterno], [Form!1!NbTablaOriginal], [Form!1!Estilo],
                           [Form!1!ModoCalculo], [Form!1!NombrePadreId], [Form!1!OmitirPadreId], [Form!1!ConDiferencias],
                           [Form!1!Ayuda], [Form!1!DynaPlantilla], [Form!1!SqlCamposVista], [Form!1!DynaForm],
                           [Form!1!DynaValidador], [Form!1!PostModificar], [Form!1!SelectAsterisco] )
                SELECT  1 AS Tag, NULL AS Parent, 'a.Formulario ' AS [Form!1!Grupo], -99999 AS [Form!1!AuxY],
                        -99999 AS [Form!1!AuxX], @Formulario AS [Form!1!ID], TablaAnexa AS [Form!1!TablaAnexa],
                        NbCampoId AS [Form!1!NbCampoId], NombreExterno AS [Form!1!NombreExterno],                        NbTablaOriginal AS [Form!1!NbTablaOriginal], Estilo AS [Form!1!Estilo],
                        ModoCalculo AS [Form!1!ModoCalculo], NombrePadreId AS [Form!1!NombrePadreId],
                        OmitirPadreId AS [Form!1!OmitirPadreId], ConDiferencias AS [Form!1!ConDiferencias],
                        Ayuda AS [Form!1!Ayuda], DynaPlantilla AS [Form!1!DynaPlantilla],
                        SqlCamposVista AS [Form!1!SqlCamposVista], ( SELECT DynaForm
                                                                     FROM   CATALOGFORMULARIODESIGNERCONDICIONAL
                                                                     WHERE  CatalogFormularioDesigner = @Formulario AND
                                                                            DynaForm IS NOT NULL ) AS [Form!1!DynaForm],
                        ( SELECT    DynaValidador
                          FROM      CATALOGFORMULARIODESIGNERVALIDADOR
                          WHERE     CatalogFormularioDesigner = @Formulario AND
                                    DynaValidador IS NOT NULL ) AS [Form!1!DynaValidador],
                        ( SELECT    PostModificar
                          FROM      CATALOGFORMULARIODESIGNERVALIDADOR
                          WHERE     CatalogFormularioDesigner = @Formulario AND
                                    PostModificar IS NOT NULL ) AS [Form!1!PostModificar],
                        'SELECT ' + @SelectAsterisco + ' FROM ' + TablaAnexa AS [Form!1!SelectAsterisco]
                FROM    CATALOGFORMULARIODESIGNERTABLAANEXA Form
                WHERE   CatalogFormularioDesigner = @Formulario

-- Tipos de Dato
        INSERT  INTO @Tb ( Tag, Parent, [Form!1!Grupo], [Form!1!AuxY], [Form!1!AuxX], [Form!1!ID], [TipoCampo!10!Id],                           [TipoCampo!10!Nombre], [TipoCampo!10!NbTabla], [TipoCampo!10!NbCampoId],
                           [TipoCampo!10!NbCampoTitulo], [TipoCampo!10!SqlInit], [TipoCampo!10!CatalogTipoControl],
                           [TipoCampo!10!TipoPgs], [TipoCampo!10!Padre], [TipoCampo!10!SqlInitHijo],
                           [TipoCampo!10!SqlLeerRegistro],[tipocampo!10!valoresfijos] )
                SELECT  10, 1, 'b. Tipo', Id, NULL, @Formulario, Id, Nombre, NbTabla, NbCampoId, NbCampoTitulo, SqlInit,
                        CatalogTipoControl, TipoPGS, Padre, SqlInitHijo, SqlLeerRegistro, valoresfijos
                FROM    CATALOGFORMULARIOTIPODATOS
                WHERE   id IN ( SELECT DISTINCT
                                        tipo
                                FROM    CATALOGFORMULARIODESIGNER
                                WHERE   Nombre = @Formulario )
                AND id >= 1000
                
-- Tipos de dato básicos que tienen propiedades
       INSERT  INTO @Tb ( Tag,Parent,[Form!1!Grupo],[Form!1!AuxY],[Form!1!AuxX],[Form!1!ID],[TipoCampo!10!Id])
       SELECT DISTINCT 10,1,'b. Tipo', PA.TipoId, NULL, @Formulario, PA.TipoId 
       FROM CATALOGFORMULARIOTIPODATOS_PA AS PA       
       WHERE PA.TipoId IN ( SELECT DISTINCT tipo
                     FROM    CATALOGFORMULARIODESIGNER
                     WHERE   Nombre = @Formulario ) 
       AND PA.TipoId < 1000 
                        
-- Propiedades de los tipos de dato Generados por el usuario
       INSERT  INTO @Tb ( Tag,Parent,[Form!1!Grupo],[Form!1!AuxY],[Form!1!AuxX],[Form!1!ID],[TipoCampo!10!Id],
                          [pa!22!nombre],[pa!22!valor], [pa!22!sql] ,[pa!22!tpsql])
       SELECT 22,10,'b. Tipo', T.Id, NULL, @Formulario, T.Id , PA.propiedad, PA.valor, PA.SQL, PA.TpSQL
       FROM CATALOGFORMULARIOTIPODATOS_PA AS PA
       JOIN CATALOGFORMULARIOTIPODATOS AS T ON T.Id=PA.TipoId
       WHERE id IN ( SELECT DISTINCT tipo
                     FROM    CATALOGFORMULARIODESIGNER
                     WHERE   Nombre = @Formulario ) 
       AND T.id >= 1000 

       
-- Propiedades de los tipos de dato básicos que tienen propiedades
       INSERT  INTO @Tb ( Tag,Parent,[Form!1!Grupo],[Form!1!AuxY],[Form!1!AuxX],[Form!1!ID],[TipoCampo!10!Id],
                          [pa!22!nombre],[pa!22!valor], [pa!22!sql] ,[pa!22!tpsql])
       SELECT 22,10,'b. Tipo', PA.TipoId, NULL, @Formulario, PA.TipoId , PA.propiedad, PA.valor, PA.SQL, PA.TpSQL
       FROM CATALOGFORMULARIOTIPODATOS_PA AS PA       
       WHERE PA.TipoId IN ( SELECT DISTINCT tipo
                     FROM    CATALOGFORMULARIODESIGNER
                     WHERE   Nombre = @Formulario ) 
       AND PA.TipoId < 1000 

        
-- Tabs  
        INSERT  INTO @Tb ( Tag, Parent, [Form!1!Grupo], [Form!1!AuxY], [Form!1!AuxX], [Form!1!ID], [Tab!11!Id],
                           [Tab!11!CatalogFormularioDesigner], [Tab!11!Titulo], [Tab!11!Orden], [Tab!11!CssClass] )
                SELECT  11, 1, 'c. Tab', CATALOGFORMULARIOTAB.Id, NULL, @Formulario, CATALOGFORMULARIOTAB.Id,
                        CATALOGFORMULARIODESIGNERTABLAANEXATAB.CatalogFormularioDesigner, CATALOGFORMULARIOTAB.Titulo,
                        CATALOGFORMULARIODESIGNERTABLAANEXATAB.Orden, CATALOGFORMULARIOTAB.CssClass
                FROM    CATALOGFORMULARIOTAB
                INNER JOIN CATALOGFORMULARIODESIGNERTABLAANEXATAB ON CATALOGFORMULARIODESIGNERTABLAANEXATAB.CATALOGFORMULARIOTAB = CATALOGFORMULARIOTAB.Id AND
                                                                     CATALOGFORMULARIODESIGNERTABLAANEXATAB.CatalogFormularioDesigner = @Formulario                ORDER BY CATALOGFORMULARIODESIGNERTABLAANEXATAB.orden
                                                                    
--Calculos de Tabs     

        INSERT  INTO @Tb ( Tag, Parent, [Form!1!Grupo], [Form!1!AuxY], [Form!1!AuxX], [Form!1!ID], [Tab!11!Id],
                           [Calculo!20!Tipo], [Calculo!20!Calculo], [Calculo!20!Orden], [calculo!20!asincrono] )
                SELECT  20, 11, 'c. Tab', CATALOGFORMULARIOTAB.Id, CATALOGFORMULARIODESIGNERCALCULO.orden, @Formulario,
                        CATALOGFORMULARIOTAB.Id, CATALOGFORMULARIODESIGNERCALCULO.tipo,
                        CATALOGFORMULARIODESIGNERCALCULO.calculo, CATALOGFORMULARIODESIGNERCALCULO.orden , CATALOGFORMULARIODESIGNERCALCULO.asincrono
                FROM    CATALOGFORMULARIOTAB
                INNER JOIN CATALOGFORMULARIODESIGNERTABLAANEXATAB ON CATALOGFORMULARIODESIGNERTABLAANEXATAB.CATALOGFORMULARIOTAB = CATALOGFORMULARIOTAB.Id AND
                                                                     CATALOGFORMULARIODESIGNERTABLAANEXATAB.CatalogFormularioDesigner = @Formulario
                LEFT JOIN CATALOGFORMULARIODESIGNERCALCULO ON '^' + CONVERT(VARCHAR(10), CATALOGFORMULARIOTAB.Id) = CATALOGFORMULARIODESIGNERCALCULO.campo AND
                                                              CATALOGFORMULARIODESIGNERTABLAANEXATAB.CatalogFormularioDesigner = CATALOGFORMULARIODESIGNERCALCULO.CatalogFormularioDesigner AND
                                                              ISNULL(CATALOGFORMULARIODESIGNERCALCULO.Tipo, 0) IN ( 0, 3 )
                WHERE   NOT CATALOGFORMULARIODESIGNERCALCULO.calculo IS NULL

-- Propiedades Avanzadas de un Tab   
        INSERT  INTO @Tb ( Tag,Parent,[Form!1!Grupo],[Form!1!AuxY],[Form!1!AuxX],[Form!1!ID],[Tab!11!Id],
                          [pa!22!nombre],[pa!22!valor], [pa!22!sql] ,[pa!22!tpsql])
        SELECT 22,11,'c.2 Tab(PA)', TAB.Id, TATAB.Orden, @Formulario, TAB.Id , PA.propiedad, PA.valor, PA.SQL, PA.TpSQL
        FROM CATALOGFORMULARIOTAB_PA AS PA
        JOIN CATALOGFORMULARIOTAB AS TAB ON TAB.Id=PA.TabID 
        INNER JOIN CATALOGFORMULARIODESIGNERTABLAANEXATAB AS TATAB ON TATAB.CatalogFormularioTab=Tab.Id AND
                                                                      TATAB.CatalogFormularioDesigner = @Formulario
        ORDER BY TATAB.orden
        
-- Campos
        INSERT  INTO @Tb ( Tag, Parent, [Form!1!Grupo], [Form!1!AuxY], [Form!1!AuxX], [Form!1!ID], [Campo!12!ID],
                           [Campo!12!Titulo], [Campo!12!Publico], [Campo!12!Obligatorio], [Campo!12!SoloLectura],
                           [Campo!12!Tipo], [Campo!12!CampoHijo], [Campo!12!X], [Campo!12!Y], [Campo!12!Width],
                           [Campo!12!Height], [Campo!12!xLabel], [Campo!12!yLabel], [Campo!12!WidthObj],
                           [Campo!12!HeightObj], [Campo!12!WidthLbl], [Campo!12!HeightLbl], [Campo!12!DistObjTop],                           [Campo!12!DistObjBottom], [Campo!12!DistObjRight], [Campo!12!DistObjLeft],
                           [Campo!12!DistLblTop], [Campo!12!DistLblBottom], [Campo!12!DistLblRight],
                           [Campo!12!DistLblLeft], [Campo!12!BloqueoObjTop], [Campo!12!BloqueoObjBottom],
                           [Campo!12!BloqueoObjLeft], [Campo!12!BloqueoObjRight], [Campo!12!BloqueoLblTop],
                           [Campo!12!BloqueoLblBottom], [Campo!12!BloqueoLblLeft], [Campo!12!BloqueoLblRight],
                           [Campo!12!FontCampo], [Campo!12!FontLabel], [Campo!12!ColorCampo], [Campo!12!ColorLabel],
                           [Campo!12!Valorxdefecto], [Campo!12!Ayuda], [Campo!12!SubTipo], [Campo!12!SubTipo1],
                           [Campo!12!CatalogTipoControl] )
                SELECT  12, 1, 'd. Campo', F.y, F.x, @Formulario, F.Campo, F.Titulo, F.Publico, F.Obligatorio,
                        F.SoloLectura, F.Tipo, F.CampoHijo, F.X, F.Y, F.Width, F.Height, F.xLabel, F.yLabel, F.WidthObj,
                        F.HeightObj, F.WidthLbl, F.HeightLbl, F.DistObjTop, F.DistObjBottom, F.DistObjRight,
                        F.DistObjLeft, F.DistLblTop, F.DistLblBottom, F.DistLblRight, F.DistLblLeft, F.BloqueoObjTop,
                        F.BloqueoObjBottom, F.BloqueoObjLeft, F.BloqueoObjRight, F.BloqueoLblTop, F.BloqueoLblBottom,
                        F.BloqueoLblLeft, F.BloqueoLblRight, F.FontCampo, F.FontLabel, F.ColorCampo, F.ColorLabel,
                        F.Valorxdefecto, F.Ayuda, F.SubTipo, F.SubTipo1, T.CatalogTipoControl
                FROM    CATALOGFORMULARIODESIGNER AS F
                LEFT JOIN CatalogFormularioTipoDatos T ON T.Id = F.Tipo
                WHERE   F.Nombre = @Formulario

-- Calculos de Campos
        INSERT  INTO @Tb ( Tag, Parent, [Form!1!Grupo], [Form!1!AuxY], [Form!1!AuxX], [Form!1!ID], [Campo!12!ID],
                           [Calculo!20!Tipo], [Calculo!20!Calculo], [Calculo!20!CatalogFormularioDesigner],
                           [Calculo!20!Campo], [Calculo!20!Orden] )
                SELECT  20, 12, 'd. Campo', CATALOGFORMULARIODESIGNER.y, CATALOGFORMULARIODESIGNER.X, @Formulario,                        CATALOGFORMULARIODESIGNERCALCULO.Campo, CATALOGFORMULARIODESIGNERCALCULO.Tipo,
                        CATALOGFORMULARIODESIGNERCALCULO.Calculo,
                        CATALOGFORMULARIODESIGNERCALCULO.CatalogFormularioDesigner,
                        CATALOGFORMULARIODESIGNERCALCULO.Campo, CATALOGFORMULARIODESIGNERCALCULO.Orden
                FROM    CATALOGFORMULARIODESIGNERCALCULO
                INNER JOIN CATALOGFORMULARIODESIGNER ON CATALOGFORMULARIODESIGNER.Nombre = @Formulario AND
                                                        CATALOGFORMULARIODESIGNER.Campo = CATALOGFORMULARIODESIGNERCALCULO.campo
               WHERE  (CATALOGFORMULARIODESIGNERCALCULO.Campo NOT LIKE '[_]%' OR  
                        CATALOGFORMULARIODESIGNERCALCULO.Campo LIKE '[_]%' AND ISNUMERIC(SUBSTRING(CATALOGFORMULARIODESIGNERCALCULO.campo, 2, 9999999)) = 0) AND
                        CATALOGFORMULARIODESIGNERCALCULO.CATALOGFORMULARIODESIGNER = @Formulario


-- Tabs en Campos
        INSERT  INTO @Tb ( Tag, Parent, [Form!1!Grupo], [Form!1!AuxY], [Form!1!AuxX], [Form!1!ID], [Campo!12!ID],
                           [TabsAsociados!21!CatalogFormularioTab] )
                SELECT  21, 12, 'd. Campo', CATALOGFORMULARIODESIGNER.y, CATALOGFORMULARIODESIGNER.X, @Formulario,
                        CATALOGFORMULARIODESIGNERCAMPOTAB.Campo, CatalogFormularioTab
                FROM    CATALOGFORMULARIODESIGNERCAMPOTAB
                INNER JOIN CATALOGFORMULARIODESIGNER ON CATALOGFORMULARIODESIGNER.Nombre = @Formulario AND
                                                        CATALOGFORMULARIODESIGNER.Campo = CATALOGFORMULARIODESIGNERCAMPOTAB.campo
                WHERE   CATALOGFORMULARIODESIGNERCAMPOTAB.Nombre = @Formulario
                
-- Propiedades Avanzadas del Campo      
        INSERT  INTO @Tb ( Tag,Parent,[Form!1!Grupo],[Form!1!AuxY],[Form!1!AuxX],[Form!1!ID],[Campo!12!ID],
                          [pa!22!nombre],[pa!22!valor],[pa!22!sql], [pa!22!tpsql])
        SELECT 22,12,'d. Campo', F.y, F.x, @Formulario, PA.Campo, PA.propiedad, PA.valor, PA.SQL, PA.TpSQL
        FROM [CATALOGFORMULARIODESIGNER_PA]  AS PA
        JOIN [CATALOGFORMULARIODESIGNER] AS F ON (F.Nombre=PA.Nombre AND F.Campo=PA.Campo)
        WHERE F.Nombre=@Formulario


-- Etiquetas
        INSERT  INTO @Tb ( Tag, Parent, [Form!1!Grupo], [Form!1!AuxY], [Form!1!AuxX], [Form!1!ID],                           [ElementoDiseno!13!ID], [ElementoDiseno!13!Titulo], [ElementoDiseno!13!Formulario],
                           [ElementoDiseno!13!CatalogElementoDiseno], [ElementoDiseno!13!CatalogFormularioTab],
                           [ElementoDiseno!13!Creador], [ElementoDiseno!13!Publico], [ElementoDiseno!13!Height],
                           [ElementoDiseno!13!Width], [ElementoDiseno!13!DistElemTop],
                           [ElementoDiseno!13!DistElemBottom], [ElementoDiseno!13!DistElemRight],
                           [ElementoDiseno!13!DistElemLeft], [ElementoDiseno!13!BloqueoElemTop],
                           [ElementoDiseno!13!BloqueoElemBottom], [ElementoDiseno!13!BloqueoElemRight],
                           [ElementoDiseno!13!BloqueoElemLeft], [ElementoDiseno!13!FontElem],
                           [ElementoDiseno!13!ColorElem], [ElementoDiseno!13!DatosLength],
                           [ElementoDiseno!13!IdOrigenCopia], [ElementoDiseno!13!CssClass],
                           [ElementoDiseno!13!Msjconfirm],[elementodiseno!13!msjayuda] )
                SELECT  13, 1, 'e. Etiquetas', DistElemTop, DistElemLeft, @Formulario, ID, Titulo, Formulario,
                        CatalogElementoDiseno, CatalogFormularioTab, Creador, Publico, Height, Width, DistElemTop,
                        DistElemBottom, DistElemRight, DistElemLeft, BloqueoElemTop, BloqueoElemBottom, BloqueoElemRight,
                        BloqueoElemLeft, FontElem, ColorElem, DATALENGTH(datos), IdOrigenCopia, CssClass, Msjconfirm, msjayuda
                FROM    CATALOGFORMULARIODESIGNERELEMENTODISENO
                WHERE   Formulario = @Formulario


-- Calculos en Etiquetas
        INSERT  INTO @Tb ( Tag, Parent, [Form!1!Grupo], [Form!1!AuxY], [Form!1!AuxX], [Form!1!ID],
                           [ElementoDiseno!13!ID], [Calculo!20!Tipo], [Calculo!20!Calculo], [Calculo!20!Orden] )
                SELECT  20, 13, 'e. Etiquetas', CATALOGFORMULARIODESIGNERELEMENTODISENO.DistElemTop,
                        CATALOGFORMULARIODESIGNERELEMENTODISENO.DistElemLeft, @Formulario, SUBSTRING(campo, 2, 9999999),                        Tipo, Calculo, Orden
                FROM    CATALOGFORMULARIODESIGNERCALCULO
                INNER JOIN CATALOGFORMULARIODESIGNERELEMENTODISENO ON CATALOGFORMULARIODESIGNERELEMENTODISENO.Formulario = @Formulario AND
                                                                      CATALOGFORMULARIODESIGNERELEMENTODISENO.Id = SUBSTRING(campo,
                                                                                                        2, 9999999)
                WHERE   Campo LIKE '[_]%' AND
                        CATALOGFORMULARIODESIGNER = @Formulario AND
                        ISNUMERIC(SUBSTRING(campo, 2, 9999999)) = 1
                        
-- Propiedades Avanzadas del elemento de diseño      
        INSERT  INTO @Tb ( Tag,Parent,[Form!1!Grupo],[Form!1!AuxY],[Form!1!AuxX],[Form!1!ID],[ElementoDiseno!13!ID],
                          [pa!22!nombre],[pa!22!valor],[pa!22!sql], [pa!22!tpsql])
        SELECT 22,13,'e. Etiquetas', DistElemTop, DistElemLeft, @Formulario, EdID , PA.propiedad, PA.valor, PA.SQL, PA.TpSQL
        FROM CATALOGFORMULARIODESIGNERELEMENTODISENO_PA AS PA
        JOIN CATALOGFORMULARIODESIGNERELEMENTODISENO AS ED ON ED.Id=PA.EdID 
        WHERE ED.Formulario = @Formulario


-- Tabs en Etiquetas
        INSERT  INTO @Tb ( Tag, Parent, [Form!1!Grupo], [Form!1!AuxY], [Form!1!AuxX], [Form!1!ID],
                           [ElementoDiseno!13!ID], [TabsAsociados!21!CatalogFormularioTab] )
                SELECT  21, 13, 'e. Etiquetas', DistElemTop, DistElemLeft, @Formulario, ID, CatalogFormularioTab
                FROM    CATALOGFORMULARIODESIGNERELEMENTODISENO
                WHERE   Formulario = @Formulario AND
                        CatalogFormularioTab IS NOT NULL
                        
                        
                        
--Calculo general del formulario
        INSERT  INTO @Tb ( Tag, Parent, [Form!1!Grupo], [Form!1!AuxY], [Form!1!AuxX], [Form!1!ID],
                           [calculoformulario!14!calculo], [calculoformulario!14!tipo] )
                SELECT  14, 1, 'f. calculo del formulario', NULL, NULL, @Formulario,
                        CATALOGFORMULARIODESIGNERCALCULO.calculo, CATALOGFORMULARIODESIGNERCALCULO.Tipo
                FROM    CATALOGFORMULARIODESIGNERCALCULO                WHERE   CATALOGFORMULARIODESIGNERCALCULO.CatalogFormularioDesigner = @Formulario AND
                        CATALOGFORMULARIODESIGNERCALCULO.campo = @Formulario
                        
--Uniones
        INSERT  INTO @Tb ( Tag, Parent, [Form!1!Grupo], [Form!1!AuxY], [Form!1!AuxX], [Form!1!ID], [union!15!id],
                           [union!15!CatalogFormularioDesignerTablaAnexaSecundario], [union!15!FromConsulta],
                           [union!15!WhereUnion], [union!15!PermitirEscritura] )
                SELECT  15, 1, 'g. uniones', NULL, NULL, @Formulario, CATALOGFORMULARIODESIGNERUNIONES.id,
                        CATALOGFORMULARIODESIGNERUNIONES.CatalogFormularioDesignerTablaAnexaSecundario,
                        CATALOGFORMULARIODESIGNERUNIONES.FromConsulta, CATALOGFORMULARIODESIGNERUNIONES.WhereUnion,
                        CATALOGFORMULARIODESIGNERUNIONES.PermitirEscritura
                FROM    CATALOGFORMULARIODESIGNERUNIONES
                WHERE   CATALOGFORMULARIODESIGNERUNIONES.CatalogFormularioDesignerTablaAnexaPrincipal = @Formulario                
                
-- Propiedades Avanzadas del Formulario
        INSERT  INTO @Tb ( Tag, Parent, [Form!1!Grupo], [Form!1!AuxY], [Form!1!AuxX], [Form!1!ID],
                           [pa!22!nombre], [pa!22!valor],[pa!22!sql], [pa!22!tpsql])
        SELECT 22,1,'h. Form.Prop', NULL, NULL,@Formulario, propiedad, valor, SQL, TpSQL
        FROM [CATALOGFORMULARIODESIGNERTABLAANEXA_PA] WHERE CatalogFormularioDesigner=@Formulario       
        
     

-- Actualizar el campo del Esquema

        UPDATE  CATALOGFORMULARIODESIGNERTABLAANEXA
        SET     EsquemaXML = ( SELECT   *
                               FROM     @tb
                               ORDER BY [Form!1!Grupo], [Form!1!AuxY], [Form!1!AuxX], [Campo!12!ID],
                                        [ElementoDiseno!13!ID], Tag 
                FOR            XML EXPLICIT )
        WHERE   CatalogFormularioDesigner = @formulario

        PRINT 'Actualizando Esquema: ' + @Formulario        
        --Actualiza esquema de los hijos        
        IF @BuscarHijos = 1 
            BEGIN
                DECLARE @FormularioHijo VARCHAR(255)

                DECLARE Sel1 CURSOR
                FOR
                    SELECT  CatalogFormularioDesigner
                    FROM    CATALOGFORMULARIODESIGNERMODELO
                    WHERE   CatalogFormularioDesignerModelo = @Formulario
                    ORDER BY CatalogFormularioDesigner ASC

                OPEN Sel1
                FETCH NEXT FROM Sel1 INTO @FormularioHijo --Variables, tantas como campos hayas seleccionado en la select de arriba
                WHILE @@fetch_status = 0 
                    BEGIN
                    --Print 'Generando:' + @FormularioHijo
                        EXEC [PLAN_pc_GenerarEsquemaXMLFormulario] 
                            @FormularioHijo ,
                            0
                
                        FETCH NEXT FROM Sel1 INTO @FormularioHijo--Variables, tantas como campos hayas seleccionado en la select de arriba
                    END                CLOSE Sel1
                DEALLOCATE Sel1
            END
            
    END

"
  End Sub
End Class
