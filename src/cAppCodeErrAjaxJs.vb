' Groups short string codes, each "AJ" followed by three digits, as public constants of one class
' that has no other members. Because they are Const, every use is replaced by its literal at
' compile time, so callers compare or pass plain strings. A changed value only takes effect in
' code compiled against it. The values are all distinct, and new entries should keep them so,
' since two names sharing a code could not be told apart by value.
Option Strict Off
Option Explicit On
Public Class cAppCodeErrAjaxJs

    ''' <summary>
    ''' Values run in numbered blocks with gaps between them, for example after AJ007, AJ028 and
    ''' AJ050. A new code can take a free slot beside its block without renumbering existing ones.
    ''' </summary>
    Public Const ErrEvalJs As String = "AJ000"
    Public Const AuxMarca As String = "AJ001"
    Public Const agendaMarcaCampoForm As String = "AJ002"
    Public Const agendaVistoCampoForm As String = "AJ003"

    'PrimerVistazo
    Public Const DesplegarPrimerVistazoItem As String = "AJ004"
    Public Const PrimerVistazoSeleccionar As String = "AJ005"
    Public Const ConstruirBotonMarca__Agendamarca As String = "AJ006"
    Public Const ConstruirBotonResponder__AgendaRespuestaResponder As String = "AJ007"
    ''' <summary>
    ''' This entry takes AJ010 directly after AJ007; AJ008 and AJ009 appear nowhere in this class.
    ''' </summary>
    Public Const ChinchetaOnOff__DesplegarMenubifurcaciones As String = "AJ010"

    Public Const pActividad_MarcarParaFinalizar_CambiarEstadoXActividad As String = "AJ011"

    'Responder
    Public Const AgendaSolicitarRespuesta As String = "AJ012"
    Public Const AgendaCambiarModoParticipante As String = "AJ013"
    Public Const AgendaQuitarParticipante As String = "AJ014"
    Public Const ReloadParticipantes As String = "AJ015"
    Public Const CargarHorarioParticipantes As String = "AJ016"

    'Responder Asinc
    Public Const AsncRespuestaS_CargarRespuestasAsinc As String = "AJ017"

    'Bloque Respuestas
    Public Const WFProceso_autocompleteDelegUiSearchList As String = "AJ018"
    Public Const WFProceso_autocompleteDelegUiSelected As String = "AJ019"
    Public Const WFProceso_autocompletePartUiSelected As String = "AJ020"

    'ListaArchivos
    Public Const ReloadListaArchivos As String = "AJ021"
    Public Const ListaArchivos_remove As String = "AJ022"
    Public Const ListaArchivosaddFup__LoadFileByFup As String = "AJ023"
    Public Const ListaArchivos_changeDesc As String = "AJ024"

    'Proyectos
    Public Const autocompleteUiProyectList As String = "AJ025"
    Public Const autocompleteProyecto_Select As String = "AJ026"

    Public Const NuevaActividadSiguiente As String = "AJ027"
    Public Const AsumirActividad As String = "AJ028"

    ''' <summary>
    ''' A lone entry between AJ028 and AJ100, leaving AJ029 to AJ049 and AJ051 to AJ099 free.
    ''' </summary>
    Public Const CargarHistoricoFases__Evaluaciondereglas As String = "AJ050"
    Public Const show_timezoneList As String = "AJ100" 'dataType::timezonelist

    Public Const KanbanDeleteCard As String = "AJ101"
    Public Const KanbanCangeLane As String = "AJ102"

    ''' <summary>
    ''' Names joined by a double underscore are used as they stand; only the code value is carried
    ''' by the constant.
    ''' </summary>
    Public Const autocomplete_Ajax_Selected__autocompleteUiSelected As String = "AJ120"
    Public Const autocomplete_Ajax_UiList__autocompleteUiList As String = "AJ121"
    Public Const autocomplete_ajax_UiText__autocompleteUiText As String = "AJ122"
    Public Const ccontrolcampocombo_dropdownlist__autocompleteUiListDD As String = "AJ123"
    Public Const ccontrolcampocomboPadre_dropdownlist__CargaListaComboHijoDD As String = "AJ124"
    Public Const ccontrolcampocombopadrecombo_CargaListacombohijo As String = "AJ125"

    'Adjuntar Imagenes al toolbar
    Public Const UploadHtmlImage As String = "AJ130"

    Public Const DesplegarDropDownItem As String = "AJ140"

    'DropFiles
    Public Const LoadFileByDrop As String = "AJ150"
    Public Const pDropfilesForm_fn As String = "AJ151"

    'Ajax
    Public Const ContenidoHTMLAsincrono As String = "AJ160"
    Public Const CAMPOFORM_AJAXSELECT__SeleccionaenBd As String = "AJ161"

    'Menu facil
    Public Const ChangeTab As String = "AJ170"
    Public Const ChangeTabAcUni As String = "AJ171"
    Public Const ChangeTabAcMul As String = "AJ172"

    'Repositorios
    Public Const GetsnippetCampo As String = "AJ200"

    'Árbol de Elementos.
    Public Const DesplegarRepositorioItem As String = "AJ400" 'toolbar de elementos

    'Cálculos
    Public Const calculoAsincrono As String = "AJ500"

    'EtiquetaSensible
    Public Const labelOnClickAsincrono_AUX__EjecutarCalculoAsincronoGenericButton As String = "AJ501"

    'ClickTabular
    Public Const CampoFormOnClickAsincrono__EjecutarAccionAlEditarAsincrono As String = "AJ502"

    'CampoFormDeleteAsync
    Public Const CampoFormDeleteAsync__DeleteRegistroCampoForm As String = "AJ503"

    'Menu facil
    Public Const MenuFacilBotonEjecutarCuentaPrimerVistazoAtributo As String = "AJ700"
    Public Const MenuFacilCheckEjecutarCalculo As String = "AJ701"

    'Registro
    Public Const Realpersoncaptcha__hash As String = "AJ702"

    'ult versión b3
    Public Const Cabecera__ComprobarActividadesNuevassinLeer As String = "AJ703"

    'svb1
    Public Const setStrParametro As String = "AJ900"
    ''' <summary>
    ''' This block starts at AJ900, above every other block, so AJ704 to AJ899 are still unused.
    ''' </summary>
    Public Const SetFormToLoad As String = "AJ901"
    Public Const CargarFormularioSession As String = "AJ902"

End Class
