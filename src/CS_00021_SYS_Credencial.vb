' Sets up the script that creates the SYS_CREDENCIAL table. The constructor fills a description, a
' name, a "T*" Check entry that names only that table, and the CREATE TABLE text.
Option Strict Off
Imports System

Public Class CS_00021_SYS_Credencial
    Inherits cScript

    Public Sub New(ByVal aF As Long)
        MyBase.New(aF)
        Descripcion = "Añadir funcionalidad para tokens"
        Nombre = "00021_SYS_Credencial"
        Check = "T*SYS_CREDENCIAL"

        scriptSQL = vbCrLf & _
        "    CREATE TABLE [dbo].[SYS_CREDENCIAL](" & vbCrLf & _
        vbTab & "[credencial] [varchar](890) NULL," & vbCrLf & _
        vbTab & "[tipo] [int] NOT NULL," & vbCrLf & _
        vbTab & "[Contrato] [int] NOT NULL," & vbCrLf & _
        vbTab & "[fecha] [datetime] NOT NULL," & vbCrLf & _
        vbTab & "[URL] [text] NOT NULL) "
    End Sub

End Class
