''' <summary>
''' Gathers the image file names that the pages and controls display, as string constants grouped
''' into nested classes by screen or widget, such as cBotonesCabecera, cFormulario and cProceso.
''' Nothing here loads or builds an image. A caller reads a constant, for example
''' cAppRsIco.cBotonesCabecera.Guardar, and pairs it with its own image folder. Many buttons come as
''' a base name plus a _hover twin that the page swaps to on mouse-over. The only member that can
''' change at run time is the shared Ico_Down_Disabled property; every other value is a Const fixed
''' at compile time.
''' </summary>
Public Class cAppRsIco

    ''' <summary>
    ''' Iconos generales
    ''' </summary>
#Region "Iconos generales"

    ''' <summary>
    ''' Each value is a bare file name with no folder, so the caller must put the path of the image
    ''' directory in front of it. Because these are Public Const, the compiler copies each value
    ''' into every assembly that uses it. Editing a value here therefore reaches that assembly only
    ''' after it is rebuilt as well.
    ''' </summary>
    Public Const Ico_Google As String = "google.gif"
    Public Const Ico_Solsaro As String = "solsaro.gif"
    Public Const Ico_Network As String = "network.gif"
    Public Const Cerrar_Elemento_generico As String = "cerrar.gif"
    Public Const Ico_Vacio As String = "Vacio.gif"
    ''' <summary>
    ''' Ico_ErrorIcono holds the same file as Ico_Vacio, so anything shown with it looks exactly
    ''' like a deliberately empty slot. It needs its own file name if the two must look different.
    ''' </summary>
    Public Const Ico_ErrorIcono As String = "Vacio.gif"
    Public Const Ico_miniwait As String = "miniwait_blink.gif"
    ''' <summary>
    ''' open.gif is also the value of cListaActividades.Abrir_Actividad, so replacing that image
    ''' file on disk changes both buttons at once.
    ''' </summary>
    Public Const Ico_Abrir_Licencia As String = "open.gif"
    Public Const Ico_Borrar_Licencia As String = "file_cancel.gif"

    ''' <summary>
    ''' The extension includes the leading dot, so it is appended straight to a base name: "refresh"
    ''' &amp; AppICO_EXTENSION_ICONOS_PREDEFINIDOS gives "refresh.gif". It matches only the .gif
    ''' entries. Names that end in .png, such as those in cCalendario and cBotonesCabecera, cannot
    ''' be rebuilt from a base name plus this extension.
    ''' </summary>
    Public Const AppICO_EXTENSION_ICONOS_PREDEFINIDOS As String = ".gif"
    ''' <summary>
    ''' This is the folder name alone, with no "./" and no slashes, for callers that join it to a
    ''' base path themselves.
    ''' </summary>
    Public Const AppICO_PartRUTAWEB_ICONOS_TEMPORALES As String = "tmpfiles"
    ''' <summary>
    ''' The full relative path is written as its own literal rather than built from
    ''' AppICO_PartRUTAWEB_ICONOS_TEMPORALES. Renaming the folder means editing both constants so
    ''' that "./" followed by the part still equals this value: "./" + "tmpfiles" = "./tmpfiles".
    ''' </summary>
    Public Const AppICO_RUTAWEB_ICONOS_TEMPORALES As String = "./tmpfiles"


    ''' <summary>
    ''' These two base/hover pairs sit directly on the outer class. cBotonesCabecera.ActualizarXML
    ''' is a different pair, using .png files with a _b suffix, so changing one set does not affect
    ''' the other.
    ''' </summary>
    Public Const Actualizar_EsquemaXML As String = "actualizar_esquemaXML.gif"
    Public Const Actualizar_EsquemaXML_hover As String = "actualizar_esquemaXML_hover.gif"
    Public Const Actualizar_Valores_Estaticos As String = "actualizar_valores_estaticos.gif"
    Public Const Actualizar_Valores_Estaticos_hover As String = "actualizar_valores_estaticos_hover.gif"

    ''' <summary>
    ''' Unlike everything around it, this is a writable Shared auto-property with no initial value.
    ''' It reads as Nothing until some code assigns it. Because it is Shared, one assignment is seen
    ''' by every caller in the same application domain, including requests running at the same time.
    ''' </summary>
    Public Shared Property Ico_Down_Disabled As String


#End Region

    ''' <summary>
    ''' Ocultar el arbol
    ''' </summary>
    Public Class cOcultarArbol
#Region "Iconos del Arbol (ocultar...)"

        ''' <summary>
        ''' Oculto and Visto are the two states of the tree tab rather than a normal/hover pair. The
        ''' page shows one or the other according to the current state and switches to the other
        ''' when the state toggles.
        ''' </summary>
        Public Const Oculto As String = "arbol_solapa_oculto.gif"
        Public Const Visto As String = "arbol_solapa_visible.gif"

#End Region
    End Class

    ''' <summary>
    ''' Flechas de control essenger
    ''' </summary>
    Public Class cFlechas
#Region "flechas de control essenger"
        ''' <summary>
        ''' The same mini_up and mini_down values are repeated in cActividad. Renaming either image
        ''' file means updating both classes.
        ''' </summary>
        Public Const mini_up As String = "mini_up.gif"
        ''' <summary>
        ''' Keep the capital D in "mini_Down.gif". On a host that matches file names
        ''' case-sensitively, the string must match the file on disk exactly.
        ''' </summary>
        Public Const mini_down As String = "mini_Down.gif"
        Public Const mini_back As String = "mini_back.gif"
        Public Const mini_go As String = "mini_go.gif"
