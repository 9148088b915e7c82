''' <summary>
''' Holds the CSS class names used in the program's generated markup as string constants grouped by
''' screen area, plus shared helpers that build or edit class lists. Most constants carry one space
''' on each side, so several can be joined with &amp; into a single class attribute without adding
''' separators. A multi-class constant bundles a base class with its modifier, and many reuse
''' Bootstrap class names such as btn, form-control or nav-tabs. UtilTextbox assembles a text box's
''' class list from its state flags; its five-argument form then swaps the generic error class for
''' the one CssClassXNivelDeError picks. RemoveClass and AddClass edit an existing list by
''' whole-token match and return it trimmed.
''' </summary>
Public Class cAppCSS
    ''' <summary>
    ''' A relative folder path, not a class list; it has no trailing slash, so joining a file name
    ''' to it needs its own "/" separator.
    ''' </summary>
    Public Const CSSRoot As String = "./Css"
#Region "Comunes"
    Public Const ElementoVacio As String = " empty "

    Public Const Pointer As String = " pointer "
    ''' <summary>
    ''' The same " active " value is repeated as TableRowSelected, PagInd and
    ''' SelectorEmpleados_GrupoSeleccionado. Joining two of these with &amp; puts the token in the
    ''' list twice, while AddClass would notice it is already there.
    ''' </summary>
    Public Const active As String = " active "
#End Region

#Region "Cabecera"

    Public Const CabeceraPrincipal_ As String = " PWCabeceraPrincipal "
    ''' <summary>
    ''' A single constant carrying three classes, so a whole-token lookup with RemoveClass or
    ''' AddClass matches it only as that exact sequence.
    ''' </summary>
    Public Const CabeceraPrincipal_GrupoDeRepositorios As String = " NO_nav NO_navbar-nav PWCabeceraPrincipal_GrupoDeRepositorios "

    Public Const Cabecera_ As String = " PWCabecera "

    Public Const CabeceraPrint As String = " PWCabeceraPrint "

    Public Const CabeceraPrimerVistazo As String = " PWCabeceraPrimerVistazo "

    Public Const SeccionPrint As String = " PWSeccionPrint "

    Public Const SeccionPrimervistazo As String = " PWSeccionPrimerVistazo "

    Public Const SeparadorPrimervistazo As String = " PWSeparadorPrimerVistazo "

    Public Const Cabecera_menu_principal As String = " PWcabecera_menu_principal "

    Public Const Cabecera_menu_btn As String = " PWcabecera_menu_btn "

    ''' <summary>
    ''' Holds only the bare modifier " pulsado ", so it is joined onto Cabecera_menu_btn rather than
    ''' replacing it. Cabecera_menu_proceso_pushed, by contrast, is a full class name of its own.
    ''' </summary>
    Public Const Cabecera_menu_btn_pushed As String = " pulsado "

    Public Const Cabecera_ModoVentanUnica As String = " PWcabecera_ModoVentanUnica "

    Public Const Cabecera_menu_proceso_btn As String = " PWcabecera_menu_proceso_btn "

    Public Const Cabecera_menu_proceso_pushed As String = " PWcabecera_menu_proceso_btn_pushed "

    Public Const PrimerVistazo As String = " PWPrimerVistazo "
    Public Const PrimerVistazoContainer As String = " PWPrimerVistazoContainer "
    Public Const PrimerVistazoBarra As String = " PWPrimerVistazoBarra "
    ''' <summary>
    ''' Each PrimerVistazo button starts with the same prefix, btn btn-plan navbar-btn, which is
    ''' also the whole value of Cabecera_BotonesAdicionales. Only the last class differs, and that
    ''' class is what tells the buttons apart.
    ''' </summary>
    Public Const PrimerVistazoBotonResponder As String = " btn btn-plan navbar-btn PWPreviewResponderBtn "
    Public Const PrimerVistazoBotonImprimir As String = " btn btn-plan navbar-btn PWPreviewImprimirBtn "
    Public Const PrimerVistazoBotonNuevaVentana As String = " btn btn-plan navbar-btn PWPreviewNuevaVentanaBtn "
    Public Const PrimerVistazoBotonAbrir As String = " btn btn-plan navbar-btn PWPreviewAbrirCompletaBtn "
    Public Const PrimerVistazoBotonMarca As String = " btn btn-plan navbar-btn PWPreviewMarcaBtn "
    Public Const PrimerVistazoBotonVisto As String = " btn btn-plan navbar-btn PWPreviewVistoBtn "
    Public Const PrimerVistazoBotonCerrar As String = " btn btn-plan navbar-btn PWPreviewCerrarBtn "


#End Region

#Region "Proceso"

    Public Const ProcesoPrint As String = " PWPrint "

#End Region

#Region "Toolbar"
    Public Const Cabecera_toolbar As String = " PWcabecera_toolbar "
    ''' <summary>
    ''' Already contains PWcabecera_toolbar, so it stands for Cabecera_toolbar plus a modifier.
    ''' Using both constants on one element repeats PWcabecera_toolbar.
    ''' </summary>
    Public Const Cabecera_primervistazo As String = " PWcabecera_toolbar PWcabecera_Primervistazo "
    Public Const Cabecera_toolbar_acordeon As String = " PWcabecera_toolbar_acordeon "
    Public Const Cabecera_repositorio As String = " PWcabecera_repositorio "
    ''' <summary>
    ''' Unpadded, so what sits next to it decides the separation. " PWLanzador " &amp;
    ''' Cabecera_cabbutton gives " PWLanzador PWCabButton", but appending another unpadded name
    ''' directly after it fuses the two into one class.
    ''' </summary>
    Public Const Cabecera_cabbutton As String = "PWCabButton"
    Public Const RepositorioDesarrollo As String = " PWRepositorioDesarrollo "


    Public Const Lanzador As String = " PWLanzador "
    Public Const LanzadorCab As String = " PWLanzadorCab "
    ''' <summary>
    ''' A bare modifier with no PW prefix, joined after LanzadorCab.
    ''' </summary>
    Public Const LanzadorCabIcono As String = " conIcono "

    Public Const Cabecera_BotonesAdicionales As String = " btn btn-plan navbar-btn "

