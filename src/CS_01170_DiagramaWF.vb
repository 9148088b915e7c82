''' <summary>
''' Registers data type 28, "workflow", in the type catalog, with one subclass per target. The base
''' class writes to CATALOGFORMULARIOTIPODATOS on SQL Server, the CFD subclass renames it to
''' CFD_TIPODATOS, and the Oracle and PostgreSQL subclasses replace the script with an anonymous
''' block. Every variant counts the rows with Id 28 first and inserts only when the count is zero.
''' </summary>
Public Class CS_01170_DiagramaWF
	Inherits cScript

	Public Sub New(ByVal aFv As Int64)
		MyBase.New(aFv)
		Descripcion = "Vista del Grafico del Proceso"
		Nombre = "CS_01170_DiagramaWF"
		Check = String.empty

		' In N''''' each doubled quote is one quote, so the stored view formula is '' AS
		' [[%AuxTitulo%]], which selects an empty string as the title column.
		scriptSQL = "
IF exists (SELECT * FROM sysobjects WHERE type='U' AND name='CATALOGFORMULARIOTIPODATOS')
BEGIN
SET IDENTITY_INSERT [dbo].[CATALOGFORMULARIOTIPODATOS] ON

IF NOT EXISTS (SELECT * FROM [CATALOGFORMULARIOTIPODATOS] WHERE id=28)
INSERT INTO [dbo].[CATALOGFORMULARIOTIPODATOS] ([Id], [Nombre], [TipoSql], [Vinculada], [TipoPGS], [NbTabla], [NbCampoId], [NbCampoTitulo], [SqlInit], [CatalogTipoControl], [Padre], [SqlInitHijo], [SqlLeerRegistro], [TiposCondicion], [Sistema], [FormulaSqlCamposVista], [Valoresfijos]) VALUES (28, N'workflow', N'text', 0, NULL, NULL, NULL, NULL, NULL, 1, NULL, NULL, NULL, N'L', 0, N''''' AS [[%AuxTitulo%]]', NULL)

SET IDENTITY_INSERT [dbo].[CATALOGFORMULARIOTIPODATOS] OFF
END
"
	End Sub

End Class

Public Class CS_CFD_01170_DiagramaWF
	Inherits CS_01170_DiagramaWF

	Public Sub New(ByVal aFv As Int64)
		MyBase.New(aFv)
		scriptSQL = scriptSQL.Replace("CATALOGFORMULARIOTIPODATOS", "CFD_TIPODATOS")
	End Sub

End Class

Public Class CS_ORA_01170_DiagramaWF
	Inherits CS_01170_DiagramaWF

	Public Sub New(ByVal aFv As Int64)
		MyBase.New(aFv)

		' Only the non-null columns are listed, and the type is clob. Here '''''' stores just ''
		' as the formula, with no alias.
		scriptSQL = "
DECLARE
  v_ex number := 0;  
BEGIN  
 select count(*) into v_ex FROM CFD_TIPODATOS WHERE ID=28;     
  if (v_ex=0) then
      INSERT INTO CFD_TIPODATOS (ID,NOMBRE,TIPOSQL,VINCULADA,CATALOGTIPOCONTROL,TIPOSCONDICION,SISTEMA,FORMULASQLCAMPOSVISTA) 
      VALUES (28,'WorkFlow','clob',0,1,'L',0,'''''');
  end if;  
END;"

	End Sub

End Class

Public Class CS_PGSQL_01170_DiagramaWF
	Inherits CS_01170_DiagramaWF

	Public Sub New(ByVal aFv As Int64)
		MyBase.New(aFv)

		' A DO block is needed because plain PostgreSQL SQL has no IF. The INSERT stores the same
		' values as the SQL Server row except for the formula, which is just ''.
		scriptSQL = "
DO language plpgsql $$
DECLARE
	v_ex int := 0;
BEGIN
  select count(*) into v_ex FROM CFD_TIPODATOS WHERE ID = 28;     
  if (v_ex = 0) then
      INSERT INTO CFD_TIPODATOS (ID,NOMBRE,TIPOSQL,VINCULADA,CATALOGTIPOCONTROL,TIPOSCONDICION,SISTEMA,FORMULASQLCAMPOSVISTA) 
	  VALUES (28,'workflow','text',0,1,'L',0,'''''');
  end if;  
END $$;
"

	End Sub

End Class
