''' <summary>
''' Creates the SYS_TOKENACCESOS table, keyed by token, only if no table or view has that name yet.
''' Check names the table with the T* prefix.
''' </summary>
Public Class CS_00020_SYS_TokenAccesos
	Inherits cScript

	Public Sub New(ByVal aF As Int64)
		MyBase.New(aF)
		Descripcion = "Añadir funcionalidad para tokens"
		Nombre = "00020_SYS_TokenAccesos"
           Check = "T*SYS_TOKENACCESOS"

		' The default constraints sit inside the same BEGIN...END as the CREATE TABLE, so they are
		' added only when the table is new. A rerun therefore does not try to add constraint names
		' that already exist. The newid() default gives a 36-character string, which fits in
		' varchar(50).
		scriptSQL = "

IF NOT EXISTS (SELECT * FROM sysobjects WHERE (type='U' or type='V')  AND name='SYS_TOKENACCESOS')
BEGIN 
CREATE TABLE [dbo].[SYS_TOKENACCESOS](
	[token] [varchar](50) NOT NULL,
	[tipo] [int] NOT NULL,
	[accion] [varchar](50) NULL,
	[contrato] [int] NULL,
	[Datos] [varchar](3000) NULL,
	[fecha] [datetime] NULL,
	[habilitado] [int] NULL,
 CONSTRAINT [PK_SYS_TK] PRIMARY KEY CLUSTERED 
(
	[token] ASC
)WITH (PAD_INDEX  = OFF, STATISTICS_NORECOMPUTE  = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS  = ON, ALLOW_PAGE_LOCKS  = ON) ON [PRIMARY]
) ON [PRIMARY]

ALTER TABLE [dbo].[SYS_TOKENACCESOS] ADD  CONSTRAINT [DF_SYS_TK_token]  DEFAULT (newid()) FOR [token]
ALTER TABLE [dbo].[SYS_TOKENACCESOS] ADD  CONSTRAINT [DF_SYS_TK_tipo]  DEFAULT ((0)) FOR [tipo]
ALTER TABLE [dbo].[SYS_TOKENACCESOS] ADD  CONSTRAINT [DF_SYS_TOKENACCESOS_fecha]  DEFAULT (getdate()) FOR [fecha]
ALTER TABLE [dbo].[SYS_TOKENACCESOS] ADD  CONSTRAINT [DF_SYS_TOKENACCESOS_habilitado]  DEFAULT ((1)) FOR [habilitado]

END
"
	End Sub

End Class
