Imports _Comunes

''' <summary>
''' Upgrade step that adds the audit log table, its two catalogs, extra login-history columns, a
''' seconds-precision date function and a reporting view over the log.
''' </summary>
Public Class CS_00130_Auditoria
    Inherits cScript

    ''' <summary>
    ''' Sets up one database upgrade step: after passing aF to cScript, it fills in a label, a name,
    ''' a Check list of tables and columns expected afterwards, and a T-SQL batch in scriptSQL,
    ''' which nothing here runs. The batch builds an audit log whose rows tie a
    ''' HistorialLoginUsuario login to an element code and an action code from two seeded catalogs.
    ''' It also adds login columns and creates FormatoFechaHoraSegundos, whose yyyymmdd plus hhmmss
    ''' text (a time of 14:05:09 ends in 140509) fits the NUMERIC(14,0) FechaHora column.
    ''' VIEW_SYS_AUDITORIA then joins each log row to its login, person, catalogs and named
    ''' IdAsociado values.
    ''' </summary>
    Public Sub New(ByVal aF As Long)
        ' VB requires this base call to be the first statement in the constructor, ahead of the
        ' assignments below. aF goes to cScript unchanged, and how it is used is decided there,
        ' not in this class.
        MyBase.New(aF)

        ' Descripcion is the readable label of the step. Nombre below is this class's own name
        ' without its CS_ prefix, keeping the number first.
        Descripcion = "Auditoria"
        ' Check, set next, names the three tables and the six login columns but not
        ' FormatoFechaHoraSegundos or VIEW_SYS_AUDITORIA. In the batch, the five columns from
        ' contrato to remote_addr are added together only when contrato is missing, while
        ' remote_user has its own test, so a table that already has contrato gets none of the
        ' other four. The view inner-joins area, catalogpuesto and personal on the login, so log
        ' rows whose login has a NULL area or puesto do not appear in it. The function and view go
        ' through EXEC because T-SQL needs CREATE FUNCTION and CREATE VIEW to start their own
        ' batch, hence the doubled quotes.
        Nombre = "00130_Auditoria"

        ' Entries are separated by "|". The three T entries are the tables created below. The C
        ' entry names HistorialLoginUsuario followed by the six columns the script adds to it, so
        ' renaming or adding a column in the SQL means changing this list too.
        Check = "T*SYS_AUDITORIA|T*Sys_CatAuditoriaElemento|T*Sys_CatAuditoriaAccion|C*HistorialLoginUsuario*CONTRATO,AREA,PUESTO,REMOTE_HOST,REMOTE_ADDR,REMOTE_USER" 'Array con los elementos y tablas que se deben de tener para considerar correcto el Script

        ' Every object and catalog row is guarded by an existence test, so the script can run
        ' again on a database that already has part of it without failing or duplicating rows.
        Me.scriptSQL = "
