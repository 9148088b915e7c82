''' <summary>
''' PostgreSQL form of CS_01140_Tablas_JavaMail. Its only work is to fill scriptSQL in the
''' constructor. Inside the script, the order of tables, columns, defaults, foreign keys and seed
''' rows is load-bearing, as described at the assignment.
''' </summary>
Public Class CS_PGSQL_01140_Tablas_JavaMail
	Inherits CS_01140_Tablas_JavaMail

	''' <summary>
	''' Takes aFv only to hand it to the base constructor; nothing in this class reads it. Creating
	''' an instance is enough to get the PostgreSQL script, because this class declares no other
	''' member and scriptSQL is already filled when New returns.
	''' </summary>
	Sub New(ByVal aFv As Long)
		' Visual Basic requires the base constructor call to be the first statement, so the base
		' setup runs before the script is assigned. If the base constructor gives scriptSQL a
		' value of its own, the assignment below replaces it.
		MyBase.New(aFv)

		' The script can run again over an existing database. Each table uses CREATE TABLE IF NOT
		' EXISTS, then a DO block adds any column for which ExistsColumn returns 0, then SET
		' DEFAULT lines that are harmless to repeat. Foreign keys are added only when
		' information_schema lacks the name; LOWER matters because PostgreSQL stores unquoted
		' names in lowercase, so 'FK_emailpersona_email' is matched as 'fk_emailpersona_email'.
		' Referenced tables are created before the keys that point at them, and seed rows come
		' last. On a second run the COUNT for id=1 is 1, so no seed row is inserted twice. Any
		' double quote added inside this literal must be doubled.
		scriptSQL="
        /*TABLAS PARA JAVAMAIL*/
        /****** Object:  Table email    Script Date: 12/19/2017 11:41:21 ******/
	    CREATE TABLE IF NOT EXISTS email(
		    id SERIAL,
		    emailcuentascorreo int NULL,
		    correosaliente boolean NOT NULL,
		    asunto varchar(2000) NULL,
		    mensaje text NULL,
		    fhplanificacion char(12) NULL,
		    fhfin char(12) NULL,
		    conError boolean NULL,
		    fecha timestamp(3) NOT NULL,
		    html boolean NOT NULL,
		    emailTipoReunion int NULL,
		    uid varchar(255) NULL,
		    reintentos int NULL,
		    mensajetxt varchar(8000) NULL,
		    fecha_recepcion_mail varchar(200) NULL,
		    global_mail_id varchar(8000) NULL,
	     CONSTRAINT PK_email PRIMARY KEY  
	    (
		    id 
	    )
	    ); 
        
		DO language plpgsql $$
		BEGIN
		
        IF (ExistsColumn('email','emailcuentascorreo')=0) THEN 
        ALTER TABLE email ADD emailcuentascorreo int NULL;
		END IF;
        
		IF (ExistsColumn('email','correosaliente')=0) THEN
        ALTER TABLE email ADD correosaliente boolean NOT NULL;
		END IF;
        
		IF (ExistsColumn('email','asunto')=0) THEN
        ALTER TABLE email ADD asunto varchar(2000) NULL;
		END IF;
        
        IF (ExistsColumn('email','mensaje')=0) THEN
        ALTER TABLE email ADD mensaje text NULL;
		END IF;
        
        IF (ExistsColumn('email','fhplanificacion')=0) THEN
        ALTER TABLE email ADD fhplanificacion char(12) NULL;
		END IF;
        
        IF (ExistsColumn('email','fhfin')=0) THEN
        ALTER TABLE email ADD  fhfin char(12) NULL;
		END IF;
        
        IF (ExistsColumn('email','conError')=0) THEN
        ALTER TABLE email ADD conError boolean NULL;
		END IF;
        
        IF (ExistsColumn('email','fecha')=0) THEN
        ALTER TABLE email ADD fecha timestamp(3) NOT NULL;
		END IF;
        
        IF (ExistsColumn('email','html')=0) THEN
        ALTER TABLE email ADD html boolean NOT NULL;
		END IF;
        
        IF (ExistsColumn('email','emailTipoReunion')=0) THEN
        ALTER TABLE email ADD emailTipoReunion int NULL;
		END IF;
        
        IF (ExistsColumn('email','uid')=0) THEN
        ALTER TABLE email ADD uid varchar(255) NULL;
		END IF;
        
        IF (ExistsColumn('email','reintentos')=0) THEN
        ALTER TABLE email ADD reintentos int NULL;
		END IF;
        
        /*IF (ExistsColumn('email','accion')=0) THEN
        ALTER TABLE email ADD accion varchar(50) NULL;
		END IF;
        */
        IF (ExistsColumn('email','global_mail_id')=0) THEN
        ALTER TABLE email ADD global_mail_id varchar(8000) NULL;
		END IF;
        
        IF (ExistsColumn('email','mensajetxt')=0) THEN
        ALTER TABLE email ADD mensajetxt varchar(8000) NULL;
		END IF;
        
        /*IF (ExistsColumn('email','uid_')=0) THEN
        ALTER TABLE email ADD uid_ varchar(255) NULL;
		END IF;
        */
        IF (ExistsColumn('email','fecha_recepcion_mail')=0) THEN
        ALTER TABLE email ADD fecha_recepcion_mail varchar(200) NULL;
		END IF;
        
		END
		$$;
						       
		ALTER TABLE email ALTER COLUMN fecha SET DEFAULT CURRENT_TIMESTAMP;
		ALTER TABLE email ALTER COLUMN reintentos SET DEFAULT 0;
	        
		/* SQL SERVER
        IF (select COUNT(*) from sys.objects where type = 'D' AND name = 'DF_email_ComunicadoInvox') <= 0
        ALTER TABLE email ADD  CONSTRAINT DF_email_ComunicadoInvox  DEFAULT ((0)) FOR ComunicadoInvox      

        IF (select COUNT(*) from sys.objects where type = 'D' AND name = 'DF__email__acctokenr__768259EC') <= 0
        ALTER TABLE email ADD  CONSTRAINT DF__email__acctokenr__768259EC  DEFAULT ((0)) FOR acctokenrealizado
       
        IF (select COUNT(*) from sys.objects where type = 'f' AND name = 'FK_email_emailcuentascorreo') <= 0
        ALTER TABLE email  WITH CHECK ADD  CONSTRAINT FK_email_emailcuentascorreo FOREIGN KEY(emailcuentascorreo)
        REFERENCES emailcuentascorreo (id)
               
        IF (select COUNT(*) from sys.objects where type = 'F' AND name = 'FK_email_emailTipoReunion') <= 0
        ALTER TABLE email  WITH CHECK ADD  CONSTRAINT FK_email_emailTipoReunion FOREIGN KEY(emailTipoReunion)
        REFERENCES emailTipoReunion (id)
        */  		
		
		        
        /****** Object:  Table emailcuentascorreo    Script Date: 12/19/2017 11:41:21 ******/        
        CREATE TABLE IF NOT EXISTS emailcuentascorreo(
			id SERIAL,
			nombre varchar(255) NOT NULL,
			salida boolean NULL,
			entrada boolean NULL,
			descargaAdjuntos boolean NULL,
			protocolo varchar(50) NOT NULL,
			ssl boolean NULL,
			tls boolean NULL,
			direccionServidor varchar(1000) NOT NULL,
			puertoServidor nchar(10) NULL,
			autenticacionServidor boolean NULL,
			usuario_cuenta_servidorCorreo varchar(255) NULL,
			password_cuenta_servidorCorreo varchar(255) NULL,
			fecha timestamp(3) NOT NULL,
			idEmpresa int NULL,
			Grupo int NULL,
			Categorias varchar(255) NULL,
			Subtipo int NULL,
			Categoria int NULL,
			Tipo int NULL,
			carpetas varchar(255) NULL,
			Distribicionautomaticacorreo smallint NULL,
			cuentapadre int NULL,
			cuentaentrante int NULL,
			lastuid varchar(255) NULL,
		 CONSTRAINT PK__emailcuentascorreo PRIMARY KEY  
		(
			id 
		)
		); 
        
        DO language plpgsql $$
		BEGIN
		
		IF (ExistsColumn('emailcuentascorreo','nombre')=0) THEN
        ALTER TABLE emailcuentascorreo ADD nombre varchar(255) NOT NULL;
		END IF;
        
		IF (ExistsColumn('emailcuentascorreo','salida')=0) THEN
        ALTER TABLE emailcuentascorreo ADD salida boolean NULL;
		END IF;
        
		IF (ExistsColumn('emailcuentascorreo','entrada')=0) THEN
        ALTER TABLE emailcuentascorreo ADD entrada boolean NULL;
		END IF;
               
        IF (ExistsColumn('emailcuentascorreo','descargaAdjuntos')=0) THEN
        ALTER TABLE emailcuentascorreo ADD descargaAdjuntos boolean NULL;
		END IF;
        
        IF (ExistsColumn('emailcuentascorreo','protocolo')=0) THEN
        ALTER TABLE emailcuentascorreo ADD protocolo varchar(50) NOT NULL;
		END IF;
        
        IF (ExistsColumn('emailcuentascorreo','ssl')=0) THEN
        ALTER TABLE emailcuentascorreo ADD ssl boolean NULL;
		END IF;
        
        IF (ExistsColumn('emailcuentascorreo','tls')=0) THEN
        ALTER TABLE emailcuentascorreo ADD tls boolean NULL;
		END IF;
        
        IF (ExistsColumn('emailcuentascorreo','direccionServidor')=0) THEN
        ALTER TABLE emailcuentascorreo ADD direccionServidor varchar(1000) NOT NULL;
		END IF;
        
        IF (ExistsColumn('emailcuentascorreo','puertoServidor')=0) THEN
        ALTER TABLE emailcuentascorreo ADD puertoServidor nchar(10) NULL;
		END IF;
        
        IF (ExistsColumn('emailcuentascorreo','autenticacionServidor')=0) THEN
        ALTER TABLE emailcuentascorreo ADD autenticacionServidor boolean NULL;
		END IF;
        
        IF (ExistsColumn('emailcuentascorreo','usuario_cuenta_servidorCorreo')=0) THEN
        ALTER TABLE emailcuentascorreo ADD usuario_cuenta_servidorCorreo varchar(255) NULL;
		END IF;
        
        IF (ExistsColumn('emailcuentascorreo','password_cuenta_servidorCorreo')=0) THEN
        ALTER TABLE emailcuentascorreo ADD password_cuenta_servidorCorreo varchar(255) NULL;
		END IF;
        
        IF (ExistsColumn('emailcuentascorreo','fecha')=0) THEN
        ALTER TABLE emailcuentascorreo ADD fecha timestamp(3) NOT NULL;
		END IF;
        
		IF (ExistsColumn('emailcuentascorreo','idEmpresa')=0) THEN
        ALTER TABLE emailcuentascorreo ADD idEmpresa int NULL;
		END IF;
        
		IF (ExistsColumn('emailcuentascorreo','Grupo')=0) THEN
        ALTER TABLE emailcuentascorreo ADD Grupo int NULL;
		END IF;
        
		IF (ExistsColumn('emailcuentascorreo','Categorias')=0) THEN
        ALTER TABLE emailcuentascorreo ADD Categorias varchar(255) NULL;
		END IF;
        
		IF (ExistsColumn('emailcuentascorreo','Subtipo')=0) THEN
        ALTER TABLE emailcuentascorreo ADD Subtipo int NULL;
		END IF;
        
		IF (ExistsColumn('emailcuentascorreo','Categoria')=0) THEN
        ALTER TABLE emailcuentascorreo ADD Categoria int NULL;
		END IF;
        
		IF (ExistsColumn('emailcuentascorreo','Tipo')=0) THEN
        ALTER TABLE emailcuentascorreo ADD Tipo int NULL;
		END IF;
        
        IF (ExistsColumn('emailcuentascorreo','carpetas')=0) THEN
        ALTER TABLE emailcuentascorreo ADD carpetas varchar(255) NULL;
		END IF;
        
        IF (ExistsColumn('emailcuentascorreo','lastuid')=0) THEN
        ALTER TABLE emailcuentascorreo ADD lastuid varchar(255) NULL;
		END IF;
        
		IF (ExistsColumn('emailcuentascorreo','Distribicionautomaticacorreo')=0) THEN
        ALTER TABLE emailcuentascorreo ADD Distribicionautomaticacorreo smallint NULL;
		END IF;
        
		IF (ExistsColumn('emailcuentascorreo','cuentapadre')=0) THEN
        ALTER TABLE emailcuentascorreo ADD cuentapadre int NULL;
		END IF;
        
		IF (ExistsColumn('emailcuentascorreo','cuentaentrante')=0) THEN
        ALTER TABLE emailcuentascorreo ADD cuentaentrante int NULL;
		END IF;
        
		END
		$$;

		ALTER TABLE emailcuentascorreo ALTER COLUMN fecha SET DEFAULT CURRENT_TIMESTAMP;											
        

		/****** Object:  Table emailparametros    Script Date: 12/19/2017 11:41:21 ******/
        CREATE TABLE IF NOT EXISTS emailparametros(
			clave varchar(50) NULL,
			valor text NULL,
			descripcion text NULL,
			id_cliente int NULL,
			id SERIAL,
		 CONSTRAINT PK_emailparametros PRIMARY KEY  
		(
			id 
		)
		); 
        
        DO language plpgsql $$
		BEGIN
	
        IF (ExistsColumn('emailparametros','clave')=0) THEN
        ALTER TABLE emailparametros ADD clave varchar(50) NULL;
		END IF;
        
		IF (ExistsColumn('emailparametros','valor')=0) THEN
        ALTER TABLE emailparametros ADD valor text NULL;
		END IF;
        
		IF (ExistsColumn('emailparametros','descripcion')=0) THEN
        ALTER TABLE emailparametros ADD descripcion text NULL;
		END IF;
        
		IF (ExistsColumn('emailparametros','id_cliente')=0) THEN
        ALTER TABLE emailparametros ADD id_cliente int NULL;
		END IF;
		
		END
		$$;
        

        /****** Object:  Table emailCatTipoPersona    Script Date: 12/19/2017 11:41:21 ******/
        CREATE TABLE IF NOT EXISTS emailCatTipoPersona(
			id int NOT NULL,
			nombre varchar(255) NULL,
			fecha timestamp(3) NOT NULL,
			descripcion text NULL,
		 CONSTRAINT PK_emailCatTipoPersona PRIMARY KEY  
		(
			id 
		)
		); 
        
        DO language plpgsql $$
		BEGIN
		
        IF (ExistsColumn('emailCatTipoPersona','nombre')=0) THEN
        ALTER TABLE emailCatTipoPersona ADD nombre varchar(255) NULL;
		END IF;
        
        IF (ExistsColumn('emailCatTipoPersona','fecha')=0) THEN
        ALTER TABLE emailCatTipoPersona ADD fecha timestamp(3) NOT NULL;
		END IF;
        
        IF (ExistsColumn('emailCatTipoPersona','descripcion')=0) THEN
        ALTER TABLE emailCatTipoPersona ADD descripcion text NULL;
		END IF;
        
		END
		$$;

		ALTER TABLE emailCatTipoPersona ALTER COLUMN fecha SET DEFAULT CURRENT_TIMESTAMP;


        /****** Object:  Table emailpersona    Script Date: 12/19/2017 11:41:21 ******/
        CREATE TABLE IF NOT EXISTS emailpersona(
			id SERIAL,
			email int NOT NULL,
			tipoPersona int NULL,
			nombre varchar(255) NOT NULL,
			fecha timestamp(3) NOT NULL,
			alias varchar(255) NULL,
		 CONSTRAINT PK_emailpersona PRIMARY KEY  
		(
			id 
		)
		); 
        
        DO language plpgsql $$
		BEGIN
		
        IF (ExistsColumn('emailpersona','email')=0) THEN
        ALTER TABLE emailpersona ADD email int NOT NULL;
		END IF;
        
        IF (ExistsColumn('emailpersona','tipoPersona')=0) THEN
        ALTER TABLE emailpersona ADD tipoPersona int NULL;
		END IF;
        
        IF (ExistsColumn('emailpersona','nombre')=0) THEN
        ALTER TABLE emailpersona ADD nombre varchar(255) NOT NULL;
		END IF;
        
        IF (ExistsColumn('emailpersona','fecha')=0) THEN
        ALTER TABLE emailpersona ADD fecha timestamp(3) NOT NULL;
		END IF;
        
        IF (ExistsColumn('emailpersona','alias')=0) THEN
        ALTER TABLE emailpersona ADD alias varchar(255) NULL;
		END IF;
		
		END
		$$;      

		ALTER TABLE emailpersona ALTER COLUMN fecha SET DEFAULT CURRENT_TIMESTAMP;		
        	
		DO language plpgsql $$
		BEGIN
		
        IF (SELECT COUNT(*) FROM INFORMATION_SCHEMA.TABLE_CONSTRAINTS where constraint_name = LOWER('FK_emailpersona_email') AND constraint_type = 'FOREIGN KEY') <= 0
        THEN
        ALTER TABLE emailpersona ADD CONSTRAINT FK_emailpersona_email FOREIGN KEY(email) REFERENCES email (id);            
        END IF;
     
        IF (SELECT COUNT(*) FROM INFORMATION_SCHEMA.TABLE_CONSTRAINTS where constraint_name = LOWER('FK_emailpersona_emailCatTipoPersona') AND constraint_type = 'FOREIGN KEY') <= 0
        THEN
        ALTER TABLE emailpersona ADD CONSTRAINT FK_emailpersona_emailCatTipoPersona FOREIGN KEY (tipoPersona) REFERENCES emailCatTipoPersona (id);           
        END IF;
		
		END
		$$; 


        /****** Object:  Table emailUrlsEjecutar    Script Date: 12/19/2017 11:41:21 ******/
        CREATE TABLE IF NOT EXISTS emailUrlsEjecutar(
			id SERIAL,
			url varchar(1000) NOT NULL,
			fhTratado char(8) NULL,
			error varchar(1000) NULL,
			tk varchar(500) NOT NULL,
			codigoRespuesta int NULL,
			otrosparametros varchar(1000) NULL,
			fecha timestamp(3) NULL,
			id_cliente int NULL
		);
               
		DO language plpgsql $$
		BEGIN
		
		IF (ExistsColumn('emailUrlsEjecutar','url')=0) THEN
        ALTER TABLE emailUrlsEjecutar ADD url varchar(1000) NOT NULL;
		END IF;
        
        IF (ExistsColumn('emailUrlsEjecutar','fhTratado')=0) THEN
        ALTER TABLE emailUrlsEjecutar ADD fhTratado char(8) NULL;
		END IF;
        
        IF (ExistsColumn('emailUrlsEjecutar','error')=0) THEN
        ALTER TABLE emailUrlsEjecutar ADD error varchar(1000) NULL;
		END IF;
        
		/*
        IF (ExistsColumn('emailUrlsEjecutar','fechaSistema')=0) THEN
        ALTER TABLE emailUrlsEjecutar ADD fechaSistema timestamp(3) NOT NULL;
		END IF;
        */
        IF (ExistsColumn('emailUrlsEjecutar','tk')=0) THEN
        ALTER TABLE emailUrlsEjecutar ADD tk varchar(500) NOT NULL;
		END IF;
        
        IF (ExistsColumn('emailUrlsEjecutar','codigoRespuesta')=0) THEN
        ALTER TABLE emailUrlsEjecutar ADD codigoRespuesta int NULL;
		END IF;
        
        IF (ExistsColumn('emailUrlsEjecutar','otrosparametros')=0) THEN
        ALTER TABLE emailUrlsEjecutar ADD otrosparametros varchar(1000) NULL;
		END IF;
        
		IF (ExistsColumn('emailUrlsEjecutar','fecha')=0) THEN
        ALTER TABLE emailUrlsEjecutar ADD fecha timestamp(3) NULL;
		END IF;
        
		IF (ExistsColumn('emailUrlsEjecutar','id_cliente')=0) THEN
        ALTER TABLE emailUrlsEjecutar ADD id_cliente int NULL;
		END IF;
		
		END
		$$;
        

        /****** Object:  Table emailParticipante    Script Date: 12/19/2017 11:41:21 ******/
		CREATE TABLE IF NOT EXISTS emailParticipante(
			id BIGSERIAL,
			email text NULL,
			alias text NULL,
			asiste varchar(50) NULL,
			emailTipoReunion int NULL,
			comentario text NULL
		); 
        
        DO language plpgsql $$
		BEGIN
		
		IF (ExistsColumn('emailParticipante','email')=0) THEN
        ALTER TABLE emailParticipante ADD email text NULL;
		END IF;
        
        IF (ExistsColumn('emailParticipante','alias')=0) THEN
        ALTER TABLE emailParticipante ADD alias text NULL;
		END IF;
        
        IF (ExistsColumn('emailParticipante','asiste')=0) THEN
        ALTER TABLE emailParticipante ADD asiste varchar(50) NULL;
		END IF;
        
        IF (ExistsColumn('emailParticipante','emailTipoReunion')=0) THEN
        ALTER TABLE emailParticipante ADD emailTipoReunion int NULL;
		END IF;
        
        IF (ExistsColumn('emailParticipante','comentario')=0) THEN
        ALTER TABLE emailParticipante ADD comentario text NULL;
		END IF;
        
		END
		$$;


       /****** Object:  Table emailCatTipoAdjunto    Script Date: 12/19/2017 11:41:21 ******/
		CREATE TABLE IF NOT EXISTS emailCatTipoAdjunto(
			id int NOT NULL,
			descripcion varchar(50) NULL,
		CONSTRAINT PK_emailCatTipoAdjunto PRIMARY KEY  
		(
			id 
		)
		); 
             
		DO language plpgsql $$
		BEGIN
		
		IF (ExistsColumn('emailCatTipoAdjunto','descripcion')=0) THEN
        ALTER TABLE emailCatTipoAdjunto ADD descripcion varchar(50) NULL;
		END IF;
		
		END
		$$;


       /****** Object:  Table emailAdjuntoSaliente    Script Date: 12/19/2017 11:41:21 ******/
        CREATE TABLE IF NOT EXISTS emailAdjuntoSaliente(
			id SERIAL,
			email int NOT NULL,
			tipoAdjunto int NOT NULL,
			txtsql text NULL,
			rutaLocal varchar(8000) NULL,
			borrado boolean NULL,
			fecha timestamp(3) NOT NULL,
			nombreAdjunto varchar(500) NULL,
			nombreAdjuntoDatos varchar(500) NULL,
			inline smallint NULL,
		 CONSTRAINT PK_emailAdjuntoSaliente PRIMARY KEY  
		(
			id 
		)
		); 
        
		DO language plpgsql $$
		BEGIN
		
		IF (ExistsColumn('emailAdjuntoSaliente','email')=0) THEN
        ALTER TABLE emailAdjuntoSaliente ADD email int NOT NULL;
		END IF;
        
        IF (ExistsColumn('emailAdjuntoSaliente','tipoAdjunto')=0) THEN
        ALTER TABLE emailAdjuntoSaliente ADD tipoAdjunto int NOT NULL;
		END IF;
        
        IF (ExistsColumn('emailAdjuntoSaliente','txtsql')=0) THEN
        ALTER TABLE emailAdjuntoSaliente ADD txtsql text NULL;
		END IF;
        
        IF (ExistsColumn('emailAdjuntoSaliente','rutaLocal')=0) THEN
        ALTER TABLE emailAdjuntoSaliente ADD rutaLocal varchar(8000) NULL;
		END IF;
        
        IF (ExistsColumn('emailAdjuntoSaliente','borrado')=0) THEN
        ALTER TABLE emailAdjuntoSaliente ADD borrado boolean NULL;
		END IF;
        
        IF (ExistsColumn('emailAdjuntoSaliente','fecha')=0) THEN
        ALTER TABLE emailAdjuntoSaliente ADD fecha timestamp(3) NOT NULL;
		END IF;
        
        IF (ExistsColumn('emailAdjuntoSaliente','nombreAdjunto')=0) THEN
        ALTER TABLE emailAdjuntoSaliente ADD nombreAdjunto varchar(500) NULL;
		END IF;
        
        IF (ExistsColumn('emailAdjuntoSaliente','inline')=0) THEN
        ALTER TABLE emailAdjuntoSaliente ADD inline smallint NULL;
		END IF;
        
        IF (ExistsColumn('emailAdjuntoSaliente','nombreAdjuntoDatos')=0) THEN
        ALTER TABLE emailAdjuntoSaliente ADD nombreAdjuntoDatos varchar(500) NULL;
		END IF;
        
		END
		$$;

		/*
        IF (select COUNT(*) from sys.objects where type = 'D' AND name = 'DF_emailAdjuntoSaliente_tipoAdjunto') <= 0
        ALTER TABLE emailAdjuntoSaliente ADD  CONSTRAINT DF_emailAdjuntoSaliente_tipoAdjunto  DEFAULT ((1)) FOR tipoAdjunto
        */

		ALTER TABLE emailAdjuntoSaliente ALTER COLUMN fecha SET DEFAULT CURRENT_TIMESTAMP;        
		ALTER TABLE emailAdjuntoSaliente ALTER COLUMN inline SET DEFAULT 0;
		      		
		DO language plpgsql $$
		BEGIN
		
        IF (SELECT COUNT(*) FROM INFORMATION_SCHEMA.TABLE_CONSTRAINTS where constraint_name = LOWER('FK_emailAdjuntoSaliente_email') AND constraint_type = 'FOREIGN KEY') <= 0
        THEN
        ALTER TABLE emailAdjuntoSaliente ADD CONSTRAINT FK_emailAdjuntoSaliente_email FOREIGN KEY(email) REFERENCES email (id);            
        END IF;
     
        IF (SELECT COUNT(*) FROM INFORMATION_SCHEMA.TABLE_CONSTRAINTS where constraint_name = LOWER('FK_emailAdjuntoSaliente_emailCatTipoAdjunto') AND constraint_type = 'FOREIGN KEY') <= 0
        THEN
        ALTER TABLE emailAdjuntoSaliente ADD CONSTRAINT FK_emailAdjuntoSaliente_emailCatTipoAdjunto FOREIGN KEY (tipoAdjunto) REFERENCES emailCatTipoAdjunto (id);           
        END IF;
		
		END
		$$; 
		

        /****** Object:  Table emailAdjuntoEntrada    Script Date: 12/19/2017 11:41:21 ******/
        CREATE TABLE IF NOT EXISTS emailAdjuntoEntrada(
			id SERIAL,
			email int NOT NULL,
			nombre varchar(255) NULL,
			fecha timestamp(3) NOT NULL,
			datos bytea NULL,
			inline boolean NULL,
		 CONSTRAINT PK_emailAdjuntoEntrada PRIMARY KEY  
		(
			id 
		)
		); 
        
        DO language plpgsql $$
		BEGIN
		
		IF (ExistsColumn('emailAdjuntoEntrada','email')=0) THEN
        ALTER TABLE emailAdjuntoEntrada ADD email int NOT NULL;
		END IF;
        
        IF (ExistsColumn('emailAdjuntoEntrada','nombre')=0) THEN
        ALTER TABLE emailAdjuntoEntrada ADD nombre varchar(255) NULL;
		END IF;
        
        IF (ExistsColumn('emailAdjuntoEntrada','fecha')=0) THEN
        ALTER TABLE emailAdjuntoEntrada ADD fecha timestamp(3) NOT NULL;
		END IF;
        
        IF (ExistsColumn('emailAdjuntoEntrada','datos')=0) THEN
        ALTER TABLE emailAdjuntoEntrada ADD datos bytea NULL;
		END IF;
        
        IF (ExistsColumn('emailAdjuntoEntrada','inline')=0) THEN
        ALTER TABLE emailAdjuntoEntrada ADD inline boolean NULL;
		END IF;
		
		END
		$$;
        
		ALTER TABLE emailAdjuntoEntrada ALTER COLUMN fecha SET DEFAULT CURRENT_TIMESTAMP;       
		
		DO language plpgsql $$
		BEGIN
		
        IF (SELECT COUNT(*) FROM INFORMATION_SCHEMA.TABLE_CONSTRAINTS where constraint_name = LOWER('FK_emailAdjuntoEntrada_email') AND constraint_type = 'FOREIGN KEY') <= 0
        THEN
        ALTER TABLE emailAdjuntoEntrada ADD CONSTRAINT FK_emailAdjuntoEntrada_email FOREIGN KEY(email) REFERENCES email (id);            
        END IF;

		END
		$$; 


       /****** Object:  Table emailTipoReunion    Script Date: 12/19/2017 11:41:21 ******/
		CREATE TABLE IF NOT EXISTS emailTipoReunion(
			id SERIAL,
			id_reunion_plan int NULL,
			ubicacion varchar(255) NULL,
			fecha_inicio timestamp(3) NULL,
			fecha_fin timestamp(3) NULL,
			organizador varchar(255) NULL,
			tiempoPreavisoReunion varchar(255) NULL,
			responderReunion boolean NULL,
			secuencia int NULL,
			contenido varchar(5000) NULL,
			accion varchar(100) NULL,
			estado int NULL,
			idPlan int NULL,
			idCalEvento text NULL,
			id_externo varchar(1000) NULL,
			titulo varchar(500) NULL,
			baja timestamp(3) NULL,
			fecha timestamp(3) NULL,
			creador varchar(500) NULL,
			fechaActualizacion timestamp(3) NULL,
		PRIMARY KEY  
		(
			id 
		)
		); 
                
        DO language plpgsql $$
		BEGIN
		
		IF (ExistsColumn('emailTipoReunion','id_reunion_plan')=0) THEN
        ALTER TABLE emailTipoReunion ADD id_reunion_plan int NULL;
		END IF;
        
        IF (ExistsColumn('emailTipoReunion','ubicacion')=0) THEN
        ALTER TABLE emailTipoReunion ADD ubicacion varchar(255) NULL;
		END IF;
        
        IF (ExistsColumn('emailTipoReunion','fecha_inicio')=0) THEN
        ALTER TABLE emailTipoReunion ADD fecha_inicio timestamp(3) NULL;
		END IF;
        
        IF (ExistsColumn('emailTipoReunion','fecha_fin')=0) THEN
        ALTER TABLE emailTipoReunion ADD fecha_fin timestamp(3) NULL;
		END IF;
        
        IF (ExistsColumn('emailTipoReunion','organizador')=0) THEN
        ALTER TABLE emailTipoReunion ADD organizador varchar(255) NULL;
		END IF;
        
        IF (ExistsColumn('emailTipoReunion','tiempoPreavisoReunion')=0) THEN
        ALTER TABLE emailTipoReunion ADD tiempoPreavisoReunion varchar(255) NULL;
		END IF;
        
        IF (ExistsColumn('emailTipoReunion','responderReunion')=0) THEN
        ALTER TABLE emailTipoReunion ADD responderReunion boolean NULL;
		END IF;
        
        IF (ExistsColumn('emailTipoReunion','secuencia')=0) THEN
        ALTER TABLE emailTipoReunion ADD secuencia int NULL;
		END IF;
        
        IF (ExistsColumn('emailTipoReunion','contenido')=0) THEN
        ALTER TABLE emailTipoReunion ADD contenido varchar(5000) NULL;
		END IF;
        
		IF (ExistsColumn('emailTipoReunion','accion')=0) THEN
        ALTER TABLE emailTipoReunion ADD accion varchar(100) NULL;
		END IF;
        
        IF (ExistsColumn('emailTipoReunion','estado')=0) THEN
        ALTER TABLE emailTipoReunion ADD estado int NULL;
		END IF;
        
        IF (ExistsColumn('emailTipoReunion','idPlan')=0) THEN
        ALTER TABLE emailTipoReunion ADD idPlan int NULL;
		END IF;
        
        IF (ExistsColumn('emailTipoReunion','idCalEvento')=0) THEN
        ALTER TABLE emailTipoReunion ADD idCalEvento text NULL;
		END IF;
        
        IF (ExistsColumn('emailTipoReunion','id_externo')=0) THEN
        ALTER TABLE emailTipoReunion ADD id_externo varchar(1000) NULL;
		END IF;
        
        IF (ExistsColumn('emailTipoReunion','titulo')=0) THEN
        ALTER TABLE emailTipoReunion ADD titulo varchar(500) NULL;
		END IF;
        
        IF (ExistsColumn('emailTipoReunion','baja')=0) THEN
        ALTER TABLE emailTipoReunion ADD baja timestamp(3) NULL;
		END IF;
        
        IF (ExistsColumn('emailTipoReunion','fecha')=0) THEN
        ALTER TABLE emailTipoReunion ADD fecha timestamp(3) NULL;
		END IF;
        
        IF (ExistsColumn('emailTipoReunion','creador')=0) THEN
        ALTER TABLE emailTipoReunion ADD creador varchar(500) NULL;
		END IF;
        
        IF (ExistsColumn('emailTipoReunion','fechaActualizacion')=0) THEN
        ALTER TABLE emailTipoReunion ADD fechaActualizacion timestamp(3) NULL;
		END IF;
        
		/*
        IF (ExistsColumn('emailTipoReunion','id_externo_elemento')=0) THEN
        ALTER TABLE emailTipoReunion ADD id_externo_elemento varchar(1000) NULL;
		END IF;
        
        IF (ExistsColumn('emailTipoReunion','textoError')=0) THEN
        ALTER TABLE emailTipoReunion ADD textoError text NULL;
		END IF;
        */

		END
		$$;
		
		/*
        IF (select COUNT(*) from sys.objects where type = 'D' AND name = 'DF_emailTipoReunion_responderReunion') <= 0
        ALTER TABLE emailTipoReunion ADD  CONSTRAINT DF_emailTipoReunion_responderReunion  DEFAULT ((0)) FOR responderReunion
        */
		
		

         /****** Object:  Table emailEvento    Script Date: 12/19/2017 11:41:21 ******/
        CREATE TABLE IF NOT EXISTS emailEvento(
			id int NOT NULL,
			descripcion nchar(10) NULL,
			txtsql text NULL,
			fecha timestamp(3) NOT NULL,
			id_cliente int NULL,
		 CONSTRAINT PK_emailEvento PRIMARY KEY  
		(
			id 
		)
		); 
        
		DO language plpgsql $$
		BEGIN
		
        IF (ExistsColumn('emailEvento','descripcion')=0) THEN
        ALTER TABLE emailEvento ADD descripcion nchar(10) NULL;
		END IF;
        
        IF (ExistsColumn('emailEvento','txtsql')=0) THEN
        ALTER TABLE emailEvento ADD txtsql text NULL;
		END IF;
        
        IF (ExistsColumn('emailEvento','fecha')=0) THEN
        ALTER TABLE emailEvento ADD fecha timestamp(3) NOT NULL;
		END IF;
        
		IF (ExistsColumn('emailEvento','id_cliente')=0) THEN
        ALTER TABLE emailEvento ADD id_cliente int NULL;
		END IF;
        
		END
		$$;

		ALTER TABLE emailEvento ALTER COLUMN fecha SET DEFAULT CURRENT_TIMESTAMP;
        

		
        /****** Object:  Table emailEstadoEventoCalendario    Script Date: 12/19/2017 11:41:21 ******/
		/*
        CREATE TABLE IF NOT EXISTS emailEstadoEventoCalendario(
	        id int NOT NULL,
	        descripcion varchar(50) NOT NULL
        ) 
        */
        
		

        /****** Object:  Table emailServerCluster    Script Date: 12/19/2017 11:41:21 ******/
        CREATE TABLE IF NOT EXISTS emailServerCluster(
			id SERIAL,
			email int NOT NULL,
			emailConfigCluster varchar(50) NOT NULL,
			fecha timestamp(3) NOT NULL
		); 
                    
		DO language plpgsql $$
		BEGIN
		
		IF (ExistsColumn('emailServerCluster','email')=0) THEN
        ALTER TABLE emailServerCluster ADD email int NOT NULL;
		END IF;
        
        IF (ExistsColumn('emailServerCluster','emailConfigCluster')=0) THEN
        ALTER TABLE emailServerCluster ADD emailConfigCluster varchar(50) NOT NULL;
		END IF;
        
        IF (ExistsColumn('emailServerCluster','fecha')=0) THEN
        ALTER TABLE emailServerCluster ADD fecha timestamp(3) NOT NULL;
		END IF;
        
		END
		$$;

		ALTER TABLE emailServerCluster ALTER COLUMN fecha SET DEFAULT CURRENT_TIMESTAMP;          


		
        /****** Object:  Table emailNotificacionesPush    Script Date: 12/19/2017 11:41:21 ******/
        CREATE TABLE IF NOT EXISTS emailNotificacionesPush(
			id BIGSERIAL,
			tokenDevice varchar(100) NOT NULL,
			mensaje varchar(500) NOT NULL,
			numero int NULL,
			fecha int NOT NULL,
			fhfin char(12) NULL,
			conError boolean NULL,
			servicio int NOT NULL,
			fhplanificacion char(12) NULL,
			id_cliente int NULL,
		 CONSTRAINT PK_emailNotificacionPush PRIMARY KEY  
		(
			id 
		)
		); 
        
        DO language plpgsql $$
		BEGIN
		
        IF (ExistsColumn('emailNotificacionesPush','tokenDevice')=0) THEN
        ALTER TABLE emailNotificacionesPush ADD tokenDevice varchar(100) NOT NULL;
		END IF;
        
        IF (ExistsColumn('emailNotificacionesPush','mensaje')=0) THEN
        ALTER TABLE emailNotificacionesPush ADD mensaje varchar(500) NOT NULL;
		END IF;
        
        IF (ExistsColumn('emailNotificacionesPush','numero')=0) THEN
        ALTER TABLE emailNotificacionesPush ADD numero int NULL;
		END IF;
        
        IF (ExistsColumn('emailNotificacionesPush','fecha')=0) THEN
        ALTER TABLE emailNotificacionesPush ADD fecha int NOT NULL;
		END IF;
        
        IF (ExistsColumn('emailNotificacionesPush','fhfin')=0) THEN
        ALTER TABLE emailNotificacionesPush ADD fhfin char(12) NULL;
		END IF;
        
        IF (ExistsColumn('emailNotificacionesPush','conError')=0) THEN
        ALTER TABLE emailNotificacionesPush ADD conError boolean NULL;
		END IF;
        
        IF (ExistsColumn('emailNotificacionesPush','servicio')=0) THEN
        ALTER TABLE emailNotificacionesPush ADD servicio int NOT NULL;
		END IF;
        
        IF (ExistsColumn('emailNotificacionesPush','fhplanificacion')=0) THEN
        ALTER TABLE emailNotificacionesPush ADD fhplanificacion char(12) NULL;
		END IF;
        
		IF (ExistsColumn('emailNotificacionesPush','id_cliente')=0) THEN
        ALTER TABLE emailNotificacionesPush ADD id_cliente int NULL;
		END IF;
        
		END
		$$;

		/*
        IF (select COUNT(*) from sys.objects where type = 'D' AND name = 'DF_emailNotificacionesPush_Mensaje') <= 0
        ALTER TABLE emailNotificacionesPush ADD  CONSTRAINT DF_emailNotificacionesPush_Mensaje  DEFAULT ('Tiene notificaciones nuevas') FOR mensaje
        */

		ALTER TABLE emailNotificacionesPush ALTER COLUMN numero SET DEFAULT 1;       
        
		/*
        IF (select COUNT(*) from sys.objects where type = 'D' AND name = 'DF_emailNotificacionesPush_servicio') <= 0
        ALTER TABLE emailNotificacionesPush ADD  CONSTRAINT DF_emailNotificacionesPush_servicio  DEFAULT ((1)) FOR servicio
        */


         /****** Object:  Table emailError    Script Date: 12/19/2017 11:41:21 ******/
        CREATE TABLE IF NOT EXISTS emailError(
			id SERIAL,
			fechaHora char(12) NULL,
			descripcion text NULL,
			fecha timestamp(3) NOT NULL,
		 CONSTRAINT PK_emailError PRIMARY KEY  
		(
			id 
		)
		); 
        
        DO language plpgsql $$
		BEGIN
		
        IF (ExistsColumn('emailError','fechaHora')=0) THEN
        ALTER TABLE emailError ADD fechaHora char(12) NULL;
		END IF;
        
        IF (ExistsColumn('emailError','descripcion')=0) THEN
        ALTER TABLE emailError ADD descripcion text NULL;
		END IF;
        
        IF (ExistsColumn('emailError','fecha')=0) THEN
        ALTER TABLE emailError ADD fecha timestamp(3) NOT NULL;
		END IF;
        
		END
		$$;

		ALTER TABLE emailError ALTER COLUMN fecha SET DEFAULT CURRENT_TIMESTAMP;          		
		
        /*
        IF (select COUNT(*) from sys.objects where type = 'D' AND name = 'DF__emailErro__envia__39794BAC') <= 0
        ALTER TABLE emailError ADD  CONSTRAINT DF__emailErro__envia__39794BAC  DEFAULT ((0)) FOR enviado
        */


        /****** Object:  Table emailConfigCluster    Script Date: 12/19/2017 11:41:21 ******/
		CREATE TABLE IF NOT EXISTS emailConfigCluster(
			id SERIAL,
			nombre_maquina varchar(50) NOT NULL,
			ip varchar(15) NULL,
			activo boolean NULL,
			fecha_activo timestamp(3) NULL,
			fecha_control_actividad timestamp(3) NULL,
			id_cliente int NULL
		); 
        
        DO language plpgsql $$
		BEGIN
		
        IF (ExistsColumn('emailConfigCluster','nombre_maquina')=0) THEN
        ALTER TABLE emailConfigCluster ADD nombre_maquina varchar(50) NOT NULL;
		END IF;
        
        IF (ExistsColumn('emailConfigCluster','ip')=0) THEN
        ALTER TABLE emailConfigCluster ADD ip varchar(15) NULL;
		END IF;
        
        IF (ExistsColumn('emailConfigCluster','activo')=0) THEN
        ALTER TABLE emailConfigCluster ADD activo boolean NULL;
		END IF;
        
        IF (ExistsColumn('emailConfigCluster','fecha_activo')=0) THEN
        ALTER TABLE emailConfigCluster ADD fecha_activo timestamp(3) NULL;
		END IF;
        
        IF (ExistsColumn('emailConfigCluster','fecha_control_actividad')=0) THEN
        ALTER TABLE emailConfigCluster ADD fecha_control_actividad timestamp(3) NULL;
		END IF;
               
		IF (ExistsColumn('emailConfigCluster','id_cliente')=0) THEN
        ALTER TABLE emailConfigCluster ADD id_cliente int NULL;
		END IF;
		
		END
		$$;
               

        /****** Object:  Table emailCalendario    Script Date: 12/19/2017 11:41:21 ******/
        CREATE TABLE IF NOT EXISTS emailCalendario(
			id BIGSERIAL,
			nombre text NOT NULL,
			email text NULL,
			idCalCompartido text NULL,
			sincronizar boolean NOT NULL,
			sincronizado boolean NOT NULL
		); 
        
        DO language plpgsql $$
		BEGIN
		
        IF (ExistsColumn('emailCalendario','nombre')=0) THEN
        ALTER TABLE emailCalendario ADD nombre text NOT NULL;
		END IF;
        
        IF (ExistsColumn('emailCalendario','email')=0) THEN
        ALTER TABLE emailCalendario ADD email text NULL;
		END IF;
        
        IF (ExistsColumn('emailCalendario','idCalCompartido')=0) THEN
        ALTER TABLE emailCalendario ADD idCalCompartido text NULL;
		END IF;
        
        IF (ExistsColumn('emailCalendario','sincronizar')=0) THEN
        ALTER TABLE emailCalendario ADD sincronizar boolean NOT NULL;
		END IF;
        
        IF (ExistsColumn('emailCalendario','sincronizado')=0) THEN
        ALTER TABLE emailCalendario ADD sincronizado boolean NOT NULL;
		END IF;
        
		END
		$$;

		ALTER TABLE emailCalendario ALTER COLUMN sincronizar SET DEFAULT '1';       
		ALTER TABLE emailCalendario ALTER COLUMN sincronizado SET DEFAULT '1';
        

        -- TABLAS MAESTRAS 
		DO language plpgsql $$
		BEGIN
	
		IF (SELECT COUNT(*) from emailCatTipoPersona where id=1) <= 0 THEN
		INSERT INTO emailCatTipoPersona(id,nombre,fecha,descripcion) 
		VALUES (1,'De', '2010-02-11 15:55:04.260', 'En el proceso de recepción: El remitente');   
		END IF;

        IF (SELECT COUNT(*) from emailCatTipoPersona where id=2) <= 0 THEN
		INSERT INTO emailCatTipoPersona(id,nombre,fecha,descripcion) 
		VALUES (2,'Para', '2010-02-11 15:55:04.260', 'En el proceso de envío/recepción: El para o destinatario');
		END IF;

        IF (SELECT COUNT(*) from emailCatTipoPersona where id=3) <= 0 THEN
		INSERT INTO emailCatTipoPersona(id,nombre,fecha,descripcion) 
		VALUES (3,'Copia', '2010-02-11 15:55:04.260', 'En el proceso de envío/recepción: El con copia');
		END IF;

        IF (SELECT COUNT(*) from emailCatTipoPersona where id=4) <= 0 THEN
		INSERT INTO emailCatTipoPersona(id,nombre,fecha,descripcion) 
		VALUES (4,'CopiaOculta', '2010-02-11 15:55:04.260', 'En el proceso de envío: El con copia oculta');        
		END IF;

        IF (SELECT COUNT(*) from emailCatTipoPersona where id=5) <= 0 THEN
		INSERT INTO emailCatTipoPersona(id,nombre,fecha,descripcion) 
		VALUES (5,'Remitente', '2010-02-11 15:55:04.260', 'En el proceso de envío: El que aparecerá como remitente');   
		END IF;

        IF (SELECT COUNT(*) from emailCatTipoAdjunto where id=1) <= 0 THEN      
		INSERT INTO emailCatTipoAdjunto (id,descripcion) VALUES (1,'SQL');
		END IF;

        IF (SELECT COUNT(*) from emailCatTipoAdjunto where id=2) <= 0 THEN
		INSERT INTO emailCatTipoAdjunto (id,descripcion) VALUES (2,'DISCO');
		END IF;

        IF (SELECT COUNT(*) from emailCatTipoAdjunto where id=3) <= 0 THEN
		INSERT INTO emailCatTipoAdjunto (id,descripcion) VALUES (3,'URL');
		END IF;

        IF (SELECT COUNT(*) from emailCatTipoAdjunto where id=4) <= 0 THEN
		INSERT INTO emailCatTipoAdjunto (id,descripcion) VALUES (4,'PLAN');
		END IF;
		
		END
		$$;         
"
	End Sub

End Class
