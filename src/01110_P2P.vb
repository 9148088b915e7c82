#Region "Imports"

Option Strict Off


#End Region

#Region "Clases"

#Region "Metadata"
''' <summary>
''' This is the SQL Server upgrade step. It creates and fills the button-type and script-type
''' catalogues, rebuilds the designer views and adds missing columns. Tables and columns are checked
''' before they are created, and views are dropped and recreated, so the step can run more than
''' once.
''' </summary>
Public Class CS_01110_P2P
    Inherits cScript

    ''' <summary>
    ''' Builds the SQL Server text as batches split by [%GO%] markers. Both catalogue tables are
    ''' emptied with DELETE and then refilled, so a rerun leaves exactly the listed rows and the
    ''' three inserts do not clash with old rows on the CatTipo_Script primary key. Each view is
    ''' dropped if present and then created in a batch of its own, since SQL Server needs CREATE
    ''' VIEW to be the first statement of its batch. WF_VCTTIPOPROCESOBOTON adds, to ids 1 to 23,
    ''' each WF_CTPROCESOBOTON.TIPO of 100 or more shown as "[n]", plus one next free number. With
    ''' types 100 and 104 that row is 105. With none, MAX is NULL and ISNULL gives 100.
    ''' </summary>
    Sub New(ByVal aFv As Long)
        ' cScript's constructor runs first with aFv, and the three assignments and scriptSQL below
        ' come after it. CS_ORA_CFD_01110_P2P runs this whole constructor and then reassigns
        ' Nombre, Check and scriptSQL in its own, so those values set here remain only in the SQL
        ' Server classes.
        MyBase.New(aFv)
        ' Program prints this for each pending step, between Nombre and Fversion.
        Descripcion = "Tablas y vistas requeridas en el diseñador web del Plan"
        ' Program prints Nombre in the pending list and again before each Execute result ("Ok" or
        ' the Mensaje text). CS_CFD_01110_P2P keeps this value, and the Oracle class assigns a
        ' different one.
        Nombre = "01110_P2P"
        Check = ""
        ' AddToScript is overridable and is called here, inside the base constructor, so an
        ' override runs before any subclass constructor body. It must not read fields that a
        ' subclass sets in its own New. The script is built in this order: the fixed SQL, then
        ' AddToScript, then scriptSQLServerViews.
        scriptSQL = ("
IF NOT EXISTS (SELECT * FROM sys.objects WHERE name='WF_CTTIPOPROCESOBOTON')
CREATE TABLE [dbo].[WF_CTTIPOPROCESOBOTON](	[id] int NOT NULL,[Nombre] [varchar](50) NOT NULL)
[%GO%]

DELETE WF_CTTIPOPROCESOBOTON;
INSERT INTO WF_CTTIPOPROCESOBOTON (id,nombre)  values (1,'¬Guardar y salir');
INSERT INTO WF_CTTIPOPROCESOBOTON (id,nombre)  values (2,'¬Guardar');
INSERT INTO WF_CTTIPOPROCESOBOTON (id,nombre)  values (3,'¬Eliminar');
INSERT INTO WF_CTTIPOPROCESOBOTON (id,nombre)  values (4,'¬Salir');
INSERT INTO WF_CTTIPOPROCESOBOTON (id,nombre)  values (5,'¬Responder');
INSERT INTO WF_CTTIPOPROCESOBOTON (id,nombre)  values (6,'¬Anterior');
INSERT INTO WF_CTTIPOPROCESOBOTON (id,nombre)  values (7,'¬Añadir proxima');
INSERT INTO WF_CTTIPOPROCESOBOTON (id,nombre)  values (8,'¬Siguiente');
INSERT INTO WF_CTTIPOPROCESOBOTON (id,nombre)  values (9,'¬Proceso');
INSERT INTO WF_CTTIPOPROCESOBOTON (id,nombre)  values (10,'¬AgendaDatos');
INSERT INTO WF_CTTIPOPROCESOBOTON (id,nombre)  values (11,'¬Fases');
INSERT INTO WF_CTTIPOPROCESOBOTON (id,nombre)  values (12,'¬Participantes');
INSERT INTO WF_CTTIPOPROCESOBOTON (id,nombre)  values (13,'¬Documentos');
INSERT INTO WF_CTTIPOPROCESOBOTON (id,nombre)  values (14,'¬Seguimiento');
INSERT INTO WF_CTTIPOPROCESOBOTON (id,nombre)  values (15,'¬Respuestas');
INSERT INTO WF_CTTIPOPROCESOBOTON (id,nombre)  values (16,'¬Imprimir');
INSERT INTO WF_CTTIPOPROCESOBOTON (id,nombre)  values (17,'¬Refrescar');
INSERT INTO WF_CTTIPOPROCESOBOTON (id,nombre)  values (18,'¬Asumir');
INSERT INTO WF_CTTIPOPROCESOBOTON (id,nombre)  values (19,'¬Delegar');
INSERT INTO WF_CTTIPOPROCESOBOTON (id,nombre)  values (20,'¬Abrir en nueva ventana');
INSERT INTO WF_CTTIPOPROCESOBOTON (id,nombre)  values (21,'¬Añadir delegado');
INSERT INTO WF_CTTIPOPROCESOBOTON (id,nombre)  values (22,'¬Añadir participante');
INSERT INTO WF_CTTIPOPROCESOBOTON (id,nombre)  values (23,'¬Aniadir notificado');
[%GO%]

IF NOT EXISTS (SELECT * FROM sys.objects WHERE name = 'CatTipo_Script')
BEGIN
	CREATE TABLE dbo.CatTipo_Script(
		Id int NOT NULL,
		Nombre varchar(255) NOT NULL,
	 CONSTRAINT PK_CatTipo_Script PRIMARY KEY CLUSTERED 
	(
		Id ASC
	) WITH (PAD_INDEX = OFF, STATISTICS_NORECOMPUTE = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS = ON, ALLOW_PAGE_LOCKS = ON) ON [PRIMARY]
	) ON [PRIMARY]
END
[%GO%]

DELETE FROM CatTipo_Script;
insert into CatTipo_Script(Id, nombre) VALUES (0, 'JS')
insert into CatTipo_Script(Id, nombre) VALUES (1, 'SQL')
insert into CatTipo_Script(Id, nombre) VALUES (2, 'CSS')
[%GO%]

IF EXISTS (SELECT * FROM sys.objects WHERE name='WF_VCTTIPOPROCESOBOTON')
DROP VIEW WF_VCTTIPOPROCESOBOTON
[%GO%]

CREATE VIEW [dbo].[WF_VCTTIPOPROCESOBOTON] AS
SELECT id,nombre from WF_CTTIPOPROCESOBOTON UNION 
SELECT TIPO,'['+ convert(varchar(10),TIPO) + ']' from WF_CTPROCESOBOTON WHERE TIPO >=100 UNION
SELECT ISNULL(MAX(TIPO)+1,100),'¬[Nuevo tipo]' FROM WF_CTPROCESOBOTON WHERE TIPO >=100
[%GO%]

IF EXISTS (SELECT * FROM sys.objects WHERE name='CFD_TABLASYVISTAS')
DROP VIEW CFD_TABLASYVISTAS
[%GO%]

CREATE VIEW [dbo].[CFD_TABLASYVISTAS] AS 
SELECT TABLE_NAME,
	CASE TABLE_TYPE 
        WHEN 'BASE TABLE' THEN 'TB'
		WHEN 'VIEW' THEN 'VW'
	END AS 'TABLE_TYPE'
FROM INFORMATION_SCHEMA.TABLES
[%GO%]
IF EXISTS (SELECT * FROM sys.objects WHERE name='CFD_COLUMNAS')
DROP VIEW CFD_COLUMNAS
[%GO%]

CREATE VIEW [dbo].[CFD_COLUMNAS] AS
	SELECT COLUMN_NAME,  DATA_TYPE, CHARACTER_MAXIMUM_LENGTH,TABLE_NAME,TABLE_NAME+'.'+COLUMN_NAME AS TABLECOLUMN_NAME
	FROM INFORMATION_SCHEMA.COLUMNS 
[%GO%]

IF EXISTS (SELECT * FROM sys.objects WHERE name='P2P_REPOSITORIOELEMENTO')
DROP VIEW P2P_REPOSITORIOELEMENTO
[%GO%]

CREATE VIEW [dbo].P2P_REPOSITORIOELEMENTO
AS SELECT '[' + convert(varchar(100),repositorioelemento.id) +'] ' + repositorioelemento.NbTabla AS NOMBRE, * FROM repositorioelemento
[%GO%]

IF EXISTS (SELECT * FROM sys.objects WHERE name='WF_VCatalogFase')
DROP VIEW WF_VCatalogFase
[%GO%]

CREATE  VIEW [dbo].[WF_VCatalogFase]
AS
SELECT     dbo.WF_CatalogFase.Id, dbo.WF_CatalogFase.Texto, dbo.WF_CatalogFase.Tipo_Rol, dbo.WF_CatalogFase.Nivel, 
                      dbo.WF_CatalogFase.CatalogFaseCaducidad, dbo.WF_CatalogFase.CatalogFormularioDesignerReadOnly, 
                      dbo.WF_CatalogFase.CatalogFormularioDesigner, dbo.CatalogFormularioDesignerTablaAnexa.NombreExterno AS CatalogFormularioDesignerNb, 
                      dbo.WF_CatalogFase.EsFinal, dbo.WF_CatalogFase.CatalogTipoFinal, dbo.WF_CatalogFase.TiempoAviso, dbo.WF_CatalogFase.TiempoCaducidad, 
                      dbo.WF_CatalogFase.TiempoPrevisto, dbo.WF_CatalogFase.Catalog_Proceso, dbo.WF_Catalog_TipoRol.Id AS CatalogRolId, 
                      dbo.WF_Catalog_TipoRol.Tipo AS CatalogTipoRol, dbo.WF_Catalog_TipoRol.Id_Tipo AS CatalogTipoRolId, 
                      dbo.WF_Catalog_TipoRol.Descripcion AS CatalogTipoRolNb, dbo.WF_CatalogFase.CatalogStatus, dbo.WF_CatalogStatus.Nombre AS CatalogStatusNb, 
                      dbo.WF_CatalogFase.CatalogTipoFase, dbo.WF_CatalogTipoFase.Nombre AS CatalogTipoFaseNb, dbo.WF_CatalogFase.CatalogTipoFinalSubProceso, 
                      dbo.WF_CatalogFase.DynaFormularioDesigner
FROM         dbo.WF_CatalogFase LEFT OUTER JOIN
                      dbo.WF_CatalogTipoFase ON dbo.WF_CatalogFase.CatalogTipoFase = dbo.WF_CatalogTipoFase.Id LEFT OUTER JOIN
                      dbo.WF_CatalogStatus ON dbo.WF_CatalogFase.CatalogStatus = dbo.WF_CatalogStatus.Id LEFT OUTER JOIN
                      dbo.CatalogFormularioDesignerTablaAnexa ON 
                      dbo.WF_CatalogFase.CatalogFormularioDesigner = dbo.CatalogFormularioDesignerTablaAnexa.CatalogFormularioDesigner LEFT OUTER JOIN
                      dbo.WF_Catalog_TipoRol ON dbo.WF_CatalogFase.Tipo_Rol = dbo.WF_Catalog_TipoRol.Id
[%GO%]

IF (SELECT COUNT(*) FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_SCHEMA = 'dbo' AND TABLE_NAME = 'Usuario' AND COLUMN_NAME = 'MenuFacilMostrarAlInicio') = 0
	ALTER TABLE dbo.Usuario ADD MenuFacilMostrarAlInicio SMALLINT
[%GO%]

" & AddToScript()) & scriptSQLServerViews
    End Sub

    ''' <summary>
    ''' This overridable hook supplies the text placed between the fixed SQL and
    ''' scriptSQLServerViews.
    ''' </summary>
    Public Overridable Function AddToScript() As String
        ' In this layout WF_CATALOG... are the tables and WF_CT... are views over them. Each view
        ' is altered after its columns are added because a SQL Server view defined with SELECT *
        ' keeps the column list it had when created. Without the ALTER, NOMBRE, SQLValid and
        ' Asincrono would not show through the view. ALTER VIEW fails if the view does not exist
        ' yet.
        Return "
IF(dbo.EXISTSCOLUMN('WF_CATALOGTIPOROLPARAMETRIZABLE','NOMBRE')=0)
ALTER TABLE dbo.WF_CATALOGTIPOROLPARAMETRIZABLE ADD NOMBRE VARCHAR(50) NULL
[%GO%]

ALTER VIEW dbo.WF_CTTIPOROLPARAMETRIZABLE AS SELECT * FROM WF_CATALOGTIPOROLPARAMETRIZABLE
[%GO%]

if (dbo.ExistsColumn('WF_CATALOGPROCESOBOTON','SQLValid')=0)
ALTER TABLE [dbo].WF_CATALOGPROCESOBOTON ADD [SQLValid] [text] NULL
[%GO%]

if (dbo.ExistsColumn('WF_CATALOGPROCESOBOTON','Asincrono')=0)
ALTER TABLE [dbo].WF_CATALOGPROCESOBOTON ADD [Asincrono] [smallint] NULL
[%GO%]

ALTER VIEW dbo.WF_CTPROCESOBOTON AS SELECT * FROM WF_CATALOGPROCESOBOTON
[%GO%] 
"
    End Function

End Class

''' <summary>
''' This variant is for databases where the WF_CT... names are the tables and the WF_CATALOG...
''' names are views. Only AddToScript differs from the base.
''' </summary>
Public Class CS_CFD_01110_P2P
    Inherits CS_01110_P2P

    ''' <summary>
    ''' Adds nothing of its own. Descripcion, Nombre and Check keep the base values, so both SQL
    ''' Server variants are listed as "01110_P2P", and their scriptSQL differs only in the
    ''' AddToScript block. This class sets no fields in New, so the override, which runs before this
    ''' body, has nothing unset to read.
    ''' </summary>
    Sub New(ByVal aFv As Long)
        MyBase.New(aFv)
    End Sub

    ''' <summary>
    ''' The base constructor calls this, so this text, not the base one, goes into scriptSQL for
    ''' this class.
    ''' </summary>
    Public Overrides Function AddToScript() As String
        ' These are the same steps with the roles swapped: WF_CT... are the tables and
        ' WF_CATALOG... the views. When a column is added, both versions have to change together.
        Return "
IF(dbo.EXISTSCOLUMN('WF_CTTIPOROLPARAMETRIZABLE','NOMBRE')=0)
ALTER TABLE dbo.WF_CTTIPOROLPARAMETRIZABLE ADD NOMBRE VARCHAR(50) NULL
[%GO%]

ALTER VIEW dbo.WF_CATALOGTIPOROLPARAMETRIZABLE AS SELECT * FROM WF_CTTIPOROLPARAMETRIZABLE
[%GO%]

if (dbo.ExistsColumn('WF_CTPROCESOBOTON','SQLValid')=0)
ALTER TABLE [dbo].WF_CTPROCESOBOTON ADD [SQLValid] [text] NULL
[%GO%]

if (dbo.ExistsColumn('WF_CTPROCESOBOTON','Asincrono')=0)
ALTER TABLE [dbo].WF_CTPROCESOBOTON ADD [Asincrono] [smallint] NULL
[%GO%]

ALTER VIEW dbo.WF_CATALOGPROCESOBOTON AS SELECT * FROM WF_CTPROCESOBOTON
[%GO%]
"
    End Function
End Class

''' <summary>
''' This is the Oracle variant. The SQL Server script built by the base constructor is overwritten
''' here.
''' </summary>
Public Class CS_ORA_CFD_01110_P2P
    Inherits CS_01110_P2P
    ''' <summary>
    ''' Builds Oracle batches split by [%GO%]. The first block creates WF_CTTIPOPROCESOBOTON and
    ''' CatTipo_Script, and adds each of four columns only when its count in USER_TAB_COLS is 0. The
    ''' fill block then empties and refills both catalogues as one anonymous block. Views use CREATE
    ''' OR REPLACE, so no drop step is needed, and NVL, TO_CHAR and || take the place of ISNULL,
    ''' CONVERT and +. CFD_TIPODATOS then gets an Oracle type per id; for example, id 2 becomes
    ''' NUMBER(10,0). Some ids are deleted, and ids from 1000 whose TIPOSQL is int or varchar in any
    ''' case become NUMBER(10,0) or VARCHAR2(255). scriptOracleViews is appended last.
    ''' </summary>
    Sub New(ByVal aFv As Long)
        ' Only aFv reaches cScript from here. Of what the base constructor sets, Descripcion is
        ' given the same text again, and Nombre, Check and scriptSQL are replaced below.
        MyBase.New(aFv)
        Descripcion = "Tablas y vistas requeridas en el diseñador web del Plan"
        ' Program prints this name, not "01110_P2P", for the Oracle step in the pending list and
        ' beside its Execute result.
        Nombre = "01100_TipoCampos_P2P"
        Check = String.Empty
        ' This replaces the whole script the base constructor built, including the base
        ' AddToScript text. Any change to the SQL Server script has to be repeated here. Columns
        ' are added to the WF_CT... tables, as in CS_CFD_01110_P2P.
        scriptSQL = ("
DECLARE
  v_ex number := 0;    
BEGIN
  Select count(*) into v_ex FROM USER_TABLES WHERE table_name='WF_CTTIPOPROCESOBOTON';     
  if (v_ex=0) then
      execute immediate 'CREATE TABLE WF_CTTIPOPROCESOBOTON (ID NUMBER(10,0) NOT NULL, NOMBRE VARCHAR2(50) NOT NULL)';
  end if;

  Select count(*) into v_ex FROM user_TAB_COLS WHERE table_name='WF_CTTIPOROLPARAMETRIZABLE' and column_name='NOMBRE'; 
  if (v_ex=0) then
      execute immediate 'ALTER TABLE WF_CTTIPOROLPARAMETRIZABLE ADD (NOMBRE VARCHAR2(50))';      
  end if;   
 
  Select count(*) into v_ex FROM user_TAB_COLS WHERE table_name='WF_CTPROCESOBOTON' and column_name='SQLVALID'; 
  if (v_ex=0) then
      execute immediate 'ALTER TABLE WF_CTPROCESOBOTON ADD (SQLVALID clob)';      
  end if;  

  Select count(*) into v_ex FROM user_TAB_COLS WHERE table_name='WF_CTPROCESOBOTON' and column_name='ASINCRONO'; 
  if (v_ex=0) then
      execute immediate 'ALTER TABLE WF_CTPROCESOBOTON ADD (ASINCRONO NUMERIC(1,0))';      
  end if;  

  Select count(*) into v_ex FROM USER_TABLES WHERE table_name = upper('CatTipo_Script');     
  if (v_ex=0) then
      execute immediate 'CREATE TABLE CatTipo_Script(
                              Id number(10) NOT NULL,
                              Nombre varchar2(255) NOT NULL,
                              CONSTRAINT PK_CatTipo_Script PRIMARY KEY (Id)                             
                         )';
  end if;