#End Region

#Region "Proceso/Respuesta"
    Public Const Proceso_respuestas_titulo As String = " PWProceso_respuestas_titulo "
    Public Const Proceso_respuestas As String = " PWProceso_respuestas "
    Public Const Proceso_respuesta As String = " PWProceso_respuesta "
    Public Const Proceso_respuesta_titulo As String = " PWProceso_respuesta_titulo "
    Public Const Proceso_respuesta_contenido As String = " PWProceso_respuesta_contenido "
    ''' <summary>
    ''' The tipo-* values and sin-leer are short generic modifiers without the PW prefix, joined
    ''' onto Proceso_respuesta or its parts.
    ''' </summary>
    Public Const Proceso_respuesta_respuesta As String = " tipo-respuesta "
    Public Const sin_leer As String = " sin-leer "
    Public Const Proceso_respuesta_workflow As String = " tipo-workflow "
    Public Const Proceso_respuesta_documento As String = " tipo-documento "
    Public Const Proceso_respuesta_incorpora As String = " tipo-incorpora "
    Public Const Proceso_respuesta_otros As String = " tipo-otros "
    Public Const Proceso_Participantes_RespuestaSolicitada As String = " PWRespuestaSolicitada "
    ''' <summary>
    ''' Starts with PWiconoCss, the same class as IconoCss, so this element also picks up the
    ''' generic icon styling.
    ''' </summary>
    Public Const Proceso_Participantes_interesado As String = " PWiconoCss interesado "

#End Region

#Region "ProgressBar"
    ''' <summary>
    ''' Bootstrap's outer "progress" wrapper. ProgressBar below adds "progress-bar" for the inner
    ''' bar, and the state values after it are bare modifiers joined onto ProgressBar.
    ''' </summary>
    Public Const ProgressBarContainer As String = " progress "

    Public Const ProgressBar As String = " progress-bar PWProgressBar "

    Public Const ProgressBarFin As String = " fin "
    Public Const ProgressBarOk As String = " ok "
    Public Const ProgressBarKo As String = " ko "
    Public Const ProgressBarCaducado As String = " caducado "
    Public Const ProgressBarEntiempo As String = " enTiempo "
    Public Const ProgressBarFaseAviso As String = " faseAviso "
    Public Const ProgressBarFaseCaducada As String = " faseCaducada "
    Public Const ProgressBarFaseEnTiempo As String = " faseEnTiempo "
#End Region

#Region "Fondos"
    Public Const Fondo As String = " PWFondo "

    Public Const Formulario As String = " PWFormulario " 'Contenedor de un formulario/tab
    Public Const FondoCabecera As String = " PWFondoCabecera "

    Public Const FondoSubFormulario As String = " PWFondoSubFormulario "

    Public Const FondoToolBar As String = " PWFondoToolBar "


    Public Const FondoBifurcaciones As String = " PWFondoBifurcaciones "
    ''' <summary>
    ''' The Top and Bottom variants repeat the base PWFondoBifurcaciones class, so one constant is
    ''' enough on the element. The same holds for the CajaBifurcaciones pair and
    ''' BifurcacionesChincheta_Fijo.
    ''' </summary>
    Public Const FondoBifurcacionesTop As String = " PWFondoBifurcaciones PWFondoBifurcacionesTop "
    Public Const FondoBifurcacionesBottom As String = " PWFondoBifurcaciones PWFondoBifurcacionesBottom "

    Public Const CajaBifurcaciones As String = " PWCajaBifurcaciones "

    Public Const CajaBifurcacionesTop As String = " PWCajaBifurcaciones PWCajaBifurcacionesTop "
    Public Const CajaBifurcacionesBottom As String = " PWCajaBifurcaciones PWCajaBifurcacionesBottom "
    Public Const BifurcacionesChincheta_Fijo As String = " PWBifurcaciones_Chincheta fijo "
    Public Const BifurcacionesChincheta As String = " PWBifurcaciones_Chincheta "


    ''' <summary>
    ''' Has a leading space but no trailing one, so anything concatenated right after it becomes
    ''' part of the same class name. For example, ArbolNivel &amp; "2" yields " PWArbolNivel2".
    ''' ComboDropDownList_DropDownItemXNivel holds the same text.
    ''' </summary>
    Public Const ArbolNivel As String = " PWArbolNivel"
    Public Const ArbolOculto As String = " PWArbolOculto "
    Public Const ArbolVisible As String = " PWArbolVisible "
    Public Const ArbolSeleccionado As String = " PWArbolSeleccionado "
    Public Const ArbolNoSeleccionado As String = " PWArbolNoSeleccionado "

    Public Const ArbolTitulo As String = " PWArbolTitulo "
    Public Const ArbolFinal As String = " PWArbolFinal "

    Public Const FondoImpresion As String = " PWFondoImpresion "
    Public Const FondoPrimerVistazo As String = " PWFondoPrimerVistazo "
    Public Const Report As String = " PWReport "

    Public Const FondoFormulario As String = " PWFondoFormulario "
    Public Const FondoFormularioExt As String = " PWFondoFormularioExt "  ' Contenedor externo
    Public Const FondoFormularioExt_AuxAc As String = " PWFondoFormularioExt_AuxAc "
    Public Const FondoFormularioInt As String = " PWFondoFormularioInt "
    Public Const FondoFormularioIntR As String = " PWFondoFormularioIntR "
    Public Const FondoFormularioIntA As String = " PWFondoFormularioIntA "
    Public Const FondoFormularioResponsive As String = " PWFondoFormularioResponsive "


#Region "Posicionamiento"

    ''' <summary>
    ''' Responsive and PropiedadesAbsolutas also lack a trailing space, so the next piece joined to
    ''' either of them must start with a space.
    ''' </summary>
    Public Const Responsive As String = " PWResponsive"
    Public Const PropiedadesAbsolutas As String = " PWPA"

    Public Const ResponsiveCell As String = " PWResponsiveCell "


