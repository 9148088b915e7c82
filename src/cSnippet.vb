''' <summary>
''' Holds constants for the editor's snippets: a form-snippet template with placeholders, property
''' kind names, and an enum for where the editor runs.
''' </summary>
Public Class cSnippet

#Region "Propiedades de los snippet"

    ''' <summary>
    ''' The token [%PLANFORM%] appears three times. Substituting X gives "# FORM X ", then "snippet
    ''' PLAN.FORM.X", then a tab and 'X', each line ending in CRLF.
    ''' </summary>
    Public Const SnippetForm As String = "# FORM [%PLANFORM%] " & vbCrLf + _
                                       "snippet PLAN.FORM.[%PLANFORM%]" & vbCrLf + _
                                       vbTab + _
                                       "'[%PLANFORM%]'" & vbCrLf
    Public Const PROPUSER As String = "usuario"
    Public Const PROPFORM As String = "form"
    Public Const PROPCONST As String = "constante"
    Public Const PROPFUNCT As String = "funcion"
    Public Const PROPCAMPO As String = "campo"
#End Region

#Region "Ambito del editor"
    Enum eScopeEditor
        None = 0
        Repositorio = 1
        Validador_Condicional = 2
        ''' <summary>
        ''' Catalogos shares the value 2 with Validador_Condicional, so the two cannot be told apart
        ''' at run time.
        ''' </summary>
        Catalogos = Validador_Condicional
        Calculos = 4
    End Enum
#End Region

End Class