END;
[%GO%]

BEGIN
    DELETE WF_CTTIPOPROCESOBOTON;
    INSERT INTO WF_CTTIPOPROCESOBOTON (id,nombre)  values (1,'¬Guardar y salir');
    INSERT INTO WF_CTTIPOPROCESOBOTON (id,nombre)  values (2,'¬Guardar');
    INSERT INTO WF_CTTIPOPROCESOBOTON (id,nombre)  values (3,'¬Eliminar');
    INSERT INTO WF_CTTIPOPROCESOBOTON (id,nombre)  values (4,'¬Salir');
    INSERT INTO WF_CTTIPOPROCESOBOTON (id,nombre)  values (5,'¬Responder');
    INSERT INTO WF_CTTIPOPROCESOBOTON (id,nombre)  values (6,'¬Anterior');
    INSERT INTO WF_CTTIPOPROCESOBOTON (id,nombre)  values (7,'¬Añadir proxima');
    INSERT INTO WF_CTTIPOPROCESOBOTON (id,nombre)  values (8,'¬Siguiente');
    INSERT INTO WF_CTTIPOPROCESOBOTON (id,nombre)  values (9,'¬Proceso');
    INSERT INTO WF_CTTIPOPROCESOBOTON (id,nombre)  values (10,'¬AgendaDatos');
    INSERT INTO WF_CTTIPOPROCESOBOTON (id,nombre)  values (11,'¬Fases');
    INSERT INTO WF_CTTIPOPROCESOBOTON (id,nombre)  values (12,'¬Participantes');
    INSERT INTO WF_CTTIPOPROCESOBOTON (id,nombre)  values (13,'¬Documentos');
    INSERT INTO WF_CTTIPOPROCESOBOTON (id,nombre)  values (14,'¬Seguimiento');
    INSERT INTO WF_CTTIPOPROCESOBOTON (id,nombre)  values (15,'¬Respuestas');
    INSERT INTO WF_CTTIPOPROCESOBOTON (id,nombre)  values (16,'¬Imprimir');
    INSERT INTO WF_CTTIPOPROCESOBOTON (id,nombre)  values (17,'¬Refrescar');
    INSERT INTO WF_CTTIPOPROCESOBOTON (id,nombre)  values (18,'¬Asumir');
    INSERT INTO WF_CTTIPOPROCESOBOTON (id,nombre)  values (19,'¬Delegar');
    INSERT INTO WF_CTTIPOPROCESOBOTON (id,nombre)  values (20,'¬Abrir en nueva ventana');
    INSERT INTO WF_CTTIPOPROCESOBOTON (id,nombre)  values (21,'¬Añadir delegado');
    INSERT INTO WF_CTTIPOPROCESOBOTON (id,nombre)  values (22,'¬Añadir participante');
    INSERT INTO WF_CTTIPOPROCESOBOTON (id,nombre)  values (23,'¬Aniadir notificado');

    DELETE FROM CatTipo_Script;
    insert into CatTipo_Script(Id, nombre) VALUES (0, 'JS');
    insert into CatTipo_Script(Id, nombre) VALUES (1, 'SQL');
    insert into CatTipo_Script(Id, nombre) VALUES (2, 'CSS');
