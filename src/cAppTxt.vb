''' <summary>
''' Supplies the application's labels, tooltips, confirmations and error messages as compile-time
''' String constants. General words sit directly on this class, and themed sets sit in nested
''' classes: plan buttons, alerts, upload errors, the cErr error family with its own sub-areas, and
''' header texts. Nothing here holds state or runs logic. Callers read a value by its qualified
''' path, for example cAppTxt.cErr.cErrLogin.ErrUsuarioBloqueado. The same member name can appear in
''' several nested classes with different text, so the qualifier decides which text is used. Because
''' these are Const members, the compiler copies each literal into every place that uses it, so code
''' compiled into another assembly keeps the old text until it is rebuilt.
''' </summary>
Public Class cAppTxt

    ''' <summary>
    ''' The ErrorAjax_ group covers a missing session, form, trigger field, form data, session
    ''' variable, control, identifier and files. Apart from this first member, each of the nine
    ''' texts reads ¬Error: followed by the cause. A search of the text for "Error:" therefore finds
    ''' those nine and not this one, whose value is the plain phrase end session without the ¬.
    ''' </summary>
    Public Const ErrorAjax_NoSession As String = "end session"
    Public Const ErrorAjax_NoFormularioBase As String = "¬Error: No se encuentra el formulario base"
    Public Const ErrorAjax_NoFormulario As String = "¬Error: Formulario no encontrado"
    Public Const ErrorAjax_NoCampoDisparador As String = "¬Error: No se encuentra el campo disparador del cálculo"
    Public Const ErrorAjax_NoCargaDatos As String = "¬Error: No se pudo cargar la información del formulario"
    Public Const ErrorAjax_NoIdSesion As String = "¬Error: Variable de sesión no válida"
    Public Const ErrorAjax_Nocontrol As String = "¬Error: Control no válido"
    Public Const ErrorAjax_NoIdform As String = "¬Error: Identificador no válido"
    Public Const ErrorAjax_fileNotfound As String = "¬Error: ficheros no encontrados"
    Public Const ErrorAjax_NoNameFile As String = "¬Error: Fichero sin nombre"


    ''' <summary>
    ''' The general labels that follow are grouped loosely by initial letter, with blank lines
    ''' between groups. Most identifiers spell ñ as ni and drop accents (Aniadir for Añadir, Anio
    ''' for Año), while the text keeps them. VB identifiers ignore case, so a new name must differ
    ''' from every existing member of the same class by more than capitalisation, or the compiler
    ''' rejects it as a duplicate.
    ''' </summary>
    Public Const Abrir As String = "¬Abrir"
    Public Const Abrirennuevaventana As String = "¬Abrir en nueva ventana"
    Public Const Acciones As String = "¬Acciones"
    Public Const Accion As String = "¬Acción"
    ''' <summary>
    ''' The word Aceptar also appears, inside escaped quotes, in the two password-reset instruction
    ''' texts further down. Those copies are separate literals, so they do not follow a change made
    ''' here.
    ''' </summary>
    Public Const Aceptar As String = "¬Aceptar"
    Public Const AcercaDe As String = "¬Acerca de"
    Public Const Actividad As String = "¬Actividad"
    Public Const Actividades As String = "¬Actividades"
    Public Const Activo As String = "¬Activo"
    Public Const Actual As String = "¬Actual"
    Public Const Actualizar As String = "¬Actualizar"
    ''' <summary>
    ''' Same text as the header tooltip cabecera.cabtooltipActualizarEsquemaXML, while the header
    ''' label cabecera.cabActualizarEsquemaXML uses a shorter wording. Changing this value leaves
    ''' both header members untouched.
    ''' </summary>
    Public Const ActualizarEsquemaXML As String = "¬Actualizar esquema XML"
    Public Const ActualizarModeloDeDatos As String = "¬Actualizar modelo de datos"
    ''' <summary>
    ''' A sentence on the same subject as ActualizarModeloDeDatos and
    ''' SeVaAProcederAActualizarElModeloDeDatos. The three are independent literals, so rewording
    ''' one leaves the others as they are.
    ''' </summary>
    Public Const ActualizarModeloDeDatosRequerido As String = "¬Las herramientas de diseño requieren que se actualice el modelo de datos a la última versión"
    ''' <summary>
    ''' The identifier speaks of static values while the text says shared dictionaries.
    ''' cAlert.SeHaActualizadoValoresEstaticos follows the same naming for its completion text, so
    ''' searching for ValoresEstaticos finds both when this wording changes.
    ''' </summary>
    Public Const ActualizarValoresEstaticos As String = "¬Actualizar diccionarios compartidos"
    Public Const Agenda As String = "¬Agenda"
    Public Const Agregarosacardeungrupoa As String = "¬Agregar o sacar de un grupo a"
    ''' <summary>
    ''' The Aniadir* run holds one label per thing that can be added: rule, group, loop, document,
    ''' tracking mark, activity, stop, next, step back, value and participant roles. Each is its own
    ''' literal, so the shared verb Añadir has to be edited one member at a time.
    ''' </summary>
    Public Const Aniadir As String = "¬Añadir"
    Public Const AniadirNuevaRegla As String = "¬Añadir nueva regla"
    Public Const AniadirAlGrupo As String = "¬Añadir al grupo"
    Public Const AniadirBucle As String = "¬Añadir bucle"
    Public Const Aniadircontiguo As String = "¬Añadir contiguo"
    Public Const Aniadirdocumento As String = "¬Añadir documento"

    ''' <summary>
    ''' Holds the same text as MarcarSeguimiento, and QuitarMarcaSeguimiento matches
    ''' DesmarcarSeguimiento. Each pair is two separate constants, so editing one member leaves its
    ''' twin unchanged.
    ''' </summary>
    Public Const AniadirMarcaSeguimiento As String = "¬Añadir marca de seguimiento"
    Public Const AniadirNuevaActividad As String = "¬Añadir nueva actividad"
    Public Const AniadirParada As String = "¬Añadir parada"
    Public Const AniadirProxima As String = "¬Añadir próxima"
    Public Const AniadirRetroceso As String = "¬Añadir retroceso"
    Public Const AniadirSiguiente As String = "¬Añadir siguiente"
    Public Const AniadirValor As String = "¬Añadir Valor"
    ''' <summary>
    ''' Participant and notified variants of the add action. Their texts leave out the word usuario
    ''' that the identifiers carry.
    ''' </summary>
    Public Const AniadirUsuarioComoParticipante As String = "¬Añadir como participante"
    Public Const AniadirUsuarioComoNotificado As String = "¬Añadir como notificado"

    Public Const Anio As String = "¬Año"
    Public Const Anterior As String = "¬Anterior"
    Public Const Apellidos As String = "¬Apellidos"

    Public Const Archivo As String = "¬Archivo"
    Public Const Archivos As String = "¬Archivos"
    Public Const Area As String = "¬Area"

    Public Const Asiste As String = "¬Asiste"
    Public Const Asumir As String = "¬Asumir"
    Public Const Asunto As String = "¬Asunto"

    Public Const Aviso As String = "¬Aviso"
    Public Const AvanceProceso As String = "¬Avance proceso"
    Public Const Ayuda As String = "¬Ayuda"

    Public Const Bajas As String = "¬Bajas"
    Public Const Bifurcacion As String = "¬Bifurcación"
    Public Const Bifurcaciones As String = "¬Bifurcaciones"
    Public Const BorrarFormulario As String = "¬Borrar Formulario"
    Public Const BorrarLicencia As String = "¬Borrar licencia"
    Public Const BorrarSeleccion As String = "¬Borrar selección"
    Public Const BorrarSolicitudDeLicencia As String = "¬Borrar solicitud de licencia"

    Public Const Buscar As String = "¬Buscar"
    Public Const Buscarformulario As String = "¬Buscar Formulario"
    Public Const Buscarpor As String = "¬Buscar por"
    Public Const BuscarporNombreApellidosPuestoODNI As String = "¬Buscar por nombre, apellidos, puesto o DNI"
    Public Const BuscarClienteporNombreOCodigo As String = "¬Buscar cliente por nombre o código"
    Public Const BuscarProyectoPorNombreOCodigo As String = "¬Buscar proyecto por nombre de proyecto, cliente o código"
    Public Const Busquedas As String = "¬Búsquedas"

    Public Const Caducidad As String = "¬Caducidad"
    Public Const Calendario As String = "¬Calendario"
    ''' <summary>
    ''' VB writes a literal double quote as two, so at run time this value is ¬ followed by seven
    ''' comma-separated quoted day names with no spaces: "Domingo","Lunes",…,"Sábado". The list
    ''' starts at Sunday. The ¬ stands before the first opening quote, outside any name.
    ''' </summary>
    Public Const CalendarioDiasNombre As String = "¬""Domingo"",""Lunes"",""Martes"",""Miércoles"",""Jueves"",""Viernes"",""Sábado"""
    ''' <summary>
    ''' Three-letter forms in the same seven positions and order as CalendarioDiasNombre, Sunday
    ''' first. "Mar" here is Martes; the identical "Mar" in CalendarioMesesNombreCorto is Marzo, and
    ''' the two lists are independent.
    ''' </summary>
    Public Const CalendarioDiasNombreCorto As String = "¬""Dom"",""Lun"",""Mar"",""Mié"",""Jue"",""Vie"",""Sáb"""
    ''' <summary>
    ''' Two-letter forms, again seven quoted entries in Sunday-first order, from "Do" at the first
    ''' position to "Sá" at the seventh. Keeping count and order equal across the three day lists
    ''' keeps position n naming the same day in each.
    ''' </summary>
    Public Const CalendarioDiasNombreMin As String = "¬""Do"",""Lu"",""Ma"",""Mi"",""Ju"",""Vi"",""Sá"""
    ''' <summary>
    ''' Twelve quoted month names, "Enero" through "Diciembre", joined by commas with the ¬ before
    ''' the first quote. The escaped quotes follow the same pattern as the day lists.
    ''' </summary>
    Public Const CalendarioMesesNombre As String = "¬""Enero"",""Febrero"",""Marzo"",""Abril"",""Mayo"",""Junio"",""Julio"",""Agosto"",""Septiembre"",""Octubre"",""Noviembre"",""Diciembre"""
    ''' <summary>
    ''' Three-letter month forms in the same twelve positions as CalendarioMesesNombre, so position
    ''' n names the same month in both lists.
    ''' </summary>
    Public Const CalendarioMesesNombreCorto As String = "¬""Ene"",""Feb"",""Mar"",""Abr"",""May"",""Jun"",""Jul"",""Ago"",""Sep"",""Oct"",""Nov"",""Dic"""
    ''' <summary>
    ''' Licence texts are spread across letter groups rather than kept together: Borrar*, Cargar*,
    ''' Descargar*, CrearSolicitudLicencia and the Licencia* run. A wording change for licences
    ''' needs a search across the whole class.
    ''' </summary>
    Public Const CargarLicencia As String = "¬Cargar Licencia"
    Public Const CargarFicheroLicencia As String = "¬Cargar fichero de licencia"

    Public Const Caracteres As String = "¬Caracteres"
    Public Const Cambiaramensaje As String = "¬Cambiar a mensaje"
    Public Const Cambiaraparticipante As String = "¬Cambiar a participante"
    ''' <summary>
    ''' CambiarPassword and ModificarPassword, under M, hold different verbs for a password change.
    ''' Each caller gets only the one it names.
    ''' </summary>
    Public Const CambiarPassword As String = "¬Cambiar Password"
    Public Const Campos As String = "¬Campos"
    Public Const Cancelar As String = "¬Cancelar"

    Public Const Cerrado As String = "¬Cerrado"
    Public Const Cerrar As String = "¬Cerrar"
    Public Const Cifras As String = "¬Cifras"
    Public Const Contadorcaracteres As String = "¬Contador de caracteres"
    Public Const Continuar As String = "¬Continuar"

    Public Const Claves As String = "¬Claves"
    Public Const Cliente As String = "¬Cliente"
    Public Const CoDigoDeUsuario As String = "¬Código de usuario"
    Public Const Columnas As String = "¬Columnas"
    Public Const ComprobarDisponibilidadEnOtraFecha As String = "¬Comprobar disponibilidad en otra fecha"
    Public Const Condicion As String = "¬Condición"
    Public Const Condiciones As String = "¬Condiciones"
    Public Const CondicionesDeUso As String = "¬Condiciones de uso"
    Public Const Configuracion As String = "¬Configuración"
    Public Const Confirmarpassword As String = "¬Confirmar password"
    Public Const ConsultaError As String = "¬Consultar Errores"
    Public Const Contacto As String = "¬Contacto"
    Public Const Contactos As String = "¬Contactos"
    ''' <summary>
    ''' The identifier speaks of copying participants, but the text offers to include all
    ''' participants. Callers see only the text.
    ''' </summary>
    Public Const CopiarParticipantes As String = "¬Incluir a todos los participantes"
    Public Const Copiarform As String = "Copiar formulario desde..."
    Public Const ConvertirResponsive As String = "¬Convertir un formulario en proporciones absolutas a responsive"
    Public Const Creador As String = "¬Creador"
    Public Const Creado As String = "¬Creado"
    Public Const CrearSolicitudLicencia As String = "¬Crear solicitud de licencia"
    Public Const CredencialesPorURL As String = "¬Credenciales por URL"
    ''' <summary>
    ''' Unlike the labels around it, this value is a short lowercase token with no spaces and no ¬.
    ''' </summary>
    Public Const CSSBBDD As String = "plcssbd"
    Public Const CuentaDeUsuario As String = "¬Cuenta de usuario"
    Public Const Cultura As String = "¬Cultura"
    Public Const Dardebaja As String = "¬Dar de baja"
    Public Const Datos As String = "¬Datos"
    Public Const DatosDeFirma As String = "¬Datos de firma"
    ''' <summary>
    ''' The identifier refers to signature data for this user, while the text states that the
    ''' document is signed. Callers display the text as written.
    ''' </summary>
    Public Const DatosDeFirmaXEsteUsuario As String = "¬El documento esta firmado"

    Public Const Definicion_De_Reglas As String = "¬Definicion de reglas"
    Public Const Debug As String = "¬Debug"
    Public Const Delegar As String = "¬Delegar"
    Public Const Desarrollo As String = "¬Desarrollo"
    Public Const Descargar As String = "¬Descargar"
    Public Const DescargarLicencia As String = "¬Descargar licencia"
    Public Const DescargarSolicitudDeLicencia As String = "¬Descargar solicitud de licencia"
    Public Const Desconectar As String = "¬Desconectar"
    Public Const Descripcion As String = "¬Descripción"
    ''' <summary>
    ''' Same text as Descripcion. It is a separate constant, so the two can be changed
    ''' independently.
    ''' </summary>
    Public Const DescripcionDocumento As String = "¬Descripción"
    Public Const Deseleccionartodos As String = "¬Deseleccionar todos"
    Public Const DeshacerAccion As String = "¬Deshacer acción"
    Public Const DesplegarBarraDeActividad As String = "¬Desplegar barra de actividad"
    Public Const DesplegarDatosDeActividad As String = "¬Desplegar datos de actividad"

    Public Const Detalle As String = "¬Detalle"
    Public Const Dia As String = "¬Día"
    Public Const Dictamen As String = "¬Dictamen"
    Public Const Direccion As String = "¬Dirección"
    Public Const DisenarBloques As String = "¬Diseñar bloques"
    Public Const DisenarFormularios As String = "¬Diseñar Formularios"
    Public Const DisenarEsteFormulario As String = "¬Diseñar este formulario"
    Public Const DisenarElFormularioCondicional As String = "¬Diseñar el formulario condicional"
    Public Const DisenarFormularioDeColumnas As String = "¬Diseñar formulario de columnas"
    Public Const DisenarFormularioDeEdicion As String = "¬Diseñar formulario de edición"


    Public Const Documento As String = "¬Documento"
    Public Const Documentos As String = "¬Documentos"
    Public Const Duracion As String = "¬Duración"
    ''' <summary>
    ''' Ends with a space, so text concatenated straight after it stays separated: appending "2h"
    ''' gives ¬Duración real 2h.
    ''' </summary>
    Public Const DuracionReal As String = "¬Duración real "
    ''' <summary>
    ''' Despite the next-activity wording of its name, the text reads Duración estimada. DurEst is a
    ''' shortened form of the same wording.
    ''' </summary>
    Public Const DuracionProxActividad As String = "¬Duración estimada"
    Public Const DurEst As String = "¬Dur. Est"


    Public Const EditarTexto As String = "¬Editar texto"
    Public Const EditarParaBusqueda As String = "¬Editar para búsqueda"
    Public Const Eliminar As String = "¬Eliminar"
    Public Const Eliminargrupo As String = "¬Eliminar grupo"
    Public Const Eliminarparticipante As String = "¬Eliminar participante"
    Public Const EliminarmeComoParticipante As String = "¬Eliminarme como participante"
    Public Const eMail As String = "¬eMail"
    Public Const EnviarCorreo As String = "¬Enviar correo"
    Public Const Envio As String = "¬Envio"
    Public Const Envios As String = "¬Envios"
    Public Const Errror As String = "¬Error"
    Public Const Esperando As String = "¬Esperando"
    Public Const Esperandorespuesta As String = "¬Esperando respuesta"
    Public Const Establecervalor As String = "¬Establecer valor"
    ''' <summary>
    ''' A sentence asking for the real duration. FinalizarDuracion further down combines that
    ''' request with finishing the activity, and its text begins with a lowercase letter.
    ''' </summary>
    Public Const EstablecerDuracionReal As String = "¬Indicar la duracion real de la actividad"
    Public Const Estado As String = "¬Estado"
    Public Const EstadoActual As String = "¬Estado actual"
    Public Const EstadoProceso As String = "¬Estado Proceso"
    Public Const Excel As String = "¬Excel"
    Public Const Expandir As String = "¬Expandir"
    Public Const ExportarAExcel As String = "¬Exportar a Excel"

    ''' <summary>
    ''' Short forms next to the full FechaActualizacion text. FUltimoAcceso and UltAcc give two
    ''' separate short forms for last access, so one wording change needs both edited.
    ''' </summary>
    Public Const Fact As String = "¬F.Act"
    Public Const Factualizacion As String = "¬F.Actualización"
    Public Const Faltaelarea As String = "¬Falta el área"
    Public Const Faltaelgrupo As String = "¬Falta el grupo"
    Public Const Fase As String = "¬Fase"
    Public Const FaseActual As String = "¬Fase actual"
    Public Const Fases As String = "¬Fases"
    Public Const Favoritos As String = "¬Favoritos"
    Public Const Fax As String = "¬Fax"
    Public Const Fecha As String = "¬Fecha"
    Public Const FechaCaducidad As String = "¬Fecha caducidad"
    Public Const FechaCargaLicencia As String = "¬Fecha carga"
    Public Const FechaCreacion As String = "¬Fecha creación"
    Public Const FechaActualizacion As String = "¬Fecha actualización"
    Public Const FechaModificacion As String = "¬Fecha modificación"
    Public Const FechaProxActividad As String = "¬Fecha de la próxima actividad"
    Public Const FechaPurgado As String = "¬Fecha purgado"
    Public Const FechaSolicitud As String = "¬Fecha de solicitud"
    Public Const FechaYHora As String = "¬Fecha y hora"
    Public Const Filas As String = "¬Filas"
    Public Const Filasde As String = "¬Filas de"
    Public Const FiltrarResultados As String = "¬Filtrar resultados"
    Public Const FiltrarResultadosDebug As String = "¬Filtrar los resultados por tipo"
    Public Const Filtro As String = "¬Filtro"
    ''' <summary>
    ''' A full sentence on the session ending, independent of ErrorAjax_NoSession and
    ''' cErr.cErrAdCookie.LaSesionHaCaducado, which carry their own texts for the same condition.
    ''' </summary>
    Public Const FinSesion As String = "¬La sesión ha finalizado"
    Public Const Fin As String = "¬Fin"
    Public Const Finalizado As String = "¬Finalizado"
    Public Const FinalizarDuracion As String = "¬finalizar la actividad e indicar la duración de la actividad"
    Public Const FinalizarActividad As String = "¬Finalizar actividad"
    Public Const FinDelProceso As String = "¬Fin del proceso"
    Public Const FirmarDocumento As String = "¬Firmar documento"
    Public Const Formulario As String = "¬Formulario"
    ''' <summary>
    ''' Pairs with UltAcc, the other last-access abbreviation. Both are short and differ only in how
    ''' they abbreviate.
    ''' </summary>
    Public Const FUltimoAcceso As String = "¬F.Ultimo acceso"

    Public Const Grupo As String = "¬Grupo"
    Public Const Grupos As String = "¬Grupos"
    Public Const Guardar As String = "¬Guardar"
    Public Const GuardarDatos As String = "¬Guardar Datos"
    Public Const Guardareiralanterior As String = "¬Guardar e ir al anterior"
    Public Const Guardareiralsiguiente As String = "¬Guardar e ir al siguiente"
    Public Const Guardarysalir As String = "¬Guardar y salir"
    Public Const Guardaypreparaparanuevo As String = "¬Guarda y prepara para nuevo"

    Public Const HaSolicitadoRespuesta As String = "¬Ha solicitado respuesta"
    ''' <summary>
    ''' A show/hide pair for the design tools. Code toggling between them must pick the member for
    ''' the opposite state, since neither text depends on the other.
    ''' </summary>
    Public Const HerramientasDeDisenoVer As String = "¬Ver herramientas de diseño"
    Public Const HerramientasDeDisenoOcultar As String = "¬Ocultar herrmientas de diseño"

    Public Const Historial As String = "¬Historial"
    Public Const Hora As String = "¬Hora"
    Public Const Hoy As String = "¬Hoy"
    Public Const HusoHorario As String = "¬Huso horario"

    ''' <summary>
    ''' Id and IdAgenda hold identical text but are separate constants.
    ''' </summary>
    Public Const Id As String = "¬Id"
    Public Const IdAgenda As String = "¬Id"
    Public Const Idioma As String = "¬Idioma"
    Public Const ImpresionDetallada As String = "¬Impresión detallada"
    Public Const Imprimir As String = "¬Imprimir"
    Public Const Imprimirlista As String = "¬Imprimir lista"
    Public Const Interesado As String = "¬Interesado"
    Public Const Inactivo As String = "¬Inactivo"
    Public Const Incorporado As String = "¬Incorporado"
    Public Const IncorporadoFecha As String = "¬Fecha incorporación"
    Public Const Incorporacion As String = "¬Incorporación"
    Public Const IncluirUsuariosDeBaja As String = "¬Incluir usuarios de baja"
    Public Const Indefinido As String = "¬Indefinido"
    Public Const IniciarSesion As String = "¬Iniciar sesión"
    Public Const IniciarSesionConGoogle As String = "¬Iniciar sesión con Google"
    Public Const Inicio As String = "¬Inicio"
    Public Const InsertadoPor As String = "¬Insertado por.."
    Public Const Invitacion As String = "¬Invitación"
    Public Const IrAInicio As String = "¬Ir al inicio"
    Public Const IrAlAnterior As String = "¬Ir al anterior"
    Public Const IrAlSiguiente As String = "¬Ir al siguiente"
    Public Const IrALEnlace As String = "¬Ir al enlace"

    ''' <summary>
    ''' Full-sentence text for a search with no results, unlike the one- or two-word labels around
    ''' it.
    ''' </summary>
    Public Const LaBusquedaNoHaProducidoNingunResultado As String = "¬La búsqueda no ha producido ningún resultado"

    Public Const Licencia As String = "¬Licencia"
    Public Const LicenciaActual As String = "¬Licencia en vigor"
    Public Const LicenciaExpedidaA As String = "¬Licencia expedida a"
    Public Const Licenciante As String = "¬Licenciante"
    ''' <summary>
    ''' The two licensing-mode labels, per installation and per project. TipoLicenciamiento names
    ''' the choice between them.
    ''' </summary>
    Public Const LicenciamientoXInstalacion As String = "¬Licencia por instalación"
    Public Const LicenciamientoXProyecto As String = "¬Licencia por proyecto"
    Public Const LicenciaSolicitudes As String = "¬Listado de solicitudes"
    Public Const Limpiar As String = "¬Limpiar"
    ''' <summary>
    ''' Long description tied to Limpiar. PausarDebug and ReanudarDebug give matching descriptions
    ''' for Pausar and Reanudar, and each text describes what the action does to the log.
    ''' </summary>
    Public Const LimpiarDebug As String = "¬Limpia la pantalla de logs antiguos y reinicia el log"
    Public Const ListaDeActualizaciones As String = "¬Lista de actualizaciones"
    ''' <summary>
    ''' Ends with a colon, so a list or value naturally follows it when text is concatenated after
    ''' it.
    ''' </summary>
    Public Const ListaDeFirmantes As String = "¬Lista de firmantes:"
    Public Const Lista As String = "¬Lista"
    Public Const ListaControles As String = "¬Lista de controles"
    Public Const Llamada As String = "¬Llamada"
    Public Const Llamadas As String = "¬Llamadas"
    Public Const Log As String = "¬Log"
    ''' <summary>
    ''' Login and LoginOK both end with a colon. cLog.LoginOK is a different member with the text
    ''' Login Ok and no colon; the qualified name decides which one a caller receives.
    ''' </summary>
    Public Const Login As String = "¬Login:"
    Public Const LoginOK As String = "¬LoginOK:"

    Public Const Marca As String = "¬Marca"
    Public Const Marcado As String = "¬Marcado"
    Public Const MarcarComoLeido As String = "¬Marcar como leido"
    Public Const MarcarComoNoLeido As String = "¬Marcar como no leido"
    Public Const MarcarSeguimiento As String = "¬Añadir marca de seguimiento"
    ''' <summary>
    ''' A lowercase phrase meant to read after a number. Concatenation adds no separator, so a
    ''' caller placing a count before it must add its own space.
    ''' </summary>
    Public Const MasDesdeSuUltimoAcceso As String = "¬más desde su último acceso"
    Public Const DesmarcarSeguimiento As String = "¬Quitar marca de seguimiento"
    Public Const Maximo As String = "¬Máximo"
    Public Const MenuFacil As String = "¬Menú fácil"
    Public Const Mensaje As String = "¬Mensaje"
    Public Const MensajeDeError As String = "¬Mensaje de error"
    Public Const Mes As String = "¬Mes"
    Public Const Miarea As String = "¬Mi área"
    Public Const Minimo As String = "¬Mínimo"
    Public Const Misgrupos As String = "¬Misgrupos"
    Public Const Modificado As String = "¬Modificado"
    Public Const ModificarPassword As String = "¬Modificar Password"
    Public Const ModoDiseno As String = "¬Modo Diseño"
    Public Const MostrarExempleados As String = "¬Mostrar Exempleados"
    Public Const MostrarOcultarArbol As String = "¬Mostrar/Ocultar Arbol"
    Public Const Movil As String = "¬Movil"

    Public Const Ningunempleadoseleccionado As String = "¬Ningun empleado seleccionado"
    Public Const No As String = "¬No"
    Public Const NoAsiste As String = "¬No Asiste"
    Public Const NoAsignado As String = "¬No Asignado"
    Public Const Nohaydocumentos As String = "¬No hay documentos"
    Public Const Nohaygrupos As String = "¬No hay grupos"
    Public Const Nombre As String = "¬Nombre"
    Public Const NombreFase As String = "¬Nombre fase"
    Public Const NombreCAmino As String = "¬Nombre camino"
    Public Const Notificado As String = "¬Notificado"
    Public Const NotificarAIteresados As String = "¬Notificar a interesados"
    Public Const NotificarATodos As String = "¬Notificar a todos"
    Public Const NuevaActividad As String = "¬Nueva Actividad"
    Public Const Nuevallamada As String = "¬Nueva llamada"
    Public Const NuevaPassword As String = "¬Nueva Password"
    Public Const Nuevareunion As String = "¬Nueva reunión"
    Public Const NuevaVentana As String = "¬Nueva ventana"
    Public Const Nuevavisita As String = "¬Nueva visita"
    Public Const Nuevo As String = "¬Nuevo"
    Public Const NuevoDocumento As String = "¬Nuevo documento"
    Public Const Nuevoenvio As String = "¬Nuevo envio"
    Public Const Nuevoformulario As String = "¬Nuevo Formulario"
    Public Const Nuevogrupo As String = "¬Nuevo grupo"
    Public Const NuevoNotificado As String = "¬Nuevo notificado"
    Public Const Nuevoregistro As String = "¬Nuevo registro"
    Public Const NuevoParticipante As String = "¬Nuevo participante"

    Public Const Opciones As String = "¬Opciones"
    Public Const Objetivo As String = "¬Objetivo"
    Public Const Observaciones As String = "¬Observaciones"
    Public Const Orden As String = "¬Orden"
    Public Const Origen As String = "¬Origen"
    Public Const OrigenDeDatos As String = "¬Origen de datos"
    Public Const Organigrama As String = "¬Organigrama"

    Public Const Pagina As String = "¬Página"
    Public Const Paginar As String = "¬Paginar"
    Public Const Paginarresultados As String = "¬Paginar resultados"
    Public Const Participante As String = "¬Participante"
    Public Const Participantes As String = "¬Participantes"
    Public Const Password As String = "¬Password"
    Public Const Pausar As String = "¬Pausar"
    Public Const PausarDebug As String = "¬Pausa la lectura del log. El log sigue activo"
    Public Const Pendiente As String = "¬Pendiente"
    Public Const Pin As String = "¬Pin"
    Public Const Planificada As String = "¬Planificada"
    Public Const PlanDesigner As String = "¬Diseñador Plan"
    Public Const Porproyecto As String = "¬Por proyecto"
    Public Const PorTipoDeParticipacion As String = "¬Por tipo de participación"
    Public Const Portipodeproceso As String = "¬Por tipo de proceso"
    Public Const Primervistazo As String = "¬Primer vistazo"
    Public Const Proceso As String = "¬Proceso"
    Public Const Procesos As String = "¬Procesos"
    Public Const ProcesosPorAnio As String = "¬Procesos por año"
    Public Const Prohibido As String = "¬Prohibido"
    Public Const PropForm As String = "¬Propiedades Formulario"
    Public Const Proyecto As String = "¬Proyecto"
    Public Const Puesto As String = "¬Puesto"
    Public Const PulseParaAcceder As String = "¬Pulse para acceder"

    Public Const Quitar As String = "¬Quitar"
    Public Const QuitarMarcaSeguimiento As String = "¬Quitar marca de seguimiento"
    Public Const QuitarSolicRespuesta As String = "¬Quitar Solic. Respuesta"

    Public Const Razonsocial As String = "¬Razón social"
    ''' <summary>
    ''' The ¬ stands before the Spanish opening question mark, the same arrangement used by the ¬¿
    ''' texts in cAlert.
    ''' </summary>
    Public Const OlvidoSuPassword As String = "¬¿Olvidó su contraseña?"
    Public Const Reanudar As String = "¬Reanudar"
    Public Const ReanudarDebug As String = "¬Reanuda el Log donde se dejó"
    ''' <summary>
    ''' ReestablecerPassword is the title text. The two instruction texts below differ only in
    ''' asking for an email or a user identifier.
    ''' </summary>
    Public Const ReestablecerPassword As String = "¬Contraseña olvidada"
    ''' <summary>
    ''' The doubled quotes put literal quotation marks around Aceptar, so the runtime text ends with
    ''' the button name in quotes. A change to the Aceptar label must be copied here by hand.
    ''' </summary>
    Public Const ReestablecerPasswordInstrucionesMail As String = "¬Introduzca su email y pulse el botón ""Aceptar"""
    Public Const ReestablecerPasswordInstruciones As String = "¬Introduzca su identificador de usuario y pulse el botón ""Aceptar"""
    Public Const Refrescar As String = "¬Refrescar"
    Public Const Refrescararbol As String = "¬Refrescar arbol"
    Public Const Registros As String = "¬Registros"
    Public Const Recordar As String = "¬Recordar"
    Public Const Reglas As String = "¬Reglas"

    ''' <summary>
    ''' The Regla_ prefix groups the rule-editor texts. Several repeat general labels (Regla_Proceso
    ''' matches Proceso, Regla_Condiciones matches Condiciones, Regla_OrigenDeDatos matches
    ''' OrigenDeDatos) but are separate constants.
    ''' </summary>
    Public Const Regla As String = "¬Regla"
    Public Const Regla_Nombre As String = "¬Nombre de la Regla"
    ''' <summary>
    ''' The identifier speaks of state, while the text is the single word Habilitada.
    ''' </summary>
    Public Const Regla_Estado As String = "¬Habilitada"
    Public Const Regla_OrigenDeDatos As String = "¬Origen de datos"
    Public Const Regla_Variable_Resultado As String = "¬Variable resultado"
    Public Const Regla_Variable_Dictamen As String = "¬Variable dictamen"
    Public Const Regla_Proceso As String = "¬Proceso"
    Public Const Regla_Tipo As String = "¬Tipo de Regla"
    Public Const Regla_TipoEjec As String = "¬Momento de ejecución"
    Public Const Regla_EdicionDeRegla As String = "¬Edición de regla"
    Public Const Regla_SeleccioneWorkflow As String = "¬Seleccione un workflow"
    Public Const Regla_SeleccioneTipo As String = "¬Seleccione un tipo de regla"
    Public Const Regla_De_Asignacion As String = "¬Regla de asignación"
    Public Const Regla_Campo_De_Asignacion As String = "¬Campo de asignación"
    Public Const Regla_De_Bifurcacion As String = "¬Regla de bifurcación"
    Public Const Regla_De_Fase_Destino As String = "¬Regla de fase destino"
    Public Const Regla_De_Incremento As String = "¬Regla de incremento"
    Public Const Regla_Campo_De_Incremento As String = "¬Campo de incremento"
    Public Const Regla_Campo_De_Dictamen As String = "¬Campo de dictamen"
    Public Const Regla_SeleccioneOrigenDeDatos As String = "¬Seleccione un origen de datos"
    Public Const Regla_SeleccioneCampo As String = "¬Seleccione un campo"
    Public Const Regla_SeleccioneOperadorDeLacondicion As String = "¬Seleccione un operador"
    Public Const Regla_LogEvaluacionReglas As String = "¬Log de evaluación de reglas"
    Public Const Regla_NombreCondicion As String = "¬Nombre condición"
    Public Const Regla_Expresion As String = "¬Expresión"
    Public Const Regla_Iteracion As String = "¬Iteración"

    ''' <summary>
    ''' The five execution-moment labels carry leading digits 1 to 5 in their text. Sorted as text
    ''' they stay in stage order, and the digit tells the user where each stage falls.
    ''' </summary>
    Public Const Regla_ejec_1_Antes_De_Avanzar_de_fase As String = "¬1. Antes de Avanzar de fase"
    Public Const Regla_ejec_2_Despues_De_Validar_Avance_de_fase As String = "¬2. Después de validar avance de fase"
    Public Const Regla_ejec_3_Despues_De_Destino_Dinamico As String = "¬3. Después de calcular fase destino"
    Public Const Regla_ejec_4_Despues_De_Definir_Roles As String = "¬4. Despues de definir roles siguiente fase"
    ''' <summary>
    ''' Stage 5 is named after executing an action, but its text says after advancing phase. Callers
    ''' show the text.
    ''' </summary>
    Public Const Regla_ejec_5_Despues_De_Ejecutar_Accion As String = "¬5. Despues de avanzar de fase"
    Public Const Regla_AplicacionesDeLaRegla As String = "¬Aplicaciones de la regla"
    Public Const Regla_Condiciones As String = "¬Condiciones"
    Public Const Regla_DesligarRegla As String = "¬Desligar Regla"
    Public Const Regla_Resultados As String = "¬Resultados"
    Public Const Regla_NuevaRegla As String = "¬Nueva regla"
    Public Const Regla_CopiarRegla As String = "¬Copiar regla"
    Public Const Regla_EliminarRegla As String = "¬Eliminar regla"
    Public Const Regla_DesasignarReglaDeLaBifurcacion As String = "¬Desasignar regla de la bifurcación"
    Public Const Regla_DarDeBajaRegla As String = "¬Dar de baja regla"
    Public Const Regla_AniadirCondicion As String = "¬Añadir condición"
    Public Const Regla_BorrarCondicion As String = "¬Borrar condición"
    Public Const Regla_EditarCondicion As String = "¬Editar condición"
    ''' <summary>
    ''' The four result labels end with a space, so a value concatenated after them stays separated:
    ''' Regla_ResultadoAsignacion followed by "X" gives ¬Asignación X.
    ''' </summary>
    Public Const Regla_ResultadoAsignacion As String = "¬Asignación "
    Public Const Regla_ResultadoIncremento As String = "¬Incremento "
    Public Const Regla_Resultado As String = "¬Resultado "
    Public Const Regla_Dictamen As String = "¬Dictamen "
    Public Const Regla_SubirCondicion As String = "¬Subir condición"
    Public Const Regla_BajarCondicion As String = "¬Bajar condición"
    ''' <summary>
    ''' The pair distinguishes single-record from multiple-record rules by text alone.
    ''' </summary>
    Public Const Regla_RegistroUnico As String = "¬Único"
    Public Const Regla_RegistroMultiple As String = "¬Múltiple"

    ''' <summary>
    ''' Version labels for the rule editor. The Válido desde and Válido hasta pair frames the
    ''' validity range that cErr.cErrReglas checks against the current date.
    ''' </summary>
    Public Const Regla_Version As String = "¬Versión de la regla"
    Public Const Regla_NuevaVersion As String = "¬Nueva versión"
    Public Const Regla_CopiarYCrearNuevaVersion As String = "¬Copiar y crear nueva versión"
    Public Const Regla_EliminarVersion As String = "¬Eliminar versión"
    Public Const Regla_PlanificarVersion As String = "¬Planificar versión"
    Public Const Regla_NombreVersion As String = "¬Nombre versión"
    Public Const Regla_ValidoDesde As String = "¬Válido desde"
    Public Const Regla_ValidoHasta As String = "¬Válido hasta"

    ''' <summary>
    ''' Confirmation sentences for rule actions. The unlink text ends with a space before the phase,
    ''' so appending a phase name after it reads as one sentence.
    ''' </summary>
    Public Const Regla_ConfirmacionBorrarRegla As String = "¬Se va borrar la regla."
    Public Const Regla_ConfirmacionDesligarRegla As String = "¬Se va desligar la ejecución de la regla de la fase "
    Public Const Regla_ConfirmacionBorrarReglaCondicion As String = "¬Se va borrar la condición."

    ''' <summary>
    ''' The only member under the ReglaEjecucion_ prefix. It holds the result text for an unmet
    ''' condition.
    ''' </summary>
    Public Const ReglaEjecucion_NoSeCumpleLacondicion As String = "¬No se cumple la condicion"


    Public Const RehacerAccion As String = "¬Rehacer acción"
    Public Const ReorganizarGrafico As String = "¬Reorganizar gráfico"
    Public Const ReorganizarMapa As String = "¬Reorganizar mapa"
    Public Const ResaltarBloques As String = "¬Resaltar bloques"
    Public Const Responder As String = "¬Responder"
    Public Const ResponderATodos As String = "¬Responder a todos"
    Public Const ResponderAlCreador As String = "¬Responder al creador"
    Public Const ResponderConAvisoATodos As String = "¬Responder con aviso a todos los participantes"
    Public Const ResponderConAvisoAlCreador As String = "¬Responder con aviso solo al creador e interesados "
    Public Const Respositorio As String = "¬Respositorio"
    Public Const Respuesta As String = "¬Respuesta"
    Public Const Respuestas As String = "¬Respuestas"
    Public Const Respuestasolicitada As String = "¬Respuesta solicitada"
    Public Const Resultado As String = "¬Resultado"
    Public Const RetrocederProceso As String = "¬Retroceder proceso"
    Public Const Reunion As String = "¬Reunion"
    Public Const Reuniones As String = "¬Reuniones"
    Public Const RevertirAPropiedadesAbsolutas As String = "¬Volver a propiedades absolutas"
    Public Const RevertirAResponsive As String = "¬Volver a responsive"
    Public Const Rol As String = "¬Rol"

    Public Const SacarDelGrupo As String = "¬Sacar del grupo"
    Public Const Salir As String = "¬Salir"
    Public Const Seguimiento As String = "¬Seguimiento"
    Public Const Selccionartodos As String = "¬Seleccionar todos"
    Public Const Seleccionar As String = "¬Seleccionar"
    ''' <summary>
    ''' All five selection prompts here wrap their text in three dashes on each side after the ¬.
    ''' The identifiers say Seleccione while the texts say Selecciona.
    ''' </summary>
    Public Const SeleccionaUnaAccion As String = "¬--- Selecciona una acción ---"
    Public Const SeleccioneProyecto As String = "¬--- Selecciona un proyecto ---"
    Public Const SeleccioneCliente As String = "¬--- Selecciona un cliente ---"
    Public Const SeleccioneTipoActividad As String = "¬--- Selecciona un tipo de actividad ---"
    Public Const SeleccioneTipoProceso As String = "¬--- Selecciona un tipo de proceso ---"
    Public Const Selectordeclientes As String = "¬Selector de clientes"
    Public Const Selectordecontactos As String = "¬Selector de contactos"
    Public Const Selectordeempleados As String = "¬Selector de empleados"
    Public Const SelectorDeEmpleadosClasico As String = "¬Selector de empleados clásico"
    Public Const Selectordeobjetivos As String = "¬Selector de objetivos"
    Public Const Selectordeprocesos As String = "¬Selector de procesos"
    ''' <summary>
    ''' Unlike the dashed prompts above, this one is a plain sentence without the dash framing.
    ''' </summary>
    Public Const SeleccioneTipoDeAlta As String = "¬Seleccione el tipo de elemento a añadir"
    Public Const SeVaAProcederAActualizarElModeloDeDatos As String = "¬Se va a proceder a actualizar el modelo de datos"
    Public Const Semana As String = "¬Semana"
    Public Const Si As String = "¬Sí"
    Public Const Siguiente As String = "¬Siguiente"
    Public Const Siguientes As String = "¬Siguientes"
    Public Const SinLeer As String = "¬Sin leer"
    Public Const SinLimite As String = "¬Sin límite"
    ''' <summary>
    ''' The identifier refers to a missing tab, while the text speaks of undefined blocks.
    ''' </summary>
    Public Const SinTab As String = "¬Bloques no definidos"
    Public Const Scroll As String = "¬Scroll"
    Public Const Sinfechadeacceso As String = "¬Sin fecha de acceso"
    Public Const Solicitante As String = "¬Solicitante"
    Public Const SolicitarPin As String = "¬Solicitar Pin"
    Public Const Solicitarrespuesta As String = "¬Solicitar respuesta"
    Public Const Solicitud As String = "¬Solicitud"
    Public Const SolicitudRespuesta As String = "¬Solicitud de respuesta"
    Public Const SoloLectura As String = "Solo lectura"
    Public Const Subtopico As String = "¬Subtópico"

    Public Const Tamanio As String = "¬Tamaño"
    Public Const Telefono As String = "¬Teléfono"
    Public Const Tema As String = "¬Tema"
    Public Const TemaPrincipal As String = "¬Tema principal"
    Public Const TemaCentral As String = "¬Tema central"
    Public Const Tiempo As String = "¬Tiempo"
    Public Const TiempoRespuesta As String = "¬Tiempo respuesta"
    Public Const Tieneactividadesinleer As String = "¬Tiene actividades sin leer"
    Public Const Tipo As String = "¬Tipo"
    Public Const TipoActividad As String = "¬Tipo actividad"
    Public Const Tipoarea As String = "¬Tipo area"
    Public Const Tipodatos As String = "¬Tipos de datos"
    Public Const TipoDocumento As String = "¬Tipo documento"
    Public Const TipoEjecucion As String = "¬Tipo de ejecución"
    Public Const TipoFecha As String = "¬Tipo fecha"
    Public Const TipoLicencia As String = "¬Tipo de licencia"
    Public Const TipoLicenciamiento As String = "¬Tipo de licenciamento"
    Public Const Tipoproceso As String = "¬Tipo proceso"
    Public Const Todos As String = "¬Todos"
    Public Const TodoslosBloques As String = "¬Todos los bloques"
    Public Const TodoslosCampos As String = "¬Todos los campos"
    Public Const TodoslosElementosDeDiseno As String = "¬Todos los elementos de diseño"
    Public Const Todoslosempleados As String = "¬Todos los empleados"
    Public Const TodoslosTabs As String = "¬Todos los tabs"
    Public Const TodoElDia As String = "¬Todo el día"
    Public Const Total As String = "¬Total"

    Public Const UltAcc As String = "¬Ult.Acceso"
    Public Const Usuario As String = "¬Usuario"
    Public Const Usuarios As String = "¬Usuarios"

    Public Const Vacaciones As String = "¬Vacaciones"
    Public Const VerXML As String = "¬Ver Esquema XML"
    Public Const Versiones As String = "¬Versiones"
    Public Const Version As String = "¬Versión"
    Public Const Vertodos As String = "¬Ver todos"
    Public Const Vertodoslosresultados As String = "¬Ver todos los resultados"
    Public Const Visibilidades As String = "¬Visibilidades"
    Public Const Visitas As String = "¬Visitas"
    Public Const Visita As String = "¬Visita"
    Public Const VistaPrevia As String = "¬Vista previa"
    Public Const Volver As String = "¬Volver"

    ''' <summary>
    ''' A single lowercase conjunction, short enough to sit between two texts when a phrase is
    ''' assembled. The caller supplies the spaces on both sides.
    ''' </summary>
    Public Const Y As String = "¬y"

    ''' <summary>
    ''' Button labels for the plan screen, each with a matching ToolTip member later in the class.
    ''' Most tooltips repeat their label. Asumir, Delegar, Respuestas and the added-delegate button
    ''' have tooltips that expand on the label.
    ''' </summary>
    Public Class cBotonesPlan
        Public Const GuardarYSalir As String = "¬Guardar y salir"
        Public Const Guardar As String = "¬Guardar"
        Public Const Eliminar As String = "¬Eliminar"
        Public Const Salir As String = "¬Salir"
        Public Const Responder As String = "¬Responder"
        Public Const Anterior As String = "¬Anterior"
        ''' <summary>
        ''' The text differs from the outer AniadirProxima only by the capital P. The two are
        ''' reached through different qualified names and change independently.
        ''' </summary>
        Public Const AniadirProxima As String = "¬Añadir Próxima"
        Public Const Siguiente As String = "¬Siguiente"
        Public Const Siguientes As String = "¬Siguientes"
        Public Const Proceso As String = "¬Proceso"
        ''' <summary>
        ''' The identifier mentions the agenda, but the label is just Datos, matching the outer
        ''' Datos text.
        ''' </summary>
        Public Const AgendaDatos As String = "¬Datos"
        Public Const Fases As String = "¬Fases"
        Public Const Participantes As String = "¬Participantes"
        Public Const Documentos As String = "¬Documentos"
        Public Const Seguimiento As String = "¬Seguimiento"
        Public Const Respuestas As String = "¬Respuestas"
        Public Const Imprimir As String = "¬Imprimir"
        Public Const Refrescar As String = "¬Refrescar"
        Public Const Asumir As String = "¬Asumir"
        ''' <summary>
        ''' One of the tooltips that adds to its label: Asumir becomes Asumir el control.
        ''' DelegarToolTip and AniadirDelegadoToolTip below likewise spell out what the button
        ''' grants.
        ''' </summary>
        Public Const AsumirToolTip As String = "¬Asumir el control"
        Public Const Delegar As String = "¬Delegar"
        Public Const DelegarToolTip As String = "¬Delegar en otro usuario"
        Public Const AbrirEnNuevaVentana As String = "¬Abrir en nueva ventana"
        Public Const AniadirDelegado As String = "¬Añadir delegado"
        Public Const AniadirDelegadoToolTip As String = "¬Permitir a otro usuario tener el control"

        ''' <summary>
        ''' The tooltip block repeats the button order of the labels above. A new button needs a
        ''' member in both blocks, or it has a label with no tooltip constant to pair with.
        ''' </summary>
        Public Const GuardarYSalirToolTip As String = "¬Guardar y salir"
        Public Const GuardarToolTip As String = "¬Guardar"
        Public Const EliminarToolTip As String = "¬Eliminar"
        Public Const SalirToolTip As String = "¬Salir"
        Public Const ResponderToolTip As String = "¬Responder"
        Public Const AnteriorToolTip As String = "¬Anterior"
        Public Const AniadirProximaToolTip As String = "¬Añadir Próxima"
        Public Const SiguienteToolTip As String = "¬Siguiente"
        Public Const SiguientesToolTip As String = "¬Siguientes"
        Public Const ProcesoToolTip As String = "¬Proceso"
        Public Const AgendaDatosToolTip As String = "¬Datos"
        Public Const FasesToolTip As String = "¬Fases"
        Public Const ParticipantesToolTip As String = "¬Participantes"
        Public Const DocumentosToolTip As String = "¬Documentos"
        Public Const SeguimientoToolTip As String = "¬Seguimiento"
        ''' <summary>
        ''' The Respuestas tooltip adds the verb Ver; the other tooltips in this block match their
        ''' labels word for word.
        ''' </summary>
        Public Const RespuestasToolTip As String = "¬Ver respuestas"
        Public Const ImprimirToolTip As String = "¬Imprimir"
        Public Const RefrescarToolTip As String = "¬Refrescar"
        Public Const AbrirEnNuevaVentanaToolTip As String = "¬Abrir en nueva ventana"


    End Class

    ''' <summary>
    ''' Upload texts for fields. Its ErrFaltaElArchivo has the same name as
    ''' cErr.cErrCampos.ErrFaltaElArchivo but different wording: one speaks of an empty or zero-size
    ''' file, the other of a file empty in the database.
    ''' </summary>
    Public Class cCampos
        Public Const ErrFaltaElArchivo As String = "¬El archivo está vacío o es de tamaño 0"
        ''' <summary>
        ''' Ends with a space, so a file name can be appended: adding "informe.pdf" gives ¬No se ha
        ''' podido cargar el archivo informe.pdf.
        ''' </summary>
        Public Const ErrorAlSubirElArchivo As String = "¬No se ha podido cargar el archivo "

    End Class

    ''' <summary>
    ''' Errors for processing an action or advancing a process when the destination phase is
    ''' missing.
    ''' </summary>
    Public Class cProceso
        Public Const ErrorAlProcesarLaAccion As String = "¬Error al procesar la acción"
        Public Const ErrorAlAvanzarProceso_FaltaFaseDestino As String = "¬Error Falta fase destino"
    End Class


    ''' <summary>
    ''' Errors carry the Err_ prefix and cover parameters, impersonation, form opening, field
    ''' checks, file upload, URL calls and recursion.
    ''' </summary>
    Public Class cEjecutorDeAcciones
        Public Const Err_FaltanParametros As String = "¬Faltan parámetros"
        Public Const Err_FaltaParametroObligatorio As String = "¬Falta parametro obligatorio"
        Public Const Err_ErrorDeImpersonacion As String = "¬Falló la impersonación del usuario"
        Public Const Err_ErrorAlAbrirElFormulario As String = "¬Error al abrir el formulario"
        Public Const Err_ElCampoNoExisteEnElFormulario As String = "¬El campo no existe el formulario"
        Public Const Err_ElCampoNoEsDeTipoArchivo As String = "¬El campo no es del tipo archivo"
        Public Const Err_ErrorAlSubirElArchivo As String = "¬Error al subir el archivo"
        Public Const Err_ErrorAlLlamarALaURL As String = "¬Error al Crear la Llamada a la url"
        ''' <summary>
        ''' The text contains the literal name ExecButton, so a rename of anything by that name does
        ''' not update this message.
        ''' </summary>
        Public Const Err_LlamadaRecursivaAExecButton As String = "¬Llamada recursiva a ExecButton"


    End Class

    ''' <summary>
    ''' Texts for log entries: a name, a login success, a password change and an identification
    ''' success. ModoContigencia is a prompt asking for credentials rather than a log line.
    ''' </summary>
    Public Class cLog
        Public Const PlanWeb As String = "¬Plan Web"
        Public Const PlanWeb_defwscontrol As String = "¬DefWSControl"
        Public Const LoginOK As String = "¬Login Ok"
        Public Const NuevaPasswordOK As String = "¬Se ha modificado la contraseña"
        Public Const IdentificacionOkEnLaAplicacion As String = "¬Se ha identificado correctamente en la aplicación"
        Public Const ModoContigencia As String = "¬Introduzca las credenciales para el modo contigencia."
    End Class

    ''' <summary>
    ''' Alert and confirmation texts. Several end with the sentence that the operation cannot be
    ''' undone, written out inside each literal.
    ''' </summary>
    Public Class cAlert
        Public Const MensajeConfirmacionFormulario As String = "¬Se han guardado los datos"
        Public Const MensajeConfirmacionProceso As String = "¬Se han guardado los datos y se ha avanzado de fase"
        Public Const ConfirmacionEliminarParticipante As String = "¬Se va a eliminar de la actividad el participante"
        Public Const ConfirmacionEliminarDocumento As String = "¬Se va a eliminar de la actividad el documento"
        Public Const ConfirmacionEliminarGrupo As String = "¬Se va a eliminar el grupo"
        Public Const ComentarioObligatorio As String = "¬Es necesario un comentario a su respuesta"
        Public Const ConfirmacionCerrarSinGrabar As String = "¬Si cierra sin grabar los cambios se perderán"
        Public Const ConfirmacionSalirSinGrabar As String = "¬Si sale sin grabar los cambios se perderán"
        Public Const ConfirmacionEliminarRegistro As String = "¬Se va a eliminar el registro. Esta operación no podra deshacerse."
        Public Const ConfirmacionEliminarFicheroEnSelectorDeArchivos As String = "¬Se va a eliminar el documento. Esta operación no podra deshacerse. ¿Desea continuar?"
        ''' <summary>
        ''' The upper-case word SUSTITUIRXDOCUMENTO is part of this text, placed where a document
        ''' name would be read. Editing the sentence should leave that token exactly as spelled,
        ''' since the constant has no other slot for the name.
        ''' </summary>
        Public Const ConfirmacionReemplazarFicheroEnSelectorDeArchivos As String = "¬Se va a reemplazar el documento SUSTITUIRXDOCUMENTO. Esta operación no podra deshacerse. ¿Desea continuar?"
        Public Const ConfirmacionDarDeBajaRegistro As String = "¬Se va a dar de baja el registro. Esta operación no podra deshacerse."
        Public Const AlertEliminarActividad As String = "¬Se va a eliminar la actividad. Esta operación no podra deshacerse"
        ''' <summary>
        ''' Warns that unsaved changes are lost on refresh. It sits with the close and exit warnings
        ''' above that carry the same message.
        ''' </summary>
        Public Const ConfirmacionRefrescar As String = "¬Al refrescar los cambios que no ha guardado se perderán"

        ''' <summary>
        ''' A standalone sentence that can follow another alert.
        ''' cErr.cErrLogin.ContacteConAdministrador holds a near-identical wording as a separate
        ''' literal.
        ''' </summary>
        Public Const ContacteConElAdminstrador As String = "¬Contacte con el administrador de la aplicación"
        Public Const ConfirmacionGuardarDatosDelProceso As String = "¬¿Quiere guardar los datos del proceso?"
        ''' <summary>
        ''' Ends with a space after the question mark, so concatenated text keeps a gap.
        ''' </summary>
        Public Const ConfirmacionAvanzarFaseAlGuardarYSalir As String = "¬El destinatario de la siguiente fase es usted ¿Desea salir del proceso? "
        ''' <summary>
        ''' Holds on its own the sentence that several confirmations embed. The embedded copies are
        ''' separate literals, so changing this member does not reword them.
        ''' </summary>
        Public Const EstaOperacionNoPodraDeshacerse As String = "¬Esta operación no podrá deshacerse"
        ''' <summary>
        ''' This pair and the two ConfirmSacar* texts start in lowercase with no subject. They read
        ''' as the second half of a sentence after a name, which the caller places in front with a
        ''' space.
        ''' </summary>
        Public Const ConfirmAniadidoAGrupo As String = "¬se ha agregado al grupo"
        Public Const ConfirmAniadidoAFavoritos As String = "¬se ha agregado a favoritos"

        Public Const ConfirmSacarDelGrupo As String = "¬ya no esta en el grupo"
        Public Const ConfirmSacarDeFavoritos As String = "¬ya no esta en favoritos"

        Public Const MensajeConfirmacionRegistroEliminado As String = "¬El registro se ha eliminado"
        Public Const MensajeConfirmacionRegistroDadoDeBaja As String = "¬El registro se ha dado de baja"

        Public Const AvisoNoSePuedeAniadirUnafilaAntesDebeGuardar As String = "¬No se puede añadir una fila. Antes debe guardar"

        Public Const LaActividadHaSidoEliminada As String = "¬La actividad ha sido eliminada"

        Public Const DeseaAsumirElControlDeLaFase As String = "¬¿Desea asumir el control de la fase?"

        ''' <summary>
        ''' The identifier mentions choosing a branch, while the text says changes can only be saved
        ''' by advancing to the next phase. Callers display the text.
        ''' </summary>
        Public Const DebeSeleccionarUnaBifurcacionParaAvanzar As String = "¬Error. Para guardar los cambios debe avanzar a la siguiente fase"
        Public Const ConfirmarAvanceDeFase As String = "¬Ha seleccionado avanzar fase ¿Quiere continuar?"
        ''' <summary>
        ''' Same text as MensajeConfirmacionFormulario at the top of this class. The two are
        ''' separate constants.
        ''' </summary>
        Public Const SeHanGuardadoLosDatos As String = "¬Se han guardado los datos"
        ''' <summary>
        ''' Like the group texts above, the control-transfer texts start in lowercase with no
        ''' subject and read after a user name.
        ''' </summary>
        Public Const HaAsumidoElcontrolDeLaFase As String = "¬ha asumido el control de la fase"

        Public Const LeHaSidoDelegadoDeLaFase As String = "¬le ha sido delegado el control de la fase"
        ''' <summary>
        ''' The two HaDelegado texts end with the preposition a and no trailing space. A caller
        ''' appending the recipient's name must insert the space itself.
        ''' </summary>
        Public Const HaDelegadoElcontrolExclusivoDeLaFaseA As String = "¬ha delegado el control exclusivo de la fase a"
        Public Const HaDelegadoElcontrolDeLaFaseA As String = "¬ha delegado el control de la fase a"
        Public Const HaAsumidoElcontrol As String = "¬ha asumido el control"
        Public Const SeVaAQuitarDelGrupoA As String = "¬se va a quitar del grupo a"

        ''' <summary>
        ''' A short notice for an empty answer list.
        ''' </summary>
        Public Const SinRespuestas As String = "¬Sin respuestas"

        ''' <summary>
        ''' The XML-schema completion and confirmation texts share this group with the
        ''' dictionary-update notice, whose identifier again uses ValoresEstaticos.
        ''' </summary>
        Public Const SeHaActualizadoElEsqumaXML As String = "¬Se ha actualizado el esquema XML"
        Public Const SeHaActualizadoValoresEstaticos As String = "¬Se han actualizado Los diccionarios"
        Public Const ConfirmacionActualizarXML As String = "¬¿Desea generar el esquema XML?"

        ''' <summary>
        ''' Confirmations for deleting a rule version and for deleting or redirecting a workflow
        ''' node. The two node texts end with a question.
        ''' </summary>
        Public Const ConfirmacionEliminarReglaVersion As String = "¬Se va a eliminar la versión. Esta operación no podra deshacerse."
        Public Const ConfirmacionEliminarNodoWF As String = "¬Se va a borrar el nodo ¿Está seguro?"
        Public Const ConfirmacionCambiarDestNodoWF As String = "¬Se va cambiar la fase de destino ¿Está seguro?"
    End Class

    ''' <summary>
    ''' The five upload errors are numbered in their names from Error1 to Error5. The first three
    ''' share an opening sentence and differ in which part came back empty.
    ''' </summary>
    Public Class cSubirFicheroABBDD
        Public Const Error1_NoArchivo As String = "¬No se ha obtenido nada de la petición web. El archivo recuperado estaba vacio."
        Public Const Error2_NowebResponse As String = "¬No se ha obtenido nada de la petición web. El WebResponse esta vacio."
        Public Const Error3_NowebRequest As String = "¬No se ha obtenido nada de la petición web. El WebRequest esta vacio."
        Public Const Error4_ErrorSubirABBDD As String = "¬Se ha producido un error al subir el archivo a la BBDD"
        ''' <summary>
        ''' A long sentence for missing parameters. It is separate from the other parameter messages
        ''' in cErr and cEjecutorDeAcciones.
        ''' </summary>
        Public Const Error5_FaltanParametros As String = "¬No se han especificado todos los parametros necesarios, por lo que no se ha importado subido ningún archivo a la BBDD."
    End Class

    ''' <summary>
    ''' Error texts, with general messages first and then nested classes by area, each reached as
    ''' cAppTxt.cErr.&lt;area&gt;.&lt;member&gt;. cErrNuevaActividad, despite its name, sits outside
    ''' this class.
    ''' </summary>
    Public Class cErr
        Public Const RevisarDebug As String = "¬Existen errores en la página. Por favor, revise el DEBUG."
        ''' <summary>
        ''' ErrGenerico and ErrGenericoSQL both ask the user to quote the code shown alongside the
        ''' message. ErrContactoSoporte holds only that closing request, for use after a caller's
        ''' own first sentence.
        ''' </summary>
        Public Const ErrGenerico As String = " ¬Se ha producido un error interno. Por favor contacte con soporte y facilite el código aquí indicado"
        Public Const ErrGenericoSQL As String = " ¬Se ha producido un error en el acceso a la información. Por favor contacte con soporte y facilite el código aquí indicado"
        Public Const ErrContactoSoporte As String = "¬Por favor contacte con soporte y facilite el código aquí indicado"
        Public Const ErrBuildCabecera As String = "¬Se ha producido un error al construir la cabecera"
        ''' <summary>
        ''' The ErrDis* run covers errors from the design tools: existing columns, source forms,
        ''' duplicated controls, creation mode, data type, required parameters, tables and duplicate
        ''' form names.
        ''' </summary>
        Public Const ErrDisColumnaCampoExiste As String = "¬La columna ya existe o ya hay un campo haciendo referencia a ella"
        Public Const ErrDisColumna As String = "¬No se pudo añadir la columna"
        Public Const ErrDisFormOrigen As String = "¬No se pudo cargar el formulario origen"
        Public Const ErrDisDuplicarCtrl As String = "¬No existe el campo a duplicar"
        Public Const ErrDisModoCrear As String = "¬Seleccione modo creación del campo válida"
        Public Const ErrDisTipoDato As String = "¬Seleccione tipo de campo"
        Public Const ErrDisObligatorio As String = "¬Faltan parámetros obligatorios"
        Public Const ErrDisNoExisteTabCol As String = "¬No existe la tabla o columna"
        Public Const ErrDisExisteForm As String = "¬Ya existe un formulario con ese nombre"
        Public Const ErrNombreNoValido As String = "¬Nombre no válido"
        ''' <summary>
        ''' One of several missing-parameter texts, next to ErrDisObligatorio,
        ''' cEjecutorDeAcciones.Err_FaltanParametros and cSubirFicheroABBDD.Error5_FaltanParametros.
        ''' Each is a separate literal with its own wording.
        ''' </summary>
        Public Const ErrFaltanParametros As String = "¬Nº de parámetros insuficiente"
        Public Const ErrAddelem As String = "No se pudo añadir el elemento"

        Public Const ErrLdapDirectorio As String = "¬Error al buscar en el directorio"
        ''' <summary>
        ''' Gives two possible causes, an invalid name or a repeated one, in a single message, so
        ''' the caller does not need to know which occurred.
        ''' </summary>
        Public Const ErrAddOpcion As String = "¬No se pudo añadir opción. Compruebe si el nombre es válido o si está repetido"
        Public Const ErrFaltanDatosUsuario As String = "¬Faltan datos de usuario"
        Public Const ErrCrearProceso As String = "¬Error al crear el proceso"
        Public Const ErrContratoNoValido As String = "¬Contrato no válido"
        ''' <summary>
        ''' Ends with a colon so the rejected date can be concatenated after it. The caller supplies
        ''' the space, for example adding " 31/02".
        ''' </summary>
        Public Const ErrConversionFecha As String = "¬La Fecha no puede convertirse a formato numerico:"
        Public Const ErrTipoAcceso As String = "¬No se ha especificado el tipo de acceso"
        Public Const ErrNoExiste As String = "¬No existe"
        Public Const ErrIndeterminado As String = "¬Se ha producido un error no determinado"
        Public Const ErrConexionBaseDatos As String = "¬Se ha producido un error al conectar con la base de datos"
        Public Const ErrAccesoElementoNoPermitido As String = "¬El recurso al que intenta acceder no se encuentra o está deshabilitado"
        ''' <summary>
        ''' A long session-timeout sentence. cErrAdCookie.LaSesionHaCaducado and the outer FinSesion
        ''' give shorter wordings for the same condition.
        ''' </summary>
        Public Const ErrSessiontimeOut As String = "¬Debido a un tiempo de inactividad la sesión ha caducado. Si quiere continuar deberá identificarse de nuevo"
        Public Const ErrGuardarProceso As String = "¬Error al guardar los datos del proceso."
        Public Const ErrorAlGuardarDatos As String = "¬Se ha producido un error al guardar los datos"
        Public Const ErrAvanzarDeFase As String = "¬Error al avanzar de fase."
        Public Const ErrNoSeHaPodidoRealizarLaOperacion As String = "¬No se ha podido realizar la operación"
        Public Const ErrAlBorrarRegistro As String = "¬Error al borrar el registro"
        Public Const ErrAlBorrarArchivo As String = "¬Error al borrar el archivo"
        ''' <summary>
        ''' Close in wording to ErrAccesoElementoNoPermitido above, but it mentions only not being
        ''' found, not being disabled.
        ''' </summary>
        Public Const ErrAccesoElementoNoExiste As String = "¬Error el recurso al que intenta acceder no se encuentra"
        Public Const ErrCossframedisabled As String = "¬Crossframe deshabilitado"
        Public Const ErrAlEliminarLaActividad As String = "¬Error al eliminar la actividad"

        ''' <summary>
        ''' These three texts begin with Error: after the ¬, like the ErrorAjax_ group, while most
        ''' cErr members state the problem directly.
        ''' </summary>
        Public Const LaFechaNoEsValida As String = "¬Error: La fecha no es válida"
        Public Const LaHoraNoEsValida As String = "¬Error: La hora no es válida"
        Public Const LaDuracionNoEsValida As String = "¬Error: La duración no es válida"
        Public Const ErrResultadoNoValido As String = "¬No es posible procesar el resutlado"

        ''' <summary>
        ''' The two selection errors also begin with Error:. They pair with the SeleccioneProyecto
        ''' and SeleccioneCliente prompts in the outer class.
        ''' </summary>
        Public Const EsNecesarioSeleccionarUnProyecto As String = "¬Error: Es necesario seleccionar un proyecto"
        Public Const EsNecesarioSeleccionarUnCliente As String = "¬Error: Es necesario seleccionar un cliente"
        ''' <summary>
        ''' Close to ErrGuardarProceso above, differing only in the trailing period. The two are
        ''' separate constants.
        ''' </summary>
        Public Const ErrorAlGuardarLosDatosDelProceso As String = "¬Error al guardar los datos del proceso"
        Public Const HaProducidoLaSiguienteExecpcion As String = "¬Ha producido la siguiente execpción"
        Public Const ElParticipanteNoSePuedeEliminar As String = "¬El participante no se puede eliminar"
        Public Const RegistroNoEncontrado As String = "¬No se ha encontrado el registro"
        Public Const ErrRepositorioNoValido As String = "¬Error. Repositorio no válido"

        ''' <summary>
        ''' Report errors: loading sections, generation failure, missing data and a missing report.
        ''' cErrReport further down covers missing parameters and report-server access.
        ''' </summary>
        Public Const ErrorCargaDeApartados As String = "¬Error en la carga de apartados"
        Public Const ErrorAlGenerarElInforme As String = "¬Error al generar el informe"
        Public Const FaltaInformacionDelInforme As String = "¬Faltan datos para generar el informe"
        Public Const ErrorInformeNoExiste As String = "¬Error: El informe no existe"
        Public Const ErrNoExisteAgenda As String = "¬Error: No existe la agenda"

        ''' <summary>
        ''' The Error_PRO_ prefix groups process-list errors: clients, missing process, tracking
        ''' mark and seen flag.
        ''' </summary>
        Public Const Error_PRO_AlCargarLaListaDeclientes As String = "¬Error al cargar la lista de clientes"
        Public Const Error_PRO_NoExisteElProceso As String = "¬No existe el proceso"
        Public Const Error_PRO_AlCambiarMarcaSeguimiento As String = "¬Error al actualizar la marca de seguimiento"
        Public Const Error_PRO_AlCambiarVisto As String = "¬Error al actualizar si ha sido visto"

        ''' <summary>
        ''' Error_NavegadorNoSoportado speaks of a component unsupported in the browser version,
        ''' unrelated to the activity-save message before it.
        ''' </summary>
        Public Const Error_GuardarActividadDatosAntesDeFinalizar As String = "¬Debe Guardar la actividad antes de finalizar"
        Public Const Error_NavegadorNoSoportado As String = "¬Componente no soportado en esta versión del navegador"

        ''' <summary>
        ''' Phase and path errors used around deletion: not found, cannot be deleted, has paths,
        ''' already used.
        ''' </summary>
        Public Const Error_FaseNoExiste As String = "¬La fase no existe"
        Public Const Error_CaminoNoExiste As String = "¬El camino no existe"
        Public Const Error_LaFaseNoPuedeBorrarse As String = "¬La fase no puede borrarse"
        Public Const Error_LaFaseTieneCaminos As String = "¬La fase tiene caminos asociados"
        Public Const Error_LaFaseEnUso As String = "¬La fase ya ha sido utilizada"
        Public Const Error_ElCaminoNoPuedeBorrarse As String = "¬El camino no puede borrarse"
        Public Const Error_ElCaminoEnUso As String = "¬El camino ya ha sido utilizado"
        ''' <summary>
        ''' Reports that source and destination forms are rendered differently. It sits with the
        ''' phase errors though it concerns copying forms.
        ''' </summary>
        Public Const Error_CopiarDesdeRender As String = "¬Los formularios origen y destino están renderizados de diferente forma"
        Public Const ErrorCrearCampoImagen As String = "¬Error al crear el campo imagen"

        ''' <summary>
        ''' Nested classes from here on are reached through cErr, for example
        ''' cAppTxt.cErr.cErrTipoDatos.ErrTipoNoFormulario.
        ''' </summary>
        Public Class cErrTipoDatos
            Public Const ErrTipoNoFormulario As String = "¬El tipo de dato no está asociado al formulario"
        End Class
        ''' <summary>
        ''' Errors for changing a property: a failed change or a property that does not exist.
        ''' </summary>
        Public Class cErrPropiedades
            Public Const ErrorAlModificar As String = "¬Error al modificar la propiedad"
            Public Const PropiedadNoExiste As String = "¬La propiedad no existe"
        End Class
        ''' <summary>
        ''' Single error for loading areas in the org chart. cErrSelEmp.ErrCargarAreas holds a
        ''' differently worded text for the same kind of failure.
        ''' </summary>
        Public Class cErrOrganigrama
            Public Const ErrorAlCargarLasAreas As String = "¬Error al cargar las áreas"
        End Class

        ''' <summary>
        ''' Errors for the activity list when nothing is selected for Excel export or printing.
        ''' </summary>
        Public Class cErrListaActividad
            Public Const NoHayelementosParaExportarAExcel As String = "¬No Hay elementos seleccionados para Exportar a Excel"
            Public Const NoHayelementosParaImprimir As String = "¬No Hay elementos seleccionados para imprimir"
        End Class
        ''' <summary>
        ''' Errors about report parameters, report-server credentials and the report-server path.
        ''' </summary>
        Public Class cErrReport
            Public Const FaltaInformacionDelReport As String = "¬En los parametros faltan o están incompletos los datos del report"
            Public Const FaltanCredenciales As String = "¬Faltan credenciales para acceder al servidor de informes"
            Public Const FaltaRutaDelServidorDeInformes As String = "¬Falta la ruta del servidor de informes"
        End Class
        ''' <summary>
        ''' Session cookie errors: no cookie, an expired session, an invalid session identifier.
        ''' </summary>
        Public Class cErrAdCookie
            Public Const ErrNoCookieSesion As String = "¬No se ha encontrado la cookie de sesión"
            Public Const LaSesionHaCaducado As String = "¬La sesión ha caducado"
            Public Const SesionNoValida As String = "¬El identificador de sesión no es válido"

        End Class
        ''' <summary>
        ''' Login and password errors, from missing credentials and inactive or blocked users to
        ''' password rules and PIN checks.
        ''' </summary>
        Public Class cErrLogin
            Public Const ErrorExcepcionGenerica As String = "¬Se ha producido un error al validar el usuario"
            Public Const ErrorExcepcionPc_Inicio As String = "¬Se ha producido un error en la validacion del usuario"
            Public Const ErrNoAccesoPlan As String = "¬El usuario no tiene acceso a la aplicación"
            Public Const ErrNoUsuarioLDAP As String = "¬No se ha podido autenticar al usuario"
            Public Const ErrNoUsuario As String = "¬No se ha podido identificar al usuario entrante"
            Public Const ErrNoPassword As String = "¬Debe de indicar una contraseña"
            Public Const ErrNoNewPassword As String = "¬Debe de indicar la nueva contraseña"
            Public Const ErrNoCoincideNewPassword As String = "¬La confirmación de la password no coincide"

            ''' <summary>
            ''' States that the user value must be numeric, separate from the general field check
            ''' cErrCampos.ErrDatoNumericoNoValido.
            ''' </summary>
            Public Const ErrSoloNumero As String = "¬El usuario debe ser un dato numérico"

            Public Const ErrNoUserOrPassword As String = "¬Indique usuario y contraseña"
            ''' <summary>
            ''' Asks for the database instance to connect to, so it belongs to logins where that
            ''' instance is chosen.
            ''' </summary>
            Public Const ErrLugarAccesoVariable As String = "¬Indique la instancia de base de datos con la que conectarse"
            Public Const ErrDatosUsuarioIncorrectos As String = "¬Los datos de configuración del usuario son incorrectos"
            Public Const ErrUsuarioInactivo As String = "¬Usuario inactivo"
            Public Const ElUsuarioDebeCambiarLaPassword As String = "¬El usuario debe de cambiar la password"
            ''' <summary>
            ''' This and ElUsuarioDebeCambiarLaPassword cover a forced password change and a
            ''' first-access password creation as distinct messages.
            ''' </summary>
            Public Const ElUsuarioDebeCrearUnaContrasenaEnsuPrimerAcceso As String = "¬El usuario debe crear una constraseña en su primer acceso"

            Public Const ErrRespuestaNoPermitida As String = "¬Respuesta no permitida"
            Public Const ErrUsuarioBloqueado As String = "¬Usuario ha sido bloqueado"
            ''' <summary>
            ''' The text names user or password together, so it does not reveal which of the two was
            ''' wrong.
            ''' </summary>
            Public Const ErrUsuarioNoExiste As String = "¬Usuario o password incorrecto"
            Public Const ErrPasswordExpirada As String = "¬La contraseña ha expirado"
            Public Const ContacteConAdministrador As String = "¬Contacte con un administrador de la aplicación"
            Public Const ProporcionarNuevaPassword As String = "¬Debe proporcionar una nueva contraseña"
            ''' <summary>
            ''' The three new-password texts end with a space, so a reason or rule appended after
            ''' them stays separated.
            ''' </summary>
            Public Const NuevaPasswordNoValida As String = "¬La nueva contraseña no es válida "
            Public Const NuevaPasswordDemasiadoCorta As String = "¬La nueva contraseña es demasiado corta "
            Public Const NuevaPasswordFaltacomplejidad As String = "¬La nueva contraseña no cumple con los requisitos de complejidad. Incluya Mayusculas, minúsculas, números o simbolos de puntuación "
            Public Const ErrPinNoValido As String = "¬El Pin no es válido"
            ''' <summary>
            ''' Combines the reason, disuse, with the instruction to request a new password in one
            ''' text.
            ''' </summary>
            Public Const PasswordDeshabilitadaPorDesuso As String = "¬Password deshabilitada por desuso. solicite una nueva password"
            Public Const ErrNoAccesoGenerico As String = "¬Error de autenticación. El usuario no tiene acceso a la aplicación"
            Public Const ErrorAlReestablecerPassword As String = "¬Se ha producido un error al reestablecer la password"
            Public Const ErrorAlReestablecerPassword_formatoemail As String = "¬El eMail no tiene un formato válido"
            ''' <summary>
            ''' Ends with "en " so the name of the place where design mode is disabled can be
            ''' appended: adding "X" gives ¬El modo diseño no está habilitado en X.
            ''' ErrorFaltaDatoSolicitado also ends with a space for the missing item.
            ''' </summary>
            Public Const ErrorModoDisenioNoHabilitado As String = "¬El modo diseño no está habilitado en "
            Public Const ErrorFaltaDatoSolicitado As String = "¬Falta el dato solicitado "
            Public Const ErrorCaracteresNoValidos As String = "¬Caracteres no válidos"
            Public Const ErrorDeFormato As String = "¬Error de formato"

            ''' <summary>
            ''' Unlike the rest, this value holds two sentences, each wrapped as [%¬…%], joined by a
            ''' period and a space outside the brackets. Rewording should keep each bracket pair
            ''' intact around its own sentence.
            ''' </summary>
            Public Const ErrorAutocompletadoDePasswordNoPermitido As String = "[%¬El auto-completado de contraseñas no esta permitido%]. [%¬Escriba manualmente su contraseña e inténtelo de nuevo%]"
        End Class

        ''' <summary>
        ''' Form errors: missing name, data or structure failures, save, calculations, XML
        ''' generation, new-record id, and an already open or mismatched form.
        ''' </summary>
        Public Class cErrFormularios
            Public Const ErrFaltaNombreDelformulario As String = "¬Error falta el nombre del formulario"
            Public Const ErrErrorAlCargarLosDatos As String = "¬Error al cargar los datos del formulario"
            Public Const ErrErrorAlCargarLaEstructura As String = "¬Error al cargar la estructura del formulario"
            Public Const ErrElFormularioNoExiste As String = "¬El formulario no existe"
            Public Const ErrErrorAlGuardarLosDatosDelFormulario As String = "¬Error al guardar los datos del formulario"
            Public Const ErrErrorAlEjecutarCalculosDelFormulario As String = "¬Error al ejecutar los calculos del formulario"
            Public Const ErrErrorAlGenerarXMLDelformulario As String = "¬Error al generar el XML del formulario"

            Public Const ErrErrorFaltaElIdDelNuevoRegistro As String = "¬Falta el Id del nuevo registro"
            ''' <summary>
            ''' The two open-form errors separate opening a form that is already open from modifying
            ''' a form other than the one open.
            ''' </summary>
            Public Const ErrErrorElFormularioYAEstaAbierto As String = "¬El formulario que se intenta abrir ya está abierto"
            Public Const ErrErrorFormularioAbiertoDiferente As String = "¬El formulario a modificar no coincide con el abierto"


        End Class

        ''' <summary>
        ''' Field validation texts. Many begin in lowercase with no subject, so they read after the
        ''' field name or value that a caller places before them.
        ''' </summary>
        Public Class cErrCampos
            Public Const ErrCaracteresNoPermitidos As String = "¬caracteres no permitidos"

            ''' <summary>
            ''' Lowercase fragment: with a value and a space in front, for example "abc ", it reads
            ''' as that value not being valid numeric data.
            ''' </summary>
            Public Const ErrDatoNumericoNoValido As String = "¬no es un dato numérico válido"
            Public Const ErrDatoNumericoDemasiadoGrande As String = "¬valor numérico demasiado grande"
            ''' <summary>
            ''' Ends with a space for the limit: adding "100" gives ¬valor numérico demasiado
            ''' grande, máximo 100. ErrDatoNumericoDemasiadoPequenio_Minimo works the same way for
            ''' the lower bound.
            ''' </summary>
            Public Const ErrDatoNumericoDemasiadoGrande_Maximo As String = "¬valor numérico demasiado grande, máximo "
            Public Const ErrDatoNumericoDemasiadoPequenio As String = "¬valor numérico demasiado pequeño"
            Public Const ErrDatoNumericoDemasiadoPequenio_Minimo As String = "¬valor numérico demasiado pequeño, mínimo "
            Public Const NoEsNumeroDeCuentaValido As String = "¬No es un numero de cuenta válido"
            Public Const ErrNoEsUnaFechaValida As String = "¬No es una fecha válida"
            Public Const ErrNoEsUnaHoraValida As String = "¬No es una hora válida"
            Public Const ErrNoEsUnaDireccionDeCorreoValida As String = "¬No es una dirección de correo válida"
            ''' <summary>
            ''' The maximum of 10 characters is written into the text. If the length limit changes,
            ''' this message has to be edited by hand to match.
            ''' </summary>
            Public Const ErrCCCCortoDeMasiadoLArgo As String = "¬Es demasiado largo (Máximo 10 caracteres)"
            ''' <summary>
            ''' Speaks of a file empty in the database. cCampos.ErrFaltaElArchivo, with the same
            ''' member name, speaks of an empty or zero-size upload.
            ''' </summary>
            Public Const ErrFaltaElArchivo As String = "¬El archivo está vacío en base de datos"
            Public Const ErrAlCargarElArchivo As String = "¬Error al cargar el archivo"
            Public Const ErrAlDescargarElArchivo As String = "¬Error al descargar el archivo"
            Public Const ErrNoSeHaPodidoAñadirElValor As String = "¬No se  ha podido añadir el valor"
            Public Const ErrValorNoExiste As String = "¬El valor indicado no existe"
            Public Const ErrCampoNoFormulario As String = "¬El campo no pertenece al formulario"
            Public Const ErrCampoFormularioNoValido As String = "¬Campo formulario no válido"

        End Class

        ''' <summary>
        ''' Kanban errors. ErrCampoFormularioNoValido has the same name and text as its counterpart
        ''' in cErrCampos; the two are separate constants.
        ''' </summary>
        Public Class cErrKanban
            Public Const ErrCampoFormularioNoValido As String = "¬Campo formulario no válido"
            ''' <summary>
            ''' The only Kanban text that is a notice rather than an error. It warns that changes in
            ''' read-only mode are not saved.
            ''' </summary>
            Public Const SoloLectura As String = "¬El Kanban se encuentra en SOLO LECTURA. Los cambios no serán guardados."
            Public Const GrupoNoValido As String = "¬Campo agrupación no válido"
            Public Const Noborrar As String = "¬No fue posible eliminar la tarjeta"
        End Class
        ''' <summary>
        ''' Errors for design elements that do not exist or belong to another form.
        ''' </summary>
        Public Class cErrElementoDiseno
            Public Const ErrNoExiste As String = "¬El elemento de diseño indicado no existe"
            Public Const ErrEDNoFormulario As String = "¬El elemento de diseño no pertenece al formulario"
        End Class
        ''' <summary>
        ''' Membership errors for tabs and blocks that are not part of the form.
        ''' </summary>
        Public Class cErrBloqueTab
            Public Const ErrTabNoFormulario As String = "¬El tab no pertenece al formulario"
            Public Const ErrBloqueNoFormulario As String = "¬El bloque no pertenece al formulario"
        End Class

        ''' <summary>
        ''' File-selector field errors: an empty file name or a file over the field's size limit.
        ''' </summary>
        Public Class cErrCampoSelectorArchivos
            Public Const ErrFaltaNombreFichero As String = "¬El nombre del fichero no puede estar vacío"
            Public Const ErrElArchivoExcedeTamanioPermitido = "¬El archivo excede el tamaño máximo permitido para este campo"
        End Class

        ''' <summary>
        ''' Combo-field errors separating a general failure to add a value from a value that already
        ''' exists.
        ''' </summary>
        Public Class cErrCampoCombo
            Public Const ErrNoSeHaPodidoAniadirElValor As String = "¬Error. No se  ha podido añadir el valor al Combo"
            Public Const ErrNoSeHaPodidoAniadirElValorPorqueYaExiste As String = "¬Error. Este valor ya existe"
        End Class
        ''' <summary>
        ''' File-management errors: type not allowed, empty file, size exceeded, no upload field
        ''' defined, uploads forbidden, and files not loaded.
        ''' </summary>
        Public Class cErrFileManagement
            Public Const ErrTipoDeFicheroNoPermitido As String = "¬El tipo de fichero no está permitido"
            ''' <summary>
            ''' A lowercase fragment with no trailing space. A caller listing the accepted types
            ''' adds its own separator, so adding " pdf" gives ¬este campo solo admite pdf.
            ''' </summary>
            Public Const ErrEsteCampoSoloAdmite As String = "¬este campo solo admite"

            Public Const FicheroVacio As String = "¬El fichero está vacío"
            ''' <summary>
            ''' Close in meaning to cErrCampoSelectorArchivos.ErrElArchivoExcedeTamanioPermitido,
            ''' but worded without reference to a field.
            ''' </summary>
            Public Const ErrTamanioNovalido As String = "¬El tamaño del fichero excede el permitido"
            Public Const CampoFicheroNoDefinido As String = "¬No se ha definido campo para subir el fichero"
            Public Const ProhibidoSubir As String = "¬El campo no permite subir ficheros"
            Public Const FicherosNoCargados As String = "¬No se pudieron cargar los ficheros"

        End Class

        ''' <summary>
        ''' Employee-selector errors: missing group, role, employee or area; Favoritos not
        ''' deletable; group deletion; and loading groups, areas or roles.
        ''' </summary>
        Public Class cErrSelEmp
            Public Const ErrFaltaGrupo As String = "¬No se ha indicado el Grupo"
            Public Const ErrFaltaRol As String = "¬No se ha indicado el Rol"
            Public Const ErrFavoritosNoPuedeBorrarse As String = "¬Favoritos no puede borrarse"
            Public Const ErrBorrarGrupo As String = "¬No se ha podido borrar el grupo"
            Public Const ErrFaltaEmpleado As String = "¬Debe seleccionar un empleado"
            Public Const ErrFaltaArea As String = "¬No se ha indicado el Area"
            Public Const ErrCargarGrupo As String = "¬Error al Cargar los datos del grupo"
            Public Const ErrCargarAreas As String = "¬Error al Cargar las Áreas"
            Public Const ErrCargarrol As String = "¬Error al Cargar los datos del rol"
            Public Const ErrValorNoEncontrado As String = "¬Valor no encontrado"

        End Class
        Public Class cCalendario

        End Class
        ''' <summary>
        ''' Errors for generating Excel from a template: missing template or form data, missing
        ''' field, form load, file generation and data retrieval.
        ''' </summary>
        Public Class cErrExcelTemplate
            Public Const ErrFaltanDatos As String = "¬Faltan datos de la plantilla excel o del formulario"
            Public Const ErrFaltaCampoFormulario As String = "¬No se encuentra el campo formulario"
            Public Const ErrFormulario As String = "¬Se ha producido un Error al cargar el formulario"
            Public Const ErrGenerarExcel As String = "¬Se ha producido un Error al generar el fichero excel"
            Public Const ErrErrorAlObtenerLosDatos As String = "¬Se ha producido un Error obtener los datos"
        End Class

        ''' <summary>
        ''' PDF errors: a missing URL parameter or an unreadable file.
        ''' </summary>
        Public Class cErrPdf
            ''' <summary>
            ''' Ends with ": " so the missing parameter's name can be appended: adding "id" gives
            ''' ¬…Nombre del parámetro: id.
            ''' </summary>
            Public Const ParametroVacio As String = "¬Falta al menos uno de los parámetros requeridos en la URL. Nombre del parámetro: "
            Public Const FicheroIlegibleVacio As String = "¬No se puede leer el fichero porque no tiene contenido binario."
            Public Const FicheroIlegibleDesconocido As String = "¬No se puede leer el fichero (motivo no especificado)."
        End Class

        ''' <summary>
        ''' Web-service errors. The first four carry a WS tag in parentheses inside the text and the
        ''' last two do not, so searching the text for that tag finds only four.
        ''' </summary>
        Public Class cWSError
            Public Const ErrCargandoDatosDeUsuario As String = "¬(WS) Error al cargar los datos de usuario"
            Public Const ErrNoEsUnProceso As String = "¬(WS) No es un proceso"
            Public Const ErrSincontrolDelProceso As String = "¬(Ws) El usuario no tiene el control del proceso"
            Public Const ErrNoSeHaPodidoDeterminarLaFaseActualDelProceso As String = "¬(Ws)No se ha podido determinar la fase actual del proceso"
            Public Const ErrProcesoFinalizado As String = "¬proceso finalizado"
            Public Const ErrPatrametrosNoValidos As String = "¬Parámetros no válidos"

        End Class

        ''' <summary>
        ''' XML-schema errors: not enabled, not found, unsupported type, database not updated for
        ''' responsive, and database inconsistent with the schema.
        ''' </summary>
        Public Class cErrModeloXML
            Public Const ErrExquemaXMLNoHabilitado As String = "¬Este Proyecto no utiliza el esquema XML"
            Public Const ErrExquemaXMLNoExiste As String = "¬No se encuentra o no existe el esquema XML"
            Public Const ErrExquemaXMLVersiondeModeloNoSoportada As String = "¬Tipo de esquema XML no soportado"
            Public Const ErrExquemaXMLLaBaseDeDatosNoEstaActualizada As String = "¬La base de datos no está actualizada para usar el modelo responsive"
            Public Const ErrExquemaXMLLaBaseDeDatosNoContieneElementosResponsive As String = "¬La base de datos no parece coherente con el esquema XML especificado."

        End Class
        ''' <summary>
        ''' Rule-version errors: every rule needs at least one version; a version in force or in use
        ''' is protected; activation requires a valid start date not before today.
        ''' </summary>
        Public Class cErrReglas
            Public Const ReglaTieneQuExistirUnaVersion As String = "¬Las reglas deben tener al menos una versión"
            Public Const ReglaVersionActiva As String = "¬La versión está en vigor"
            Public Const ReglaEnUso As String = "¬La versión está en uso"
            Public Const VersionAnteriorFechaActual As String = "¬La version no se puede activar conuna fecha de inicio anterior a la fecha actual"
            Public Const VersionRequiereUnaFechaValida As String = "¬Para activar la versión se requiere una fecha de  inicio válida"
            Public Const VersionNoValida As String = "¬La versión seleccioncada no es válida"
        End Class

    End Class

    ''' <summary>
    ''' Declared directly under cAppTxt rather than inside cErr, so its path is
    ''' cAppTxt.cErrNuevaActividad. Its texts cover a missing date, time, activity type or process
    ''' type, a date before the activity's own date, and a failed creation.
    ''' </summary>
    Public Class cErrNuevaActividad
        Public Const ErrFaltaFechaProximaActividad As String = "¬Falta la fecha de la próxima actividad"
        Public Const ErrFechaIncorrecta As String = "¬La fecha es incorrecta. Tiene que ser posterior a la fecha de la actividad"
        Public Const ErrFaltaHoraProximaActividad As String = "¬Falta la Hora de la actividad"
        Public Const ErrFaltaTipoProximaActividad As String = "¬Falta el tipo de actividad"
        Public Const ErrFaltaTipoProximoProceso As String = "¬Falta el tipo de proceso"
        Public Const ErrNoSeHaPodidoCrearLaActividad As String = "¬No se ha podido crear la actividad"
    End Class

    ''' <summary>
    ''' Two labels for user management: incorporating a user and the management screen title.
    ''' </summary>
    Public Class cGestionDeUsuarios
        Public Const IncorporarUsuario As String = "¬Incorporar Usuario"
        Public Const GestionDeUsuarios As String = "¬Gestión de usuarios"
    End Class


    ''' <summary>
    ''' Header texts. Each label starts with cab. after the ¬, which keeps it distinct from general
    ''' labels such as Buscar. The eleven cabtooltip* members pair one-to-one with the eleven labels
    ''' and omit the prefix.
    ''' </summary>
    Public Class cabecera

        Public Const cabBuscar As String = "¬cab.Buscar"
        ''' <summary>
        ''' The label reads cab.CIdioma, not the cab.Idioma that its tooltip cabtooltipIdioma pairs
        ''' with. Callers show the text as written.
        ''' </summary>
        Public Const cabIdioma As String = "¬cab.CIdioma"
        Public Const cabMenufacil As String = "¬cab.Menú Fácil"
        Public Const cabDesconectar As String = "¬cab.Desconectar"
        Public Const cabAyuda As String = "¬cab.Ayuda"
        ''' <summary>
        ''' Ends with a space after XML, unlike the other header labels.
        ''' </summary>
        Public Const cabActualizarEsquemaXML As String = "¬cab.Esquema XML "
        Public Const cabDebug As String = "¬cab.Debug"
        Public Const cabMenu As String = "¬cab.Menú"
        Public Const cabDevTools As String = "¬cab.Utilidades"
        Public Const cabPendiente As String = "¬cab.Pendientes"
        Public Const cabAvisos As String = "¬cab.Avisos"


        Public Const cabtooltipBuscar As String = "¬Buscar"
        Public Const cabtooltipIdioma As String = "¬Idioma"
        Public Const cabtooltipMenufacil As String = "¬Menú Fácil"
        Public Const cabtooltipDesconectar As String = "¬Desconectar"
        Public Const cabtooltipAyuda As String = "¬Ayuda"
        ''' <summary>
        ''' Written cabtooltipdebug in lowercase. VB ignores case in identifiers, so cabtooltipDebug
        ''' refers to this same member.
        ''' </summary>
        Public Const cabtooltipdebug As String = "¬Abrir debug"
        Public Const cabtooltipDevTools As String = "¬Abrir menú de utilidades"
        Public Const cabtooltipActualizarEsquemaXML As String = "¬Actualizar esquema XML"
        Public Const cabtooltipMenu As String = "¬Menú"
        Public Const cabtooltipPendiente As String = "¬Pendientes"
        Public Const cabtooltipAvisos As String = "¬Avisos"


        ''' <summary>
        ''' Header texts for the development repository login and the launchers menu, which the
        ''' tooltip pairing above does not cover.
        ''' </summary>
        Public Const cabLoginDesarrollo As String = "¬Habilitar repositorio de desarrollo"
        Public Const cabLanzadores As String = "¬Aplicaciones"

        ''' <summary>
        ''' The identifier contains an accented ó, which VB accepts, so referencing code must use
        ''' that same letter. The four texts separate user from developer login and logout.
        ''' </summary>
        Public Const InicioSesiónUsuario As String = "¬Login de usuario"
        Public Const InicioSesiónDesarrollador As String = "¬Login de desarrollador"
        Public Const DesconectarDesarrollador As String = "¬Desconectar desarrollo"
        Public Const DesconectarUsuario As String = "¬Desconectar usuario"

    End Class

    ''' <summary>
    ''' Two texts, Valor and Campo, naming the kinds of operand a rule condition compares against.
    ''' It is kept apart from the Regla_ labels in the outer class.
    ''' </summary>
    Public Class cReglaCondicionesTipoOperador
        Public Const Valor As String = "¬Valor"
        Public Const Campo As String = "¬Campo"
    End Class

End Class
