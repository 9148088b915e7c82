''' <summary>
''' Creates five side tables with the same shape, each holding named properties for one kind of form
''' element: form, form field, design element, tab and data type. A row is keyed by the owning
''' element's key plus Propiedad. It stores a literal valor, or a SQL text with a TpSQL mode that
''' controls when that SQL is evaluated. Check lists all five tables with the T* prefix.
''' </summary>
Public Class CS_00100_Propiedades_Avanzadas_Para_formularios
	Inherits cScript

	Public Sub New(ByVal aF As Int64)
		MyBase.New(aF)
		Descripcion = "Añade propiedades avanzadas de formularios"
		Nombre = "00100_Propiedades_Avanzadas_Para_formularios"
           ' The five names here match the five tables the script creates.
           Check = "T*CATALOGFORMULARIODESIGNERTABLAANEXA_PA|T*CATALOGFORMULARIODESIGNER_PA|T*CATALOGFORMULARIODESIGNERELEMENTODISENO_PA|T*CATALOGFORMULARIOTAB_PA|T*CATALOGFORMULARIOTIPODATOS_PA"

		' Each CREATE TABLE has its own IF NOT EXISTS guard, so a database that already has some
		' of the tables gets only the missing ones. The guard also matches views, so an existing
		' view with the same name skips that table. Because the primary key ends in Propiedad, an
		' element holds at most one value per property. For example, CATALOGFORMULARIODESIGNER_PA
		' accepts one row for the key ('F1','Campo1','Visible'). Inserting that key a second time
		' fails with a key violation instead of adding a duplicate.
		scriptSQL = "
----------------------------------------------------
-- SCRIPT CREAR TABLAS PARA NUEVAS PROPIEDADES  --
--
-- Todas las tablas tienen la similar estructura 
-- Clave del elemento al que añaden propiedads : Formulario, Elemento diseño, tab, ..
-- Nombre de la propiedad : Hasta 50caracteres
-- Valor de la propiedad: Hasta 500 caracteres
-- Valor SQL: Sql para determinar el valor dela propiedad. Tambien se utilizará cuando la propiedad en si sea una SQL 
-- Valor TpSQL: Para cuando el valor se determine mediate una SQL se puede indicar cuando se evalua el valor
-- para sucesivas recargas
-- TpSQL=0 o null La SQL Se ejeucta siempre
-- TpSQl=1 Se ejecuta solo cuando se carge por primera vez el elemento. En sucesivas recargas de página se utiliza el valor guardado
----------------------------------------------------

-- PROPIEDADES DEL FORMULARIO
----------------------------------------------------
IF NOT EXISTS (SELECT * FROM sysobjects WHERE (type='U' or type='V')  AND name='CATALOGFORMULARIODESIGNERTABLAANEXA_PA')
CREATE TABLE [dbo].[CATALOGFORMULARIODESIGNERTABLAANEXA_PA](
	[CatalogFormularioDesigner] [varchar](500) NOT NULL,
	[Propiedad] [varchar](50) NOT NULL,
	[valor] [varchar](500) NULL,
	[SQL] [text] NULL,
	[TpSQL] [smallint] NULL,
 CONSTRAINT [PK_CatalogFormularioDesignerTablaAnexa_PA] PRIMARY KEY CLUSTERED 
(
	[CatalogFormularioDesigner] ASC,
	[Propiedad] ASC
)WITH (PAD_INDEX  = OFF, STATISTICS_NORECOMPUTE  = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS  = ON, ALLOW_PAGE_LOCKS  = ON, FILLFACTOR = 90) ON [PRIMARY]
) ON [PRIMARY] TEXTIMAGE_ON [PRIMARY]


