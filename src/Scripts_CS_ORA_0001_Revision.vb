' Holds two column-revision scripts that share one set of checks. The Oracle class sets
' Descripcion, Nombre and a Check list of table and column pairs, plus a PL/SQL block that adds
' each listed column only when the data dictionary lacks it. The PostgreSQL class derives from the
' Oracle one, so it gets the same description, name and Check from the base constructor. It then
' replaces scriptSQL entirely with a view definition.
Option Strict Off
Imports System
''' <summary>
''' Check and the PL/SQL block list the same 18 table and column pairs in the same order; keep them
''' in step when adding a column. Types are set per column: NUMBER(10,0) for most, VARCHAR2(500) for
''' the message columns, VARCHAR2(50) for TITULO, CLOB for SQLAVANCE and CHAR(12) for
''' FECHAHORAINIFASEACTUAL.
''' </summary>
Public Class CS_ORA_0001_Revision
    Inherits cScript

    ''' <summary>
    ''' aF goes to cScript before any field is set, so the values set here replace whatever the base
    ''' constructor assigned. In the block, v_ex is reused: each SELECT count(*) INTO overwrites it,
    ''' so every if tests only the lookup just before it. count(*) always returns one row, so the
    ''' INTO never raises NO_DATA_FOUND.
    ''' </summary>
    Public Sub New(ByVal aF As Long)
        MyBase.New(aF)
        Descripcion = "Revision de columnas que pueden faltar"
        Nombre = "0001_Revision"
        ' Entries are separated by "|", and each holds a kind prefix, a table and a comma list of
        ' columns; for example, the WF_CTFASE entry names four columns. Names are uppercase
        ' because Oracle stores unquoted identifiers that way in user_TAB_COLS, and the block
        ' compares them by plain equality. A lowercase literal there would always count 0, and the
        ' ALTER would then raise ORA-01430 on an existing column. user_TAB_COLS only shows tables
        ' owned by the connected schema, so a table reached through a synonym counts as missing.
        Check = "C*WF_CTPROCESO*TIPO_ROL_DELEGAR" & _
              "|C*WF_CTFASE*MODOVALIDACION,MOMENTOVALIDACION,TIPO_ROL_DELEGAR,CONDIFERENCIAS" & _
              "|C*WF_CTRESPUESTA*MSJCONFIRM,MSJAYUDA,MSJOK,MODOAVANCE,SQLAVANCE" & _
              "|C*WF_CTPROCESOBOTON*TITULO,SECCION,MSJCONFIRM" & _
               "|C*CFD_TIPODATOS*VALORESFIJOS" & _
              "|C*REPOSITORIO*MODO,GRUPO" & _
              "|C*WF_PROCESO*FECHAHORAINIFASEACTUAL" & _
              "|C*WF_HISTORIALPROCESO*SEMAFORO"

        ' One anonymous PL/SQL block. Each column is looked up in user_TAB_COLS before it is added,
        ' so a second run skips existing columns instead of raising ORA-01430. DDL needs execute
        ' immediate inside PL/SQL, and each ALTER commits on its own. If one fails, the earlier
        ' additions stay and the later ones are not attempted.
        scriptSQL = vbCrLf & _
        "DECLARE" & vbCrLf & _
        "  v_ex number := 0;  " & vbCrLf & _
        "BEGIN" & vbCrLf & _
        "  Select count(*) into v_ex FROM user_TAB_COLS WHERE table_name='WF_CTPROCESO' and column_name='TIPO_ROL_DELEGAR';     " & vbCrLf & _
        "  if (v_ex=0) then" & vbCrLf & _
        "      execute immediate 'ALTER TABLE WF_CTPROCESO ADD (TIPO_ROL_DELEGAR NUMBER(10,0))';" & vbCrLf & _
        "  end if;" & vbCrLf & _
        "  " & vbCrLf & _
        "  Select count(*) into v_ex FROM user_TAB_COLS WHERE table_name='WF_CTFASE' and column_name='MODOVALIDACION';     " & vbCrLf & _
        "  if (v_ex=0) then" & vbCrLf & _
        "      execute immediate 'ALTER TABLE WF_CTFASE ADD (MODOVALIDACION NUMBER(10,0))';" & vbCrLf & _
        "  end if;" & vbCrLf & _
        "  " & vbCrLf & _
        "  Select count(*) into v_ex FROM user_TAB_COLS WHERE table_name='WF_CTFASE' and column_name='MOMENTOVALIDACION';     " & vbCrLf & _
        "  if (v_ex=0) then" & vbCrLf & _
        "      execute immediate 'ALTER TABLE WF_CTFASE ADD (MOMENTOVALIDACION NUMBER(10,0))';" & vbCrLf & _
        "  end if;" & vbCrLf & _
        "  " & vbCrLf & _
        "  Select count(*) into v_ex FROM user_TAB_COLS WHERE table_name='WF_CTFASE' and column_name='TIPO_ROL_DELEGAR';     " & vbCrLf & _
        "  if (v_ex=0) then" & vbCrLf & _
        "      execute immediate 'ALTER TABLE WF_CTFASE ADD (TIPO_ROL_DELEGAR NUMBER(10,0))';" & vbCrLf & _
        "  end if;" & vbCrLf & _
        "  " & vbCrLf & _
        "  Select count(*) into v_ex FROM user_TAB_COLS WHERE table_name='WF_CTFASE' and column_name='CONDIFERENCIAS';     " & vbCrLf & _
        "  if (v_ex=0) then" & vbCrLf & _
        "      execute immediate 'ALTER TABLE WF_CTFASE ADD (CONDIFERENCIAS NUMBER(10,0))';" & vbCrLf & _
        "  end if;" & vbCrLf & _
        "  " & vbCrLf & _
        "  Select count(*) into v_ex FROM user_TAB_COLS WHERE table_name='WF_CTRESPUESTA' and column_name='MSJCONFIRM';     " & vbCrLf & _
        "  if (v_ex=0) then" & vbCrLf & _
        "      execute immediate 'ALTER TABLE WF_CTRESPUESTA ADD (MSJCONFIRM VARCHAR2(500))';" & vbCrLf & _
        "  end if;" & vbCrLf & _
        "  " & vbCrLf & _
        "  Select count(*) into v_ex FROM user_TAB_COLS WHERE table_name='WF_CTRESPUESTA' and column_name='MSJAYUDA';     " & vbCrLf & _
        "  if (v_ex=0) then" & vbCrLf & _
        "      execute immediate 'ALTER TABLE WF_CTRESPUESTA ADD (MSJAYUDA VARCHAR2(500))';" & vbCrLf & _
        "  end if;" & vbCrLf & _
        "  " & vbCrLf & _
        "  Select count(*) into v_ex FROM user_TAB_COLS WHERE table_name='WF_CTRESPUESTA' and column_name='MSJOK';     " & vbCrLf & _
        "  if (v_ex=0) then" & vbCrLf & _
        "      execute immediate 'ALTER TABLE WF_CTRESPUESTA ADD (MSJOK VARCHAR2(500))';" & vbCrLf & _
        "  end if;" & vbCrLf & _
        "  " & vbCrLf & _
        "  Select count(*) into v_ex FROM user_TAB_COLS WHERE table_name='WF_CTRESPUESTA' and column_name='MODOAVANCE';     " & vbCrLf & _
        "  if (v_ex=0) then" & vbCrLf & _
        "      execute immediate 'ALTER TABLE WF_CTRESPUESTA ADD (MODOAVANCE NUMBER(10,0))';" & vbCrLf & _
        "  end if;" & vbCrLf & _
        "  " & vbCrLf & _
        "  Select count(*) into v_ex FROM user_TAB_COLS WHERE table_name='WF_CTRESPUESTA' and column_name='SQLAVANCE';     " & vbCrLf & _
        "  if (v_ex=0) then" & vbCrLf & _
        "      execute immediate 'ALTER TABLE WF_CTRESPUESTA ADD (SQLAVANCE CLOB)';" & vbCrLf & _
        "  end if;" & vbCrLf & _
        "  " & vbCrLf & _
        "  Select count(*) into v_ex FROM user_TAB_COLS WHERE table_name='WF_CTPROCESOBOTON' and column_name='TITULO';     " & vbCrLf & _
        "  if (v_ex=0) then" & vbCrLf & _
        "      execute immediate 'ALTER TABLE WF_CTPROCESOBOTON ADD (TITULO VARCHAR2(50))';" & vbCrLf & _
        "  end if;" & vbCrLf & _
        "  " & vbCrLf & _
        "  Select count(*) into v_ex FROM user_TAB_COLS WHERE table_name='WF_CTPROCESOBOTON' and column_name='SECCION';     " & vbCrLf & _
        "  if (v_ex=0) then" & vbCrLf & _
        "      execute immediate 'ALTER TABLE WF_CTPROCESOBOTON ADD (SECCION NUMBER(10,0))';" & vbCrLf & _
        "  end if;" & vbCrLf & _
        "  " & vbCrLf & _
        "  Select count(*) into v_ex FROM user_TAB_COLS WHERE table_name='WF_CTPROCESOBOTON' and column_name='MSJCONFIRM';     " & vbCrLf & _
        "  if (v_ex=0) then" & vbCrLf & _
        "      execute immediate 'ALTER TABLE WF_CTPROCESOBOTON ADD (MSJCONFIRM VARCHAR2(500))';" & vbCrLf & _
        "  end if;" & vbCrLf & _
        "  " & vbCrLf & _
        "  Select count(*) into v_ex FROM user_TAB_COLS WHERE table_name='CFD_TIPODATOS' and column_name='VALORESFIJOS';     " & vbCrLf & _
        "  if (v_ex=0) then" & vbCrLf & _
        "      execute immediate 'ALTER TABLE CFD_TIPODATOS ADD (VALORESFIJOS NUMBER(10,0))';" & vbCrLf & _
        "  end if;" & vbCrLf & _
        "  " & vbCrLf & _
        "  Select count(*) into v_ex FROM user_TAB_COLS WHERE table_name='REPOSITORIO' and column_name='MODO';     " & vbCrLf & _
        "  if (v_ex=0) then" & vbCrLf & _
        "      execute immediate 'ALTER TABLE REPOSITORIO ADD (MODO NUMBER(10,0))';" & vbCrLf & _
        "  end if;" & vbCrLf & _
        "  " & vbCrLf & _
        "  Select count(*) into v_ex FROM user_TAB_COLS WHERE table_name='REPOSITORIO' and column_name='GRUPO';     " & vbCrLf & _
        "  if (v_ex=0) then" & vbCrLf & _
        "      execute immediate 'ALTER TABLE REPOSITORIO ADD (GRUPO NUMBER(10,0))';" & vbCrLf & _
        "  end if;" & vbCrLf & _
        vbCrLf & _
        "  Select count(*) into v_ex FROM user_TAB_COLS WHERE table_name='WF_PROCESO' and column_name='FECHAHORAINIFASEACTUAL';     " & vbCrLf & _
        "  if (v_ex=0) then" & vbCrLf & _
        "      execute immediate 'ALTER TABLE WF_PROCESO ADD (FECHAHORAINIFASEACTUAL CHAR(12))';" & vbCrLf & _
        "  end if;" & vbCrLf & _
        vbCrLf & _
        "  Select count(*) into v_ex FROM user_TAB_COLS WHERE table_name='WF_HISTORIALPROCESO' and column_name='SEMAFORO';     " & vbCrLf & _
        "  if (v_ex=0) then" & vbCrLf & _
        "      execute immediate 'ALTER TABLE WF_HISTORIALPROCESO ADD (SEMAFORO NUMBER(10,0))';" & vbCrLf & _
        "  end if;  " & vbCrLf & _
        "  " & vbCrLf & _
        "END;" & vbCrLf
    End Sub

