''' <summary>
''' PostgreSQL form of the CS_01110_P2P step. Statements are separated by [%GO%] markers. Catalog
''' tables are emptied and refilled, so running the step again leaves the same rows.
''' </summary>
Public Class CS_PGSQL_01110_P2P
    Inherits CS_01110_P2P


        ''' <summary>
        ''' Only assembles text into Check and scriptSQL; nothing touches the database here.
        ''' wf_cttipoprocesoboton has no primary key, so without its DELETE a rerun would double
        ''' every button row. CatTipo_Script has one, so its DELETE keeps a rerun from failing on
        ''' duplicate keys. The DO block re-creates WF_CTPROCESOBOTON as SELECT * only after adding
        ''' sqlvalid and asincrono, because a PostgreSQL view fixes its column list when it is
        ''' created. cfd_tablasyvistas and cfd_columnas read only current_schema(), and table types
        ''' other than BASE TABLE and VIEW get a NULL TABLE_TYPE.
        ''' </summary>
        Public Sub New(ByVal aFv As Int64)

            ' aFv is handed to CS_01110_P2P unchanged, and this constructor does not read it.
            ' Visual Basic runs MyBase.New first, so the assignments below overwrite whatever the
            ' base constructor set.
            MyBase.New(aFv)

            ' Overwrites any Check value the base constructor left, so the base class's setting is
            ' not kept for the PostgreSQL step.
            Me.Check = String.Empty


            ' wf_vcttipoprocesoboton lists the fixed button types, every TIPO of 100 or more, and
            ' one row with the next free number. Example: TIPO 100 and 105 give '[100]' and
            ' '[105]' (btrim drops the sign space that to_char writes before the digits) plus 106.
            ' With none at or above 100, MAX is NULL and coalesce gives 100.
            ' p2p_repositorioelemento builds names the same way: id 42 with NbTabla 'CLIENTE'
            ' gives '[42] CLIENTE'. The id >= 1000 updates compare LOWER(TIPOSQL), so 'INT' also
            ' becomes bigint, and a rerun finds nothing left to change.
            Me.scriptSQL = _
"
CREATE TABLE IF NOT EXISTS wf_cttipoprocesoboton 
(
	id bigint NOT NULL, 
	Nombre character varying(50) NOT NULL
)
[%GO%]

DELETE FROM wf_cttipoprocesoboton;
INSERT INTO wf_cttipoprocesoboton (id,nombre)  values (1,'¬Guardar y salir'),(2,'¬Guardar'),
(3,'¬Eliminar'),(4,'¬Salir'),(5,'¬Responder'),(6,'¬Anterior'),(7,'¬Añadir proxima'),(8,'¬Siguiente'),
(9,'¬Proceso'),(10,'¬AgendaDatos'),(11,'¬Fases'),(12,'¬Participantes'),(13,'¬Documentos'),
(14,'¬Seguimiento'),(15,'¬Respuestas'),(16,'¬Imprimir'),(17,'¬Refrescar'),(18,'¬Asumir'),
(19,'¬Delegar'),(20,'¬Abrir en nueva ventana'),(21,'¬Añadir delegado'),(22,'¬Añadir participante'),
(23,'¬Aniadir notificado');
[%GO%]

CREATE TABLE IF NOT EXISTS CatTipo_Script(
	Id int not null,
	Nombre varchar(255) NOT NULL,
 	CONSTRAINT PK_CatTipo_Script PRIMARY KEY (Id) 
); 
[%GO%]

DELETE FROM CatTipo_Script;
insert into CatTipo_Script(Id, nombre) VALUES (0, 'JS');
insert into CatTipo_Script(Id, nombre) VALUES (1, 'SQL');
insert into CatTipo_Script(Id, nombre) VALUES (2, 'CSS');
[%GO%]


CREATE OR REPLACE VIEW wf_vcttipoprocesoboton AS	
	SELECT id, nombre from wf_cttipoprocesoboton 
	UNION 
	SELECT TIPO, '[' || btrim(to_char(TIPO, '99999')) || ']' from wf_ctprocesoboton WHERE TIPO >=100 
	UNION
	SELECT coalesce(MAX(TIPO)+1,100), '¬[Nuevo tipo]' FROM wf_ctprocesoboton WHERE TIPO >=100
[%GO%]

CREATE OR REPLACE VIEW cfd_tablasyvistas AS 
	SELECT table_name,
	(CASE table_type 
        WHEN 'BASE TABLE' THEN 'TB'
		WHEN 'VIEW' THEN 'VW'
	END) TABLE_TYPE
	FROM information_schema.tables
	where table_schema = current_schema()
[%GO%]

CREATE or replace VIEW cfd_columnas AS
	SELECT column_name,  data_type, character_maximum_length,
	table_name, table_name || '.' || column_name AS TABLECOLUMN_NAME
	FROM information_schema.columns 
	WHERE table_schema = current_schema()
[%GO%]

CREATE or REPLACE VIEW p2p_repositorioelemento AS 
	SELECT '[' || btrim(TO_CHAR(repositorioelemento.id,'999999') || 
		   '] ' || repositorioelemento.NbTabla) AS NOMBRE, * 
	FROM repositorioelemento
[%GO%]

CREATE or REPLACE VIEW WF_VCatalogFase
AS
SELECT     WF_CatalogFase.Id, WF_CatalogFase.Texto, WF_CatalogFase.Tipo_Rol, WF_CatalogFase.Nivel, 
                      WF_CatalogFase.CatalogFaseCaducidad, WF_CatalogFase.CatalogFormularioDesignerReadOnly, 
                      WF_CatalogFase.CatalogFormularioDesigner, CatalogFormularioDesignerTablaAnexa.NombreExterno AS CatalogFormularioDesignerNb, 
                      WF_CatalogFase.EsFinal, WF_CatalogFase.CatalogTipoFinal, WF_CatalogFase.TiempoAviso, WF_CatalogFase.TiempoCaducidad, 
                      WF_CatalogFase.TiempoPrevisto, WF_CatalogFase.Catalog_Proceso, WF_Catalog_TipoRol.Id AS CatalogRolId, 
                      WF_Catalog_TipoRol.Tipo AS CatalogTipoRol, WF_Catalog_TipoRol.Id_Tipo AS CatalogTipoRolId, 
                      WF_Catalog_TipoRol.Descripcion AS CatalogTipoRolNb, WF_CatalogFase.CatalogStatus, WF_CatalogStatus.Nombre AS CatalogStatusNb, 
                      WF_CatalogFase.CatalogTipoFase, WF_CatalogTipoFase.Nombre AS CatalogTipoFaseNb, WF_CatalogFase.CatalogTipoFinalSubProceso, 
                      WF_CatalogFase.DynaFormularioDesigner
FROM         WF_CatalogFase LEFT OUTER JOIN
                      WF_CatalogTipoFase ON WF_CatalogFase.CatalogTipoFase = WF_CatalogTipoFase.Id LEFT OUTER JOIN
                      WF_CatalogStatus ON WF_CatalogFase.CatalogStatus = WF_CatalogStatus.Id LEFT OUTER JOIN
                      CatalogFormularioDesignerTablaAnexa ON 
                      WF_CatalogFase.CatalogFormularioDesigner = CatalogFormularioDesignerTablaAnexa.CatalogFormularioDesigner LEFT OUTER JOIN
                      WF_Catalog_TipoRol ON WF_CatalogFase.Tipo_Rol = WF_Catalog_TipoRol.Id
[%GO%]

UPDATE CFD_TIPODATOS SET TIPOSQL='character varying' WHERE Id=1; --Texto
UPDATE CFD_TIPODATOS SET TIPOSQL='bigint' WHERE Id=2; -- Entero
UPDATE CFD_TIPODATOS SET TIPOSQL='numeric' WHERE Id=3; --Decimal 
UPDATE CFD_TIPODATOS SET TIPOSQL='numeric(8,0)' WHERE Id=4; --Fecha
UPDATE CFD_TIPODATOS SET TIPOSQL='numeric(12,0)' WHERE Id=5; --FechaHora
UPDATE CFD_TIPODATOS SET TIPOSQL='numeric(14,0)' WHERE Id=6; --FechaHoraSegundos
UPDATE CFD_TIPODATOS SET TIPOSQL='numeric(4,0)' WHERE Id=7; --Hora
UPDATE CFD_TIPODATOS SET TIPOSQL='numeric(1,0)' WHERE Id=11; --Si/No
UPDATE CFD_TIPODATOS SET TIPOSQL='text' WHERE Id=14; --Texto Largo
DELETE FROM CFD_TIPODATOS WHERE Id=15; --Nif OBSOLETO
UPDATE CFD_TIPODATOS SET TIPOSQL='character varying(255)' WHERE Id=16; --Imagen (El tipo es para el nombre)
UPDATE CFD_TIPODATOS SET TIPOSQL='character varying(255)' WHERE Id=12; --Email
UPDATE CFD_TIPODATOS SET TIPOSQL='character varying(255)' WHERE Id=13; --Web
DELETE FROM CFD_TIPODATOS WHERE Id=19; --Comision OBSOLETO
DELETE FROM CFD_TIPODATOS WHERE Id=20; --CIF-NIF OBSOLETO
DELETE FROM CFD_TIPODATOS WHERE Id=21; --CODIGO DE CUENTA OBSOLETO
DELETE FROM CFD_TIPODATOS WHERE Id=22; --CODIGO DE CUENTA CORTO OBSOLETO
UPDATE CFD_TIPODATOS SET TIPOSQL='text' WHERE Id=23; --Editor HTML
UPDATE CFD_TIPODATOS SET TIPOSQL='bigint',NOMBRE='Selector de usuarios' WHERE Id=101; --Selector de Empleados
--DELETE FROM CFD_TIPODATOS WHERE Id=102; --Selector de Clientes OBSOLETO  OJO!!! Hay un selector de clientes
DELETE FROM CFD_TIPODATOS WHERE Id=103; --Selector de Objetivos OBSOLETO
DELETE FROM CFD_TIPODATOS WHERE Id=104; --Selector de Contactos OBSOLETO
UPDATE CFD_TIPODATOS SET TIPOSQL='character varying(255)',NOMBRE='Archivo' WHERE Id=105; --Selector de Archivos
UPDATE CFD_TIPODATOS SET TIPOSQL='character varying(255)',NOMBRE='Tabla / Campo formulario'WHERE Id=106; --Formulario
UPDATE CFD_TIPODATOS SET TIPOSQL='bigint' WHERE id >=1000 AND LOWER(TIPOSQL)='int'; --Todos los combos
UPDATE CFD_TIPODATOS SET TIPOSQL='character varying(255)' WHERE id >=1000 AND LOWER(TIPOSQL)='varchar'; --Todos los combos
[%GO%]

DO language plpgsql $$
BEGIN

if not EXISTSCOLUMN('WF_CATALOGPROCESOBOTON','sqlvalid') = 1 then
ALTER TABLE WF_CATALOGPROCESOBOTON ADD COLUMN sqlvalid text;
end if;

if not EXISTSCOLUMN('WF_CATALOGPROCESOBOTON','asincrono') = 1 then
ALTER TABLE WF_CATALOGPROCESOBOTON ADD COLUMN asincrono smallint;
end if;

CREATE OR REPLACE VIEW WF_CTPROCESOBOTON AS SELECT * FROM WF_CATALOGPROCESOBOTON;

END
$$;
[%GO%]

DO language plpgsql $$
begin
	IF (SELECT count(*) from INFORMATION_SCHEMA.columns WHERE table_schema = current_schema() and table_name = 'usuario' 
		and column_name = lower('MenuFacilMostrarAlInicio')) = 0 THEN 
			ALTER TABLE Usuario ADD MenuFacilMostrarAlInicio smallint;
	END IF;
end;
$$;
[%GO%]

" & Me.scriptPostgresViews
    End Sub


End Class


''' <summary>
''' SQL Server script for the rule-engine tables. Each CREATE is guarded by a sysobjects lookup on
''' user tables and views, so a rerun skips tables that exist, and an existing view with the same
''' name also prevents creation.
''' </summary>
Public Class CS_011500_MotorDeReglas
    Inherits cScript


    ''' <summary>
    ''' Sets the step's metadata and its SQL Server script; nothing runs against the database here.
    ''' CS_CFD_011500_MotorDeReglas keeps every value set here. CS_ORA11_011500_MotorDeReglas keeps
    ''' all of them except scriptSQL, which it replaces after this constructor returns. TEXTIMAGE_ON
    ''' [PRIMARY] appears only on REGLA and REGLA_CONDICION, the two tables with xml or text
    ''' columns, because SQL Server rejects it on tables without large-value columns.
    ''' </summary>
    Public Sub New(ByVal aFv As Int64)
        ' aFv is forwarded to cScript unchanged; this class does not read it.
        MyBase.New(aFv)
        ' Both subclasses inherit Opcional = True, because neither one assigns it.
        Opcional = True


        ' Descripcion, Nombre and Check set here serve all three database forms, because neither
        ' subclass assigns them. No foreign keys are declared, so the database does not check that
        ' REGLA_APLICACION.IDRegla, REGLA_VERSION.IDRegla or REGLA_CONDICION.IDReglaVersion point
        ' at existing rows. The composite key on REGLA_APLICACION admits each rule-and-element
        ' pair once. Each CREATE has its own guard, so a rerun after a partially applied script
        ' creates only the tables still missing.
        Descripcion = "Motor de reglas para procesos"

        ' Nombre is set on its own and does not follow the class name.
        Nombre = "011300_MotorDeReglas"



        ' Pipe-separated list with one "T*" entry per table created below. Keep it in step when a
        ' table is added or renamed.
        Check = "T*REGLA|T*REGLA_APLICACION|T*REGLA_CONDICION|T*REGLA_GRUPO|T*REGLA_ORIGENDEDATOS|T*REGLA_VERSION"


        ' REGLA, REGLA_CONDICION and REGLA_VERSION generate Id through IDENTITY. REGLA_GRUPO and
        ' REGLA_ORIGENDEDATOS do not, so callers must supply unique ids. FILLFACTOR = 80 leaves
        ' about 20% free space on each index page. STATISTICS_NORECOMPUTE = ON turns off automatic
        ' statistics updates for these keys.
        scriptSQL = _
"
IF NOT EXISTS (SELECT * FROM sysobjects WHERE (type='U' or type='V')  AND name='REGLA')
CREATE TABLE [dbo].[REGLA](
	[Id] [int] IDENTITY(1,1) NOT NULL,
	[Nombre] [varchar](50) NOT NULL,
	[TipoRegla] [int] NOT NULL,
	[TipoEjecucion] [int] NULL,
	[FechaCreacion] [char](12) NULL,
	[FechaModificacion] [char](12) NULL,
	[Estado] [int] NOT NULL,
	[CatalogProceso] [int] NOT NULL,
	[OrigenDeDatos] [varchar](3000) NOT NULL,
	[ObjetoResultado] [varchar](255) NULL,
	[ObjetoDictamen] [varchar](255) NULL,
	[Orden] [int] NULL,
	[Descripcion] [varchar](1000) NULL,
	[XML] [xml] NULL,
 CONSTRAINT [PK_REGLA] PRIMARY KEY CLUSTERED 
([Id] ASC)WITH (PAD_INDEX = OFF, STATISTICS_NORECOMPUTE = ON, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS = ON, ALLOW_PAGE_LOCKS = ON, FILLFACTOR = 80) ON [PRIMARY]
) ON [PRIMARY] TEXTIMAGE_ON [PRIMARY]
[%GO%]

IF NOT EXISTS (SELECT * FROM sysobjects WHERE (type='U' or type='V')  AND name='REGLA_APLICACION')
CREATE TABLE [dbo].[REGLA_APLICACION](
	[IDRegla] [int] NOT NULL,
	[IDElemento] [int] NOT NULL,
	[Descripcion] [varchar](1000) NULL,
	[Seleccionado] [int] NULL,
	[Orden] [int] NULL,
 CONSTRAINT [PK_REGLA_ELEMENTO] PRIMARY KEY CLUSTERED 
([IDRegla] ASC,	[IDElemento] ASC )WITH (PAD_INDEX = OFF, STATISTICS_NORECOMPUTE = ON, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS = ON, ALLOW_PAGE_LOCKS = ON, FILLFACTOR = 80) ON [PRIMARY]
) ON [PRIMARY]
[%GO%]

IF NOT EXISTS (SELECT * FROM sysobjects WHERE (type='U' or type='V')  AND name='REGLA_CONDICION')
CREATE TABLE [dbo].[REGLA_CONDICION](
	[Id] [int] IDENTITY(1,1) NOT NULL,
	[IDReglaVersion] [int] NOT NULL,
	[Descripcion] [varchar](1000) NULL,
	[TipoCondicion] [int] NOT NULL,
	[TipoOperador1] [int] NULL,
	[Operador1] [varchar](255) NULL,
	[TipoOperador2] [int] NULL,
	[Operador2] [varchar](255) NULL,
	[TipoOperador3] [int] NULL,
	[Operador3] [varchar](255) NULL,
	[expresion] [text] NULL,
	[TipoResultado] [int] NOT NULL,
	[Resultado] [varchar](1000) NULL,
	[Dictamen] [varchar](1000) NULL,
	[IDAnterior] [int] NULL,
	[IDOContigua] [int] NULL,
	[Siguiente] [int] NULL,
	[Orden] [int] NULL,
 CONSTRAINT [PK_REGLA_CONDICION] PRIMARY KEY CLUSTERED 
([Id] ASC)WITH (PAD_INDEX = OFF, STATISTICS_NORECOMPUTE = ON, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS = ON, ALLOW_PAGE_LOCKS = ON, FILLFACTOR = 80) ON [PRIMARY]
) ON [PRIMARY] TEXTIMAGE_ON [PRIMARY]
[%GO%]

IF NOT EXISTS (SELECT * FROM sysobjects WHERE (type='U' or type='V')  AND name='REGLA_GRUPO')
CREATE TABLE [dbo].[REGLA_GRUPO](
	[Id] [int] NOT NULL,
	[Nombre] [varchar](255) NULL,
	[Orden] [int] NULL,
 CONSTRAINT [PK_REGLA_GRUPO] PRIMARY KEY CLUSTERED 
([Id] ASC)WITH (PAD_INDEX = OFF, STATISTICS_NORECOMPUTE = ON, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS = ON, ALLOW_PAGE_LOCKS = ON, FILLFACTOR = 80) ON [PRIMARY]
) ON [PRIMARY]
[%GO%]

IF NOT EXISTS (SELECT * FROM sysobjects WHERE (type='U' or type='V')  AND name='REGLA_ORIGENDEDATOS')
CREATE TABLE [dbo].[REGLA_ORIGENDEDATOS](
	[id] [int] NOT NULL,
	[Titulo] [varchar](100) NULL,
	[Tipo] [int] NOT NULL,
	[Proceso] [int] NOT NULL,
	[Nombre] [varchar](500) NOT NULL,
	[NbColumn] [varchar](255) NULL,
 CONSTRAINT [PK_REGLA_ORIGENDEDATOS] PRIMARY KEY CLUSTERED 
([id] ASC)WITH (PAD_INDEX = OFF, STATISTICS_NORECOMPUTE = ON, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS = ON, ALLOW_PAGE_LOCKS = ON, FILLFACTOR = 80) ON [PRIMARY]
) ON [PRIMARY]
[%GO%]

IF NOT EXISTS (SELECT * FROM sysobjects WHERE (type='U' or type='V')  AND name='REGLA_VERSION')
CREATE TABLE [dbo].[REGLA_VERSION](
	[ID] [int] IDENTITY(1,1) NOT NULL,
	[IDRegla] [int] NOT NULL,
	[Nombre] [varchar](255) NULL,
	[FechaIni] [char](12) NULL,
	[FechaFin] [char](12) NULL,
	[FechaCreacion] [char](12) NULL,
 CONSTRAINT [PK_REGLA_VERSION] PRIMARY KEY CLUSTERED 
([ID] ASC )WITH (PAD_INDEX = OFF, STATISTICS_NORECOMPUTE = ON, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS = ON, ALLOW_PAGE_LOCKS = ON, FILLFACTOR = 80) ON [PRIMARY]
) ON [PRIMARY]
[%GO%]
"

    End Sub
End Class

''' <summary>
''' Runs the SQL Server script, Check and names from CS_011500_MotorDeReglas unchanged.
''' </summary>
Public Class CS_CFD_011500_MotorDeReglas
    Inherits CS_011500_MotorDeReglas


    ''' <summary>
    ''' Assigns nothing of its own, so any change made in the CS_011500_MotorDeReglas constructor,
    ''' scriptSQL included, reaches this class directly.
    ''' </summary>
    Public Sub New(ByVal aFv As Int64)
        ' aFv passes through CS_011500_MotorDeReglas to cScript unchanged.
        MyBase.New(aFv)

    End Sub

