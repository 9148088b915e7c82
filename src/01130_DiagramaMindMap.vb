' Holds the database setup scripts, one class per engine, that create the Diagrama and
' DiagramaElemento tables and add a catalog row with Id 27 that maps a "Diagrama" data type onto
' the DIAGRAMA table. Each constructor fills in metadata on the cScript base and puts the full
' script text in scriptSQL. The SQL Server class is the root. The CFD variant reuses its script
' and only renames the catalog table, while the PostgreSQL variant keeps its metadata but replaces
' the whole script. Both Oracle classes derive from cScript directly and repeat the metadata.
' Every script checks whether an object already exists before creating it, so running it again
' leaves existing tables and the catalog row untouched.
Imports [Shared]
Public Class CS_01130_DiagramaMindMap
    Inherits cScript
    ''' <summary>
    ''' The constructor passes aFv to the base unchanged, and everything else is set through
    ''' inherited members.
    ''' </summary>
    Sub New(ByVal aFv As Long)
        MyBase.New(aFv)
        Opcional = True
        Descripcion = "Tablas para diagramas (Mindmap)"
        Nombre = "01130_DiagramaMindMap"        
        ' Names both tables the script creates, separated by a pipe. Keep it in step with the
        ' CREATE TABLE statements below.
        Check = "T*DIAGRAMA|T*DIAGRAMAELEMENTO"
        ' Each CREATE is guarded by a count on sysobjects by name alone, so any existing object
        ' with that name skips creation. The catalog insert turns IDENTITY_INSERT on so it can
        ' force Id 27, and turns it off again straight away because SQL Server allows only one
        ' table per session to have it on. Diagrama keeps its free-form payload in the DATOS text
        ' column, stored on PRIMARY through TEXTIMAGE_ON.
        scriptSQL = "
IF (SELECT COUNT(*) FROM sysobjects WHERE name='Diagrama') <= 0
CREATE TABLE [dbo].[Diagrama](
	[ID] [int] IDENTITY(1,1) NOT NULL,
	[TITULO] [varchar](255) NOT NULL,
	[DESCRIPCION] [varchar](500) NULL,
	[TIPO] [int] NULL,
	[ESTILO] [varchar](50) NULL,
	[CREADOR] [int] NOT NULL,
	[FNEW] [numeric](14, 0) NOT NULL,
	[FACT] [numeric](14, 0) NULL,
	[DATOS] [text] NULL,
 CONSTRAINT [PK_Diagrama] PRIMARY KEY CLUSTERED 
(	[ID] ASC )WITH (PAD_INDEX = OFF, STATISTICS_NORECOMPUTE = ON, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS = ON, ALLOW_PAGE_LOCKS = ON, FILLFACTOR = 80) ON [PRIMARY]
 ) ON [PRIMARY] TEXTIMAGE_ON [PRIMARY]

[%GO%] 

IF (SELECT COUNT(*) FROM sysobjects WHERE name='DiagramaElemento') <= 0
CREATE TABLE [dbo].[DiagramaElemento](
	[ID] [int] IDENTITY(1,1) NOT NULL,
	[DIAGRAMA] [int] NOT NULL,
	[TITULO] [varchar](255) NULL,
	[TIPOELEMENTO] [int] NULL,
	[ESTILO] [int] NULL,
	[SUPERIOR] [int] NULL,
	[CREADOR] [int] NOT NULL,
	[FNEW] [numeric](14, 0) NOT NULL,
	[FACT] [numeric](14, 0) NOT NULL,
 CONSTRAINT [PK_DiagramaElemento] PRIMARY KEY CLUSTERED 
(
	[ID] ASC
)WITH (PAD_INDEX = OFF, STATISTICS_NORECOMPUTE = ON, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS = ON, ALLOW_PAGE_LOCKS = ON, FILLFACTOR = 80) ON [PRIMARY]
) ON [PRIMARY]

[%GO%] 

