''' <summary>
''' Adds FechaHoraIniFaseActual to WF_Proceso and Semaforo to WF_HistorialProceso, each only when
''' dbo.EXISTSCOLUMN returns 0. This needs the 00000 Exists function installed first.
''' </summary>
Public Class CS_01060_CamposSemaforo
	Inherits cScript

	Public Sub New(ByVal aF As Int64)
		MyBase.New(aF)
		Descripcion = "Campos Semaforo para procesos"
		Nombre = "01060_CamposSemáforo"
	Check = "C*WF_Proceso*FechaHoraIniFaseActual|C*WF_HistorialProceso*Semaforo"
		scriptSQL = "
IF(dbo.EXISTSCOLUMN('WF_Proceso','FechaHoraIniFaseActual')=0)
ALTER TABLE dbo.WF_Proceso ADD FechaHoraIniFaseActual char(12) NULL
[%GO%]

IF(dbo.EXISTSCOLUMN('WF_HistorialProceso','Semaforo')=0)
ALTER TABLE dbo.WF_HistorialProceso ADD Semaforo int NULL
"
	End Sub

End Class