/*********************************************************************************************/
--                        AUDITORIA                                                          
--
-- Autor: Ana Ruiz Gil (2015-09-07)
-- Crea las tablas y las vista necesarias para habilitar la función de auditoria en PLAN
/*********************************************************************************************/
-- SYS_AUDITORIA: Tabla donde se guardan los datos de auditoria
/*********************************************************************************************/
IF (SELECT COUNT(*) FROM sysobjects WHERE name='sys_auditoria') <= 0 
BEGIN 
CREATE TABLE [dbo].[sys_auditoria](
	[Id] [INT] IDENTITY(1,1) NOT NULL, --Campo clave
	[IdLogin] [INT] NOT NULL,          --Enlaza con el ID de la tabla HISTORIALLOGINUSUARIO. todas las trazas de auditoria están asociadas al inicio de sesión
	[FechaHora] [NUMERIC](14, 0) NOT NULL, --FECHAHORA Y SEGUNDOS (OJO!!!) Enla auditoria se guarda hasta el segundo 	
	[Actividad] [INT] NOT NULL,        -- Enlace con la tabla SYS_CATAUDITORIAELEMENTO 
	[Accion] [INT] NOT NULL,           -- Enlace con la tabla SYS_CATAUDITORIAACCION 
	[IdRepositorio] [INT] NULL,        -- Enlace con la tabla REPOSITORIO  (OPCIONAL)
	[IdAgenda] [INT] NULL,             -- Enalce con la tabla AGENDA (OPCIONAL)
	[NBFormulario] [VARCHAR](255) NULL, -- Nombre interno del formulario (OPCIONAL)
	[IdAsociado1] [INT] NULL,			-- ID numérico asociado al evento su significado es variable dependiendo del tipo de evento
	[IdAsociado2] [INT] NULL,           -- ID numérico asociado al evento su significado es variable dependiendo del tipo de evento
	[IdAsociado3] [INT] NULL,           -- ID numérico asociado al evento su significado es variable dependiendo del tipo de evento
	[IdAsociado4] [VARCHAR](255) NULL,  -- ID de Texto asociado al evento su significado es variable dependiendo del tipo de evento
	[IdAsociado5] [VARCHAR](255) NULL,  -- ID de Texto asociado al evento su significado es variable dependiendo del tipo de evento
	[Info] [VARCHAR](500) NULL,         -- Texto Libre Que complementa la información del log. 
	[Edit] [SMALLINT] NULL,				-- (1/0) Campo que se usa para indicar el el acceso a un elemnto se hace en modo de consulta(solo lectura ) o con posibilidad de modificar
 CONSTRAINT [PK_Auditoria_1] PRIMARY KEY CLUSTERED 
(
	[Id] ASC
)WITH (PAD_INDEX = OFF, STATISTICS_NORECOMPUTE = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS = ON, ALLOW_PAGE_LOCKS = ON) ON [PRIMARY]
) ON [PRIMARY]

END


/*******************************************************************************************/
-- SYS_CATAUDITORIAELEMENTO: Catalogo para guardar la descripción de los elementos auditados. 
-- Por defecto se carga con los siguientes valores:
--		  Aplicacion = 0 'Genérico de la aplición: Se usa para el Log de acceso
--        Proceso = 1 'Proceso,o Agenda
--        Formulario = 2 'Un formulario específico
--        Repositorio = 3 'Un repositorio/sección
--        Inicio = 4 'El formulario de inicio
--        PrimerVistazo = 5 'El primer vistazo o cualquier repositorio de tipo 'primer vistazo'
--        Organigrama = 6 'el antiguo Organigrama del PLAN
--        Calendario = 7 'Un repositorio de tipo calendario
--        Personalizado >= 100 'Para añadir Entradas personalizadas al log de auditoria. utilizar ID's mayores de 100
--                     'Los menores de 100 porian ser utilizados para futuros desarrollos del PLAN
--  
/*******************************************************************************************/
IF (SELECT COUNT(*) FROM sysobjects WHERE name='Sys_CatAuditoriaElemento') <= 0 
BEGIN
CREATE TABLE [dbo].[Sys_CatAuditoriaElemento](
	[id] [INT] NOT NULL,
	[nombre] [VARCHAR](50) NOT NULL,
 CONSTRAINT [PK_Sys_CatAuditoriaElemento] PRIMARY KEY CLUSTERED 
(
	[id] ASC
)WITH (PAD_INDEX = OFF, STATISTICS_NORECOMPUTE = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS = ON, ALLOW_PAGE_LOCKS = ON) ON [PRIMARY]
) ON [PRIMARY]
END

IF (SELECT COUNT(*) FROM Sys_CatAuditoriaElemento WHERE id=0) <=0  
INSERT INTO Sys_CatAuditoriaElemento (id,nombre) VALUES (0,'¬aplicación')

IF (SELECT COUNT(*) FROM Sys_CatAuditoriaElemento WHERE id=1) <=0  
INSERT INTO Sys_CatAuditoriaElemento (id,nombre) VALUES (1,'¬proceso')

IF (SELECT COUNT(*) FROM Sys_CatAuditoriaElemento WHERE id=2) <=0  
INSERT INTO Sys_CatAuditoriaElemento (id,nombre) VALUES (2,'¬formulario')

IF (SELECT COUNT(*) FROM Sys_CatAuditoriaElemento WHERE id=3) <=0  
INSERT INTO Sys_CatAuditoriaElemento (id,nombre) VALUES (3,'¬repositorio')

