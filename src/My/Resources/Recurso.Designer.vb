Namespace My.Resources
    
    '''<summary>
    '''  Clase de recurso fuertemente tipado, para buscar cadenas traducidas, etc.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "4.0.0.0"),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Friend Class Recurso
        
        Private Shared resourceMan As Global.System.Resources.ResourceManager
        
        Private Shared resourceCulture As Global.System.Globalization.CultureInfo
        
        <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")>  _
        Friend Sub New()
            MyBase.New
        End Sub
        
        '''<summary>
        '''  Devuelve la instancia de ResourceManager almacenada en caché utilizada por esta clase.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend Shared ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("TD500v3.Recurso", GetType(Recurso).Assembly)
                    resourceMan = temp
                End If
                Return resourceMan
            End Get
        End Property
        
        '''<summary>
        '''  Reemplaza la propiedad CurrentUICulture del subproceso actual para todas las
        '''  búsquedas de recursos mediante esta clase de recurso fuertemente tipado.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend Shared Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set
                resourceCulture = value
            End Set
        End Property
        
        Friend Shared ReadOnly Property Abrir() As String
            Get
                Return ResourceManager.GetString("Abrir", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Abrir_Nuevo() As String
            Get
                Return ResourceManager.GetString("Abrir_Nuevo", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Ajustes() As String
            Get
                Return ResourceManager.GetString("Ajustes", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Amarillo() As String
            Get
                Return ResourceManager.GetString("Amarillo", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Anos() As String
            Get
                Return ResourceManager.GetString("Anos", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Apellido() As String
            Get
                Return ResourceManager.GetString("Apellido", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Archivo() As String
            Get
                Return ResourceManager.GetString("Archivo", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Aviso_acustico() As String
            Get
                Return ResourceManager.GetString("Aviso_acustico", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Cambiar() As String
            Get
                Return ResourceManager.GetString("Cambiar", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Cambiar_Idioma() As String
            Get
                Return ResourceManager.GetString("Cambiar_Idioma", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Comprobar_Puerto() As String
            Get
                Return ResourceManager.GetString("Comprobar_Puerto", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Conectar_con_base_de_datos() As String
            Get
                Return ResourceManager.GetString("Conectar_con_base_de_datos", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Conectar_con_base_de_datos_existente() As String
            Get
                Return ResourceManager.GetString("Conectar_con_base_de_datos_existente", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Configuracion_Del_Puerto_Serie() As String
            Get
                Return ResourceManager.GetString("Configuracion_Del_Puerto_Serie", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Configuracion_establecida() As String
            Get
                Return ResourceManager.GetString("Configuracion_establecida", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Configurar_conexion_con_base_de_datos() As String
            Get
                Return ResourceManager.GetString("Configurar_conexion_con_base_de_datos", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Confirma_eliminar_definitivamente_el_tratamiento() As String
            Get
                Return ResourceManager.GetString("Confirma_eliminar_definitivamente_el_tratamiento", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Confirma_eliminar_el_paciente_seleccionado() As String
            Get
                Return ResourceManager.GetString("Confirma_eliminar_el_paciente_seleccionado", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Confirma_eliminar_el_profesional_seleccionado() As String
            Get
                Return ResourceManager.GetString("Confirma_eliminar_el_profesional_seleccionado", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Confirma_eliminar_la_historia_clinica_seleccionada() As String
            Get
                Return ResourceManager.GetString("Confirma_eliminar_la_historia_clinica_seleccionada", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Confirma_eliminar_la_lectura_seleccionada() As String
            Get
                Return ResourceManager.GetString("Confirma_eliminar_la_lectura_seleccionada", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Confirma_guardar_el_profesional_ingresado() As String
            Get
                Return ResourceManager.GetString("Confirma_guardar_el_profesional_ingresado", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Confirma_guardar_lecturas() As String
            Get
                Return ResourceManager.GetString("Confirma_guardar_lecturas", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Confirma_importar_base_de_datos() As String
            Get
                Return ResourceManager.GetString("Confirma_importar_base_de_datos", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Confirma_instalar_los_controladores_del_dispositivo() As String
            Get
                Return ResourceManager.GetString("Confirma_instalar_los_controladores_del_dispositivo", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Confirma_modificar_el_profesional_ingresado() As String
            Get
                Return ResourceManager.GetString("Confirma_modificar_el_profesional_ingresado", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Confirma_modificar_los_datos_del_paciente_seleccionado() As String
            Get
                Return ResourceManager.GetString("Confirma_modificar_los_datos_del_paciente_seleccionado", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Confirma_modificar_los_datos_del_tratamiento_seleccionado() As String
            Get
                Return ResourceManager.GetString("Confirma_modificar_los_datos_del_tratamiento_seleccionado", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Confirma_registrar_tratamiento() As String
            Get
                Return ResourceManager.GetString("Confirma_registrar_tratamiento", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Confirma_registrar_un_nuevo_paciente() As String
            Get
                Return ResourceManager.GetString("Confirma_registrar_un_nuevo_paciente", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Confirma_salir_del_sistema() As String
            Get
                Return ResourceManager.GetString("Confirma_salir_del_sistema", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Crear_base_de_datos() As String
            Get
                Return ResourceManager.GetString("Crear_base_de_datos", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Crear_nueva_base_de_datos() As String
            Get
                Return ResourceManager.GetString("Crear_nueva_base_de_datos", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Datos_del_Paciente() As String
            Get
                Return ResourceManager.GetString("Datos_del_Paciente", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Datos_del_profesional() As String
            Get
                Return ResourceManager.GetString("Datos_del_profesional", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Debe_ingresar_al_menos_el_nombre() As String
            Get
                Return ResourceManager.GetString("Debe_ingresar_al_menos_el_nombre", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Debe_ingresar_al_menos_el_nombre_del_paciente() As String
            Get
                Return ResourceManager.GetString("Debe_ingresar_al_menos_el_nombre_del_paciente", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Debe_seleccionar_el_sexo() As String
            Get
                Return ResourceManager.GetString("Debe_seleccionar_el_sexo", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Debe_seleccionar_sexo() As String
            Get
                Return ResourceManager.GetString("Debe_seleccionar_sexo", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Debe_seleccionar_un_paciente_antes_de_guardar_tratamiento() As String
            Get
                Return ResourceManager.GetString("Debe_seleccionar_un_paciente_antes_de_guardar_tratamiento", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Debe_seleccionar_un_paciente_antes_de_guardarLlecturas() As String
            Get
                Return ResourceManager.GetString("Debe_seleccionar_un_paciente_antes_de_guardarLlecturas", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Debe_seleccionar_un_paciente_antes_de_iniciar_lecturas() As String
            Get
                Return ResourceManager.GetString("Debe_seleccionar_un_paciente_antes_de_iniciar_lecturas", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Debe_seleccionar_un_paciente_para_abrir() As String
            Get
                Return ResourceManager.GetString("Debe_seleccionar_un_paciente_para_abrir", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Debe_seleccionar_un_paciente_para_modificar() As String
            Get
                Return ResourceManager.GetString("Debe_seleccionar_un_paciente_para_modificar", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Debe_seleccionar_un_puerto() As String
            Get
                Return ResourceManager.GetString("Debe_seleccionar_un_puerto", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Debe_seleccionar_una_historia_clinica_para_eliminar() As String
            Get
                Return ResourceManager.GetString("Debe_seleccionar_una_historia_clinica_para_eliminar", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Dejar_que_el_sistema_detecte_el_puerto() As String
            Get
                Return ResourceManager.GetString("Dejar_que_el_sistema_detecte_el_puerto", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Desea_configurar_una_conexion() As String
            Get
                Return ResourceManager.GetString("Desea_configurar_una_conexion", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Desea_tambien_guardar_las_lecturas() As String
            Get
                Return ResourceManager.GetString("Desea_tambien_guardar_las_lecturas", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Direccion() As String
            Get
                Return ResourceManager.GetString("Direccion", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Dispositivo_conectado_en() As String
            Get
                Return ResourceManager.GetString("Dispositivo_conectado_en", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Dispositivo_incompatible_con_el_sistema() As String
            Get
                Return ResourceManager.GetString("Dispositivo_incompatible_con_el_sistema", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Dispositivo_no_compatible() As String
            Get
                Return ResourceManager.GetString("Dispositivo_no_compatible", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Dispositivo_no_conectado() As String
            Get
                Return ResourceManager.GetString("Dispositivo_no_conectado", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Dni() As String
            Get
                Return ResourceManager.GetString("Dni", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property El_paciente_seleccionado_fue_eliminado() As String
            Get
                Return ResourceManager.GetString("El_paciente_seleccionado_fue_eliminado", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property El_paciente_ya_existe_desea_continuar_de_todos_modos() As String
            Get
                Return ResourceManager.GetString("El_paciente_ya_existe_desea_continuar_de_todos_modos", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property El_profesional_fue_eliminado() As String
            Get
                Return ResourceManager.GetString("El_profesional_fue_eliminado", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property El_profesional_fue_modificado() As String
            Get
                Return ResourceManager.GetString("El_profesional_fue_modificado", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property El_profesional_fue_registrado() As String
            Get
                Return ResourceManager.GetString("El_profesional_fue_registrado", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property El_registro_que_intenta_obtener_ha_sido_eliminado() As String
            Get
                Return ResourceManager.GetString("El_registro_que_intenta_obtener_ha_sido_eliminado", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property El_sistema_no_pudo_detectar_un_scanner_conectado() As String
            Get
                Return ResourceManager.GetString("El_sistema_no_pudo_detectar_un_scanner_conectado", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property El_sistema_no_pudo_encontrar_la_base_de_datos() As String
            Get
                Return ResourceManager.GetString("El_sistema_no_pudo_encontrar_la_base_de_datos", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property El_tratamiento_fue_registroado_correctamente() As String
            Get
                Return ResourceManager.GetString("El_tratamiento_fue_registroado_correctamente", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Eliminar() As String
            Get
                Return ResourceManager.GetString("Eliminar", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Eliminar_Historia_Clinica_Seleccionada() As String
            Get
                Return ResourceManager.GetString("Eliminar_Historia_Clinica_Seleccionada", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Email() As String
            Get
                Return ResourceManager.GetString("Email", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Error_al_graficar() As String
            Get
                Return ResourceManager.GetString("Error_al_graficar", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Error_al_instalar_controlador() As String
            Get
                Return ResourceManager.GetString("Error_al_instalar_controlador", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Error_Intente_Nuevamente() As String
            Get
                Return ResourceManager.GetString("Error_Intente_Nuevamente", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Escaneo_cervical() As String
            Get
                Return ResourceManager.GetString("Escaneo_cervical", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Escaneo_Exitoso() As String
            Get
                Return ResourceManager.GetString("Escaneo_Exitoso", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Escaneo_fosas() As String
            Get
                Return ResourceManager.GetString("Escaneo_fosas", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Escaneo_lumnar() As String
            Get
                Return ResourceManager.GetString("Escaneo_lumnar", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Escaneo_total() As String
            Get
                Return ResourceManager.GetString("Escaneo_total", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Escaneos() As String
            Get
                Return ResourceManager.GetString("Escaneos", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Espera_La_orden_sin_soltar() As String
            Get
                Return ResourceManager.GetString("Espera_La_orden_sin_soltar", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Espere_la_orden_sin_soltar() As String
            Get
                Return ResourceManager.GetString("Espere_la_orden_sin_soltar", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Estabilizacion_de_temperatura_correcta() As String
            Get
                Return ResourceManager.GetString("Estabilizacion_de_temperatura_correcta", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Estabilizacion_incorrecta() As String
            Get
                Return ResourceManager.GetString("Estabilizacion_incorrecta", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Estabilizador_restablecido() As String
            Get
                Return ResourceManager.GetString("Estabilizador_restablecido", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Estabilizando_espere() As String
            Get
                Return ResourceManager.GetString("Estabilizando_espere", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Este_proceso_estabilizara_la_temperatura_de_ambos_sensores() As String
            Get
                Return ResourceManager.GetString("Este_proceso_estabilizara_la_temperatura_de_ambos_sensores", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Fecha() As String
            Get
                Return ResourceManager.GetString("Fecha", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Fecha_Nacimiento() As String
            Get
                Return ResourceManager.GetString("Fecha_Nacimiento", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Femenino() As String
            Get
                Return ResourceManager.GetString("Femenino", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Filtro_de_busqueda() As String
            Get
                Return ResourceManager.GetString("Filtro_de_busqueda", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Guardar() As String
            Get
                Return ResourceManager.GetString("Guardar", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Herramientas() As String
            Get
                Return ResourceManager.GetString("Herramientas", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Historia_Clinica() As String
            Get
                Return ResourceManager.GetString("Historia_Clinica", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Historia_clinica_cerrada() As String
            Get
                Return ResourceManager.GetString("Historia_clinica_cerrada", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Historia_clinica_cerrada_desea_crear_una_nueva() As String
            Get
                Return ResourceManager.GetString("Historia_clinica_cerrada_desea_crear_una_nueva", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Idioma() As String
            Get
                Return ResourceManager.GetString("Idioma", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Importar_Base_De_Datos() As String
            Get
                Return ResourceManager.GetString("Importar_Base_De_Datos", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Imposible_ingresar_al_sistema() As String
            Get
                Return ResourceManager.GetString("Imposible_ingresar_al_sistema", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Iniciando_aplicacion_por_primera_vez() As String
            Get
                Return ResourceManager.GetString("Iniciando_aplicacion_por_primera_vez", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Inicie_el_escaneo() As String
            Get
                Return ResourceManager.GetString("Inicie_el_escaneo", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Inicio_De_Sesion() As String
            Get
                Return ResourceManager.GetString("Inicio_De_Sesion", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Instalacion_finalizada() As String
            Get
                Return ResourceManager.GetString("Instalacion_finalizada", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Instalando_controladores() As String
            Get
                Return ResourceManager.GetString("Instalando_controladores", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Instalar_controladores() As String
            Get
                Return ResourceManager.GetString("Instalar_controladores", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Instalar_Driver_Scanner() As String
            Get
                Return ResourceManager.GetString("Instalar_Driver_Scanner", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property La_base_de_datos_fue_registrada_correctamente() As String
            Get
                Return ResourceManager.GetString("La_base_de_datos_fue_registrada_correctamente", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property La_licencia_de_uso_del_sistema_a_caducado() As String
            Get
                Return ResourceManager.GetString("La_licencia_de_uso_del_sistema_a_caducado", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Lecturas_registradas_correctamente() As String
            Get
                Return ResourceManager.GetString("Lecturas_registradas_correctamente", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Limpiar_Campos() As String
            Get
                Return ResourceManager.GetString("Limpiar_Campos", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Listado() As String
            Get
                Return ResourceManager.GetString("Listado", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Localidad() As String
            Get
                Return ResourceManager.GetString("Localidad", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Masculino() As String
            Get
                Return ResourceManager.GetString("Masculino", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Medicion_Lista() As String
            Get
                Return ResourceManager.GetString("Medicion_Lista", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Modificar() As String
            Get
                Return ResourceManager.GetString("Modificar", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Naranja() As String
            Get
                Return ResourceManager.GetString("Naranja", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Nervioso() As String
            Get
                Return ResourceManager.GetString("Nervioso", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Neuro_Calometro() As String
            Get
                Return ResourceManager.GetString("Neuro_Calometro", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property No_Asiste() As String
            Get
                Return ResourceManager.GetString("No_Asiste", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property No_ha_seleccionado_o_creado_una_historia_clinica() As String
            Get
                Return ResourceManager.GetString("No_ha_seleccionado_o_creado_una_historia_clinica", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property No_posee_autorizacion_para_ingresar() As String
            Get
                Return ResourceManager.GetString("No_posee_autorizacion_para_ingresar", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property No_puede_eliminar_una_historia_clinica_cerrada() As String
            Get
                Return ResourceManager.GetString("No_puede_eliminar_una_historia_clinica_cerrada", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property No_se_han_guardado_lecturas_desea_continuar_de_todos_modos() As String
            Get
                Return ResourceManager.GetString("No_se_han_guardado_lecturas_desea_continuar_de_todos_modos", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property No_se_han_registrado_pacientes() As String
            Get
                Return ResourceManager.GetString("No_se_han_registrado_pacientes", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property No_se_pueden_crear_mas_de_6_pares_de_lecturas() As String
            Get
                Return ResourceManager.GetString("No_se_pueden_crear_mas_de_6_pares_de_lecturas", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Nombre() As String
            Get
                Return ResourceManager.GetString("Nombre", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Nuevo_Paciente() As String
            Get
                Return ResourceManager.GetString("Nuevo_Paciente", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Observaciones() As String
            Get
                Return ResourceManager.GetString("Observaciones", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Opciones() As String
            Get
                Return ResourceManager.GetString("Opciones", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Organo() As String
            Get
                Return ResourceManager.GetString("Organo", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Origen_de_la_base_de_datos() As String
            Get
                Return ResourceManager.GetString("Origen_de_la_base_de_datos", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Paciente_registrado_correctamente() As String
            Get
                Return ResourceManager.GetString("Paciente_registrado_correctamente", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Pacientes() As String
            Get
                Return ResourceManager.GetString("Pacientes", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Pacientes_encontrados() As String
            Get
                Return ResourceManager.GetString("Pacientes_encontrados", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Pacientes_Encontrados1() As String
            Get
                Return ResourceManager.GetString("Pacientes_Encontrados1", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Precione_el_gatillo_y_aguarde() As String
            Get
                Return ResourceManager.GetString("Precione_el_gatillo_y_aguarde", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Profesional() As String
            Get
                Return ResourceManager.GetString("Profesional", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Provincia() As String
            Get
                Return ResourceManager.GetString("Provincia", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Puertos_serie_disponibles() As String
            Get
                Return ResourceManager.GetString("Puertos_serie_disponibles", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Removier() As String
            Get
                Return ResourceManager.GetString("Removier", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Reporte_De_Pacientes() As String
            Get
                Return ResourceManager.GetString("Reporte_De_Pacientes", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Restablecer() As String
            Get
                Return ResourceManager.GetString("Restablecer", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Resumen() As String
            Get
                Return ResourceManager.GetString("Resumen", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Rojo() As String
            Get
                Return ResourceManager.GetString("Rojo", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Ruta_de_archivo() As String
            Get
                Return ResourceManager.GetString("Ruta_de_archivo", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Salida() As String
            Get
                Return ResourceManager.GetString("Salida", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Salir() As String
            Get
                Return ResourceManager.GetString("Salir", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Seleccionar() As String
            Get
                Return ResourceManager.GetString("Seleccionar", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property SeleccionarPuerto() As String
            Get
                Return ResourceManager.GetString("SeleccionarPuerto", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Sensor_izq_en_fosa_der() As String
            Get
                Return ResourceManager.GetString("Sensor_izq_en_fosa_der", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Sensor_izq_en_fosa_izq() As String
            Get
                Return ResourceManager.GetString("Sensor_izq_en_fosa_izq", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Sexo() As String
            Get
                Return ResourceManager.GetString("Sexo", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Telefono() As String
            Get
                Return ResourceManager.GetString("Telefono", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Todos() As String
            Get
                Return ResourceManager.GetString("Todos", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Total_de_lecturas_encontradas() As String
            Get
                Return ResourceManager.GetString("Total_de_lecturas_encontradas", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Total_de_pacientes_encontrados() As String
            Get
                Return ResourceManager.GetString("Total_de_pacientes_encontrados", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Total_de_visitas_encontradas() As String
            Get
                Return ResourceManager.GetString("Total_de_visitas_encontradas", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Tratamiento_modificado_correctamente() As String
            Get
                Return ResourceManager.GetString("Tratamiento_modificado_correctamente", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Tratamientos() As String
            Get
                Return ResourceManager.GetString("Tratamientos", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property tratamientos_eliminados() As String
            Get
                Return ResourceManager.GetString("tratamientos_eliminados", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Ver_grafico_lineas() As String
            Get
                Return ResourceManager.GetString("Ver_grafico_lineas", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Verde() As String
            Get
                Return ResourceManager.GetString("Verde", resourceCulture)
            End Get
        End Property
    End Class
End Namespace
