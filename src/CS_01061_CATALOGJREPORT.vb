''' <summary>
''' Creates the catalogJreport table on SQL Server when sysobjects holds no user table or view named
''' CATALOGJREPORT, so a rerun leaves an existing table untouched. Rows get an identity id as the
''' clustered primary key, a required contrato, and optional nombre, fnew, fact and text datos
''' columns.
''' </summary>
Public Class CS_01061_CATALOGJREPORT
  Inherits cScript

  Public Sub New(ByVal aF As Long)
    MyBase.New(aF)
    Me.Descripcion = "Campos Semáforo para procesos"
    Me.Nombre = "01061_CATALOGJREPORT"

    ' A single T entry naming the table the script creates.
    Me.Check = "T*CATALOGJREPORT"

    ' FILLFACTOR = 80 leaves a fifth of each primary-key index page free when the index is built.
    Me.scriptSQL = "
/***************************************************************************************/
/****** Object:  Table [dbo].[catalogJreport]    Script Date: 03/11/2017 10:15:48 ******/
/****** Creador XYZ ******/
/****** Tabla para guardar la personalización de los informes de Jasper report */
/***************************************************************************************/
IF NOT EXISTS (SELECT * FROM sysobjects WHERE (type='U' or type='V')  AND name='CATALOGJREPORT')
CREATE TABLE [dbo].[catalogJreport](
	[id] [int] IDENTITY(1,1) NOT NULL,
	[contrato] [int] NOT NULL,
	[nombre] [varchar](255) NULL,
	[fnew] [numeric](12, 0) NULL,
	[fact] [numeric](12, 0) NULL,
	[datos] [text] NULL,
 CONSTRAINT [PK_CATALOGJREPORT] PRIMARY KEY CLUSTERED 
(
	[id] ASC
)WITH (PAD_INDEX = OFF, STATISTICS_NORECOMPUTE = ON, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS = ON, ALLOW_PAGE_LOCKS = ON, FILLFACTOR = 80) ON [PRIMARY]
) ON [PRIMARY] TEXTIMAGE_ON [PRIMARY]
"
  End Sub
End Class
