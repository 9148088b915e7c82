''' <summary>
''' Adds five nullable columns to the USUARIO table on SQL Server (two smallint, two int and one
''' numeric(12,0)), each only when dbo.ExistsColumn reports it missing, so the script can run again
''' on an upgraded database. Check lists the same five columns, and the Oracle and PostgreSQL
''' classes derive from this one and replace only scriptSQL.
''' </summary>
Public Class CS_01160_AutenticacionPlan
    Inherits cScript


    Public Sub New(ByVal aFv As Long)
        MyBase.New(aFv)

        Opcional = True
        Descripcion = "Mejoras de seguridad en la autenticación Plan: Caducidad password, bloqueo, etc."
        Nombre = "01160_AutenticacionPlan"
        Check = "C*USUARIO*cambiarpassword,caducidadpassword,contFallos,fechadesbloqueo,bloqueado"

        scriptSQL = "
if (dbo.ExistsColumn('USUARIO','cambiarpassword')=0)
ALTER TABLE [dbo].USUARIO ADD [cambiarpassword] [smallint] NULL
[%GO%]
if (dbo.ExistsColumn('USUARIO','caducidadpassword')=0)
ALTER TABLE [dbo].USUARIO ADD [caducidadpassword] [int] NULL
[%GO%]
if (dbo.ExistsColumn('USUARIO','contFallos')=0)
ALTER TABLE [dbo].USUARIO ADD [contFallos] [int] NULL
[%GO%]
if (dbo.ExistsColumn('USUARIO','fechadesbloqueo')=0)
ALTER TABLE [dbo].USUARIO ADD [fechadesbloqueo] numeric(12,0) NULL
[%GO%]
if (dbo.ExistsColumn('USUARIO','bloqueado')=0)
ALTER TABLE [dbo].USUARIO ADD [bloqueado] [smallint] NULL
[%GO%]
"

    End Sub

End Class
