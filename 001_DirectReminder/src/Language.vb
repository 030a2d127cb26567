''' <summary>
''' Holds a table of user-visible strings (phone prompts, setup and error messages, panel, menu and
''' toolbar captions, list headers, day and month names) in one nested dLanguage object, and swaps
''' that object when the language changes. dLanguage's field initializers are the English texts, so
''' selLanguage either creates a plain dLanguage for English or calls changeToSpanish, which starts
''' from that English object and overwrites its fields with Spanish. The chosen object is kept in
''' curLanguage, which callers read for text and which selectMonth uses to name a month. selLanguage
''' has to run before selectMonth or any read of curLanguage, because the field starts as Nothing.
''' The nested enums give Spanish member names for option lists such as tries, intervals and backup
''' frequency.
''' </summary>
Public Class language
    ''' <summary>
    ''' Stays Nothing until selLanguage assigns it. Each call replaces the whole object, so a
    ''' reference taken before the call still points at the old language's texts.
    ''' </summary>
    Public curLanguage As dLanguage = Nothing
    ''' <summary>
    ''' The choices selLanguage accepts. Values follow position, so English is 0 and Español is 1,
    ''' and inserting a member ahead of Español would shift its value.
    ''' </summary>
    Enum Language

        English
        Español
    End Enum

    ''' <summary>
    ''' The parameter has the same name as the field, so the assignments use Me to reach the field.
    ''' The Catch is empty, so any exception is swallowed. Because curLanguage is assigned only
    ''' after the new table is fully built, a failure leaves it as it was before the call. After a
    ''' failed first call it is still Nothing.
    ''' </summary>
    Public Sub selLanguage(ByVal curLanguage As Language)
        Try

            ' A value that matches neither Case falls through without assigning, so curLanguage
            ' keeps its previous table.
            Select Case curLanguage
                Case Language.English
                    ' English needs no setup. The field initializers of dLanguage already hold the
                    ' English texts, so a fresh instance is the English table.
                    Me.curLanguage = New dLanguage
                Case Language.Español
                    ' The Spanish table is an English instance with its fields overwritten. Any
                    ' field that changeToSpanish does not set therefore shows in English while
                    ' Spanish is selected.
                    Me.curLanguage = changeToSpanish()
            End Select
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Builds the Spanish table by creating a default dLanguage, which is full of English text, and
    ''' then assigning Spanish text field by field inside one With block. Every assignment is a
    ''' literal except two: statusText appends Application.ProductName at the moment this runs, and
    ''' voiceUnavailable copies selVoiceFailed. If anything in the block throws, the partly filled
    ''' object is dropped and a fresh English one is returned. The caller therefore never gets a
    ''' half-translated table from a failure.
    ''' </summary>
    Private Function changeToSpanish() As dLanguage
        Dim returnObj As New dLanguage
        Try
            ' The groups below follow largely the same order and headings as the declarations in
            ' dLanguage, which helps when comparing the two lists. A field added to dLanguage but
            ' not assigned here keeps its English default under Spanish.
            With returnObj


                'phone prompt variables
                .goodByePrompt = "El mensaje ha sido confirmado.  Adios."
                .greetingPrompt = "Hola, tienes un mensaje"
                .missKeyPrompt = "Su entrada no se puede reconocer."
                ' The text ends with a comma and a space so that the spoken time can be appended
                ' right after it.
                .anounceTimePrompt = "Su atención por favor: son las, "
                ' acknowledgeMsg and retryMsg describe keys 0 to 4 in words. The digits and their
                ' meanings match the English defaults (1 confirm or listen, 2 to 4 the other
                ' options, 0 repeat), so both languages announce the same choices. Any change to a
                ' digit has to be made in both tables.
                .acknowledgeMsg = "Favor de, presionar 1 para confirmar mensaje, 2 para mantener de acuerdo con sus opciones, 3 para reconfigurar, o 4 para repetir mensage.  Presione 0 para repetir esta opción."
                .retryMsg = "Favor de, presionar 1 escuhar el mensaje, 2 para remarcar en: 10 minutos, 3 para remarcar en: 15 minutos or 4 para remarcar en: 30 minutos.  Presione 0 para repetir esta opción."
                .forTodayMsg = "Su atención por favor, tienes un mensaje para hoy: "
                .rescheduleMsg = "Su mensaje ha sido reprogramado satisfactoriamente.  Adios."
                ' Keys 1 to 5 mean that many hours, 6 means 24 hours, 7 a week, 8 a month and 9 a
                ' year, the same as the English text. For example, key 3 is announced as three
                ' hours.
                .reschedulingMsg = "Presione 1, hasta el 5, para remarcar en el número de horas marcadas.  presione 6, para recordarte en 24 horas, 7 para recordarte en una semana, 8 para recordarte de nuevo en 1 mes o 9 para recordarte de nuevo en 1 año.  Presione 0 para repetir esta opción."
                ' nextReminder1 and nextReminder2 are the two halves of one sentence, with the
                ' spaces at the joins built in. Joined around a number such as 3, the second half
                ' yields "...en 3 horas más."
                .nextReminder1 = "OK.  Direct Reminder te recordara en "
                .nextReminder2 = " horas más."
                ' tomorrow and the three OneMore texts begin with a space so they can follow
                ' another word directly. OneMoreYear, OneMoreMonth and OneMoreWeek differ in case
                ' from the declared names, but Visual Basic names are case-insensitive, so they
                ' set oneMoreYear, oneMoreMonth and oneMoreWeek.
                .tomorrow = " mañana cerca de las "
                .OneMoreYear = " un año más."
                .OneMoreMonth = " un mes más."
                .OneMoreWeek = " una semana más."

                'Setup Variables
                .speechEngineNumber = "C0A"
                ' authentication and needsRestart begin with a space so a name can be placed in
                ' front of them. removeReinstall instead ends with a space so the name goes after
                ' it.
                .authentication = " ha verificado las claves de autenticidad y activación satisfactoriamente.  Dele a Aceptar para cerrar.  Dele a cancelar para terminar el programa."
                .authenticationFailed = "la combinación de las claves de Autenticidad/Activación entrada no es válida.  Favor de tratar nuevamente."
                .trialExpired = "Su período de prueba ha expirado.  Favor de visitar www.lorsalin.com para comprar y adquirir una licencia para el programa."
                .needsRestart = " necesita reiniciar.  Cuando se cierre ejecútelo de nuevo."
                .removeReinstall = "Favor de remover y reinstalar "
                .dataFileFailed = "El archivo no ha sido recargado.  Favor recargarlo desde Programa-Recargar DB"
                .restoreDataFile = "No se pudo restarar el archivo.  Favor de remover y reinstalar Direct Reminder para reparar el archivo de datos."
                .reinstallDataFile = "Favor de remover y reinstalar Direct Reminder para reparar el archivo de datos."
                .backupSucceeded = "El proceso de archivación ha terminado satisfactoriamente."
                .backupFailed = "EL proceso de archivación ha fallado.  Favor tratar más luego."
                .restoreSuceeded = "El proceso de restauración ha terminado satisfactoriamente."
                .restoreFailed = "EL proceso de restauración ha fallado.  Favor tratar más luego."
                .compactSucess = "El proceso de aliniación de datos ha terminado satisfactoriamente."
                .compactFailed = "EL proceso de aliniación de datos ha fallado.  Favor tratar más luego."
                .chkEngine = "Asegúrece de seleccionar un módulo de pronunciación que valla con el idioma seleccionado."
                .activationCode = "Código de Activación"
                .AuthenticationCode = "Código de Autenticidad"
                .activationKey = "Clave de Activación"
                .authenticationKey = "Clave de Autenticidad"
                ' Inside a Visual Basic string literal, a doubled quote produces one quote
                ' character, so ""Activar"" displays as "Activar" in quotes.
                .infoBox = "Para activarlo, una vez lo compre, entre las claves de Activación y Autenticidad y luego presione el botón ""Activar"" para activar Direct Reminder.  Si desea seguir usando el programa en su período de prueba presione ""Tratar."
                .addressBox = "Para ordenar Direct Reminder visite:"
                .buyProduct = "Favor de entrar la clave de activación y autenticidad una vez compre el producto.  Gracias."
                ' In Windows Forms captions, an ampersand makes the following letter the keyboard
                ' access key. &Activar is reached with Alt+A and Archi&var with Alt+V. The English
                ' and Spanish captions pick their letters independently.
                .activateBnt = "&Activar"
                .trialBnt = "&Tratar"
                .processLenght = "Esta acción puede tomar algunos minutos.  ¿Le gustaría proseguir?"
                .editionMismatch = "La edición no compagina.  La edción corriente es "
                .support = "Para atención al cliente:"
                .feedBack = "Para observasiones:"
                .disclamer = "Advertencia: Este programa de computadora está protegido por las leyes de autor locales e internacionales.  La distribción o reproducción desautorizados de cualquier parte de este programa, puede resultar en severas penalidades criminales y/o civiles.  Cualesquiera de estas actividades ilegales va a ser procesada hasta la máxima penalidad permitida por la ley." & vbCrLf & vbCrLf & "Aclaración: Este programa está destinado para uso de recordatorios cotidianos.  Muchas variables pueden afectar el desarrollo de este programa.  Les advertimos que asuntos emergentes no deben depender exclusivamente en el funcionamiento de este o ningún otro programa.  Si usted decide utilizarlo para este tipo de actividades, mediante el mencionado uso usted exonera a Lorsalin Corporation, sus afiliados, directores, ejecutivos, y empleados de las consecuencias de este uso." & vbCrLf & vbCrLf & "Cuidado: Cargos telefónicos pueden ser incurridos por el uso de este programa.  Favor de consultar su suplidora de servicio telefónico para más detalles."
                .licenseBnt = "Licencia"
                .copyRightNotice = "Advertencia: Este programa de computadora está protegido por las leyes de autor locales e internacionales.  La distribción o reproducción desautorizados de cualquier parte de este programa, puede resultar en severas penalidades criminales y/o civiles.  Cualesquiera de estas actividades ilegales va a ser procesada hasta la máxima penalidad permitida por la ley."
                'tabPages
                .settingsPanel = "Panel de Configuraciones"
                .tabLabelsGeneral = "General"
                .tabLabelsConnections = "Conecciones"
                .tabLabelsPrompts = "Anuncios"
                .tabLabelsReminder = "Mensaje"
                .tabLabelsBackup = "Archivo"
                .tabLabelsUpdate = "Actualizar"
                'General Panel
                .enablePhoneReminders = "Abilitar mensaje por móvil"
                .enableTimeReminders = "Abilitar anuncios del tiempo"
                .enableVoicePrompts = "Abilitar mensajes con voz"
                .closeToTaskBar = "Guardar en la barra"
                .startMinimized = "Comenzar minimizado"
                .startWithWindows = "Comenzar con Windows"
                .taskBarIcon = "Acción de ícono de barra:"
                .addReminder = "Añadir Mensajes"
                .reviewReminder = "Revisar Mensajes"
                .defaultViewMode = "Modo de Presentación"
                .calendarViewMode = "Ver Calendario"
                .listViewMode = "Ver Lista"
                .timeReminderInterval = "Intérvalo de tiempo"
                ' nextScheduleDay and scheduleDays enclose a day count. "Próximo mensaje en " & 3
                ' & " dias:" reads "Próximo mensaje en 3 dias:".
                .nextScheduleDay = "Próximo mensaje en "
                .scheduleDays = " dias:"
                .okBtn = "&Aceptar"
                .cancelBtn = "&Cancelar"
                .applyBtn = "&Aplicar"
                .undoBtn = "&Deshacer"
                .playBtn = "&Probar"

                'Connections Panel
                .selectedDevice = "Dispositivo Seleccionado"
                ' promptIn and promptSeconds enclose a number of seconds in the same way, and
                ' callCellPhone with Mins encloses minutes, giving for example "Llamar móvil en 5
                ' Mins:".
                .promptIn = "Anuncios en "
                .promptSeconds = " Segundos:"
                .callCellPhone = "Llamar móvil en "
                .Mins = " Mins:"
                .minBetweenCalls = "Min entre llamadas: "
                .maxMinsperCall = "Max Mins/Llamadas: "
                .enableGreetingsPrompt = "Abilitar Saludos"
                .enableGoodByePrompt = "Abilitar Despedida"
                .enableInvalidKeyP = "Abilitar anuncios de errores"
                .includeOriginator = "Incluir emisor en mensajes"
                .language = "Idioma"
                .chooseVoice = "Elegir Voz"
                .volume = "Volumen: "
                .rate = "Velocidad: "
                .voicePreview = "Su atención por favoar: ¿Te ha gustado escuchar mi voz?"
                'Reminders Panel
                .reminderRetryIn = "Remarcar mensaje en "
                .includeDate = "Incluir fecha en mensajes"
                .minuteSlider = "Deslisador de Min"
                .defaultReminderType = "Tipo de mensaje Primario: "
                'Backup Panel
                .enableAutDataCleanup = "Abilitar aliniamiento de dato automática."
                .enableAutDataBackup = "Abilitar archivación de dato automática."
                .dataBackupInt = "Intérvalo de archivación de datos:"
                .dataBackupDir = "Directorio de archivación de datos:"
                .selBackupDir = "Please select backup directory."
                .flushBtn = "&Aliniar"
                .backupBtn = "Archi&var"
                .browseBtn = "&Explorar"
                .restoreBtn = "&Restaurar"
                'Update Panel
                .updateMethod = "Método de Actualización"
                .checkManually = "Manualmente"
                .checkAut = "Automáticamente"
                .updateCheckInt = "Intérvalo de actualización"
                ' Uses the same doubled-quote escaping as infoBox, so the button name appears in
                ' quotes inside the sentence.
                .updateDescription = "Presione ""Actualizar""para revisar si existe alguna versión más avanzada de Direct Reminder.  Para otros productos o información, visite nuesto sitio en la red http://www.lorsalin.com"
                .checkUpdateBtn = "&Actualizar"

                .settingsLoaded = "Las configuraciones han sido leídas satisfactoriamente."
                .settignsSaved = "Las configuraciones han sido guardada satisfactoriamente."

                .checkingVersion = "Revisando si existe una versión más avanzada de Direct Reminder. "
                .foundVersion = "Se encontró la versión "
                .foundNoVersion = "La versión encontrada no es más avanzada que la versión corriente."
                .higherVersion = "La versión encontrada es más avanzada que la presente..."
                ' thereIsHigherVersion ends with an opening parenthesis and wouldUpdate begins
                ' with the closing one. A version text placed between them therefore shows inside
                ' parentheses, as in "Existe una versión más alta (X)  ¿Le gustaría...".
                .thereIsHigherVersion = "Existe una versión más alta ("
                .wouldUpdate = ")  ¿Le gustaría descargarla y adaptarla?"
                .downloadingUpdate = "Descargando módulo "
                .downloadDone = "Descarga completa.  Implementando módulo..."

                'Menu
                .mnuProgram = "&Programa"
                .mnuEdit = "&Editar"
                .mnuReminder = "&Mensaje"
                .mnuHelp = "&Ayuda"
                .mnuSwitchModes = "&Cambio de Vista"
                .mnuOptions = "&Opciones"
                .mnuDefaultOptions = "&Opciones Iniciales"
                .mnuDBReload = "Recargar DB"
                .mnuDBBackups = "&Archivar BD"
                .mnuDBRestore = "&Restaurar BD"
                .mnuDBCleanup = "A&liniar BD"
                .mnuExit = "&Salir"
                .mnuAddReminder = "Añadir &Mensaje"
                .mnuEditReminder = "&Editar Mensaje"
                .mnuDelete = "&Borrar"
                .mnuActivate = "&Activar"
                .mnuDeactivate = "Desac&tivar"
                .mnuPlayReminder = "Leer &Mensaje"
                .mnuStopReminder = "&Parar Mensaje"
                .mnuPlayonPhone = "&Leer en Móvil"
                .mnuHangUp = "&Desconectar"
                .mnuReminderHistory = "&Ver Historial"
                .mnuProgramHelp = "&Contenido"
                .mnuActivation = "Activar &Programa"
                .mnuAbout = "Al &Respecto..."
                .mnuPurchase = "C&omprar..."
                .mnuUpdate = "&Actualizar..."
                .mnuUpdateTime = "&Cambiar Hora"
                .mnuAddType = "Añadir Tipo"

                'Tool Bar
                .playReminder = "Anunciar Mensaje"
                .stopReminder = "Parar Mensaje"
                .callReminder = "Llamar Móvil"
                .hangUp = "Desconectar"
                .newReminder = "Nuevo Mensaje"
                .reminderSettings = "Opciones"
                .resettoOriginalSettings = "Opciones Iniciales"
                .dataBackup = "Archivación de Datos"
                .dataCompress = "Aliniación de Datos"
                .restorebackup = "Restaurar Datos"
                .switchModes = "Cambiar Modo de Vista"

                'Reminder Display
                .toEditReminder = "Edite el mensaje y presione Entrar(Enter) para acturalizarlo."
                .listItem = "Artículo"
                .listSender = "Emite"
                .listdate = "Fecha"
                .listTime = "Tiempo"
                .listTries = "Intentos"
                .listNexTry = "Próximo"
                .listOnCell = "Al Móvil"
                .listVoiceSMS = "Voz/SMS"
                .listCellNumber = "Número"
                .listDateCreated = "Fecha Modificado"
                .listTimeCreated = "Tiempo Modificado"
                .listisActive = "Activo"
                .listReference = "Referencia"
                .selectType = "Seleccionar Tipo: "
                .dayMonday = "Lunes"
                .dayTuesday = "Martes"
                .dayWed = "Miércoles"
                .dayThursday = "Jueves"
                .dayFriday = "Viernes"
                .daySat = "Sábado"
                .daySuday = "Domingo"

                'reminder phrases
                .reminderType = "Grupos"
                .reminder = "Mensaje"
                .reminders = "Mensajes"
                ' Evaluated once, when changeToSpanish runs, so the product name is fixed into the
                ' string at that moment. The English default does the same when a dLanguage is
                ' constructed.
                .statusText = "Bienvenido a " & Application.ProductName

                'remove type box
                .fieldAnyType = "La casilla ""Any Type:"" es de tipo generico, y no puede ser borrada."
                ' Begins with a space so that a count can be written in front of it, like
                ' recActivated, recDeActivated and recDeleted below.
                .deleteRecords = " lineas han sido borradas de los mensajes."
                .dataConnection = "Se ha encontrado una falla en la conección inicial de datos.  Favor de reiniciar el programa."
                .phoneNumber = " Número de Tel "
                .withID = " con ID "
                .isBeingDialed = " está siendo marcado."
                .selVoiceFailed = "La voz seleccionada no está disponible."
                ' Copies the value already set on selVoiceFailed just above, so in Spanish both
                ' fields hold the same message. The English defaults hold two different sentences.
                ' The copy must stay after the selVoiceFailed assignment, because it reads that
                ' field's current value.
                .voiceUnavailable = .selVoiceFailed
                .yourAttPlease = "Su atención por favor: "
                .forToday = " para hoy: "
                .from = " de "
                ' reschedReminder and reschedMins enclose a minute count, for example "Guardando
                ' mensaje para la próxima " & 10 & " minutos".
                .reschedReminder = "Guardando mensaje para la próxima "
                .reschedMins = " minutos"
                .goodBey = "Adios"
                .timeAnnouncement = "Anuncio de la hora"
                .reminderMsg = "Un Mensaje: "
                .activeReminder = "Hay un mensaje activo.  Favor de tratar más luego."

                'Message Box
                .defaultOptions = "¿Está seguro que desea cambiar todas las configuraciones a su estado original?"
                .msgYes = "Sí"
                .msgNo = "No"
                .toAcknowledge = "Favor de presionar este text para confirmar/reguardar."
                .toAcknowledgeQuestion = "¿Le gustaría confirmar este mensaje?  Presione Sí para confirmar No para reguardar."
                .noTries = "No quedan más intentos para este mensaje.  ¿Desea reguardar de todos modos?"
                ' shutDown and minimizePrompt begin with a space so a name can precede them.
                .shutDown = " necesita cerrar.  Disculpe cualquier inconveniente."
                .callTerminated = "Llamada ha sido terminada"
                .callDrop = "Retira Llamada"
                .acknowledgeSucessful = "prueba de confirmación satisfactoria."
                .acknowledgeTest = "prueba de confirmación"
                .recActivated = " linia ha sido activada."
                .recDeActivated = " linia ha sido desactivada."
                .recDeleted = " linea ha sido borrada."

                .dataRepair = "Repara datos"
                .overwriteBackup = "La archivación anterior será reescrita.  ¿Desea continuar?"
                .backupWarning = "Advertencia de Archivación"
                .backup = "Archivación"
                .sureDelete = "¿Está seguro de querer borrar esta linea?"
                .restoreData = "Toda los datos corrientes serán reemplazados (y/o borrados).  ¿Está seguro de querer restaurar la archivación previa?"
                .restoreWarning = "Advertencia de Restauración"
                .restore = "Restaurar"
                .newType = "Nuevo Tipo"
                .switchCalendarM = "Cambiar a modo de calendario"
                .switchListM = "Cambiar a modo de lista"
                .minimizePrompt = " ha sido minimizado en la barra de Inicio.  Presione el botón derecho en cima del el ícono de calendario para utilizar."
                .minmizeTitle = "Minimizando"

                'All Types
                .anyType = "Todos Juntos"
                ' Padded on both sides so it can sit between other status texts without extra
                ' spacing.
                .done = " Listo.  "
                .editReminder = "Editar/Añadir Mensaje"
                .yourName = "Tu nombre: "
                .replay = "Remarcados: "
                .repalyInt = "Intérvalos: "
                .telNumber = "Número...: "
                .info = "Información"
                .closeAut = "Cerrar Automáticamente"
                .saveBtn = "&Guardar"
                .clearBtn = "&Aclarar"
                .closeBtn = "&Cerrar"
                ' reminderFor, atMsg and isCorrect build one question around a date and a time:
                ' reminderFor & date & atMsg & time & isCorrect reads "Estás guardando un mensaje
                ' para el <date> a las <time>.  ¿Correcto?".
                .reminderFor = "Estás guardando un mensaje para el "
                .atMsg = " a las "
                .isCorrect = ".  ¿Correcto?"
                .reminderUpdated = "El mensaje ha sido actualizado satisfactoriamente."
                .reminderAdded = "El mensaje ha sido añadido satisfactoriamente."
                .typeInReminder = "Favor de escribir el texto del mensaje."
                ' completeNumberCont and senderNameCont start with a comma so they continue a
                ' sentence begun by another text. completeNumber and senderName are complete
                ' sentences on their own.
                .completeNumberCont = ", el número completo donde desea ser llamado."
                .completeNumber = "Favor de escribir el número completo donde desea ser llamado."
                .senderName = "Favor de escribir su nombre."
                .senderNameCont = ", y su nombre."
                .mayCallAt = " podría llamar a: "
                .thisReminderFor = "Este mensaje es para"
                .reminderDeactivated = "Este mensaje está desactivado."
                .previousYear = "Previous Year"
                .previousMonth = "Previous Month"
                .nextMonth = "Next Month"
                .nextYear = "next Year"

                'short months
                .smJan = "Ene"
                .smFeb = "Feb"
                .smMar = "Mar"
                .smApr = "Abr"
                .smMay = "May"
                .smJun = "Jun"
                .smJul = "Jul"
                .smAug = "Ago"
                .smSep = "Sep"
                .smOct = "Oct"
                .smNov = "Nov"
                .smDec = "Dic"

                'long months
                .lmJanuary = "Enero"
                .lmFebruary = "Febrero"
                .lmMarch = "Marzo"
                .lmApril = "Abril"
                .lmMay = "Mayo"
                .lmJune = "Junio"
                .lmJuly = "Julio"
                .lmAugust = "Agosto"
                .lmSeptember = "Septiembre"
                .lmOctober = "Octubre"
                .lmNovember = "Noviembre"
                .lmDecember = "Diciembre"
                .programDescription = "Provee mensajes de eventos pre-ordenados en la computadora y a travées del teléfono según sus especificaciones.  Por otra parte también provee anuncios de la hora en voz natural según sus especificaciones."
                'Date Picker buttons:
                .tpHour = "Hora"
                .tpMinute = "Minuto"
                .tpDone = "Listo"
            End With

            ' Reached only when every assignment above succeeded. helpFile and purchase are never
            ' assigned in this block, so the Spanish table keeps their default file names.
            Return returnObj
        Catch ex As Exception
            ' On any failure a new English table is returned instead of the partly translated
            ' returnObj.
            Return New dLanguage
        End Try
    End Function

    ''' <summary>
    ''' Spanish names for a list of try counts. Values follow position from 0, so Uno is 0, Tres is
    ''' 2 and Permanente is 5. Casting an integer to this enum picks the member at that position.
    ''' </summary>
    Enum Tries_Spa
        Uno
        Dos
        Tres
        Cuatro
        Cinco
        Permanente
    End Enum

    ''' <summary>
    ''' Four members, valued 0 to 3. Code must use the names exactly as spelled here, including
    ''' Diez_Minutes.
    ''' </summary>
    Enum autoInterval_Spa

        Cinco_Minutos
        Diez_Minutes
        Quince_Minutos
        Media_Hora
    End Enum


    ''' <summary>
    ''' Diario 0, Semanal 1, Quincenal 2, Mensual 3. updateInterval_Spa has the same names in the
    ''' same order, so equal values name the same member in both.
    ''' </summary>
    Enum backupInterval_Spa

        Diario
        Semanal
        Quincenal
        Mensual
    End Enum

    ''' <summary>
    ''' Eight members, valued 0 to 7. Quince_Minutos (2) and A_los_15_Minutos (3) are separate
    ''' members with distinct values, and the same holds for Treinta_Minutos (4) and
    ''' A_los_30_Minutos (5).
    ''' </summary>
    Enum timeInterval_Spa

        Cinco_Minutos
        Diez_Minutos
        Quince_Minutos
        A_los_15_Minutos
        Treinta_Minutos
        A_los_30_Minutos
        A_los_45_Minutos
        Cada_Hora
    End Enum

    ''' <summary>
    ''' Ten members: Una_Hora 0 through Seis_Horas 5 (Cico_Horas is 4), then Próximo_Dia 6, Semanal
    ''' 7, Mensual 8 and Anual 9. Visual Basic accepts the accented letter in an identifier.
    ''' </summary>
    Enum tryInterval_Spa

        Una_Hora
        Dos_Horas
        Tres_Horas
        Cuatro_Horas
        Cico_Horas
        Seis_Horas
        Próximo_Dia
        Semanal
        Mensual
        Anual
    End Enum

    ''' <summary>
    ''' Same four names and positions as backupInterval_Spa, from Diario 0 to Mensual 3.
    ''' </summary>
    Enum updateInterval_Spa

        Diario
        Semanal
        Quincenal
        Mensual
    End Enum

    ''' <summary>
    ''' The English string table. Each field's initializer is its English text, so New dLanguage by
    ''' itself is the English language, and changeToSpanish overwrites the fields of such an
    ''' instance. The fields are public and writable, so any code holding curLanguage can change a
    ''' text for the rest of the session.
    ''' </summary>
    Class dLanguage
        Public goodByePrompt As String = "Reminder has been acknowledged.  Goodbye."
        Public greetingPrompt As String = "Hello, you have a reminder"
        Public missKeyPrompt As String = "Could not understand your input."
        Public anounceTimePrompt As String = "Your attention please:  The time is, "
        Public acknowledgeMsg As String = "Please, press 1 to aknowledge reminder, 2 to reschedule acording to your settings, 3 to choose rescheduling, or 4 to repeat reminder.  Press 0 to repeat this option."
        Public retryMsg As String = "Please, press 1 to listen the reminder, 2 to retry in: 10 minutes, 3 to retry in: 15 minutes or 4 to retry in: 30 minutes.  Press 0 to repeat this option."
        Public forTodayMsg As String = "Your attention please: you have a reminder for today: "
        Public rescheduleMsg As String = "Your reminder has been rescheduled sucessfully.  Goodbye."
        Public reschedulingMsg As String = "Press 1, to 5, to remind you in the selected number of hours.  Press 6, to remind you in 24 hours, 7 to remind you again in a week, 8 to remind you again in 1 month and 9 to remind you again in 1 year.  Press 0 to repeat this option."
        Public nextReminder1 As String = "OK.  Direct Reminder will remind you in "
        Public nextReminder2 As String = " more hours."
        Public tomorrow As String = " tomorrow about "
        Public oneMoreYear As String = " one more year."
        Public oneMoreMonth As String = " one more month."
        Public oneMoreWeek As String = " one more week."
        'Setup Variables
        Public speechEngineNumber As String = "409"
        Public authentication As String = " has been Authenticated and Activated successfully.  Click OK to close form.  Click cancel to end program."
        Public authenticationFailed As String = "The Activation/Authentication key combination entered is not valid.  Please try again."
        Public trialExpired As String = "Your trial period has expired.  Please, visit www.lorsalin.com to purchase a license for the program."
        Public needsRestart As String = " needs to restart.  Click icon to open again."
        Public removeReinstall As String = "This application could have been tampered with.  Please remove and reinstall "
        Public dataFileFailed As String = "Default data file loading has failed.  Please reload from program-DB Reload."
        Public restoreDataFile As String = "Could not perform Restore.  Please remove and reinstall Direct Reminder to repair default data file."
        Public reinstallDataFile As String = "Please remove and reinstall Direct Reminder to repair default data file."
        Public backupSucceeded As String = "Backup process has completed successfully."
        Public backupFailed As String = "Backup process has failed.  Please try again later."
        Public restoreSuceeded As String = "Restore process has completed successfully."
        Public restoreFailed As String = "Restore process has failed.  Please try again later."
        Public compactSucess As String = "Database cleanup has completed successfully."
        Public compactFailed As String = "Database cleanup has failed completion.  Please try again."
        Public chkEngine As String = "Make sure your voice engine is capable of pronouncing the language selected."
        Public activationCode As String = "Activation Code"
        Public authenticationCode As String = "Authentication Code"
        Public activationKey As String = "Activation Key"
        Public authenticationKey As String = "Authentication Key"
        Public infoBox As String = "To activate once you buy it enter the activation and authentication keys  then click the ""Activate"" button to activate Direct Reminder.  If you like to further try on the program, please press ""Trial."
        Public addressBox As String = "To order Direct Reminder visit:"
        Public buyProduct As String = "Please enter activation and authentication keys once you buy the product.  Thanks."
        Public activateBnt As String = "&Activate"
        Public trialBnt As String = "&Trial"
        Public processLenght As String = "This may take a some minutes.  Would you like to proceed?"
        Public editionMismatch As String = "Edition mismatch.  Current program edition is "
        Public support As String = "For Customer Support:"
        Public feedBack As String = "For FeedBack:"
        Public disclamer As String = "Warning: This computer program is protected by copyright laws and international treaties.  Unauthorized distribution or reproduction in any form of this  program, or any portion of it, may result in severe civil and criminal penalties.  Any such illigal activity will be prosecuted to the maximun possible extent by law." & vbCrLf & vbCrLf & "Disclamer: This program is intended for regular reminders.  Many variables may affect the performance of this program.  Please be advised that serious  emergency matters should not be relied upon only on the performance of this or any non-medical rated program.  If you decide to utilize it for such  activities, you hereby make Lorsalin Corporation, its affiliates, directors, and employees not liable for such use." & vbCrLf & vbCrLf & "Caution: Telephone charges may be incured by utilizing this program.  Please consult with your telephone company for further details."
        ''' <summary>
        ''' Declared without As, so the field is typed Object. It holds a String at run time, and
        ''' code that needs a String from it relies on implicit conversion. updateDescription and
        ''' foundNoVersion are declared the same way.
        ''' </summary>
        Public licenseBnt = "Full License"
        Public copyRightNotice As String = "Warning: This computer program is protected by copyright laws and international treaties.  Unauthorized distribution or reproduction in any form of this  program, or any portion of it, may result in severe civil and criminal penalties.  Any such illigal activity will be prosecuted to the maximun possible extent by law."
        Public settingsPanel As String = "Settings Panel"
        Public tabLabelsGeneral As String = "General"
        Public tabLabelsConnections As String = "Connection"
        Public tabLabelsPrompts As String = "Prompts"
        Public tabLabelsReminder As String = "Reminders"
        Public tabLabelsBackup As String = "Backup"
        Public tabLabelsUpdate As String = "Update"
        'General Panel
        Public enablePhoneReminders As String = "Enable Phone Reminders"
        Public enableTimeReminders As String = "Enable Time Reminders"
        Public enableVoicePrompts As String = "Enable Voice Prompts"
        Public closeToTaskBar As String = "Close to TaskBar"
        Public startMinimized As String = "Start Minimized"
        Public startWithWindows As String = "Start With Windows"
        Public taskBarIcon As String = "TaskBar Icon DoubleClick"
        Public addReminder As String = "Add Reminder"
        Public reviewReminder As String = "Review Reminder"
        Public defaultViewMode As String = "Default View Mode"
        Public calendarViewMode As String = "Calendar View Mode"
        Public listViewMode As String = "List View Mode"
        Public timeReminderInterval As String = "Time Reminder Interval"
        Public nextScheduleDay As String = "Next Schedule in "
        Public scheduleDays As String = "days:"
        Public okBtn As String = "&OK"
        Public cancelBtn As String = "&Cancel"
        Public applyBtn As String = "&Apply"
        Public undoBtn As String = "&Undo"
        Public playBtn As String = "&Play"

        'Connections Panel
        Public selectedDevice As String = "Selected Device"
        Public promptIn As String = "Prompt in "
        Public promptSeconds As String = " Seconds:"
        Public callCellPhone As String = "Call Cellphone in "
        Public Mins As String = " Mins:"
        Public minBetweenCalls As String = "Min between Calls: "
        Public maxMinsperCall As String = "Max Mins/Call: "
        Public enableGreetingsPrompt As String = "Enable Greeting Prompt"
        Public enableGoodByePrompt As String = "Enable Goodbye Prompt"
        Public enableInvalidKeyP As String = "Enable Invalid Key Prompt"
        Public includeOriginator As String = "Include Reminder Originator on Call"
        Public language As String = "Language"
        Public chooseVoice As String = "ChooseVoice"
        Public volume As String = "Volume: "
        Public rate As String = "Rate: "
        Public voicePreview As String = "Your attention please: Did you like listening to my voice?"
        'Reminders Panel
        Public reminderRetryIn As String = "Reminder Retry in "
        Public includeDate As String = "Include Date on Reminder"
        Public minuteSlider As String = "Minute Slider"
        Public defaultReminderType As String = "Default Reminder Type: "
        'Backup Panel
        Public enableAutDataCleanup As String = "Enable Automatic Data Clean Up"
        Public enableAutDataBackup As String = "Enable Automatic Data Backup"
        Public dataBackupInt As String = "Data Backup Interval: "
        Public dataBackupDir As String = "Data Backup Directory: "
        Public selBackupDir As String = "Please select backup directory."
        Public flushBtn As String = "&Flush"
        Public backupBtn As String = "Bac&kup"
        Public browseBtn As String = "&Browse"
        Public restoreBtn As String = "&Restore"
        'Update Panel
        Public updateMethod As String = "Update Method"
        Public checkManually As String = "Check Manually"
        Public checkAut As String = "Check Automatically"
        Public updateCheckInt As String = "Update Check Interval"
        Public updateDescription = "Click ""Check for Update""to check for a higher version of Direct Reminder.  For other products and information, visit our website at http://www.lorsalin.com"
        Public checkUpdateBtn As String = "Check for Update"

        Public settingsLoaded As String = "Settings have been successfully loaded."
        Public settignsSaved As String = "Settings have been successfully saved."

        Public checkingVersion As String = "Checking for greater version of Direct Reminder. "
        Public foundVersion As String = "Found version "
        Public foundNoVersion = "Version found is not higher than current version or is not supported."
        Public higherVersion As String = "Version found is higher than current version..."
        Public thereIsHigherVersion As String = "There is a higher version ("
        Public wouldUpdate As String = ")  Would you like to download it and update it now?"
        Public downloadingUpdate As String = "Downloading update for "
        Public downloadDone As String = "Download done.  Implementing update..."

        'Menu
        Public mnuProgram As String = "&Program"
        Public mnuEdit As String = "&Edit"
        Public mnuReminder As String = "&Reminder"
        Public mnuHelp As String = "&Help"
        Public mnuSwitchModes As String = "&Switch Modes"
        Public mnuOptions As String = "&Options"
        Public mnuDefaultOptions As String = "&Default Options"
        Public mnuDBReload As String = "DB Re&load"
        Public mnuDBBackups As String = "DB &Backups"
        Public mnuDBRestore As String = "DB &Restore"
        Public mnuDBCleanup As String = "DB &Cleanup"
        Public mnuExit As String = "&Exit"
        Public mnuAddReminder As String = "Add &New Reminder"
        Public mnuEditReminder As String = "&Edit Reminder"
        Public mnuDelete As String = "&Delete"
        Public mnuActivate As String = "&Activate"
        Public mnuDeactivate As String = "Deac&tivate"
        Public mnuPlayReminder As String = "Play &Reminder"
        Public mnuStopReminder As String = "&Stop Reminder"
        Public mnuPlayonPhone As String = "Play on &Phone"
        Public mnuHangUp As String = "&Hang up"
        Public mnuReminderHistory As String = "&View Reminder History"
        Public mnuProgramHelp As String = "&Content"
        Public mnuActivation As String = "Activate &Program"
        Public mnuAbout As String = "&About..."
        Public mnuPurchase As String = "Purchas&e..."
        Public mnuUpdate As String = "&Update..."
        Public mnuUpdateTime As String = "&Update Time"
        Public mnuAddType As String = "Add Type"

        'Tool Bar
        Public playReminder As String = "Play Reminder"
        Public stopReminder As String = "Stop Reminder"
        Public callReminder As String = "Call Reminder"
        Public hangUp As String = "Hang Up"
        Public newReminder As String = "New Reminder"
        Public reminderSettings As String = "Reminder Settings"
        Public resettoOriginalSettings As String = "Reset to Original Settings"
        Public dataBackup As String = "Data Backup"
        Public dataCompress As String = "Data Compress"
        Public restorebackup As String = "Restore backup"
        Public switchModes As String = "Switch Modes"

        'Reminder Display
        Public toEditReminder As String = "Edit reminder and press enter to update reminder text."
        Public listItem As String = "Item"
        Public listSender As String = "Sender"
        Public listDate As String = "Date"
        Public listTime As String = "Time"
        Public listTries As String = "Tries"
        Public listNexTry As String = "Next Try"
        Public listOnCell As String = "On Cell"
        Public listVoiceSMS As String = "Voice/SMS"
        Public listCellNumber As String = "CellNumber"
        Public listDateCreated As String = "Date Modified"
        Public listTimeCreated As String = "Time Modified"
        Public listisActive As String = "Active"
        Public listReference As String = "Reference"
        Public selectType As String = "Select Type: "
        Public dayMonday As String = "Monday"
        Public dayTuesday As String = "Tuesday"
        Public dayWed As String = "Wednesday"
        Public dayThursday As String = "Thursday"
        Public dayFriday As String = "Friday"
        Public daySat As String = "Saturday"
        Public daySuday As String = "Sunday"

        'reminder phrases
        Public reminderType As String = "Reminder Type"
        Public reminder As String = "Reminder"
        Public reminders As String = "Reminders"
        ''' <summary>
        ''' Built when each dLanguage is constructed, reading Application.ProductName at that
        ''' moment.
        ''' </summary>
        Public statusText As String = "Welcome to " & Application.ProductName

        'remove type box
        Public fieldAnyType As String = "The field ""Any Type:"" is a wild card type, and can not be deleted."
        Public deleteRecords As String = " record has been deleted from reminder types."
        Public dataConnection As String = "There has been a failure on the data connection initialization.  Please restart and retry."
        Public phoneNumber As String = "Phone Number "
        Public withID As String = " with ID "
        Public isBeingDialed As String = " is being dialed."
        Public selVoiceFailed As String = "The Voice you have selected is not available."
        Public voiceUnavailable As String = "Selected voice is unavailable."
        Public yourAttPlease As String = "Your attention Please: "
        Public forToday As String = " for today: "
        Public from As String = " from "
        Public reschedReminder As String = "Rescheduling reminder for the next "
        Public reschedMins As String = " minutes"
        Public goodBey As String = "Goodbye"
        Public timeAnnouncement As String = "Time Anouncement"
        Public reminderMsg As String = "Reminder message: "
        Public activeReminder As String = "There is an active reminder.  Please try later."

        'Message Box
        Public defaultOptions As String = "Are you sure you want to reset all configurations to original settings?"
        Public msgYes As String = "Yes"
        Public msgNo As String = "No"
        Public toAcknowledge As String = "Please click reminder text to acknowledge/reschedule."
        Public toAcknowledgeQuestion As String = "Would you like to acknowledge this reminder?  Click Yes to acknowledge No to Reschedule."
        Public noTries As String = "No further tries remain for this reminder.  Would you like to schedule it anyway?"
        Public shutDown As String = " needs to shut down.  We apologize for the inconviniece."
        Public callTerminated As String = "Call has been terminated."
        Public callDrop As String = "Drop Call"
        Public acknowledgeSucessful As String = "acknowledge test was successful."
        Public acknowledgeTest As String = "Acknowledge test"
        Public recActivated As String = " record has been activated."
        Public recDeActivated As String = " record has been deactivated."
        Public recDeleted As String = " record was deleted."

        Public dataRepair As String = "Data Repair"
        Public overwriteBackup As String = "Previous backup will be overwritten.  Are you sure you want to continue?"
        Public backupWarning As String = "Backup Warning"
        Public backup As String = "Backup"
        Public sureDelete As String = "Are you sure you want to delete this record?"
        Public restoreData As String = "All current data will be replaced (and or lost).  Are you sure you want to restore to a pervious backup?"
        Public restoreWarning As String = "Restore Warning"
        Public restore As String = "Restore"
        Public newType As String = "New Type"
        ''' <summary>
        ''' Help file names. The Spanish table does not assign these two, so both languages use
        ''' these names.
        ''' </summary>
        Public helpFile As String = "DirectReminder Help.chm"
        Public purchase As String = "purchase.chm"
        Public switchCalendarM As String = "Switch to Calendar Mode"
        Public switchListM As String = "Switch to List Mode"
        Public minimizePrompt As String = " has been minimized to the taskbar.  Right-click calendar icon to utilize."
        Public minmizeTitle As String = "Minimizing"

        'All Types
        Public anyType As String = "Any Type"
        Public done As String = " Done.  "
        Public editReminder As String = "Edit Reminder"
        Public yourName As String = "Your Name: "
        Public replay As String = "Replay: "
        Public repalyInt As String = "Replay Interval: "
        Public telNumber As String = "Tel Number: "
        Public info As String = "Information"
        Public closeAut As String = "Close Automatically"
        Public saveBtn As String = "&Save"
        Public clearBtn As String = "C&lear"
        Public closeBtn As String = "&Close"
        Public reminderFor As String = "You are setting a reminder for "
        Public atMsg As String = " at "
        Public isCorrect As String = ".  Is this Correct?"
        Public reminderUpdated As String = "Reminder has been sucessfully updated."
        Public reminderAdded As String = "Reminder has been sucessfully added."
        Public typeInReminder As String = "Please type in the reminder text."
        Public completeNumberCont As String = ", the complete phone number where you'd like to be reached."
        Public completeNumber As String = "Please type in the complete phone number where you'd like to be reached."
        Public senderName As String = "Please type in the sender name."
        Public senderNameCont As String = ", and the sender name."
        Public mayCallAt As String = " may call at: "
        Public thisReminderFor As String = "This reminder is for"
        Public reminderDeactivated As String = "This reminder is currently deactivated."
        Public previousYear As String = "Previous Year"
        Public previousMonth As String = "Previous Month"
        Public nextMonth As String = "Next Month"
        Public nextYear As String = "next Year"

        'short months
        Public smJan As String = "Jan"
        Public smFeb As String = "Feb"
        Public smMar As String = "Mar"
        Public smApr As String = "Apr"
        Public smMay As String = "May"
        Public smJun As String = "Jun"
        Public smJul As String = "Jul"
        Public smAug As String = "Aug"
        Public smSep As String = "Sep"
        Public smOct As String = "Oct"
        Public smNov As String = "Nov"
        Public smDec As String = "Dec"

        'long months
        Public lmJanuary As String = "January"
        Public lmFebruary As String = "February"
        Public lmMarch As String = "March"
        Public lmApril As String = "April"
        Public lmMay As String = "May"
        Public lmJune As String = "June"
        Public lmJuly As String = "July"
        Public lmAugust As String = "August"
        Public lmSeptember As String = "September"
        Public lmOctober As String = "October"
        Public lmNovember As String = "November"
        Public lmDecember As String = "December"
        Public programDescription As String = "Provides reminders of scheduled events on the computer and through telephone according to settings and other configurations.  It also provides time anouncements with natural voice according to settings."
        'Date Picker buttons:
        Public tpHour As String = "Hour"
        Public tpMinute As String = "Minute"
        Public tpDone As String = "Done"
    End Class

    ''' <summary>
    ''' Turns a month number into the long month name of the current table. For example, 3 gives
    ''' lmMarch, which is "Marzo" after Spanish has been selected. The parameter is Object, and
    ''' Select Case compares it against the Integer cases.
    ''' </summary>
    Public Function selectMonth(ByVal theMonth As Object) As String
        Try
            Select Case theMonth
                Case 1
                    Return curLanguage.lmJanuary
                Case 2
                    Return curLanguage.lmFebruary
                Case 3
                    Return curLanguage.lmMarch
                Case 4
                    Return curLanguage.lmApril
                Case 5
                    Return curLanguage.lmMay
                Case 6
                    Return curLanguage.lmJune
                Case 7
                    Return curLanguage.lmJuly
                Case 8
                    Return curLanguage.lmAugust
                Case 9
                    Return curLanguage.lmSeptember
                Case 10
                    Return curLanguage.lmOctober
                Case 11
                    Return curLanguage.lmNovember
                Case 12
                    Return curLanguage.lmDecember
                ' Any value outside 1 to 12 returns the current month as a number. The function
                ' returns String, so Now.Month is converted to text, and in July the result is "7"
                ' rather than a name.
                Case Else
                    Return Now.Month
            End Select

        Catch ex As Exception
            ' If selLanguage has not run, curLanguage is Nothing and reading a field throws. This
            ' branch then also returns the current month number as text instead of a name.
            Return Now.Month
        End Try

    End Function
End Class
