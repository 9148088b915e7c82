' Creates and maintains a table holding an id, Nombre, Alias (unique) and tipo. The first class
' carries the SQL Server script, and three subclasses carry scripts in Oracle PL/SQL (one without
' and one with identity columns) and in PostgreSQL plpgsql. Each subclass calls the base
' constructor first, inheriting Descripcion, Nombre, Opcional and Check, and then replaces only
' scriptSQL. Every step checks the catalog before it creates the table or adds a column or
' constraint, so the scripts can run again against a database that is already partly or fully
' upgraded. Where an existing id is not an identity or serial column, the SQL Server, Oracle
' identity and PostgreSQL scripts rebuild the table under a temporary name and copy the rows with
' their ids kept. They then drop the old table and rename the new table and its constraints back.
Imports System
Imports System.Linq

''' <summary>
''' SQL Server form of the upgrade step. The three classes below inherit from it and keep everything
''' it sets except scriptSQL.
''' </summary>
Public Class CS_01180_CtrlAccesProced_WebService
    Inherits cScript

    ''' <summary>
    ''' aFv is passed unchanged to the cScript constructor, and nothing else here reads it.
    ''' </summary>
    Public Sub New(ByVal aFv As Long)
        MyBase.New(aFv)

        Descripcion = "Control de acceso a procedimientos por WebService"
        Nombre = "CS_01180_CtrlAccesProced_WebService"
        Opcional = True

        ' Check joins a T entry naming the table and a C entry naming the table with its id,
        ' Nombre, Alias and tipo columns, separated by a pipe.
        Check = "T*SYS_PROCEDIMIENTOSWEBSERVICE|C*SYS_PROCEDIMIENTOSWEBSERVICE*id,Nombre,Alias,tipo"
        ' The table is created only when sysobjects has no user table of that name, and later
        ' steps add Nombre, Alias, the Alias unique constraint and tipo only when dbo.ExistsColumn
        ' or sys.objects shows them missing. When sys.identity_columns finds no identity, the rows
        ' are copied into Temp_SYS_PROCEDIMIENTOSWEBSERVICE under IDENTITY_INSERT ON so each keeps
        ' its id. The temp table is truncated first so a leftover copy adds no duplicates, and the
        ' copied maximum id becomes the identity's current value, so ids 1..7 make the next insert
        ' get 8. The Temp_ constraints are renamed only after the old table is dropped, because
        ' the original constraint names are free only then.
        scriptSQL = "
        IF (SELECT COUNT(*) FROM sysobjects WHERE name='SYS_PROCEDIMIENTOSWEBSERVICE' AND type = 'U') <= 0
        CREATE TABLE [dbo].[SYS_PROCEDIMIENTOSWEBSERVICE](
	        [id] [int] IDENTITY(1,1) NOT NULL,
	        [Nombre] [varchar](255) NULL,
	        [Alias] [varchar](255) NULL,
	        [tipo] [int] NULL,
         CONSTRAINT [PK_SYS_PROCEDIMIENTOSWEBSERVICE] PRIMARY KEY CLUSTERED 
        (
	        [id] ASC
        )WITH (PAD_INDEX = OFF, STATISTICS_NORECOMPUTE = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS = ON, ALLOW_PAGE_LOCKS = ON, FILLFACTOR = 80) ON [PRIMARY],
         CONSTRAINT [USYS_PROCEDIMIENTOSWEBSERVICE] UNIQUE NONCLUSTERED 
        (
	        [Alias] ASC
        )WITH (PAD_INDEX = OFF, STATISTICS_NORECOMPUTE = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS = ON, ALLOW_PAGE_LOCKS = ON) ON [PRIMARY]
        ) ON [PRIMARY]
        [%GO%]

        IF (dbo.ExistsColumn('SYS_PROCEDIMIENTOSWEBSERVICE','Nombre') = 0)
	        ALTER TABLE SYS_PROCEDIMIENTOSWEBSERVICE ADD Nombre varchar(255) NULL
        [%GO%]

        IF (dbo.ExistsColumn('SYS_PROCEDIMIENTOSWEBSERVICE','Alias') = 0)
	        ALTER TABLE SYS_PROCEDIMIENTOSWEBSERVICE ADD Alias varchar(255) NULL
        [%GO%]      
      
        IF ((select COUNT(*) from sys.objects where type = 'UQ' AND name = 'USYS_PROCEDIMIENTOSWEBSERVICE') = 0)
	        ALTER TABLE SYS_PROCEDIMIENTOSWEBSERVICE ADD CONSTRAINT USYS_PROCEDIMIENTOSWEBSERVICE UNIQUE(Alias)
        [%GO%]	       

        IF (select count(*) from sys.identity_columns where object_id = object_id('SYS_PROCEDIMIENTOSWEBSERVICE')) < 1
	        BEGIN
		        IF (SELECT COUNT(*) FROM sysobjects WHERE name='Temp_SYS_PROCEDIMIENTOSWEBSERVICE' AND type = 'U') < 1
				    CREATE TABLE [dbo].[Temp_SYS_PROCEDIMIENTOSWEBSERVICE](
	 		            [id] [int] IDENTITY(1,1) NOT NULL,
				        [Nombre] [varchar](255) NULL,
				        [Alias] [varchar](255) NULL,
                        [tipo] [int] NULL        
			        ) ON [PRIMARY]
			    TRUNCATE TABLE Temp_SYS_PROCEDIMIENTOSWEBSERVICE
			    SET IDENTITY_INSERT dbo.[Temp_SYS_PROCEDIMIENTOSWEBSERVICE] ON
			    INSERT INTO Temp_SYS_PROCEDIMIENTOSWEBSERVICE (id, Nombre, Alias) SELECT id, Nombre, Alias FROM SYS_PROCEDIMIENTOSWEBSERVICE
			    SET IDENTITY_INSERT dbo.[Temp_SYS_PROCEDIMIENTOSWEBSERVICE] OFF    
		        IF (select COUNT(*) from INFORMATION_SCHEMA.TABLE_CONSTRAINTS WHERE TABLE_NAME = 'Temp_SYS_PROCEDIMIENTOSWEBSERVICE' 
		        AND CONSTRAINT_NAME = 'Temp_PK_SYS_PROCEDIMIENTOSWEBSERVICE') < 1    
                    ALTER TABLE Temp_SYS_PROCEDIMIENTOSWEBSERVICE ADD CONSTRAINT Temp_PK_SYS_PROCEDIMIENTOSWEBSERVICE PRIMARY KEY CLUSTERED (ID ASC) 
                    WITH (PAD_INDEX = OFF, STATISTICS_NORECOMPUTE = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS = ON, ALLOW_PAGE_LOCKS = ON, FILLFACTOR = 80) ON [PRIMARY];
		        IF (select COUNT(*) from INFORMATION_SCHEMA.TABLE_CONSTRAINTS WHERE TABLE_NAME = 'Temp_SYS_PROCEDIMIENTOSWEBSERVICE' 
		        AND CONSTRAINT_NAME = 'Temp_USYS_PROCEDIMIENTOSWEBSERVICE') < 1  
                    ALTER TABLE Temp_SYS_PROCEDIMIENTOSWEBSERVICE ADD CONSTRAINT Temp_USYS_PROCEDIMIENTOSWEBSERVICE UNIQUE NONCLUSTERED (Alias ASC) 
                    WITH (PAD_INDEX = OFF, STATISTICS_NORECOMPUTE = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS = ON, ALLOW_PAGE_LOCKS = ON) ON [PRIMARY];
		        DROP TABLE SYS_PROCEDIMIENTOSWEBSERVICE
		        exec sp_rename 'Temp_PK_SYS_PROCEDIMIENTOSWEBSERVICE', 'PK_SYS_PROCEDIMIENTOSWEBSERVICE'
		        exec sp_rename 'Temp_USYS_PROCEDIMIENTOSWEBSERVICE', 'USYS_PROCEDIMIENTOSWEBSERVICE'
                exec sp_rename 'Temp_SYS_PROCEDIMIENTOSWEBSERVICE', 'SYS_PROCEDIMIENTOSWEBSERVICE'
	        END
        [%GO%]  

        IF (dbo.ExistsColumn('SYS_PROCEDIMIENTOSWEBSERVICE','tipo') = 0)
	        ALTER TABLE SYS_PROCEDIMIENTOSWEBSERVICE ADD tipo int NULL
        [%GO%]
"
    End Sub

End Class

''' <summary>
''' Oracle variant in which id has no identity clause, so, unlike the other three scripts, it never
''' rebuilds an existing table and only adds what is missing.
''' </summary>
Public Class CS_ORA11_01180_CtrlAccesProced_WebService
    Inherits CS_01180_CtrlAccesProced_WebService

    Public Sub New(ByVal aFv As Long)
        ' The base constructor runs first and sets Descripcion, Nombre, Opcional and Check, so
        ' only scriptSQL needs to be overwritten after it.
        MyBase.New(aFv)

        ' Two anonymous PL/SQL blocks count matching rows in user_tables, USER_TAB_COLUMNS and
        ' USER_CONSTRAINTS into v_ex, and they run every DDL statement through execute immediate,
        ' because PL/SQL cannot contain DDL directly. Column names are compared with upper(...)
        ' since Oracle stores unquoted identifiers in upper case. The primary key name stops at 30
        ' characters, the traditional Oracle identifier length. Here id is a plain number(10)
        ' primary key, and the tipo check runs last, after Alias and its unique constraint.
        scriptSQL = "
        DECLARE
            v_ex number := 0;   
        BEGIN
            SELECT COUNT(*) into v_ex FROM user_tables where TABLE_NAME = 'SYS_PROCEDIMIENTOSWEBSERVICE';
            IF (v_ex <= 0) THEN                 
                execute immediate 'CREATE TABLE SYS_PROCEDIMIENTOSWEBSERVICE(
                                        id number(10) NOT NULL,
                                        Nombre varchar2(255) NULL,
                                        Alias varchar2(255) NULL,
                                        tipo number(10) NULL,
                                     CONSTRAINT PK_SYS_PROCEDIMIENTOSWEBSERVIC PRIMARY KEY  
                                    (
                                        id 
                                    ),
                                     CONSTRAINT USYS_PROCEDIMIENTOSWEBSERVICE UNIQUE  
                                    (
                                        Alias 
                                    )
                                    )';
            END IF;       
        END;        
        [%GO%]
        
        DECLARE
            v_ex number := 0;   
        BEGIN       
            select count(*) into v_ex from USER_TAB_COLUMNS where table_name = 'SYS_PROCEDIMIENTOSWEBSERVICE' and column_name = upper('Nombre');
            IF (v_ex = 0) then
                execute immediate 'ALTER TABLE SYS_PROCEDIMIENTOSWEBSERVICE ADD Nombre varchar2(255) NULL';
            end if; 
            
            select count(*) into v_ex from USER_TAB_COLUMNS where table_name = 'SYS_PROCEDIMIENTOSWEBSERVICE' and column_name = upper('Alias');
            IF (v_ex = 0) then
                execute immediate 'ALTER TABLE SYS_PROCEDIMIENTOSWEBSERVICE ADD Alias varchar2(255) NULL';
            end if; 
            
            select count(*) into v_ex from USER_CONSTRAINTS where CONSTRAINT_TYPE = 'U' and constraint_name = 'USYS_PROCEDIMIENTOSWEBSERVICE' 
            and table_name = 'SYS_PROCEDIMIENTOSWEBSERVICE';
            IF (v_ex = 0) THEN
                execute IMMEDIATE 'ALTER TABLE SYS_PROCEDIMIENTOSWEBSERVICE ADD CONSTRAINT USYS_PROCEDIMIENTOSWEBSERVICE UNIQUE(Alias)';              
            END IF;

            select count(*) into v_ex from USER_TAB_COLUMNS where table_name = 'SYS_PROCEDIMIENTOSWEBSERVICE' and column_name = upper('tipo');
            IF (v_ex = 0) then
                execute immediate 'ALTER TABLE SYS_PROCEDIMIENTOSWEBSERVICE ADD tipo number(10) NULL';
            end if; 
        END;
        [%GO%]
"
    End Sub
End Class

''' <summary>
''' Oracle variant built on identity columns, which converts an existing non-identity id by
''' rebuilding the table.
''' </summary>
Public Class CS_ORA12_01180_CtrlAccesProced_WebService
    Inherits CS_01180_CtrlAccesProced_WebService

    Public Sub New(ByVal aFv As Long)
        MyBase.New(aFv)

        ' When USER_TAB_COLUMNS shows no identity on ID, the third block drops any leftover
        ' T_SYS_PROCEDIMIENTOSWEBSERVICE and recreates it with GENERATED BY DEFAULT, so the INSERT
        ' can carry the old ids. It then modifies id to GENERATED ALWAYS, starting at max(id)+1
        ' read from the old table before it is dropped. Ids 1..7 give START WITH 8, and an empty
        ' table gives coalesce(NULL, 1) = 1. Only after the drop are the TK_/TUSYS constraints and
        ' the table renamed to the original names, and the tipo column is checked last, against
        ' the rebuilt table.
        scriptSQL = "
        DECLARE
            v_ex number := 0;   
        BEGIN
            SELECT COUNT(*) into v_ex FROM user_tables where TABLE_NAME = 'SYS_PROCEDIMIENTOSWEBSERVICE';
            IF (v_ex <= 0) THEN                 
                execute immediate 'CREATE TABLE SYS_PROCEDIMIENTOSWEBSERVICE(
                                        id number(10) GENERATED ALWAYS AS IDENTITY MINVALUE 1 INCREMENT BY 1 START WITH 1 NOT NULL,
                                        Nombre varchar2(255) NULL,
                                        Alias varchar2(255) NULL,
                                        tipo number(10) NULL,
                                     CONSTRAINT PK_SYS_PROCEDIMIENTOSWEBSERVIC PRIMARY KEY  
                                    (
                                        id 
                                    ),
                                     CONSTRAINT USYS_PROCEDIMIENTOSWEBSERVICE UNIQUE  
                                    (
                                        Alias 
                                    )
                                    )';
            END IF;       
        END;        
        [%GO%]
        
        DECLARE
            v_ex number := 0;   
        BEGIN       
            select count(*) into v_ex from USER_TAB_COLUMNS where table_name = 'SYS_PROCEDIMIENTOSWEBSERVICE' and column_name = upper('Nombre');
            IF (v_ex = 0) then
                execute immediate 'ALTER TABLE SYS_PROCEDIMIENTOSWEBSERVICE ADD Nombre varchar2(255) NULL';
            end if; 
            
            select count(*) into v_ex from USER_TAB_COLUMNS where table_name = 'SYS_PROCEDIMIENTOSWEBSERVICE' and column_name = upper('Alias');
            IF (v_ex = 0) then
                execute immediate 'ALTER TABLE SYS_PROCEDIMIENTOSWEBSERVICE ADD Alias varchar2(255) NULL';
            end if; 
            
            select count(*) into v_ex from USER_CONSTRAINTS where CONSTRAINT_TYPE = 'U' and constraint_name = 'USYS_PROCEDIMIENTOSWEBSERVICE' 
            and table_name = 'SYS_PROCEDIMIENTOSWEBSERVICE';
            IF (v_ex = 0) THEN
                execute IMMEDIATE 'ALTER TABLE SYS_PROCEDIMIENTOSWEBSERVICE ADD CONSTRAINT USYS_PROCEDIMIENTOSWEBSERVICE UNIQUE(Alias)';              
            END IF;          
        END;
        [%GO%]
                                          
        DECLARE
            v_ex number := 0; 
            v_ex2 number := 0;
            v_start number(20) := 0;
            v_tbl varchar2(150);
        BEGIN
            SELECT COUNT(*) INTO v_ex from USER_TAB_COLUMNS WHERE TABLE_NAME = 'SYS_PROCEDIMIENTOSWEBSERVICE' 
            AND COLUMN_NAME = 'ID' AND IDENTITY_COLUMN = 'YES';
            SELECT COUNT(*) INTO v_ex2 FROM user_tables where TABLE_NAME = 'T_SYS_PROCEDIMIENTOSWEBSERVICE';
            IF v_ex = 0 THEN   
                IF v_ex2 > 0 THEN
                    execute immediate 'DROP TABLE T_SYS_PROCEDIMIENTOSWEBSERVICE';
                END IF; 
                    execute immediate 'CREATE TABLE T_SYS_PROCEDIMIENTOSWEBSERVICE(
                                            id number(10) GENERATED BY DEFAULT AS IDENTITY MINVALUE 1 INCREMENT BY 1 START WITH 1 NOT NULL,
                                            Nombre varchar2(255) NULL,
                                            Alias varchar2(255) NULL,
                                            tipo number(10) NULL,
                                            CONSTRAINT TK_SYS_PROCEDIMIENTOSWEBSERVIC PRIMARY KEY (id),
                                            CONSTRAINT TUSYS_PROCEDIMIENTOSWEBSERVICE UNIQUE (Alias)
                                       )';  
                execute immediate 'INSERT INTO T_SYS_PROCEDIMIENTOSWEBSERVICE (id, Nombre, Alias) SELECT id, Nombre, Alias 
                                    FROM SYS_PROCEDIMIENTOSWEBSERVICE';                                                    
                
                select coalesce(max(id)+1,1) into v_start from SYS_PROCEDIMIENTOSWEBSERVICE;
                v_tbl := 'ALTER table T_SYS_PROCEDIMIENTOSWEBSERVICE modify id number(20) GENERATED ALWAYS AS IDENTITY START WITH ' || v_start || ' NOT NULL';
                execute immediate v_tbl;
                
                execute IMMEDIATE 'DROP TABLE SYS_PROCEDIMIENTOSWEBSERVICE'; 
                execute IMMEDIATE 'alter table T_SYS_PROCEDIMIENTOSWEBSERVICE rename constraint TK_SYS_PROCEDIMIENTOSWEBSERVIC to PK_SYS_PROCEDIMIENTOSWEBSERVIC';
                execute IMMEDIATE 'alter table T_SYS_PROCEDIMIENTOSWEBSERVICE rename constraint TUSYS_PROCEDIMIENTOSWEBSERVICE to USYS_PROCEDIMIENTOSWEBSERVICE';
                execute immediate 'RENAME T_SYS_PROCEDIMIENTOSWEBSERVICE TO SYS_PROCEDIMIENTOSWEBSERVICE';
            END IF;
        END;
        [%GO%]
        /* Segunda Opción
        DECLARE
            v_ex number := 0; 
        BEGIN
            select COUNT(*) INTO v_ex from USER_TAB_COLUMNS WHERE TABLE_NAME = 'SYS_PROCEDIMIENTOSWEBSERVICE' AND COLUMN_NAME = 'ID' AND IDENTITY_COLUMN = 'YES';
            IF v_ex = 0 THEN                      
                execute immediate 'alter table SYS_PROCEDIMIENTOSWEBSERVICE drop column id';
                execute immediate 'alter table SYS_PROCEDIMIENTOSWEBSERVICE add id number(10) GENERATED ALWAYS AS IDENTITY MINVALUE 1 INCREMENT BY 1 START WITH 1 NOT NULL';
            END IF;
        END;
        [%GO%]
        */

        DECLARE
            v_ex number := 0;
        BEGIN
             select count(*) into v_ex from USER_TAB_COLUMNS where table_name = 'SYS_PROCEDIMIENTOSWEBSERVICE' and column_name = upper('tipo');
            IF (v_ex = 0) then
                execute immediate 'ALTER TABLE SYS_PROCEDIMIENTOSWEBSERVICE ADD tipo number(10) NULL';
            end if; 
        END;
        [%GO%]
"
    End Sub
End Class

''' <summary>
''' PostgreSQL variant. Unquoted names fold to lower case, so sys_procedimientoswebservice and
''' SYS_PROCEDIMIENTOSWEBSERVICE refer to the same table.
''' </summary>
Public Class CS_PGSQL_01180_CtrlAccesProced_WebService
    Inherits CS_01180_CtrlAccesProced_WebService

    Public Sub New(ByVal aFv As Long)
        MyBase.New(aFv)

        ' CREATE TABLE IF NOT EXISTS makes id SERIAL, and one DO block then adds missing columns
        ' through ExistsColumn and the unique constraint, matched in INFORMATION_SCHEMA by its
        ' lower-cased name. pg_get_serial_sequence yields NULL when id owns no sequence, and
        ' count(NULL) is 0, which starts the rebuild: rows are copied into a Temp_ table with
        ' their ids. setval(..., max(id)+1, false) then makes the next id 8 after ids up to 7, or
        ' 1 when the table is empty. After the drop, the sequence
        ' temp_sys_procedimientoswebservice_id_seq, the constraints and the table are renamed to
        ' the original names.
        scriptSQL = "
        CREATE TABLE IF NOT EXISTS dbo.sys_procedimientoswebservice
        (
            id SERIAL,
            nombre varchar(255) NULL, 
            alias varchar(255) NULL, 
	        tipo int NULL,
            CONSTRAINT PK_SYS_PROCEDIMIENTOSWEBSERVICE PRIMARY KEY (id),
	        CONSTRAINT USYS_PROCEDIMIENTOSWEBSERVICE UNIQUE (alias)
        );

        DO language plpgsql $$
        BEGIN

	        IF (ExistsColumn('sys_procedimientoswebservice','nombre')=0) THEN 
                ALTER TABLE sys_procedimientoswebservice ADD nombre varchar(255) NULL;
	        END IF;
	
	        IF (ExistsColumn('sys_procedimientoswebservice','alias')=0) THEN 
                ALTER TABLE sys_procedimientoswebservice ADD alias varchar(255) NULL;
	        END IF;		       

            IF ((SELECT count(*) FROM INFORMATION_SCHEMA.TABLE_CONSTRAINTS where table_name = 'sys_procedimientoswebservice' AND
	        constraint_name = LOWER('USYS_PROCEDIMIENTOSWEBSERVICE') AND constraint_type = 'UNIQUE')=0) THEN
		        ALTER TABLE sys_procedimientoswebservice ADD CONSTRAINT USYS_PROCEDIMIENTOSWEBSERVICE UNIQUE (alias);
	        END IF;
	
	        IF ((select count(pg_get_serial_sequence('SYS_PROCEDIMIENTOSWEBSERVICE', 'id')))=0) THEN 
		        CREATE TABLE Temp_SYS_PROCEDIMIENTOSWEBSERVICE
		        (
			        id serial,
			        nombre varchar(255) NULL, 
			        alias varchar(255) NULL, 
			        tipo int NULL
		        );
		        --TRUNCATE TABLE Temp_SYS_PROCEDIMIENTOSWEBSERVICE;
		        INSERT INTO Temp_SYS_PROCEDIMIENTOSWEBSERVICE (id, Nombre, Alias) 
			        SELECT id, Nombre, Alias FROM SYS_PROCEDIMIENTOSWEBSERVICE;			
		        --IF (select COUNT(*) from INFORMATION_SCHEMA.TABLE_CONSTRAINTS WHERE TABLE_NAME = LOWER('Temp_SYS_PROCEDIMIENTOSWEBSERVICE') 
		            --AND CONSTRAINT_NAME = LOWER('Temp_PK_SYS_PROCEDIMIENTOSWEBSERVICE')) < 1 THEN
            	        ALTER TABLE Temp_SYS_PROCEDIMIENTOSWEBSERVICE 
					        ADD CONSTRAINT Temp_PK_SYS_PROCEDIMIENTOSWEBSERVICE PRIMARY KEY (ID);
		        --END IF;
		        --IF (select COUNT(*) from INFORMATION_SCHEMA.TABLE_CONSTRAINTS WHERE TABLE_NAME = LOWER('Temp_SYS_PROCEDIMIENTOSWEBSERVICE') 
		            --AND CONSTRAINT_NAME = LOWER('Temp_USYS_PROCEDIMIENTOSWEBSERVICE')) < 1 THEN
                        ALTER TABLE Temp_SYS_PROCEDIMIENTOSWEBSERVICE 
					        ADD CONSTRAINT Temp_USYS_PROCEDIMIENTOSWEBSERVICE UNIQUE (Alias);		
		        --END IF;	
		        PERFORM setval(pg_get_serial_sequence('Temp_SYS_PROCEDIMIENTOSWEBSERVICE', 'id'), 
					          coalesce(max(id),0) + 1, false) FROM Temp_SYS_PROCEDIMIENTOSWEBSERVICE;	
					  
		        DROP TABLE SYS_PROCEDIMIENTOSWEBSERVICE;						 
		        ALTER SEQUENCE temp_sys_procedimientoswebservice_id_seq RENAME TO sys_procedimientoswebservice_id_seq;																				
		        ALTER TABLE IF EXISTS Temp_SYS_PROCEDIMIENTOSWEBSERVICE		
			        RENAME CONSTRAINT Temp_PK_SYS_PROCEDIMIENTOSWEBSERVICE TO PK_SYS_PROCEDIMIENTOSWEBSERVICE;
		        ALTER TABLE IF EXISTS Temp_SYS_PROCEDIMIENTOSWEBSERVICE 
			        RENAME CONSTRAINT Temp_USYS_PROCEDIMIENTOSWEBSERVICE TO USYS_PROCEDIMIENTOSWEBSERVICE;		
		        ALTER TABLE IF EXISTS Temp_SYS_PROCEDIMIENTOSWEBSERVICE RENAME TO SYS_PROCEDIMIENTOSWEBSERVICE;		
	        END IF;	

            IF (ExistsColumn('sys_procedimientoswebservice','tipo')=0) THEN 
                ALTER TABLE sys_procedimientoswebservice ADD tipo int NULL;
	        END IF;
										
        END
        $$;
"
    End Sub
End Class
