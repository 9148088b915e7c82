''' <summary>
''' Replaces the inherited script with one plpgsql DO block that adds each of the five USUARIO
''' columns only when EXISTSCOLUMN does not return 1. Unlike the SQL Server script, contFallos is
''' smallint and fechadesbloqueo is integer.
''' </summary>
Public Class CS_PGSQL_01160_AutenticacionPlan
    Inherits CS_01160_AutenticacionPlan


    Public Sub New(ByVal aFv As Long)
        MyBase.New(aFv)

        scriptSQL = "
DO language plpgsql $$
BEGIN

if not EXISTSCOLUMN('USUARIO','cambiarpassword') = 1 then
ALTER TABLE USUARIO ADD COLUMN cambiarpassword smallint;
end if;

if not EXISTSCOLUMN('USUARIO','caducidadpassword') = 1 then
ALTER TABLE USUARIO ADD COLUMN caducidadpassword integer;
end if;

if not EXISTSCOLUMN('USUARIO','contFallos') = 1 then
ALTER TABLE USUARIO ADD COLUMN contFallos smallint;
end if;

if not EXISTSCOLUMN('USUARIO','fechadesbloqueo') = 1 then
ALTER TABLE USUARIO ADD COLUMN fechadesbloqueo integer;
end if;

if not EXISTSCOLUMN('USUARIO','bloqueado') = 1 then
ALTER TABLE USUARIO ADD COLUMN bloqueado smallint;
end if;

END
$$;
"

    End Sub

End Class
