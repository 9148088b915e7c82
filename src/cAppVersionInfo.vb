''' <summary>
''' Holds the version labels and the release notes.
''' </summary>
Public Class cAppVersionInfo

    ''' <summary>
    ''' JSVersion holds the same digits without the dots, and the first row of Comentarios uses this
    ''' same key.
    ''' </summary>
    Public Const FechaCreacionVersion As String = "2018.11.28"
    ''' <summary>
    ''' Holds the date in fixed-width yyyyMMdd digits, so a plain ordinal string comparison orders
    ''' versions by date. For example, "20181121" sorts before "20181128", and "20180205" sorts
    ''' before "20181128". Dropping a leading zero would break that order: "2018911" would sort
    ''' after "20181128". Because it is a Const, the compiler copies the literal into every assembly
    ''' that reads it, so changing it means rebuilding those callers too. Nothing in the class
    ''' checks that it still matches FechaCreacionVersion or the first Comentarios key, so all three
    ''' have to be edited together by hand.
    ''' </summary>
    Public Const JSVersion As String = "20181128"
    ''' <summary>
    ''' Text form of cUpd.ULTIMAVERSION, so it follows that constant with no separate edit.
    ''' </summary>
    Public Shared ReadOnly Property MDVersion As String
        Get
            ' Being a Shared property rather than a Const, this is read from cUpd.ULTIMAVERSION at
            ' each access, so callers get this assembly's current value and not a literal fixed
            ' when they were compiled. The text format comes entirely from the ToString of that
            ' member's type. No dots are removed and no date shape is imposed here, so MDVersion
            ' need not look like FechaCreacionVersion or JSVersion.
            Return cUpd.ULTIMAVERSION.ToString()
        End Get
    End Property
    ''' <summary>
    ''' Free-text release label with no link to the date constants, to MDVersion or to the
    ''' Comentarios rows. Moving to a new date does not change this name, and changing this name
    ''' does not change them. As a Const, its literal is compiled into every assembly that uses it,
    ''' so those assemblies must be rebuilt to show a new label.
    ''' </summary>
    Public Const NombreVersion As String = "Plan 3.2"
    ''' <summary>
    ''' Rows of {key, note}, newest first. Read them with Comentarios(i, 0) and Comentarios(i, 1),
    ''' and use GetLength(0) for the row count. ReadOnly fixes only the array reference, so elements
    ''' can still be assigned. Keys are not unique, since two rows share one, so notes cannot be
    ''' looked up by key.
    ''' </summary>
    Public Shared ReadOnly Comentarios(,) As String = {
        {"2018.11.28", "Migracion a bootstrap 4"},
        {"2018.11.21", "Nueva propiedad avanzada para E.D. Tipo texto: Subtitulo; añadida compatibilidad con cálculos. Introducción a BS4. Corrección general de errores."},
        {"2018.11.15", "Nueva Propiedad JS para campos y formularios: haschange - gethaschange. Mejoras de seguridad. Modificación llamadas Ajax y códigos de error en llamadas. Correccion errores de diseño y funcionalidad."},
        {"2018.11.07", "Integración con API Rest Fase-1."},
        {"2018.11.06", "Control de errores en modo de desarrollo y modo usuario."},
        {"2018.10.25", "Repositorio Ayuda: Documentos de ayuda Plan WEB; Repositorio pantalla de inicio por puesto: Añadidos botones que te abren el formulario en modo diseño; Repositorio diseño formularios comunes"},
        {"2018.10.24", "Carga funciones adicionales bootstrap.Corrección visualización acordeon con campo formulario alto automático. Corrección carga condicional. Corrección errores menores"},
        {"2018.10.17", "Cambio ratio responsive lg => md(1)-sm(2)-xs(4). Correción errores menores. Mejoras de Diseñador: Visualizar XML; refresco de diseño según propiedades; crear formulario si no existe al abrirlo. P2P: Configuración página inicio según puesto; buscador de scripts."},
        {"2018.09.26", "Mejora en la visualización de combos DropDownToogle dentro de los grids. Diseñador: Copiar Formulario con PA y Calculos de campos y del formulario."},
        {"2018.09.19", "Diseñador WEB: Copiar formulario 'desde' (BETA). Correción errores menores."},
        {"2018.09.12", "Correción errores varios."},
        {"2018.09.05", "Mejoras de seguridad en pantalla Login. Correción errores varios."},
        {"2018.08.28", "Mejoras de seguridad en el web.config y en las pantallas de login"},
        {"2018.08.16", "Botones personalizados del proceso: Ejecución asincrona opcional y Validadador"},
        {"2018.08.11", "Modificación interfaz diseñador: Diagrama de procesos."},
        {"2018.08.01", "Modificación interfaz diseñador: Propiedades en panel lateral; menu simplificado en iconos; diseñador en nueva ventana."},
        {"2018.07.24", "Propiedades Login: Caducidad password, fortaleza password, validez password. "},
        {"2018.07.23", "Acción al editar Asíncrona en campos formulario. CAPTCHA para login."},
        {"2018.07.16", "Motor de reglas:Versionado de reglas"},
        {"2018.07.04", "Cálculos en bloques"},
        {"2018.06.28", "Vista de timezones en cabecera de agenda"},
        {"2018.06.20", "Autenticacion de contingencia. Delegar proceso asíncrono"},
        {"2018.06.05", "Kanban: Evento formulario validación; css asignado al card container."},
        {"2018.05.29", "Propiedad para hacer los campos-formulario agrupados Expandibles"},
        {"2018.05.23", "Kanban: Eventos validar mover/En vez de mover/Despues de Mover. Carga de CSS mediante CATALOGPRO"},
        {"2018.05.09", "Nuevo tipo de dato: Gráfico Mind-map"},
        {"2018.05.08", "Kanban Beta. Correciones: DRAG & DROP multiples ficheros ejecuta POST-INSERT"},
        {"2018.04.26", "Correcciones: Insertar con open form si ID formulario vacio. Correcciones en diversas propiedades."},
        {"2018.04.16", "Tokens de autenticación con Google"},
        {"2018.04.10", "Añadida configuración para ejecutar etiquetas de forma Asíncrona donde sea posible. Corregida vista buscador cálculos. Nueva opcion cofiguracion: Titulo formulario modal de Campo Formulario"},
        {"2018.04.03", "Actualización de la cabecera de actividad"},
        {"2018.03.28", "Nueva visualización del selector de horas en modo dropdown-list"},
        {"2018.03.26", "Documento en actividad/proceso en modo asincrono + compatibilidad DRAG & DROP"},
        {"2018.03.23", "Nueva propiedad avanzada para selectores: Selector Multiple"},
        {"2018.03.20", "Participantes en actividad en modo asincrono"},
        {"2018.03.15", "Propiedades y Propiedades avanzadas para bloques en responsive"},
        {"2018.03.08", "Responder en actividad en modo asincrono con HTML"},
        {"2018.03.02", "Propiedad Avanzada SelectorArchivos: Habilitar DRAG & DROP. Correcciones varias del diseñador."},
        {"2018.02.28", "Diseñador web compatible con Bases de datos Oracle"},
        {"2018.02.05", "Migracion al Framework 4.0"},
        {"2018.01.25", "Mejoras diseñador web"},
        {"2017.12.18", "Mejoras en log de aplicación y Configurar un timer para el borrado el GC de .NET"},
        {"2017.12.15", "OpenForm e importar a report con Jasper reports. Mantiene vistos y Fecha de actualizacion en las agendas con autoguardado"},
        {"2017.11.27", "Control de transacciones CONFIG_ISOLATION_LEVEL_NOLOCK"},
        {"2017.11.24", "JasperReports Browser en iframe"},
        {"2017.11.14", "OpenForm en Tab"},
        {"2017.11.12", "Diseñador WEB (BETA)"},
        {"2017.11.03", "Visor Jasper Reports & WServices (BETA)"},
        {"2017.09.25", "Cálculos asíncronos para elementos de diseño"},
        {"2017.08.25", "Nuevas opciones en el manejo de transacciones durante el avance del proceso. Optimización de los checks de selección"},
        {"2017.08.17", "Restauración del selector de clientes"},
        {"2017.08.11", "Ajax asíncrono en checks de selección"},
        {"2017.07.27", "Adaptación Multi Base-Datos"},
        {"2017.07.21", "Correción OpenAttribute. Corrección combos predictivos. CSS MenuFacil. Deshabilitar cálculo buttons en formularios SL"},
        {"2017.07.08", "Generación Responsive para diseño desde la web"},
        {"2017.04.11", "Combos predictivos"},
        {"2017.04.07", "Campo texto predictivo"},
        {"2017.04.05", "Tabular con Enter"},
        {"2017.04.03", "Descargar Excel nativo.Primer vistazo"},
        {"2017.03.29", "Seguridad NoFrame"},
        {"2017.03.16", "Catálogos en árbol"},
        {"2017.02.03", "Adjuntar imágenes al Editor de HTML. Optimización de la carga de secciones de procesos. cssClass en calculos"},
        {"2017.01.03", "Formularios modales al avanzar fases con formularios de respuesta distinto del formulario de fase. Conexiones a Bases de datos adicionales"},
        {"2016.12.01", "Selector de empleados con autocomplete y exportacion excel con excel nativo"},
        {"2016.10.25", "Cambios en la cabecera opcional de las Actividades"},
        {"2016.10.14", "Licenciamiento Version.2"},
        {"2016.10.10", "Repositorios con lanzadores"},
        {"2016.09.26", "Ampliación de las opciones de licenciamiento. Licencia por fecha y multi-proyecto"},
        {"2016.08.23", "Optimización de la ejecución de plan-script reutilizando los ensamblados"},
        {"2016.07.07", "Fija las cabeceras de las tablas con scroll"},
        {"2016.06.21", "Editor de HTML con soporte para correos con ficheros adjuntos"},
        {"2016.04.01", "Propiedes avanzadas minwidth_px y maxwidth_px para el formulario"},
        {"2016.04.01", "API Javascript V1.1 y menú lateral en procesos"},
        {"2016.03.22", "Autenticador para Calretia y para VELTRA"},
        {"2016.02.12", "Lanzadores y botones para la cabecera"},
        {"2016.01.27", "Conversión de esquema XML de proporciones absolutas a responsive (XML versión 3)"},
        {"2016.01.15", "Versión para corregir incidencia en traducción en VELBENO"}
        }

End Class