IF (SELECT COUNT(*) FROM Sys_CatAuditoriaElemento WHERE id=4) <=0  
INSERT INTO Sys_CatAuditoriaElemento (id,nombre) VALUES (4,'¬inicio')

IF (SELECT COUNT(*) FROM Sys_CatAuditoriaElemento WHERE id=5) <=0  
INSERT INTO Sys_CatAuditoriaElemento (id,nombre) VALUES (5,'¬primer vistazo')

IF (SELECT COUNT(*) FROM Sys_CatAuditoriaElemento WHERE id=6) <=0  
INSERT INTO Sys_CatAuditoriaElemento (id,nombre) VALUES (6,'¬organigrama')

IF (SELECT COUNT(*) FROM Sys_CatAuditoriaElemento WHERE id=7) <=0  
INSERT INTO Sys_CatAuditoriaElemento (id,nombre) VALUES (7,'¬calendario')

/*******************************************************************************************/
-- SYS_CATAUDITORIAACCION: Catalogo para guardar la descripción de las acciones que aplica sobre los elementos auditados 
-- Por defecto se carga con los siguientes valores:
--		  Login = 1 'Registra el inicio de la sesión del usuario
--        Abrir = 2 'Registra Que se Consulta/Abre/Visita un elemento
--        Modificar = 3 'Registra la insercion/modificación de un elemento (Botón de guardar)
--        Baja = 4 'Registra la Baja de un elemento (Botón de baja lógiaca en campos formulario)
--        Eliminar = 5 'Registra el borrado de un elemento
--        Cancelar = 6 'Registra un click en un botón de cancel
--        Accion = 7 'Registra un Click sobre un botón o etiqueta de un formulario
--
--        'Para procesos/actividades
--        AvanzarProceso = 10 'Registra el avance de un proceso
--        Asumir = 11 'Registra cuando un usuario asume un proceso
--        Delegar = 12 'Registra cuando un usuario delega un proceso
--        AniadirDelegado = 13 'Registra cuando un usuario Añade un delegado
--        AniadirArchivo = 14 'Registra cuando un usuario Añade un archivo
--        EliminarArchivo = 15 'Registra cuando un usuario Elimina un archivo
--        AniadirNotificado = 16 'Registra cuando un usuario Añade un usuario como participante de una actividad
--        EliminarNotificado = 17 'Registra cuando un usuario Elimina un usuario como participante de una actividad 
--
--        'Otros
--        Err = 99 'Registro de error
--        Personalizado >=100 'Para añadir Entradas personalizadas al log de auditoria.

/*******************************************************************************************/
IF (SELECT COUNT(*) FROM sysobjects WHERE name='Sys_CatAuditoriaAccion') <= 0 
BEGIN
CREATE TABLE [dbo].[Sys_CatAuditoriaAccion](
	[id] [INT] NOT NULL,
	[nombre] [VARCHAR](50) NOT NULL,
 CONSTRAINT [PK_Sys_CatAuditoriaAccion] PRIMARY KEY CLUSTERED 
(
	[id] ASC
)WITH (PAD_INDEX = OFF, STATISTICS_NORECOMPUTE = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS = ON, ALLOW_PAGE_LOCKS = ON) ON [PRIMARY]
) ON [PRIMARY]
END

IF (SELECT COUNT(*) FROM Sys_CatAuditoriaAccion WHERE id=1) <=0  
INSERT INTO Sys_CatAuditoriaAccion (id,nombre) VALUES (1,'¬login')

IF (SELECT COUNT(*) FROM Sys_CatAuditoriaAccion WHERE id=2) <=0  
INSERT INTO Sys_CatAuditoriaAccion (id,nombre) VALUES (2,'¬abrir')

IF (SELECT COUNT(*) FROM Sys_CatAuditoriaAccion WHERE id=3) <=0  
INSERT INTO Sys_CatAuditoriaAccion (id,nombre) VALUES (3,'¬modificar')

IF (SELECT COUNT(*) FROM Sys_CatAuditoriaAccion WHERE id=4) <=0  
INSERT INTO Sys_CatAuditoriaAccion (id,nombre) VALUES (4,'¬baja')

IF (SELECT COUNT(*) FROM Sys_CatAuditoriaAccion WHERE id=5) <=0  
INSERT INTO Sys_CatAuditoriaAccion (id,nombre) VALUES (5,'¬borrar')