#End Region
    End Class

    ''' <summary>
    ''' Repositorido de Arbol
    ''' </summary>
    Public Class cRepositorioArbol
#Region "repositorio del arbol"
        ''' <summary>
        ''' This is the refresh image for the repository tree only. cPrimervistazoArbol and
        ''' cListaActividades each declare their own Refrescar, pointing at different files.
        ''' </summary>
        Public Const Refrescar As String = "refresh.gif"
#End Region
    End Class

    ''' <summary>
    ''' calendario
    ''' </summary>
    Public Class cCalendario
        ''' <summary>
        ''' The calendar images are .png files, so a name here cannot be rebuilt by adding
        ''' AppICO_EXTENSION_ICONOS_PREDEFINIDOS to a base name.
        ''' </summary>
        Public Const Siguiente As String = "calendario_siguiente.png"
        Public Const Anterior As String = "calendario_anterior.png"
        Public Const SelectorSemana As String = "calendario_selectorsemana.png"
        ''' <summary>
        ''' Only CancelarAniadir has a _hover twin in this class. Siguiente, Anterior and
        ''' SelectorSemana each keep a single image that does not change on mouse-over.
        ''' </summary>
        Public Const CancelarAniadir As String = "calendario_cancelaraniadir.png"
        Public Const CancelarAniadir_hover As String = "calendario_cancelaraniadir_hover.png"
    End Class

    ''' <summary>
    ''' Botones generico de la cabecera
    ''' </summary>
    Public Class cBotonesCabecera
#Region "Iconos_Botonera_De_La_Cabecera_(generico)"

        ''' <summary>
        ''' Header buttons follow the pattern cabecera_boton_&lt;action&gt;.png with a matching
        ''' _hover.png. A page sets the first as the normal image and swaps to the twin on
        ''' mouse-over. The constant names mix _Hover and _hover, so copy the exact spelling when
        ''' referencing them.
        ''' </summary>
        Public Const Bifurcaciones As String = "cabecera_boton_bifurcaciones.png"
        Public Const Bifurcaciones_Hover As String = "cabecera_boton_bifurcaciones_hover.png"

        Public Const Guardar As String = "cabecera_boton_guardar.png"
        Public Const Guardar_Hover As String = "cabecera_boton_guardar_hover.png"

        Public Const GuardarYSalir As String = "cabecera_boton_guardar_salir.png"
        Public Const GuardarYSalir_Hover As String = "cabecera_boton_guardar_salir_hover.png"

        ''' <summary>
        ''' The normal image is declared as Referescar while its twin is Refrescar_Hover. Code must
        ''' use both names exactly as written, and a rename has to update every reference.
        ''' </summary>
        Public Const Referescar As String = "cabecera_boton_refrescar.png"
        Public Const Refrescar_Hover As String = "cabecera_boton_refrescar_hover.png"

        Public Const Eliminar As String = "cabecera_boton_eliminar.png"
        Public Const Eliminar_Hover As String = "cabecera_boton_eliminar_hover.png"

        Public Const Imprimir As String = "cabecera_boton_print.png"
        Public Const Imprimir_Hover As String = "cabecera_boton_print_hover.png"

        Public Const NuevaVentana As String = "cabecera_boton_nueva_ventana.png"
        Public Const NuevaVentana_Hover As String = "cabecera_boton_nueva_ventana_hover.png"

        Public Const Salir As String = "cabecera_boton_salir.png"
        Public Const Salir_Hover As String = "cabecera_boton_salir_hover.png"

        Public Const Responder As String = "cabecera_boton_responder.png"
        Public Const Responder_Hover As String = "cabecera_boton_responder_hover.png"

        'Chincheta
        Public Const ChinchetaFijo As String = "cabecera_chincheta_fijo.png"
        ''' <summary>
        ''' ChinchetaFijo and Chincheta are two states of one control rather than a normal/hover
        ''' pair, so neither has a _hover file. The page picks one according to the current state.
        ''' </summary>
        Public Const Chincheta As String = "cabecera_chincheta.png"

        'Flechas por encima
        Public Const Anterior As String = "cabecera_boton_anterior.png"
        ''' <summary>
        ''' From here on, the twins in this class use a lowercase _hover suffix instead of _Hover.
        ''' </summary>
        Public Const Anterior_hover As String = "cabecera_boton_anterior_hover.png"
        Public Const Asumir As String = "cabecera_boton_asumir.png"
        Public Const Asumir_hover As String = "cabecera_boton_asumir_hover.png"

        '''''''''''''''''''''''''''''''''
        '          DELAGACIONES         '
        '''''''''''''''''''''''''''''''''
        Public Const Delegar As String = "cabecera_boton_delegar.png"
        ''' <summary>
        ''' Delegar and AniadirDelegado each keep their own normal/hover files. The matching
        ''' cProceso constants are separate .gif files, so the two sets can be changed
        ''' independently.
        ''' </summary>
        Public Const Delegar_hover As String = "cabecera_boton_delegar_hover.png"
        Public Const AniadirDelegado As String = "cabecera_boton_aniadirdeleg.png"
        Public Const AniadirDelegado_hover As String = "cabecera_boton_aniadirdeleg_hover.png"
        ''''''''''''''''''''''''''''''''''''
        '          PARTICIPANTES           '
        ''''''''''''''''''''''''''''''''''''
        Public Const AniadirParticipante As String = "cabecera_boton_aniadirpart.png"
        ''' <summary>
        ''' AniadirParticipante and AniadirParticipanteMensaje below use different files
        ''' (aniadirpart and aniadirpartmsj), so the two buttons look different even though their
        ''' names are close.
        ''' </summary>
        Public Const AniadirParticipante_hover As String = "cabecera_boton_aniadirpart_hover.png"

        Public Const AniadirParticipanteMensaje As String = "cabecera_boton_aniadirpartmsj.png"
        Public Const AniadirParticipanteMensaje_hover As String = "cabecera_boton_aniadirpartmsj_hover.png"

        ''''''''''''''''''''''''''''''''''''
        '            DOCUMENTOS            '
        ''''''''''''''''''''''''''''''''''''
        Public Const AniadirDocumento As String = "cabecera_boton_aniadirdoc.png"
        Public Const AniadirDocumento_hover As String = "cabecera_boton_aniadirdoc_hover.png"

        ''''''''''''''''''''''''''''''''''''''''''
        '           LAS FLECHAS hover            '
        '''''''''''''''''''''''''''''''''''''''''''
        ' ico para siguiente(entregar actividad)
        Public Const Siguiente As String = "cabecera_boton_siguiente.png"
        ''' <summary>
        ''' Siguiente is the pair of images for the forward button in the header, separate from
        ''' cProceso.Siguiente_Actividad.
        ''' </summary>
        Public Const Siguiente_hover As String = "cabecera_boton_siguiente_hover.png"

        '''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        '          actividades en espera de respuesta          '
        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        Public Const AddSiguiente As String = "cabecera_boton_addsiguiente.png"
        Public Const AddSiguiente_hover As String = "cabecera_boton_addsiguiente_hover.png"
        ''' <summary>
        ''' Siguientes_cerrar and Siguientes_Item have no _hover constants, unlike AddSiguiente
        ''' above them. Code that expects every header image to have a twin must treat these two
        ''' separately.
        ''' </summary>
        Public Const Siguientes_cerrar As String = "cabecera_boton_siguientes_cerrar.png"
        Public Const Siguientes_Item As String = "cabecera_boton_siguientes_item.png"

        'fin

        Public Const ActualizarXML As String = "actualizar_esquemaXML_b.png"
        ''' <summary>
        ''' ActualizarXML and this twin reuse the actualizar_esquemaXML base name with a _b suffix
        ''' and a .png extension, so they point at files different from the outer
        ''' Actualizar_EsquemaXML .gif pair.
        ''' </summary>
        Public Const ActualizarXML_hover As String = "actualizar_esquemaXML_b_hover.png"

        '---------------------
        ' asunto Resp -----> Actividad
        '---------------------
        Public Const ConvertResp As String = "transition-24.png"
        ''' <summary>
        ''' In this pair, and in several pairs below (PA2Resp, Resp2PA, Formulario_Adicional and the
        ''' form-design buttons), the _hover value names the same file as the base constant. The
        ''' mouse-over swap still runs but shows no visible change. A distinct hover image needs
        ''' only a new file and a new _hover value.
        ''' </summary>
        Public Const ConvertResp_hover As String = "transition-24.png"

        '---------------------
        ' PA ---> Asunto
        '---------------------
        Public Const PA2Resp As String = "redo-24-b.png"
        Public Const PA2Resp_hover As String = "redo-24-b.png"

        '---------------------
        ' Asunto ---> PA
        '---------------------
        Public Const Resp2PA As String = "undo-24-b.png"
        ''' <summary>
        ''' Resp2PA is the conversion in the direction opposite to PA2Resp, and it uses the undo
        ''' image where PA2Resp uses redo.
        ''' </summary>
        Public Const Resp2PA_hover As String = "undo-24-b.png"

        '------------------------------------
        '   form
        '------------------------------------
        Public Const Formulario_Adicional As String = "proceso_formulario_adicional.png"
        ''' <summary>
        ''' This Formulario_Adicional is a .png file. cProceso.Formulario_Adicional has the same
        ''' base name with a .gif extension, so the two constants point at different files.
        ''' </summary>
        Public Const Formulario_Adicional_hover As String = "proceso_formulario_adicional.png"



        '**********
        ' actividad seguimiento
        '***********
        Public Const MarcarSeguimiento As String = "marcarseguimiento.gif"
        ''' <summary>
        ''' The follow-up marking images in the header are .gif files, unlike the surrounding .png
        ''' buttons. Each of the two states has its own hover twin.
        ''' </summary>
        Public Const MarcarSeguimiento_hover As String = "marcarseguimiento_hover.gif"

        Public Const DesmarcarSeguimiento As String = "desmarcarseguimiento.gif"
        Public Const DesmarcarSeguimiento_hover As String = "desmarcarseguimiento_hover.gif"

        '''''''''''''''''''''''''''''''''''''''''''''
        '       FORM NUEVO
        '''''''''''''''''''''''''''''''''''''''''''''
        Public Const PropiedadesForm As String = "property-24-b.png"
        ''' <summary>
        ''' The form-design buttons do not use the cabecera_boton_ prefix, and several of them take
        ''' generic shared files. Changing one of those files on disk may affect other pages that
        ''' use the same name.
        ''' </summary>
        Public Const PropiedadesForm_hover As String = "property-24-b.png"

        Public Const CopiarForm As String = "copy-24.png"
        Public Const CopiarForm_hover As String = "copy-24.png"

        ''' <summary>
        ''' BuscarForm and its twin both use a file whose own name already ends in _hover, so the
        ''' button shows that image even when not hovered.
        ''' </summary>
        Public Const BuscarForm As String = "cplanzador_b_hover.png"
        Public Const BuscarForm_hover As String = "cplanzador_b_hover.png"

        ''' <summary>
        ''' erase.png is a different file from the erase.gif used by
        ''' cProceso.cBifurcaciones.Borrar_Seleccion; the extensions must stay as written.
        ''' </summary>
        Public Const BorrarForm As String = "erase.png"
        Public Const BorrarForm_hover As String = "erase.png"

        Public Const NuevoForm As String = "add.png"
        Public Const NuevoForm_hover As String = "add.png"


        Public Const DisenarForm As String = "design-web-24.png"
        Public Const DisenarForm_hover As String = "design-web-24.png"

        Public Const Listaform As String = "list-24.png"
        Public Const Listaform_hover As String = "list-24.png"

        ''' <summary>
        ''' Code closes the header set, and like the other form-design pairs its normal and hover
        ''' values are identical.
        ''' </summary>
        Public Const Code As String = "code-24.png"
        Public Const Code_hover As String = "code-24.png"
