''' <summary>
''' Oracle variant of the mail tables script. It creates each table when it is absent, then adds
''' each column that is absent, then sets column defaults, then adds foreign keys, and last seeds
''' the two lookup tables.
''' </summary>
Public Class CS_ORA12_01140_Tablas_JavaMail
    Inherits CS_01140_Tablas_JavaMail
    ''' <summary>
    ''' Passes aFv unchanged to the base constructor, then fills scriptSQL with PL/SQL text that can
    ''' be run again and again. The text is made of anonymous blocks split by the [%GO%] marker.
    ''' Each block checks the data dictionary before it acts, and it runs DDL through execute
    ''' immediate because PL/SQL cannot issue DDL directly. Names are compared through upper()
    ''' because Oracle stores unquoted identifiers in capitals. The quoted ""uid"" column is the one
    ''' exception: it stays lowercase, so its check applies upper() to column_name as well.
    ''' Referenced tables are created before the foreign-key blocks that need them. Seed rows carry
    ''' explicit ids because those two lookup tables have no identity column.
    ''' </summary>
    Public Sub New(ByVal aFv As Long)
        ' The base constructor runs first, as Visual Basic requires, so anything it sets up exists
        ' before this class acts. The assignment that follows replaces scriptSQL, so this Oracle
        ' text is the value that remains. Each seed insert is guarded by a COUNT on its id, so
        ' running the script twice still leaves one row per id. For example, id 3 in
        ' eMailCatTipoPersona is inserted only while no row with id 3 exists.
        MyBase.New(aFv)
        'Sobreescribimos el script para toda la aplicación
        Me.scriptSQL = "
        /*TABLAS PARA JAVAMAIL ORACLE 11*/
        /****** Object:  Table eMail    Script Date: 12/19/2017 11:41:21 ******/    
        DECLARE
            v_ex number := 0;   
        BEGIN
            SELECT COUNT(*) into v_ex FROM all_tables where OWNER = (select sys_context( 'userenv', 'current_schema' ) from dual) AND TABLE_NAME = upper('eMail');
            IF (v_ex <= 0) THEN                 
                execute immediate 'CREATE TABLE eMail(
                                        id number(10) GENERATED ALWAYS as IDENTITY START with 1 INCREMENT by 1,
                                        eMailCuentasCorreo number(10) NULL,
                                        correoSaliente number(1) NOT NULL,
                                        asunto varchar2(2000) NULL,
                                        mensaje clob NULL,
                                        fhPlanificacion char(12) NULL,
                                        fhFin char(12) NULL,
                                        conError number(1) NULL,
                                        fecha timestamp(3) NOT NULL,
                                        html number(1) NOT NULL,
                                        eMailTipoReunion number(10) NULL,
                                        ""uid"" varchar2(255) NULL,
                                        reintentos number(10) NULL,
                                        mensajetxt clob NULL,
                                        fecha_recepcion_mail varchar2(200) NULL,
                                        global_mail_id clob NULL,

                                           CONSTRAINT PK_eMail PRIMARY KEY  
                                    (
                                        id 
                                    )
                                    )';
            END IF;       
        END;        
        [%GO%]
        
        DECLARE
            v_ex number := 0;   
        BEGIN       
            select count(*) into v_ex from USER_TAB_COLUMNS where table_name = upper('eMail') and column_name = upper('eMailCuentasCorreo');
            IF (v_ex = 0) then
                execute immediate 'ALTER TABLE eMail ADD eMailCuentasCorreo number(10) NULL';
            end if;   
            
            select count(*) into v_ex from USER_TAB_COLUMNS where table_name = upper('eMail') and column_name = upper('correoSaliente');
            IF (v_ex = 0) then
                execute immediate 'ALTER TABLE eMail ADD correoSaliente number(1) NOT NULL';
            end if;   
            
            select count(*) into v_ex from USER_TAB_COLUMNS where table_name = upper('eMail') and column_name = upper('asunto');
            IF (v_ex = 0) then
                execute immediate 'ALTER TABLE eMail ADD asunto varchar2(2000) NULL';
            end if; 
            
            select count(*) into v_ex from USER_TAB_COLUMNS where table_name = upper('eMail') and column_name = upper('mensaje');
            IF (v_ex = 0) then
                execute immediate 'ALTER TABLE eMail ADD mensaje clob NULL';
            end if;  
            
            select count(*) into v_ex from USER_TAB_COLUMNS where table_name = upper('eMail') and column_name = upper('fhPlanificacion');
            IF (v_ex = 0) then
                execute immediate 'ALTER TABLE eMail ADD fhPlanificacion char(12) NULL';
            end if;  
            
            select count(*) into v_ex from USER_TAB_COLUMNS where table_name = upper('eMail') and column_name = upper('fhFin');
            IF (v_ex = 0) then
                execute immediate 'ALTER TABLE eMail ADD  fhFin char(12) NULL';
            end if; 
            
            select count(*) into v_ex from USER_TAB_COLUMNS where table_name = upper('eMail') and column_name = upper('conError');
            IF (v_ex = 0) then
                execute immediate 'ALTER TABLE eMail ADD conError number(1) NULL';
            end if;  
            
            select count(*) into v_ex from USER_TAB_COLUMNS where table_name = upper('eMail') and column_name = upper('fecha');
            IF (v_ex = 0) then
                execute immediate 'ALTER TABLE eMail ADD fecha timestamp(3) NOT NULL';
            end if;  
            
            select count(*) into v_ex from USER_TAB_COLUMNS where table_name = upper('eMail') and column_name = upper('html');
            IF (v_ex = 0) then
                execute immediate 'ALTER TABLE eMail ADD html number(1) NOT NULL';
            end if;  
            
            select count(*) into v_ex from USER_TAB_COLUMNS where table_name = upper('eMail') and column_name = upper('eMailTipoReunion');
            IF (v_ex = 0) then
                execute immediate 'ALTER TABLE eMail ADD eMailTipoReunion number(10) NULL';
            end if;  
            
            select count(*) into v_ex from USER_TAB_COLUMNS where table_name = upper('eMail') and upper(column_name) = upper('uid');
            IF (v_ex = 0) then
                execute immediate 'ALTER TABLE eMail ADD ""uid"" varchar2(255) NULL';
            end if;  
            
            select count(*) into v_ex from USER_TAB_COLUMNS where table_name = upper('eMail') and column_name = upper('reintentos');
            IF (v_ex = 0) then
                execute immediate 'ALTER TABLE eMail ADD reintentos number(10) NULL';
            end if;  
            
            /*IF (dbo.ExistsColumn('eMail','accion')=0)
            ALTER TABLE eMail ADD accion varchar2(50) NULL
            */
        
            select count(*) into v_ex from USER_TAB_COLUMNS where table_name = upper('eMail') and column_name = upper('global_mail_id');
            IF (v_ex = 0) then
                execute immediate 'ALTER TABLE eMail ADD global_mail_id clob NULL';
            end if;  
            
            select count(*) into v_ex from USER_TAB_COLUMNS where table_name = upper('eMail') and column_name = upper('mensajetxt');
            IF (v_ex = 0) then
                execute immediate 'ALTER TABLE eMail ADD mensajetxt clob NULL';
            end if;  
            
            /*IF (dbo.ExistsColumn('eMail','uid_')=0)
            ALTER TABLE eMail ADD uid_ varchar2(255) NULL
            */
        
            select count(*) into v_ex from USER_TAB_COLUMNS where table_name = upper('eMail') and column_name = upper('fecha_recepcion_mail');
            IF (v_ex = 0) then
                execute immediate 'ALTER TABLE eMail ADD fecha_recepcion_mail varchar2(200) NULL';
            end if;  
        end;
        [%GO%]
        
        DECLARE
           v_ex varchar2(100);   
           v_ex2 number := null;
        BEGIN       
            select data_default into v_ex from user_tab_columns where TABLE_NAME = upper('eMail') AND COLUMN_NAME = upper('fecha');                        
            IF v_ex != 'SYSDATE' OR v_ex IS NULL THEN          
                execute immediate 'ALTER TABLE eMail modify fecha DEFAULT SYSDATE';	
            END if;
            
            select data_default into v_ex2 from user_tab_columns where TABLE_NAME = upper('eMail') AND COLUMN_NAME = upper('reintentos');                        
            IF v_ex2 != 0 OR v_ex2 IS NULL THEN          
                execute immediate 'ALTER TABLE eMail modify reintentos DEFAULT 0';	
            END if;
            
            /*
            IF (select COUNT(*) from sys.objects where type = 'D' AND name = 'DF_eMail_ComunicadoInvox') <= 0
            ALTER TABLE eMail ADD  CONSTRAINT DF_eMail_ComunicadoInvox  DEFAULT ((0)) FOR ComunicadoInvox      
    
            IF (select COUNT(*) from sys.objects where type = 'D' AND name = 'DF__eMail__acctokenr__768259EC') <= 0
            ALTER TABLE eMail ADD  CONSTRAINT DF__eMail__acctokenr__768259EC  DEFAULT ((0)) FOR acctokenrealizado
           
            IF (select COUNT(*) from sys.objects where type = 'f' AND name = 'FK_eMail_eMailCuentasCorreo') <= 0
            ALTER TABLE eMail  WITH CHECK ADD  CONSTRAINT FK_eMail_eMailCuentasCorreo FOREIGN KEY(eMailCuentasCorreo)
            REFERENCES EMAilcuentascorREO (id)
                   
            IF (select COUNT(*) from sys.objects where type = 'F' AND name = 'FK_eMail_eMailTipoReunion') <= 0
            ALTER TABLE eMail  WITH CHECK ADD  CONSTRAINT FK_eMail_eMailTipoReunion FOREIGN KEY(eMailTipoReunion)
            REFERENCES eMailTipoReunion (id)
            */         
        END;
        [%GO%]        		                                

		           
        /****** Object:  Table eMailCuentasCorreo    Script Date: 12/19/2017 11:41:21 ******/        
        DECLARE 
             v_ex number := 0;   
        BEGIN
        SELECT COUNT(*) into v_ex FROM all_tables where OWNER = (select sys_context( 'userenv', 'current_schema' ) from dual) AND TABLE_NAME = upper('eMailCuentasCorreo');   
            IF v_ex <= 0  THEN      
            execute immediate 'CREATE TABLE EMAilcuentascorREO(
                                id number(10) GENERATED ALWAYS as IDENTITY START with 1 INCREMENT by 1,
                                nombre varchar2(255) NOT NULL,
                                salida number(1) NULL,
                                entrada number(1) NULL,
                                descargaAdjuntos number(1) NULL,
                                protocolo varchar2(50) NOT NULL,
                                ssl number(1) NULL,
                                tls number(1) NULL,
                                direccionServidor varchar2(1000) NOT NULL,
                                puertoServidor nchar(10) NULL,
                                autenticacionServidor number(1) NULL,
                                usuario_cuenta_servidorCorreo varchar2(255) NULL,
                                password_cuenta_servidorCorreo varchar2(255) NULL,
                                fecha timestamp(3) NOT NULL,
                                idEmpresa number(10) NULL,
                                Grupo number(10) NULL,
                                Categorias varchar2(255) NULL,
                                Subtipo number(10) NULL,
                                Categoria number(10) NULL,
                                Tipo number(10) NULL,
                                carpetas varchar2(255) NULL,
                                Distribicionautomaticacorreo number(5) NULL,
                                cuentapadre number(10) NULL,
                                cuentaentrante number(10) NULL,
                                lastuid varchar2(255) NULL,
                             CONSTRAINT PK__EmailCuentasCorreo PRIMARY KEY  
                            (
                                id 
                            )
                            )';
            END IF;
        END;
        [%GO%]
        
        DECLARE
            v_ex number := 0;   
        BEGIN  
            select count(*) into v_ex from USER_TAB_COLUMNS where table_name = upper('eMailCuentasCorreo') and column_name = upper('nombre');
            IF (v_ex = 0) then
                execute immediate 'ALTER TABLE eMailCuentasCorreo ADD nombre varchar2(255) NOT NULL';
            end if;  
            
            select count(*) into v_ex from USER_TAB_COLUMNS where table_name = upper('eMailCuentasCorreo') and column_name = upper('salida');
            IF (v_ex = 0) then
                execute immediate 'ALTER TABLE eMailCuentasCorreo ADD salida number(1) NULL';
            end if;  

            select count(*) into v_ex from USER_TAB_COLUMNS where table_name = upper('eMailCuentasCorreo') and column_name = upper('entrada');
            IF (v_ex = 0) then
                execute immediate 'ALTER TABLE eMailCuentasCorreo ADD entrada number(1) NULL';
            end if;
          
            select count(*) into v_ex from USER_TAB_COLUMNS where table_name = upper('eMailCuentasCorreo') and column_name = upper('descargaAdjuntos');
            IF (v_ex = 0) then
                execute immediate 'ALTER TABLE eMailCuentasCorreo ADD descargaAdjuntos number(1) NULL';
            end if;
           
            select count(*) into v_ex from USER_TAB_COLUMNS where table_name = upper('eMailCuentasCorreo') and column_name = upper('protocolo');
            IF (v_ex = 0) then
                execute immediate 'ALTER TABLE eMailCuentasCorreo ADD protocolo varchar2(50) NOT NULL';
            end if;
            
            select count(*) into v_ex from USER_TAB_COLUMNS where table_name = upper('eMailCuentasCorreo') and column_name = upper('ssl');
            IF (v_ex = 0) then
                execute immediate 'ALTER TABLE eMailCuentasCorreo ADD ssl number(1) NULL';
            end if;
           
            select count(*) into v_ex from USER_TAB_COLUMNS where table_name = upper('eMailCuentasCorreo') and column_name = upper('tls');
            IF (v_ex = 0) then
                execute immediate 'ALTER TABLE eMailCuentasCorreo ADD tls number(1) NULL';
            end if;
            
            select count(*) into v_ex from USER_TAB_COLUMNS where table_name = upper('eMailCuentasCorreo') and column_name = upper('direccionServidor');
            IF (v_ex = 0) then
                execute immediate 'ALTER TABLE eMailCuentasCorreo ADD direccionServidor varchar2(1000) NOT NULL';
            end if;
            
            select count(*) into v_ex from USER_TAB_COLUMNS where table_name = upper('eMailCuentasCorreo') and column_name = upper('puertoServidor');
            IF (v_ex = 0) then
                execute immediate 'ALTER TABLE eMailCuentasCorreo ADD puertoServidor nchar(10) NULL';
            end if;
            
            select count(*) into v_ex from USER_TAB_COLUMNS where table_name = upper('eMailCuentasCorreo') and column_name = upper('autenticacionServidor');
            IF (v_ex = 0) then
                execute immediate 'ALTER TABLE eMailCuentasCorreo ADD autenticacionServidor number(1) NULL';
            end if;
            
            select count(*) into v_ex from USER_TAB_COLUMNS where table_name = upper('eMailCuentasCorreo') and column_name = upper('usuario_cuenta_servidorCorreo');
            IF (v_ex = 0) then
                execute immediate 'ALTER TABLE eMailCuentasCorreo ADD usuario_cuenta_servidorCorreo varchar2(255) NULL';
            end if;
            
            select count(*) into v_ex from USER_TAB_COLUMNS where table_name = upper('eMailCuentasCorreo') and column_name = upper('password_cuenta_servidorCorreo');
            IF (v_ex = 0) then
                execute immediate 'ALTER TABLE eMailCuentasCorreo ADD password_cuenta_servidorCorreo varchar2(255) NULL';
            end if;
            
            select count(*) into v_ex from USER_TAB_COLUMNS where table_name = upper('eMailCuentasCorreo') and column_name = upper('fecha');
            IF (v_ex = 0) then
                execute immediate 'ALTER TABLE eMailCuentasCorreo ADD fecha timestamp(3) NOT NULL';
            end if;
            
            select count(*) into v_ex from USER_TAB_COLUMNS where table_name = upper('eMailCuentasCorreo') and column_name = upper('idEmpresa');
            IF (v_ex = 0) then
                execute immediate 'ALTER TABLE eMailCuentasCorreo ADD idEmpresa number(10) NULL';
            end if;
            
            select count(*) into v_ex from USER_TAB_COLUMNS where table_name = upper('eMailCuentasCorreo') and column_name = upper('Grupo');
            IF (v_ex = 0) then
                execute immediate 'ALTER TABLE eMailCuentasCorreo ADD Grupo number(10) NULL';
            end if;
            
            select count(*) into v_ex from USER_TAB_COLUMNS where table_name = upper('eMailCuentasCorreo') and column_name = upper('Categorias');
            IF (v_ex = 0) then
                execute immediate 'ALTER TABLE eMailCuentasCorreo ADD Categorias varchar2(255) NULL';
            end if;
            
            select count(*) into v_ex from USER_TAB_COLUMNS where table_name = upper('eMailCuentasCorreo') and column_name = upper('Subtipo');
            IF (v_ex = 0) then
                execute immediate 'ALTER TABLE eMailCuentasCorreo ADD Subtipo number(10) NULL';
            end if;
            
            select count(*) into v_ex from USER_TAB_COLUMNS where table_name = upper('eMailCuentasCorreo') and column_name = upper('Categoria');
            IF (v_ex = 0) then
                execute immediate 'ALTER TABLE eMailCuentasCorreo ADD Categoria number(10) NULL';
            end if;
            
            select count(*) into v_ex from USER_TAB_COLUMNS where table_name = upper('eMailCuentasCorreo') and column_name = upper('Tipo');
            IF (v_ex = 0) then
                execute immediate 'ALTER TABLE eMailCuentasCorreo ADD Tipo number(10) NULL';
            end if;
            
            select count(*) into v_ex from USER_TAB_COLUMNS where table_name = upper('eMailCuentasCorreo') and column_name = upper('carpetas');
            IF (v_ex = 0) then
                execute immediate 'ALTER TABLE eMailCuentasCorreo ADD carpetas varchar2(255) NULL';
            end if;
            
            select count(*) into v_ex from USER_TAB_COLUMNS where table_name = upper('eMailCuentasCorreo') and column_name = upper('lastuid');
            IF (v_ex = 0) then
                execute immediate 'ALTER TABLE eMailCuentasCorreo ADD lastuid varchar2(255) NULL';
            end if;
            
            select count(*) into v_ex from USER_TAB_COLUMNS where table_name = upper('eMailCuentasCorreo') and column_name = upper('Distribicionautomaticacorreo');
            IF (v_ex = 0) then
                execute immediate 'ALTER TABLE eMailCuentasCorreo ADD Distribicionautomaticacorreo number(5) NULL';
            end if;
            
            select count(*) into v_ex from USER_TAB_COLUMNS where table_name = upper('eMailCuentasCorreo') and column_name = upper('cuentapadre');
            IF (v_ex = 0) then
                execute immediate 'ALTER TABLE eMailCuentasCorreo ADD cuentapadre number(10) NULL';
            end if;
            
            select count(*) into v_ex from USER_TAB_COLUMNS where table_name = upper('eMailCuentasCorreo') and column_name = upper('cuentaentrante');
            IF (v_ex = 0) then
                execute immediate 'ALTER TABLE eMailCuentasCorreo ADD cuentaentrante number(10) NULL';
            end if;                                      
        end;
        [%GO%]
        
        DECLARE
           v_ex varchar2(100);              
        BEGIN
            select data_default into v_ex from user_tab_columns where TABLE_NAME = upper('eMailCuentasCorreo') AND COLUMN_NAME = upper('fecha');                        
            IF v_ex != 'SYSDATE' OR v_ex IS NULL THEN          
                execute immediate 'ALTER TABLE eMailCuentasCorreo modify fecha DEFAULT SYSDATE';	
            END if;                      									
        END;
        [%GO%] 

		/****** Object:  Table eMailParametros    Script Date: 12/19/2017 11:41:21 ******/
        DECLARE
            v_ex number := 0;   
        BEGIN
            SELECT COUNT(*) into v_ex FROM all_tables where OWNER = (select sys_context( 'userenv', 'current_schema' ) from dual) AND TABLE_NAME = upper('eMailParametros');
            IF (v_ex <= 0) THEN                 
                execute immediate 'CREATE TABLE eMailParametros(
                                        id number(10)  GENERATED ALWAYS as IDENTITY START with 1 INCREMENT by 1,
                                        clave varchar2(50) NULL,
                                        valor clob NULL,
                                        descripcion clob NULL,
                                        id_cliente number(10) NULL,                                        
                                     CONSTRAINT PK_eMailParametros PRIMARY KEY  
                                    (
                                        id 
                                    )
                                    )';
            END IF;       
        END;        
        [%GO%]
        
        DECLARE
            v_ex number := 0;   
        BEGIN       
            select count(*) into v_ex from USER_TAB_COLUMNS where table_name = upper('eMailParametros') and column_name = upper('clave');
            IF (v_ex = 0) then
                execute immediate 'ALTER TABLE eMailParametros ADD clave varchar2(50) NULL';
            end if;  
            
            select count(*) into v_ex from USER_TAB_COLUMNS where table_name = upper('eMailParametros') and column_name = upper('valor');
            IF (v_ex = 0) then
                execute immediate 'ALTER TABLE eMailParametros ADD valor clob NULL';
            end if;  
            
            select count(*) into v_ex from USER_TAB_COLUMNS where table_name = upper('eMailParametros') and column_name = upper('descripcion');
            IF (v_ex = 0) then
                execute immediate 'ALTER TABLE eMailParametros ADD descripcion clob NULL';
            end if; 
            
            select count(*) into v_ex from USER_TAB_COLUMNS where table_name = upper('eMailParametros') and column_name = upper('id_cliente');
            IF (v_ex = 0) then
                execute immediate 'ALTER TABLE eMailParametros ADD id_cliente number(10) NULL';
            end if;
        end;
        [%GO%]
          
        /****** Object:  Table eMailCatTipoPersona    Script Date: 12/19/2017 11:41:21 ******/
        DECLARE
            v_ex number := 0;   
        BEGIN
            SELECT COUNT(*) into v_ex FROM all_tables where OWNER = (select sys_context( 'userenv', 'current_schema' ) from dual) AND TABLE_NAME = upper('eMailCatTipoPersona');
            IF (v_ex <= 0) THEN                 
                execute immediate 'CREATE TABLE eMailCatTipoPersona(
                                        id number(10) NOT NULL,
                                        nombre varchar2(255) NULL,
                                        fecha timestamp(3) NOT NULL,
                                        descripcion clob NULL,
                                     CONSTRAINT PK_eMailCatTipoPersona PRIMARY KEY  
                                    (
                                        id 
                                    )
                                    )';
            END IF;       
        END;        
        [%GO%]
                
        DECLARE
            v_ex number := 0;   
        BEGIN       
            select count(*) into v_ex from USER_TAB_COLUMNS where table_name = upper('eMailCatTipoPersona') and column_name = upper('nombre');
            IF (v_ex = 0) then
                execute immediate 'ALTER TABLE eMailCatTipoPersona ADD nombre varchar2(255) NULL';
            end if;  
            
            select count(*) into v_ex from USER_TAB_COLUMNS where table_name = upper('eMailCatTipoPersona') and column_name = upper('fecha');
            IF (v_ex = 0) then
                execute immediate 'ALTER TABLE eMailCatTipoPersona ADD fecha timestamp(3) NOT NULL';
            end if;  
            
            select count(*) into v_ex from USER_TAB_COLUMNS where table_name = upper('eMailCatTipoPersona') and column_name = upper('descripcion');
            IF (v_ex = 0) then
                execute immediate 'ALTER TABLE eMailCatTipoPersona ADD descripcion clob NULL';
            end if;
        END;
        [%GO%]                                

        DECLARE
            v_ex varchar2(100);              
        BEGIN       
            select data_default into v_ex from user_tab_columns where TABLE_NAME = upper('eMailCatTipoPersona') AND COLUMN_NAME = upper('fecha');                        
            IF v_ex != 'SYSDATE' OR v_ex IS NULL THEN          
                execute immediate 'ALTER TABLE eMailCatTipoPersona modify fecha DEFAULT SYSDATE';	
            END if;
        END;
        [%GO%]           
                	
                    			
        /****** Object:  Table eMailPersona    Script Date: 12/19/2017 11:41:21 ******/
        DECLARE
            v_ex number := 0;   
        BEGIN
            SELECT COUNT(*) into v_ex FROM all_tables where OWNER = (select sys_context( 'userenv', 'current_schema' ) from dual) AND TABLE_NAME = upper('eMailPersona');
            IF (v_ex <= 0) THEN                 
                execute immediate 'CREATE TABLE eMailPersona(
                                        id number(10) GENERATED ALWAYS as IDENTITY START with 1 INCREMENT by 1,
                                        eMail number(10) NOT NULL,
                                        tipoPersona number(10) NULL,
                                        nombre varchar2(255) NOT NULL,
                                        fecha timestamp(3) NOT NULL,
                                        alias varchar2(255) NULL,
                                     CONSTRAINT PK_eMailPersona PRIMARY KEY  
                                    (
                                        id 
                                    )
                                    )';
            END IF;       
        END;        
        [%GO%]
        
        DECLARE
            v_ex number := 0;   
        BEGIN       
            select count(*) into v_ex from USER_TAB_COLUMNS where table_name = upper('eMailPersona') and column_name = upper('eMail');
            IF (v_ex = 0) then
                execute immediate 'ALTER TABLE eMailPersona ADD eMail number(10) NOT NULL';
            end if; 
            
            select count(*) into v_ex from USER_TAB_COLUMNS where table_name = upper('eMailPersona') and column_name = upper('tipoPersona');
            IF (v_ex = 0) then
                execute immediate 'ALTER TABLE eMailPersona ADD tipoPersona number(10) NULL';
            end if; 
            
            select count(*) into v_ex from USER_TAB_COLUMNS where table_name = upper('eMailPersona') and column_name = upper('nombre');
            IF (v_ex = 0) then
                execute immediate 'ALTER TABLE eMailPersona ADD nombre varchar2(255) NOT NULL';
            end if;
            
            select count(*) into v_ex from USER_TAB_COLUMNS where table_name = upper('eMailPersona') and column_name = upper('fecha');
            IF (v_ex = 0) then
                execute immediate 'ALTER TABLE eMailPersona ADD fecha timestamp(3) NOT NULL';
            end if;
            
            select count(*) into v_ex from USER_TAB_COLUMNS where table_name = upper('eMailPersona') and column_name = upper('alias');
            IF (v_ex = 0) then
                execute immediate 'ALTER TABLE eMailPersona ADD alias varchar2(255) NULL';
            end if;
        end;
        [%GO%]
                      
        DECLARE
           v_ex varchar2(100);           
        BEGIN       
            select data_default into v_ex from user_tab_columns where TABLE_NAME = upper('eMailPersona') AND COLUMN_NAME = upper('fecha');                        
            IF v_ex != 'SYSDATE' OR v_ex IS NULL THEN          
                execute immediate 'ALTER TABLE eMailPersona modify fecha DEFAULT SYSDATE';	
            END if;            
        END;
        [%GO%] 
            		
        DECLARE
            v_ex number := 0;   
        BEGIN       
            select count(*) into v_ex from USER_CONSTRAINTS where CONSTRAINT_NAME = upper('FK_eMailPersona_eMail') and CONSTRAINT_TYPE = upper('R');
            IF (v_ex = 0) then
                execute immediate 'ALTER TABLE eMailPersona ADD CONSTRAINT FK_eMailPersona_eMail FOREIGN KEY (eMail) REFERENCES eMail(id)';
            end if;    
            
            select count(*) into v_ex from USER_CONSTRAINTS where CONSTRAINT_NAME = upper('FK_eMailPersona_eMailCatTipoPe') and CONSTRAINT_TYPE = upper('R');
            IF (v_ex = 0) then
                execute immediate 'ALTER TABLE eMailPersona ADD CONSTRAINT FK_eMailPersona_eMailCatTipoPe FOREIGN KEY (tipoPersona) 
                                   REFERENCES eMailCatTipoPersona(id)';
            end if;    
        end;
        [%GO%]	
        
        
        /****** Object:  Table eMailUrlsEjecutar    Script Date: 12/19/2017 11:41:21 ******/
        DECLARE
            v_ex number := 0;   
        BEGIN
            SELECT COUNT(*) into v_ex FROM all_tables where OWNER = (select sys_context( 'userenv', 'current_schema' ) from dual) AND TABLE_NAME = upper('eMailUrlsEjecutar');
            IF (v_ex <= 0) THEN                 
                execute immediate 'CREATE TABLE eMailUrlsEjecutar(
                                        id number(10) GENERATED ALWAYS as IDENTITY START with 1 INCREMENT by 1 NOT NULL,
                                        url varchar2(1000) NOT NULL,
                                        fhTratado char(8) NULL,
                                        error varchar2(1000) NULL,
                                        tk varchar2(500) NOT NULL,
                                        codigoRespuesta number(10) NULL,
                                        otrosparametros varchar2(1000) NULL,
                                        fecha timestamp(3) NULL,
                                        id_cliente number(10) NULL
                                    )';
            END IF;       
        END;        
        [%GO%]
        
        DECLARE
            v_ex number := 0;   
        BEGIN       
            select count(*) into v_ex from USER_TAB_COLUMNS where table_name = upper('eMailUrlsEjecutar') and column_name = upper('url');
            IF (v_ex = 0) then
                execute immediate 'ALTER TABLE eMailUrlsEjecutar ADD url varchar2(1000) NOT NULL';
            end if;  
            
            select count(*) into v_ex from USER_TAB_COLUMNS where table_name = upper('eMailUrlsEjecutar') and column_name = upper('fhTratado');
            IF (v_ex = 0) then
                execute immediate 'ALTER TABLE eMailUrlsEjecutar ADD fhTratado char(8) NULL';
            end if;  
            
            select count(*) into v_ex from USER_TAB_COLUMNS where table_name = upper('eMailUrlsEjecutar') and column_name = upper('error');
            IF (v_ex = 0) then
                execute immediate 'ALTER TABLE eMailUrlsEjecutar ADD error varchar2(1000) NULL';
            end if; 
            
            /*
            IF (dbo.ExistsColumn('eMailUrlsEjecutar','fechaSistema')=0)
            ALTER TABLE eMailUrlsEjecutar ADD fechaSistema timestamp(3) NOT NULL
            */
            
            select count(*) into v_ex from USER_TAB_COLUMNS where table_name = upper('eMailUrlsEjecutar') and column_name = upper('tk');
            IF (v_ex = 0) then
                execute immediate 'ALTER TABLE eMailUrlsEjecutar ADD tk varchar2(500) NOT NULL';
            end if;
            
            select count(*) into v_ex from USER_TAB_COLUMNS where table_name = upper('eMailUrlsEjecutar') and column_name = upper('codigoRespuesta');
            IF (v_ex = 0) then
                execute immediate 'ALTER TABLE eMailUrlsEjecutar ADD codigoRespuesta number(10) NULL';
            end if;
            
            select count(*) into v_ex from USER_TAB_COLUMNS where table_name = upper('eMailUrlsEjecutar') and column_name = upper('otrosparametros');
            IF (v_ex = 0) then
                execute immediate 'ALTER TABLE eMailUrlsEjecutar ADD otrosparametros varchar2(1000) NULL';
            end if;
            
            select count(*) into v_ex from USER_TAB_COLUMNS where table_name = upper('eMailUrlsEjecutar') and column_name = upper('fecha');
            IF (v_ex = 0) then
                execute immediate 'ALTER TABLE eMailUrlsEjecutar ADD fecha timestamp(3) NULL';
            end if;
            
            select count(*) into v_ex from USER_TAB_COLUMNS where table_name = upper('eMailUrlsEjecutar') and column_name = upper('id_cliente');
            IF (v_ex = 0) then
                execute immediate 'ALTER TABLE eMailUrlsEjecutar ADD id_cliente number(10) NULL';
            end if;
        END;
        [%GO%]        		                  
		                            

        /****** Object:  Table eMailParticipante    Script Date: 12/19/2017 11:41:21 ******/
        DECLARE
            v_ex number := 0;   
        BEGIN
            SELECT COUNT(*) into v_ex FROM all_tables where OWNER = (select sys_context( 'userenv', 'current_schema' ) from dual) AND TABLE_NAME = upper('eMailParticipante');
            IF (v_ex <= 0) THEN                 
                execute immediate 'CREATE TABLE eMailParticipante(
                                        id number(19) GENERATED ALWAYS as IDENTITY START with 1 INCREMENT by 1 NOT NULL,
                                        eMail nvarchar2(2000) NULL,
                                        alias nvarchar2(2000) NULL,
                                        asiste nvarchar2(50) NULL,
                                        eMailTipoReunion number(10) NULL,
                                        comentario clob NULL)';
            END IF;       
        END;        
        [%GO%]
               
        DECLARE
            v_ex number := 0;   
        BEGIN       
            select count(*) into v_ex from USER_TAB_COLUMNS where table_name = upper('eMailParticipante') and column_name = upper('eMail');
            IF (v_ex = 0) then
                execute immediate 'ALTER TABLE eMailParticipante ADD eMail nvarchar2(2000) NULL';
            end if;   
            
            select count(*) into v_ex from USER_TAB_COLUMNS where table_name = upper('eMailParticipante') and column_name = upper('alias');
            IF (v_ex = 0) then
                execute immediate 'ALTER TABLE eMailParticipante ADD alias nvarchar2(2000) NULL';
            end if; 
            
            select count(*) into v_ex from USER_TAB_COLUMNS where table_name = upper('eMailParticipante') and column_name = upper('asiste');
            IF (v_ex = 0) then
                execute immediate 'ALTER TABLE eMailParticipante ADD asiste nvarchar2(50) NULL';
            end if; 
            
            select count(*) into v_ex from USER_TAB_COLUMNS where table_name = upper('eMailParticipante') and column_name = upper('eMailTipoReunion');
            IF (v_ex = 0) then
                execute immediate 'ALTER TABLE eMailParticipante ADD eMailTipoReunion number(10) NULL';
            end if; 
            
            select count(*) into v_ex from USER_TAB_COLUMNS where table_name = upper('eMailParticipante') and column_name = upper('comentario');
            IF (v_ex = 0) then
                execute immediate 'ALTER TABLE eMailParticipante ADD comentario clob NULL';
            end if; 
        END;
        [%GO%]            


        /****** Object:  Table eMailCatTipoAdjunto    Script Date: 12/19/2017 11:41:21 ******/
        DECLARE
            v_ex number := 0;   
        BEGIN
            SELECT COUNT(*) into v_ex FROM all_tables where OWNER = (select sys_context( 'userenv', 'current_schema' ) from dual) AND TABLE_NAME = upper('eMailCatTipoAdjunto');
            IF (v_ex <= 0) THEN                 
                execute immediate 'CREATE TABLE eMailCatTipoAdjunto(
                                        id number(10) NOT NULL,
                                        descripcion varchar2(50) NULL,
                                    CONSTRAINT PK_eMailCatTipoAdjunto PRIMARY KEY  
                                    (
                                        id 
                                    )
                                    )';
            END IF;       
        END;        
        [%GO%]
       
        DECLARE
            v_ex number := 0;   
        BEGIN       
            select count(*) into v_ex from USER_TAB_COLUMNS where table_name = upper('eMailCatTipoAdjunto') and column_name = upper('descripcion');
            IF (v_ex = 0) then
                execute immediate 'ALTER TABLE eMailCatTipoAdjunto ADD descripcion varchar2(50) NULL';
            end if;               
        END;
        [%GO%]


       /****** Object:  Table eMailAdjuntoSaliente    Script Date: 12/19/2017 11:41:21 ******/
       DECLARE
            v_ex number := 0;   
        BEGIN
            SELECT COUNT(*) into v_ex FROM all_tables where OWNER = (select sys_context( 'userenv', 'current_schema' ) from dual) AND TABLE_NAME = upper('eMailAdjuntoSaliente');
            IF (v_ex <= 0) THEN                 
                execute immediate 'CREATE TABLE eMailAdjuntoSaliente(
                                        id number(10) GENERATED ALWAYS as IDENTITY START with 1 INCREMENT by 1,
                                        eMail number(10) NOT NULL,
                                        tipoAdjunto number(10) NOT NULL,
                                        txtsql clob NULL,
                                        rutaLocal clob NULL,
                                        borrado number(1) NULL,
                                        fecha timestamp(3) NOT NULL,
                                        nombreAdjunto varchar2(500) NULL,
                                        nombreAdjuntoDatos varchar2(500) NULL,
                                        inline number(5) NULL,
                                     CONSTRAINT PK_eMailAdjuntoSaliente PRIMARY KEY  
                                    (
                                        id 
                                    )
                                    )';
            END IF;       
        END;        
        [%GO%]
       
        DECLARE
            v_ex number := 0;   
        BEGIN       
            select count(*) into v_ex from USER_TAB_COLUMNS where table_name = upper('eMailAdjuntoSaliente') and column_name = upper('eMail');
            IF (v_ex = 0) then
                execute immediate 'ALTER TABLE eMailAdjuntoSaliente ADD eMail number(10) NOT NULL';
            end if;         
            
            select count(*) into v_ex from USER_TAB_COLUMNS where table_name = upper('eMailAdjuntoSaliente') and column_name = upper('tipoAdjunto');
            IF (v_ex = 0) then
                execute immediate 'ALTER TABLE eMailAdjuntoSaliente ADD tipoAdjunto number(10) NOT NULL';
            end if;
            
            select count(*) into v_ex from USER_TAB_COLUMNS where table_name = upper('eMailAdjuntoSaliente') and column_name = upper('txtsql');
            IF (v_ex = 0) then
                execute immediate 'ALTER TABLE eMailAdjuntoSaliente ADD txtsql clob NULL';
            end if;
            
            select count(*) into v_ex from USER_TAB_COLUMNS where table_name = upper('eMailAdjuntoSaliente') and column_name = upper('rutaLocal');
            IF (v_ex = 0) then
                execute immediate 'ALTER TABLE eMailAdjuntoSaliente ADD rutaLocal clob NULL';
            end if;
            
            select count(*) into v_ex from USER_TAB_COLUMNS where table_name = upper('eMailAdjuntoSaliente') and column_name = upper('borrado');
            IF (v_ex = 0) then
                execute immediate 'ALTER TABLE eMailAdjuntoSaliente ADD borrado number(1) NULL';
            end if;
            
            select count(*) into v_ex from USER_TAB_COLUMNS where table_name = upper('eMailAdjuntoSaliente') and column_name = upper('fecha');
            IF (v_ex = 0) then
                execute immediate 'ALTER TABLE eMailAdjuntoSaliente ADD fecha timestamp(3) NOT NULL';
            end if;
            
            select count(*) into v_ex from USER_TAB_COLUMNS where table_name = upper('eMailAdjuntoSaliente') and column_name = upper('nombreAdjunto');
            IF (v_ex = 0) then
                execute immediate 'ALTER TABLE eMailAdjuntoSaliente ADD nombreAdjunto varchar2(500) NULL';
            end if;
            
            select count(*) into v_ex from USER_TAB_COLUMNS where table_name = upper('eMailAdjuntoSaliente') and column_name = upper('inline');
            IF (v_ex = 0) then
                execute immediate 'ALTER TABLE eMailAdjuntoSaliente ADD inline number(5) NULL';
            end if;
            
            select count(*) into v_ex from USER_TAB_COLUMNS where table_name = upper('eMailAdjuntoSaliente') and column_name = upper('nombreAdjuntoDatos');
            IF (v_ex = 0) then
                execute immediate 'ALTER TABLE eMailAdjuntoSaliente ADD nombreAdjuntoDatos varchar2(500) NULL';
            end if;
        END;
        [%GO%]

		DECLARE
           v_ex varchar2(100);   
           v_ex2 number := null;
        BEGIN  
            /*
            IF (select COUNT(*) from sys.objects where type = 'D' AND name = 'DF_eMailAdjuntoSaliente_tipoAdjunto') <= 0
            ALTER TABLE eMailAdjuntoSaliente ADD  CONSTRAINT DF_eMailAdjuntoSaliente_tipoAdjunto  DEFAULT ((1)) FOR tipoAdjunto
            */
            
            select data_default into v_ex from user_tab_columns where TABLE_NAME = upper('eMailAdjuntoSaliente') AND COLUMN_NAME = upper('fecha');                        
            IF v_ex != 'SYSDATE' OR v_ex IS NULL THEN          
                execute immediate 'ALTER TABLE eMailAdjuntoSaliente modify fecha DEFAULT SYSDATE';	
            END if;
            
            select data_default into v_ex2 from user_tab_columns where TABLE_NAME = upper('eMailAdjuntoSaliente') AND COLUMN_NAME = upper('inline');                        
            IF v_ex2 != 0 OR v_ex2 IS NULL THEN          
                execute immediate 'ALTER TABLE eMailAdjuntoSaliente modify inline DEFAULT 0';	
            END if;
        END;
        [%GO%]         		
		
        DECLARE
            v_ex number := 0;   
        BEGIN       
            select count(*) into v_ex from USER_CONSTRAINTS where CONSTRAINT_NAME = upper('FK_eMailAdjuntoSaliente_eMail') and CONSTRAINT_TYPE = upper('R');
            IF (v_ex = 0) then
                execute immediate 'ALTER TABLE eMailAdjuntoSaliente ADD CONSTRAINT FK_eMailAdjuntoSaliente_eMail FOREIGN KEY (eMail) REFERENCES eMail(id)';
            end if; 
            
            select count(*) into v_ex from USER_CONSTRAINTS where CONSTRAINT_NAME = upper('FK_eMailAdjuntoSaliente_eMailC') and CONSTRAINT_TYPE = upper('R');
            IF (v_ex = 0) then
                execute immediate 'ALTER TABLE eMailAdjuntoSaliente ADD CONSTRAINT FK_eMailAdjuntoSaliente_eMailC FOREIGN KEY (tipoAdjunto) REFERENCES eMailCatTipoAdjunto(id)';
            end if;  
        END;
        [%GO%]                                          


        /****** Object:  Table eMailAdjuntoEntrada    Script Date: 12/19/2017 11:41:21 ******/
        DECLARE
            v_ex number := 0;   
        BEGIN
            SELECT COUNT(*) into v_ex FROM all_tables where OWNER = (select sys_context( 'userenv', 'current_schema' ) from dual) AND TABLE_NAME = upper('eMailAdjuntoEntrada');
            IF (v_ex <= 0) THEN                 
                execute immediate 'CREATE TABLE eMailAdjuntoEntrada(
                                        id number(10) GENERATED ALWAYS as IDENTITY START with 1 INCREMENT by 1,
                                        eMail number(10) NOT NULL,
                                        nombre varchar2(255) NULL,
                                        fecha timestamp(3) NOT NULL,
                                        datos blob NULL,
                                        inline number(1) NULL,
                                     CONSTRAINT PK_eMailAdjuntoEntrada PRIMARY KEY  
                                    (
                                        id 
                                    )
                                    )';
            END IF;       
        END;        
        [%GO%]
        
        DECLARE
            v_ex number := 0;   
        BEGIN       
            select count(*) into v_ex from USER_TAB_COLUMNS where table_name = upper('eMailAdjuntoEntrada') and column_name = upper('eMail');
            IF (v_ex = 0) then
                execute immediate 'ALTER TABLE eMailAdjuntoEntrada ADD eMail number(10) NOT NULL';
            end if; 
            
            select count(*) into v_ex from USER_TAB_COLUMNS where table_name = upper('eMailAdjuntoEntrada') and column_name = upper('nombre');
            IF (v_ex = 0) then
                execute immediate 'ALTER TABLE eMailAdjuntoEntrada ADD nombre varchar2(255) NULL';
            end if; 
            
            select count(*) into v_ex from USER_TAB_COLUMNS where table_name = upper('eMailAdjuntoEntrada') and column_name = upper('fecha');
            IF (v_ex = 0) then
                execute immediate 'ALTER TABLE eMailAdjuntoEntrada ADD fecha timestamp(3) NOT NULL';
            end if;
            
            select count(*) into v_ex from USER_TAB_COLUMNS where table_name = upper('eMailAdjuntoEntrada') and column_name = upper('datos');
            IF (v_ex = 0) then
                execute immediate 'ALTER TABLE eMailAdjuntoEntrada ADD datos blob NULL';
            end if;
            
            select count(*) into v_ex from USER_TAB_COLUMNS where table_name = upper('eMailAdjuntoEntrada') and column_name = upper('inline');
            IF (v_ex = 0) then
                execute immediate 'ALTER TABLE eMailAdjuntoEntrada ADD inline number(1) NULL';
            end if;
        END;
        [%GO%]
        
		DECLARE
           v_ex varchar2(100);              
        BEGIN       
            select data_default into v_ex from user_tab_columns where TABLE_NAME = upper('eMailAdjuntoEntrada') AND COLUMN_NAME = upper('fecha');                        
            IF v_ex != 'SYSDATE' OR v_ex IS NULL THEN          
                execute immediate 'ALTER TABLE eMailAdjuntoEntrada modify fecha DEFAULT SYSDATE';	
            END if;
        END;
        [%GO%] 
        		
        DECLARE
            v_ex number := 0;   
        BEGIN       
            select count(*) into v_ex from USER_CONSTRAINTS where CONSTRAINT_NAME = upper('FK_eMailAdjuntoEntrada_eMail') and CONSTRAINT_TYPE = upper('R');
            IF (v_ex = 0) then
                execute immediate 'ALTER TABLE eMailAdjuntoEntrada ADD CONSTRAINT FK_eMailAdjuntoEntrada_eMail FOREIGN KEY (eMail) REFERENCES eMail(id)';
            end if;               
        END;
        [%GO%]                


       /****** Object:  Table eMailTipoReunion    Script Date: 12/19/2017 11:41:21 ******/
        DECLARE
            v_ex number := 0;   
        BEGIN
            SELECT COUNT(*) into v_ex FROM all_tables where OWNER = (select sys_context( 'userenv', 'current_schema' ) from dual) AND TABLE_NAME = upper('eMailTipoReunion');
            IF (v_ex <= 0) THEN                 
                execute immediate 'CREATE TABLE eMailTipoReunion(
                                        id number(10) GENERATED ALWAYS as IDENTITY START with 1 INCREMENT by 1,
                                        id_reunion_plan number(10) NULL,
                                        ubicacion varchar2(255) NULL,
                                        fecha_inicio timestamp(3) NULL,
                                        fecha_fin timestamp(3) NULL,
                                        organizador varchar2(255) NULL,
                                        tiempoPreavisoReunion varchar2(255) NULL,
                                        responderReunion number(1) NULL,
                                        secuencia number(10) NULL,
                                        contenido clob NULL,
                                        accion varchar2(100) NULL,
                                        estado number(10) NULL,
                                        idPlan number(10) NULL,
                                        idCalEvento clob NULL,
                                        id_externo varchar2(1000) NULL,
                                        titulo varchar2(500) NULL,
                                        baja timestamp(3) NULL,
                                        fecha timestamp(3) NULL,
                                        creador varchar2(500) NULL,
                                        fechaActualizacion timestamp(3) NULL,
                                    PRIMARY KEY  
                                    (
                                        id 
                                    )
                                    )';
            END IF;       
        END;        
        [%GO%]
        
        DECLARE
            v_ex number := 0;   
        BEGIN       
            select count(*) into v_ex from USER_TAB_COLUMNS where table_name = upper('eMailTipoReunion') and column_name = upper('id_reunion_plan');
            IF (v_ex = 0) then
                execute immediate 'ALTER TABLE eMailTipoReunion ADD id_reunion_plan number(10) NULL';
            end if;
            
            select count(*) into v_ex from USER_TAB_COLUMNS where table_name = upper('eMailTipoReunion') and column_name = upper('ubicacion');
            IF (v_ex = 0) then
                execute immediate 'ALTER TABLE eMailTipoReunion ADD ubicacion varchar2(255) NULL';
            end if;
            
            select count(*) into v_ex from USER_TAB_COLUMNS where table_name = upper('eMailTipoReunion') and column_name = upper('fecha_inicio');
            IF (v_ex = 0) then
                execute immediate 'ALTER TABLE eMailTipoReunion ADD fecha_inicio timestamp(3) NULL';
            end if;
            
            select count(*) into v_ex from USER_TAB_COLUMNS where table_name = upper('eMailTipoReunion') and column_name = upper('fecha_fin');
            IF (v_ex = 0) then
                execute immediate 'ALTER TABLE eMailTipoReunion ADD fecha_fin timestamp(3) NULL';
            end if;
            
            select count(*) into v_ex from USER_TAB_COLUMNS where table_name = upper('eMailTipoReunion') and column_name = upper('organizador');
            IF (v_ex = 0) then
                execute immediate 'ALTER TABLE eMailTipoReunion ADD organizador varchar2(255) NULL';
            end if;
            
            select count(*) into v_ex from USER_TAB_COLUMNS where table_name = upper('eMailTipoReunion') and column_name = upper('tiempoPreavisoReunion');
            IF (v_ex = 0) then
                execute immediate 'ALTER TABLE eMailTipoReunion ADD tiempoPreavisoReunion varchar2(255) NULL';
            end if;
            
            select count(*) into v_ex from USER_TAB_COLUMNS where table_name = upper('eMailTipoReunion') and column_name = upper('responderReunion');
            IF (v_ex = 0) then
                execute immediate 'ALTER TABLE eMailTipoReunion ADD responderReunion number(1) NULL';
            end if;
            
            select count(*) into v_ex from USER_TAB_COLUMNS where table_name = upper('eMailTipoReunion') and column_name = upper('secuencia');
            IF (v_ex = 0) then
                execute immediate 'ALTER TABLE eMailTipoReunion ADD secuencia number(10) NULL';
            end if;
            
            select count(*) into v_ex from USER_TAB_COLUMNS where table_name = upper('eMailTipoReunion') and column_name = upper('contenido');
            IF (v_ex = 0) then
                execute immediate 'ALTER TABLE eMailTipoReunion ADD contenido clob NULL';
            end if;
            
            select count(*) into v_ex from USER_TAB_COLUMNS where table_name = upper('eMailTipoReunion') and column_name = upper('accion');
            IF (v_ex = 0) then
                execute immediate 'ALTER TABLE eMailTipoReunion ADD accion varchar2(100) NULL';
            end if;
            
            select count(*) into v_ex from USER_TAB_COLUMNS where table_name = upper('eMailTipoReunion') and column_name = upper('estado');
            IF (v_ex = 0) then
                execute immediate 'ALTER TABLE eMailTipoReunion ADD estado number(10) NULL';
            end if;
            
            select count(*) into v_ex from USER_TAB_COLUMNS where table_name = upper('eMailTipoReunion') and column_name = upper('idPlan');
            IF (v_ex = 0) then
                execute immediate 'ALTER TABLE eMailTipoReunion ADD idPlan number(10) NULL';
            end if;
            
            select count(*) into v_ex from USER_TAB_COLUMNS where table_name = upper('eMailTipoReunion') and column_name = upper('idCalEvento');
            IF (v_ex = 0) then
                execute immediate 'ALTER TABLE eMailTipoReunion ADD idCalEvento clob NULL';
            end if;
            
            select count(*) into v_ex from USER_TAB_COLUMNS where table_name = upper('eMailTipoReunion') and column_name = upper('id_externo');
            IF (v_ex = 0) then
                execute immediate 'ALTER TABLE eMailTipoReunion ADD id_externo varchar2(1000) NULL';
            end if; 
            
            select count(*) into v_ex from USER_TAB_COLUMNS where table_name = upper('eMailTipoReunion') and column_name = upper('titulo');
            IF (v_ex = 0) then
                execute immediate 'ALTER TABLE eMailTipoReunion ADD titulo varchar2(500) NULL';
            end if; 
            
            select count(*) into v_ex from USER_TAB_COLUMNS where table_name = upper('eMailTipoReunion') and column_name = upper('baja');
            IF (v_ex = 0) then
                execute immediate 'ALTER TABLE eMailTipoReunion ADD baja timestamp(3) NULL';
            end if;
            
            select count(*) into v_ex from USER_TAB_COLUMNS where table_name = upper('eMailTipoReunion') and column_name = upper('fecha');
            IF (v_ex = 0) then
                execute immediate 'ALTER TABLE eMailTipoReunion ADD fecha timestamp(3) NULL';
            end if;
            
            select count(*) into v_ex from USER_TAB_COLUMNS where table_name = upper('eMailTipoReunion') and column_name = upper('creador');
            IF (v_ex = 0) then
                execute immediate 'ALTER TABLE eMailTipoReunion ADD creador varchar2(500) NULL';
            end if;
            
            select count(*) into v_ex from USER_TAB_COLUMNS where table_name = upper('eMailTipoReunion') and column_name = upper('fechaActualizacion');
            IF (v_ex = 0) then
                execute immediate 'ALTER TABLE eMailTipoReunion ADD fechaActualizacion timestamp(3) NULL';
            end if;
            
            /*
            IF (dbo.ExistsColumn('eMailTipoReunion','id_externo_elemento')=0)
            ALTER TABLE eMailTipoReunion ADD id_externo_elemento varchar2(1000) NULL
            
            IF (dbo.ExistsColumn('eMailTipoReunion','textoError')=0)
            ALTER TABLE eMailTipoReunion ADD textoError clob NULL
            */               
        END;
        [%GO%]
        	
            /*
            IF (select COUNT(*) from sys.objects where type = 'D' AND name = 'DF_eMailTipoReunion_responderReunion') <= 0
            ALTER TABLE eMailTipoReunion ADD  CONSTRAINT DF_eMailTipoReunion_responderReunion  DEFAULT ((0)) FOR responderReunion
            */	
                                                               		                                                                    				

         /****** Object:  Table eMailEvento    Script Date: 12/19/2017 11:41:21 ******/
        DECLARE
            v_ex number := 0;   
        BEGIN
            SELECT COUNT(*) into v_ex FROM all_tables where OWNER = (select sys_context( 'userenv', 'current_schema' ) from dual) AND TABLE_NAME = upper('eMailEvento');
            IF (v_ex <= 0) THEN                 
                execute immediate 'CREATE TABLE eMailEvento(
                                        id number(10) NOT NULL,
                                        descripcion nchar(10) NULL,
                                        txtsql clob NULL,
                                        fecha timestamp(3) NOT NULL,
                                        id_cliente number(10) NULL,
                                     CONSTRAINT PK_eMailEvento PRIMARY KEY  
                                    (
                                        id 
                                    )
                                    )';
            END IF;       
        END;        
        [%GO%]
        
        DECLARE
            v_ex number := 0;   
        BEGIN       
            select count(*) into v_ex from USER_TAB_COLUMNS where table_name = upper('eMailEvento') and column_name = upper('descripcion');
            IF (v_ex = 0) then
                execute immediate 'ALTER TABLE eMailEvento ADD descripcion nchar(10) NULL';
            end if;      
            
            select count(*) into v_ex from USER_TAB_COLUMNS where table_name = upper('eMailEvento') and column_name = upper('txtsql');
            IF (v_ex = 0) then
                execute immediate 'ALTER TABLE eMailEvento ADD txtsql clob NULL';
            end if;
            
            select count(*) into v_ex from USER_TAB_COLUMNS where table_name = upper('eMailEvento') and column_name = upper('fecha');
            IF (v_ex = 0) then
                execute immediate 'ALTER TABLE eMailEvento ADD fecha timestamp(3) NOT NULL';
            end if;
            
            select count(*) into v_ex from USER_TAB_COLUMNS where table_name = upper('eMailEvento') and column_name = upper('id_cliente');
            IF (v_ex = 0) then
                execute immediate 'ALTER TABLE eMailEvento ADD id_cliente number(10) NULL';
            end if;
        END;
        [%GO%]                                		

        DECLARE
           v_ex varchar2(100);             
        BEGIN       
            select data_default into v_ex from user_tab_columns where TABLE_NAME = upper('eMailEvento') AND COLUMN_NAME = upper('fecha');                        
            IF v_ex != 'SYSDATE' OR v_ex IS NULL THEN          
                execute immediate 'ALTER TABLE eMailEvento modify fecha DEFAULT SYSDATE';	
            END if; 
        END;
        [%GO%] 
        
		        
        /****** Object:  Table eMailEstadoEventoCalendario    Script Date: 12/19/2017 11:41:21 ******/
        /*
        IF (SELECT COUNT(*) FROM sysobjects WHERE name='eMailEstadoEventoCalendario') <= 0 
        CREATE TABLE eMailEstadoEventoCalendario(
	        id number(10) NOT NULL,
	        descripcion varchar2(50) NOT NULL
        ) ;
        */
        

        /****** Object:  Table eMailServerCluster    Script Date: 12/19/2017 11:41:21 ******/
        DECLARE
            v_ex number := 0;   
        BEGIN
            SELECT COUNT(*) into v_ex FROM all_tables where OWNER = (select sys_context( 'userenv', 'current_schema' ) from dual) AND TABLE_NAME = upper('eMailServerCluster');
            IF (v_ex <= 0) THEN                 
                execute immediate 'CREATE TABLE eMailServerCluster(
                                        id number(10) GENERATED ALWAYS as IDENTITY START with 1 INCREMENT by 1 NOT NULL,
                                        email number(10) NOT NULL,
                                        emailConfigCluster varchar2(50) NOT NULL,
                                        fecha timestamp(3) NOT NULL
                                    )';
            END IF;       
        END;        
        [%GO%]
                  
        DECLARE
            v_ex number := 0;   
        BEGIN       
            select count(*) into v_ex from USER_TAB_COLUMNS where table_name = upper('eMailServerCluster') and column_name = upper('email');
            IF (v_ex = 0) then
                execute immediate 'ALTER TABLE eMailServerCluster ADD email number(10) NOT NULL';
            end if; 
            
            select count(*) into v_ex from USER_TAB_COLUMNS where table_name = upper('eMailServerCluster') and column_name = upper('emailConfigCluster');
            IF (v_ex = 0) then
                execute immediate 'ALTER TABLE eMailServerCluster ADD emailConfigCluster varchar2(50) NOT NULL';
            end if;  
            
            select count(*) into v_ex from USER_TAB_COLUMNS where table_name = upper('eMailServerCluster') and column_name = upper('fecha');
            IF (v_ex = 0) then
                execute immediate 'ALTER TABLE eMailServerCluster ADD fecha timestamp(3) NOT NULL';
            end if; 
        END;
        [%GO%]        		                

        DECLARE
           v_ex varchar2(100);   
        BEGIN       
            select data_default into v_ex from user_tab_columns where TABLE_NAME = upper('eMailServerCluster') AND COLUMN_NAME = upper('fecha');                        
            IF v_ex != 'SYSDATE' OR v_ex IS NULL THEN          
                execute immediate 'ALTER TABLE eMailServerCluster modify fecha DEFAULT SYSDATE';	
            END if;
        END;
        [%GO%]
        		

        /****** Object:  Table eMailNotificacionesPush    Script Date: 12/19/2017 11:41:21 ******/
        DECLARE
            v_ex number := 0;   
        BEGIN
            SELECT COUNT(*) into v_ex FROM all_tables where OWNER = (select sys_context( 'userenv', 'current_schema' ) from dual) AND TABLE_NAME = upper('eMailNotificacionesPush');
            IF (v_ex <= 0) THEN                 
                execute immediate 'CREATE TABLE eMailNotificacionesPush(
                                        id number(19) GENERATED ALWAYS as IDENTITY START with 1 INCREMENT by 1,
                                        tokenDevice varchar2(100) NOT NULL,
                                        mensaje varchar2(500) NOT NULL,
                                        numero number(10) NULL,
                                        fecha number(10) NOT NULL,
                                        fhFin char(12) NULL,
                                        conError number(1) NULL,
                                        servicio number(10) NOT NULL,
                                        fhPlanificacion char(12) NULL,
                                        id_cliente number(10) NULL,
                                     CONSTRAINT PK_eMailNotificacionPush PRIMARY KEY  
                                    (
                                        id 
                                    )
                                    )';
            END IF;       
        END;        
        [%GO%]
        
        DECLARE
            v_ex number := 0;   
        BEGIN       
            select count(*) into v_ex from USER_TAB_COLUMNS where table_name = upper('eMailNotificacionesPush') and column_name = upper('tokenDevice');
            IF (v_ex = 0) then
                execute immediate 'ALTER TABLE eMailNotificacionesPush ADD tokenDevice varchar2(100) NOT NULL';
            end if; 
            
            select count(*) into v_ex from USER_TAB_COLUMNS where table_name = upper('eMailNotificacionesPush') and column_name = upper('mensaje');
            IF (v_ex = 0) then
                execute immediate 'ALTER TABLE eMailNotificacionesPush ADD mensaje varchar2(500) NOT NULL';
            end if;
            
            select count(*) into v_ex from USER_TAB_COLUMNS where table_name = upper('eMailNotificacionesPush') and column_name = upper('numero');
            IF (v_ex = 0) then
                execute immediate 'ALTER TABLE eMailNotificacionesPush ADD numero number(10) NULL';
            end if; 
            
            select count(*) into v_ex from USER_TAB_COLUMNS where table_name = upper('eMailNotificacionesPush') and column_name = upper('fecha');
            IF (v_ex = 0) then
                execute immediate 'ALTER TABLE eMailNotificacionesPush ADD fecha number(10) NOT NULL';
            end if;
            
            select count(*) into v_ex from USER_TAB_COLUMNS where table_name = upper('eMailNotificacionesPush') and column_name = upper('fhFin');
            IF (v_ex = 0) then
                execute immediate 'ALTER TABLE eMailNotificacionesPush ADD fhFin char(12) NULL';
            end if;
            
            select count(*) into v_ex from USER_TAB_COLUMNS where table_name = upper('eMailNotificacionesPush') and column_name = upper('conError');
            IF (v_ex = 0) then
                execute immediate 'ALTER TABLE eMailNotificacionesPush ADD conError number(1) NULL';
            end if;
            
            select count(*) into v_ex from USER_TAB_COLUMNS where table_name = upper('eMailNotificacionesPush') and column_name = upper('servicio');
            IF (v_ex = 0) then
                execute immediate 'ALTER TABLE eMailNotificacionesPush ADD servicio number(10) NOT NULL';
            end if;
            
            select count(*) into v_ex from USER_TAB_COLUMNS where table_name = upper('eMailNotificacionesPush') and column_name = upper('fhPlanificacion');
            IF (v_ex = 0) then
                execute immediate 'ALTER TABLE eMailNotificacionesPush ADD fhPlanificacion char(12) NULL';
            end if;
            
            select count(*) into v_ex from USER_TAB_COLUMNS where table_name = upper('eMailNotificacionesPush') and column_name = upper('id_cliente');
            IF (v_ex = 0) then
                execute immediate 'ALTER TABLE eMailNotificacionesPush ADD id_cliente number(10) NULL';
            end if;
        END;
        [%GO%]
        		
        DECLARE
           v_ex2 number := null;            
        BEGIN   
            /*
            IF (select COUNT(*) from sys.objects where type = 'D' AND name = 'DF_EmailNotificacionesPush_Mensaje') <= 0
            ALTER TABLE EmailNotificacionesPush ADD  CONSTRAINT DF_EmailNotificacionesPush_Mensaje  DEFAULT ('Tiene notificaciones nuevas') FOR mensaje
            */
            
            select data_default into v_ex2 from user_tab_columns where TABLE_NAME = upper('EmailNotificacionesPush') AND COLUMN_NAME = upper('numero');                        
            IF v_ex2 != 0 OR v_ex2 IS NULL THEN          
                execute immediate 'ALTER TABLE EmailNotificacionesPush modify numero DEFAULT 1';	
            END if;
            
            /*
            IF (select COUNT(*) from sys.objects where type = 'D' AND name = 'DF_EmailNotificacionesPush_servicio') <= 0
            ALTER TABLE EmailNotificacionesPush ADD  CONSTRAINT DF_EmailNotificacionesPush_servicio  DEFAULT ((1)) FOR servicio
            */
        END;
        [%GO%]  
        		
        
         /****** Object:  Table eMailError    Script Date: 12/19/2017 11:41:21 ******/
        DECLARE
            v_ex number := 0;   
        BEGIN
            SELECT COUNT(*) into v_ex FROM all_tables where OWNER = (select sys_context( 'userenv', 'current_schema' ) from dual) AND TABLE_NAME = upper('eMailError');
            IF (v_ex <= 0) THEN                 
                execute immediate 'CREATE TABLE eMailError(
                                        id number(10) GENERATED ALWAYS as IDENTITY START with 1 INCREMENT by 1,
                                        fechaHora char(12) NULL,
                                        descripcion clob NULL,
                                        fecha timestamp(3) NOT NULL,
                                     CONSTRAINT PK_eMailError PRIMARY KEY  
                                    (
                                        id 
                                    )
                                    )';
            END IF;       
        END;        
        [%GO%]
        
        DECLARE
            v_ex number := 0;   
        BEGIN       
            select count(*) into v_ex from USER_TAB_COLUMNS where table_name = upper('eMailError') and column_name = upper('fechaHora');
            IF (v_ex = 0) then
                execute immediate 'ALTER TABLE eMailError ADD fechaHora char(12) NULL';
            end if; 
            
            select count(*) into v_ex from USER_TAB_COLUMNS where table_name = upper('eMailError') and column_name = upper('descripcion');
            IF (v_ex = 0) then
                execute immediate 'ALTER TABLE eMailError ADD descripcion clob NULL';
            end if;
            
            select count(*) into v_ex from USER_TAB_COLUMNS where table_name = upper('eMailError') and column_name = upper('fecha');
            IF (v_ex = 0) then
                execute immediate 'ALTER TABLE eMailError ADD fecha timestamp(3) NOT NULL';
            end if;
        END;
        [%GO%]
                    
        DECLARE
           v_ex varchar2(100);   
        BEGIN       
            select data_default into v_ex from user_tab_columns where TABLE_NAME = upper('eMailError') AND COLUMN_NAME = upper('fecha');                        
            IF v_ex != 'SYSDATE' OR v_ex IS NULL THEN          
                execute immediate 'ALTER TABLE eMailError modify fecha DEFAULT SYSDATE';	
            END if;
            
            /*
            IF (select COUNT(*) from sys.objects where type = 'D' AND name = 'DF__eMailErro__envia__39794BAC') <= 0
            ALTER TABLE eMailError ADD  CONSTRAINT DF__eMailErro__envia__39794BAC  DEFAULT ((0)) FOR enviado
            */
        END;
        [%GO%] 
        
		
        /****** Object:  Table eMailConfigCluster    Script Date: 12/19/2017 11:41:21 ******/
        DECLARE
            v_ex number := 0;   
        BEGIN
            SELECT COUNT(*) into v_ex FROM all_tables where OWNER = (select sys_context( 'userenv', 'current_schema' ) from dual) AND TABLE_NAME = upper('eMailConfigCluster');
            IF (v_ex <= 0) THEN                 
                execute immediate 'CREATE TABLE eMailConfigCluster(
                                        id number(10) GENERATED ALWAYS as IDENTITY START with 1 INCREMENT by 1 NOT NULL,
                                        nombre_maquina varchar2(50) NOT NULL,
                                        ip varchar2(15) NULL,
                                        activo number(1) NULL,
                                        fecha_activo timestamp(3) NULL,
                                        fecha_control_actividad timestamp(3) NULL,
                                        id_cliente number(10) NULL
                                    )';
            END IF;       
        END;        
        [%GO%]
        
        DECLARE
            v_ex number := 0;   
        BEGIN       
            select count(*) into v_ex from USER_TAB_COLUMNS where table_name = upper('eMailConfigCluster') and column_name = upper('nombre_maquina');
            IF (v_ex = 0) then
                execute immediate 'ALTER TABLE eMailConfigCluster ADD nombre_maquina varchar2(50) NOT NULL';
            end if;
            
            select count(*) into v_ex from USER_TAB_COLUMNS where table_name = upper('eMailConfigCluster') and column_name = upper('ip');
            IF (v_ex = 0) then
                execute immediate 'ALTER TABLE eMailConfigCluster ADD ip varchar2(15) NULL';
            end if;
            
            select count(*) into v_ex from USER_TAB_COLUMNS where table_name = upper('eMailConfigCluster') and column_name = upper('activo');
            IF (v_ex = 0) then
                execute immediate 'ALTER TABLE eMailConfigCluster ADD activo number(1) NULL';
            end if;
            
            select count(*) into v_ex from USER_TAB_COLUMNS where table_name = upper('eMailConfigCluster') and column_name = upper('fecha_activo');
            IF (v_ex = 0) then
                execute immediate 'ALTER TABLE eMailConfigCluster ADD fecha_activo timestamp(3) NULL';
            end if;
            
            select count(*) into v_ex from USER_TAB_COLUMNS where table_name = upper('eMailConfigCluster') and column_name = upper('fecha_control_actividad');
            IF (v_ex = 0) then
                execute immediate 'ALTER TABLE eMailConfigCluster ADD fecha_control_actividad timestamp(3) NULL';
            end if;
            
            select count(*) into v_ex from USER_TAB_COLUMNS where table_name = upper('eMailConfigCluster') and column_name = upper('id_cliente');
            IF (v_ex = 0) then
                execute immediate 'ALTER TABLE eMailConfigCluster ADD id_cliente number(10) NULL';
            end if;
        END;
        [%GO%]                                                    		                     
		

        /****** Object:  Table eMailCalendario    Script Date: 12/19/2017 11:41:21 ******/
        DECLARE
            v_ex number := 0;   
        BEGIN
            SELECT COUNT(*) into v_ex FROM all_tables where OWNER = (select sys_context( 'userenv', 'current_schema' ) from dual) AND TABLE_NAME = upper('eMailCalendario');
            IF (v_ex <= 0) THEN                 
                execute immediate 'CREATE TABLE eMailCalendario(
                                        id number(19) GENERATED ALWAYS as IDENTITY START with 1 INCREMENT by 1 NOT NULL,
                                        nombre nvarchar2(2000) NOT NULL,
                                        email nvarchar2(2000) NULL,
                                        idCalCompartido nvarchar2(2000) NULL,
                                        sincronizar number(1) NOT NULL,
                                        sincronizado number(1) NOT NULL
                                    )';
            END IF;       
        END;        
        [%GO%]
        
        DECLARE
            v_ex number := 0;   
        BEGIN       
            select count(*) into v_ex from USER_TAB_COLUMNS where table_name = upper('eMailCalendario') and column_name = upper('nombre');
            IF (v_ex = 0) then
                execute immediate 'ALTER TABLE eMailCalendario ADD nombre nvarchar2(2000) NOT NULL';
            end if; 
            
            select count(*) into v_ex from USER_TAB_COLUMNS where table_name = upper('eMailCalendario') and column_name = upper('email');
            IF (v_ex = 0) then
                execute immediate 'ALTER TABLE eMailCalendario ADD email nvarchar2(2000) NULL';
            end if; 
            
            select count(*) into v_ex from USER_TAB_COLUMNS where table_name = upper('eMailCalendario') and column_name = upper('idCalCompartido');
            IF (v_ex = 0) then
                execute immediate 'ALTER TABLE eMailCalendario ADD idCalCompartido nvarchar2(2000) NULL';
            end if; 
            
            select count(*) into v_ex from USER_TAB_COLUMNS where table_name = upper('eMailCalendario') and column_name = upper('sincronizar');
            IF (v_ex = 0) then
                execute immediate 'ALTER TABLE eMailCalendario ADD sincronizar number(1) NOT NULL';
            end if; 
            
            select count(*) into v_ex from USER_TAB_COLUMNS where table_name = upper('eMailCalendario') and column_name = upper('sincronizado');
            IF (v_ex = 0) then
                execute immediate 'ALTER TABLE eMailCalendario ADD sincronizado number(1) NOT NULL';
            end if; 
        END;
        [%GO%]                                               

        DECLARE            
           v_ex2 number := null;
        BEGIN                  
            select data_default into v_ex2 from user_tab_columns where TABLE_NAME = upper('eMailCalendario') AND COLUMN_NAME = upper('sincronizar');                        
            IF v_ex2 != 1 OR v_ex2 IS NULL THEN          
                execute immediate 'ALTER TABLE eMailCalendario modify sincronizar DEFAULT 1';	
            END if;
            
            select data_default into v_ex2 from user_tab_columns where TABLE_NAME = upper('eMailCalendario') AND COLUMN_NAME = upper('sincronizado');                        
            IF v_ex2 != 1 OR v_ex2 IS NULL THEN          
                execute immediate 'ALTER TABLE eMailCalendario modify sincronizado DEFAULT 1';	
            END if;
        END;
        [%GO%] 
        				

        -- TABLAS MAESTRAS 
        DECLARE
            v_ex number := 0;
        BEGIN            
            SELECT COUNT(*) into v_ex from eMailCatTipoPersona where id=1;
            IF v_ex <= 0 THEN
                INSERT INTO eMailCatTipoPersona(id,nombre,fecha,descripcion) 
                VALUES (1,'De', SYSDATE, 'En el proceso de recepción: El remitente');   
            END IF;
            
            SELECT COUNT(*) into v_ex from eMailCatTipoPersona where id=2;
            IF v_ex <= 0 THEN
                INSERT INTO eMailCatTipoPersona(id,nombre,fecha,descripcion) 
                VALUES (2,'Para', SYSDATE, 'En el proceso de envío/recepción: El para o destinatario');   
            END IF;
            
            SELECT COUNT(*) into v_ex from eMailCatTipoPersona where id=3;
            IF v_ex <= 0 THEN
                INSERT INTO eMailCatTipoPersona(id,nombre,fecha,descripcion) 
                VALUES (3,'Copia', SYSDATE, 'En el proceso de envío/recepción: El con copia');   
            END IF;
            
            SELECT COUNT(*) into v_ex from eMailCatTipoPersona where id=4;
            IF v_ex <= 0 THEN
                INSERT INTO eMailCatTipoPersona(id,nombre,fecha,descripcion) 
                VALUES (4,'CopiaOculta', SYSDATE, 'En el proceso de envío: El con copia oculta');   
            END IF;
            
            SELECT COUNT(*) into v_ex from eMailCatTipoPersona where id=5;
            IF v_ex <= 0 THEN
                INSERT INTO eMailCatTipoPersona(id,nombre,fecha,descripcion) 
                VALUES (5,'Remitente', SYSDATE, 'En el proceso de envío: El que aparecerá como remitente');   
            END IF;
            
            SELECT COUNT(*) into v_ex from eMailCatTipoAdjunto where id=1;
            IF v_ex <= 0 THEN       
                INSERT INTO eMailCatTipoAdjunto (id,descripcion) VALUES (1,'SQL');
            END IF;
            
            SELECT COUNT(*) into v_ex from eMailCatTipoAdjunto where id=2;
            IF v_ex <= 0 THEN
                INSERT INTO eMailCatTipoAdjunto (id,descripcion) VALUES (2,'DISCO');
            END IF;
            
            SELECT COUNT(*) into v_ex from eMailCatTipoAdjunto where id=3;
            IF v_ex <= 0 THEN
                INSERT INTO eMailCatTipoAdjunto (id,descripcion) VALUES (3,'URL');
            END IF;
            
            SELECT COUNT(*) into v_ex from eMailCatTipoAdjunto where id=4;
            IF v_ex <= 0 THEN
                INSERT INTO eMailCatTipoAdjunto (id,descripcion) VALUES (4,'PLAN');
            END IF;
        END;
        [%GO%]
"
    End Sub
End Class