IF (SELECT COUNT(*) FROM Sys_CatAuditoriaAccion WHERE id=6) <=0  
INSERT INTO Sys_CatAuditoriaAccion (id,nombre) VALUES (6,'¬cancelar')

IF (SELECT COUNT(*) FROM Sys_CatAuditoriaAccion WHERE id=7) <=0  
INSERT INTO Sys_CatAuditoriaAccion (id,nombre) VALUES (7,'¬acción')

IF (SELECT COUNT(*) FROM Sys_CatAuditoriaAccion WHERE id=10) <=0  
INSERT INTO Sys_CatAuditoriaAccion (id,nombre) VALUES (10,'¬avanzar proceso')

IF (SELECT COUNT(*) FROM Sys_CatAuditoriaAccion WHERE id=11) <=0  
INSERT INTO Sys_CatAuditoriaAccion (id,nombre) VALUES (11,'¬asumir')

IF (SELECT COUNT(*) FROM Sys_CatAuditoriaAccion WHERE id=12) <=0  
INSERT INTO Sys_CatAuditoriaAccion (id,nombre) VALUES (12,'¬delegar')

IF (SELECT COUNT(*) FROM Sys_CatAuditoriaAccion WHERE id=13) <=0  
INSERT INTO Sys_CatAuditoriaAccion (id,nombre) VALUES (13,'¬añadir delegado')

IF (SELECT COUNT(*) FROM Sys_CatAuditoriaAccion WHERE id=14) <=0  
INSERT INTO Sys_CatAuditoriaAccion (id,nombre) VALUES (14,'¬añadir documento')

IF (SELECT COUNT(*) FROM Sys_CatAuditoriaAccion WHERE id=15) <=0  
INSERT INTO Sys_CatAuditoriaAccion (id,nombre) VALUES (15,'¬borrar documento')

IF (SELECT COUNT(*) FROM Sys_CatAuditoriaAccion WHERE id=16) <=0  
INSERT INTO Sys_CatAuditoriaAccion (id,nombre) VALUES (16,'¬añadir notificado')

IF (SELECT COUNT(*) FROM Sys_CatAuditoriaAccion WHERE id=17) <=0  
INSERT INTO Sys_CatAuditoriaAccion (id,nombre) VALUES (17,'¬borrar notificado')

IF (SELECT COUNT(*) FROM Sys_CatAuditoriaAccion WHERE id=99) <=0  
INSERT INTO Sys_CatAuditoriaAccion (id,nombre) VALUES (99,'¬error')

/*******************************************************************************************/
-- Modificaciones sobre HistorialLoginUsuario
/*******************************************************************************************/
IF NOT EXISTS(SELECT * FROM sys.columns WHERE Name = 'contrato' AND Object_ID = Object_ID('HistorialLoginUsuario'))
BEGIN
	ALTER TABLE [dbo].[HistorialLoginUsuario] ADD 
	    [contrato] [INT] NULL,
		[area] [INT] NULL,
		[puesto] [INT] NULL,
		[remote_host] [VARCHAR](50) NULL,
		[remote_addr] [VARCHAR](50) NULL
END
IF NOT EXISTS(SELECT * FROM sys.columns WHERE Name = 'remote_user' AND Object_ID = Object_ID('HistorialLoginUsuario'))
BEGIN
	ALTER TABLE [dbo].[HistorialLoginUsuario] ADD 
		[remote_user] [VARCHAR](50) NULL
