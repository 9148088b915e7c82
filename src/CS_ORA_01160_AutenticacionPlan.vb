' Replaces the inherited SQL Server script for the USUARIO columns with a single PL/SQL block for
' Oracle, keeping the inherited name, description, Opcional flag and Check. For each of the five
' columns it counts matching rows in user_TAB_COLS into v_ex and adds the column through execute
' immediate only when the count is 0.
Imports System.Linq

Public Class CS_ORA_01160_AutenticacionPlan
    Inherits CS_01160_AutenticacionPlan


    Public Sub New(ByVal aFv As Long)
        MyBase.New(aFv)

        ' Names are matched in upper case because Oracle stores unquoted identifiers that way.
        ' smallint and int map to NUMBER(5,0) and NUMBER(10,0).
        scriptSQL = "
DECLARE
  v_ex number := 0;  
BEGIN
  Select count(*) into v_ex FROM user_TAB_COLS WHERE table_name='USUARIO' and column_name='CAMBIARPASSWORD';     
  if (v_ex=0) then
      execute immediate 'ALTER TABLE USUARIO ADD (CAMBIARPASSWORD NUMBER(5,0))';
  end if;
  
  Select count(*) into v_ex FROM user_TAB_COLS WHERE table_name='USUARIO' and column_name='CADUCIDADPASSWORD';     
  if (v_ex=0) then
      execute immediate 'ALTER TABLE USUARIO ADD (CADUCIDADPASSWORD NUMBER(10,0))';
  end if;
  
  Select count(*) into v_ex FROM user_TAB_COLS WHERE table_name='USUARIO' and column_name='CONTFALLOS';     
  if (v_ex=0) then
      execute immediate 'ALTER TABLE USUARIO ADD (CONTFALLOS NUMBER(10,0))';
  end if;
  
  Select count(*) into v_ex FROM user_TAB_COLS WHERE table_name='USUARIO' and column_name='FECHADESBLOQUEO';     
  if (v_ex=0) then
      execute immediate 'ALTER TABLE USUARIO ADD (FECHADESBLOQUEO NUMBER(12,0))';
  end if;
  
  Select count(*) into v_ex FROM user_TAB_COLS WHERE table_name='USUARIO' and column_name='BLOQUEADO';     
  if (v_ex=0) then
      execute immediate 'ALTER TABLE USUARIO ADD (BLOQUEADO NUMBER(5,0))';
  end if;  
  
END;
"
    End Sub

End Class