END;
[%GO%]

CREATE OR REPLACE VIEW WF_VCTTIPOPROCESOBOTON AS 
   SELECT ID,NOMBRE FROM WF_CTTIPOPROCESOBOTON UNION
   SELECT TIPO,'['||TO_CHAR(TIPO)||']' FROM WF_CTPROCESOBOTON WHERE TIPO>=100 UNION
   SELECT NVL(MAX(TIPO)+1,100),'¬[Nuevo tipo]' FROM WF_CTPROCESOBOTON where TIPO >= 100
[%GO%]
CREATE OR REPLACE VIEW CFD_COLUMNAS AS
	SELECT COLUMN_NAME,DATA_TYPE,CHAR_LENGTH CHARACTER_MAXIMUM_LENGTH,TABLE_NAME,TABLE_NAME||'.'||COLUMN_NAME AS TABLECOLUMN_NAME FROM ALL_TAB_COLUMNS
    WHERE OWNER=SYS_CONTEXT('USERENV','CURRENT_SCHEMA')
[%GO%]
CREATE OR REPLACE VIEW CFD_TABLASYVISTAS AS 
    SELECT TABLE_NAME, 'TB' TABLE_TYPE FROM ALL_TABLES WHERE OWNER=SYS_CONTEXT('USERENV','CURRENT_SCHEMA') or OWNER=SYS_CONTEXT('USERENV','CURRENT_USER') UNION
    SELECT VIEW_NAME TABLENAME, 'VW' TABLE_TYPE FROM ALL_VIEWS WHERE OWNER=SYS_CONTEXT('USERENV','CURRENT_SCHEMA') or OWNER=SYS_CONTEXT('USERENV','CURRENT_USER')