#End Region

#End Region

#Region "Textos"
    Public Const Caja As String = " PWCaja " ''Div
    Public Const TxtConIcono As String = " PWTxtConIcono "
    Public Const CajaArbol As String = " PWCajaArbol "
    Public Const TextArbol As String = " PWTextArbol "
    ''' <summary>
    ''' Includes PWTextArbol, so this value alone replaces TextArbol rather than being added to it.
    ''' </summary>
    Public Const TextArbolSelected As String = " PWTextArbol PWTextArbolSelected "
    Public Const TextArbolHover As String = " PWTextArbolHover "

    Public Const CajaElementoIframe As String = " PWCajaElementoIframe "
    Public Const Texto As String = " PWTexto "

    Public Const Titulo1 As String = " PWTitulo1 "
    Public Const Titulo2 As String = " PWTitulo2 "
    Public Const Titulo3 As String = " PWTitulo3 "
    Public Const Titulo4 As String = " PWTitulo4 "
    Public Const Titulo5 As String = " PWTitulo5 "
    Public Const Titulo6 As String = " PWTitulo6 "
    ''' <summary>
    ''' Text_Resaltado and TextError_Resaltado reuse the same "resaltado" modifier on different base
    ''' classes.
    ''' </summary>
    Public Const Text_Resaltado As String = " PWTexto resaltado "

    Public Const TextError As String = " PWTextError "
    Public Const TextError_Resaltado As String = " PWTextError resaltado "

    Public Const NoSelect As String = " PWNoSelect "
#End Region

#Region "Formulario"
    Public Const Formulario_Menu As String = " PWformulario_menu "
    ''' <summary>
    ''' Bootstrap tab classes. The pushed variant below adds Bootstrap's "active" before the
    ''' PW-specific pushed class.
    ''' </summary>
    Public Const Formulario_ListaMenu As String = " nav nav-tabs "
    Public Const Formulario_Menu_Btn As String = " PWformulario_menu_btn "
    Public Const Formulario_Menu_Btn_Pushed As String = " active PWformulario_menu_btn_pushed "
    Public Const Formulario_Menu_err As String = " PWformulario_menu_err "

    Public Const FormularioAC_Row As String = " PWformularioAC_Row "
    Public Const FormularioAC_Menu As String = " PWformularioAC_menu "
    Public Const FormularioAC_ListaMenu As String = " PWformularioAC_listamenu "
    Public Const FormularioAC_Menu_Btn As String = " PWformularioAC_menu_btn "
    Public Const FormularioAC_Menu_Btn_Pushed As String = " PWformularioAC_menu_btn_pushed "
    Public Const FormularioAC_Menu_err As String = " PWformularioAC_menu_err "

    ''' <summary>
    ''' The list-style menu uses Bootstrap's btn-toolbar and btn-group in place of the nav-tabs used
    ''' by the plain form menu.
    ''' </summary>
    Public Const FormularioLista_Menu As String = " btn-toolbar PWformulariolista_menu "
    Public Const FormularioLista_ListaMenu As String = " btn-group "
    Public Const FormularioLista_Menu_Btn As String = " PWformulariolista_menu_btn "
    Public Const FormularioLista_Menu_Btn_Pushed As String = " active PWformulariolista_menu_btn_pushed "
    Public Const FormularioLista_Menu_err As String = " PWformulariolista_menu_err "

    Public Const FormularioKanban_KanbanContainer As String = " KanbanContainer "
    ''' <summary>
    ''' Read-only marker joined onto FormularioKanban_KanbanContainer; it has no PW prefix.
    ''' </summary>
    Public Const FormularioKanban_KanbanContainer_ReadOnly As String = " KBRO "
    Public Const FormularioKanban_ContenedorTablas As String = " DivContenedorTabla kbclass "     'El estilo en DEGRADADO
    Public Const FormularioKanban_Card As String = " cardDefault "
    Public Const FormularioKanban_CardImage As String = " cardImage "
    Public Const FormularioKanban_Card_Edit As String = " CardIcon cardEdit "
    Public Const FormularioKanban_Card_Delete As String = " CardIcon cardDelete "
    Public Const FormularioKanban_Lane_Add As String = " CardIcon cardAdd "
    Public Const TabButton_OLD  As String = " PWTabButton "
#End Region

