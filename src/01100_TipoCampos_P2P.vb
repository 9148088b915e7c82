''' <summary>
''' Registers three field types in a form data-type catalog table: Lista (25), Script (26) and
''' workflow (27). Each insert is skipped when its id already exists, so the script can run again
''' without adding duplicates. The SQL Server script does nothing unless the catalog table exists,
''' and it turns IDENTITY_INSERT on around the inserts so the fixed ids can be written. A subclass
''' reuses that text against CFD_TIPODATOS by renaming the table, and a separate Oracle class runs
''' the same inserts in a PL/SQL block.
''' </summary>
Public Class CS_01100_TipoCampos_P2P
  Inherits cScript

  ''' <summary>
  ''' The CFD subclass inherits Descripcion and Nombre unchanged, and it rewrites scriptSQL only
  ''' after this constructor has filled it.
  ''' </summary>
  Public Sub New(ByVal aFv As Long)
    MyBase.New(aFv)
    Me.Descripcion = "Tipos de campos nuevos para usar en P2P"
    Me.Nombre = "01100_TipoCampos_P2P"

    Me.Check = ""

    ' For id 27 the view formula selects a quoted literal instead of [%Campo%], so the view shows
    ' no column value for that field type.
    Me.scriptSQL = "
IF exists (SELECT * FROM sysobjects WHERE type='U' AND name='CATALOGFORMULARIOTIPODATOS')
BEGIN
SET IDENTITY_INSERT [dbo].[CATALOGFORMULARIOTIPODATOS] ON

IF NOT EXISTS (SELECT * FROM [CATALOGFORMULARIOTIPODATOS] WHERE id=25)
INSERT INTO [dbo].[CATALOGFORMULARIOTIPODATOS] ([Id], [Nombre], [TipoSql], [Vinculada], [TipoPGS], [NbTabla], [NbCampoId], [NbCampoTitulo], [SqlInit], [CatalogTipoControl], [Padre], [SqlInitHijo], [SqlLeerRegistro], [TiposCondicion], [Sistema], [FormulaSqlCamposVista], [Valoresfijos]) VALUES (25, N'Lista', N'int', 0, NULL, NULL, NULL, NULL, NULL, 1, NULL, NULL, NULL, N'L', 0, N'[%Campo%] AS [[%AuxTitulo%]]', NULL)

IF NOT EXISTS (SELECT * FROM [CATALOGFORMULARIOTIPODATOS] WHERE id=26)
INSERT INTO [dbo].[CATALOGFORMULARIOTIPODATOS] ([Id], [Nombre], [TipoSql], [Vinculada], [TipoPGS], [NbTabla], [NbCampoId], [NbCampoTitulo], [SqlInit], [CatalogTipoControl], [Padre], [SqlInitHijo], [SqlLeerRegistro], [TiposCondicion], [Sistema], [FormulaSqlCamposVista], [Valoresfijos]) VALUES (26, N'Script', N'varchar(max)', 0, NULL, NULL, NULL, NULL, NULL, 1, NULL, NULL, NULL, N'L', 0, N'[%Campo%] AS [[%AuxTitulo%]]', NULL)

IF NOT EXISTS (SELECT * FROM [CATALOGFORMULARIOTIPODATOS] WHERE id=27)
INSERT INTO [dbo].[CATALOGFORMULARIOTIPODATOS] ([Id], [Nombre], [TipoSql], [Vinculada], [TipoPGS], [NbTabla], [NbCampoId], [NbCampoTitulo], [SqlInit], [CatalogTipoControl], [Padre], [SqlInitHijo], [SqlLeerRegistro], [TiposCondicion], [Sistema], [FormulaSqlCamposVista], [Valoresfijos]) VALUES (27, N'workflow', N'text', 0, NULL, NULL, NULL, NULL, NULL, 1, NULL, NULL, NULL, N'L', 0, N''''' AS [[%AuxTitulo%]]', NULL)

SET IDENTITY_INSERT [dbo].[CATALOGFORMULARIOTIPODATOS] OFF
END
"
  End Sub
End Class
Public Class CS_CFD_01100_TipoCampos_P2P
  Inherits CS_01100_TipoCampos_P2P

  Public Sub New(ByVal aFv As Long)
    MyBase.New(aFv)
    ' Replace changes every occurrence, including the sysobjects check, so
    ' name='CATALOGFORMULARIOTIPODATOS' becomes name='CFD_TIPODATOS' and the existence test
    ' follows the renamed table.
    Me.scriptSQL = Me.scriptSQL.Replace("CATALOGFORMULARIOTIPODATOS", "CFD_TIPODATOS")
  End Sub
End Class
Public Class CS_ORA_01100_TipoCampos_P2P
  Inherits cScript

  ''' <summary>
  ''' Each count(*) into v_ex, followed by an insert only when the count is 0, gives the same per-id
  ''' skip as IF NOT EXISTS in the SQL Server script.
  ''' </summary>
  Public Sub New(ByVal aFv As Long)
    MyBase.New(aFv)
    Me.Descripcion = "Tipos de campos nuevos para usar en P2P"
    Me.Nombre = "01100_TipoCampos_P2P"

    Me.Check = String.Empty

    ' Oracle needs no IDENTITY_INSERT here: Ids are given directly and unlisted columns stay NULL.
    ' The formulas carry no title alias. For ids 26 and 27 the type is clob, and the literal ''''''
    ' stores the two characters ''. Oracle reads '' as NULL.
    Me.scriptSQL = "
DECLARE
  v_ex number := 0;  
BEGIN
  select count(*) into v_ex FROM CFD_TIPODATOS WHERE ID=25;     
  if (v_ex=0) then
      INSERT INTO CFD_TIPODATOS (ID,NOMBRE,TIPOSQL,VINCULADA,CATALOGTIPOCONTROL,TIPOSCONDICION,SISTEMA,FORMULASQLCAMPOSVISTA) VALUES (25,'Lista','int',0,1,'L',0,'[%Campo%]');
  end if;

  select count(*) into v_ex FROM CFD_TIPODATOS WHERE ID=26;     
  if (v_ex=0) then
      INSERT INTO CFD_TIPODATOS (ID,NOMBRE,TIPOSQL,VINCULADA,CATALOGTIPOCONTROL,TIPOSCONDICION,SISTEMA,FORMULASQLCAMPOSVISTA) VALUES (26,'Script','clob',0,1,'L',0,'[%Campo%]');
  end if;  

 select count(*) into v_ex FROM CFD_TIPODATOS WHERE ID=27;     
  if (v_ex=0) then
      INSERT INTO CFD_TIPODATOS (ID,NOMBRE,TIPOSQL,VINCULADA,CATALOGTIPOCONTROL,TIPOSCONDICION,SISTEMA,FORMULASQLCAMPOSVISTA) VALUES (27,'workflow','clob',0,1,'L',0,'''''');
  end if;  
END;
[%GO%] 


"
  End Sub
End Class
