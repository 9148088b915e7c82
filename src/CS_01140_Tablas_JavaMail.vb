''' <summary>
''' Optional schema step for the mail service tables on SQL Server. All of its behaviour lives in
''' inherited fields set by the constructor. Its SQL text creates missing tables, columns, defaults,
''' keys, column descriptions and lookup rows, and leaves existing ones as they are.
''' </summary>
Public Class CS_01140_Tablas_JavaMail
    Inherits cScript


    ''' <summary>
    ''' Builds the step only by assigning inherited fields. Nothing here opens a connection or runs
    ''' SQL, so the text takes effect only when a caller executes scriptSQL. The SQL is ordered so
    ''' each referenced object exists before it is used. eMail, eMailCatTipoPersona and
    ''' eMailCatTipoAdjunto are created before the foreign keys of eMailPersona,
    ''' eMailAdjuntoSaliente and eMailAdjuntoEntrada that point at them. Column descriptions are
    ''' written only after every table exists, and the lookup rows come last. Moving a table block
    ''' below the tables that reference it would make those key statements fail on a fresh database.
    ''' </summary>
    Public Sub New(aFv As Long)
        ' Visual Basic requires the base constructor call to be the first statement, so every
        ' assignment below runs after cScript has set itself up and overwrites any value it gave
        ' those fields. aFv is passed on unchanged and read nowhere else in this class, so its
        ' meaning lives wholly in cScript. The guards make repeated runs harmless. For example, on
        ' a database where eMail exists but has no uid column, the CREATE TABLE is skipped and
        ' only the ALTER that adds uid executes.
        MyBase.New(aFv)
        ' Set to a constant, so every instance is marked optional whatever aFv holds. The script
        ' creates each of its own tables when absent rather than assuming another step made them.
        ' It does call dbo.ExistsColumn, which this text never creates, so that function must
        ' already exist in the database. Each column guard treats a result of 0 as missing.
        Opcional = True
        ' A fixed label held in the object; it is not part of the SQL. Column descriptions stored
        ' in the database behave differently from the other objects. Each extended-property block
        ' calls sp_addextendedproperty when the column has no MS_Description and
        ' sp_updateextendedproperty otherwise. So those texts are rewritten on every run, while
        ' existing tables, columns, defaults and keys are skipped.
        Descripcion = "Tablas para JavaMail"
        ' Repeats the class name without its CS_ prefix, in upper case. Lookup rows are checked
        ' one id at a time: eMailCatTipoPersona gets ids 1 to 5 and eMailCatTipoAdjunto gets ids 1
        ' to 4. Each row is inserted only when no row with that id exists, so an existing row with
        ' id 3 keeps its own text while a missing id 4 is added. Guards test names such as
        ' eMailCuentasCorreo and eMailEvento, but the CREATE statements spell them
        ' EMAilcuentascorREO and eMailEvento in other cases. These only match under a
        ' case-insensitive collation.
        Nombre = "01140_TABLAS_JAVAMAIL"
        ' Check packs the expected schema into one string. Entries are split by '|'. A T*name
        ' entry names a table, and a C*table*col,col,... entry lists that table's columns. There
        ' are 17 T* entries and 17 C* entries, giving 34 in all. The last entry has no trailing
        ' '|', so no empty entry follows it.
        Check = "T*eMail|T*eMailAdjuntoEntrada|T*eMailAdjuntoSaliente|T*eMailCalendario|" & _
                "T*eMailCatTipoAdjunto|T*eMailCatTipoPersona|T*eMailConfigCluster|" & _
                "T*EMAilcuentascorREO|T*eMailError|T*EMAILEVENTO|T*EmailNotificacionesPush|" & _
                "T*EMAilparametROS|T*eMailParticipante|T*eMailPersona|T*eMailServerCluster|" & _
                "T*eMailTipoReunion|T*eMailUrlsEjecutar|" & _
                "C*eMail*id,eMailCuentasCorreo,correoSaliente,asunto,mensaje,fhPlanificacion,fhFin,conError,fecha,HTML,eMailTipoReunion,uid,reintentos,mensajetxt,Fecha_Recepcion_Mail,Global_Mail_ID|" & _
                "C*eMailAdjuntoEntrada*id,eMail,Nombre,fecha,datos,inline|" & _
                "C*eMailAdjuntoSaliente*id,eMail,tipoAdjunto,txtsql,rutaLocal,borrado,fecha,nombreAdjunto,NombreadjuntoDatos,inline|" & _
                "C*eMailCalendario*id,Nombre,email,idCalCompartido,sincronizar,sincronizado|" & _
                "C*eMailCatTipoAdjunto*id,Descripcion|" & _
                "C*eMailCatTipoPersona*id,Nombre,fecha,Descripcion|" & _
                "C*eMailConfigCluster*id,nombre_maquina,ip,activo,fecha_activo,fecha_control_actividad,id_cliente|" & _
                "C*EMAilcuentascorREO*id,Nombre,salida,entrada,descargaAdjuntos,protocolo,ssl,tls,direccionServidor,puertoServidor,autenticacionServidor,usuario_cuenta_servidorCorreo,password_cuenta_servidorCorreo,fecha,idEmpresa,Grupo,Categorias,Subtipo,Categoria,Tipo,carpetas,Distribicionautomaticacorreo,cuentapadre,cuentaentrante,lastuid|" & _
                "C*eMailError*Id,fechaHora,Descripcion,fecha|" & _
                "C*EMAILEVENTO*id,Descripcion,txtsql,fecha,id_cliente|" & _
                "C*EmailNotificacionesPush*id,tokenDevice,mensaje,numero,fecha,fhFin,conError,servicio,fhPlanificacion,id_cliente|" & _
                "C*EMAilparametROS*clave,valor,Descripcion,id_cliente,id|" & _
                "C*eMailParticipante*id,eMail,alias,asiste,eMailTipoReunion,comentario|" & _
                "C*eMailPersona*Id,eMail,tipoPersona,Nombre,fecha,alias|" & _
                "C*eMailServerCluster*id,email,emailConfigCluster,fecha|" & _
                "C*eMailTipoReunion*id,id_reunion_plan,ubicacion,fecha_inicio,fecha_fin,organizador,tiempoPreavisoReunion,responderReunion,secuencia,contenido,accion,estado,idPlan,idCalEvento,id_externo,titulo,baja,fecha,creador,fechaActualizacion|" & _
                "C*eMailUrlsEjecutar*id,url,fhTratado,error,tk,codigoRespuesta,otrosparametros,fecha,id_cliente"


        ' GO is a client command, not T-SQL, so batch breaks here are written as [%GO%]. Whatever
        ' runs scriptSQL has to split the text on each marker before sending it to SQL Server.
        ' Left in place, a marker is read as a bare bracketed identifier and its batch does not
        ' run.
        scriptSQL = vbCrLf & _
