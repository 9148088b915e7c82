''' <summary>
''' Registers data type 23, "Editor HTML", stored as text, in the type catalog, and does so only
''' when that catalog table exists. The CFD subclass points the same script at CFD_TIPODATOS.
''' </summary>
Public Class CS_00121_Editor_HTML
    Inherits cScript

    Public Sub New(ByVal aF As Int64)
        MyBase.New(aF)
        Descripcion = "Editor de HTML"
        Nombre = "00121_Editor_HTM"
        Check = String.empty

        ' The outer IF makes the script do nothing on databases without the table. In the view
        ' formula, substring over datalength returns the whole text column with the fixed
        ' character put in front of it.
        scriptSQL = "
IF exists (SELECT * FROM sysobjects WHERE type='U' AND name='CATALOGFORMULARIOTIPODATOS')
BEGIN
SET IDENTITY_INSERT [dbo].[CATALOGFORMULARIOTIPODATOS] ON

IF NOT EXISTS (SELECT * FROM [CATALOGFORMULARIOTIPODATOS] WHERE id=23)
INSERT INTO [dbo].[CATALOGFORMULARIOTIPODATOS] ([Id], [Nombre], [TipoSql], [Vinculada], [TipoPGS], [NbTabla], [NbCampoId], [NbCampoTitulo], [SqlInit], [CatalogTipoControl], [Padre], [SqlInitHijo], [SqlLeerRegistro], [TiposCondicion], [Sistema], [FormulaSqlCamposVista], [Valoresfijos]) VALUES (23, N'Editor HTML', N'text', 0, NULL, NULL, NULL, NULL, NULL, 1, NULL, NULL, NULL, N'L', 0, N'''ƒ'' +substring([%Campo%],1,datalength([%Campo%])) AS [[%AuxTitulo%]]', NULL)

SET IDENTITY_INSERT [dbo].[CATALOGFORMULARIOTIPODATOS] OFF
END
"
    End Sub

End Class

Public Class CFD_CS_00121_Editor_HTML
    Inherits CS_00121_Editor_HTML

    Public Sub New(ByVal aF As Int64)
        MyBase.New(aF)
        ' The table-existence check is renamed too, so the subclass tests for CFD_TIPODATOS.
        scriptSQL = scriptSQL.Replace("CATALOGFORMULARIOTIPODATOS", "CFD_TIPODATOS")
    End Sub

End Class
