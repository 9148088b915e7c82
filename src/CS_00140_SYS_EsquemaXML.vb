' Registers a setup script that creates two SQL Server tables, a schema list and a table of its
' files, each only when no object of that name exists yet. The constructor passes aF to the base
' class, then sets the description, name, check list and SQL text.
Imports _Comunes

Public Class CS_00140_SYS_EsquemaXML
    Inherits cScript

    Public Sub New(ByVal aF As Long)
        MyBase.New(aF)

        Descripcion = "Esquema XML para Responsive"
        Nombre = "00140_SYS_EsquemaXML"

        Check = "T*SYS_EsquemaXML|T*SYS_EsquemaXML_archivo" 'Array con los elementos y tablas que se deben de tener para considerar correcto el Script

        ' The existence tests match any object type by name, so a same-named view also skips
        ' creation. SYS_EsquemaXML ids start at 0 (IDENTITY(0,1)), while file ids start at 1.
        Me.scriptSQL = "
IF (SELECT COUNT(*) FROM sysobjects WHERE name='SYS_EsquemaXML') <= 0 
CREATE TABLE [dbo].[SYS_EsquemaXML](
	[id] [INT] IDENTITY(0,1) NOT NULL,
	[nombre] [VARCHAR](255) NOT NULL,
	[tipoubicacion] [SMALLINT] NULL,
	[descripcion] [TEXT] NULL,
	[xdefecto] [SMALLINT] NULL,
 CONSTRAINT [PK_SYS_EsquemaXML] PRIMARY KEY CLUSTERED 
(
	[id] ASC
)WITH (PAD_INDEX = OFF, STATISTICS_NORECOMPUTE = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS = ON, ALLOW_PAGE_LOCKS = ON) ON [PRIMARY]
) ON [PRIMARY] TEXTIMAGE_ON [PRIMARY]
[%GO%]

IF (SELECT COUNT(*) FROM sysobjects WHERE name='SYS_EsquemaXML_archivo') <= 0 
CREATE TABLE [dbo].[SYS_EsquemaXML_archivo](
	[id] [INT] IDENTITY(1,1) NOT NULL,
	[idesquema] [INT] NOT NULL,
	[nombre] [VARCHAR](255) NOT NULL,
	[xml] [XML] NULL,
	[imagen] [IMAGE] NULL,
 CONSTRAINT [PK_SYS_EsquemaXML_archivo] PRIMARY KEY CLUSTERED 
(
	[id] ASC
)WITH (PAD_INDEX = OFF, STATISTICS_NORECOMPUTE = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS = ON, ALLOW_PAGE_LOCKS = ON) ON [PRIMARY]
) ON [PRIMARY] TEXTIMAGE_ON [PRIMARY]

[%GO%]
"

    End Sub

End Class
