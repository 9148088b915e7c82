''' <summary>
''' Añade nuevos campos a tablas que se han olvidado y revisa que el catálogo está actualizado
''' </summary>
''' <remarks></remarks>
Public Class CS_00011_Revision
    Inherits cScript
    ''' <summary>
    ''' aF goes unchanged to cScript, which keeps it as Fversion. cUpd.CheckAll adopts that number
    ''' as the reached version only when this step's checks pass and no earlier step in the list is
    ''' pending.
    ''' </summary>
    Public Sub New(ByVal aF As Long)
        MyBase.New(aF)
        Me.Descripcion = "Revision de columnas no utililzadas"
        Me.Nombre = "00001_Revision"
        ' Check uses the format parsed by cScript.exists. Each '|' entry reads C*table*columns,
        ' and the step counts as applied only when every comma-separated column is found on its
        ' table. For example, if Seccion is absent from WF_CATALOGPROCESOBOTON, exists returns
        ' False and the step is queued, even when every other column is present.
        Me.Check = "C*WF_CATALOGPROCESO*tipo_rol_delegar" _
            & "|C*WF_CATALOGFASE*ModoValidacion,MomentoValidacion,tipo_rol_delegar,condiferencias" _
            & "|C*WF_CATALOGRESPUESTA*Msjconfirm,MsjAyuda,Msjok,ModoAvance,SQLAvance" _
            & "|C*WF_CATALOGPROCESOBOTON*Titulo,Seccion,Msjconfirm" _
            & "|C*CATALOGFORMULARIOTIPODATOS*valoresfijos" _
            & "|C*REPOSITORIO*modo,grupo"

        ' Each column addition is guarded by dbo.ExistsColumn, so a rerun skips columns that are
        ' already there. Each block ends with [%GO%], so Execute sends it as a separate command,
        ' and a failure stops only the blocks that follow it.
        Me.scriptSQL = "
/*CAMPOS OLVIDADOS*/
if (dbo.ExistsColumn('WF_CATALOGPROCESO','tipo_rol_delegar')=0)
ALTER TABLE [dbo].WF_CATALOGPROCESO ADD
[tipo_rol_delegar] [smallint] NULL
[%GO%]

if (dbo.ExistsColumn('WF_CATALOGFASE','ModoValidacion')=0)
ALTER TABLE [dbo].WF_CATALOGFASE ADD
[ModoValidacion] [int] NULL
[%GO%]

if (dbo.ExistsColumn('WF_CATALOGFASE','MomentoValidacion')=0)
ALTER TABLE [dbo].WF_CATALOGFASE ADD
[MomentoValidacion] [int] NULL
[%GO%]

if (dbo.ExistsColumn('WF_CATALOGFASE','tipo_rol_delegar')=0)
ALTER TABLE [dbo].[WF_CATALOGFASE] ADD
[Tipo_Rol_delegar] [int] NULL
[%GO%]

if (dbo.ExistsColumn('WF_CATALOGFASE','condiferencias')=0)
ALTER TABLE [dbo].[WF_CATALOGFASE] ADD
[condiferencias] [int] NULL
[%GO%]

if (dbo.ExistsColumn('WF_CATALOGRESPUESTA','Msjconfirm')=0)
ALTER TABLE [dbo].WF_CATALOGRESPUESTA ADD
[Msjconfirm] [varchar] (500) NULL
[%GO%]

if (dbo.ExistsColumn('WF_CATALOGRESPUESTA','MsjAyuda')=0)
ALTER TABLE [dbo].WF_CATALOGRESPUESTA ADD
[MsjAyuda] [varchar] (500) NULL
[%GO%]

if (dbo.ExistsColumn('WF_CATALOGRESPUESTA','Msjok')=0)
ALTER TABLE [dbo].WF_CATALOGRESPUESTA ADD
[Msjok] [varchar] (500) NULL
[%GO%]

if (dbo.ExistsColumn('WF_CATALOGRESPUESTA','ModoAvance')=0)
ALTER TABLE [dbo].WF_CATALOGRESPUESTA ADD
[ModoAvance] [int] NULL
[%GO%]

if (dbo.ExistsColumn('WF_CATALOGRESPUESTA','SQLAvance')=0)
ALTER TABLE [dbo].WF_CATALOGRESPUESTA ADD
[SQLAvance] [text] NULL
[%GO%]

if (dbo.ExistsColumn('WF_CATALOGPROCESOBOTON','Titulo')=0)
ALTER TABLE [dbo].WF_CATALOGPROCESOBOTON ADD
[Titulo] [varchar] (50) NULL
[%GO%]

if (dbo.ExistsColumn('WF_CATALOGPROCESOBOTON','Seccion')=0)
ALTER TABLE [dbo].WF_CATALOGPROCESOBOTON ADD
[Seccion] [int] NULL
[%GO%]

if (dbo.ExistsColumn('WF_CATALOGPROCESOBOTON','Msjconfirm')=0)
ALTER TABLE [dbo].WF_CATALOGPROCESOBOTON ADD
[Msjconfirm] [varchar] (500) NULL
[%GO%]

if (dbo.ExistsColumn('CATALOGFORMULARIOTIPODATOS','valoresfijos')=0)
ALTER TABLE [dbo].CATALOGFORMULARIOTIPODATOS ADD
[valoresfijos] [smallint] NULL
[%GO%]

if (dbo.ExistsColumn('REPOSITORIO','MODO')=0)
ALTER TABLE REPOSITORIO ADD MODO int NULL
[%GO%]

if (dbo.ExistsColumn('REPOSITORIO','GRUPO')=0)
ALTER TABLE REPOSITORIO ADD GRUPO int NULL
[%GO%]
"

    End Sub

End Class