#End Region
    End Class

    ''' <summary>
    ''' iconos generales del primervistazo versión 1.1
    ''' </summary>
    Public Class cPrimervistazoArbol
#Region "iconos generales del primervistazo versión 1.1"

        ''' <summary>
        ''' These refresh images are .gif files with the same base names as the .png ones in
        ''' cBotonesCabecera. Which file is served depends on which class the caller uses.
        ''' </summary>
        Public Const Refrescar As String = "cabecera_boton_refrescar.gif"
        Public Const Refrescar_hover As String = "cabecera_boton_refrescar_hover.gif"

        '******
        ' primer vistazo - Elementos del arbol
        '*******
        Public Const PV_Vacio As String = "vacio.gif"
        ''' <summary>
        ''' PV_Vacio uses "vacio.gif", while Ico_Vacio uses "Vacio.gif". The two differ only in the
        ''' first letter, so on a host that matches file names case-sensitively they are two
        ''' separate files.
        ''' </summary>
        Public Const PV_Carpeta As String = "pva_carpeta.gif"
        Public Const PV_App As String = "pva_app.gif"
        Public Const PV_AppGris As String = "pva_appgrey.gif"
        Public Const PV_AppN As String = "pva_appn.gif"

        Public Const PV_FechaPendiente As String = "pva_fechapendiente.gif"

        '*****
        ' PV - vista en proyectos
        '****
        Public Const PV_Proyecto As String = "pva_proyecto.gif"
        ''' <summary>
        ''' These are images for the project view of the tree. The opportunity entries are a base
        ''' image plus three outcome variants (OK, Mal, Aplazadas), each stored as its own file and
        ''' chosen by the caller from the item's state.
        ''' </summary>
        Public Const PV_RRHH As String = "pva_rrhh.gif"
        Public Const PV_Oportunidades As String = "pva_oportunidades.gif"
        Public Const PV_OportunidadesOK As String = "pva_oportunidadesok.gif"
        Public Const PV_OportunidadesMal As String = "pva_oportunidadesmal.gif"
        Public Const PV_OportunidadesAplazadas As String = "pva_oportunidadesaplazadas.gif"
        '*****
        ' proyectos: Cliente, y tipo de proyectos
        '*****
        Public Const PV_Proyecto_Recientes As String = "pva_proyecto_recientes.gif"
        ''' <summary>
        ''' These three images distinguish project entries by recent, favourite and normal status,
        ''' with PV_Proyecto_Cliente as the image for the client grouping.
        ''' </summary>
        Public Const PV_Proyecto_Fav As String = "pva_proyecto_fav.gif"
        Public Const PV_Proyecto_Normal As String = "pva_proyecto_normal.gif"

        Public Const PV_Proyecto_Cliente As String = "pva_proyecto_cliente.gif"
        '**
        ' PV - Atributos
        '**
        Public Const PV_Atributo_On_Priv As String = "pva_atributo_on_priv.gif"
        ''' <summary>
        ''' Every attribute image has a _priv variant, but only Expand also has a _public one. A
        ''' caller that needs a public variant of On, Off or Refresh has no constant to use.
        ''' </summary>
        Public Const PV_Atributo_Off_Priv As String = "pva_atributo_off_priv.gif"
        Public Const PV_Atributo_Refresh_Priv As String = "pva_atributo_refresh_priv.gif"
        Public Const PV_Atributo_Expand_Priv As String = "pva_atributo_expand_priv.gif"
        Public Const PV_Atributo_Expand_Public As String = "pva_atributo_expand_public.gif"

        '**
        ' Panel de control
        '**
        Public Const PV_Panel_De_Control As String = "pva_panel_de_control.gif"
        ''' <summary>
        ''' This Buscar is the first-look tree's search image, distinct from
        ''' cPaginaSelectorEmpleados.Buscar and from the campo_buscar.gif used by the form
        ''' selectors.
        ''' </summary>
        Public Const Buscar As String = "pva_buscador.gif"