#Region "Table"
    ''' <summary>
    ''' Bootstrap's "table table-condensed" plus PWTable, with no trailing space, so the next
    ''' appended piece must start with a space.
    ''' </summary>
    Public Const Table As String = " table table-condensed PWTable"
    Public Const TablaSinDatos As String = " PWTablaSinDatos "
    Public Const CajaTabla As String = " PWCaja PWCajaTabla "
    Public Const TableHeader As String = " PWTableHeader "  'Para control de impresión
    Public Const TableHeaderOculta As String = " PWTableHeaderOculta "  'Para control de impresión
    Public Const LinkTableHeader As String = " PWLinkTableHeader "  'Para control de impresión

    Public Const TableRow As String = " PWTableRow "
    ''' <summary>
    ''' The doubled inner spaces are harmless in a class attribute. However, a RemoveClass or
    ''' AddClass lookup for "PWTableRow simple" written with a single space will not find the
    ''' sequence inside this value.
    ''' </summary>
    Public Const TableRowSimple As String = " PWTableRow  simple "
    Public Const TableRowSimpleTextoLargo As String = " PWTableRow  simple  texto" 'simple texto   es la marca que hay que definir en la funcion javascript empiezaPor
    ''' <summary>
    ''' TableRow1 and TableRow2 each include the base PWTableRow, so an alternating row needs only
    ''' one of them.
    ''' </summary>
    Public Const TableRow1 As String = " PWTableRow PWTableRow1 "
    Public Const TableRow2 As String = " PWTableRow PWTableRow2 "


    ''' <summary>
    ''' rowdestacado and rowmarcado are reused verbatim further down by TableRowPrimervistazoNoLeido
    ''' and TableRowPrimervistazoMarcado. Those are separate literals, so renaming the class means
    ''' editing both places.
    ''' </summary>
    Public Const TableRowDestacado As String = " rowdestacado "
    Public Const TableRowMarcado As String = " rowmarcado "
    Public Const TableRowNuevoRegistro As String = " PWTableRowNuevoRegistro "
    Public Const TableRowAgrupado As String = " PWTableRowAgrupado "

    ''' <summary>
    ''' Bootstrap's row "active" state, not a PW class.
    ''' </summary>
    Public Const TableRowSelected As String = " active "
    Public Const TableRowDisabled As String = " PWTableRowDisabled "

    ''' <summary>
    ''' The print and primerVistazo rows, headers, cells and labels reuse their base class plus a
    ''' mode modifier. Several of them, such as TableCellPrint, have no trailing space.
    ''' </summary>
    Public Const TableHeaderPRINT As String = " PWTableHeader print " 'Para  impresión
    Public Const TableRowPRINT As String = " PWTableRow print "   'Para impresion

    Public Const TableHeaderPrimervistazo As String = " PWTableHeader primerVistazo "
    Public Const TableRowPrimervistazo As String = " PWTableRow primerVistazo "

    Public Const TableCell As String = " PWTableCell "
    Public Const TableCellPrint As String = " PWTableCell print"
    Public Const TableCellPrimerVistazo As String = " PWTableCell primerVistazo"
    Public Const TableCellAgrupada As String = " PWTableCellAgrupada"
    Public Const TableCellEditable As String = " PWTableCellEditable "
    Public Const TableCellHeader As String = " PWTableCellHeader "
    Public Const TableCellHeaderIcon As String = " PWTableCellHeaderIcon "
    Public Const TableCellAgrupadoTab As String = " PWTableCellAgrupadoTab "
    Public Const TableCellAgrupadoTab_Label As String = " PWTableCellAgrupadoTab_Label "
    Public Const TableCellAgrupadoTab_Texto As String = " PWTableCellAgrupadoTab_Texto "
    Public Const TableCellAgrupadoTab_Boton As String = " PWTableCellAgrupadoTab_Boton "
    Public Const TableCellTabsAgrupados As String = " PWTableCell PWTableCellTabsAgrupados "
    Public Const TableCellFormularioAcordeon As String = " PWTableCellFormularioAcordeon "

    Public Const TableRowPrimervistazoNoLeido As String = " rowdestacado "
    Public Const TableRowPrimervistazoMarcado As String = " rowmarcado "

    ''' <summary>
    ''' Open and close preview cells share the base PWCeldaIcono and differ only in their second
    ''' class.
    ''' </summary>
    Public Const TableCellPreviewOpen As String = " PWCeldaIcono PWPreviewOpen "
    Public Const TableCellPreviewClose As String = " PWCeldaIcono PWPreviewClose "

    Public Const TableFijarCabeceras As String = " PWHFix "

#End Region


#Region "Estilos Mantenidos del Css original"
    Public Const Icono As String = " PWicono "
    ''' <summary>
    ''' Every IconoApp* and IconoUsuario value begins with PWicono, so they carry the base icon
    ''' class plus one placement-specific class.
    ''' </summary>
    Public Const IconoAppToolbar As String = " PWicono PWicono_app_toolbar " 'icono de aplicacion(allfields  txtfields, top bottom, bolsa )
    Public Const IconoAppFloat As String = " PWicono PWicono_app_float " 'icono de aplicacion(allfields  txtfields, top bottom, bolsa )
    Public Const IconoAppFloatContainer As String = " PWicono_app_float_container " 'icono de aplicacion(allfields  txtfields, top bottom, bolsa )
    Public Const IconoAppCeldaCampoFormulario As String = " PWicono PWicono_app_celda_tabla " 'icono de aplicacion(allfields  txtfields, top bottom, bolsa )
    Public Const IconoAppControl As String = " PWicono PWicono_app_control " 'icono de aplicacion(allfields  txtfields, top bottom, bolsa )
    Public Const IconoAppControlTable As String = " PWicono PWicono_app_control_table " 'icono de aplicacion(allfields  txtfields, top bottom, bolsa )
    Public Const IconoUsuario As String = " PWicono PWicono_usuario " ' icono de Avatar
    Public Const IconoCss As String = " PWiconoCss "
    Public Const IconoCss24 As String = " PWiconoCss PWiconoCss24 " ' tamaño x defecto
    ''' <summary>
    ''' Unlike IconoCss24, this value has no trailing space, so text joined directly after it merges
    ''' into the "text" class name.
    ''' </summary>
    Public Const IconoCssText As String = " PWiconoCss text" ' tamaño x defecto
    Public Const Peligro As String = " dangerous "  ' rojillo cuadrado ..redondo
    Public Const Linea As String = " PWlinea "

    Public Const Label As String = " PWLabel "
    Public Const LabelPrint As String = " PWLabel print"
    Public Const LabelPrimervistazo As String = " PWLabel primerVistazo"
    Public Const LabelObligatorio As String = " PWLabelObligatorio "
    Public Const LabelConError As String = " PWLabelConError "
    Public Const LabelConIndicadorDeCambios As String = " PWLabelConIndicadorDeCambios "
    Public Const LabelConTooltip As String = " PWLabelConTooltip "
    Public Const Info As String = " info "

    ''' <summary>
    ''' EDButton's value is also the last class of Button. EDLink is unpadded and equals the last
    ''' class of Link, so joining EDLink with &amp; to another class needs an explicit space.
    ''' </summary>
    Public Const EDButton As String = " PWButton "
    Public Const EDLink As String = "PWLink"
    Public Const SubLabel As String = " PWSubLabel "
    Public Const Tarjetamaxi As String = " PWTarjetamaxi "
    Public Const Tarjetamini As String = " PWTarjetamini "

    Public Const Bloque As String = " PWBloque"
    'ControlYEtiqueta
    Public Const ContenedorControlYEtiqueta As String = " form-group "     'div   amrca elentop  y lelft con Margen
    Public Const ControlAdOn As String = " input-group-addon " 'span  dentro del Control
    Public Const ControlAdOn_Img As String = " input-group-addon PWControlAdOnImg " 'span  dentro del Control
    Public Const ControlAdOn_NIF As String = " PWControlAdOnNIF " 'span  dentro del Control

    Public Const ControlCIFNIFNIE As String = " PWControlCIFNIFNIE "  'control internop
    Public Const ControlCIFNIFNIE_combo As String = " PWControlCIFNIFNIE_combo "  'combo

    Public Const ControlCCCini As String = " PWControlCCCini " 'control internop
    Public Const ControlCCCfin As String = " PWControlCCCfin "  'control internop
    Public Const ControlCCCmid As String = " PWControlCCCmid "  'control internop

    'Cuando es ENLASE(COMPOUND AREA
    Public Const TextBox As String = " form-control PWTextBox "
    Public Const TextBoxFecha As String = " grupofecha form-control PWTextBox " 'para quele añada la clase control
    ''' <summary>
    ''' Reuses PWTextBoxDisabled and adds editorHTML and readOnly, so disabled-box styling applies
    ''' to the read-only HTML editor as well.
    ''' </summary>
    Public Const TextBoxEditorHTMLSoloLectura As String = " PWTextBoxDisabled editorHTML readOnly " 'para que deshabilite el editor
    Public Const Fecha As String = " PWFecha "
    Public Const FechaHora_ViewTimeZone As String = " viewTZ "
    Public Const TextBoxMini As String = " form-control PWTextBoxMini "
    Public Const TextBoxObligatorio As String = " PWTextBoxObligatorio "
    Public Const TextBoxConError As String = " PWTextBoxConError "
    ''' <summary>
    ''' These three unpadded values are what CssClassXNivelDeError returns for levels 1, 2 and 3.
    ''' UtilTextbox keeps them separated only through the spaces on the pieces on either side of
    ''' them.
    ''' </summary>
    Public Const TextBoxWarning  As String = "PWTextBoxConError1" '// WARNING
    Public Const TextBoxDestacado  As String = "PWTextBoxConError2" '// Destacado
    Public Const TextBoxSinAviso  As String = "PWTextBoxConError3" 'Sin aviso

    Public Const TextBoxCode As String = " PWTextBoxCode "
    Public Const TextBoxConContador As String = " PWConContador "
    Public Const TextBoxConErrorNum As String = "PWTextBoxConErrorNum" '//NUMERICO
    Public Const TextBoxDisabled As String = " PWTextBoxDisabled "
    Public Const TextBox_mark As String = " PWTextBox_mark "
    Public Const TextBoxDisabled_mark As String = " PWTextBoxDisabled_mark "
    Public Const TextBox_ContChar As String = " PWTextBox_ContChar "

    Public Const TextBox_FechaHora As String = " PWFechaHora_Fecha "
    Public Const ControlSelectorDeArchivos_Text As String = " PWControlSelectorDeArchivos_Text "
    Public Const ControlSelectorDeArchivos_Fup As String = " PWControlSelectorDeArchivos_Fup "
    Public Const ControlSelectorDeArchivos_Btns As String = " PWControlSelectorDeArchivos_Btns "
    Public Const ControlSelectorDeArchivosVisor As String = " PWControlSelectorDeArchivosVisor "
    ''' <summary>
    ''' The image and pdf viewer values keep the base PWControlSelectorDeArchivosVisor class and add
    ''' a type modifier.
    ''' </summary>
    Public Const ControlSelectorDeArchivos_Imagen As String = " PWControlSelectorDeArchivosVisor imagen "
    Public Const ControlSelectorDeArchivos_PDF As String = " PWControlSelectorDeArchivosVisor pdf "

    Public Const GrupoPadreHijo As String = " PWGrupoPadreHijo "
    Public Const ComboDropDownList As String = " PWDropdownList dropdown "
    Public Const ComboDropDownList_Toggle As String = " dropdown-toggle "
    Public Const ComboDropDownList_textbox As String = " PWDDtextbox "
    Public Const ComboDropDownList_autocomplete As String = " PWAutocomplete "
    ''' <summary>
    ''' Unpadded, unlike the other combo constants.
    ''' </summary>
    Public Const ComboDropDownList_Text_Caret As String = "caret"

    Public Const ComboDropDownList_DropDown As String = " dropdown-menu "
    ''' <summary>
    ''' These combo drop-down values copy the tree classes (PWArbolOculto, PWArbolSeleccionado,
    ''' PWArbolTitulo) as literal text rather than referencing the Arbol constants. Changing one
    ''' group does not change the other.
    ''' </summary>
    Public Const ComboDropDownList_DropDown_Oculto As String = " PWArbolOculto "
    Public Const ComboDropDownList_DropDown_seleccionado As String = " PWArbolSeleccionado "
    Public Const ComboDropDownList_DropDownItemXNivel As String = " PWArbolNivel"
    Public Const ComboDropDownList_DropDown_Expand As String = " PWArbolIconoExpandir "
    Public Const ComboDropDownList_DropDownTitulo As String = " PWArbolTitulo "
    Public Const ComboDropDownList_DropDownGroupTitle As String = " grouptitle "
    Public Const ComboDropDownList_DropDownGroupItem As String = " groupitem "
    Public Const ComboDropDownList_MultipleBorrarTodo As String = " PWMultipleBorrarTodo "
    Public Const ComboDropDownList_MultipleBorrarTodo_cerrar As String = " PWMultipleBorrarTodoCerrar "
    Public Const ComboDropDownList_DropDownTitulo_void As String = " void "
    Public Const ComboDropDownList_DropDownTitulo_icono As String = " icon "
    Public Const ComboDropDownList_DropDownTitulo_disabled As String = " disabled "
    Public Const ComboDropDownList_DropDownTitulo_selected As String = " selected "

    Public Const ControlSelector_Text As String = " PWControlSelector_Text "
    Public Const ControlSelector_Btns As String = " PWControlSelector_Btns "
    ''' <summary>
    ''' A single space, so it adds no class, only a separator. The selected group gets Bootstrap's
    ''' "active" from the next constant.
    ''' </summary>
    Public Const SelectorEmpleados_Grupo As String = " "
    Public Const SelectorEmpleados_GrupoSeleccionado As String = " active "

    Public Const CheckBox As String = " PWCheckBox "
    Public Const CheckBoxDisabled As String = " PWCheckBoxDisabled "
    Public Const CheckBoxObligatorio As String = " PWCheckBoxObligatorio "
    Public Const CheckBox_mark As String = " PWCheckBox_mark "
    Public Const CheckBoxDisabled_mark As String = " PWCheckBoxDisabled_mark "

    Public Const ComboItem As String = " PWComboItem "

    Public Const CheckBoxGrid As String = " PWCheckBoxGridSL "
    ''' <summary>
    ''' Mark and UnMark both include the base PWCheckBoxGridSL, so the state constant alone is
    ''' enough on the element.
    ''' </summary>
    Public Const CheckBoxGridMark As String = " PWCheckBoxGridSL PWChkMark "
    Public Const CheckBoxGridUnMark As String = " PWCheckBoxGridSL PWChkUnMark "

    Public Const IconTextButton As String = " PWIconTextButton "
    Public Const IconTextButtonText As String = " PWIconTextButtonText "

    Public Const Link As String = " text-links PWLink "
    Public Const LinkActive As String = " text-links PWLink active "
    Public Const ComboBifurcaciones As String = " PWComboBifurcaciones "
    Public Const RadioButonBifurcacion As String = " PWRadioButtonBifurcacion "
    Public Const RadioButtonBifurcacionImagen As String = " PWRadioButtonBifurcacionImagen "
    Public Const RadioButtonBifurcacionText As String = " PWRadioButtonBifurcacionText "

    ''' <summary>
    ''' Bootstrap's "btn btn-default" plus PWButton. PushedButton, MiniButton and ButtonDisabled are
    ''' single classes to join onto it.
    ''' </summary>
    Public Const Button As String = " btn btn-default PWButton "
    Public Const PushedButton As String = " PWPushedButton "

    Public Const MiniButton As String = " PWMiniButton "
    Public Const ButtonGroup As String = " PWButtonGroup "
    Public Const ButtonDisabled As String = " PWButtonDisabled "
    'Imagen
    Public Const CajaImagen As String = " PWCajaLogo " ''Div
    Public Const CajaImagenVacio As String = " PWCajaLogoVacio "
    ''' <summary>
    ''' The image-field values combine the logo box class, empty or filled, with PWCajaCampoImagen.
    ''' </summary>
    Public Const CajaCampoImagen As String = " PWCajaLogo PWCajaCampoImagen "
    Public Const CajaCampoImagenVacio As String = " PWCajaLogoVacio PWCajaCampoImagen "

    'Paginación
    Public Const PagMenu As String = " pagination pagination-sm "
    Public Const PagInd As String = " active "
    Public Const PagAct As String = " disabled "
    Public Const SaltoPagina As String = " PSaltoPagina "
#End Region

#Region "Editor de diseño"
    Public Const ElementoFormulario As String = " PWElementoFormulario " 'Contenedor  del elemento se añade en la parte de arriba
    Public Const ElementoFormularioD As String = " PWElementoFormularioD " 'Contenedor  del elemento se añade en la parte de arriba
    Public Const ElementoFormularioC As String = " PWElementoFormularioC " 'Contenedor  del elemento se añade en la parte de arriba

    Public Const CalendarioMiniBloque As String = " PWCalendarioMiniBloque "
    Public Const CalendarioMiniBloqueEnYearView As String = " PWCalendarioMiniBloque YearView "
    Public Const CalendarioMiniDiaMarco As String = " PWCalendarioMiniDiaMarco "
    Public Const CalendarioMiniDiaMarcoSeleccionado As String = " PWCalendarioMiniDiaMarcoSeleccionado "
    ''' <summary>
    ''' Festivo and Corriente both carry the base PWCalendarioMiniDia and differ only in their
    ''' second class.
    ''' </summary>
    Public Const CalendarioMiniDiaFestivo As String = " PWCalendarioMiniDia PWCalendarioMiniDiaFinSemana "
    Public Const CalendarioMiniDiaOtroMes As String = " PWCalendarioMiniDiaOtroMes "
    Public Const CalendarioMiniDiaCorriente As String = " PWCalendarioMiniDia PWCalendarioMiniDiaNormal "
    Public Const CalendarioMiniDiaHoy As String = " PWCalendarioMiniDiaHoy "
    Public Const CalendarioMiniDiaSemanaCorto As String = " PWCalendarioMiniDiaSemana "
    Public Const CalendarioMiniDiaSemanaCortoFestivo As String = " PWCalendarioMiniDiaSemanaFestivo "
    Public Const CalendarioMiniSemana As String = " PWCalendarioMiniSemana "

    Public Const CalendarioCabeceraBloque As String = " PWCalendarioCabeceraBloque "
    Public Const CalendarioLeyendaBloque As String = " PWCalendarioLeyendaBloque "
    Public Const CalendarioLeyenda_Color As String = " PWCalendarioLeyenda_Color "
    Public Const CalendarioLeyenda_Texto As String = " PWCalendarioLeyenda_Texto "
    ''' <summary>
    ''' Select-all and select-none share PWCalendarioLeyenda_Seleccionar and differ by the all/none
    ''' modifier.
    ''' </summary>
    Public Const CalendarioLeyenda_SeleccionarTodos As String = " PWCalendarioLeyenda_Seleccionar all "
    Public Const CalendarioLeyenda_SeleccionarNinguno As String = " PWCalendarioLeyenda_Seleccionar none "
    Public Const CalendarioAniadir_tipo As String = " PWCalendarioAniadir_Tipo "

    Public Const ReglasCondicion_Tabla As String = " PWReglasCondicion_Tabla "
    Public Const ReglasCondicion_Row As String = " PWReglasCondicion_Row "
    Public Const ReglasCondicion_Row1 As String = " PWReglasCondicion_Row1 "
    Public Const ReglasCondicion_Row2 As String = " PWReglasCondicion_Row2 "
    Public Const ReglasCondicion_RowUltimo As String = " PWReglasCondicion_RowUltimo "

    Public Const ReglasCondicion_Cell As String = " PWReglasCondicion_Cell "
    ''' <summary>
    ''' The final-cell variant includes the base cell class, so it replaces ReglasCondicion_Cell
    ''' rather than joining it.
    ''' </summary>
    Public Const ReglasCondicion_CellFinal As String = " PWReglasCondicion_Cell PWReglasCondicion_Cell_Final "

    Public Const ReglasEjecucion_ReglaInfoLinea As String = " PWReglasEjec_ReglaInfoTR "
    Public Const ReglasEjecucion_ReglaInfoCelda As String = " PWReglasEjec_ReglaInfoTD "
    Public Const ReglasEjecucion_CondicionLinea As String = " PWReglasEjec_CondicionTR "
    Public Const ReglasEjecucion_CondicionCelda As String = " PWReglasEjec_CondicionTD "
    Public Const ReglasEjecucion_Condicion As String = " PWReglasEjec_Condicion "
    Public Const ReglasEjecucion_CondicionNoEvaluada As String = " PWReglasEjec_NoEvaluada "
    Public Const ReglasEjecucion_CondicionError As String = " PWReglasEjec_Error "
    Public Const ReglasEjecucion_CondicionResultado As String = " PWReglasEjec_Resultado "

#End Region

#Region "Debug"
    Public Const TableRowDebug As String = " PWTableRowDebug "
    ''' <summary>
    ''' Debug row variants keep PWTableRowDebug and add slow1, slow2, error or traza.
    ''' </summary>
    Public Const TableRowDebugLenta As String = " PWTableRowDebug slow1 "
    Public Const TableRowDebugMuyLenta As String = " PWTableRowDebug slow2 "
    Public Const TableRowDebugError As String = " PWTableRowDebug error "
    Public Const TableRowDebugTraza As String = " PWTableRowDebug traza "

    Public Const TableRowDebugAgenda As String = " PWDbgAgenda "
    Public Const TableRowDebugArbol As String = " PWDbgArbol "
    Public Const TableRowDebugAviso As String = " PWDbgAviso "
    Public Const TableRowDebugCalendario As String = " PWDbgCalendario "
    Public Const TableRowDebugCampo As String = " PWDbgCampo "
    ''' <summary>
    ''' Campo formulario rows carry PWDbgCampo as well as their own class.
    ''' </summary>
    Public Const TableRowDebugCampoFormulario As String = " PWDbgCampo PWDbgCampoForm "
    Public Const TableRowDebugElementodisenio As String = " PWDbgED "
    Public Const TableRowDebugFormulario As String = " PWDbgFormulario "
    Public Const TableRowDebugSistema As String = " PWDbgSistema "
    Public Const TableRowDebugPrimerVistazo As String = " PWDbgPrimerVistazo "
    Public Const TableRowDebugRepositorio As String = " PWDbgRepositorio "
    Public Const TableRowDebugTab As String = " PWDbgTab "
    Public Const TableRowDebugWebService As String = " PWDbgWebService "

    ''' <summary>
    ''' Language markers for debug rows, not PW-prefixed.
    ''' </summary>
    Public Const TableRowDebugLenguajeJavascript As String = " planscript "
    Public Const TableRowDebugLenguajeSQL As String = " SQL "
    Public Const TableCellDebugTipo As String = " typecolumn "

