' Supplies text for a code editor's snippet list. Each entry is a "snippet name" line followed by
' a tab-indented body, where ${n:text} marks the nth tab stop with default text and \$ gives a
' literal dollar sign. Four fixed blocks list user values, helper functions, variables and process
' functions, all written as members of $sys, and GetSnippetScope joins a subset of them into one
' string. SnippetFormat is a per-field template with [%PLANCAMPO%] and [%PLANTITULO%] tokens and
' is not part of what GetSnippetScope returns.
Option Strict On
Option Explicit On
Public Class cSnippetJS : Inherits cSnippet

    ''' <summary>
    ''' The body is a $F.getValue call taking the same [%PLANCAMPO%] token as the # line and the
    ''' name line, so one replacement fills all three places.
    ''' </summary>
    Public Const SnippetFormat As String = _
"# CAMPO [%PLANCAMPO%] " & vbCrLf & _
"snippet PLAN.CAMPO.[%PLANTITULO%] [[%PLANCAMPO%]]" & vbCrLf & _
vbTab & "\$F.getValue('[%PLANCAMPO%]')" & vbCrLf

    ''' <summary>
    ''' Every entry here and in the other blocks ends in vbCrLf, so joining blocks always starts the
    ''' next "snippet" keyword on a fresh line.
    ''' </summary>
    Public Const SnippetUser As String =
    "snippet PLAN.USER.idContrato" & vbCrLf &
    vbTab & "\$sys.contract" & vbCrLf &
    "snippet PLAN.USER.dni" & vbCrLf &
    vbTab & "\$sys.DNI" & vbCrLf &
    "snippet PLAN.USER.language" & vbCrLf &
    vbTab & "\$sys.language" & vbCrLf &
    "snippet PLAN.USER.culture" & vbCrLf &
    vbTab & "\$sys.culture" & vbCrLf &
    "snippet PLAN.USER.idArea" & vbCrLf &
    vbTab & "\$sys.idArea" & vbCrLf


    ''' <summary>
    ''' Entries use numbered tab stops: formatNumDate puts the cursor first on the date placeholder,
    ''' and Tab moves it to the format argument. The trailing // remark is part of the body line, so
    ''' it is inserted too.
    ''' </summary>
    Public Const SnippetFunctions As String = _
    "snippet PLAN.Function.formatNumDate" & vbCrLf &
    vbTab & "\$sys.formatNumDate(${1:<Date>}, ${2:\<'yyyyMMdd[HHmmss]'>}) //Devuelve long" & vbCrLf &
    "snippet PLAN.Function.formatStrDate" & vbCrLf &
    vbTab & "\$sys.formatStrDate(${1:< \$Dt >}, ${2:<'yyyyMMdd[HHmmss]'>}) //Devuelve string" & vbCrLf &
    "snippet PLAN.Function.getDate(String)" & vbCrLf &
    vbTab & "\$sys.getDate(${1:<'[yyyyMMddHHmmss]'>}) //Devuelve \$Dt" & vbCrLf &
    "snippet PLAN.Function.getDate(Int)" & vbCrLf &
    vbTab & "\$sys.getDate(${1:<[yyyyMMddHHmmss]>}) //Devuelte \$Dt" & vbCrLf &
    "snippet PLAN.Function.getCurrentDate()" & vbCrLf &
    vbTab & "\$sys.getCurrentDate() //Devuelve \$Dt" & vbCrLf &
    "snippet PLAN.Function.getOption('Key')" & vbCrLf &
    vbTab & "\$sys.getOption(${1:<Key>}) //Devuelve String" & vbCrLf &
    "snippet PLAN.Function.getOption('Key','AltValue')" & vbCrLf &
    vbTab & "\$sys.getOption(${1:<'Key'>}, ${2:<'AltValue'>}) //Devuelve string" & vbCrLf &
    "snippet PLAN.Function.translate('String')" & vbCrLf &
    vbTab & "\$sys.translate(${1:<'String'>}) //Devuelve string" & vbCrLf &
    "snippet PLAN.Function.language('es')" & vbCrLf &
    vbTab & "\$sys.language(${1:<'es'>}) //Devuelve objeto \$language" & vbCrLf &
    "snippet PLAN.Function.language('es').translate('String') As String" & vbCrLf &
    vbTab & "\$sys.language(${1:<'es'>}).translate(${2:<'String'>}) //Devuelve String" & vbCrLf &
    "snippet PLAN.Function.language('es').Set(String key, String value)" & vbCrLf &
    vbTab & "\$sys.language(${1:<'es'>}).set(${2:<'key'>}, ${3:<'value'>}) //Devuelve String" & vbCrLf

    ''' <summary>
    ''' These bodies have no tab stops, so each inserts a fixed $sys member name, or $PGSNotSet for
    ''' the last entry.
    ''' </summary>
    Public Const SnippetConstants As String = _
    "snippet PLAN.VARIABLE.Id" & vbCrLf &
    vbTab & "\$sys.id" & vbCrLf &
    "snippet PLAN.VARIABLE.idForm" & vbCrLf &
    vbTab & "\$sys.idForm" & vbCrLf &
    "snippet PLAN.VARIABLE.idJob" & vbCrLf &
    vbTab & "\$sys.idJob" & vbCrLf &
    "snippet PLAN.VARIABLE.idSelected" & vbCrLf &
    vbTab & "\$sys.idSelected" & vbCrLf &
    "snippet PLAN.VARIABLE.parentId" & vbCrLf &
    vbTab & "\$sys.parentId" & vbCrLf &
    "snippet PLAN.VARIABLE.idParent[]" & vbCrLf &
    vbTab & "\$sys.idParent[]" & vbCrLf &
    "snippet PLAN.VARIABLE.idRespuesta" & vbCrLf &
    vbTab & "\$sys.forkId" & vbCrLf &
    "snippet PLAN.VARIABLE.$PGSNotSet" & vbCrLf &
    vbTab & "\$PGSNotSet" & vbCrLf

    ''' <summary>
    ''' Optional arguments appear in square brackets inside the tab-stop text, as in
    ''' ${4:['Respuesta']}. The newShellCommand and importExcel bodies carry no tab stops at all.
    ''' </summary>
    Public Const SnippetFunctionsPLAN As String =
        "snippet PLAN.Function.advanceProcess" & vbCrLf &
        vbTab & "\$sys.advanceProcess(${1:<Idcontrato>}, ${2:<idAgenda>}, ${3:<idBifurcacion>}, ${4:['Respuesta']}, ${5:[ ValidaCamino true|false ]}, ${6:[ ValidaFormulario true|false ]}, ${7:[ ValidaRespuesta true|false ]}, ${8:[ EjecutaLaAccion true|false ]})" & vbCrLf &
        "snippet PLAN.Function.createProcess" & vbCrLf &
        vbTab & "\$sys.createProcess(${1:<idProyecto>},${2:<current date [yyyyMMddHHmm]|\$Dt|null >}, ${3:< 'Asunto' >}, ${4:<idContratoCreador|null(contrato actual) >}, ${5:<idTipoProceso>}, ${6:<idFaseInicial>}, ${7:<visto true|false(default) >})" & vbCrLf &
        "snippet PLAN.Function.exeButton" & vbCrLf &
        vbTab & "\$sys.exeButton(${1:<IdBoton>}, ${2:< 'idRegistroDatos' >}, ${3:[ 'idPadre' ]}) //Devuelve infoScript" & vbCrLf &
        "snippet PLAN.Function.exeURL" & vbCrLf &
        vbTab & "\$sys.exeURL(${1:< 'URL' >}) //Devuelve Boolean" & vbCrLf &
        "snippet PLAN.Function.newShellCommand()" & vbCrLf &
        vbTab & "\$sys.newShellCommand() //Devuevle cCalcJsExeCommand" & vbCrLf &
        "snippet PLAN.Function.trace" & vbCrLf &
        vbTab & "\$sys.trace(${1:<obj>})" & vbCrLf &
        "snippet PLAN.Function.importExcel" & vbCrLf &
        vbTab & "\$sys.importExcel(< PendienteDefinicion >) // Devuelve infoScript" & vbCrLf &
        "snippet PLAN.Function.getdb " & vbCrLf &
        vbTab & "\$sys.getdb(${1:<IdConexion>}) //Devuelve Objeto Conexión Bd" & vbCrLf

    ''' <summary>
    ''' Output order is fixed: SnippetFunctions and SnippetUser, then SnippetConstants when
    ''' CargarCte is True, then SnippetFunctionsPLAN when CargarFunc is True. With both False it
    ''' still returns the two base blocks; with both True it returns all four. A new string is built
    ''' on each read.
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