#End Region
    End Class

    ''' <summary>
    ''' lista actividades
    ''' </summary>
    Public Class cListaActividades
#Region "Iconos Lista Actividades"
        '****************
        '   Marcar si la actividad fue vista
        '****************
        Public Const Marcarcomovisto As String = "visto.gif"
        ''' <summary>
        ''' The seen and not-seen markers each have a normal/hover pair. The list shows one pair or
        ''' the other depending on whether the activity has been viewed.
        ''' </summary>
        Public Const Marcarcomovisto_hover As String = "visto_hover.gif"

        Public Const MarcarcomoNovisto As String = "novisto.gif"
        Public Const MarcarcomoNovisto_hover As String = "novisto_hover.gif"

        'REFREESCAR
        ' REFRESCAR SE MIGRO A ICO COMUN DE ARBOLES

        Public Const MarcarSeguimiento As String = "desmarcarseguimiento.gif"
        Public Const MarcarSeguimiento_hover As String = "desmarcarseguimiento_hover.gif"

        Public Const DesmarcarSeguimiento As String = "marcarseguimiento.gif"
        Public Const DesmarcarSeguimiento_hover As String = "marcarseguimiento_hover.gif"
        '****************
        '   Vista preeliminar
        '****************
        Public Const PreviewOpen As String = "previewopen.gif"
        ''' <summary>
        ''' PreviewOpen and PreviewClose are the two states of the preview toggle rather than a
        ''' hover pair; neither has a twin.
        ''' </summary>
        Public Const PreviewClose As String = "previewcolse.gif"

        ''' <summary>
        ''' The preview reply button uses .png images with a matching hover, unlike the .gif images
        ''' of the rest of the list.
        ''' </summary>
        Public Const PreviewResponder As String = "preview_boton_responder.png"
        Public Const PreviewResponderHover As String = "preview_boton_responder_hover.png"
        '****************
        '   Flechas para control del map del tree preview
        '****************
        Public Const MiniArrowup As String = "miniarrowup.gif"
        ''' <summary>
        ''' The same two mini-arrow file names are declared again in cFormulario.cCampoFormulario,
        ''' so renaming those image files needs both classes updated.
        ''' </summary>
        Public Const MiniArrowdown As String = "miniarrowdown.gif"

        Public Const Arrowmap As String = "listaactiv_arrowmap.gif"
        '****************
        '   Flechas para control del map del tree preview (icos de los op activ)
        '****************
        Public Const ArrowDown As String = "ArrowDown.gif"
        ''' <summary>
        ''' The arrow file names start with a capital letter, and that case must match the files on
        ''' disk wherever names are compared case-sensitively.
        ''' </summary>
        Public Const ArrowUp As String = "ArrowUp.gif"
        Public Const ArrowRight As String = "ArrowRight.gif"
        Public Const ArrowLeft As String = "ArrowLeft.gif"
        '****************
        '   refrescar
        '****************
        Public Const Refrescar As String = "ListaActiv_refresh.gif"
        ''' <summary>
        ''' The list's refresh images start with "ListaActiv_", capitalised differently from the
        ''' "listaactiv_" prefix used by the filter images below.
        ''' </summary>
        Public Const Refrescar_hover As String = "ListaActiv_refresh_hover.gif"
        '****************
        '   Impirmir hover
        '****************
        Public Const Imprimir_Seleccion As String = "Print.gif"
        Public Const Imprimir_Seleccion_hover As String = "Print_hover.gif"

        '***********
        '*  impresion detallada 
        '***************
        Public Const Imprimir_Seleccion_Detallada As String = "print_preview.gif"
        ''' <summary>
        ''' The detailed print uses the print_preview images, separate from the plain Print.gif pair
        ''' above, so each print mode keeps its own button.
        ''' </summary>
        Public Const Imprimir_Seleccion_Detallada_hover As String = "print_preview_hover.gif"

        Public Const Exportar_A_Excel As String = "excel.gif"
        Public Const Exportar_A_Excel_hover As String = "excel_hover.gif"


        ''' <summary>
        ''' Check-all and uncheck-all are two separate buttons, each with its own hover twin.
        ''' </summary>
        Public Const Chequear_Todo As String = "checkAll.gif"
        Public Const Chequear_Todo_hover As String = "checkAll_hover.gif"
        Public Const Deschequear_Todo As String = "uncheckAll.gif"
        Public Const Deschequear_Todo_hover As String = "uncheckAll_hover.gif"
        '****************
        '   Filtrar hover
        '****************

        Public Const Filtrar As String = "listaactiv_filter.gif"
        Public Const Filtrar_hover As String = "listaactiv_filter_hover.gif"

        '****************
        ' iconos para los filtros
        '**************
        Public Const Filtro_Actividad As String = "listaactiv_tipo_actividad.gif"
        ''' <summary>
        ''' The six filter images hold the same files as the six cActividad.Nueva_* creation
        ''' constants. An activity type therefore shows the same picture in the filter and in the
        ''' creation button, and editing one file changes both.
        ''' </summary>
        Public Const Filtro_Envio As String = "listaactiv_tipo_envio.gif"
        Public Const Filtro_Reunion As String = "listaactiv_tipo_reunion.gif"
        Public Const Filtro_Llamada As String = "listaactiv_tipo_llamada.gif"
        Public Const Filtro_Visita As String = "listaactiv_tipo_visita.gif"
        Public Const Filtro_Proceso As String = "listaactiv_tipo_proceso.gif"

        ''' <summary>
        ''' Abrir_Actividad shares open.gif with the outer Ico_Abrir_Licencia.
        ''' </summary>
        Public Const Abrir_Actividad As String = "open.gif"
#End Region
    End Class

    ''' <summary>
    ''' Pagina formularios
    ''' </summary>
    Public Class cPaginaformulario
#Region "iconos de la pagina formularios"
        '''''''''''''
        ' Detalle el formulario: cabecera del iframe
        '''''''''''''''
        Public Const Cabecera_formulario_Guardar As String = "campoform_guardar_desde_form.gif"
        ''' <summary>
        ''' These three header images reuse the campoform_*_desde_form.gif files that cCampoAvanzado
        ''' and cCampoFormulario also declare, and this class defines no hover twins for them.
        ''' </summary>
        Public Const Cabecera_formulario_Guardar_Y_Salir As String = "campoform_guardarysalir_desde_form.gif"
        Public Const Cabecera_formulario_Cancelar As String = "campoform_cancel_desde_form.gif"
