' Supplies SQL snippet text in the same editor format and with the same four blocks and
' GetSnippetScope selection as the JavaScript class, but with SQL bodies. User and variable
' entries insert [%Name%] tokens. Each process-function entry inserts a SELECT of a single-quoted
' '[@PGS!...]' or '[@PGSFunc!...]' string, so the query returns that token text as a value. The
' per-field template wraps the field token as [@PGS![%PLANCAMPO%]].
Option Strict On
Option Explicit On
Public Class cSnippetSQL : Inherits cSnippet

    ''' <summary>
    ''' Its # line and name line match the JavaScript template and only the body differs, so a
    ''' header change must be made in both classes to keep them alike.
    ''' </summary>
    Public Const SnippetFormat As String = _
"# CAMPO [%PLANCAMPO%] " & vbCrLf & _
"snippet PLAN.CAMPO.[%PLANTITULO%] [[%PLANCAMPO%]]" & vbCrLf & _
vbTab & "[@PGS![%PLANCAMPO%]]" & vbCrLf
    ''' <summary>
    ''' ${1:datetime} is the first tab stop, with datetime as its default text.
    ''' </summary>
    Public Const SnippetFunctions As String = _
"snippet PLAN.BBDD.FormatoFecha" & vbCrLf & _
vbTab & "Select dbo.FormatoFecha('${1:datetime}')" & vbCrLf
    ''' <summary>
    ''' Names here are upper case, and each body is a bare [%...%] token rather than a $sys member.
    ''' </summary>
    Public Const SnippetUser As String = _
"snippet PLAN.USER.IDCONTRATO" & vbCrLf & _
vbTab & "[%IdContrato%]" & vbCrLf & _
"snippet PLAN.USER.IDPERSONAL" & vbCrLf & _
vbTab & "[%IdPersonal%]" & vbCrLf & _
"snippet PLAN.USER.IDPUESTO" & vbCrLf & _
vbTab & "[%IdPuesto%]" & vbCrLf & _
"snippet PLAN.USER.IDAREA" & vbCrLf & _
vbTab & "[%IdArea%]" & vbCrLf
    ''' <summary>
    ''' NOTSET is the only body wrapped in single quotes, so it inserts an SQL string literal where
    ''' the others insert bare tokens.
    ''' </summary>
    Public Const SnippetConstants As String = _
"snippet PLAN.VARIABLE.IDPADRE" & vbCrLf & _
vbTab & "[%IdPadre%]" & vbCrLf & _
"snippet PLAN.VARIABLE.IDElemSeleccionado" & vbCrLf & _
vbTab & "[%IdElementoSeleccionado%]" & vbCrLf & _
"snippet PLAN.VARIABLE.IDFORM" & vbCrLf & _
vbTab & "[%IdForm%]" & vbCrLf & _
"snippet PLAN.VARIABLE.NOTSET" & vbCrLf & _
vbTab & "'[@PGS!NotSet]'" & vbCrLf & _
"snippet PLAN.VARIABLE.SLFORMULARIO" & vbCrLf & _
vbTab & "[%SLFormulario%]" & vbCrLf

    Public Const SnippetFunctionsPLAN As String = _