---- PROPIEDADES DE LOS CAMPOS DEL FORMULARIO
------------------------------------------------------
IF NOT EXISTS (SELECT * FROM sysobjects WHERE (type='U' or type='V')  AND name='CATALOGFORMULARIODESIGNER_PA')
CREATE TABLE [dbo].[CATALOGFORMULARIODESIGNER_PA](
	[Nombre] [varchar](500) NOT NULL,
	[Campo] [varchar](500) NOT NULL,
	[Propiedad] [varchar](50) NOT NULL,
	[valor] [varchar](500) NULL,
	[SQL] [text] NULL,
	[TpSQL] [smallint] NULL,
 CONSTRAINT [PK_CATALOGFORMULARIODESIGNER_PA] PRIMARY KEY CLUSTERED 
(
	[Nombre] ASC,
	[Campo] ASC,
	[Propiedad] ASC
)WITH (PAD_INDEX  = OFF, STATISTICS_NORECOMPUTE  = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS  = ON, ALLOW_PAGE_LOCKS  = ON) ON [PRIMARY]
) ON [PRIMARY] TEXTIMAGE_ON [PRIMARY]


-- PROPIEDADES DE LOS ELEMENTOS DE DISEÑO
----------------------------------------------------
IF NOT EXISTS (SELECT * FROM sysobjects WHERE (type='U' or type='V')  AND name='CATALOGFORMULARIODESIGNERELEMENTODISENO_PA')
CREATE TABLE [dbo].[CATALOGFORMULARIODESIGNERELEMENTODISENO_PA](
	[EdId] [int] NOT NULL,
	[Propiedad] [varchar](50) NOT NULL,
	[valor] [varchar](500) NULL,
	[SQL] [text] NULL,
	[TpSql] [smallint] NULL,
 CONSTRAINT [PK_CatalogFormularioDesignerElementoDiseno_pa] PRIMARY KEY CLUSTERED 
(
	[EdId] ASC,
	[Propiedad] ASC
)WITH (PAD_INDEX  = OFF, STATISTICS_NORECOMPUTE  = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS  = ON, ALLOW_PAGE_LOCKS  = ON, FILLFACTOR = 90) ON [PRIMARY]
) ON [PRIMARY] TEXTIMAGE_ON [PRIMARY]



-- PROPIEDADES DE LOS TABS
----------------------------------------------------
IF NOT EXISTS (SELECT * FROM sysobjects WHERE (type='U' or type='V')  AND name='CATALOGFORMULARIOTAB_PA')
CREATE TABLE [dbo].[CATALOGFORMULARIOTAB_PA](
	[TabId] [int] NOT NULL,
	[Propiedad] [varchar](50) NOT NULL,
	[valor] [varchar](500) NULL,
	[SQL] [text] NULL,
	[TpSQL] [smallint] NULL,
 CONSTRAINT [PK_CATALOGFORMULARIOTAB_PA] PRIMARY KEY CLUSTERED 
(
	[TabId] ASC,
	[Propiedad] ASC
)WITH (PAD_INDEX  = OFF, STATISTICS_NORECOMPUTE  = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS  = ON, ALLOW_PAGE_LOCKS  = ON) ON [PRIMARY]
) ON [PRIMARY] TEXTIMAGE_ON [PRIMARY]


-- PROPIEDADES DE LOS TIPOS DE DATO
----------------------------------------------------
IF NOT EXISTS (SELECT * FROM sysobjects WHERE (type='U' or type='V')  AND name='CATALOGFORMULARIOTIPODATOS_PA')
CREATE TABLE [dbo].[CATALOGFORMULARIOTIPODATOS_PA](
	[TipoId] [int] NOT NULL,
	[Propiedad] [varchar](50) NOT NULL,
	[valor] [varchar](500) NULL,
	[SQL] [text] NULL,
	[TpSQL] [smallint] NULL,
 CONSTRAINT [PK_CATALOGFORMULARIOTIPODATOS_PA] PRIMARY KEY CLUSTERED 
(
	[TipoId] ASC,
	[Propiedad] ASC
)WITH (PAD_INDEX  = OFF, STATISTICS_NORECOMPUTE  = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS  = ON, ALLOW_PAGE_LOCKS  = ON, FILLFACTOR = 90) ON [PRIMARY]
) ON [PRIMARY] TEXTIMAGE_ON [PRIMARY]
"
	End Sub

End Class