End Class

''' <summary>
''' Inherits from the Oracle script to reuse its Descripcion, Nombre and uppercase Check, which stay
''' exactly as the Oracle constructor set them; only scriptSQL differs.
''' </summary>
Public Class CS_PGSQL_0001_Revision
    Inherits CS_ORA_0001_Revision

    ''' <summary>
    ''' MyBase.New must run first because it builds the Oracle block, which the assignment below
    ''' then overwrites completely. So no PL/SQL reaches PostgreSQL, and this script adds no
    ''' columns. Re-running replaces the view, but PostgreSQL rejects CREATE OR REPLACE if an
    ''' existing view of that name has different leading column names or types.
    ''' </summary>
    Sub New(ByVal aF As Long)
        MyBase.New(aF)
        ' The view joins each PrimerVistazoAtributo row to the row whose Id its CopiadoDesde
        ' holds. For each SQL text column, the source row's value wins unless it is null or empty;
        ' otherwise the row's own value is used, with null turned into ''. For example, own
        ' SqlCond 'x=1' with source SqlCond NULL gives 'x=1', and both NULL gives ''. When
        ' CopiadoDesde is null or matches no Id, every Desde column is null, so the row's own
        ' values show. Busqueda and Repositorio are only tested for NULL, so they can still come
        ' out null.
        scriptSQL = "" & vbCrLf & _
        "/*BBDD de prueba actual, viene con modelo de datos antigüo. Lo que debería venir como tablas, son vistas." & vbCrLf & _
        "Se ha optado por hacer una comprobación manual en la que se ha comprobado que existan las columnas pasando por alto" & vbCrLf & _
        "el tipo de datos que tengan del que suponemos no deberían crear conflictos." & vbCrLf & _
        "Más adelante se espera partir de una BBDD correcta en la que no sea necesario este script de revisión*/" & vbCrLf & _
        "" & vbCrLf & _
        "CREATE OR REPLACE VIEW view_primervistazoatributo AS " & vbCrLf & _
        "    SELECT PVA.Id, " & vbCrLf & _
        "    PVA.Nombre,  " & vbCrLf & _
        "    PVA.ActualizarNumero," & vbCrLf & _
        "    PVA.Orden, " & vbCrLf & _
        "    PVA.Sistema,  " & vbCrLf & _
        "    PVA.PrimerVistazoCarpeta, " & vbCrLf & _
        "    PVA.Dni, " & vbCrLf & _
        "    PVA.CopiadoDesde, " & vbCrLf & _
        "    PVA.Puesto," & vbCrLf & _
        "    CASE WHEN coalesce(Desde.SqlVariables,'')='' then coalesce(PVA.SqlVariables,'') ELSE coalesce(Desde.SqlVariables,'') end as SqlVariables, " & vbCrLf & _
        "    CASE WHEN coalesce(Desde.Sql4Select,'')='' then coalesce(PVA.Sql4Select,'') ELSE coalesce(Desde.Sql4Select,'') end as Sql4Select, " & vbCrLf & _
        "    CASE WHEN coalesce(Desde.Sql4Count,'')='' then coalesce(PVA.Sql4Count,'') ELSE coalesce(Desde.Sql4Count,'') end Sql4Count, " & vbCrLf & _
        "    CASE WHEN coalesce(Desde.SqlCond,'')='' then coalesce(PVA.SqlCond,'') ELSE coalesce(Desde.SqlCond,'') end SqlCond, " & vbCrLf & _
        "    CASE WHEN coalesce(Desde.SqlOrden,'')='' then coalesce(PVA.SqlOrden,'') ELSE coalesce(Desde.SqlOrden,'') end SqlOrden, " & vbCrLf & _
        "    CASE WHEN coalesce(Desde.CatalogFormularioDesigner,'')='' then coalesce(PVA.CatalogFormularioDesigner,'') ELSE coalesce(Desde.CatalogFormularioDesigner,'') end CatalogFormularioDesigner, " & vbCrLf & _
        "    CASE WHEN coalesce(Desde.SqlGroup,'')='' then coalesce(PVA.SqlGroup,'') ELSE coalesce(Desde.SqlGroup,'') end SqlGroup, " & vbCrLf & _
        "    CASE WHEN coalesce(Desde.SqlFromGroup,'')='' then coalesce(PVA.SqlFromGroup,'') ELSE coalesce(Desde.SqlFromGroup,'') end SqlFromGroup, " & vbCrLf & _
        "    CASE WHEN coalesce(Desde.SqlSum,'')='' then coalesce(PVA.SqlSum,'') ELSE coalesce(Desde.SqlSum,'') end SqlSum, " & vbCrLf & _
        "    CASE WHEN Desde.Busqueda Is NULL then PVA.Busqueda ELSE Desde.Busqueda end Busqueda, " & vbCrLf & _
        "    CASE WHEN Desde.Repositorio Is NULL then PVA.Repositorio ELSE Desde.Repositorio end Repositorio " & vbCrLf & _
        "    FROM PrimerVistazoAtributo AS PVA " & vbCrLf & _
        "    LEFT OUTER JOIN PrimerVistazoAtributo Desde ON PVA.CopiadoDesde = Desde.Id" & vbCrLf & _
        "" & vbCrLf
    End Sub

End Class