End Class

''' <summary>
''' Oracle form of the rule-engine step. Only scriptSQL is replaced, so Check, Nombre and
''' Descripcion still come from the base class.
''' </summary>
Public Class CS_ORA11_011500_MotorDeReglas
    Inherits CS_011500_MotorDeReglas

    ''' <summary>
    ''' The base constructor runs first and builds the SQL Server script. scriptSQL is then
    ''' overwritten with the Oracle block, so the SQL Server text is dropped. The inherited Check
    ''' names REGLA and the other tables in upper case, the same form Oracle gives the unquoted
    ''' table names created here.
    ''' </summary>
    Public Sub New(ByVal aFv As Int64)
        ' A table counts as present once USER_TAB_COLUMNS lists any column for it in the current
        ' user's schema, so a rerun after a partial run creates only what is missing. Each trigger
        ' statement comes after its table's creation, so CREATE TRIGGER finds the table. Sequences
        ' are kept when they exist, so ids keep increasing across reruns instead of restarting at
        ' 1. Each DDL text is a single-quoted literal inside execute immediate, so any quote added
        ' to it must be doubled. The primary keys of REGLA and REGLA_CONDICION are named
        ' PK_REGLA_ID and PK_REGLA_CONDICION_Id here, not as on SQL Server.
        MyBase.New(aFv)

        ' One anonymous PL/SQL block with no [%GO%] separators. DDL goes through execute immediate
        ' because PL/SQL cannot run CREATE statically. Existence checks compare upper-case names
        ' because Oracle stores unquoted identifiers in upper case. ROWNUM <= 1 caps each count at
        ' 0 or 1. The tables have no identity column, so REGLA, REGLA_CONDICION and REGLA_VERSION
        ' get ids from a sequence and a BEFORE INSERT trigger. Each sequence is created before its
        ' trigger, and the trigger overwrites any id the insert supplies. Triggers are always
        ' re-created, while sequences and tables are only created when missing. expresion is LONG
        ' here where SQL Server uses text.
        scriptSQL = "
