' Points the inherited revision script at renamed physical tables. The constructor first lets the
' base class fill Check and scriptSQL from aF. It then replaces Check, rewrites the old catalog
' table names inside scriptSQL, and appends view definitions, separated by "[%GO%]", that map each
' old name onto its new table.
Option Strict Off
Imports System

Public Class CFD_CS_00011_Revision
    Inherits CS_00011_Revision

    Sub New(ByVal aF As Long)
        MyBase.New(aF)
        'Retocamos el script a añadir para cambiar los nombres incorrectos de tablas del original
        Check = "C*WF_CTPROCESO*tipo_rol_delegar|C*WF_CTFASE*ModoValidacion,MomentoValidacion,tipo_rol_delegar,condiferencias|C*WF_CTRESPUESTA*Msjconfirm,MsjAyuda,Msjok,ModoAvance,SQLAvance|C*WF_CTPROCESOBOTON*Titulo,Seccion,Msjconfirm|C*CFD_TIPODATOS*valoresfijos" & _
        "|C*REPOSITORIO*modo,grupo" & _
        "|C*WF_CTPROCESO*CONDIFERENCIAS"
        ' String.Replace is case-sensitive, and each call works on the previous result. This first
        ' call already turns WF_CATALOGPROCESOBOTON into WF_CTPROCESOBOTON, so the later call for
        ' that name finds no match. The views are appended only after every replacement, so their
        ' old names are left as they are.
        scriptSQL = scriptSQL.Replace("WF_CATALOGPROCESO", "WF_CTPROCESO")
        scriptSQL = scriptSQL.Replace("WF_CATALOGFASE", "WF_CTFASE")
        scriptSQL = scriptSQL.Replace("WF_CATALOGRESPUESTA", "WF_CTRESPUESTA")
        scriptSQL = scriptSQL.Replace("WF_CATALOGPROCESOBOTON", "WF_CTPROCESOBOTON")
        scriptSQL = scriptSQL.Replace("CATALOGFORMULARIOTIPODATOS", "CFD_TIPODATOS")
        'Hacemos una reescritura de los scripts en las nuevas tablas físicas
        scriptSQL = scriptSQL & vbCrLf & _
        "[%GO%]" & vbCrLf & _
        "ALTER VIEW WF_CATALOGPROCESO AS SELECT * FROM WF_CTPROCESO" & _
        "[%GO%]" & vbCrLf & _
        "ALTER VIEW WF_CATALOGFASE AS SELECT * FROM WF_CTFASE" & _
        "[%GO%]" & vbCrLf & _
        "ALTER VIEW WF_CATALOGRESPUESTA AS SELECT * FROM WF_CTRESPUESTA" & _
        "[%GO%]" & vbCrLf & _
        "CREATE VIEW WF_CATALOGPROCESOBOTON AS SELECT * FROM WF_CTPROCESOBOTON " & _
        "[%GO%]" & vbCrLf & _
        "ALTER VIEW CATALOGFORMULARIOTIPODATOS AS SELECT * FROM CFD_TIPODATOS" & _
        "[%GO%]" & vbCrLf & _
        "ALTER VIEW WF_CATALOGPROCESO AS SELECT * FROM WF_CTPROCESO"
    End Sub

End Class