IF NOT EXISTS (SELECT * FROM [CATALOGFORMULARIOTIPODATOS] WHERE id=27)
BEGIN
SET IDENTITY_INSERT [CATALOGFORMULARIOTIPODATOS] ON
INSERT INTO [CATALOGFORMULARIOTIPODATOS] ([Id], [Nombre], [TipoSql], [Vinculada], [TipoPGS], [NbTabla], [NbCampoId], [NbCampoTitulo], [SqlInit], [CatalogTipoControl], [Padre], [SqlInitHijo], [SqlLeerRegistro], [TiposCondicion], [Sistema], [FormulaSqlCamposVista], [Valoresfijos]) 
VALUES (27,N'Diagrama', N'int', 0,NULL,'DIAGRAMA','ID','DIAGRAMA.TITULO', NULL, 1, NULL, NULL, NULL, N'L', 0, N'[%Campo%] AS [[%AuxTitulo%]]', NULL)
SET IDENTITY_INSERT [CATALOGFORMULARIOTIPODATOS] OFF
END
[%GO%] 
"
    End Sub
End Class
''' <summary>
''' Same tables and metadata as the SQL Server class. The only difference is that the catalog row
''' goes into CFD_TIPODATOS.
''' </summary>
Public Class CS_CFD_01130_DiagramaMindMap
    Inherits CS_01130_DiagramaMindMap
    Sub New(ByVal aFv As Long)
        MyBase.New(aFv)
        ' VB Replace compares case-sensitively by default. Every occurrence in the inherited
        ' script is upper case, so all of them are renamed and the surrounding brackets are kept,
        ' giving [CFD_TIPODATOS].
        scriptSQL = Replace(scriptSQL, "CATALOGFORMULARIOTIPODATOS", "CFD_TIPODATOS")
    End Sub
End Class

''' <summary>
''' This class derives from cScript rather than from the SQL Server class, so Opcional, Descripcion,
''' Nombre and Check are repeated here and must be kept matching by hand.
''' </summary>
Public Class CS_ORA11_01130_DiagramaMindMap
    Inherits cScript
    Sub New(ByVal aFv As Long)
        MyBase.New(aFv)
        Opcional = True
        Descripcion = "Tablas para diagramas (Mindmap)"
        Nombre = "01130_DiagramaMindMap"
        Check = "T*DIAGRAMA|T*DIAGRAMAELEMENTO"
        ' Oracle does not allow DDL directly inside PL/SQL, so each CREATE runs through execute
        ' immediate. USER_TABLES and USER_SEQUENCES store unquoted names in upper case, which is
        ' why the checks compare against 'DIAGRAMA' and 'DIAGRAMA_ID_SEQ'. With no identity
        ' columns, each ID comes from a sequence that a BEFORE INSERT trigger reads. Because the
        ' triggers use CREATE OR REPLACE, they are rebuilt on every run without a check. The
        ' catalog row uses fewer columns, an Oracle type name and '[%Campo%]' alone, and is
        ' committed explicitly.
        scriptSQL = "
declare
    v_count number;