[%GO%]
CREATE OR REPLACE VIEW P2P_REPOSITORIOELEMENTO AS 
    SELECT '[' || TO_CHAR(repositorioelemento.id) || '] ' || repositorioelemento.NbTabla AS NOMBRE, repositorioelemento.* FROM repositorioelemento
[%GO%]
CREATE OR REPLACE VIEW WF_VCatalogFase
AS
SELECT     WF_CatalogFase.Id, WF_CatalogFase.Texto, WF_CatalogFase.Tipo_Rol, WF_CatalogFase.Nivel, 
                      WF_CatalogFase.CatalogFaseCaducidad, WF_CatalogFase.CatalogFormularioDesignerReadO, 
                      WF_CatalogFase.CatalogFormularioDesigner, CFD_TablaAnexa.NombreExterno AS CatalogFormularioDesignerNb, 
                      WF_CatalogFase.EsFinal, WF_CatalogFase.CatalogTipoFinal, WF_CatalogFase.TiempoAviso, WF_CatalogFase.TiempoCaducidad, 
                      WF_CatalogFase.TiempoPrevisto, WF_CatalogFase.Catalog_Proceso, WF_Catalog_TipoRol.Id AS CatalogRolId, 
                      WF_Catalog_TipoRol.Tipo AS CatalogTipoRol, WF_Catalog_TipoRol.Id_Tipo AS CatalogTipoRolId, 
                      WF_Catalog_TipoRol.Descripcion AS CatalogTipoRolNb, WF_CatalogFase.CatalogStatus, WF_CatalogStatus.Nombre AS CatalogStatusNb, 
                      WF_CatalogFase.CatalogTipoFase, WF_CatalogTipoFase.Nombre AS CatalogTipoFaseNb, WF_CatalogFase.CatalogTipoFinalSubProceso, 
                      WF_CatalogFase.DynaFormularioDesigner
