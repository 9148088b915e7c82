''' <summary>
''' Installs two scalar SQL functions, EXISTSCOLUMN and EXISTSTABLE, that other upgrade scripts call
''' to test the schema before changing it, as CS_01060_CamposSemaforo does with EXISTSCOLUMN. Each
''' function returns a COUNT(*) from the system catalog, so a missing object gives 0. Check names
''' both functions with the F* prefix. The PostgreSQL subclass keeps the base constructor's
''' Descripcion, Nombre and Check and replaces only scriptSQL with plpgsql versions.
''' </summary>
Public Class CS_00000_Exists
	Inherits cScript

	Public Sub New(ByVal aFv As Int64)
		MyBase.New(aFv)
		Descripcion = "Funciones para actualizacion de Plan"
		Nombre = "00000 Exists"
		Check = "F*EXISTSCOLUMN|F*EXISTSTABLE"
		' Each function is dropped before it is created, so rerunning the script replaces it
		' instead of failing. CREATE FUNCTION must open its own batch in SQL Server, so a [%GO%]
		' marker sits between the DROP and the CREATE. The counts are not filtered by schema, so a
		' name found in two schemas returns 2, and callers compare the result to 0.
		scriptSQL = "
-- =============================================
-- Author:		XYZ
-- Create date: 20171009
-- Description:	Devuelve 1 si existe la columna
-- =============================================
if exists (select * from sys.objects where name='EXISTSCOLUMN' and Type='FN')
DROP FUNCTION dbo.EXISTSCOLUMN
[%GO%]

CREATE FUNCTION dbo.EXISTSCOLUMN
(@Tab varchar(100), @col varchar(100))
RETURNS int
AS
BEGIN	
	DECLARE @R int
	SELECT @R=COUNT(*) FROM sys.columns  C
    JOIN sys.tables T on T.object_id=C.Object_id
    WHERE C.name = @col and T.name=@Tab	
	RETURN @R
END
[%GO%]

-- =============================================
-- Author:		XYZ
-- Create date: 20171009
-- Description:	Devuelve 1 si existe la tabla
-- =============================================
if (exists (select * from sys.objects where name='EXISTSTABLE' and Type='FN'))
DROP FUNCTION dbo.EXISTSTABLE
[%GO%]

CREATE FUNCTION dbo.EXISTSTABLE
(@Tab varchar(100))
RETURNS int
AS
BEGIN
	DECLARE @R int
	SELECT @R=COUNT(*) FROM sys.tables 
    WHERE name=@Tab
	RETURN @R
END
"
	End Sub

End Class

''' <summary>
''' PostgreSQL variant of the same two existence functions.
''' </summary>
Public Class CS_PGSQL_00000_Exists
	Inherits CS_00000_Exists

	Public Sub New(ByVal aFv As Int64)
		MyBase.New(aFv)
		' DROP FUNCTION IF EXISTS gives the argument types because PostgreSQL tells functions
		' apart by signature. ilike makes the name match case-insensitive, and the search is
		' limited to current_schema().
		scriptSQL = "
-- =============================================
-- Author:		QRS
-- Create date: 20180607
-- Description:	Devuelve 1 si existe la columna
-- =============================================
DROP FUNCTION IF EXISTS EXISTSCOLUMN(character varying,character varying)
[%GO%]

CREATE FUNCTION EXISTSCOLUMN
(
	Tab character varying(100), 
	col character varying(100)
)
RETURNS integer
AS $$
DECLARE
	R integer;
BEGIN	
	SELECT count(*) INTO R FROM information_schema.columns where table_schema = current_schema()
	and table_name ilike Tab and column_name ilike col;    	
	RETURN R;
END
$$ LANGUAGE plpgsql;
[%GO%]

-- =============================================
-- Author:		QRS
-- Create date: 20180607
-- Description:	Devuelve 1 si existe la tabla
-- =============================================
DROP FUNCTION IF EXISTS EXISTSTABLE(character varying)
[%GO%]

CREATE FUNCTION EXISTSTABLE
(
	Tab character varying(100)
)
RETURNS integer
AS $$
DECLARE 
	R integer;
BEGIN	
	SELECT COUNT(*) into R FROM information_schema.tables 
    WHERE table_schema = current_schema() and table_name ilike Tab;
	RETURN R;
END
$$ LANGUAGE plpgsql;
"
	End Sub

End Class