begin          
    select count(*) into v_count FROM USER_TABLES WHERE table_name = 'DIAGRAMA';    
    IF v_count <= 0 THEN
        execute immediate '
         CREATE TABLE Diagrama(
            ID number(10) NOT NULL,
            TITULO varchar2(255) NOT NULL,
            DESCRIPCION varchar2(500) NULL,
            TIPO number(10) NULL,
            ESTILO varchar2(50) NULL,
            CREADOR number(10) NOT NULL,
            FNEW number(14, 0) NOT NULL,
            FACT number(14, 0) NULL,
            DATOS long NULL,
            constraint PK_Diagrama_id primary key (ID)
        )       
        ';           
    END IF;  
    
    select count(*) into v_count from user_sequences where SEQUENCE_NAME = 'DIAGRAMA_ID_SEQ';
    IF v_count <= 0 THEN
        execute immediate '
            create sequence Diagrama_id_seq start with 1 increment by 1
        ';  
     END IF;  
    
    execute immediate '
        CREATE OR REPLACE TRIGGER Diagrama_id_trigger 
        BEFORE INSERT ON Diagrama 
        FOR EACH ROW        
        BEGIN
          SELECT Diagrama_id_seq.NEXTVAL
          INTO   :new.id
          FROM   dual;
        END;  
    ';  

    select count(*) into v_count FROM USER_TABLES WHERE table_name = 'DIAGRAMAELEMENTO';    
    IF v_count <= 0 THEN
        execute immediate '
         CREATE TABLE DiagramaElemento(          
            ID number(10) NOT NULL,           
            DIAGRAMA number(10) NOT NULL,
            TITULO varchar2(255) NULL,
            TIPOELEMENTO number(10) NULL,
            ESTILO number(10) NULL,
            SUPERIOR number(10) NULL,
            CREADOR number(10) NOT NULL,
            FNEW number(14, 0) NOT NULL,
            FACT number(14, 0) NOT NULL,
            constraint PK_DiagramaElemento_id primary key (ID)
        )      
        ';                
    END IF;   
    
    select count(*) into v_count from user_sequences where SEQUENCE_NAME = 'DIAGRAMAELEMENTO_ID_SEQ';
    IF v_count <= 0 THEN
        execute immediate '
             create sequence DiagramaElemento_id_seq start with 1 increment by 1
        ';
     END IF;   
    
    execute immediate '                
        CREATE OR REPLACE TRIGGER DiagramaElemento_id_trigger 
        BEFORE INSERT ON DiagramaElemento 
        FOR EACH ROW        
        BEGIN
          SELECT DiagramaElemento_id_seq.NEXTVAL
          INTO   :new.id
          FROM   dual;
        END;
    ';
    
    select count(*) INTO v_count FROM CFD_TIPODATOS WHERE ID=27;
    if v_count <= 0 then         
        INSERT INTO CFD_TIPODATOS (ID,NOMBRE,TIPOSQL,VINCULADA,CATALOGTIPOCONTROL,TIPOSCONDICION,SISTEMA,FORMULASQLCAMPOSVISTA) VALUES (27,'Diagrama','NUMBER(10,0)',0,1,'L', 0, '[%Campo%]'); 
        commit work;
    end if;
    
end;
"
    End Sub
End Class

''' <summary>
''' This variant replaces the sequence-and-trigger pair with identity columns, so it creates no
''' sequence or trigger objects.
''' </summary>
Public Class CS_ORA12_01130_DiagramaMindMap
    Inherits cScript
    Sub New(ByVal aFv As Long)
        MyBase.New(aFv)
        Opcional = True
        Descripcion = "Tablas para diagramas (Mindmap)"
        Nombre = "01130_DiagramaMindMap"
        Check = "T*DIAGRAMA|T*DIAGRAMAELEMENTO"
        ' "generated by default as identity" fills ID when an insert leaves it out and still
        ' accepts an explicit value. An identity column is implicitly NOT NULL, so ID carries no
        ' separate constraint. The catalog insert matches the Oracle 11 variant.
        scriptSQL = "--¡OJO! A la espera de poder probar el script en ORACLE 12 (Tienen que levantar la instancia para poderse probar)
declare
    v_count number;
begin          
    select count(*) into v_count FROM USER_TABLES WHERE table_name = 'DIAGRAMA';    
    IF v_count <= 0 THEN
        execute immediate '
         CREATE TABLE Diagrama(
            ID number(10) generated by default as identity,
            TITULO varchar2(255) NOT NULL,
            DESCRIPCION varchar2(500) NULL,
            TIPO number(10) NULL,
            ESTILO varchar2(50) NULL,
            CREADOR number(10) NOT NULL,
            FNEW number(14, 0) NOT NULL,
            FACT number(14, 0) NULL,
            DATOS long NULL,
            constraint PK_Diagrama_id primary key (ID)
        )       
        ';           
    END IF;  
    
    select count(*) into v_count FROM USER_TABLES WHERE table_name = 'DIAGRAMAELEMENTO';    
    IF v_count <= 0 THEN
        execute immediate '
         CREATE TABLE DiagramaElemento(          
            ID number(10) generated by default as identity,           
            DIAGRAMA number(10) NOT NULL,
            TITULO varchar2(255) NULL,
            TIPOELEMENTO number(10) NULL,
            ESTILO number(10) NULL,
            SUPERIOR number(10) NULL,
            CREADOR number(10) NOT NULL,
            FNEW number(14, 0) NOT NULL,
            FACT number(14, 0) NOT NULL,
            constraint PK_DiagramaElemento_id primary key (ID)
        )      
        ';                
    END IF;   
      
    select count(*) INTO v_count FROM CFD_TIPODATOS WHERE ID=27;
    if v_count <= 0 then         
        INSERT INTO CFD_TIPODATOS (ID,NOMBRE,TIPOSQL,VINCULADA,CATALOGTIPOCONTROL,TIPOSCONDICION,SISTEMA,FORMULASQLCAMPOSVISTA) VALUES (27,'Diagrama','NUMBER(10,0)',0,1,'L', 0, '[%Campo%]'); 
        commit work;
    end if;
    