"snippet PLAN.UploadFileFromURL2" & vbCrLf & _
vbTab & "SELECT '[@PGS!Sys.UploadFileFromURL2(<NombreFormulario>,<Nombre Campo Selector Archivos>,<Id registro>,<Tipo Autenticación>,<Dominio>,<Usuario>,<Password>,<URL>)]'" & vbCrLf & _
"snippet PLAN.UploadFileFromURL" & vbCrLf & _
vbTab & "SELECT '[@PGS!Sys.UploadFileFromURL(<NombreFormulario>,<Nombre Campo Selector Archivos>,<Id registro>,<URL>)]'" & vbCrLf & _
"snippet PLAN.UploadFileFromReport" & vbCrLf & _
vbTab & "SELECT '[@PGS!Sys.UploadFileFromReport(<NombreFormulario>,<Nombre Campo Selector Archivos>,<Id registro>,<Ruta Informe>,<Param1=valor1&param2=Valor2...>,<attr1=valor1&attr2=Valor2...>)]'" & vbCrLf & _
"snippet PLAN.UpdateForm" & vbCrLf & _
vbTab & "SELECT '[@PGS!Sys.Update([<Validar al guardar = 1/0>])]'" & vbCrLf & _
"snippet PLAN.RefreshForm" & vbCrLf & _
vbTab & "SELECT '[@PGS!Sys.RefreshForm([<Refrescar formulario padre en embebidos = 0/1>])]'" & vbCrLf & _
"snippet PLAN.RebuildForm" & vbCrLf & _
vbTab & "SELECT '[@PGS!Sys.RebuildForm([<Refrescar formulario padre en embebidos = 0/1>])]'" & vbCrLf & _
"snippet PLAN.OpenURL" & vbCrLf & _
vbTab & "SELECT '[@PGSFunc!OpenURL (<URL>)]'" & vbCrLf & _
"snippet PLAN.OpenSearch" & vbCrLf & _
vbTab & "SELECT '[@PGSFunc!OpenSearch (<IdBusqueda>)]'" & vbCrLf & _
"snippet PLAN.OpenRepositorio" & vbCrLf & _
vbTab & "SELECT '[@PGSFunc!OpenRepositorio (<IdRepositorio>,[<Id Elemento Repositorio seleccionar>,<Id Item>, <Nivel>, <Nueva Ventana =1/0>, <Id elemento Repositorio Raiz> , <Id padre1>, <Id padre2>...])]'" & vbCrLf & _
"snippet PLAN.OpenReport" & vbCrLf & _
vbTab & "SELECT '[@PGSFunc!OpenReport (<Titulo>,<Ruta>,<Param1=valor1&param2=valor2...,<Attr1=valor1&attr2=valor2...>)]'" & vbCrLf & _
"snippet PLAN.OpenPreview" & vbCrLf & _
vbTab & "SELECT '[@PGSFunc!OpenPreview (<idAgenda>,<Formato Impresion = 0/1>,[<w=ancho.en.px&h=alto en px&historial=1/0&contactos=1/0&participantes=1/0&documentos=1/0&respuestas=1/0&formulario=1/0])]'" & vbCrLf & _
"snippet PLAN.OpenForm" & vbCrLf & _
vbTab & "SELECT '[@PGSFunc!OpenForm (<Nombre formulario>,<Id Registro>, <SL / W>, <[Modal=1/0]>, <[cab=1/0&IFRRedim=1/0&noredim=1/0&print=1/0&w=ancho.en.px&h=alto.en.px]>)]'" & vbCrLf & _
"snippet PLAN.OpenFolder" & vbCrLf & _
vbTab & "SELECT '[@PGSFunc!OpenFolder (<idCarpeta>,[<IdRepositorio>])]'" & vbCrLf & _
"snippet PLAN.OpenFile" & vbCrLf & _
vbTab & "SELECT '[@PGSFunc!OpenFile (<Nombre formulario>,<Nombre campo Selector Archivos>, <Id Registro>)]'" & vbCrLf & _
"snippet PLAN.OpenDBFile" & vbCrLf & _
vbTab & " SELECT '[@PGSFunc!OpenDBFile (<Nombre tabla>,<Nombre Columna>, <WhereCond>, <Nombre salida>)]'" & vbCrLf & _
"snippet PLAN.OpenCampoFormExcel" & vbCrLf & _
vbTab & "SELECT '[@PGSFunc!OpenCampoFormExcel (<Nombre formlario>,<Nombre Campo-Formulario>,<IdFormulario>,[<Padre Id>])]'" & vbCrLf & _
"snippet PLAN.OpenAttribute" & vbCrLf & _
vbTab & "SELECT '[@PGSFunc!OpenAttribute (<idAtributo>,[<IdRepositorio>])]'" & vbCrLf & _
"snippet PLAN.OpenAgenda" & vbCrLf & _
vbTab & "SELECT '[@PGSFunc!OpenAgenda (<idAgenda>,<Nueva ventana = 0/1>,[<w=ancho en px&h=alto en px])]'" & vbCrLf & _
"snippet PLAN.Info" & vbCrLf & _
vbTab & "SELECT '[@PGSFunc!Info (<Mensaje de información>)]'" & vbCrLf & _
"snippet PLAN.ImportExcel" & vbCrLf & _
vbTab & "SELECT '[@PGSFunc!ImportExcel (....)]'" & vbCrLf & _
"snippet PLAN.ExeShell" & vbCrLf & _
vbTab & "SELECT '[@PGSFunc!ExeShell (<Ruta fichero en servidor>,[Parametros...])]'" & vbCrLf & _
"snippet PLAN.ExeRule" & vbCrLf & _
vbTab & "SELECT '[@PGSFunc!ExeRule (<IdRegla>,<Id Proceso>)]'" & vbCrLf & _
"snippet PLAN.ExeMacro" & vbCrLf & _
vbTab & "SELECT '[@PGSFunc!ExeMacro (<IdMacro>,[Nueva Ventana = 0/1])]'" & vbCrLf & _
"snippet PLAN.ExeDLL" & vbCrLf & _
vbTab & "SELECT '[@PGSFunc!ExeDLL (<Ruta>,<Clase>,<Método>,[Parametros...])]'" & vbCrLf & _
"snippet PLAN.ExecURL" & vbCrLf & _
vbTab & "SELECT '[@PGSFunc!ExecURL (URL)]'" & vbCrLf & _
"snippet PLAN.ExeCalc" & vbCrLf & _
vbTab & "SELECT '[@PGS!Sys.ExeCalc ([<Refrescar formulario padre en embebidos = 0/1>])]'" & vbCrLf & _
"snippet PLAN.ExeButton" & vbCrLf & _
vbTab & "SELECT '[@PGS!Sys.ExeButton (<IdBoton>,<IdFormulario>,[<IdFormularioPadre>)]'" & vbCrLf & _
"snippet PLAN.End" & vbCrLf & _
vbTab & "SELECT '[@PGS!Sys.End]'" & vbCrLf & _
"snippet PLAN.DownloadFileFromURL" & vbCrLf & _
vbTab & "SELECT '[@PGSFunc!DownloadFileFromURL (URL)]'" & vbCrLf & _
"snippet PLAN.CloseForm" & vbCrLf & _
vbTab & "SELECT '[@PGSFunc!CloseForm]'" & vbCrLf & _
"snippet PLAN.ChangeTab" & vbCrLf & _
vbTab & "SELECT '[@PGSFunc!ChangeTab (<Idtab>)]'" & vbCrLf & _
"snippet PLAN.AdvanceProcess" & vbCrLf & _
vbTab & "SELECT '[@PGSFunc!AdvanceProcess (<idcontrato>,<idagenda>,<idbifurcacion>,[<resp.Obligatoria>],[<Validar Bifurcación = 0/1>],[<Validar Formulario = 0/1>],[<Validar Respuesta = 0/1>],[<Ejecutar la acción = 0/1>])]'" & vbCrLf


    ''' <summary>
    ''' Same selection as in the JavaScript class, kept as a separate copy. For (True, False, False)
    ''' it returns SnippetFunctions &amp; SnippetUser &amp; SnippetConstants, starting here with the
    ''' single FormatoFecha entry, whose ${1:datetime} is the only tab stop in this class.
    ''' </summary>
    Public Shared ReadOnly Property GetSnippetScope(ByVal CargarCte As Boolean, ByVal CargarForms As Boolean, ByVal CargarFunc As Boolean) As String
        Get
            Dim sValue As String = SnippetFunctions & SnippetUser
            If CargarCte Then
                sValue += SnippetConstants
            End If
            If CargarFunc Then
                sValue += SnippetFunctionsPLAN
            End If
            Return sValue
        End Get
    End Property

End Class
