''' <summary>
''' Adapts the inherited responsive-model script to the CFD_ table names. After the base constructor
''' runs, each long catalog name in scriptSQL is rewritten to its short table name. Views under the
''' old names are then appended, so those names select from the renamed tables. Check is replaced
''' with the same column list as the Oracle class below plus a T entry for DUAL. The rewrites run in
''' a fixed order because several catalog names are prefixes of others.
''' </summary>
Public Class CFD_CS_01050_Modelo_Responsive
  Inherits CS_01050_Modelo_Responsive
  Public Sub New(ByVal aF As Long)
    MyBase.New(aF)
    ' Pipe-separated entries whose fields are split by *: a leading C or T, a table name, and for
    ' C entries further fields listing columns. This overwrites whatever the base constructor
    ' assigned.
    Me.Check = "C*CFD_TABLAANEXA*NCOL,RHEIGHT|C*CFD_ED*BLOQUE,NCOL,PRIMEROENLINEA,RORDEN,RHEIGHT|C*CFD_CAMPO*BLOQUE,NCOL,PRIMEROENLINEA,RORDEN,RHEIGHT|C*CFD_TAB*tipo*NCOL,PRIMEROENLINEA,RORDEN,PADRE,RHEIGHT,RFORMULARIO|T*DUAL"

    ' Longer names must be rewritten before their prefixes. Running the bare
    ' CATALOGFORMULARIODESIGNER replacement first would turn this name into CFD_CAMPOTABLAANEXA.
    Me.scriptSQL = Me.scriptSQL.Replace("CATALOGFORMULARIODESIGNERTABLAANEXA", "CFD_TABLAANEXA")
    Me.scriptSQL = Me.scriptSQL.Replace("CATALOGFORMULARIODESIGNERELEMENTODISENO", "CFD_ED")
    ' By the time this runs, the TABLAANEXA replacement above has already turned every occurrence
    ' of this name into CFD_TABLAANEXATAB, because the name starts with that shorter one.
    Me.scriptSQL = Me.scriptSQL.Replace("CATALOGFORMULARIODESIGNERTABLAANEXATAB", "CFD_TABLAANEXATAB")
    ' Runs after the three longer DESIGNER names are gone, so only the bare name is left to become
    ' CFD_CAMPO.
    Me.scriptSQL = Me.scriptSQL.Replace("CATALOGFORMULARIODESIGNER", "CFD_CAMPO")
    ' TAT.CATALOGFORMULARIOTAB must survive the next replacement, so it is masked first: swapping
    ' its first C and last B for * means the text no longer contains CATALOGFORMULARIOTAB.
    ' Example: TAT.CATALOGFORMULARIOTAB becomes TAT.*ATALOGFORMULARIOTA*, is skipped by the
    ' CFD_TAB rewrite, and is restored one step later.
    Me.scriptSQL = Me.scriptSQL.Replace("TAT.CATALOGFORMULARIOTAB", "TAT.*ATALOGFORMULARIOTA*")
    ' Every occurrence that is not masked becomes CFD_TAB.
    Me.scriptSQL = Me.scriptSQL.Replace("CATALOGFORMULARIOTAB", "CFD_TAB")
    ' Unmasks the placeholder. Any identical text elsewhere in the script would also become
    ' TAT.CATALOGFORMULARIOTAB.
    Me.scriptSQL = Me.scriptSQL.Replace("TAT.*ATALOGFORMULARIOTA*", "TAT.CATALOGFORMULARIOTAB")

    ' Appended after all the rewrites, so these old names are not rewritten themselves. Each ALTER
    ' VIEW redefines an old catalog name as a view over its CFD_ table, and [%GO%] markers
    ' separate the statements.
    Me.scriptSQL = Me.scriptSQL & vbCrLf & "[%GO%]
ALTER VIEW CATALOGFORMULARIODESIGNERTABLAANEXA AS SELECT * FROM CFD_TABLAANEXA[%GO%]
ALTER VIEW CATALOGFORMULARIODESIGNERELEMENTODISENO AS SELECT * FROM CFD_ED[%GO%]
ALTER VIEW CATALOGFORMULARIODESIGNER AS SELECT * FROM CFD_CAMPO[%GO%]
ALTER VIEW CATALOGFORMULARIODESIGNERTABLAANEXATAB AS SELECT * FROM CFD_TABLAANEXATAB[%GO%]
ALTER VIEW CATALOGFORMULARIOTAB AS SELECT * FROM CFD_TAB"
  End Sub
End Class
''' <summary>
''' Oracle class whose constructor sets Descripcion, Nombre, Check and a PL/SQL block that adds the
''' columns Check lists to the CFD_ tables.
''' </summary>
Public Class CS_ORA_01050_Modelo_Responsive
  Inherits cScript

  Public Sub New(ByVal aF As Long)
    MyBase.New(aF)
    Me.Descripcion = "Actualización para formularios tipo responsive"
    Me.Nombre = "01050 Modelo Responsive"

    ' Names per table the columns the block below adds. It matches the class above's value without
    ' the DUAL entry. Every added column is NUMBER(10,0) except RFORMULARIO, which is
    ' VARCHAR2(100).
    Me.Check = "C*CFD_TABLAANEXA*NCOL,RHEIGHT|C*CFD_ED*BLOQUE,NCOL,PRIMEROENLINEA,RORDEN,RHEIGHT|C*CFD_CAMPO*BLOQUE,NCOL,PRIMEROENLINEA,RORDEN,RHEIGHT|C*CFD_TAB*tipo*NCOL,PRIMEROENLINEA,RORDEN,PADRE,RHEIGHT,RFORMULARIO"

    ' PL/SQL cannot run DDL statically, so each ALTER TABLE goes through execute immediate. Each
    ' one is guarded by a count in USER_TAB_COLS, so a rerun skips columns already present. Names
    ' are compared in upper case, the form in which Oracle stores unquoted identifiers.
    Me.scriptSQL = "
DECLARE
  v_ex number := 0;  
BEGIN
  select count(*) into v_ex FROM USER_TAB_COLS WHERE TABLE_NAME='CFD_TABLAANEXA' and COLUMN_NAME='NCOL';     
  if (v_ex=0) then
      execute immediate 'ALTER TABLE CFD_TABLAANEXA ADD (NCOL NUMBER(10,0))';
  end if;

  SELECT COUNT(*) INTO v_ex FROM USER_TAB_COLS WHERE TABLE_NAME='CFD_TABLAANEXA' and COLUMN_NAME='RHEIGHT';     
  if (v_ex=0) then
      execute immediate 'ALTER TABLE CFD_TABLAANEXA ADD (RHEIGHT NUMBER(10,0))';
  end if;  
  
  SELECT COUNT(*) INTO v_ex FROM USER_TAB_COLS WHERE TABLE_NAME='CFD_ED' and COLUMN_NAME='NCOL';     
  if (v_ex=0) then
      execute immediate 'ALTER TABLE CFD_ED ADD (NCOL NUMBER(10,0))';
  end if;
  
  SELECT COUNT(*) INTO v_ex FROM USER_TAB_COLS WHERE TABLE_NAME='CFD_ED' and COLUMN_NAME='PRIMEROENLINEA';     
  if (v_ex=0) then
      execute immediate 'ALTER TABLE CFD_ED ADD (PRIMEROENLINEA NUMBER(10,0))';
  end if;
  
  SELECT COUNT(*) INTO v_ex FROM USER_TAB_COLS WHERE TABLE_NAME='CFD_ED' and COLUMN_NAME='RORDEN';     
  if (v_ex=0) then
      execute immediate 'ALTER TABLE CFD_ED ADD (RORDEN NUMBER(10,0))';
  end if;
  
  SELECT COUNT(*) INTO v_ex FROM USER_TAB_COLS WHERE TABLE_NAME='CFD_ED' and COLUMN_NAME='BLOQUE';     
  if (v_ex=0) then
      execute immediate 'ALTER TABLE CFD_ED ADD (BLOQUE NUMBER(10,0))';
  end if;
  
  SELECT COUNT(*) INTO v_ex FROM USER_TAB_COLS WHERE TABLE_NAME='CFD_ED' and COLUMN_NAME='RHEIGHT';     
  if (v_ex=0) then
      execute immediate 'ALTER TABLE CFD_ED ADD (RHEIGHT NUMBER(10,0))';
  end if;
  
  SELECT COUNT(*) INTO v_ex FROM USER_TAB_COLS WHERE TABLE_NAME='CFD_CAMPO' and COLUMN_NAME='BLOQUE';     
  if (v_ex=0) then
      execute immediate 'ALTER TABLE CFD_CAMPO ADD (BLOQUE NUMBER(10,0))';
  end if;
  
  SELECT COUNT(*) INTO v_ex FROM USER_TAB_COLS WHERE TABLE_NAME='CFD_CAMPO' and COLUMN_NAME='NCOL';     
  if (v_ex=0) then
      execute immediate 'ALTER TABLE CFD_CAMPO ADD (NCOL NUMBER(10,0))';
  end if;
  
  SELECT COUNT(*) INTO v_ex FROM USER_TAB_COLS WHERE TABLE_NAME='CFD_CAMPO' and COLUMN_NAME='PRIMEROENLINEA';     
  if (v_ex=0) then
      execute immediate 'ALTER TABLE CFD_CAMPO ADD (PRIMEROENLINEA NUMBER(10,0))';
  end if;
  
  SELECT COUNT(*) INTO v_ex FROM USER_TAB_COLS WHERE TABLE_NAME='CFD_CAMPO' and COLUMN_NAME='RORDEN';     
  if (v_ex=0) then
      execute immediate 'ALTER TABLE CFD_CAMPO ADD (RORDEN NUMBER(10,0))';
  end if;
  
  SELECT COUNT(*) INTO v_ex FROM USER_TAB_COLS WHERE TABLE_NAME='CFD_CAMPO' and COLUMN_NAME='RHEIGHT';     
  if (v_ex=0) then
      execute immediate 'ALTER TABLE CFD_CAMPO ADD (RHEIGHT NUMBER(10,0))';
  end if;
  
  SELECT COUNT(*) INTO v_ex FROM USER_TAB_COLS WHERE TABLE_NAME='CFD_TAB' and COLUMN_NAME='TIPO';     
  if (v_ex=0) then
      execute immediate 'ALTER TABLE CFD_TAB ADD (TIPO NUMBER(10,0))';
  end if;
  
  SELECT COUNT(*) INTO v_ex FROM USER_TAB_COLS WHERE TABLE_NAME='CFD_TAB' and COLUMN_NAME='TIPO';     
  if (v_ex=0) then
      execute immediate 'ALTER TABLE CFD_TAB ADD (TIPO NUMBER(10,0))';
  end if;
  
  SELECT COUNT(*) INTO v_ex FROM USER_TAB_COLS WHERE TABLE_NAME='CFD_TAB' and COLUMN_NAME='RFORMULARIO';     
  if (v_ex=0) then
      execute immediate 'ALTER TABLE CFD_TAB ADD (RFORMULARIO VARCHAR2(100))';
  end if;
  
  SELECT COUNT(*) INTO v_ex FROM USER_TAB_COLS WHERE TABLE_NAME='CFD_TAB' and COLUMN_NAME='PADRE';     
  if (v_ex=0) then
      execute immediate 'ALTER TABLE CFD_TAB ADD (PADRE NUMBER(10,0))';
  end if;
  
  SELECT COUNT(*) INTO v_ex FROM USER_TAB_COLS WHERE TABLE_NAME='CFD_TAB' and COLUMN_NAME='NCOL';     
  if (v_ex=0) then
      execute immediate 'ALTER TABLE CFD_TAB ADD (NCOL NUMBER(10,0))';
  end if;
  
  SELECT COUNT(*) INTO v_ex FROM USER_TAB_COLS WHERE TABLE_NAME='CFD_TAB' and COLUMN_NAME='RORDEN';     
  if (v_ex=0) then
      execute immediate 'ALTER TABLE CFD_TAB ADD (RORDEN NUMBER(10,0))';
  end if;
  
  SELECT COUNT(*) INTO v_ex FROM USER_TAB_COLS WHERE TABLE_NAME='CFD_TAB' and COLUMN_NAME='PRIMEROENLINEA';     
  if (v_ex=0) then
      execute immediate 'ALTER TABLE CFD_TAB ADD (PRIMEROENLINEA NUMBER(10,0))';
  end if;
  
  SELECT COUNT(*) INTO v_ex FROM USER_TAB_COLS WHERE TABLE_NAME='CFD_TAB' and COLUMN_NAME='RHEIGHT';     
  if (v_ex=0) then
      execute immediate 'ALTER TABLE CFD_TAB ADD (RHEIGHT NUMBER(10,0))';
  end if;
  
END;
  
"
  End Sub
End Class