end;
"
    End Sub
End Class

''' <summary>
''' This class inherits from the SQL Server class only to keep its metadata. The constructor
''' discards that script and assigns a PostgreSQL one in its place.
''' </summary>
Public Class CS_PGSQL_01130_DiagramaMindMap
    Inherits CS_01130_DiagramaMindMap
    Sub New(ByVal aFv As Long)
        MyBase.New(aFv)
        ' Each DO block runs as an anonymous plpgsql block, which lets the existence checks use
        ' IF. information_schema holds unquoted identifiers in lower case, so the checks compare
        ' against 'diagrama' and 'diagramaelemento'. SERIAL gives ID a default taken from an
        ' implicit sequence. The second block inserts the same catalog row as SQL Server,
        ' including the alias formula, but only when Id 27 is not already there.
        scriptSQL = "
DO language plpgsql $$
BEGIN
if(select count(*) from information_schema.tables where table_schema = current_schema() and table_name = 'diagrama') <= 0 then
CREATE TABLE dbo.Diagrama(
	ID SERIAL,
	TITULO character varying(255) NOT NULL,
	DESCRIPCION character varying(500) NULL,
	TIPO int NULL,
	ESTILO character varying(50) NULL,
	CREADOR int NOT NULL,
	FNEW numeric(14, 0) NOT NULL,
	FACT numeric(14, 0) NULL,
	DATOS text NULL,
 CONSTRAINT PK_Diagrama_id PRIMARY KEY (id)); 
end if;

if(select count(*) from information_schema.tables where table_schema = current_schema() and table_name = 'diagramaelemento') <= 0 then
CREATE TABLE dbo.DiagramaElemento(
	ID SERIAL,
	DIAGRAMA int NOT NULL,
	TITULO CHARACTER VARYING(255) NULL,
	TIPOELEMENTO int NULL,
	ESTILO int NULL,
	SUPERIOR int NULL,
	CREADOR int NOT NULL,
	FNEW numeric(14, 0) NOT NULL,
	FACT numeric(14, 0) NOT NULL,
 CONSTRAINT PK_DiagramaElemento_id PRIMARY KEY (id)); 
end if;
END
$$;

DO language plpgsql $$
BEGIN
  IF NOT EXISTS (SELECT * FROM CATALOGFORMULARIOTIPODATOS WHERE id=27) then
	INSERT INTO CATALOGFORMULARIOTIPODATOS(Id, Nombre, TipoSql, Vinculada, TipoPGS, NbTabla, NbCampoId, NbCampoTitulo, SqlInit, CatalogTipoControl, Padre, SqlInitHijo, SqlLeerRegistro, TiposCondicion, Sistema, FormulaSqlCamposVista, Valoresfijos) 
	VALUES (27, N'Diagrama', N'int', 0, NULL, 'DIAGRAMA', 'ID', 'DIAGRAMA.TITULO', NULL, 1, NULL, NULL, NULL, N'L', 0, N'[%Campo%] AS [[%AuxTitulo%]]', NULL);
  end if;
END
$$;
"
    End Sub
End Class