FROM         WF_CatalogFase LEFT OUTER JOIN
                      WF_CatalogTipoFase ON WF_CatalogFase.CatalogTipoFase = WF_CatalogTipoFase.Id LEFT OUTER JOIN
                      WF_CatalogStatus ON WF_CatalogFase.CatalogStatus = WF_CatalogStatus.Id LEFT OUTER JOIN
                      CFD_TablaAnexa ON 
                      WF_CatalogFase.CatalogFormularioDesigner = CFD_TablaAnexa.CatalogFormularioDesigner LEFT OUTER JOIN
                      WF_Catalog_TipoRol ON WF_CatalogFase.Tipo_Rol = WF_Catalog_TipoRol.Id
[%GO%]

BEGIN
UPDATE CFD_TIPODATOS SET TIPOSQL='VARCHAR2' WHERE Id=1; --Texto
UPDATE CFD_TIPODATOS SET TIPOSQL='NUMBER(10,0)' WHERE Id=2; -- Entero
UPDATE CFD_TIPODATOS SET TIPOSQL='NUMBER' WHERE Id=3; --Decimal 
UPDATE CFD_TIPODATOS SET TIPOSQL='NUMBER(8,0)' WHERE Id=4; --Fecha
UPDATE CFD_TIPODATOS SET TIPOSQL='NUMBER(12,0)' WHERE Id=5; --FechaHora
UPDATE CFD_TIPODATOS SET TIPOSQL='NUMBER(14,0)' WHERE Id=6; --FechaHoraSegundos
UPDATE CFD_TIPODATOS SET TIPOSQL='NUMBER(4,0)' WHERE Id=7; --Hora
UPDATE CFD_TIPODATOS SET TIPOSQL='NUMBER(1,0)' WHERE Id=11; --Si/No
UPDATE CFD_TIPODATOS SET TIPOSQL='CLOB' WHERE Id=14; --Texto Largo
DELETE CFD_TIPODATOS WHERE Id=15; --Nif OBSOLETO
UPDATE CFD_TIPODATOS SET TIPOSQL='VARCHAR2(255)' WHERE Id=16; --Imagen (El tipo es para el nombre)
UPDATE CFD_TIPODATOS SET TIPOSQL='VARCHAR2(255)' WHERE Id=12; --Email
UPDATE CFD_TIPODATOS SET TIPOSQL='VARCHAR2(255)' WHERE Id=13; --Web
DELETE CFD_TIPODATOS WHERE Id=19; --Comision OBSOLETO
DELETE CFD_TIPODATOS WHERE Id=20; --CIF-NIF OBSOLETO
DELETE CFD_TIPODATOS WHERE Id=21; --CODIGO DE CUENTA OBSOLETO
DELETE CFD_TIPODATOS WHERE Id=22; --CODIGO DE CUENTA CORTO OBSOLETO
UPDATE CFD_TIPODATOS SET TIPOSQL='CLOB' WHERE Id=23; --Editor HTML
UPDATE CFD_TIPODATOS SET TIPOSQL='NUMBER(10,0)',NOMBRE='Selector de usuarios' WHERE Id=101; --Selector de Empleados
DELETE CFD_TIPODATOS WHERE Id=102; --Selector de Clientes OBSOLETO
DELETE CFD_TIPODATOS WHERE Id=103; --Selector de Objetivos OBSOLETO
DELETE CFD_TIPODATOS WHERE Id=104; --Selector de Contactos OBSOLETO
UPDATE CFD_TIPODATOS SET TIPOSQL='VARCHAR2(255)',NOMBRE='Archivo' WHERE Id=105; --Selector de Archivos
UPDATE CFD_TIPODATOS SET TIPOSQL='VARCHAR2(255)',NOMBRE='Tabla / Campo formulario'WHERE Id=106; --Formulario
UPDATE CFD_TIPODATOS SET TIPOSQL='NUMBER(10,0)' WHERE id >=1000 AND LOWER(TIPOSQL)='int'; --Todos los combos
UPDATE CFD_TIPODATOS SET TIPOSQL='VARCHAR2(255)' WHERE id >=1000 AND LOWER(TIPOSQL)='varchar'; --Todos los combos
END;
[%GO%]

DECLARE
  counter int;
BEGIN
  SELECT COUNT(*) into counter FROM USER_TAB_COLUMNS WHERE table_name = 'USUARIO' AND column_name = UPPER('MenuFacilMostrarAlInicio');
  IF counter = 0 THEN
    EXECUTE IMMEDIATE 'ALTER TABLE Usuario ADD MenuFacilMostrarAlInicio SMALLINT';
  END IF;
END;
[%GO%]
" & scriptOracleViews)
    End Sub
End Class
#End Region

#End Region