#End Region
    End Class

    ''' <summary>
    ''' Iconos generico para los formularios
    ''' </summary>
    Public Class cFormulario
#Region "Iconos generico para los formularios"
        ''' <summary>
        ''' Generic form buttons come as normal/hover pairs. Guardar_Y_Salir points at the
        ''' form_apply images rather than a file with "save" in its name.
        ''' </summary>
        Public Const Guardar As String = "form_save.gif"
        Public Const Guardar_hover As String = "form_save_hover.gif"
        Public Const Guardar_Y_Salir As String = "form_apply.gif"
        Public Const Guardar_Y_Salir_hover As String = "form_apply_hover.gif"
        Public Const Aniadir As String = "form_nuevo.gif"
        Public Const Aniadir_hover As String = "form_nuevo_hover.gif"
        Public Const Borrar As String = "form_delete.gif"
        Public Const Borrar_hover As String = "form_delete_hover.gif"
        Public Const cerrar As String = "form_salir.gif"
        Public Const cerrar_hover As String = "form_salir_hover.gif"


        '****
        '   Conseguir indenticad de los form
        '******
        Public Const Nuevo As String = "form_nuevo.gif"
        ''' <summary>
        ''' Nuevo above holds the same form_nuevo.gif as Aniadir. ArbolSel and Arboldot are separate
        ''' tree-marker files without hover versions.
        ''' </summary>
        Public Const ArbolSel As String = "form_arbol_sel.gif"
        Public Const Arboldot As String = "form_arbol_dot.gif"

        '*********************
        '   Pagina de edicion: linea superior 'indicador de cambios'
        '******************8
        Public Const Indicador_De_Cambios As String = "form_indicador_de_cambios.gif"

        '*******************
        '   Ir al inicio del formulario
        '*********************
        Public Const IrAInicio As String = "IrAInicio.gif"

        '*******************
        '   tooltip
        '******************
        Public Const InfoTooltip As String = "infoTooltip_g.gif"

        Public Class cFecha
            ''' <summary>
            ''' The nested classes inside cFormulario are reached through the full chain, for
            ''' example cAppRsIco.cFormulario.cFecha.Calendar. calendar.gif is also the value of
            ''' cActividad.Calendario.
            ''' </summary>
            Public Const Calendar As String = "calendar.gif"
        End Class

        Public Class cWeb
            Public Const Web_Link As String = "Web_link.gif"
            ''' <summary>
            ''' Both constants in cWeb resolve to Web_link.gif, so the plain link icon and the "open
            ''' from form field" icon are always the same picture.
            ''' </summary>
            Public Const Abrir_Web_Link_Desde_CampoForm As String = "Web_link.gif"
        End Class


        '**********************
        '   mail del campo
        '*************************
        Public Class cMail
            Public Const mail As String = "mail.gif"
            ''' <summary>
            ''' As in cWeb, both mail constants name the same file, mail.gif.
            ''' </summary>
            Public Const Abrir_mail_Desde_CampoForm As String = "mail.gif"
        End Class

        ''''''''''''''''''''''''''''''''''''''''
        '   botonera a derecha e izquiera
        ''''''''''''''''''''''''''''''''''''''''
        Public Class cCombo
            Public Const Borrar As String = "delete.gif"
            ''' <summary>
            ''' save.gif is also used by cProceso.cModoPlantilla.Guardar and
            ''' cReglas.Guardar_EnTabla, so replacing that file changes all three buttons.
            ''' </summary>
            Public Const Guardar As String = "save.gif" ' salva los cambios 
        End Class

        '#####################################################
        '   Botones de campo selector de los formularios
        '######################################################
        Public Class cCamposSelectores

            ''' <summary>
            ''' campo_buscar.gif is shared with cSelectores.Buscar, while the delete icon here
            ''' (campo_delete.gif) differs from cCampoAvanzado.Eliminar (campo_borrar.gif).
            ''' </summary>
            Public Const Buscar As String = "campo_buscar.gif"
            Public Const Eliminar As String = "campo_delete.gif"
        End Class


        '#####################################################
        '   Botones de campo selector avanzado de los formularios
        '######################################################
        Public Class cSelectores
            Public Const Buscar As String = "campo_buscar.gif"
            ''' <summary>
            ''' cancelar_edicion uses campo_salir.gif, the same file as cArchivo.Salir. Limpiar
            ''' likewise shares campo_limpiar.gif with cArchivo.Limpiar.
            ''' </summary>
            Public Const cancelar_edicion As String = "campo_salir.gif"
            Public Const Limpiar As String = "campo_limpiar.gif"
            Public Const Abrir As String = "campo_abrir.gif"
            Public Const Editar As String = "campo_editar.gif"
        End Class

        '#####################################################
        '   Botones de campo archivo de los formularios
        '######################################################
        Public Class cArchivo
            Public Const Limpiar As String = "campo_limpiar.gif"
            Public Const Salir As String = "campo_salir.gif"
            Public Const Aniadir As String = "campo_aniadir.gif"
            Public Const Download As String = "campo_download.gif"
            Public Const Abrir_pdf As String = "pdf.gif"

            ''' <summary>
            ''' The three signature images are separate files under a campoarchivo_ prefix, distinct
            ''' from the campo_ prefix of the other file-field buttons.
            ''' </summary>
            Public Const Firmar As String = "campoarchivo_firmar.gif"
            Public Const DatosDeFirma As String = "campoarchivo_datosfirma.gif"
            Public Const DatosDeFirmaConMiFirma As String = "campoarchivo_datosConMifirma.gif"
        End Class

        '#####################################################
        '   Botones avanzados
        '######################################################
        Public Class cCampoAvanzado
            Public Const Eliminar As String = "campo_borrar.gif"
            Public Const Abrir As String = "campo_ver.gif"


            ''' <summary>
            ''' The "desde_form" buttons of the advanced field are declared first as normal images
            ''' and then, below, as matching _hover twins with the same names plus _hover. Keep the
            ''' two blocks in step when adding a button.
            ''' </summary>
            Public Const Limpiar_El_Form As String = "campoform_limpiar_desde_form.gif"
            Public Const GuardarYSalir_Desde_El_Form As String = "campoform_guardarysalir_desde_form.gif"
            Public Const Guardar_Desde_El_Form As String = "campoform_guardar_desde_form.gif"
            Public Const Borrar_Desde_El_Form As String = "campoform_borrar_desde_form.gif"
            Public Const Cancelar_Desde_form As String = "campoform_cancel_desde_form.gif"

            ''' <summary>
            ''' Each hover name here is its base constant name plus _hover, and its file name is the
            ''' base file name plus _hover before the extension.
            ''' </summary>
            Public Const Limpiar_El_Form_hover As String = "campoform_limpiar_desde_form_hover.gif"
            Public Const GuardarYSalir_Desde_El_Form_hover As String = "campoform_guardarysalir_desde_form_hover.gif"
            Public Const Guardar_Desde_El_Form_hover As String = "campoform_guardar_desde_form_hover.gif"
            Public Const Borrar_Desde_El_Form_hover As String = "campoform_borrar_desde_form_hover.gif"
            Public Const Cancelar_Desde_form_hover As String = "campoform_cancel_desde_form_hover.gif"

        End Class

        '''''''''''''''''''''''''''
        '   campos formularios
        ''''''''''''''''''''''''''''
        Public Class cCampoFormulario
            '****************
            '   Flechas para control del map del tree preview
            '****************
            Public Const MiniArrowup As String = "miniarrowup.gif"
            Public Const MiniArrowdown As String = "miniarrowdown.gif"

            '*****************
            '   Iconos arriba
            '***************
            '*************
            '   FLECHAS: iconos 
            '*************
            ' iconos sin fondo
            Public Const Anterior_Registro As String = "campoform_anterior.gif"
            ''' <summary>
            ''' These record-navigation arrows have hover twins further down,
            ''' Anterior_Registro_hover and Siguiente_Registro_hover.
            ''' </summary>
            Public Const Siguiente_Registro As String = "campoform_siguiente.gif"
            ''' <summary>
            ''' Both _NoHay constants resolve to vacio.gif, the same blank image as
            ''' cProceso.SinDefinir and cPrimervistazoArbol.PV_Vacio. Switching an arrow to one of
            ''' them leaves an empty slot where the arrow was.
            ''' </summary>
            Public Const Anterior_Registro_NoHay As String = "vacio.gif"
            Public Const Siguiente_Registro_NoHay As String = "vacio.gif"
            '*************
            '   iconos hover
            '*************
            Public Const Guardar_Desde_form As String = "campoform_guardar_desde_form.gif"
            ''' <summary>
            ''' Each of these five buttons has a twin of the same name plus _hover in the HOVER
            ''' block below. The record-level Dar_De_Baja images are separate files from the
            ''' form-level ones here.
            ''' </summary>
            Public Const Guardar_Y_Salir_Desde_form As String = "campoform_guardarysalir_desde_form.gif"
            Public Const Borrar_Desde_form As String = "campoform_borrar_desde_form.gif"
            Public Const Dar_De_Baja_Desde_form As String = "campoform_dar_de_baja_desde_form.gif"
            Public Const Cancelar_Desde_form As String = "campoform_cancel_desde_form.gif"

            ''''''''''''''''''''''''''''''''''''''
            '   contraer
            ''''''''''''''''''''''''''''''''''''''
            Public Const Collapse_acordeon As String = "campoform_collapse_acordeon.gif"
            ''''''''''''''''''''''''''''''''
            '   ico de nuevo regitro del campo
            ''''''''''''''''''''''''''
            Public Const Nuevo_registro_Desde_Form As String = "campoform_nuevo_desde_form.gif"

            '**********
            '  HOVER
            '**************
            Public Const Anterior_Registro_hover As String = "campoform_anterior_hover.gif"
            Public Const Siguiente_Registro_hover As String = "campoform_siguiente_hover.gif"

            Public Const Guardar_Desde_form_hover As String = "campoform_guardar_desde_form_hover.gif"
            Public Const Guardar_Y_Salir_Desde_form_hover As String = "campoform_guardarysalir_desde_form_hover.gif"
            Public Const Borrar_Desde_form_hover As String = "campoform_borrar_desde_form_hover.gif"
            Public Const Dar_De_Baja_Desde_form_hover As String = "campoform_dar_de_baja_desde_form_hover.gif"
            Public Const Cancelar_Desde_form_hover As String = "campoform_cancel_desde_form_hover.gif"

            ''' <summary>
            ''' Nuevo_registro_Desde_Form_hover completes the pair whose base constant sits in the
            ''' block above, separated from it by the hover arrows.
            ''' </summary>
            Public Const Nuevo_registro_Desde_Form_hover As String = "campoform_nuevo_desde_form_hover.gif"
            '''''''''''''''''''''''''''''''''''''''
            '   IMPORTAR EXPORTAR
            '***********************
            Public Const Exportar_A_Excel As String = "campoform_exportar_excel.gif"
            Public Const Borrar_Seleccion As String = "campoform_borrar_seleccion.gif"

            Public Const Borrar_Registro As String = "campoform_borrar.gif"
            Public Const Dar_De_Baja_Registro As String = "campoform_dar_de_baja.gif" 'si se da de baja
            Public Const Nuevo_registro As String = "campoform_nuevo.gif"
            ''' <summary>
            ''' Expandir_Formulario and Contraer_Formulario are the two states of one
            ''' expand/collapse toggle, separate from Collapse_acordeon above.
            ''' </summary>
            Public Const Expandir_Formulario As String = "campoform_expandir.gif"
            Public Const Contraer_Formulario As String = "campoform_contraer.gif"

        End Class
#End Region
    End Class

    ''' <summary>
    ''' Pagina de seleccion de empleados
    ''' </summary>
    Public Class cPaginaSelectorEmpleados
