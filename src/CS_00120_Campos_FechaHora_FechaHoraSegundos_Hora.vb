''' <summary>
''' Adds three data types to CATALOGFORMULARIOTIPODATOS: 5 "Fecha Hora" as char(12), 6 "Fecha Hora
''' Segundos" as char(14) and 7 "Hora" as char(4). Each row is inserted with its fixed Id. The CFD
''' subclass runs the same script against CFD_TIPODATOS.
''' </summary>
Public Class CS_00120_Campos_FechaHora_FechaHoraSegundos_Hora
    Inherits cScript

    Public Sub New(ByVal aF As Int64)
        MyBase.New(aF)
        Descripcion = "Campos Hora, Fecha-Hora, Fecha-Hora-Segundos"
        Nombre = "00120 Campos FechaHora FechaHoraSegundos Hora"
        Check = ""

        ' IDENTITY_INSERT is turned on because the rows need fixed Ids (5, 6 and 7) in an identity
        ' column, and it is turned off again at the end. Each INSERT is guarded by its own Id, so
        ' a rerun skips rows that already exist. The guard checks only the Id, so an Id already
        ' used by another type is left unchanged.
        scriptSQL = "
SET IDENTITY_INSERT [dbo].[CATALOGFORMULARIOTIPODATOS] ON
IF NOT EXISTS (SELECT * FROM [CATALOGFORMULARIOTIPODATOS] WHERE id=5)
INSERT INTO [dbo].[CATALOGFORMULARIOTIPODATOS] ([Id], [Nombre], [TipoSql], [Vinculada], [TipoPGS], [NbTabla], [NbCampoId], [NbCampoTitulo], [SqlInit], [CatalogTipoControl], [Padre], [SqlInitHijo], [SqlLeerRegistro], [TiposCondicion], [Sistema], [FormulaSqlCamposVista], [Valoresfijos]) VALUES (5, N'Fecha Hora', N'char(12)', 0, NULL, NULL, NULL, NULL, NULL, 1, NULL, NULL, NULL, N'=!L', 0, N'[%Campo%] AS [[%AuxTitulo%]]', NULL)

IF NOT EXISTS (SELECT * FROM [CATALOGFORMULARIOTIPODATOS] WHERE id=6)
INSERT INTO [dbo].[CATALOGFORMULARIOTIPODATOS] ([Id], [Nombre], [TipoSql], [Vinculada], [TipoPGS], [NbTabla], [NbCampoId], [NbCampoTitulo], [SqlInit], [CatalogTipoControl], [Padre], [SqlInitHijo], [SqlLeerRegistro], [TiposCondicion], [Sistema], [FormulaSqlCamposVista], [Valoresfijos]) VALUES (6, N'Fecha Hora Segundos', N'char(14)', 0, NULL, NULL, NULL, NULL, NULL, 1, NULL, NULL, NULL, N'=!L', 0, N'[%Campo%] AS [[%AuxTitulo%]]', NULL)

IF NOT EXISTS (SELECT * FROM [CATALOGFORMULARIOTIPODATOS] WHERE id=7)
INSERT INTO [dbo].[CATALOGFORMULARIOTIPODATOS] ([Id], [Nombre], [TipoSql], [Vinculada], [TipoPGS], [NbTabla], [NbCampoId], [NbCampoTitulo], [SqlInit], [CatalogTipoControl], [Padre], [SqlInitHijo], [SqlLeerRegistro], [TiposCondicion], [Sistema], [FormulaSqlCamposVista], [Valoresfijos]) VALUES (7, N'Hora', N'char(4)', 0, NULL, NULL, NULL, NULL, NULL, 1, NULL, NULL, NULL, N'=!L', 0, N'[%Campo%] AS [[%AuxTitulo%]]', NULL)

SET IDENTITY_INSERT [dbo].[CATALOGFORMULARIOTIPODATOS] OFF
"
    End Sub

End Class

''' <summary>
''' Same three types for databases whose type table is named CFD_TIPODATOS.
''' </summary>
Public Class CFD_CS_00120_Campos_FechaHora_FechaHoraSegundos_Hora
    Inherits CS_00120_Campos_FechaHora_FechaHoraSegundos_Hora

    Public Sub New(ByVal aF As Int64)
        MyBase.New(aF)
        ' Replace changes every occurrence of the table name, in the IDENTITY_INSERT statements
        ' and in the WHERE guards as well as in the INSERTs.
        scriptSQL = scriptSQL.Replace("CATALOGFORMULARIOTIPODATOS", "CFD_TIPODATOS")
    End Sub

End Class