declare
    v_count number;
begin
    select count(*) into v_count FROM USER_TAB_COLUMNS WHERE table_name = 'REGLA' AND ROWNUM <= 1;    
    IF v_count <= 0 THEN
        execute immediate '            
            CREATE TABLE regla(
                Id number(10) NOT NULL,
                Nombre varchar2(50) NOT NULL,
                TipoRegla number(10) NOT NULL,
                TipoEjecucion number(10) NULL,
                FechaCreacion char(12) NULL,
                FechaModificacion char(12) NULL,
                Estado number(10) NOT NULL,
                CatalogProceso number(10) NOT NULL,
                OrigenDeDatos varchar2(3000) NOT NULL,
                ObjetoResultado varchar2(255) NULL,
                ObjetoDictamen varchar2(255) NULL,
                Orden number(10) NULL,
                Descripcion varchar2(1000) NULL,
                XML xmltype NULL,
                CONSTRAINT PK_REGLA_ID PRIMARY KEY (Id) 
            )
        ';           
    END IF;  
    
    select count(*) into v_count from user_sequences where SEQUENCE_NAME = 'REGLA_ID_SEQ';
    IF v_count <= 0 THEN
        execute immediate '
            create sequence Regla_id_seq start with 1 increment by 1
        ';  
     END IF;  
    
    execute immediate '
        CREATE OR REPLACE TRIGGER Regla_id_trigger 
        BEFORE INSERT ON Regla 
        FOR EACH ROW        
        BEGIN
          SELECT Regla_id_seq.NEXTVAL
          INTO   :new.id
          FROM   dual;
        END;  
    ';  
    
    select count(*) into v_count FROM USER_TAB_COLUMNS WHERE table_name = 'REGLA_APLICACION' AND ROWNUM <= 1;       
    IF v_count <= 0 THEN
        execute immediate '            
            CREATE TABLE REGLA_APLICACION(
                IDRegla number(10) NOT NULL,
                IDElemento number(10) NOT NULL,
                Descripcion varchar2(1000) NULL,
                Seleccionado number(10) NULL,
                Orden number(10) NULL,
                CONSTRAINT PK_REGLA_ELEMENTO PRIMARY KEY (IDRegla, IDElemento) 
            )
        ';           
    END IF;  
    
    select count(*) into v_count FROM USER_TAB_COLUMNS WHERE table_name = 'REGLA_CONDICION' AND ROWNUM <= 1;       
    IF v_count <= 0 THEN
        execute immediate '            
            CREATE TABLE REGLA_CONDICION(
                Id number(10) NOT NULL,
                IDReglaVersion number(10) NOT NULL,
                Descripcion varchar2(1000) NULL,
                TipoCondicion number(10) NOT NULL,
                TipoOperador1 number(10) NULL,
                Operador1 varchar2(255) NULL,
                TipoOperador2 number(10) NULL,
                Operador2 varchar2(255) NULL,
                TipoOperador3 number(10) NULL,
                Operador3 varchar2(255) NULL,
                expresion long NULL,
                TipoResultado number(10) NOT NULL,
                Resultado varchar2(1000) NULL,
                Dictamen varchar2(1000) NULL,
                IDAnterior number(10) NULL,
                IDOContigua number(10) NULL,
                Siguiente number(10) NULL,
                Orden number(10) NULL,
                CONSTRAINT PK_REGLA_CONDICION_Id PRIMARY KEY (Id) 
            )
        ';           
    END IF; 
    
    select count(*) into v_count from user_sequences where SEQUENCE_NAME = 'REGLA_CONDICION_ID_SEQ';  
    IF v_count <= 0 THEN
        execute immediate '
            create sequence REGLA_CONDICION_id_seq start with 1 increment by 1
        ';  
     END IF;  
    
    execute immediate '
        CREATE OR REPLACE TRIGGER regla_condicion_id_trigger 
        BEFORE INSERT ON REGLA_CONDICION 
        FOR EACH ROW        
        BEGIN
          SELECT REGLA_CONDICION_id_seq.NEXTVAL
          INTO   :new.id
          FROM   dual;
        END;  
    ';  
    
    select count(*) into v_count FROM USER_TAB_COLUMNS WHERE table_name = 'REGLA_GRUPO' AND ROWNUM <= 1;    
    IF v_count <= 0 THEN
        execute immediate '            
            CREATE TABLE REGLA_GRUPO(
                Id number(10) NOT NULL,
                Nombre varchar2(255) NULL,
                Orden number(10) NULL,
                CONSTRAINT PK_REGLA_GRUPO PRIMARY KEY (Id) 
            )
        ';           
    END IF;  
    
    select count(*) into v_count FROM USER_TAB_COLUMNS WHERE table_name = 'REGLA_ORIGENDEDATOS' AND ROWNUM <= 1;    
    IF v_count <= 0 THEN
        execute immediate '            
            CREATE TABLE REGLA_ORIGENDEDATOS(
                id number(10) NOT NULL,
                Titulo varchar2(100) NULL,
                Tipo number(10) NOT NULL,
                Proceso number(10) NOT NULL,
                Nombre varchar2(500) NOT NULL,
                NbColumn varchar2(255) NULL,
                CONSTRAINT PK_REGLA_ORIGENDEDATOS PRIMARY KEY (id) 
            )
        ';           
    END IF;  
    
    select count(*) into v_count FROM USER_TAB_COLUMNS WHERE table_name = 'REGLA_VERSION' AND ROWNUM <= 1;    
    IF v_count <= 0 THEN
        execute immediate '            
            CREATE TABLE REGLA_VERSION(
                ID number(10) NOT NULL,
                IDRegla number(10) NOT NULL,
                Nombre varchar2(255) NULL,
                FechaIni char(12) NULL,
                FechaFin char(12) NULL,
                FechaCreacion char(12) NULL,
                CONSTRAINT PK_REGLA_VERSION PRIMARY KEY (ID) 
            )            
        ';           
    END IF;  
    
    select count(*) into v_count from user_sequences where SEQUENCE_NAME = 'REGLA_VERSION_ID_SEQ';
    IF v_count <= 0 THEN
        execute immediate '
            create sequence regla_version_id_seq start with 1 increment by 1
        ';  
     END IF;  
    
    execute immediate '
        CREATE OR REPLACE TRIGGER regla_version_id_trigger 
        BEFORE INSERT ON REGLA_VERSION 
        FOR EACH ROW        
        BEGIN
          SELECT regla_version_id_seq.NEXTVAL
          INTO   :new.id
          FROM   dual;
        END;  
    ';  
    
end;
"
    End Sub
End Class