END
/*******************************************************************************************/
-- Funcion para manejar fechas con segundos
/*******************************************************************************************/
IF ((SELECT COUNT(*) FROM sysobjects WHERE name='FormatoFechaHoraSegundos') <= 0 	)
BEGIN
    EXEC ('
	CREATE FUNCTION [dbo].[FormatoFechaHoraSegundos]  (@Fecha DATETIME)
	RETURNS CHAR(14)
	AS
	BEGIN
	   RETURN(CONVERT(CHAR(8),@Fecha,112)+REPLACE(CONVERT(CHAR(8),@Fecha,8) ,'':'',''''))
	END ')
END

/*******************************************************************************************/
-- Vista para consultar la tabla de auditoria con sus referencias
/*******************************************************************************************/
IF NOT EXISTS(SELECT * FROM sysobjects WHERE Name = 'VIEW_SYS_AUDITORIA')
EXEC ('CREATE VIEW VIEW_SYS_AUDITORIA AS
SELECT AU.id,AU.INFO,
AU.IdLogin, 
HL.usuario AS DNI, LTRIM(RTRIM(ISNULL(P.nombre,'''') + '' '' + ISNULL(P.Apellidos,''''))) as nombre , 
HL.Correcto,
HL.area AS IDArea,A.Nombre AS NBArea,
HL.Puesto AS IDPuesto,Pt.nombre AS NBPuesto,
HL.remote_host, HL.remote_addr,
AU.FechaHora,
AU.Actividad, CAE.nombre AS ActividadNB,
AU.Accion, CAA.nombre AS AccionNB,
AU.IdRepositorio, RP.Nombre AS NBRepositorio,
AU.IdAgenda, CPRC.Id AS IdCatalogProceso, CPRC.Nombre AS NBCatalogProceso,
AU.NBFormulario,
AU.IdAsociado1,
CASE WHEN AU.Actividad=5 THEN PVA.Nombre --Atributo del primer vistazo
     WHEN AU.Actividad=6 THEN A2.Nombre  --Área del organigrama
     WHEN AU.Actividad=1 THEN PRC_FS.Texto --Fase del proceso
	 ELSE NULL
	 END AS NBAsociado1,
AU.IdAsociado2,
CASE WHEN AU.Actividad=1 AND AU.Accion=10 THEN PRC_RS.Texto --Respuesta
	 ELSE NULL
	 END AS NBAsociado2,
AU.IdAsociado3,
CASE WHEN AU.Actividad=1 AND AU.Accion=10 THEN PRC_FSD.Texto -- Fase DEstino en Avance de fase 
     WHEN AU.Actividad=1 AND AU.Accion IN (11,12,13) THEN LTRIM(RTRIM(ISNULL(PAD.nombre,'''') + '' '' + ISNULL(PAD.Apellidos,''''))) -- Usuario en quien delega/Asume
	 ELSE NULL
	 END AS NBAsociado3,
AU.IdAsociado4,
AU.IdAsociado5,
AU.Edit
FROM sys_auditoria AU
JOIN dbo.HistorialLoginUsuario HL ON HL.Id=AU.IdLogin
JOIN dbo.area A ON A.Id=HL.area
JOIN catalogpuesto Pt ON Pt.id=HL.puesto
JOIN personal P ON P.DNI=HL.USUARIO
JOIN Sys_CatAuditoriaElemento CAE ON CAE.id=AU.Actividad
JOIN Sys_CatAuditoriaAccion CAA ON CAA.id=AU.Accion
LEFT JOIN REPOSITORIO RP ON RP.id=AU.IdRepositorio
LEFT JOIN WF_Proceso PRC ON PRC.Agenda=AU.IdAgenda
LEFT JOIN dbo.WF_CATALOGPROCESO CPRC ON CPRC.ID=PRC.Catalog_Proceso
LEFT JOIN REPOSITORIOELEMENTO RPE ON (RPE.id=AU.IdAsociado1 AND AU.Actividad=3)
LEFT JOIN PRIMERVISTAZOATRIBUTO PVA ON (PVA.id=AU.IdAsociado1 AND AU.Actividad=5)
LEFT JOIN area A2 ON (A2.id=AU.IdAsociado1 AND AU.Actividad=6)
LEFT JOIN WF_CATALOGFASE PRC_FS ON ( PRC_FS.id=AU.IdAsociado1 AND AU.Actividad=1) 
LEFT JOIN WF_CATALOGFASE PRC_FSD ON ( PRC_FSD.id=AU.IdAsociado3 AND AU.Actividad=1 AND AU.Accion=10 ) 
LEFT JOIN WF_CATALOGRESPUESTA PRC_RS ON ( PRC_RS.id=AU.IdAsociado2 AND AU.Actividad=1)
LEFT JOIN personal PAD ON ( PAD.DNI=AU.IdAsociado3 AND AU.Actividad=1 AND AU.Accion IN (11,12,13)) ')

"

    End Sub

End Class
