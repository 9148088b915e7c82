Imports _Comunes

Public Class CS_00150_CATALOGPRO
    Inherits cScript

    Public Sub New(ByVal aF As Long)
        MyBase.New(aF)

        Descripcion = "Procedimientos para Javascript (CATALOGPRO)"
        Nombre = "00150_CATALOGPRO"
        Check = "T*CATALOGPRO"
        ' A view named CATALOGPRO also counts as present. This table has no primary key, so
        ' duplicate nombre values are accepted.
        scriptSQL = "
IF NOT EXISTS (SELECT * FROM sysobjects WHERE (type='U' or type='V')  AND name='CATALOGPRO')
CREATE TABLE [dbo].[CATALOGPRO]
(
[nombre] [varchar] (50) NOT NULL,
[value] [text] NULL,
[tipo] [int] NOT NULL CONSTRAINT [DF_CATALOGPRO_tipo] DEFAULT ((0))
)
"
    End Sub
End Class



Public Class CS_ORA_00150_CATALOGPRO
    Inherits cScript
    Public Sub New(ByVal aF As Long)
        MyBase.New(aF)

        Descripcion = "Procedimientos para Javascript (CATALOGPRO)"
        Nombre = "00150_CATALOGPRO"
        Check = "T*CATALOGPRO"

        ' USER_TABLES is matched on the uppercase name Oracle stores. The doubled quotes yield the
        ' quoted column "VALUE". NOMBRE is a primary key here, so duplicate names are rejected.
        scriptSQL = "
DECLARE
  v_ex number := 0;    
BEGIN
  Select count(*) into v_ex FROM USER_TABLES WHERE table_name='CATALOGPRO';     
  if (v_ex=0) then
      execute immediate 'CREATE TABLE CATALOGPRO (NOMBRE VARCHAR2(50) NOT NULL,""VALUE"" CLOB NULL,TIPO NUMERIC(10,0) NOT NULL,CONSTRAINT PK_CATALOGPRO PRIMARY KEY (NOMBRE))';
  end if; 
END;
"
    End Sub
End Class