#Region "Iconos pagina de seleccion de empleados"
        ''' <summary>
        ''' The employee-selector buttons use a selector_ prefix, and each has a _hover twin except
        ''' Btn_Buscar.
        ''' </summary>
        Public Const Buscar As String = "selector_buscar.gif"
        Public Const Buscar_hover As String = "selector_buscar_hover.gif"

        Public Const Cancelar As String = "selector_cancelar.gif"
        Public Const Cancelar_hover As String = "selector_cancelar_hover.gif"

        Public Const Mi_Area As String = "selector_miarea.gif"
        Public Const Mi_Area_hover As String = "selector_miarea_hover.gif"

        Public Const Favoritos As String = "selector_favoritos.gif"
        Public Const Favoritos_hover As String = "selector_favoritos_hover.gif"

        Public Const Aceptar As String = "selector_aceptar.gif"
        Public Const Aceptar_hover As String = "selector_aceptar_hover.gif"

        Public Const Btn_Buscar As String = "selector_btn_buscar.gif"
        '''''''''''''''''''''''''''
        '   lista de resutaldo
        ''''''''''''''''''''''''''
        Public Const Usuario_seleccionado_activo As String = "selector_seleccionado_activo.gif"
        ''' <summary>
        ''' The result list marks each user with one of four images, combining selected or not with
        ''' active or on leave (baja). selector_usuario_baja.gif is also the value of Usuario_DeBaja
        ''' below.
        ''' </summary>
        Public Const Usuario_seleccionado_baja As String = "selector_seleccionado_baja.gif"
        Public Const Usuario_activo As String = "selector_usuario_activo.gif"
        Public Const Usuario_baja As String = "selector_usuario_baja.gif"
        ' 1.1
        Public Const IcoGrupo As String = "selector_ico_grupo.gif"
        ''' <summary>
        ''' Group-management icons and buttons; none has a hover twin.
        ''' </summary>
        Public Const IcoFavoritos As String = "selector_ico_favoritos.gif"
        Public Const IcoBuscar As String = "selector_ico_buscar.gif"
        Public Const IcoMiarea As String = "selector_ico_miarea.gif"
        Public Const BtnAniadir_Al_Grupo As String = "selector_btn_aniadiralgrupo.gif"
        Public Const BtnSacar_Del_Grupo As String = "selector_btn_sacardelgrupo.gif"
        Public Const BtnAniadir_Grupo As String = "selector_btn_aniadirgrupo.gif"
        Public Const BtnBorrar_Grupo As String = "selector_btn_borrargrupo.gif"

        ''''''''''''''''''''''''''
        '   Grupos
        ''''''''''''''''''''''''''
        Public Const Grupo As String = "users.gif"
        Public Const Todos As String = "network.gif"
        Public Const Usuario_DeBaja As String = "selector_usuario_baja.gif"
#End Region
    End Class

    ''' <summary>
    ''' Pagina Proceso
    ''' </summary>
    Public Class cProceso
