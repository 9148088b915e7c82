''' <summary>
''' Creates WF_CATALOGPROCESOBOTON, an identity-keyed table of configurable process buttons, if no
''' table or view with that name exists. The CFD subclass creates the table as WF_CTPROCESOBOTON
''' instead and adds a view with the original name.
''' </summary>
Public Class cS_00010_PWCatalogProcesoBoton
	Inherits cScript

	Public Sub New(ByVal aF As Int64)
		MyBase.New(aF)
		Descripcion = "Añade botones personalizables en los procesos"
		Nombre = "000010 PWCatalogProcesoBoton"
           Check = "T*WF_CATALOGPROCESOBOTON"

		scriptSQL = "
IF NOT EXISTS (SELECT * FROM sysobjects WHERE (type='U' or type='V')  AND name='WF_CATALOGPROCESOBOTON')
CREATE TABLE [dbo].[WF_CATALOGPROCESOBOTON](
	[Id] [INT] IDENTITY(1,1) NOT NULL,
	[Tipo] [INT] NOT NULL,
	[CatalogProceso] [INT] NULL,
	[CatalogFase] [INT] NULL,
	[SQLTitulo] [TEXT] NULL,
	[SQLTooltip] [TEXT] NULL,
	[Grupo] [INT] NULL,
	[Orden] [INT] NULL,
	[SQLAccion] [TEXT] NULL,
	[SQLAcceso] [TEXT] NULL,
 CONSTRAINT [PK_WF_CatalogProcesoBoton] PRIMARY KEY CLUSTERED 
(
	[Id] ASC
)WITH (PAD_INDEX = OFF, STATISTICS_NORECOMPUTE = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS = ON, ALLOW_PAGE_LOCKS = ON) ON [PRIMARY]
) ON [PRIMARY] TEXTIMAGE_ON [PRIMARY]
"
	End Sub
End Class

Public Class CFD_CS_00010_PWCatalogProcesoBoton
	Inherits cS_00010_PWCatalogProcesoBoton

	Public Sub New(ByVal aF As Int64)
		MyBase.New(aF)
		Check = "T*WF_CTPROCESOBOTON"
           ' Renaming the table also renames the guard. The view is appended after a [%GO%] marker
           ' because CREATE VIEW must start its own batch, and it lets code that reads
           ' WF_CATALOGPROCESOBOTON see the renamed table.
           scriptSQL = scriptSQL.Replace("WF_CATALOGPROCESOBOTON", "WF_CTPROCESOBOTON") & vbCrLf & "[%GO%]" & vbCrLf & _
           "CREATE VIEW WF_CATALOGPROCESOBOTON AS SELECT * FROM WF_CTPROCESOBOTON "
	End Sub

End Class