#End Region

#Region "Opciones Internas"
    'las Opciones sirven para definir Comportamientos especiales
    'en la APP

    Public Const TabularConEnter As String = " PWTABENTER "
#End Region

#Region "Designer"


    Public Const Disenio_ListaPropiedades As String = " PWformularioProp_menu "
    ''' <summary>
    ''' Bare group and item modifiers for entries of the properties list.
    ''' </summary>
    Public Const Disenio_ListaPropiedades_Grupo As String = " group "
    Public Const Disenio_ListaPropiedades_item As String = " item "

    Public Const Designer As String = " PWDISENO "  'La clase que indica que estamos en moodo DISEÑO
    Public Const FirstInRow As String = " PWFIRSTINROW "  'La clase que sirve para añadir dentro de un div un RowFormulario

    Public Const CajaDiseno As String = " PWDDisCaja " 'La clase que gestiona la marca de disenio
    Public Const CtrlWeb As String = " PWDCtrlWeb " 'La clase que gestiona la marca de disenio
    Public Const CtrlMail As String = " PWDCtrlMail " 'La clase que gestiona la marca de disenio
    Public Const CtrlFile As String = " PWDCtrlFile " 'La clase que gestiona la marca de disenio
    Public Const DiseniarEsteFormulario As String = " PWDiseniar form " 'Creo La clase que gestiona la marca de disenio

    ''' <summary>
    ''' A selector rather than a class list: dotted, unspaced and comma-joined. It matches elements
    ''' carrying both PWDiseniar and form, or both PWDiseniar and cform, which covers
    ''' DiseniarEsteFormulario and both DiseniarEsteCampoFormulario_* values below. Renaming any of
    ''' those classes means editing this string too.
    ''' </summary>
    Public Const DiseniarEsteFormulario_JQUERY As String = ".PWDiseniar.form,.PWDiseniar.cform " 'Creo La clase que gestiona la marca de disenio
    Public Const DiseniarEsteCampoFormulario_Edicion As String = " PWDiseniar cform fed " 'Creo La clase que gestiona la marca de disenio
    Public Const DiseniarEsteCampoFormulario_Columnas As String = " PWDiseniar cform fcol " 'Creo La clase que gestiona la marca de disenio
    Public Const ActualizarEsteFormulario As String = " PWDiseniar xml " 'Creo La clase que gestiona la marca de disenio
    ''' <summary>
    ''' The selector form of ActualizarEsteFormulario. It matches only elements that have both
    ''' PWDiseniar and xml.
    ''' </summary>
    Public Const ActualizarEsteFormulario_JQUERY As String = ".PWDiseniar.xml" 'Creo La clase que gestiona la marca de disenio
    Public Const Resizable As String = " PWResizable "

    Public Const BtnCabeceraDesigner As String = " PWDBtnCabDesigner "

    Public Const Open  As String = " PWOpen " 'open

    Public Const Close  As String = " PWClose "   'close

    Public Const Empty  As String = " PWEmpty "   'Cuando una tabla no tiene datos   registros
    Public Const isNew  As String = " PWNew "       'sirve para pintar encima de la descipcion de un registro el icono NEW. Vale la misma clase que el flag 'NEW'


#End Region

#Region "FUNCIONES DE UTILIDAD"


    'Adapta  el css de un control segun el nivel de error
    Public Shared Function CssClassXNivelDeError(ByVal Nivel As Integer) As String

        ' Levels 1, 2 and 3 map to the unpadded PWTextBoxConError1, 2 and 3. Level -1 returns an
        ' empty string, which removes error styling. Any other level, including 0 and values above
        ' 3, falls through to the padded generic " PWTextBoxConError ".
        Select Case Nivel
            Case 1
                Return TextBoxWarning
            Case 2
                Return TextBoxDestacado
            Case 3
                Return TextBoxSinAviso
            Case -1
                Return String.Empty
        End Select
        Return TextBoxConError
    End Function

    ''' <summary>
    ''' Builds the list with the four-argument overload, then post-processes it only when ConError
    ''' is True; otherwise NivelError is ignored.
    ''' </summary>
    Public Shared Function UtilTextbox(ByVal Obligatorio As Boolean, ByVal ConError As Boolean, ByVal SoloLectura As Boolean, ByVal ConMarcaDeSeguimiento As Boolean, ByVal NivelError As Integer) As String
        Dim strCss = UtilTextbox(Obligatorio, ConError, SoloLectura, ConMarcaDeSeguimiento)
        If ConError Then
            ' Replace consumes the space on each side of " PWTextBoxConError ". For Obligatorio
            ' False, ConError True, SoloLectura True, no mark and level 1, the base " form-control
            ' PWTextBox  PWTextBoxConError  PWTextBoxDisabled " becomes " form-control PWTextBox
            ' PWTextBoxConError1 PWTextBoxDisabled ". Level 0 leaves the list unchanged.
            strCss = strCss.Replace(TextBoxConError, CssClassXNivelDeError(NivelError))
        End If
        Return strCss

    End Function
    ''' <summary>
    ''' Concatenates four pieces in a fixed order: base box, required, error, then disabled. The
    ''' mark flag picks the _mark variants of the base and disabled classes. The required class is
    ''' left out when the box is read-only. With every flag True the result is " PWTextBox_mark
    ''' PWTextBoxConError  PWTextBoxDisabled_mark ", keeping outer and doubled inner spaces. IIf
    ''' returns Object and &amp; converts it to String; every branch is a constant, so evaluating
    ''' all branches has no side effect.
    ''' </summary>
    Public Shared Function UtilTextbox(ByVal Obligatorio As Boolean, ByVal ConError As Boolean, ByVal SoloLectura As Boolean, ByVal ConMarcaDeSeguimiento As Boolean) As String
        Return IIf(ConMarcaDeSeguimiento, TextBox_mark, TextBox) & IIf(Obligatorio, IIf(SoloLectura, String.Empty, TextBoxObligatorio), String.Empty) & IIf(ConError, TextBoxConError, String.Empty) & IIf(SoloLectura, IIf(ConMarcaDeSeguimiento, TextBoxDisabled_mark, TextBoxDisabled), String.Empty)
    End Function
    ''' <summary>
    ''' Pads both arguments with one space so only whole tokens match. Removing "PWTableRow" from
    ''' "PWTableRow1 active" finds no " PWTableRow " and returns the list unchanged but trimmed. A
    ''' multi-class ClassToRemove matches only as the same contiguous single-spaced sequence. A
    ''' Nothing argument fails at Trim with a NullReferenceException.
    ''' </summary>
    Public Shared Function RemoveClass(ByVal FullClass As String, ByVal ClassToRemove As String) As String

        FullClass = " " & FullClass.Trim & " "
        ClassToRemove = " " & ClassToRemove.Trim & " "
        If FullClass.Contains(ClassToRemove) Then
            ' Replace removes every non-overlapping occurrence, but adjacent repeats share a
            ' space. In " a a " only the first match is replaced, so "a" survives. A single pass
            ' then collapses double spaces before trimming, so "PWTableRow rowmarcado" minus
            ' "rowmarcado" gives "PWTableRow".
            Return FullClass.Replace(ClassToRemove, " ").Replace("  ", " ").Trim
        Else
            Return FullClass.Trim
        End If

    End Function

    ''' <summary>
    ''' Uses the same whole-token padding as RemoveClass. If the token is already present the list
    ''' comes back trimmed but otherwise untouched; if not, it is appended. For example,
    ''' "PWTableRow" plus "active" becomes " PWTableRow  active ", then "PWTableRow active".
    ''' </summary>
    Public Shared Function AddClass(ByVal FullClass As String, ByVal ClassToAdd As String) As String
        FullClass = " " & FullClass.Trim & " "
        ClassToAdd = " " & ClassToAdd.Trim & " "
        If FullClass.Contains(ClassToAdd) Then
            Return FullClass.Trim
        Else
            ' A multi-class ClassToAdd is checked only as one sequence. Adding " PWTableRow print
            ' " to "print PWTableRow" therefore yields "print PWTableRow PWTableRow print". The
            ' trimmed result has no outer spaces, so a padded constant can follow it with & but an
            ' unpadded one such as EDLink cannot.
            Return (FullClass & ClassToAdd).Replace("  ", " ").Trim
        End If
    End Function

#End Region

End Class