#Region "Iconos secciones del proceso"

        ''' <summary>
        ''' SinDefinir maps to vacio.gif, so an undefined process section shows the shared blank
        ''' image.
        ''' </summary>
        Public Const SinDefinir As String = "vacio.gif"
        Public Const Aceptar As String = "proceso_aceptar.gif"
        Public Const Guardar As String = "proceso_guardar.gif"
        Public Const Eliminar As String = "proceso_eliminar.gif"
        Public Const Salir As String = "proceso_salir.gif"
        Public Const Anterior_Actividad As String = "proceso_anterior_actividad.gif"
        Public Const Aniadir_Proxima_Actividad As String = "proceso_aniadir_proxima_actividad.gif"
        Public Const Siguiente_Actividad As String = "proceso_siguiente_actividad.gif"
        Public Const Responder As String = "proceso_responder.gif"

        Public Const Datos As String = "proceso_datos.gif"
        Public Const Datos_Actividad As String = "proceso_datos_actividad.gif"
        Public Const Fases As String = "proceso_fases.gif"
        ''' <summary>
        ''' Each phase image has its own file under proceso_fases_, separate from the
        ''' actividad_fases_ files declared in cActividad.
        ''' </summary>
        Public Const Fases_Avanzar As String = "proceso_fases_avanzar.gif"
        Public Const Fases_Retroceder As String = "proceso_fases_retroceder.gif"
        Public Const Fases_FaseActual As String = "proceso_fases_faseactual.gif"
        Public Const Fases_FaseFinal As String = "proceso_fases_fasefinal.gif"
        Public Const Fases_Inicio As String = "proceso_fases_inicio.gif"
        Public Const Fases_Reglas As String = "proceso_fases_reglas.gif"

        Public Const Participantes As String = "proceso_participantes.gif"
        Public Const Participantes_Participante As String = "proceso_participantes_participante.gif"
        ''' <summary>
        ''' The _BT variants of participant and message are separate files from their plain
        ''' counterparts.
        ''' </summary>
        Public Const Participantes_Participante_BT As String = "proceso_participantes_participante_BT.gif"
        Public Const Participantes_tomaDecisiones As String = "proceso_participantes_tomadecisiones.gif"
        Public Const Participantes_mensaje As String = "proceso_participantes_mensaje.gif"
        Public Const Participantes_mensaje_BT As String = "proceso_participantes_mensaje_BT.gif"
        Public Const Participantes_Creador As String = "proceso_participantes_creador.gif"
        Public Const Documentos As String = "proceso_documentos.gif"
        Public Const Seguimiento As String = "proceso_seguimiento.gif"

        Public Const Respuestas As String = "proceso_respuestas.gif"
        Public Const Imprimir As String = "proceso_imprimir.gif"
        Public Const Asumir As String = "proceso_asumir.gif"
        Public Const Delegar As String = "proceso_delegar.gif"
        Public Const AniadirDelegado As String = "proceso_aniadirdelegado.gif"

        Public Const Formulario_Adicional As String = "proceso_formulario_adicional.gif"

        ''' <summary>
        ''' This file name starts with a capital P, unlike the lowercase proceso_ prefix used
        ''' elsewhere in cProceso.
        ''' </summary>
        Public Const Abrir_En_Nueva_Ventana As String = "Proceso_abrir_en_nueva_ventana.gif"

        '------------------------------
        '   Mensajes de cerrar
        '------------------------------
        ' mensaje cerrar
        Public Const Mensaje_Cerrar As String = "mensaje_cerrar.gif"

#End Region

        ''' <summary>
        ''' plantillaq
        ''' </summary>
        Public Class cModoPlantilla
#Region "Modo Plantilla"
            ''' <summary>
            ''' cModoPlantilla is nested inside cProceso, so its one constant is read as
            ''' cAppRsIco.cProceso.cModoPlantilla.Guardar.
            ''' </summary>
            Public Const Guardar As String = "save.gif"
#End Region
        End Class

        ''' <summary>
        ''' Bifurcaciones
        ''' </summary>
        Public Class cBifurcaciones
#Region "Iconos de las Rutas Criticas"

            ''' <summary>
            ''' cBifurcaciones is also nested in cProceso. erase.gif here is a different file from
            ''' the erase.png used by cBotonesCabecera.BorrarForm.
            ''' </summary>
            Public Const Borrar_Seleccion As String = "erase.gif"

            '''''''''''''''''''''''''''''''''''''''''
            '       Bifurcaciones de actividades    
            ''''''''''''''''''''''''''''''''''''''''
            Public Const BifurcacionSinFormulario As String = "redfork.gif"
            ''' <summary>
            ''' Three fork images are distinguished by colour: one for no form, one for the same
            ''' form and one for another form.
            ''' </summary>
            Public Const BifurcacionMismoFormulario As String = "greenfork.gif"
            Public Const BifurcacionOtroformulario As String = "yelowfork_form.gif"

            ''' <summary>
            ''' The read-only variant applies only to the "other form" fork. The other two forks
            ''' have no read-only image.
            ''' </summary>
            Public Const BifurcacionOtroformulario_SoloLectura As String = "yelowfork_formreadonly.gif"