"         /*TABLAS PARA JAVAMAIL*/" & vbCrLf & _
"        /****** Object:  Table [eMail]    Script Date: 12/19/2017 11:41:21 ******/" & vbCrLf & _
"        IF (SELECT COUNT(*) FROM sysobjects WHERE name='eMail') <= 0 " & vbCrLf & _
"	    CREATE TABLE [dbo].[eMail](" & vbCrLf & _
"		    [id] [int] IDENTITY(1,1) NOT NULL," & vbCrLf & _
"		    [eMailCuentasCorreo] [int] NULL," & vbCrLf & _
"		    [correoSaliente] [bit] NOT NULL," & vbCrLf & _
"		    [asunto] [varchar](2000) NULL," & vbCrLf & _
"		    [mensaje] [text] NULL," & vbCrLf & _
"		    [fhPlanificacion] [char](12) NULL," & vbCrLf & _
"		    [fhFin] [char](12) NULL," & vbCrLf & _
"		    [conError] [bit] NULL," & vbCrLf & _
"		    [fecha] [datetime] NOT NULL," & vbCrLf & _
"		    [html] [bit] NOT NULL," & vbCrLf & _
"		    [eMailTipoReunion] [int] NULL," & vbCrLf & _
"		    [uid] [varchar](255) NULL," & vbCrLf & _
"		    [reintentos] [int] NULL," & vbCrLf & _
"		    [mensajetxt] [varchar](8000) NULL," & vbCrLf & _
"		    [fecha_recepcion_mail] [varchar](200) NULL," & vbCrLf & _
"		    [global_mail_id] [varchar](8000) NULL," & vbCrLf & _
"	     CONSTRAINT [PK_eMail] PRIMARY KEY CLUSTERED " & vbCrLf & _
"	    (" & vbCrLf & _
"		    [id] ASC" & vbCrLf & _
"	    )WITH (PAD_INDEX = OFF, STATISTICS_NORECOMPUTE = ON, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS = ON, ALLOW_PAGE_LOCKS = ON, FILLFACTOR = 80) ON [PRIMARY]" & vbCrLf & _
"	    ) ON [PRIMARY] TEXTIMAGE_ON [PRIMARY]" & vbCrLf & _
"      " & vbCrLf & _
"        IF (dbo.ExistsColumn('eMail','eMailCuentasCorreo')=0)" & vbCrLf & _
"        ALTER TABLE [eMail] ADD [eMailCuentasCorreo] [int] NULL" & vbCrLf & _
"        [%GO%]" & vbCrLf & _
"		IF (dbo.ExistsColumn('eMail','correoSaliente')=0)" & vbCrLf & _
"        ALTER TABLE [eMail] ADD [correoSaliente] [bit] NOT NULL" & vbCrLf & _
"        [%GO%]" & vbCrLf & _
"		IF (dbo.ExistsColumn('eMail','asunto')=0)" & vbCrLf & _
"        ALTER TABLE [eMail] ADD [asunto] [varchar](2000) NULL" & vbCrLf & _
"        [%GO%]" & vbCrLf & _
"        IF (dbo.ExistsColumn('eMail','mensaje')=0)" & vbCrLf & _
"        ALTER TABLE [eMail] ADD [mensaje] [text] NULL" & vbCrLf & _
"        [%GO%]" & vbCrLf & _
"        IF (dbo.ExistsColumn('eMail','fhPlanificacion')=0)" & vbCrLf & _
"        ALTER TABLE [eMail] ADD [fhPlanificacion] [char](12) NULL" & vbCrLf & _
"        [%GO%]" & vbCrLf & _
"        IF (dbo.ExistsColumn('eMail','fhFin')=0)" & vbCrLf & _
"        ALTER TABLE [eMail] ADD  [fhFin] [char](12) NULL" & vbCrLf & _
"        [%GO%]" & vbCrLf & _
"        IF (dbo.ExistsColumn('eMail','conError')=0)" & vbCrLf & _
"        ALTER TABLE [eMail] ADD [conError] [bit] NULL" & vbCrLf & _
"        [%GO%]" & vbCrLf & _
"        IF (dbo.ExistsColumn('eMail','fecha')=0)" & vbCrLf & _
"        ALTER TABLE [eMail] ADD [fecha] [datetime] NOT NULL" & vbCrLf & _
"        [%GO%]" & vbCrLf & _
"        IF (dbo.ExistsColumn('eMail','html')=0)" & vbCrLf & _
"        ALTER TABLE [eMail] ADD [html] [bit] NOT NULL" & vbCrLf & _
"        [%GO%]" & vbCrLf & _
"        IF (dbo.ExistsColumn('eMail','eMailTipoReunion')=0)" & vbCrLf & _
"        ALTER TABLE [eMail] ADD [eMailTipoReunion] [int] NULL" & vbCrLf & _
"        [%GO%]" & vbCrLf & _
"        IF (dbo.ExistsColumn('eMail','uid')=0)" & vbCrLf & _
"        ALTER TABLE [eMail] ADD [uid] [varchar](255) NULL" & vbCrLf & _
"        [%GO%]" & vbCrLf & _
"        IF (dbo.ExistsColumn('eMail','reintentos')=0)" & vbCrLf & _
"        ALTER TABLE [eMail] ADD [reintentos] [int] NULL" & vbCrLf & _
"        [%GO%]" & vbCrLf & _
"        /*IF (dbo.ExistsColumn('eMail','accion')=0)" & vbCrLf & _
"        ALTER TABLE [eMail] ADD [accion] [varchar](50) NULL" & vbCrLf & _
"        */" & vbCrLf & _
"        IF (dbo.ExistsColumn('eMail','global_mail_id')=0)" & vbCrLf & _
"        ALTER TABLE [eMail] ADD [global_mail_id] [varchar](8000) NULL" & vbCrLf & _
"        [%GO%]" & vbCrLf & _
"        IF (dbo.ExistsColumn('eMail','mensajetxt')=0)" & vbCrLf & _
"        ALTER TABLE [eMail] ADD [mensajetxt] [varchar](8000) NULL" & vbCrLf & _
"        [%GO%]" & vbCrLf & _
"        /*IF (dbo.ExistsColumn('eMail','uid_')=0)" & vbCrLf & _
"        ALTER TABLE [eMail] ADD [uid_] [varchar](255) NULL" & vbCrLf & _
"        */" & vbCrLf & _
"        IF (dbo.ExistsColumn('eMail','fecha_recepcion_mail')=0)" & vbCrLf & _
"        ALTER TABLE [eMail] ADD [fecha_recepcion_mail] [varchar](200) NULL" & vbCrLf & _
"        [%GO%]" & vbCrLf & _
"" & vbCrLf & _
"		IF (select COUNT(*) from sys.objects where type = 'D' AND name = 'DF_eMail_fecha') <= 0" & vbCrLf & _
"        ALTER TABLE [dbo].[eMail] ADD  CONSTRAINT [DF_eMail_fecha]  DEFAULT (getdate()) FOR [fecha]										" & vbCrLf & _
"        [%GO%]" & vbCrLf & _
"        " & vbCrLf & _
"        IF (select COUNT(*) from sys.objects where type = 'D' AND name = 'DF_eMail_reintentos') <= 0" & vbCrLf & _
"        ALTER TABLE [dbo].[eMail] ADD  CONSTRAINT [DF_eMail_reintentos]  DEFAULT ((0)) FOR [reintentos]										" & vbCrLf & _
"        [%GO%]" & vbCrLf & _
"" & vbCrLf & _
"		/*" & vbCrLf & _
"        IF (select COUNT(*) from sys.objects where type = 'D' AND name = 'DF_eMail_ComunicadoInvox') <= 0" & vbCrLf & _
"        ALTER TABLE [dbo].[eMail] ADD  CONSTRAINT [DF_eMail_ComunicadoInvox]  DEFAULT ((0)) FOR [ComunicadoInvox]      " & vbCrLf & _
"" & vbCrLf & _
"        IF (select COUNT(*) from sys.objects where type = 'D' AND name = 'DF__eMail__acctokenr__768259EC') <= 0" & vbCrLf & _
"        ALTER TABLE [dbo].[eMail] ADD  CONSTRAINT [DF__eMail__acctokenr__768259EC]  DEFAULT ((0)) FOR [acctokenrealizado]" & vbCrLf & _
"       " & vbCrLf & _
"        IF (select COUNT(*) from sys.objects where type = 'f' AND name = 'FK_eMail_eMailCuentasCorreo') <= 0" & vbCrLf & _
"        ALTER TABLE [dbo].[eMail]  WITH CHECK ADD  CONSTRAINT [FK_eMail_eMailCuentasCorreo] FOREIGN KEY([eMailCuentasCorreo])" & vbCrLf & _
"        REFERENCES [dbo].[EMAilcuentascorREO] ([id])" & vbCrLf & _
"               " & vbCrLf & _
"        IF (select COUNT(*) from sys.objects where type = 'F' AND name = 'FK_eMail_eMailTipoReunion') <= 0" & vbCrLf & _
"        ALTER TABLE [dbo].[eMail]  WITH CHECK ADD  CONSTRAINT [FK_eMail_eMailTipoReunion] FOREIGN KEY([eMailTipoReunion])" & vbCrLf & _
"        REFERENCES [dbo].[eMailTipoReunion] ([id])" & vbCrLf & _
"        */         " & vbCrLf & _
"" & vbCrLf & _
"        " & vbCrLf & _
"        /****** Object:  Table [eMailCuentasCorreo]    Script Date: 12/19/2017 11:41:21 ******/        " & vbCrLf & _
"        IF (SELECT COUNT(*) FROM sysobjects WHERE name='eMailCuentasCorreo') <= 0 " & vbCrLf & _
"        CREATE TABLE [dbo].[EMAilcuentascorREO](" & vbCrLf & _
"			[id] [int] IDENTITY(1,1) NOT NULL," & vbCrLf & _
"			[nombre] [varchar](255) NOT NULL," & vbCrLf & _
"			[salida] [bit] NULL," & vbCrLf & _
"			[entrada] [bit] NULL," & vbCrLf & _
"			[descargaAdjuntos] [bit] NULL," & vbCrLf & _
"			[protocolo] [varchar](50) NOT NULL," & vbCrLf & _
"			[ssl] [bit] NULL," & vbCrLf & _
"			[tls] [bit] NULL," & vbCrLf & _
"			[direccionServidor] [varchar](1000) NOT NULL," & vbCrLf & _
"			[puertoServidor] [nchar](10) NULL," & vbCrLf & _
"			[autenticacionServidor] [bit] NULL," & vbCrLf & _
"			[usuario_cuenta_servidorCorreo] [varchar](255) NULL," & vbCrLf & _
"			[password_cuenta_servidorCorreo] [varchar](255) NULL," & vbCrLf & _
"			[fecha] [datetime] NOT NULL," & vbCrLf & _
"			[idEmpresa] [int] NULL," & vbCrLf & _
"			[Grupo] [int] NULL," & vbCrLf & _
"			[Categorias] [varchar](255) NULL," & vbCrLf & _
"			[Subtipo] [int] NULL," & vbCrLf & _
"			[Categoria] [int] NULL," & vbCrLf & _
"			[Tipo] [int] NULL," & vbCrLf & _
"			[carpetas] [varchar](255) NULL," & vbCrLf & _
"			[Distribicionautomaticacorreo] [smallint] NULL," & vbCrLf & _
"			[cuentapadre] [int] NULL," & vbCrLf & _
"			[cuentaentrante] [int] NULL," & vbCrLf & _
"			[lastuid] [varchar](255) NULL," & vbCrLf & _
"		 CONSTRAINT [PK__EmailCuentasCorreo] PRIMARY KEY CLUSTERED " & vbCrLf & _
"		(" & vbCrLf & _
"			[id] ASC" & vbCrLf & _
"		)WITH (PAD_INDEX = OFF, STATISTICS_NORECOMPUTE = ON, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS = ON, ALLOW_PAGE_LOCKS = ON, FILLFACTOR = 80) ON [PRIMARY]" & vbCrLf & _
"		) ON [PRIMARY]" & vbCrLf & _
"        [%GO%]" & vbCrLf & _
"        " & vbCrLf & _
"		IF (dbo.ExistsColumn('eMailCuentasCorreo','nombre')=0)" & vbCrLf & _
"        ALTER TABLE [eMailCuentasCorreo] ADD [nombre] [varchar](255) NOT NULL" & vbCrLf & _
"        [%GO%]" & vbCrLf & _
"		IF (dbo.ExistsColumn('eMailCuentasCorreo','salida')=0)" & vbCrLf & _
"        ALTER TABLE [eMailCuentasCorreo] ADD [salida] [bit] NULL" & vbCrLf & _
"        [%GO%]" & vbCrLf & _
"		IF (dbo.ExistsColumn('eMailCuentasCorreo','entrada')=0)" & vbCrLf & _
"        ALTER TABLE [eMailCuentasCorreo] ADD [entrada] [bit] NULL" & vbCrLf & _
"        [%GO%]       " & vbCrLf & _
"        IF (dbo.ExistsColumn('eMailCuentasCorreo','descargaAdjuntos')=0)" & vbCrLf & _
"        ALTER TABLE [eMailCuentasCorreo] ADD [descargaAdjuntos] [bit] NULL" & vbCrLf & _
"        [%GO%]" & vbCrLf & _
"        IF (dbo.ExistsColumn('eMailCuentasCorreo','protocolo')=0)" & vbCrLf & _
"        ALTER TABLE [eMailCuentasCorreo] ADD [protocolo] [varchar](50) NOT NULL" & vbCrLf & _
"        [%GO%]" & vbCrLf & _
"        IF (dbo.ExistsColumn('eMailCuentasCorreo','ssl')=0)" & vbCrLf & _
"        ALTER TABLE [eMailCuentasCorreo] ADD [ssl] [bit] NULL" & vbCrLf & _
"        [%GO%]" & vbCrLf & _
"        IF (dbo.ExistsColumn('eMailCuentasCorreo','tls')=0)" & vbCrLf & _
"        ALTER TABLE [eMailCuentasCorreo] ADD [tls] [bit] NULL" & vbCrLf & _
"        [%GO%]" & vbCrLf & _
"        IF (dbo.ExistsColumn('eMailCuentasCorreo','direccionServidor')=0)" & vbCrLf & _
"        ALTER TABLE [eMailCuentasCorreo] ADD [direccionServidor] [varchar](1000) NOT NULL" & vbCrLf & _
"        [%GO%]" & vbCrLf & _
"        IF (dbo.ExistsColumn('eMailCuentasCorreo','puertoServidor')=0)" & vbCrLf & _
"        ALTER TABLE [eMailCuentasCorreo] ADD [puertoServidor] [nchar](10) NULL" & vbCrLf & _
"        [%GO%]" & vbCrLf & _
"        IF (dbo.ExistsColumn('eMailCuentasCorreo','autenticacionServidor')=0)" & vbCrLf & _
"        ALTER TABLE [eMailCuentasCorreo] ADD [autenticacionServidor] [bit] NULL" & vbCrLf & _
"        [%GO%]" & vbCrLf & _
"        IF (dbo.ExistsColumn('eMailCuentasCorreo','usuario_cuenta_servidorCorreo')=0)" & vbCrLf & _
"        ALTER TABLE [eMailCuentasCorreo] ADD [usuario_cuenta_servidorCorreo] [varchar](255) NULL" & vbCrLf & _
"        [%GO%]" & vbCrLf & _
"        IF (dbo.ExistsColumn('eMailCuentasCorreo','password_cuenta_servidorCorreo')=0)" & vbCrLf & _
"        ALTER TABLE [eMailCuentasCorreo] ADD [password_cuenta_servidorCorreo] [varchar](255) NULL" & vbCrLf & _
"        [%GO%]" & vbCrLf & _
"        IF (dbo.ExistsColumn('eMailCuentasCorreo','fecha')=0)" & vbCrLf & _
"        ALTER TABLE [eMailCuentasCorreo] ADD [fecha] [datetime] NOT NULL" & vbCrLf & _
"        [%GO%]" & vbCrLf & _
"		IF (dbo.ExistsColumn('eMailCuentasCorreo','idEmpresa')=0)" & vbCrLf & _
"        ALTER TABLE [eMailCuentasCorreo] ADD [idEmpresa] [int] NULL" & vbCrLf & _
"        [%GO%]" & vbCrLf & _
"		IF (dbo.ExistsColumn('eMailCuentasCorreo','Grupo')=0)" & vbCrLf & _
"        ALTER TABLE [eMailCuentasCorreo] ADD [Grupo] [int] NULL" & vbCrLf & _
"        [%GO%]" & vbCrLf & _
"		IF (dbo.ExistsColumn('eMailCuentasCorreo','Categorias')=0)" & vbCrLf & _
"        ALTER TABLE [eMailCuentasCorreo] ADD [Categorias] [varchar](255) NULL" & vbCrLf & _
"        [%GO%]" & vbCrLf & _
"		IF (dbo.ExistsColumn('eMailCuentasCorreo','Subtipo')=0)" & vbCrLf & _
"        ALTER TABLE [eMailCuentasCorreo] ADD [Subtipo] [int] NULL" & vbCrLf & _
"        [%GO%]" & vbCrLf & _
"		IF (dbo.ExistsColumn('eMailCuentasCorreo','Categoria')=0)" & vbCrLf & _
"        ALTER TABLE [eMailCuentasCorreo] ADD [Categoria] [int] NULL" & vbCrLf & _
"        [%GO%]" & vbCrLf & _
"		IF (dbo.ExistsColumn('eMailCuentasCorreo','Tipo')=0)" & vbCrLf & _
"        ALTER TABLE [eMailCuentasCorreo] ADD [Tipo] [int] NULL" & vbCrLf & _
"        [%GO%]" & vbCrLf & _
"        IF (dbo.ExistsColumn('eMailCuentasCorreo','carpetas')=0)" & vbCrLf & _
"        ALTER TABLE [eMailCuentasCorreo] ADD [carpetas] [varchar](255) NULL" & vbCrLf & _
"        [%GO%]" & vbCrLf & _
"        IF (dbo.ExistsColumn('eMailCuentasCorreo','lastuid')=0)" & vbCrLf & _
"        ALTER TABLE [eMailCuentasCorreo] ADD [lastuid] [varchar](255) NULL" & vbCrLf & _
"        [%GO%]" & vbCrLf & _
"		IF (dbo.ExistsColumn('eMailCuentasCorreo','Distribicionautomaticacorreo')=0)" & vbCrLf & _
"        ALTER TABLE [eMailCuentasCorreo] ADD [Distribicionautomaticacorreo] [smallint] NULL" & vbCrLf & _
"        [%GO%]" & vbCrLf & _
"		IF (dbo.ExistsColumn('eMailCuentasCorreo','cuentapadre')=0)" & vbCrLf & _
"        ALTER TABLE [eMailCuentasCorreo] ADD [cuentapadre] [int] NULL" & vbCrLf & _
"        [%GO%]" & vbCrLf & _
"		IF (dbo.ExistsColumn('eMailCuentasCorreo','cuentaentrante')=0)" & vbCrLf & _
"        ALTER TABLE [eMailCuentasCorreo] ADD [cuentaentrante] [int] NULL" & vbCrLf & _
"        [%GO%]" & vbCrLf & _
"" & vbCrLf & _
"		IF (select COUNT(*) from sys.objects where type = 'D' AND name = 'DF_eMailCuentasCorreo_fecha') <= 0" & vbCrLf & _
"        ALTER TABLE [dbo].[eMailCuentasCorreo] ADD CONSTRAINT [DF_eMailCuentasCorreo_fecha]  DEFAULT (getdate()) FOR [fecha]										" & vbCrLf & _
"        [%GO%]" & vbCrLf & _
"" & vbCrLf & _
"" & vbCrLf & _
"		/****** Object:  Table [eMailParametros]    Script Date: 12/19/2017 11:41:21 ******/" & vbCrLf & _
"        IF (SELECT COUNT(*) FROM sysobjects WHERE name='eMailParametros') <= 0 " & vbCrLf & _
"        CREATE TABLE [dbo].[eMailParametros](" & vbCrLf & _
"			[clave] [varchar](50) NULL," & vbCrLf & _
"			[valor] [varchar](max) NULL," & vbCrLf & _
"			[descripcion] [text] NULL," & vbCrLf & _
"			[id_cliente] [int] NULL," & vbCrLf & _
"			[id] [int] IDENTITY(1,1) NOT NULL," & vbCrLf & _
"		 CONSTRAINT [PK_eMailParametros] PRIMARY KEY CLUSTERED " & vbCrLf & _
"		(" & vbCrLf & _
"			[id] ASC" & vbCrLf & _
"		)WITH (PAD_INDEX = OFF, STATISTICS_NORECOMPUTE = ON, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS = ON, ALLOW_PAGE_LOCKS = ON, FILLFACTOR = 80) ON [PRIMARY]" & vbCrLf & _
"		) ON [PRIMARY] TEXTIMAGE_ON [PRIMARY]" & vbCrLf & _
"        [%GO%]" & vbCrLf & _
"        " & vbCrLf & _
"        IF (dbo.ExistsColumn('eMailParametros','clave')=0)" & vbCrLf & _
"        ALTER TABLE [eMailParametros] ADD [clave] [varchar](50) NULL" & vbCrLf & _
"        [%GO%]" & vbCrLf & _
"		IF (dbo.ExistsColumn('eMailParametros','valor')=0)" & vbCrLf & _
"        ALTER TABLE [eMailParametros] ADD [valor] [varchar](max) NULL" & vbCrLf & _
"        [%GO%]" & vbCrLf & _
"		IF (dbo.ExistsColumn('eMailParametros','descripcion')=0)" & vbCrLf & _
"        ALTER TABLE [eMailParametros] ADD [descripcion] [text] NULL" & vbCrLf & _
"        [%GO%]" & vbCrLf & _
"		IF (dbo.ExistsColumn('eMailParametros','id_cliente')=0)" & vbCrLf & _
"        ALTER TABLE [eMailParametros] ADD [id_cliente] [int] NULL" & vbCrLf & _
"        [%GO%]" & vbCrLf & _
"" & vbCrLf & _
"" & vbCrLf & _
"        /****** Object:  Table [eMailCatTipoPersona]    Script Date: 12/19/2017 11:41:21 ******/" & vbCrLf & _
"        IF (SELECT COUNT(*) FROM sysobjects WHERE name='eMailCatTipoPersona') <= 0 " & vbCrLf & _
"        CREATE TABLE [dbo].[eMailCatTipoPersona](" & vbCrLf & _
"			[id] [int] NOT NULL," & vbCrLf & _
"			[nombre] [varchar](255) NULL," & vbCrLf & _
"			[fecha] [datetime] NOT NULL," & vbCrLf & _
"			[descripcion] [text] NULL," & vbCrLf & _
"		 CONSTRAINT [PK_eMailCatTipoPersona] PRIMARY KEY CLUSTERED " & vbCrLf & _
"		(" & vbCrLf & _
"			[id] ASC" & vbCrLf & _
"		)WITH (PAD_INDEX = OFF, STATISTICS_NORECOMPUTE = ON, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS = ON, ALLOW_PAGE_LOCKS = ON, FILLFACTOR = 80) ON [PRIMARY]" & vbCrLf & _
"		) ON [PRIMARY] TEXTIMAGE_ON [PRIMARY]" & vbCrLf & _
"        [%GO%]" & vbCrLf & _
"        " & vbCrLf & _
"        IF (dbo.ExistsColumn('eMailCatTipoPersona','nombre')=0)" & vbCrLf & _
"        ALTER TABLE [eMailCatTipoPersona] ADD [nombre] [varchar](255) NULL" & vbCrLf & _
"        [%GO%]" & vbCrLf & _
"        IF (dbo.ExistsColumn('eMailCatTipoPersona','fecha')=0)" & vbCrLf & _
"        ALTER TABLE [eMailCatTipoPersona] ADD [fecha] [datetime] NOT NULL" & vbCrLf & _
"        [%GO%]" & vbCrLf & _
"        IF (dbo.ExistsColumn('eMailCatTipoPersona','descripcion')=0)" & vbCrLf & _
"        ALTER TABLE [eMailCatTipoPersona] ADD [descripcion] [text] NULL" & vbCrLf & _
"        [%GO%]" & vbCrLf & _
"" & vbCrLf & _
"		IF (select COUNT(*) from sys.objects where type = 'D' AND name = 'DF_eMailCatTipoPersona_fecha') <= 0" & vbCrLf & _
"        ALTER TABLE [dbo].[eMailCatTipoPersona] ADD  CONSTRAINT [DF_eMailCatTipoPersona_fecha]  DEFAULT (getdate()) FOR [fecha]" & vbCrLf & _
"        [%GO%]" & vbCrLf & _
"" & vbCrLf & _
"" & vbCrLf & _
"        /****** Object:  Table [eMailPersona]    Script Date: 12/19/2017 11:41:21 ******/" & vbCrLf & _
"        IF (SELECT COUNT(*) FROM sysobjects WHERE name='eMailPersona') <= 0 " & vbCrLf & _
"        CREATE TABLE [dbo].[eMailPersona](" & vbCrLf & _
"			[id] [int] IDENTITY(1,1) NOT NULL," & vbCrLf & _
"			[eMail] [int] NOT NULL," & vbCrLf & _
"			[tipoPersona] [int] NULL," & vbCrLf & _
"			[nombre] [varchar](255) NOT NULL," & vbCrLf & _
"			[fecha] [datetime] NOT NULL," & vbCrLf & _
"			[alias] [varchar](255) NULL," & vbCrLf & _
"		 CONSTRAINT [PK_eMailPersona] PRIMARY KEY CLUSTERED " & vbCrLf & _
"		(" & vbCrLf & _
"			[id] ASC" & vbCrLf & _
"		)WITH (PAD_INDEX = OFF, STATISTICS_NORECOMPUTE = ON, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS = ON, ALLOW_PAGE_LOCKS = ON, FILLFACTOR = 80) ON [PRIMARY]" & vbCrLf & _
"		) ON [PRIMARY]" & vbCrLf & _
"        [%GO%]" & vbCrLf & _
"                      " & vbCrLf & _
"        IF (dbo.ExistsColumn('eMailPersona','eMail')=0)" & vbCrLf & _
"        ALTER TABLE [eMailPersona] ADD [eMail] [int] NOT NULL" & vbCrLf & _
"        [%GO%]" & vbCrLf & _
"        IF (dbo.ExistsColumn('eMailPersona','tipoPersona')=0)" & vbCrLf & _
"        ALTER TABLE [eMailPersona] ADD [tipoPersona] [int] NULL" & vbCrLf & _
"        [%GO%]" & vbCrLf & _
"        IF (dbo.ExistsColumn('eMailPersona','nombre')=0)" & vbCrLf & _
"        ALTER TABLE [eMailPersona] ADD [nombre] [varchar](255) NOT NULL" & vbCrLf & _
"        [%GO%]" & vbCrLf & _
"        IF (dbo.ExistsColumn('eMailPersona','fecha')=0)" & vbCrLf & _
"        ALTER TABLE [eMailPersona] ADD [fecha] [datetime] NOT NULL" & vbCrLf & _
"        [%GO%]" & vbCrLf & _
"        IF (dbo.ExistsColumn('eMailPersona','alias')=0)" & vbCrLf & _
"        ALTER TABLE [eMailPersona] ADD [alias] [varchar](255) NULL" & vbCrLf & _
"        [%GO%]" & vbCrLf & _
"" & vbCrLf & _
"		IF (select COUNT(*) from sys.objects where type = 'D' AND name = 'DF_eMailPersona_fecha') <= 0" & vbCrLf & _
"        ALTER TABLE [dbo].[eMailPersona] ADD  CONSTRAINT [DF_eMailPersona_fecha]  DEFAULT (getdate()) FOR [fecha]" & vbCrLf & _
"        [%GO%]" & vbCrLf & _
"		" & vbCrLf & _
"        IF (select COUNT(*) from sys.objects where type = 'F' AND name = 'FK_eMailPersona_eMail') <= 0" & vbCrLf & _
"        BEGIN" & vbCrLf & _
"        ALTER TABLE [dbo].[eMailPersona]  WITH CHECK ADD  CONSTRAINT [FK_eMailPersona_eMail] FOREIGN KEY([eMail])" & vbCrLf & _
"        REFERENCES [dbo].[eMail] ([id])  " & vbCrLf & _
"        ALTER TABLE [dbo].[eMailPersona] CHECK CONSTRAINT [FK_eMailPersona_eMail]     " & vbCrLf & _
"        END " & vbCrLf & _
"     " & vbCrLf & _
"        IF (select COUNT(*) from sys.objects where type = 'F' AND name = 'FK_eMailPersona_eMailCatTipoPersona') <= 0" & vbCrLf & _
"        BEGIN" & vbCrLf & _
"        ALTER TABLE [dbo].[eMailPersona]  WITH CHECK ADD  CONSTRAINT [FK_eMailPersona_eMailCatTipoPersona] FOREIGN KEY([tipoPersona])" & vbCrLf & _
"        REFERENCES [dbo].[eMailCatTipoPersona] ([id])    " & vbCrLf & _
"        ALTER TABLE [dbo].[eMailPersona] CHECK CONSTRAINT [FK_eMailPersona_eMailCatTipoPersona]    " & vbCrLf & _
"        END" & vbCrLf & _
"" & vbCrLf & _
"" & vbCrLf & _
"        /****** Object:  Table [eMailUrlsEjecutar]    Script Date: 12/19/2017 11:41:21 ******/" & vbCrLf & _
"        IF (SELECT COUNT(*) FROM sysobjects WHERE name='eMailUrlsEjecutar') <= 0 " & vbCrLf & _
"        CREATE TABLE [dbo].[eMailUrlsEjecutar](" & vbCrLf & _
"			[id] [int] IDENTITY(1,1) NOT NULL," & vbCrLf & _
"			[url] [varchar](1000) NOT NULL," & vbCrLf & _
"			[fhTratado] [char](8) NULL," & vbCrLf & _
"			[error] [varchar](1000) NULL," & vbCrLf & _
"			[tk] [varchar](500) NOT NULL," & vbCrLf & _
"			[codigoRespuesta] [int] NULL," & vbCrLf & _
"			[otrosparametros] [varchar](1000) NULL," & vbCrLf & _
"			[fecha] [datetime] NULL," & vbCrLf & _
"			[id_cliente] [int] NULL" & vbCrLf & _
"		) ON [PRIMARY]" & vbCrLf & _
"        [%GO%]" & vbCrLf & _
"        " & vbCrLf & _
"		IF (dbo.ExistsColumn('eMailUrlsEjecutar','url')=0)" & vbCrLf & _
"        ALTER TABLE [eMailUrlsEjecutar] ADD [url] [varchar](1000) NOT NULL" & vbCrLf & _
"        [%GO%]" & vbCrLf & _
"        IF (dbo.ExistsColumn('eMailUrlsEjecutar','fhTratado')=0)" & vbCrLf & _
"        ALTER TABLE [eMailUrlsEjecutar] ADD [fhTratado] [char](8) NULL" & vbCrLf & _
"        [%GO%]" & vbCrLf & _
"        IF (dbo.ExistsColumn('eMailUrlsEjecutar','error')=0)" & vbCrLf & _
"        ALTER TABLE [eMailUrlsEjecutar] ADD [error] [varchar](1000) NULL" & vbCrLf & _
"        [%GO%]" & vbCrLf & _
"		/*" & vbCrLf & _
"        IF (dbo.ExistsColumn('eMailUrlsEjecutar','fechaSistema')=0)" & vbCrLf & _
"        ALTER TABLE [eMailUrlsEjecutar] ADD [fechaSistema] [datetime] NOT NULL" & vbCrLf & _
"        */" & vbCrLf & _
"        IF (dbo.ExistsColumn('eMailUrlsEjecutar','tk')=0)" & vbCrLf & _
"        ALTER TABLE [eMailUrlsEjecutar] ADD [tk] [varchar](500) NOT NULL" & vbCrLf & _
"        [%GO%]" & vbCrLf & _
"        IF (dbo.ExistsColumn('eMailUrlsEjecutar','codigoRespuesta')=0)" & vbCrLf & _
"        ALTER TABLE [eMailUrlsEjecutar] ADD [codigoRespuesta] [int] NULL" & vbCrLf & _
"        [%GO%]" & vbCrLf & _
"        IF (dbo.ExistsColumn('eMailUrlsEjecutar','otrosparametros')=0)" & vbCrLf & _
"        ALTER TABLE [eMailUrlsEjecutar] ADD [otrosparametros] [varchar](1000) NULL" & vbCrLf & _
"        [%GO%]" & vbCrLf & _
"		IF (dbo.ExistsColumn('eMailUrlsEjecutar','fecha')=0)" & vbCrLf & _
"        ALTER TABLE [eMailUrlsEjecutar] ADD [fecha] [datetime] NULL" & vbCrLf & _
"        [%GO%]" & vbCrLf & _
"		IF (dbo.ExistsColumn('eMailUrlsEjecutar','id_cliente')=0)" & vbCrLf & _
"        ALTER TABLE [eMailUrlsEjecutar] ADD [id_cliente] [int] NULL" & vbCrLf & _
"        [%GO%]" & vbCrLf & _
"" & vbCrLf & _
"" & vbCrLf & _
"        /****** Object:  Table [eMailParticipante]    Script Date: 12/19/2017 11:41:21 ******/" & vbCrLf & _
"        IF (SELECT COUNT(*) FROM sysobjects WHERE name='eMailParticipante') <= 0 " & vbCrLf & _
"		CREATE TABLE [dbo].[eMailParticipante](" & vbCrLf & _
"			[id] [bigint] IDENTITY(1,1) NOT NULL," & vbCrLf & _
"			[eMail] [nvarchar](max) NULL," & vbCrLf & _
"			[alias] [nvarchar](max) NULL," & vbCrLf & _
"			[asiste] [nvarchar](50) NULL," & vbCrLf & _
"			[eMailTipoReunion] [int] NULL," & vbCrLf & _
"			[comentario] [varchar](max) NULL" & vbCrLf & _
"		) ON [PRIMARY] TEXTIMAGE_ON [PRIMARY]" & vbCrLf & _
"        [%GO%]" & vbCrLf & _
"        " & vbCrLf & _
"		IF (dbo.ExistsColumn('eMailParticipante','eMail')=0)" & vbCrLf & _
"        ALTER TABLE [eMailParticipante] ADD [eMail] [nvarchar](max) NULL" & vbCrLf & _
"        [%GO%]" & vbCrLf & _
"        IF (dbo.ExistsColumn('eMailParticipante','alias')=0)" & vbCrLf & _
"        ALTER TABLE [eMailParticipante] ADD [alias] [nvarchar](max) NULL" & vbCrLf & _
"        [%GO%]" & vbCrLf & _
"        IF (dbo.ExistsColumn('eMailParticipante','asiste')=0)" & vbCrLf & _
"        ALTER TABLE [eMailParticipante] ADD [asiste] [nvarchar](50) NULL" & vbCrLf & _
"        [%GO%]" & vbCrLf & _
"        IF (dbo.ExistsColumn('eMailParticipante','eMailTipoReunion')=0)" & vbCrLf & _
"        ALTER TABLE [eMailParticipante] ADD [eMailTipoReunion] [int] NULL" & vbCrLf & _
"        [%GO%]" & vbCrLf & _
"        IF (dbo.ExistsColumn('eMailParticipante','comentario')=0)" & vbCrLf & _
"        ALTER TABLE [eMailParticipante] ADD [comentario] [varchar](max) NULL" & vbCrLf & _
"        [%GO%]" & vbCrLf & _
"" & vbCrLf & _
"" & vbCrLf & _
"        /****** Object:  Table [eMailCatTipoAdjunto]    Script Date: 12/19/2017 11:41:21 ******/" & vbCrLf & _
"        IF (SELECT COUNT(*) FROM sysobjects WHERE name='eMailCatTipoAdjunto') <= 0 " & vbCrLf & _
"		CREATE TABLE [dbo].[eMailCatTipoAdjunto](" & vbCrLf & _
"			[id] [int] NOT NULL," & vbCrLf & _
"			[descripcion] [varchar](50) NULL," & vbCrLf & _
"		CONSTRAINT [PK_eMailCatTipoAdjunto] PRIMARY KEY CLUSTERED " & vbCrLf & _
"		(" & vbCrLf & _
"			[id] ASC" & vbCrLf & _
"		)WITH (PAD_INDEX = OFF, STATISTICS_NORECOMPUTE = ON, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS = ON, ALLOW_PAGE_LOCKS = ON, FILLFACTOR = 80) ON [PRIMARY]" & vbCrLf & _
"		) ON [PRIMARY]" & vbCrLf & _
"        [%GO%]     " & vbCrLf & _
"" & vbCrLf & _
"		IF (dbo.ExistsColumn('eMailCatTipoAdjunto','descripcion')=0)" & vbCrLf & _
"        ALTER TABLE [eMailCatTipoAdjunto] ADD [descripcion] [varchar](50) NULL" & vbCrLf & _
"        [%GO%] " & vbCrLf & _
"" & vbCrLf & _
"" & vbCrLf & _
"       /****** Object:  Table [eMailAdjuntoSaliente]    Script Date: 12/19/2017 11:41:21 ******/" & vbCrLf & _
"        IF (SELECT COUNT(*) FROM sysobjects WHERE name='eMailAdjuntoSaliente') <= 0 " & vbCrLf & _
"        CREATE TABLE [dbo].[eMailAdjuntoSaliente](" & vbCrLf & _
"			[id] [int] IDENTITY(1,1) NOT NULL," & vbCrLf & _
"			[eMail] [int] NOT NULL," & vbCrLf & _
"			[tipoAdjunto] [int] NOT NULL," & vbCrLf & _
"			[txtsql] [text] NULL," & vbCrLf & _
"			[rutaLocal] [varchar](8000) NULL," & vbCrLf & _
"			[borrado] [bit] NULL," & vbCrLf & _
"			[fecha] [datetime] NOT NULL," & vbCrLf & _
"			[nombreAdjunto] [varchar](500) NULL," & vbCrLf & _
"			[nombreAdjuntoDatos] [varchar](500) NULL," & vbCrLf & _
"			[inline] [smallint] NULL," & vbCrLf & _
"		 CONSTRAINT [PK_eMailAdjuntoSaliente] PRIMARY KEY CLUSTERED " & vbCrLf & _
"		(" & vbCrLf & _
"			[id] ASC" & vbCrLf & _
"		)WITH (PAD_INDEX = OFF, STATISTICS_NORECOMPUTE = ON, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS = ON, ALLOW_PAGE_LOCKS = ON, FILLFACTOR = 80) ON [PRIMARY]" & vbCrLf & _
"		) ON [PRIMARY] TEXTIMAGE_ON [PRIMARY]" & vbCrLf & _
"        [%GO%]" & vbCrLf & _
"" & vbCrLf & _
"		IF (dbo.ExistsColumn('eMailAdjuntoSaliente','eMail')=0)" & vbCrLf & _
"        ALTER TABLE [eMailAdjuntoSaliente] ADD [eMail] [int] NOT NULL" & vbCrLf & _
"        [%GO%]" & vbCrLf & _
"        IF (dbo.ExistsColumn('eMailAdjuntoSaliente','tipoAdjunto')=0)" & vbCrLf & _
"        ALTER TABLE [eMailAdjuntoSaliente] ADD [tipoAdjunto] [int] NOT NULL" & vbCrLf & _
"        [%GO%]" & vbCrLf & _
"        IF (dbo.ExistsColumn('eMailAdjuntoSaliente','txtsql')=0)" & vbCrLf & _
"        ALTER TABLE [eMailAdjuntoSaliente] ADD [txtsql] [text] NULL" & vbCrLf & _
"        [%GO%]" & vbCrLf & _
"        IF (dbo.ExistsColumn('eMailAdjuntoSaliente','rutaLocal')=0)" & vbCrLf & _
"        ALTER TABLE [eMailAdjuntoSaliente] ADD [rutaLocal] [varchar](8000) NULL" & vbCrLf & _
"        [%GO%]" & vbCrLf & _
"        IF (dbo.ExistsColumn('eMailAdjuntoSaliente','borrado')=0)" & vbCrLf & _
"        ALTER TABLE [eMailAdjuntoSaliente] ADD [borrado] [bit] NULL" & vbCrLf & _
"        [%GO%]" & vbCrLf & _
"        IF (dbo.ExistsColumn('eMailAdjuntoSaliente','fecha')=0)" & vbCrLf & _
"        ALTER TABLE [eMailAdjuntoSaliente] ADD [fecha] [datetime] NOT NULL" & vbCrLf & _
"        [%GO%]" & vbCrLf & _
"        IF (dbo.ExistsColumn('eMailAdjuntoSaliente','nombreAdjunto')=0)" & vbCrLf & _
"        ALTER TABLE [eMailAdjuntoSaliente] ADD [nombreAdjunto] [varchar](500) NULL" & vbCrLf & _
"        [%GO%]" & vbCrLf & _
"        IF (dbo.ExistsColumn('eMailAdjuntoSaliente','inline')=0)" & vbCrLf & _
"        ALTER TABLE [eMailAdjuntoSaliente] ADD [inline] [smallint] NULL" & vbCrLf & _
"        [%GO%]" & vbCrLf & _
"        IF (dbo.ExistsColumn('eMailAdjuntoSaliente','nombreAdjuntoDatos')=0)" & vbCrLf & _
"        ALTER TABLE [eMailAdjuntoSaliente] ADD [nombreAdjuntoDatos] [varchar](500) NULL" & vbCrLf & _
"        [%GO%]" & vbCrLf & _
"" & vbCrLf & _
"		/*" & vbCrLf & _
"        IF (select COUNT(*) from sys.objects where type = 'D' AND name = 'DF_eMailAdjuntoSaliente_tipoAdjunto') <= 0" & vbCrLf & _
"        ALTER TABLE [dbo].[eMailAdjuntoSaliente] ADD  CONSTRAINT [DF_eMailAdjuntoSaliente_tipoAdjunto]  DEFAULT ((1)) FOR [tipoAdjunto]" & vbCrLf & _
"        */" & vbCrLf & _
"" & vbCrLf & _
"        IF (select COUNT(*) from sys.objects where type = 'D' AND name = 'DF_eMailAdjuntoSaliente_fecha') <= 0" & vbCrLf & _
"        ALTER TABLE [dbo].[eMailAdjuntoSaliente] ADD  CONSTRAINT [DF_eMailAdjuntoSaliente_fecha]  DEFAULT (getdate()) FOR [fecha]" & vbCrLf & _
"        [%GO%]" & vbCrLf & _
"" & vbCrLf & _
"		IF (select COUNT(*) from sys.objects where type = 'D' AND name = 'DF_eMailAdjuntoSaliente_inline') <= 0" & vbCrLf & _
"        ALTER TABLE [dbo].[eMailAdjuntoSaliente] ADD  CONSTRAINT [DF_eMailAdjuntoSaliente_inline]  DEFAULT ((0)) FOR [inline]" & vbCrLf & _
"        [%GO%]" & vbCrLf & _
"		" & vbCrLf & _
"        IF (select COUNT(*) from sys.objects where type = 'F' AND name = 'FK_eMailAdjuntoSaliente_eMail') <= 0" & vbCrLf & _
"        BEGIN" & vbCrLf & _
"        ALTER TABLE [dbo].[eMailAdjuntoSaliente]  WITH CHECK ADD  CONSTRAINT [FK_eMailAdjuntoSaliente_eMail] FOREIGN KEY([eMail])" & vbCrLf & _
"        REFERENCES [dbo].[eMail] ([id])  " & vbCrLf & _
"        ALTER TABLE [dbo].[eMailAdjuntoSaliente] CHECK CONSTRAINT [FK_eMailAdjuntoSaliente_eMail]" & vbCrLf & _
"        END     " & vbCrLf & _
"        " & vbCrLf & _
"        IF (select COUNT(*) from sys.objects where type = 'F' AND name = 'FK_eMailAdjuntoSaliente_eMailCatTipoAdjunto') <= 0" & vbCrLf & _
"        BEGIN" & vbCrLf & _
"        ALTER TABLE [dbo].[eMailAdjuntoSaliente]  WITH CHECK ADD  CONSTRAINT [FK_eMailAdjuntoSaliente_eMailCatTipoAdjunto] FOREIGN KEY([tipoAdjunto])" & vbCrLf & _
"        REFERENCES [dbo].[eMailCatTipoAdjunto] ([id])" & vbCrLf & _
"        ALTER TABLE [dbo].[eMailAdjuntoSaliente] CHECK CONSTRAINT [FK_eMailAdjuntoSaliente_eMailCatTipoAdjunto]" & vbCrLf & _
"        END		       " & vbCrLf & _
"" & vbCrLf & _
"" & vbCrLf & _
"        /****** Object:  Table [eMailAdjuntoEntrada]    Script Date: 12/19/2017 11:41:21 ******/" & vbCrLf & _
"        IF (SELECT COUNT(*) FROM sysobjects WHERE name='eMailAdjuntoEntrada') <= 0 " & vbCrLf & _
"        CREATE TABLE [dbo].[eMailAdjuntoEntrada](" & vbCrLf & _
"			[id] [int] IDENTITY(1,1) NOT NULL," & vbCrLf & _
"			[eMail] [int] NOT NULL," & vbCrLf & _
"			[nombre] [varchar](255) NULL," & vbCrLf & _
"			[fecha] [datetime] NOT NULL," & vbCrLf & _
"			[datos] [image] NULL," & vbCrLf & _
"			[inline] [bit] NULL," & vbCrLf & _
"		 CONSTRAINT [PK_eMailAdjuntoEntrada] PRIMARY KEY CLUSTERED " & vbCrLf & _
"		(" & vbCrLf & _
"			[id] ASC" & vbCrLf & _
"		)WITH (PAD_INDEX = OFF, STATISTICS_NORECOMPUTE = ON, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS = ON, ALLOW_PAGE_LOCKS = ON, FILLFACTOR = 80) ON [PRIMARY]" & vbCrLf & _
"		) ON [PRIMARY] TEXTIMAGE_ON [PRIMARY]" & vbCrLf & _
"        [%GO%]" & vbCrLf & _
"        " & vbCrLf & _
"		IF (dbo.ExistsColumn('eMailAdjuntoEntrada','eMail')=0)" & vbCrLf & _
"        ALTER TABLE [eMailAdjuntoEntrada] ADD [eMail] [int] NOT NULL" & vbCrLf & _
"        [%GO%]" & vbCrLf & _
"        IF (dbo.ExistsColumn('eMailAdjuntoEntrada','nombre')=0)" & vbCrLf & _
"        ALTER TABLE [eMailAdjuntoEntrada] ADD [nombre] [varchar](255) NULL" & vbCrLf & _
"        [%GO%]" & vbCrLf & _
"        IF (dbo.ExistsColumn('eMailAdjuntoEntrada','fecha')=0)" & vbCrLf & _
"        ALTER TABLE [eMailAdjuntoEntrada] ADD [fecha] [datetime] NOT NULL" & vbCrLf & _
"        [%GO%]" & vbCrLf & _
"        IF (dbo.ExistsColumn('eMailAdjuntoEntrada','datos')=0)" & vbCrLf & _
"        ALTER TABLE [eMailAdjuntoEntrada] ADD [datos] [image] NULL" & vbCrLf & _
"        [%GO%]" & vbCrLf & _
"        IF (dbo.ExistsColumn('eMailAdjuntoEntrada','inline')=0)" & vbCrLf & _
"        ALTER TABLE [eMailAdjuntoEntrada] ADD [inline] [bit] NULL" & vbCrLf & _
"        [%GO%]" & vbCrLf & _
"" & vbCrLf & _
"		IF (select COUNT(*) from sys.objects where type = 'D' AND name = 'DF_eMailAdjuntoEntrada_fecha') <= 0" & vbCrLf & _
"        ALTER TABLE [dbo].[eMailAdjuntoEntrada] ADD  CONSTRAINT [DF_eMailAdjuntoEntrada_fecha]  DEFAULT (getdate()) FOR [fecha]" & vbCrLf & _
"        [%GO%]" & vbCrLf & _
"		" & vbCrLf & _
"        IF (select COUNT(*) from sys.objects where type = 'F' AND name = 'FK_eMailAdjuntoEntrada_eMail') <= 0 " & vbCrLf & _
"        BEGIN" & vbCrLf & _
"        ALTER TABLE [dbo].[eMailAdjuntoEntrada]  WITH CHECK ADD  CONSTRAINT [FK_eMailAdjuntoEntrada_eMail] FOREIGN KEY([eMail])" & vbCrLf & _
"        REFERENCES [dbo].[eMail] ([id])    " & vbCrLf & _
"        ALTER TABLE [dbo].[eMailAdjuntoEntrada] CHECK CONSTRAINT [FK_eMailAdjuntoEntrada_eMail]" & vbCrLf & _
"        END   " & vbCrLf & _
"" & vbCrLf & _
"" & vbCrLf & _
"       /****** Object:  Table [eMailTipoReunion]    Script Date: 12/19/2017 11:41:21 ******/" & vbCrLf & _
"        IF (SELECT COUNT(*) FROM sysobjects WHERE name='eMailTipoReunion') <= 0 " & vbCrLf & _
"		CREATE TABLE [dbo].[eMailTipoReunion](" & vbCrLf & _
"			[id] [int] IDENTITY(1,1) NOT NULL," & vbCrLf & _
"			[id_reunion_plan] [int] NULL," & vbCrLf & _
"			[ubicacion] [varchar](255) NULL," & vbCrLf & _
"			[fecha_inicio] [datetime] NULL," & vbCrLf & _
"			[fecha_fin] [datetime] NULL," & vbCrLf & _
"			[organizador] [varchar](255) NULL," & vbCrLf & _
"			[tiempoPreavisoReunion] [varchar](255) NULL," & vbCrLf & _
"			[responderReunion] [bit] NULL," & vbCrLf & _
"			[secuencia] [int] NULL," & vbCrLf & _
"			[contenido] [varchar](5000) NULL," & vbCrLf & _
"			[accion] [varchar](100) NULL," & vbCrLf & _
"			[estado] [int] NULL," & vbCrLf & _
"			[idPlan] [int] NULL," & vbCrLf & _
"			[idCalEvento] [varchar](max) NULL," & vbCrLf & _
"			[id_externo] [varchar](1000) NULL," & vbCrLf & _
"			[titulo] [varchar](500) NULL," & vbCrLf & _
"			[baja] [datetime] NULL," & vbCrLf & _
"			[fecha] [datetime] NULL," & vbCrLf & _
"			[creador] [varchar](500) NULL," & vbCrLf & _
"			[fechaActualizacion] [datetime] NULL," & vbCrLf & _
"		PRIMARY KEY CLUSTERED " & vbCrLf & _
"		(" & vbCrLf & _
"			[id] ASC" & vbCrLf & _
"		)WITH (PAD_INDEX = OFF, STATISTICS_NORECOMPUTE = ON, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS = ON, ALLOW_PAGE_LOCKS = ON, FILLFACTOR = 80) ON [PRIMARY]" & vbCrLf & _
"		) ON [PRIMARY] TEXTIMAGE_ON [PRIMARY]" & vbCrLf & _
"        [%GO%]        " & vbCrLf & _
"        " & vbCrLf & _
"		IF (dbo.ExistsColumn('eMailTipoReunion','id_reunion_plan')=0)" & vbCrLf & _
"        ALTER TABLE [eMailTipoReunion] ADD [id_reunion_plan] [int] NULL" & vbCrLf & _
"        [%GO%]" & vbCrLf & _
"        IF (dbo.ExistsColumn('eMailTipoReunion','ubicacion')=0)" & vbCrLf & _
"        ALTER TABLE [eMailTipoReunion] ADD [ubicacion] [varchar](255) NULL" & vbCrLf & _
"        [%GO%]" & vbCrLf & _
"        IF (dbo.ExistsColumn('eMailTipoReunion','fecha_inicio')=0)" & vbCrLf & _
"        ALTER TABLE [eMailTipoReunion] ADD [fecha_inicio] [datetime] NULL" & vbCrLf & _
"        [%GO%]" & vbCrLf & _
"        IF (dbo.ExistsColumn('eMailTipoReunion','fecha_fin')=0)" & vbCrLf & _
"        ALTER TABLE [eMailTipoReunion] ADD [fecha_fin] [datetime] NULL" & vbCrLf & _
"        [%GO%]" & vbCrLf & _
"        IF (dbo.ExistsColumn('eMailTipoReunion','organizador')=0)" & vbCrLf & _
"        ALTER TABLE [eMailTipoReunion] ADD [organizador] [varchar](255) NULL" & vbCrLf & _
"        [%GO%]" & vbCrLf & _
"        IF (dbo.ExistsColumn('eMailTipoReunion','tiempoPreavisoReunion')=0)" & vbCrLf & _
"        ALTER TABLE [eMailTipoReunion] ADD [tiempoPreavisoReunion] [varchar](255) NULL" & vbCrLf & _
"        [%GO%]" & vbCrLf & _
"        IF (dbo.ExistsColumn('eMailTipoReunion','responderReunion')=0)" & vbCrLf & _
"        ALTER TABLE [eMailTipoReunion] ADD [responderReunion] [bit] NULL" & vbCrLf & _
"        [%GO%]" & vbCrLf & _
"        IF (dbo.ExistsColumn('eMailTipoReunion','secuencia')=0)" & vbCrLf & _
"        ALTER TABLE [eMailTipoReunion] ADD [secuencia] [int] NULL" & vbCrLf & _
"        [%GO%]" & vbCrLf & _
"        IF (dbo.ExistsColumn('eMailTipoReunion','contenido')=0)" & vbCrLf & _
"        ALTER TABLE [eMailTipoReunion] ADD [contenido] [varchar](5000) NULL" & vbCrLf & _
"        [%GO%]" & vbCrLf & _
"		IF (dbo.ExistsColumn('eMailTipoReunion','accion')=0)" & vbCrLf & _
"        ALTER TABLE [eMailTipoReunion] ADD [accion] [varchar](100) NULL" & vbCrLf & _
"        [%GO%]" & vbCrLf & _
"        IF (dbo.ExistsColumn('eMailTipoReunion','estado')=0)" & vbCrLf & _
"        ALTER TABLE [eMailTipoReunion] ADD [estado] [int] NULL" & vbCrLf & _
"        [%GO%]" & vbCrLf & _
"        IF (dbo.ExistsColumn('eMailTipoReunion','idPlan')=0)" & vbCrLf & _
"        ALTER TABLE [eMailTipoReunion] ADD [idPlan] [int] NULL" & vbCrLf & _
"        [%GO%]" & vbCrLf & _
"        IF (dbo.ExistsColumn('eMailTipoReunion','idCalEvento')=0)" & vbCrLf & _
"        ALTER TABLE [eMailTipoReunion] ADD [idCalEvento] [varchar](max) NULL" & vbCrLf & _
"        [%GO%]" & vbCrLf & _
"        IF (dbo.ExistsColumn('eMailTipoReunion','id_externo')=0)" & vbCrLf & _
"        ALTER TABLE [eMailTipoReunion] ADD [id_externo] [varchar](1000) NULL" & vbCrLf & _
"        [%GO%]" & vbCrLf & _
"        IF (dbo.ExistsColumn('eMailTipoReunion','titulo')=0)" & vbCrLf & _
"        ALTER TABLE [eMailTipoReunion] ADD [titulo] [varchar](500) NULL" & vbCrLf & _
"        [%GO%]" & vbCrLf & _
"        IF (dbo.ExistsColumn('eMailTipoReunion','baja')=0)" & vbCrLf & _
"        ALTER TABLE [eMailTipoReunion] ADD [baja] [datetime] NULL" & vbCrLf & _
"        [%GO%]" & vbCrLf & _
"        IF (dbo.ExistsColumn('eMailTipoReunion','fecha')=0)" & vbCrLf & _
"        ALTER TABLE [eMailTipoReunion] ADD [fecha] [datetime] NULL" & vbCrLf & _
"        [%GO%]" & vbCrLf & _
"        IF (dbo.ExistsColumn('eMailTipoReunion','creador')=0)" & vbCrLf & _
"        ALTER TABLE [eMailTipoReunion] ADD [creador] [varchar](500) NULL" & vbCrLf & _
"        [%GO%]" & vbCrLf & _
"        IF (dbo.ExistsColumn('eMailTipoReunion','fechaActualizacion')=0)" & vbCrLf & _
"        ALTER TABLE [eMailTipoReunion] ADD [fechaActualizacion] [datetime] NULL" & vbCrLf & _
"        [%GO%]" & vbCrLf & _
"		/*" & vbCrLf & _
"        IF (dbo.ExistsColumn('eMailTipoReunion','id_externo_elemento')=0)" & vbCrLf & _
"        ALTER TABLE [eMailTipoReunion] ADD [id_externo_elemento] [varchar](1000) NULL" & vbCrLf & _
"        " & vbCrLf & _
"        IF (dbo.ExistsColumn('eMailTipoReunion','textoError')=0)" & vbCrLf & _
"        ALTER TABLE [eMailTipoReunion] ADD [textoError] [varchar](max) NULL" & vbCrLf & _
"        */" & vbCrLf & _
"" & vbCrLf & _
"		/*" & vbCrLf & _
"        IF (select COUNT(*) from sys.objects where type = 'D' AND name = 'DF_eMailTipoReunion_responderReunion') <= 0" & vbCrLf & _
"        ALTER TABLE [dbo].[eMailTipoReunion] ADD  CONSTRAINT [DF_eMailTipoReunion_responderReunion]  DEFAULT ((0)) FOR [responderReunion]" & vbCrLf & _
"        */" & vbCrLf & _
"" & vbCrLf & _
"" & vbCrLf & _
"         /****** Object:  Table [eMailEvento]    Script Date: 12/19/2017 11:41:21 ******/" & vbCrLf & _
"        IF (SELECT COUNT(*) FROM sysobjects WHERE name='eMailEvento') <= 0 " & vbCrLf & _
"        CREATE TABLE [dbo].[eMailEvento](" & vbCrLf & _
"			[id] [int] NOT NULL," & vbCrLf & _
"			[descripcion] [nchar](10) NULL," & vbCrLf & _
"			[txtsql] [text] NULL," & vbCrLf & _
"			[fecha] [datetime] NOT NULL," & vbCrLf & _
"			[id_cliente] [int] NULL," & vbCrLf & _
"		 CONSTRAINT [PK_eMailEvento] PRIMARY KEY CLUSTERED " & vbCrLf & _
"		(" & vbCrLf & _
"			[id] ASC" & vbCrLf & _
"		)WITH (PAD_INDEX = OFF, STATISTICS_NORECOMPUTE = ON, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS = ON, ALLOW_PAGE_LOCKS = ON, FILLFACTOR = 80) ON [PRIMARY]" & vbCrLf & _
"		) ON [PRIMARY] TEXTIMAGE_ON [PRIMARY]" & vbCrLf & _
"        [%GO%]" & vbCrLf & _
"" & vbCrLf & _
"        IF (dbo.ExistsColumn('eMailEvento','descripcion')=0)" & vbCrLf & _
"        ALTER TABLE [eMailEvento] ADD [descripcion] [nchar](10) NULL" & vbCrLf & _
"        [%GO%]" & vbCrLf & _
"        IF (dbo.ExistsColumn('eMailEvento','txtsql')=0)" & vbCrLf & _
"        ALTER TABLE [eMailEvento] ADD [txtsql] [text] NULL" & vbCrLf & _
"        [%GO%]" & vbCrLf & _
"        IF (dbo.ExistsColumn('eMailEvento','fecha')=0)" & vbCrLf & _
"        ALTER TABLE [eMailEvento] ADD [fecha] [datetime] NOT NULL" & vbCrLf & _
"        [%GO%]" & vbCrLf & _
"		IF (dbo.ExistsColumn('eMailEvento','id_cliente')=0)" & vbCrLf & _
"        ALTER TABLE [eMailEvento] ADD [id_cliente] [int] NULL" & vbCrLf & _
"        [%GO%]" & vbCrLf & _
"" & vbCrLf & _
"		IF (select COUNT(*) from sys.objects where type = 'D' AND name = 'DF_eMailEvento_fecha') <= 0" & vbCrLf & _
"        ALTER TABLE [dbo].[eMailEvento] ADD CONSTRAINT [DF_eMailEvento_fecha] DEFAULT (getdate()) FOR [fecha]" & vbCrLf & _
"        [%GO%]" & vbCrLf & _
"" & vbCrLf & _
"        " & vbCrLf & _
"        /****** Object:  Table [eMailEstadoEventoCalendario]    Script Date: 12/19/2017 11:41:21 ******/" & vbCrLf & _
"        /*" & vbCrLf & _
"        IF (SELECT COUNT(*) FROM sysobjects WHERE name='eMailEstadoEventoCalendario') <= 0 " & vbCrLf & _
"        CREATE TABLE [dbo].[eMailEstadoEventoCalendario](" & vbCrLf & _
"	        [id] [int] NOT NULL," & vbCrLf & _
"	        [descripcion] [varchar](50) NOT NULL" & vbCrLf & _
"        ) ON [PRIMARY]" & vbCrLf & _
"        */" & vbCrLf & _
"        " & vbCrLf & _
"" & vbCrLf & _
"        /****** Object:  Table [eMailServerCluster]    Script Date: 12/19/2017 11:41:21 ******/" & vbCrLf & _
"        IF (SELECT COUNT(*) FROM sysobjects WHERE name='eMailServerCluster') <= 0 " & vbCrLf & _
"        CREATE TABLE [dbo].[eMailServerCluster](" & vbCrLf & _
"			[id] [int] IDENTITY(1,1) NOT NULL," & vbCrLf & _
"			[email] [int] NOT NULL," & vbCrLf & _
"			[emailConfigCluster] [varchar](50) NOT NULL," & vbCrLf & _
"			[fecha] [datetime] NOT NULL" & vbCrLf & _
"		) ON [PRIMARY]" & vbCrLf & _
"        [%GO%]            " & vbCrLf & _
"" & vbCrLf & _
"		IF (dbo.ExistsColumn('eMailServerCluster','email')=0)" & vbCrLf & _
"        ALTER TABLE [eMailServerCluster] ADD [email] [int] NOT NULL" & vbCrLf & _
"        [%GO%]" & vbCrLf & _
"        IF (dbo.ExistsColumn('eMailServerCluster','emailConfigCluster')=0)" & vbCrLf & _
"        ALTER TABLE [eMailServerCluster] ADD [emailConfigCluster] [varchar](50) NOT NULL" & vbCrLf & _
"        [%GO%]" & vbCrLf & _
"        IF (dbo.ExistsColumn('eMailServerCluster','fecha')=0)" & vbCrLf & _
"        ALTER TABLE [eMailServerCluster] ADD [fecha] [datetime] NOT NULL" & vbCrLf & _
"        [%GO%]" & vbCrLf & _
"" & vbCrLf & _
"		IF (select COUNT(*) from sys.objects where type = 'D' AND name = 'DF_eMailServerCluster_fecha') <= 0" & vbCrLf & _
"        ALTER TABLE [dbo].[eMailServerCluster] ADD CONSTRAINT [DF_eMailServerCluster_fecha]  DEFAULT (getdate()) FOR [fecha]" & vbCrLf & _
"        [%GO%]   " & vbCrLf & _
"" & vbCrLf & _
"" & vbCrLf & _
"        /****** Object:  Table [eMailNotificacionesPush]    Script Date: 12/19/2017 11:41:21 ******/" & vbCrLf & _
"        IF (SELECT COUNT(*) FROM sysobjects WHERE name='eMailNotificacionesPush') <= 0 " & vbCrLf & _
"        CREATE TABLE [dbo].[eMailNotificacionesPush](" & vbCrLf & _
"			[id] [bigint] IDENTITY(1,1) NOT NULL," & vbCrLf & _
"			[tokenDevice] [varchar](100) NOT NULL," & vbCrLf & _
"			[mensaje] [varchar](500) NOT NULL," & vbCrLf & _
"			[numero] [int] NULL," & vbCrLf & _
"			[fecha] [int] NOT NULL," & vbCrLf & _
"			[fhFin] [char](12) NULL," & vbCrLf & _
"			[conError] [bit] NULL," & vbCrLf & _
"			[servicio] [int] NOT NULL," & vbCrLf & _
"			[fhPlanificacion] [char](12) NULL," & vbCrLf & _
"			[id_cliente] [int] NULL," & vbCrLf & _
"		 CONSTRAINT [PK_eMailNotificacionPush] PRIMARY KEY CLUSTERED " & vbCrLf & _
"		(" & vbCrLf & _
"			[id] ASC" & vbCrLf & _
"		)WITH (PAD_INDEX = OFF, STATISTICS_NORECOMPUTE = ON, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS = ON, ALLOW_PAGE_LOCKS = ON, FILLFACTOR = 80) ON [PRIMARY]" & vbCrLf & _
"		) ON [PRIMARY]" & vbCrLf & _
"        [%GO%]" & vbCrLf & _
"        		" & vbCrLf & _
"        IF (dbo.ExistsColumn('eMailNotificacionesPush','tokenDevice')=0)" & vbCrLf & _
"        ALTER TABLE [eMailNotificacionesPush] ADD [tokenDevice] [varchar](100) NOT NULL" & vbCrLf & _
"        [%GO%]" & vbCrLf & _
"        IF (dbo.ExistsColumn('eMailNotificacionesPush','mensaje')=0)" & vbCrLf & _
"        ALTER TABLE [eMailNotificacionesPush] ADD [mensaje] [varchar](500) NOT NULL" & vbCrLf & _
"        [%GO%]" & vbCrLf & _
"        IF (dbo.ExistsColumn('eMailNotificacionesPush','numero')=0)" & vbCrLf & _
"        ALTER TABLE [eMailNotificacionesPush] ADD [numero] [int] NULL" & vbCrLf & _
"        [%GO%]" & vbCrLf & _
"        IF (dbo.ExistsColumn('eMailNotificacionesPush','fecha')=0)" & vbCrLf & _
"        ALTER TABLE [eMailNotificacionesPush] ADD [fecha] [int] NOT NULL" & vbCrLf & _
"        [%GO%]" & vbCrLf & _
"        IF (dbo.ExistsColumn('eMailNotificacionesPush','fhFin')=0)" & vbCrLf & _
"        ALTER TABLE [eMailNotificacionesPush] ADD [fhFin] [char](12) NULL" & vbCrLf & _
"        [%GO%]" & vbCrLf & _
"        IF (dbo.ExistsColumn('eMailNotificacionesPush','conError')=0)" & vbCrLf & _
"        ALTER TABLE [eMailNotificacionesPush] ADD [conError] [bit] NULL" & vbCrLf & _
"        [%GO%]" & vbCrLf & _
"        IF (dbo.ExistsColumn('eMailNotificacionesPush','servicio')=0)" & vbCrLf & _
"        ALTER TABLE [eMailNotificacionesPush] ADD [servicio] [int] NOT NULL" & vbCrLf & _
"        [%GO%]" & vbCrLf & _
"        IF (dbo.ExistsColumn('eMailNotificacionesPush','fhPlanificacion')=0)" & vbCrLf & _
"        ALTER TABLE [eMailNotificacionesPush] ADD [fhPlanificacion] [char](12) NULL" & vbCrLf & _
"        [%GO%]" & vbCrLf & _
"		IF (dbo.ExistsColumn('eMailNotificacionesPush','id_cliente')=0)" & vbCrLf & _
"        ALTER TABLE [eMailNotificacionesPush] ADD [id_cliente] [int] NULL" & vbCrLf & _
"        [%GO%]" & vbCrLf & _
"" & vbCrLf & _
"		/*" & vbCrLf & _
"        IF (select COUNT(*) from sys.objects where type = 'D' AND name = 'DF_EmailNotificacionesPush_Mensaje') <= 0" & vbCrLf & _
"        ALTER TABLE [dbo].[EmailNotificacionesPush] ADD  CONSTRAINT [DF_EmailNotificacionesPush_Mensaje]  DEFAULT ('Tiene notificaciones nuevas') FOR [mensaje]" & vbCrLf & _
"        */" & vbCrLf & _
"" & vbCrLf & _
"        IF (select COUNT(*) from sys.objects where type = 'D' AND name = 'DF_EmailNotificacionesPush_Numero') <= 0" & vbCrLf & _
"        ALTER TABLE [dbo].[EmailNotificacionesPush] ADD  CONSTRAINT [DF_EmailNotificacionesPush_Numero]  DEFAULT ((1)) FOR [numero]" & vbCrLf & _
"        [%GO%]" & vbCrLf & _
"" & vbCrLf & _
"		/*" & vbCrLf & _
"        IF (select COUNT(*) from sys.objects where type = 'D' AND name = 'DF_EmailNotificacionesPush_servicio') <= 0" & vbCrLf & _
"        ALTER TABLE [dbo].[EmailNotificacionesPush] ADD  CONSTRAINT [DF_EmailNotificacionesPush_servicio]  DEFAULT ((1)) FOR [servicio]" & vbCrLf & _
"        */" & vbCrLf & _
"" & vbCrLf & _
"" & vbCrLf & _
"         /****** Object:  Table [eMailError]    Script Date: 12/19/2017 11:41:21 ******/" & vbCrLf & _
"        IF (SELECT COUNT(*) FROM sysobjects WHERE name='eMailError') <= 0 " & vbCrLf & _
"        CREATE TABLE [dbo].[eMailError](" & vbCrLf & _
"			[id] [int] IDENTITY(1,1) NOT NULL," & vbCrLf & _
"			[fechaHora] [char](12) NULL," & vbCrLf & _
"			[descripcion] [text] NULL," & vbCrLf & _
"			[fecha] [datetime] NOT NULL," & vbCrLf & _
"		 CONSTRAINT [PK_eMailError] PRIMARY KEY CLUSTERED " & vbCrLf & _
"		(" & vbCrLf & _
"			[id] ASC" & vbCrLf & _
"		)WITH (PAD_INDEX = OFF, STATISTICS_NORECOMPUTE = ON, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS = ON, ALLOW_PAGE_LOCKS = ON, FILLFACTOR = 80) ON [PRIMARY]" & vbCrLf & _
"		) ON [PRIMARY] TEXTIMAGE_ON [PRIMARY]" & vbCrLf & _
"        [%GO%]" & vbCrLf & _
"        " & vbCrLf & _
"        IF (dbo.ExistsColumn('eMailError','fechaHora')=0)" & vbCrLf & _
"        ALTER TABLE [eMailError] ADD [fechaHora] [char](12) NULL" & vbCrLf & _
"        [%GO%]" & vbCrLf & _
"        IF (dbo.ExistsColumn('eMailError','descripcion')=0)" & vbCrLf & _
"        ALTER TABLE [eMailError] ADD [descripcion] [text] NULL" & vbCrLf & _
"        [%GO%]" & vbCrLf & _
"        IF (dbo.ExistsColumn('eMailError','fecha')=0)" & vbCrLf & _
"        ALTER TABLE [eMailError] ADD [fecha] [datetime] NOT NULL" & vbCrLf & _
"        [%GO%]" & vbCrLf & _
"" & vbCrLf & _
"		IF (select COUNT(*) from sys.objects where type = 'D' AND name = 'DF_eMailError_fecha') <= 0" & vbCrLf & _
"        ALTER TABLE [dbo].[eMailError] ADD  CONSTRAINT [DF_eMailError_fecha]  DEFAULT (getdate()) FOR [fecha]  " & vbCrLf & _
"        [%GO%]      " & vbCrLf & _
"" & vbCrLf & _
"        /*" & vbCrLf & _
"        IF (select COUNT(*) from sys.objects where type = 'D' AND name = 'DF__eMailErro__envia__39794BAC') <= 0" & vbCrLf & _
"        ALTER TABLE [dbo].[eMailError] ADD  CONSTRAINT [DF__eMailErro__envia__39794BAC]  DEFAULT ((0)) FOR [enviado]" & vbCrLf & _
"        */" & vbCrLf & _
"" & vbCrLf & _
"" & vbCrLf & _
"        /****** Object:  Table [eMailConfigCluster]    Script Date: 12/19/2017 11:41:21 ******/" & vbCrLf & _
"        IF (SELECT COUNT(*) FROM sysobjects WHERE name='eMailConfigCluster') <= 0 " & vbCrLf & _
"		CREATE TABLE [dbo].[eMailConfigCluster](" & vbCrLf & _
"			[id] [int] IDENTITY(1,1) NOT NULL," & vbCrLf & _
"			[nombre_maquina] [varchar](50) NOT NULL," & vbCrLf & _
"			[ip] [varchar](15) NULL," & vbCrLf & _
"			[activo] [bit] NULL," & vbCrLf & _
"			[fecha_activo] [datetime] NULL," & vbCrLf & _
"			[fecha_control_actividad] [datetime] NULL," & vbCrLf & _
"			[id_cliente] [int] NULL" & vbCrLf & _
"		) ON [PRIMARY]" & vbCrLf & _
"        [%GO%]" & vbCrLf & _
"        " & vbCrLf & _
"        IF (dbo.ExistsColumn('eMailConfigCluster','nombre_maquina')=0)" & vbCrLf & _
"        ALTER TABLE [eMailConfigCluster] ADD [nombre_maquina] [varchar](50) NOT NULL" & vbCrLf & _
"        [%GO%]" & vbCrLf & _
"        IF (dbo.ExistsColumn('eMailConfigCluster','ip')=0)" & vbCrLf & _
"        ALTER TABLE [eMailConfigCluster] ADD [ip] [varchar](15) NULL" & vbCrLf & _
"        [%GO%]" & vbCrLf & _
"        IF (dbo.ExistsColumn('eMailConfigCluster','activo')=0)" & vbCrLf & _
"        ALTER TABLE [eMailConfigCluster] ADD [activo] [bit] NULL" & vbCrLf & _
"        [%GO%]" & vbCrLf & _
"        IF (dbo.ExistsColumn('eMailConfigCluster','fecha_activo')=0)" & vbCrLf & _
"        ALTER TABLE [eMailConfigCluster] ADD [fecha_activo] [datetime] NULL" & vbCrLf & _
"        [%GO%]" & vbCrLf & _
"        IF (dbo.ExistsColumn('eMailConfigCluster','fecha_control_actividad')=0)" & vbCrLf & _
"        ALTER TABLE [eMailConfigCluster] ADD [fecha_control_actividad] [datetime] NULL" & vbCrLf & _
"        [%GO%]       " & vbCrLf & _
"		IF (dbo.ExistsColumn('eMailConfigCluster','id_cliente')=0)" & vbCrLf & _
"        ALTER TABLE [eMailConfigCluster] ADD [id_cliente] [int] NULL" & vbCrLf & _
"        [%GO%]       " & vbCrLf & _
"" & vbCrLf & _
"" & vbCrLf & _
"        /****** Object:  Table [eMailCalendario]    Script Date: 12/19/2017 11:41:21 ******/" & vbCrLf & _
"        IF (SELECT COUNT(*) FROM sysobjects WHERE name='eMailCalendario') <= 0 " & vbCrLf & _
"        CREATE TABLE [dbo].[eMailCalendario](" & vbCrLf & _
"			[id] [bigint] IDENTITY(1,1) NOT NULL," & vbCrLf & _
"			[nombre] [nvarchar](max) NOT NULL," & vbCrLf & _
"			[email] [nvarchar](max) NULL," & vbCrLf & _
"			[idCalCompartido] [nvarchar](max) NULL," & vbCrLf & _
"			[sincronizar] [bit] NOT NULL," & vbCrLf & _
"			[sincronizado] [bit] NOT NULL" & vbCrLf & _
"		) ON [PRIMARY] TEXTIMAGE_ON [PRIMARY]" & vbCrLf & _
"        [%GO%]" & vbCrLf & _
"        " & vbCrLf & _
"        IF (dbo.ExistsColumn('eMailCalendario','nombre')=0)" & vbCrLf & _
"        ALTER TABLE [eMailCalendario] ADD [nombre] [nvarchar](max) NOT NULL" & vbCrLf & _
"        [%GO%]" & vbCrLf & _
"        IF (dbo.ExistsColumn('eMailCalendario','email')=0)" & vbCrLf & _
"        ALTER TABLE [eMailCalendario] ADD [email] [nvarchar](max) NULL" & vbCrLf & _
"        [%GO%]" & vbCrLf & _
"        IF (dbo.ExistsColumn('eMailCalendario','idCalCompartido')=0)" & vbCrLf & _
"        ALTER TABLE [eMailCalendario] ADD [idCalCompartido] [nvarchar](max) NULL" & vbCrLf & _
"        [%GO%]" & vbCrLf & _
"        IF (dbo.ExistsColumn('eMailCalendario','sincronizar')=0)" & vbCrLf & _
"        ALTER TABLE [eMailCalendario] ADD [sincronizar] [bit] NOT NULL" & vbCrLf & _
"        [%GO%]" & vbCrLf & _
"        IF (dbo.ExistsColumn('eMailCalendario','sincronizado')=0)" & vbCrLf & _
"        ALTER TABLE [eMailCalendario] ADD [sincronizado] [bit] NOT NULL" & vbCrLf & _
"        [%GO%]" & vbCrLf & _
"" & vbCrLf & _
"		IF (select COUNT(*) from sys.objects where type = 'D' AND name = 'DF_eMailCalendario_sincronizar') <= 0" & vbCrLf & _
"        ALTER TABLE [dbo].[eMailCalendario] ADD  CONSTRAINT [DF_eMailCalendario_sincronizar]  DEFAULT ((1)) FOR [sincronizar]" & vbCrLf & _
"        [%GO%]" & vbCrLf & _
"		IF (select COUNT(*) from sys.objects where type = 'D' AND name = 'DF_eMailCalendario_sincronizado') <= 0" & vbCrLf & _
"        ALTER TABLE [dbo].[eMailCalendario] ADD  CONSTRAINT [DF_eMailCalendario_sincronizado]  DEFAULT ((1)) FOR [sincronizado]" & vbCrLf & _
"        [%GO%]" & vbCrLf & _
"" & vbCrLf & _
"        -- PROPIEDADES EXTENDIDAS" & vbCrLf & _
"        IF not exists (SELECT NULL from Sys.extended_properties where class = 1 and name = 'MS_Description' and major_id = OBJECT_ID('eMail') and minor_id = (SELECT [column_id] FROM SYS.COLUMNS WHERE [name] = 'id' AND [object_id] = OBJECT_ID('eMail'))) " & vbCrLf & _
"        EXEC sys.sp_addextendedproperty @name=N'MS_Description', @value=N'id del Mail que se va a enviar o que se ha recibido' , @level0type=N'SCHEMA',@level0name=N'dbo', @level1type=N'TABLE',@level1name=N'eMail', @level2type=N'COLUMN',@level2name=N'id'" & vbCrLf & _
"        ELSE" & vbCrLf & _
"        EXEC sys.sp_updateextendedproperty @name=N'MS_Description', @value=N'id del Mail que se va a enviar o que se ha recibido' , @level0type=N'SCHEMA',@level0name=N'dbo', @level1type=N'TABLE',@level1name=N'eMail', @level2type=N'COLUMN',@level2name=N'id'" & vbCrLf & _
"        [%GO%]" & vbCrLf & _
"        IF not exists (SELECT NULL from Sys.extended_properties where class = 1 and name = 'MS_Description' and major_id = OBJECT_ID('eMail') and minor_id = (SELECT [column_id] FROM SYS.COLUMNS WHERE [name] = 'eMailCuentasCorreo' AND [object_id] = OBJECT_ID('eMail'))) " & vbCrLf & _
"        EXEC sys.sp_addextendedproperty @name=N'MS_Description', @value=N'1. Si es mail para envío: id del servidor de correo por el que se va a enviar el mail eMailCuentasCorreo 2. Si es mail recibido: id del servidor de correo del que se lee eMailCuentasCorreo' , @level0type=N'SCHEMA',@level0name=N'dbo', @level1type=N'TABLE',@level1name=N'eMail', @level2type=N'COLUMN',@level2name=N'eMailCuentasCorreo'" & vbCrLf & _
"        ELSE" & vbCrLf & _
"        EXEC sys.sp_updateextendedproperty @name=N'MS_Description', @value=N'1. Si es mail para envío: id del servidor de correo por el que se va a enviar el mail eMailCuentasCorreo 2. Si es mail recibido: id del servidor de correo del que se lee eMailCuentasCorreo' , @level0type=N'SCHEMA',@level0name=N'dbo', @level1type=N'TABLE',@level1name=N'eMail', @level2type=N'COLUMN',@level2name=N'eMailCuentasCorreo'" & vbCrLf & _
"        [%GO%]" & vbCrLf & _
"        IF not exists (SELECT NULL from Sys.extended_properties where class = 1 and name = 'MS_Description' and major_id = OBJECT_ID('eMail') and minor_id = (SELECT [column_id] FROM SYS.COLUMNS WHERE [name] = 'correoSaliente' AND [object_id] = OBJECT_ID('eMail'))) " & vbCrLf & _
"        EXEC sys.sp_addextendedproperty @name=N'MS_Description', @value=N'Diferencia los  mails enviados de los recibidos (0- Indica que es un mail para enviar, 1- Indica que es un mail recibido)' , @level0type=N'SCHEMA',@level0name=N'dbo', @level1type=N'TABLE',@level1name=N'eMail', @level2type=N'COLUMN',@level2name=N'correoSaliente'" & vbCrLf & _
"        ELSE" & vbCrLf & _
"        EXEC sys.sp_updateextendedproperty @name=N'MS_Description', @value=N'Diferencia los  mails enviados de los recibidos (0- Indica que es un mail para enviar, 1- Indica que es un mail recibido)' , @level0type=N'SCHEMA',@level0name=N'dbo', @level1type=N'TABLE',@level1name=N'eMail', @level2type=N'COLUMN',@level2name=N'correoSaliente'" & vbCrLf & _
"        [%GO%]" & vbCrLf & _
"        IF not exists (SELECT NULL from Sys.extended_properties where class = 1 and name = 'MS_Description' and major_id = OBJECT_ID('eMail') and minor_id = (SELECT [column_id] FROM SYS.COLUMNS WHERE [name] = 'asunto' AND [object_id] = OBJECT_ID('eMail'))) " & vbCrLf & _
"        EXEC sys.sp_addextendedproperty @name=N'MS_Description', @value=N'Asunto del mail o subject' , @level0type=N'SCHEMA',@level0name=N'dbo', @level1type=N'TABLE',@level1name=N'eMail', @level2type=N'COLUMN',@level2name=N'asunto'" & vbCrLf & _
"        ELSE" & vbCrLf & _
"        EXEC sys.sp_updateextendedproperty @name=N'MS_Description', @value=N'Asunto del mail o subject' , @level0type=N'SCHEMA',@level0name=N'dbo', @level1type=N'TABLE',@level1name=N'eMail', @level2type=N'COLUMN',@level2name=N'asunto'" & vbCrLf & _
"        [%GO%]" & vbCrLf & _
"        IF not exists (SELECT NULL from Sys.extended_properties where class = 1 and name = 'MS_Description' and major_id = OBJECT_ID('eMail') and minor_id = (SELECT [column_id] FROM SYS.COLUMNS WHERE [name] = 'mensaje' AND [object_id] = OBJECT_ID('eMail'))) " & vbCrLf & _
"        EXEC sys.sp_addextendedproperty @name=N'MS_Description', @value=N'Contenido del mail' , @level0type=N'SCHEMA',@level0name=N'dbo', @level1type=N'TABLE',@level1name=N'eMail', @level2type=N'COLUMN',@level2name=N'mensaje'" & vbCrLf & _
"        ELSE" & vbCrLf & _
"        EXEC sys.sp_updateextendedproperty @name=N'MS_Description', @value=N'Contenido del mail' , @level0type=N'SCHEMA',@level0name=N'dbo', @level1type=N'TABLE',@level1name=N'eMail', @level2type=N'COLUMN',@level2name=N'mensaje'" & vbCrLf & _
"        [%GO%]" & vbCrLf & _
"        IF not exists (SELECT NULL from Sys.extended_properties where class = 1 and name = 'MS_Description' and major_id = OBJECT_ID('eMail') and minor_id = (SELECT [column_id] FROM SYS.COLUMNS WHERE [name] = 'fhPlanificacion' AND [object_id] = OBJECT_ID('eMail'))) " & vbCrLf & _
"        EXEC sys.sp_addextendedproperty @name=N'MS_Description', @value=N'Fecha de planificacion para que salga el mail' , @level0type=N'SCHEMA',@level0name=N'dbo', @level1type=N'TABLE',@level1name=N'eMail', @level2type=N'COLUMN',@level2name=N'fhPlanificacion'" & vbCrLf & _
"        ELSE" & vbCrLf & _
"        EXEC sys.sp_updateextendedproperty @name=N'MS_Description', @value=N'Fecha de planificacion para que salga el mail' , @level0type=N'SCHEMA',@level0name=N'dbo', @level1type=N'TABLE',@level1name=N'eMail', @level2type=N'COLUMN',@level2name=N'fhPlanificacion'" & vbCrLf & _
"        [%GO%]" & vbCrLf & _
"        IF not exists (SELECT NULL from Sys.extended_properties where class = 1 and name = 'MS_Description' and major_id = OBJECT_ID('eMail') and minor_id = (SELECT [column_id] FROM SYS.COLUMNS WHERE [name] = 'fhFin' AND [object_id] = OBJECT_ID('eMail'))) " & vbCrLf & _
"        EXEC sys.sp_addextendedproperty @name=N'MS_Description', @value=N'Fecha en la que se realizó o intentó realizarse el envío del mail' , @level0type=N'SCHEMA',@level0name=N'dbo', @level1type=N'TABLE',@level1name=N'eMail', @level2type=N'COLUMN',@level2name=N'fhFin'" & vbCrLf & _
"        ELSE" & vbCrLf & _
"        EXEC sys.sp_updateextendedproperty @name=N'MS_Description', @value=N'Fecha en la que se realizó o intentó realizarse el envío del mail' , @level0type=N'SCHEMA',@level0name=N'dbo', @level1type=N'TABLE',@level1name=N'eMail', @level2type=N'COLUMN',@level2name=N'fhFin'" & vbCrLf & _
"        [%GO%]" & vbCrLf & _
"        IF not exists (SELECT NULL from Sys.extended_properties where class = 1 and name = 'MS_Description' and major_id = OBJECT_ID('eMail') and minor_id = (SELECT [column_id] FROM SYS.COLUMNS WHERE [name] = 'conError' AND [object_id] = OBJECT_ID('eMail'))) " & vbCrLf & _
"        EXEC sys.sp_addextendedproperty @name=N'MS_Description', @value=N'Indica si hubo error al enviar el mail (0- No, 1- Si)' , @level0type=N'SCHEMA',@level0name=N'dbo', @level1type=N'TABLE',@level1name=N'eMail', @level2type=N'COLUMN',@level2name=N'conError'" & vbCrLf & _
"        ELSE" & vbCrLf & _
"        EXEC sys.sp_updateextendedproperty @name=N'MS_Description', @value=N'Indica si hubo error al enviar el mail (0- No, 1- Si)' , @level0type=N'SCHEMA',@level0name=N'dbo', @level1type=N'TABLE',@level1name=N'eMail', @level2type=N'COLUMN',@level2name=N'conError'" & vbCrLf & _
"        [%GO%]" & vbCrLf & _
"        IF not exists (SELECT NULL from Sys.extended_properties where class = 1 and name = 'MS_Description' and major_id = OBJECT_ID('eMail') and minor_id = (SELECT [column_id] FROM SYS.COLUMNS WHERE [name] = 'fecha' AND [object_id] = OBJECT_ID('eMail'))) " & vbCrLf & _
"        EXEC sys.sp_addextendedproperty @name=N'MS_Description', @value=N'Fecha en la que se ha dado de alta el mail en esta tabla' , @level0type=N'SCHEMA',@level0name=N'dbo', @level1type=N'TABLE',@level1name=N'eMail', @level2type=N'COLUMN',@level2name=N'fecha'" & vbCrLf & _
"        ELSE" & vbCrLf & _
"        EXEC sys.sp_updateextendedproperty @name=N'MS_Description', @value=N'Fecha en la que se ha dado de alta el mail en esta tabla' , @level0type=N'SCHEMA',@level0name=N'dbo', @level1type=N'TABLE',@level1name=N'eMail', @level2type=N'COLUMN',@level2name=N'fecha'" & vbCrLf & _
"        [%GO%]" & vbCrLf & _
"        IF not exists (SELECT NULL from Sys.extended_properties where class = 1 and name = 'MS_Description' and major_id = OBJECT_ID('eMail') and minor_id = (SELECT [column_id] FROM SYS.COLUMNS WHERE [name] = 'html' AND [object_id] = OBJECT_ID('eMail'))) " & vbCrLf & _
"        EXEC sys.sp_addextendedproperty @name=N'MS_Description', @value=N'Indica si el contenido del mail es de tipo html o texto plano (0-No Html, 1-Si Html)' , @level0type=N'SCHEMA',@level0name=N'dbo', @level1type=N'TABLE',@level1name=N'eMail', @level2type=N'COLUMN',@level2name=N'html'" & vbCrLf & _
"        ELSE" & vbCrLf & _
"        EXEC sys.sp_updateextendedproperty @name=N'MS_Description', @value=N'Indica si el contenido del mail es de tipo html o texto plano (0-No Html, 1-Si Html)' , @level0type=N'SCHEMA',@level0name=N'dbo', @level1type=N'TABLE',@level1name=N'eMail', @level2type=N'COLUMN',@level2name=N'html'" & vbCrLf & _
"        [%GO%]" & vbCrLf & _
"        IF not exists (SELECT NULL from Sys.extended_properties where class = 1 and name = 'MS_Description' and major_id = OBJECT_ID('eMail') and minor_id = (SELECT [column_id] FROM SYS.COLUMNS WHERE [name] = 'eMailTipoReunion' AND [object_id] = OBJECT_ID('eMail'))) " & vbCrLf & _
"        EXEC sys.sp_addextendedproperty @name=N'MS_Description', @value=N'En el caso de ser un mail de tipo convocatoria (Microsoft OutLook) id de las propiedades definidas para el mismo en la tabla eMailTipoReunon' , @level0type=N'SCHEMA',@level0name=N'dbo', @level1type=N'TABLE',@level1name=N'eMail', @level2type=N'COLUMN',@level2name=N'eMailTipoReunion'" & vbCrLf & _
"        ELSE" & vbCrLf & _
"        EXEC sys.sp_updateextendedproperty @name=N'MS_Description', @value=N'En el caso de ser un mail de tipo convocatoria (Microsoft OutLook) id de las propiedades definidas para el mismo en la tabla eMailTipoReunon' , @level0type=N'SCHEMA',@level0name=N'dbo', @level1type=N'TABLE',@level1name=N'eMail', @level2type=N'COLUMN',@level2name=N'eMailTipoReunion'" & vbCrLf & _
"        [%GO%]" & vbCrLf & _
"        IF not exists (SELECT NULL from Sys.extended_properties where class = 1 and name = 'MS_Description' and major_id = OBJECT_ID('eMail') and minor_id = (SELECT [column_id] FROM SYS.COLUMNS WHERE [name] = 'uid' AND [object_id] = OBJECT_ID('eMail'))) " & vbCrLf & _
"        EXEC sys.sp_addextendedproperty @name=N'MS_Description', @value=N'En el caso de ser un mail recibido este campo se usa para que no se vuelva a almacenar. NO METER VALOR.' , @level0type=N'SCHEMA',@level0name=N'dbo', @level1type=N'TABLE',@level1name=N'eMail', @level2type=N'COLUMN',@level2name=N'uid'" & vbCrLf & _
"        ELSE" & vbCrLf & _
"        EXEC sys.sp_updateextendedproperty @name=N'MS_Description', @value=N'En el caso de ser un mail recibido este campo se usa para que no se vuelva a almacenar. NO METER VALOR.' , @level0type=N'SCHEMA',@level0name=N'dbo', @level1type=N'TABLE',@level1name=N'eMail', @level2type=N'COLUMN',@level2name=N'uid'" & vbCrLf & _
"        [%GO%]" & vbCrLf & _
"        IF not exists (SELECT NULL from Sys.extended_properties where class = 1 and name = 'MS_Description' and major_id = OBJECT_ID('eMail') and minor_id = (SELECT [column_id] FROM SYS.COLUMNS WHERE [name] = 'reintentos' AND [object_id] = OBJECT_ID('eMail'))) " & vbCrLf & _
"        EXEC sys.sp_addextendedproperty @name=N'MS_Description', @value=N'Si está activado el reenvío en caso de error, numero de reintentos realizados' , @level0type=N'SCHEMA',@level0name=N'dbo', @level1type=N'TABLE',@level1name=N'eMail', @level2type=N'COLUMN',@level2name=N'reintentos'" & vbCrLf & _
"        ELSE" & vbCrLf & _
"        EXEC sys.sp_updateextendedproperty @name=N'MS_Description', @value=N'Si está activado el reenvío en caso de error, numero de reintentos realizados' , @level0type=N'SCHEMA',@level0name=N'dbo', @level1type=N'TABLE',@level1name=N'eMail', @level2type=N'COLUMN',@level2name=N'reintentos'" & vbCrLf & _
"        [%GO%]" & vbCrLf & _
"" & vbCrLf & _
"        IF not exists (SELECT NULL from Sys.extended_properties where class = 1 and name = 'MS_Description' and major_id = OBJECT_ID('eMailAdjuntoEntrada') and minor_id = (SELECT [column_id] FROM SYS.COLUMNS WHERE [name] = 'id' AND [object_id] = OBJECT_ID('eMailAdjuntoEntrada'))) " & vbCrLf & _
"        EXEC sys.sp_addextendedproperty @name=N'MS_Description', @value=N'id del adjunto asociado a un  mail recibido' , @level0type=N'SCHEMA',@level0name=N'dbo', @level1type=N'TABLE',@level1name=N'eMailAdjuntoEntrada', @level2type=N'COLUMN',@level2name=N'id'" & vbCrLf & _
"        ELSE" & vbCrLf & _
"        EXEC sys.sp_updateextendedproperty @name=N'MS_Description', @value=N'id del adjunto asociado a un  mail recibido' , @level0type=N'SCHEMA',@level0name=N'dbo', @level1type=N'TABLE',@level1name=N'eMailAdjuntoEntrada', @level2type=N'COLUMN',@level2name=N'id'" & vbCrLf & _
"        [%GO%]" & vbCrLf & _
"        IF not exists (SELECT NULL from Sys.extended_properties where class = 1 and name = 'MS_Description' and major_id = OBJECT_ID('eMailAdjuntoEntrada') and minor_id = (SELECT [column_id] FROM SYS.COLUMNS WHERE [name] = 'eMail' AND [object_id] = OBJECT_ID('eMailAdjuntoEntrada'))) " & vbCrLf & _
"        EXEC sys.sp_addextendedproperty @name=N'MS_Description', @value=N'identificador del mail al que está asociado este adjunto' , @level0type=N'SCHEMA',@level0name=N'dbo', @level1type=N'TABLE',@level1name=N'eMailAdjuntoEntrada', @level2type=N'COLUMN',@level2name=N'eMail'" & vbCrLf & _
"        ELSE" & vbCrLf & _
"        EXEC sys.sp_updateextendedproperty @name=N'MS_Description', @value=N'identificador del mail al que está asociado este adjunto' , @level0type=N'SCHEMA',@level0name=N'dbo', @level1type=N'TABLE',@level1name=N'eMailAdjuntoEntrada', @level2type=N'COLUMN',@level2name=N'eMail'" & vbCrLf & _
"        [%GO%]" & vbCrLf & _
"        IF not exists (SELECT NULL from Sys.extended_properties where class = 1 and name = 'MS_Description' and major_id = OBJECT_ID('eMailAdjuntoEntrada') and minor_id = (SELECT [column_id] FROM SYS.COLUMNS WHERE [name] = 'nombre' AND [object_id] = OBJECT_ID('eMailAdjuntoEntrada'))) " & vbCrLf & _
"        EXEC sys.sp_addextendedproperty @name=N'MS_Description', @value=N'Nombre del fichero adjunto recibido' , @level0type=N'SCHEMA',@level0name=N'dbo', @level1type=N'TABLE',@level1name=N'eMailAdjuntoEntrada', @level2type=N'COLUMN',@level2name=N'nombre'" & vbCrLf & _
"        ELSE" & vbCrLf & _
"        EXEC sys.sp_updateextendedproperty @name=N'MS_Description', @value=N'Nombre del fichero adjunto recibido' , @level0type=N'SCHEMA',@level0name=N'dbo', @level1type=N'TABLE',@level1name=N'eMailAdjuntoEntrada', @level2type=N'COLUMN',@level2name=N'nombre'" & vbCrLf & _
"        [%GO%]" & vbCrLf & _
"        IF not exists (SELECT NULL from Sys.extended_properties where class = 1 and name = 'MS_Description' and major_id = OBJECT_ID('eMailAdjuntoEntrada') and minor_id = (SELECT [column_id] FROM SYS.COLUMNS WHERE [name] = 'fecha' AND [object_id] = OBJECT_ID('eMailAdjuntoEntrada'))) " & vbCrLf & _
"        EXEC sys.sp_addextendedproperty @name=N'MS_Description', @value=N'fecha en la que se ha creado este registro' , @level0type=N'SCHEMA',@level0name=N'dbo', @level1type=N'TABLE',@level1name=N'eMailAdjuntoEntrada', @level2type=N'COLUMN',@level2name=N'fecha'" & vbCrLf & _
"        ELSE" & vbCrLf & _
"        EXEC sys.sp_updateextendedproperty @name=N'MS_Description', @value=N'fecha en la que se ha creado este registro' , @level0type=N'SCHEMA',@level0name=N'dbo', @level1type=N'TABLE',@level1name=N'eMailAdjuntoEntrada', @level2type=N'COLUMN',@level2name=N'fecha'" & vbCrLf & _
"        [%GO%]" & vbCrLf & _
"        IF not exists (SELECT NULL from Sys.extended_properties where class = 1 and name = 'MS_Description' and major_id = OBJECT_ID('eMailAdjuntoEntrada') and minor_id = (SELECT [column_id] FROM SYS.COLUMNS WHERE [name] = 'datos' AND [object_id] = OBJECT_ID('eMailAdjuntoEntrada'))) " & vbCrLf & _
"        EXEC sys.sp_addextendedproperty @name=N'MS_Description', @value=N'Contenido del adjunto.Este campo puede declararse como tipo image o tipo text' , @level0type=N'SCHEMA',@level0name=N'dbo', @level1type=N'TABLE',@level1name=N'eMailAdjuntoEntrada', @level2type=N'COLUMN',@level2name=N'datos'" & vbCrLf & _
"        ELSE" & vbCrLf & _
"        EXEC sys.sp_updateextendedproperty @name=N'MS_Description', @value=N'Contenido del adjunto.Este campo puede declararse como tipo image o tipo text' , @level0type=N'SCHEMA',@level0name=N'dbo', @level1type=N'TABLE',@level1name=N'eMailAdjuntoEntrada', @level2type=N'COLUMN',@level2name=N'datos'" & vbCrLf & _
"        [%GO%]" & vbCrLf & _
"" & vbCrLf & _
"        IF not exists (SELECT NULL from Sys.extended_properties where class = 1 and name = 'MS_Description' and major_id = OBJECT_ID('eMailAdjuntoSaliente') and minor_id = (SELECT [column_id] FROM SYS.COLUMNS WHERE [name] = 'id' AND [object_id] = OBJECT_ID('eMailAdjuntoSaliente'))) " & vbCrLf & _
"        EXEC sys.sp_addextendedproperty @name=N'MS_Description', @value=N'Identificador del adjunto a enviar' , @level0type=N'SCHEMA',@level0name=N'dbo', @level1type=N'TABLE',@level1name=N'eMailAdjuntoSaliente', @level2type=N'COLUMN',@level2name=N'id'" & vbCrLf & _
"        ELSE" & vbCrLf & _
"        EXEC sys.sp_updateextendedproperty @name=N'MS_Description', @value=N'Identificador del adjunto a enviar' , @level0type=N'SCHEMA',@level0name=N'dbo', @level1type=N'TABLE',@level1name=N'eMailAdjuntoSaliente', @level2type=N'COLUMN',@level2name=N'id'" & vbCrLf & _
"        [%GO%]" & vbCrLf & _
"        IF not exists (SELECT NULL from Sys.extended_properties where class = 1 and name = 'MS_Description' and major_id = OBJECT_ID('eMailAdjuntoSaliente') and minor_id = (SELECT [column_id] FROM SYS.COLUMNS WHERE [name] = 'eMail' AND [object_id] = OBJECT_ID('eMailAdjuntoSaliente'))) " & vbCrLf & _
"        EXEC sys.sp_addextendedproperty @name=N'MS_Description', @value=N'Identificador del mail al que está asociado el adjunto' , @level0type=N'SCHEMA',@level0name=N'dbo', @level1type=N'TABLE',@level1name=N'eMailAdjuntoSaliente', @level2type=N'COLUMN',@level2name=N'eMail'" & vbCrLf & _
"        ELSE" & vbCrLf & _
"        EXEC sys.sp_updateextendedproperty @name=N'MS_Description', @value=N'Identificador del mail al que está asociado el adjunto' , @level0type=N'SCHEMA',@level0name=N'dbo', @level1type=N'TABLE',@level1name=N'eMailAdjuntoSaliente', @level2type=N'COLUMN',@level2name=N'eMail'" & vbCrLf & _
"        [%GO%]" & vbCrLf & _
"        IF not exists (SELECT NULL from Sys.extended_properties where class = 1 and name = 'MS_Description' and major_id = OBJECT_ID('eMailAdjuntoSaliente') and minor_id = (SELECT [column_id] FROM SYS.COLUMNS WHERE [name] = 'tipoAdjunto' AND [object_id] = OBJECT_ID('eMailAdjuntoSaliente'))) " & vbCrLf & _
"        EXEC sys.sp_addextendedproperty @name=N'MS_Description', @value=N'Tipo de adjunto (Mirar tabla EMailCatTipoAdjunto)' , @level0type=N'SCHEMA',@level0name=N'dbo', @level1type=N'TABLE',@level1name=N'eMailAdjuntoSaliente', @level2type=N'COLUMN',@level2name=N'tipoAdjunto'" & vbCrLf & _
"        ELSE" & vbCrLf & _
"        EXEC sys.sp_updateextendedproperty @name=N'MS_Description', @value=N'Tipo de adjunto (Mirar tabla EMailCatTipoAdjunto)' , @level0type=N'SCHEMA',@level0name=N'dbo', @level1type=N'TABLE',@level1name=N'eMailAdjuntoSaliente', @level2type=N'COLUMN',@level2name=N'tipoAdjunto'" & vbCrLf & _
"        [%GO%]" & vbCrLf & _
"        IF not exists (SELECT NULL from Sys.extended_properties where class = 1 and name = 'MS_Description' and major_id = OBJECT_ID('eMailAdjuntoSaliente') and minor_id = (SELECT [column_id] FROM SYS.COLUMNS WHERE [name] = 'txtsql' AND [object_id] = OBJECT_ID('eMailAdjuntoSaliente'))) " & vbCrLf & _
"        EXEC sys.sp_addextendedproperty @name=N'MS_Description', @value=N'Si el adjunto es de tipo 1 (QUERY), select con el nombre del adjunto,  el contenido del adjunto a enviar' , @level0type=N'SCHEMA',@level0name=N'dbo', @level1type=N'TABLE',@level1name=N'eMailAdjuntoSaliente', @level2type=N'COLUMN',@level2name=N'txtsql'" & vbCrLf & _
"        ELSE" & vbCrLf & _
"        EXEC sys.sp_updateextendedproperty @name=N'MS_Description', @value=N'Si el adjunto es de tipo 1 (QUERY), select con el nombre del adjunto,  el contenido del adjunto a enviar' , @level0type=N'SCHEMA',@level0name=N'dbo', @level1type=N'TABLE',@level1name=N'eMailAdjuntoSaliente', @level2type=N'COLUMN',@level2name=N'txtsql'" & vbCrLf & _
"        [%GO%]" & vbCrLf & _
"        IF not exists (SELECT NULL from Sys.extended_properties where class = 1 and name = 'MS_Description' and major_id = OBJECT_ID('eMailAdjuntoSaliente') and minor_id = (SELECT [column_id] FROM SYS.COLUMNS WHERE [name] = 'rutaLocal' AND [object_id] = OBJECT_ID('eMailAdjuntoSaliente'))) " & vbCrLf & _
"        EXEC sys.sp_addextendedproperty @name=N'MS_Description', @value=N'Si el adjunto es de tipo 2 o 3, ruta del adjunto a enviar. Estos nunca se se borran.' , @level0type=N'SCHEMA',@level0name=N'dbo', @level1type=N'TABLE',@level1name=N'eMailAdjuntoSaliente', @level2type=N'COLUMN',@level2name=N'rutaLocal'" & vbCrLf & _
"        ELSE" & vbCrLf & _
"        EXEC sys.sp_updateextendedproperty @name=N'MS_Description', @value=N'Si el adjunto es de tipo 2 o 3, ruta del adjunto a enviar. Estos nunca se se borran.' , @level0type=N'SCHEMA',@level0name=N'dbo', @level1type=N'TABLE',@level1name=N'eMailAdjuntoSaliente', @level2type=N'COLUMN',@level2name=N'rutaLocal'" & vbCrLf & _
"        [%GO%]" & vbCrLf & _
"        IF not exists (SELECT NULL from Sys.extended_properties where class = 1 and name = 'MS_Description' and major_id = OBJECT_ID('eMailAdjuntoSaliente') and minor_id = (SELECT [column_id] FROM SYS.COLUMNS WHERE [name] = 'borrado' AND [object_id] = OBJECT_ID('eMailAdjuntoSaliente'))) " & vbCrLf & _
"        EXEC sys.sp_addextendedproperty @name=N'MS_Description', @value=N'Indica si el adjunto asociado es de tipo  1 (QUERY ) debe ser borrado tras el envío  o no' , @level0type=N'SCHEMA',@level0name=N'dbo', @level1type=N'TABLE',@level1name=N'eMailAdjuntoSaliente', @level2type=N'COLUMN',@level2name=N'borrado'" & vbCrLf & _
"        ELSE" & vbCrLf & _
"        EXEC sys.sp_updateextendedproperty @name=N'MS_Description', @value=N'Indica si el adjunto asociado es de tipo  1 (QUERY ) debe ser borrado tras el envío  o no' , @level0type=N'SCHEMA',@level0name=N'dbo', @level1type=N'TABLE',@level1name=N'eMailAdjuntoSaliente', @level2type=N'COLUMN',@level2name=N'borrado'" & vbCrLf & _
"        [%GO%]" & vbCrLf & _
"        IF not exists (SELECT NULL from Sys.extended_properties where class = 1 and name = 'MS_Description' and major_id = OBJECT_ID('eMailAdjuntoSaliente') and minor_id = (SELECT [column_id] FROM SYS.COLUMNS WHERE [name] = 'fecha' AND [object_id] = OBJECT_ID('eMailAdjuntoSaliente'))) " & vbCrLf & _
"        EXEC sys.sp_addextendedproperty @name=N'MS_Description', @value=N'Fecha en la que se registra en adjunto' , @level0type=N'SCHEMA',@level0name=N'dbo', @level1type=N'TABLE',@level1name=N'eMailAdjuntoSaliente', @level2type=N'COLUMN',@level2name=N'fecha'" & vbCrLf & _
"        ELSE" & vbCrLf & _
"        EXEC sys.sp_updateextendedproperty @name=N'MS_Description', @value=N'Fecha en la que se registra en adjunto' , @level0type=N'SCHEMA',@level0name=N'dbo', @level1type=N'TABLE',@level1name=N'eMailAdjuntoSaliente', @level2type=N'COLUMN',@level2name=N'fecha'" & vbCrLf & _
"        [%GO%]" & vbCrLf & _
"        IF not exists (SELECT NULL from Sys.extended_properties where class = 1 and name = 'MS_Description' and major_id = OBJECT_ID('eMailAdjuntoSaliente') and minor_id = (SELECT [column_id] FROM SYS.COLUMNS WHERE [name] = 'nombreAdjunto' AND [object_id] = OBJECT_ID('eMailAdjuntoSaliente'))) " & vbCrLf & _
"        EXEC sys.sp_addextendedproperty @name=N'MS_Description', @value=N'Nombre con el que se va a enviar un adjunto si es de tipo URL (Se hizo por los de Reporting Services) para que no haya problemas si viene un nombre raro con caracteres especiales' , @level0type=N'SCHEMA',@level0name=N'dbo', @level1type=N'TABLE',@level1name=N'eMailAdjuntoSaliente', @level2type=N'COLUMN',@level2name=N'nombreAdjunto'" & vbCrLf & _
"        ELSE" & vbCrLf & _
"        EXEC sys.sp_updateextendedproperty @name=N'MS_Description', @value=N'Nombre con el que se va a enviar un adjunto si es de tipo URL (Se hizo por los de Reporting Services) para que no haya problemas si viene un nombre raro con caracteres especiales' , @level0type=N'SCHEMA',@level0name=N'dbo', @level1type=N'TABLE',@level1name=N'eMailAdjuntoSaliente', @level2type=N'COLUMN',@level2name=N'nombreAdjunto'" & vbCrLf & _
"        [%GO%]" & vbCrLf & _
"" & vbCrLf & _
"        IF not exists (SELECT NULL from Sys.extended_properties where class = 1 and name = 'MS_Description' and major_id = OBJECT_ID('eMailCatTipoAdjunto') and minor_id = (SELECT [column_id] FROM SYS.COLUMNS WHERE [name] = 'id' AND [object_id] = OBJECT_ID('eMailCatTipoAdjunto'))) " & vbCrLf & _
"        EXEC sys.sp_addextendedproperty @name=N'MS_Description', @value=N'Es una tabla maestra que establce los tipo de adjuntos que se pueden enviar' , @level0type=N'SCHEMA',@level0name=N'dbo', @level1type=N'TABLE',@level1name=N'eMailCatTipoAdjunto', @level2type=N'COLUMN',@level2name=N'id'" & vbCrLf & _
"        ELSE" & vbCrLf & _
"        EXEC sys.sp_updateextendedproperty @name=N'MS_Description', @value=N'Es una tabla maestra que establce los tipo de adjuntos que se pueden enviar' , @level0type=N'SCHEMA',@level0name=N'dbo', @level1type=N'TABLE',@level1name=N'eMailCatTipoAdjunto', @level2type=N'COLUMN',@level2name=N'id'" & vbCrLf & _
"        [%GO%]" & vbCrLf & _
"" & vbCrLf & _
"        IF not exists (SELECT NULL from Sys.extended_properties where class = 1 and name = 'MS_Description' and major_id = OBJECT_ID('eMailCatTipoPersona') and minor_id = (SELECT [column_id] FROM SYS.COLUMNS WHERE [name] = 'id' AND [object_id] = OBJECT_ID('eMailCatTipoPersona'))) " & vbCrLf & _
"        EXEC sys.sp_addextendedproperty @name=N'MS_Description', @value=N'Es una tabla maestra que establce los tipos remitente/cc/CCC/to para los mails' , @level0type=N'SCHEMA',@level0name=N'dbo', @level1type=N'TABLE',@level1name=N'eMailCatTipoPersona', @level2type=N'COLUMN',@level2name=N'id'" & vbCrLf & _
"        ELSE" & vbCrLf & _
"        EXEC sys.sp_updateextendedproperty @name=N'MS_Description', @value=N'Es una tabla maestra que establce los tipos remitente/cc/CCC/to para los mails' , @level0type=N'SCHEMA',@level0name=N'dbo', @level1type=N'TABLE',@level1name=N'eMailCatTipoPersona', @level2type=N'COLUMN',@level2name=N'id'" & vbCrLf & _
"        [%GO%]" & vbCrLf & _
"        IF not exists (SELECT NULL from Sys.extended_properties where class = 1 and name = 'MS_Description' and major_id = OBJECT_ID('eMailCatTipoPersona') and minor_id = (SELECT [column_id] FROM SYS.COLUMNS WHERE [name] = 'nombre' AND [object_id] = OBJECT_ID('eMailCatTipoPersona'))) " & vbCrLf & _
"        EXEC sys.sp_addextendedproperty @name=N'MS_Description', @value=N'Tipo' , @level0type=N'SCHEMA',@level0name=N'dbo', @level1type=N'TABLE',@level1name=N'eMailCatTipoPersona', @level2type=N'COLUMN',@level2name=N'nombre'" & vbCrLf & _
"        ELSE" & vbCrLf & _
"        EXEC sys.sp_updateextendedproperty @name=N'MS_Description', @value=N'Tipo' , @level0type=N'SCHEMA',@level0name=N'dbo', @level1type=N'TABLE',@level1name=N'eMailCatTipoPersona', @level2type=N'COLUMN',@level2name=N'nombre'" & vbCrLf & _
"        [%GO%]" & vbCrLf & _
"" & vbCrLf & _
"        IF not exists (SELECT NULL from Sys.extended_properties where class = 1 and name = 'MS_Description' and major_id = OBJECT_ID('eMailError') and minor_id = (SELECT [column_id] FROM SYS.COLUMNS WHERE [name] = 'id' AND [object_id] = OBJECT_ID('eMailError'))) " & vbCrLf & _
"        EXEC sys.sp_addextendedproperty @name=N'MS_Description', @value=N'Almacena los errores que se producen en la ejecución de la aplicación. Para ello es necesario que esté activado el modo JDBC en el fichero de proiesdades de log' , @level0type=N'SCHEMA',@level0name=N'dbo', @level1type=N'TABLE',@level1name=N'eMailError', @level2type=N'COLUMN',@level2name=N'id'" & vbCrLf & _
"        ELSE" & vbCrLf & _
"        EXEC sys.sp_updateextendedproperty @name=N'MS_Description', @value=N'Almacena los errores que se producen en la ejecución de la aplicación. Para ello es necesario que esté activado el modo JDBC en el fichero de proiesdades de log' , @level0type=N'SCHEMA',@level0name=N'dbo', @level1type=N'TABLE',@level1name=N'eMailError', @level2type=N'COLUMN',@level2name=N'id'" & vbCrLf & _
"        [%GO%]" & vbCrLf & _
"" & vbCrLf & _
"        IF not exists (SELECT NULL from Sys.extended_properties where class = 1 and name = 'MS_Description' and major_id = OBJECT_ID('eMailEvento') and minor_id = (SELECT [column_id] FROM SYS.COLUMNS WHERE [name] = 'id' AND [object_id] = OBJECT_ID('eMailEvento'))) " & vbCrLf & _
"        EXEC sys.sp_addextendedproperty @name=N'MS_Description', @value=N'Tabla que almacena los eventos que deben lanzarse al realizar se la  recepción/envio de mails.  Con id = 1 identificamos al que debe lanzarse antes de realizarse la recepción/ envío y con id = 2 el que debe ejecutarse después. Puede ser una SELECT o un PROCEDIMINETO ALMACENADO' , @level0type=N'SCHEMA',@level0name=N'dbo', @level1type=N'TABLE',@level1name=N'eMailEvento', @level2type=N'COLUMN',@level2name=N'id'" & vbCrLf & _
"        ELSE" & vbCrLf & _
"        EXEC sys.sp_updateextendedproperty @name=N'MS_Description', @value=N'Tabla que almacena los eventos que deben lanzarse al realizar se la  recepción/envio de mails.  Con id = 1 identificamos al que debe lanzarse antes de realizarse la recepción/ envío y con id = 2 el que debe ejecutarse después. Puede ser una SELECT o un PROCEDIMINETO ALMACENADO' , @level0type=N'SCHEMA',@level0name=N'dbo', @level1type=N'TABLE',@level1name=N'eMailEvento', @level2type=N'COLUMN',@level2name=N'id'" & vbCrLf & _
"        [%GO%]" & vbCrLf & _
"" & vbCrLf & _
"        IF not exists (SELECT NULL from Sys.extended_properties where class = 1 and name = 'MS_Description' and major_id = OBJECT_ID('eMailParametros') and minor_id = (SELECT [column_id] FROM SYS.COLUMNS WHERE [name] = 'clave' AND [object_id] = OBJECT_ID('eMailParametros'))) " & vbCrLf & _
"        EXEC sys.sp_addextendedproperty @name=N'MS_Description', @value=N'Es esta tabla se establecen las mismas propiedades del properties. Si están definidos en los dos sitios prevalecerán los valores dados de alta en esta tabla.' , @level0type=N'SCHEMA',@level0name=N'dbo', @level1type=N'TABLE',@level1name=N'eMailParametros', @level2type=N'COLUMN',@level2name=N'clave'" & vbCrLf & _
"        ELSE" & vbCrLf & _
"        EXEC sys.sp_updateextendedproperty @name=N'MS_Description', @value=N'Es esta tabla se establecen las mismas propiedades del properties. Si están definidos en los dos sitios prevalecerán los valores dados de alta en esta tabla.' , @level0type=N'SCHEMA',@level0name=N'dbo', @level1type=N'TABLE',@level1name=N'eMailParametros', @level2type=N'COLUMN',@level2name=N'clave'" & vbCrLf & _
"        [%GO%]" & vbCrLf & _
"" & vbCrLf & _
"        IF not exists (SELECT NULL from Sys.extended_properties where class = 1 and name = 'MS_Description' and major_id = OBJECT_ID('eMailPersona') and minor_id = (SELECT [column_id] FROM SYS.COLUMNS WHERE [name] = 'id' AND [object_id] = OBJECT_ID('eMailPersona'))) " & vbCrLf & _
"        EXEC sys.sp_addextendedproperty @name=N'MS_Description', @value=N'Identificador' , @level0type=N'SCHEMA',@level0name=N'dbo', @level1type=N'TABLE',@level1name=N'eMailPersona', @level2type=N'COLUMN',@level2name=N'id'" & vbCrLf & _
"        ELSE" & vbCrLf & _
"        EXEC sys.sp_updateextendedproperty @name=N'MS_Description', @value=N'Identificador' , @level0type=N'SCHEMA',@level0name=N'dbo', @level1type=N'TABLE',@level1name=N'eMailPersona', @level2type=N'COLUMN',@level2name=N'id'" & vbCrLf & _
"        [%GO%]" & vbCrLf & _
"" & vbCrLf & _
"        IF not exists (SELECT NULL from Sys.extended_properties where class = 1 and name = 'MS_Description' and major_id = OBJECT_ID('eMailPersona') and minor_id = (SELECT [column_id] FROM SYS.COLUMNS WHERE [name] = 'eMail' AND [object_id] = OBJECT_ID('eMailPersona'))) " & vbCrLf & _
"        EXEC sys.sp_addextendedproperty @name=N'MS_Description', @value=N'Identificador del  mail al que está asociado' , @level0type=N'SCHEMA',@level0name=N'dbo', @level1type=N'TABLE',@level1name=N'eMailPersona', @level2type=N'COLUMN',@level2name=N'eMail'" & vbCrLf & _
"        ELSE" & vbCrLf & _
"        EXEC sys.sp_updateextendedproperty @name=N'MS_Description', @value=N'Identificador del  mail al que está asociado' , @level0type=N'SCHEMA',@level0name=N'dbo', @level1type=N'TABLE',@level1name=N'eMailPersona', @level2type=N'COLUMN',@level2name=N'eMail'" & vbCrLf & _
"        [%GO%]" & vbCrLf & _
"        IF not exists (SELECT NULL from Sys.extended_properties where class = 1 and name = 'MS_Description' and major_id = OBJECT_ID('eMailPersona') and minor_id = (SELECT [column_id] FROM SYS.COLUMNS WHERE [name] = 'tipoPersona' AND [object_id] = OBJECT_ID('eMailPersona'))) " & vbCrLf & _
"        EXEC sys.sp_addextendedproperty @name=N'MS_Description', @value=N'Mirar tabla eMailCatPersona. En el tipo se establece si es destinatoario, remitente, CC, CCC. ' , @level0type=N'SCHEMA',@level0name=N'dbo', @level1type=N'TABLE',@level1name=N'eMailPersona', @level2type=N'COLUMN',@level2name=N'tipoPersona'" & vbCrLf & _
"        ELSE" & vbCrLf & _
"        EXEC sys.sp_updateextendedproperty @name=N'MS_Description', @value=N'Mirar tabla eMailCatPersona. En el tipo se establece si es destinatoario, remitente, CC, CCC. ' , @level0type=N'SCHEMA',@level0name=N'dbo', @level1type=N'TABLE',@level1name=N'eMailPersona', @level2type=N'COLUMN',@level2name=N'tipoPersona'" & vbCrLf & _
"        [%GO%]" & vbCrLf & _
"        IF not exists (SELECT NULL from Sys.extended_properties where class = 1 and name = 'MS_Description' and major_id = OBJECT_ID('eMailPersona') and minor_id = (SELECT [column_id] FROM SYS.COLUMNS WHERE [name] = 'nombre' AND [object_id] = OBJECT_ID('eMailPersona'))) " & vbCrLf & _
"        EXEC sys.sp_addextendedproperty @name=N'MS_Description', @value=N'Dirección de correo del tipo que corresponda' , @level0type=N'SCHEMA',@level0name=N'dbo', @level1type=N'TABLE',@level1name=N'eMailPersona', @level2type=N'COLUMN',@level2name=N'nombre'" & vbCrLf & _
"        ELSE" & vbCrLf & _
"        EXEC sys.sp_updateextendedproperty @name=N'MS_Description', @value=N'Dirección de correo del tipo que corresponda' , @level0type=N'SCHEMA',@level0name=N'dbo', @level1type=N'TABLE',@level1name=N'eMailPersona', @level2type=N'COLUMN',@level2name=N'nombre'" & vbCrLf & _
"        [%GO%]" & vbCrLf & _
"        IF not exists (SELECT NULL from Sys.extended_properties where class = 1 and name = 'MS_Description' and major_id = OBJECT_ID('eMailPersona') and minor_id = (SELECT [column_id] FROM SYS.COLUMNS WHERE [name] = 'fecha' AND [object_id] = OBJECT_ID('eMailPersona'))) " & vbCrLf & _
"        EXEC sys.sp_addextendedproperty @name=N'MS_Description', @value=N'Fecha en la que se ha dado de alta el registro' , @level0type=N'SCHEMA',@level0name=N'dbo', @level1type=N'TABLE',@level1name=N'eMailPersona', @level2type=N'COLUMN',@level2name=N'fecha'" & vbCrLf & _
"        ELSE" & vbCrLf & _
"        EXEC sys.sp_updateextendedproperty @name=N'MS_Description', @value=N'Fecha en la que se ha dado de alta el registro' , @level0type=N'SCHEMA',@level0name=N'dbo', @level1type=N'TABLE',@level1name=N'eMailPersona', @level2type=N'COLUMN',@level2name=N'fecha'" & vbCrLf & _
"        [%GO%]" & vbCrLf & _
"        IF not exists (SELECT NULL from Sys.extended_properties where class = 1 and name = 'MS_Description' and major_id = OBJECT_ID('eMailPersona') and minor_id = (SELECT [column_id] FROM SYS.COLUMNS WHERE [name] = 'alias' AND [object_id] = OBJECT_ID('eMailPersona'))) " & vbCrLf & _
"        EXEC sys.sp_addextendedproperty @name=N'MS_Description', @value=N'En el caso de ser del tipo 2, es decir, el remitente, el alias que queremos que se le muestre al usuario que recibe el mail ' , @level0type=N'SCHEMA',@level0name=N'dbo', @level1type=N'TABLE',@level1name=N'eMailPersona', @level2type=N'COLUMN',@level2name=N'alias'" & vbCrLf & _
"        ELSE" & vbCrLf & _
"        EXEC sys.sp_updateextendedproperty @name=N'MS_Description', @value=N'En el caso de ser del tipo 2, es decir, el remitente, el alias que queremos que se le muestre al usuario que recibe el mail ' , @level0type=N'SCHEMA',@level0name=N'dbo', @level1type=N'TABLE',@level1name=N'eMailPersona', @level2type=N'COLUMN',@level2name=N'alias'" & vbCrLf & _
"        [%GO%]" & vbCrLf & _
"" & vbCrLf & _
"        IF not exists (SELECT NULL from Sys.extended_properties where class = 1 and name = 'MS_Description' and major_id = OBJECT_ID('eMailTipoReunion') and minor_id = (SELECT [column_id] FROM SYS.COLUMNS WHERE [name] = 'idPlan' AND [object_id] = OBJECT_ID('eMailTipoReunion'))) " & vbCrLf & _
"        EXEC sys.sp_addextendedproperty @name=N'MS_Description', @value=N'Identificador PLAN ' , @level0type=N'SCHEMA',@level0name=N'dbo', @level1type=N'TABLE',@level1name=N'eMailTipoReunion', @level2type=N'COLUMN',@level2name=N'idPlan'" & vbCrLf & _
"        ELSE" & vbCrLf & _
"        EXEC sys.sp_updateextendedproperty @name=N'MS_Description', @value=N'Identificador PLAN ' , @level0type=N'SCHEMA',@level0name=N'dbo', @level1type=N'TABLE',@level1name=N'eMailTipoReunion', @level2type=N'COLUMN',@level2name=N'idPlan'" & vbCrLf & _
"        [%GO%]" & vbCrLf & _
"" & vbCrLf & _
"        IF not exists (SELECT NULL from Sys.extended_properties where class = 1 and name = 'MS_Description' and major_id = OBJECT_ID('eMailUrlsEjecutar') and minor_id = (SELECT [column_id] FROM SYS.COLUMNS WHERE [name] = 'otrosparametros' AND [object_id] = OBJECT_ID('eMailUrlsEjecutar'))) " & vbCrLf & _
"        EXEC sys.sp_addextendedproperty @name=N'MS_Description', @value=N'Otros parametros que se queran pasar por GET. Formato: &parametro1=value1&parametro2=value2' , @level0type=N'SCHEMA',@level0name=N'dbo', @level1type=N'TABLE',@level1name=N'eMailUrlsEjecutar', @level2type=N'COLUMN',@level2name=N'otrosparametros'" & vbCrLf & _
"        ELSE" & vbCrLf & _
"        EXEC sys.sp_updateextendedproperty @name=N'MS_Description', @value=N'Otros parametros que se queran pasar por GET. Formato: &parametro1=value1&parametro2=value2' , @level0type=N'SCHEMA',@level0name=N'dbo', @level1type=N'TABLE',@level1name=N'eMailUrlsEjecutar', @level2type=N'COLUMN',@level2name=N'otrosparametros'" & vbCrLf & _
"        [%GO%]" & vbCrLf & _
"" & vbCrLf & _
"        -- TABLAS MAESTRAS " & vbCrLf & _
"        IF (SELECT COUNT(*) from eMailCatTipoPersona where id=1) <= 0" & vbCrLf & _
"		INSERT INTO [dbo].[eMailCatTipoPersona]([id],[nombre],[fecha],[descripcion]) " & vbCrLf & _
"		VALUES (1,'De', '2010-02-11 15:55:04.260', 'En el proceso de recepción: El remitente');       " & vbCrLf & _
"" & vbCrLf & _
"        IF (SELECT COUNT(*) from eMailCatTipoPersona where id=2) <= 0" & vbCrLf & _
"		INSERT INTO [dbo].[eMailCatTipoPersona]([id],[nombre],[fecha],[descripcion]) " & vbCrLf & _
"		VALUES (2,'Para', '2010-02-11 15:55:04.260', 'En el proceso de envío/recepción: El para o destinatario');" & vbCrLf & _
"" & vbCrLf & _
"        IF (SELECT COUNT(*) from eMailCatTipoPersona where id=3) <= 0" & vbCrLf & _
"		INSERT INTO [dbo].[eMailCatTipoPersona]([id],[nombre],[fecha],[descripcion]) " & vbCrLf & _
"		VALUES (3,'Copia', '2010-02-11 15:55:04.260', 'En el proceso de envío/recepción: El con copia');" & vbCrLf & _
"" & vbCrLf & _
"        IF (SELECT COUNT(*) from eMailCatTipoPersona where id=4) <= 0" & vbCrLf & _
"		INSERT INTO [dbo].[eMailCatTipoPersona]([id],[nombre],[fecha],[descripcion]) " & vbCrLf & _
"		VALUES (4,'CopiaOculta', '2010-02-11 15:55:04.260', 'En el proceso de envío: El con copia oculta');        " & vbCrLf & _
"" & vbCrLf & _
"        IF (SELECT COUNT(*) from eMailCatTipoPersona where id=5) <= 0" & vbCrLf & _
"		INSERT INTO [dbo].[eMailCatTipoPersona]([id],[nombre],[fecha],[descripcion]) " & vbCrLf & _
"		VALUES (5,'Remitente', '2010-02-11 15:55:04.260', 'En el proceso de envío: El que aparecerá como remitente');   " & vbCrLf & _
"" & vbCrLf & _
"        IF (SELECT COUNT(*) from eMailCatTipoAdjunto where id=1) <= 0       " & vbCrLf & _
"		INSERT INTO [dbo].[eMailCatTipoAdjunto] ([id],[descripcion]) VALUES (1,'SQL');" & vbCrLf & _
"" & vbCrLf & _
"        IF (SELECT COUNT(*) from eMailCatTipoAdjunto where id=2) <= 0" & vbCrLf & _
"		INSERT INTO [dbo].[eMailCatTipoAdjunto] ([id],[descripcion]) VALUES (2,'DISCO');" & vbCrLf & _
"" & vbCrLf & _
"        IF (SELECT COUNT(*) from eMailCatTipoAdjunto where id=3) <= 0" & vbCrLf & _
"		INSERT INTO [dbo].[eMailCatTipoAdjunto] ([id],[descripcion]) VALUES (3,'URL');" & vbCrLf & _
"" & vbCrLf & _
"        IF (SELECT COUNT(*) from eMailCatTipoAdjunto where id=4) <= 0" & vbCrLf & _
"		INSERT INTO [dbo].[eMailCatTipoAdjunto] ([id],[descripcion]) VALUES (4,'PLAN');" & vbCrLf & _
"        [%GO%] " & vbCrLf

    End Sub
End Class