#End Region
        End Class
    End Class

    ''' <summary>
    ''' Actividad:
    ''' </summary>
    Public Class cActividad
#Region "Iconos secciones de actividad"

        '''''''''''''''''''''
        '   Control de paneles
        '''''''''''''''''''''
        Public Const mini_up As String = "mini_up.gif"
        ''' <summary>
        ''' These panel arrows repeat cFlechas.mini_up and mini_down, including the capital D in the
        ''' down file name.
        ''' </summary>
        Public Const mini_down As String = "mini_Down.gif"

        '#################################################
        'Respuestas
        '#################################################
        Public Const Respuestas As String = "actividad_respuestas.gif"
        ''' <summary>
        ''' The Respuestas constant and the nested cRespuestas class are separate members. The
        ''' nested images are reached as cActividad.cRespuestas.Respuesta and so on.
        ''' </summary>
        Public Class cRespuestas
            Public Const Respuesta As String = "proceso_respuestas_respuesta.gif"
            Public Const RespuestaArchivo As String = "proceso_respuestas_archivo.gif"
            Public Const RespuestaHistorial As String = "proceso_respuestas_workflow.gif"
            Public Const RespuestaAgendaTrabajo As String = "proceso_respuestas_incorpora.gif"
        End Class
        '###########################################
        'Desbloquear--votaciones--
        '###########################################
        Public Const QuitarSolicitudDeRespuesta As String = "actividad_quitarsolicitudrespuesta.gif"
        '###########################################
        'Bloquear--votaciones--
        '###########################################
        Public Const SolicitarRespuesta As String = "actividad_solicitarrespuesta.gif"

        ''''''''''''''''''''''''''''''''''''''
        '   SECCION PARTICIPANTES
        ''''''''''''''''''''''''''''''''''''''
        Public Const Participantes_EliminarParticipantes As String = "deleteuser.gif"
        Public Const Participantes_AniadirParticipante As String = "adduser.gif"
        Public Const Participantes_Cancel As String = "adduser.gif"
        Public Const Participantes_EliminarseComoParticipantes As String = "deleteuserself.gif"


        ''' <summary>
        ''' The file images use the actividad_archivos_ prefix, except Archivos_Aniadir, which uses
        ''' the generic new.gif.
        ''' </summary>
        Public Const Archivos_Eliminar As String = "actividad_archivos_eliminar.gif"
        Public Const Archivos_Download As String = "actividad_archivos_download.gif"
        Public Const Archivos_Aniadir As String = "new.gif"

        ''' <summary>
        ''' The activity phase images are independent of the proceso_fases_ files in cProceso.
        ''' </summary>
        Public Const Fases_Final As String = "actividad_fases_final.gif"
        Public Const Fases_Pendiente As String = "actividad_fases_pendiente.gif"
        Public Const Fases_Avanzar As String = "actividad_fases_avanzar.gif"
        Public Const Fases_Retroceder As String = "actividad_fases_retroceder.gif"

        ''''''''''''''''''''''''''''''''''''''''''''
        '   iconos de notificacion de la actividades
        '''''''''''''''''''''''''''''''''''''''''''''
        Public Const NuevaRespuesta As String = "actividad_nuevarespuesta_blink.gif"
        ''' <summary>
        ''' The notification images end in _blink, separate from any static version.
        ''' </summary>
        Public Const NuevoArchivo As String = "actividad_nuevoarchivo_blink.gif"
        Public Const TieneRespuestasSinLeer As String = "actividad_tienerespuestassinleer_blink.gif"

        '''''''''''''''''''''''''''''''''''''''''
        'iconos creacion de actividades
        '''''''''''''''''''''''''''''''''''''''''''
        Public Const Nueva_Actividad As String = "listaactiv_tipo_actividad.gif"
        ''' <summary>
        ''' These creation images are the same files as the cListaActividades.Filtro_* constants, so
        ''' each activity type keeps one picture across both uses.
        ''' </summary>
        Public Const Nuevo_Envio As String = "listaactiv_tipo_envio.gif"
        Public Const Nueva_Reunion As String = "listaactiv_tipo_reunion.gif"
        Public Const Nueva_Llamada As String = "listaactiv_tipo_llamada.gif"
        Public Const Nueva_Visita As String = "listaactiv_tipo_visita.gif"
        Public Const Nuevo_Proceso As String = "listaactiv_tipo_proceso.gif"

#End Region

        '''''''''''''''''''''''''''''''''
        '   marcas de actividades
        '''''''''''''''''''''''''''''''''
        Public Const MarcaActividad As String = "listaactiv_marca.gif"
        ''' <summary>
        ''' Marking and unmarking an activity use two separate images taken from the listaactiv_
        ''' set.
        ''' </summary>
        Public Const QuitarMarcaActividad As String = "listaactiv_quitar_marca.gif"

        '''''''''''''''''''''''
        '   ICO PARA VER LA AGENDA DE TRABAJO
        '''''''''''''''''''''''''''
        Public Const Calendario As String = "calendar.gif"
    End Class

    ''' <summary>
    ''' Contiene los iconos de las reglas
    ''' </summary>
    Public Class cReglas
#Region "Iconos del planificador de reglas"
        '''''''''''''''''''''''''''''''''''''''''
        '           Iconos para los botonres de las relgas
        '''''''''''''''''''''''''''''''''''''''''
        Public Const Aniadir_EnBoton As String = "regla_add.gif"
        Public Const Guardar_EnBoton As String = "regla_save.gif"
        Public Const Copiar_EnBoton As String = "regla_copy.gif"
        Public Const Borrar_EnBoton As String = "regla_delete.gif"
        Public Const volver_EnBoton As String = "regla_volver.gif"

        ''''''''''''''''''''''''''''''''''''''''''
        '       Iconos para las condiciones en los botones y en la tabla
        '''''''''''''''''''''''''''''''''''''''''
        Public Const Aniadir_CondicionEnBoton As String = "regla_add.gif"
        Public Const Aniadir_CondicionEnTabla As String = "reglaCondicion_add.gif"
        Public Const Borrar_CondicionEnTabla As String = "reglacondicion_borrar.gif"
        Public Const Borrar_ReglaEnTabla As String = "regla_delete_tabla.gif"
        Public Const Desligar_ReglaEnTabla As String = "regla_desligar_tabla.gif"

        Public Const Guardar_EnTabla As String = "save.gif"

        Public Const Copiar_EnTabla As String = "copy.gif"
        Public Const SubirCond_EnTabla As String = "reglacondicion_up.gif"
        Public Const BajarCond_EnTabla As String = "reglacondicion_down.gif"

        ''''''''''''''''''''''
        '   Tipo de regla - se pone un delante
        '''''''''''''''''''''''''''''''''''''''
        Public Const Regla_Habilitada As String = "regla_habilitada.gif"
        Public Const Regla_Deshabilitada As String = "regla_deshabilitada.gif"
        ' Si es plantilla
        Public Const Regla_Asignacion As String = "regla_asignacion.gif"
        Public Const Regla_Incremental As String = "regla_incremental.gif"
#End Region
    End Class

    ''' <summary>
    ''' Gestion de usuarios
    ''' </summary>
    Public Class cGestionDeUsuarios
#Region "icoos gestion de usuarios"
        ''' <summary>
        ''' This is the only image declared for user management.
        ''' </summary>
        Public Const Aniadir_Usuario As String = "aniadir_usuario.gif"
#End Region
    End Class

End Class
