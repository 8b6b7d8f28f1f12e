''' <summary>
''' Shows a license agreement in a web browser control and, once the user accepts it, records an
''' installation date before opening the Activar form. The accept checkbox is the only thing that
''' enables Aceptar, so the date logic cannot run until the terms are accepted. Aceptar requires an
''' internet connection. It takes a date from a web server when its service check passes, or from
''' fechainternet otherwise, and passes that value to code_FECHAINSTALACION. It then stores an
''' encoded local date in FechaInstalacion, shows Activar modally and closes once Activar returns.
''' </summary>
Public Class registro
    Private Sub Cancelar_Click(sender As Object, e As EventArgs) Handles Cancelar.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Nothing is stored unless IsConnectionAvailable succeeds. Without a connection the user only
    ''' sees a message and the form stays open, so Aceptar can be pressed again.
    ''' </summary>
    Private Sub Aceptar_Click(sender As Object, e As EventArgs) Handles Aceptar.Click
        Dim fechaserver As DateTime
        ' Both branches of the inner If assign this, so it always holds a value before it reaches
        ' code_FECHAINSTALACION.
        Dim fecha_juliana As String

        If IsConnectionAvailable() Then
            If CheckService() Then
                ' Convert.ToDateTime throws if the returned value cannot be read as a date.
                ' Nothing here catches it, so the exception leaves the click handler before any
                ' date is stored.
                fechaserver = Convert.ToDateTime(ServidorWeb.fechaservidor("FECHA"))
                ' Only the year, month and day of the server value are passed on, so the time of
                ' day is discarded.
                fecha_juliana = FECHAJULIANA(Year(fechaserver), Month(fechaserver), DateAndTime.Day(fechaserver), 0)
            Else
                ' This is the fallback when CheckService fails. Its result is used directly as the
                ' date string, with no conversion through FECHAJULIANA.
                fecha_juliana = fechainternet("Argentina")
            End If
            code_FECHAINSTALACION(fecha_juliana)
            ' The date string has no zero padding. Day 5 of month 3 becomes "5/3/" followed by the
            ' year, so whatever decodes FechaInstalacion must accept one- or two-digit day and
            ' month fields.
            FechaInstalacion = code_FECHA(DateAndTime.Day(Now) & "/" & Month(Now) & "/" & Year(Now))
            Dim frmActivar As New Activar
            ' This form is hidden while Activar runs modally and closed when the dialog returns:
            ' Mono keeps a hidden dialog's modal loop running, with the main window disabled.
            Me.Hide()
            ' ShowDialog blocks here until Activar closes, so the Close below runs only after
            ' activation is finished.
            frmActivar.ShowDialog()
            Me.Close()

        Else
            MsgBox("Se requiere de una conexion a internet para validar la fecha de su sistema")
        End If


    End Sub

    ''' <summary>
    ''' The license text is rebuilt as one HTML string on every load. No file or resource is read.
    ''' </summary>
    Private Sub registro_Load(sender As Object, e As EventArgs) Handles Me.Load
        Dim txt_aux As String
        Dim txt_html As String

        ' This name is spliced into several paragraphs below. Changing it updates each place that
        ' concatenates txt_aux, but not names typed literally inside the text.
        txt_aux = "CYVINIX Thermo Scan"

        txt_html = "<html lang='es'> <head> <body> <header> " & _
            " <h1> LICENCIA DE USO DE SOFTWARE Y GARANTÍA LIMITADA </h1>" & _
                "<h2> IMPORTANTE – LEA DETENIDAMENTE </h2>" & _
                "<p>AL INSTALAR, COPIAR O, EN CUALQUIER CASO, UTILIZAR EL  SOFTWARE SE CONSIDERA QUE USTED ESTÁ DE ACUERDO CON LOS TÉRMINOS Y CONDICIONES DE ESTE DOCUMENTO.</p>" & _
            "</header>  " & _
    "<p> Los derechos de propiedad intelectual sobre el software, o 'copyright', pertenecen exclusivamente a su autor," & _
    " según consta en el programa de Instalación y el cual puede ser leído en su totalidad antes de ser instalado.</p>" & _
    "<p> El usuario adquiere solamente el derecho a usarlo libremente en su sistema informático, con las únicas limitaciones que se detallan a continuación en este documento:</p>" & _
    "<p>En ningún caso esta licencia implica la cesión del derecho de propiedad sobre el software, por lo que el usuario no podrá proceder a su  redistribución, venta, o modificación del código interno del programa mediante ingeniería inversa o por cualquier otro procedimiento, sin la autorización expresa y por escrito del autor.</p>" & _
    "<p>La licencia es exclusiva y no transferible a terceros, es indefinida en el tiempo, y da derecho a instalar el programa en un único ordenador, o en un único grupo de ordenadores interconectados entre sí en una red de área local y compartiendo necesariamente los datos de usuario cuando la versión ofrecida contemple esta función, pero no incluye necesariamente la actualización a versiones posteriores del programa, las cuales podrán entregarse sin cargo u ofrecerse optativamente con cargo.</p>" & _
    "<p>No se entiende como red de área local a las conexiones que puedan establecerse a través de la red internet, mediante ADSL, cable de fibra óptica, T1, WiFi, u otras tecnologías.   En caso de utilizarse conexiones de este tipo para interconectar el software.</p>" & _
    "<p>La instalación del Software en otro equipo o en otra red local es posible a condición de que se adquieran licencias adicionales.</p>"

        ' Each following block appends to txt_html, so the order of these statements is the order
        ' of the paragraphs on screen.
        txt_html = txt_html & "<p>La licencia es efectiva hasta su cancelación. La cancelación se producirá automáticamente al recibir el pago final acordado. " & txt_aux & " emitira licencias temporales en el caso de acordar pagos en cuotas, y unicamente emitira la licencia de uso permanente al recibir la cancelacion total, de no cumplirse alguna de las condiciones previstas en esta licencia, DalsaTix podra aplicar recargos y/o anular la transacción, en ningún caso se realizará devolución de montos pagados.</p>"

        txt_html = txt_html & "<p>A los fines de evitar malos entendidos, " & txt_aux & " ofrece la posibilidad de probar el software antes de solicitar el número de serie de habilitación.</p>"

        txt_html = txt_html & "<p> " & txt_aux & " garantiza el buen funcionamiento del sistema ofrecido, pero no puede asegurar que sus prestaciones sean las que en opinión del usuario debieran cumplirse.</p>"

        txt_html = txt_html & "<h2> DATOS DE REGISTRO PARA EMISIÓN DE LICENCIA DE HABILITACIÓN</h2>" & _
        "<p>" & txt_aux & " solicitará datos de registro para poder emitir la Licencia de Habilitación Definitiva del software. " & _
        "  Los datos de registro enviados para solicitar el número de serie de habilitación NO PODRÁN SER MODIFICADOS en caso de errores u omisiones una vez emitido el serial, razón por la cual el Usuario deberá prestar especial atención antes de realizar el envío." & _
        "  Para CORRECCIONES POSTERIORES A LA EMISIÓN DE LA LICENCIA DE USO, se deberá abonar nuevamente por la misma ya que se generará una nueva licencia.</p>" & _
        " <h2> RESPONSABILIDAD ANTE FALLAS. </h2>"

        txt_html = txt_html & "<p> En caso de contener la aplicación algún error, " & txt_aux & " se compromete a resolverlo a la mayor brevedad de tiempo posible, pero no se responsabilizará de los daños directos o indirectos, consecuencia de la utilización o imposibilidad de utilización de la aplicación, " & _
            "  incluida la pérdida de datos que eventualmente pudiera producirse con ocasión de, o en relación con, el uso del software autorizado.   La posibilidad ofrecida al Usuario de PROBAR ANTES DE COMPRAR, minimiza los riesgos de encontrarse con fallas que puedieran complicar la puesta en marcha.</p> " & _
        " <h2>   RESPONSABILIDAD SOBRE LOS DATOS </h2>" & _
    "<p> La integridad y conservación de los ficheros de datos corre por cuenta exclusiva del usuario," & _
    " quien deberá obtener y mantener una copia de seguridad de sus datos. " & _
    " Para facilitar la realización de copias se seguridad, el software cuanta con una funcion para realizar copias de seguridad.</p>" & _
        " <h2>ALCANCES DE LA RESPONSABILIDAD DE SIMPLE  " & txt_aux & " </h2>"

        txt_html = txt_html & " <p> La responsabilidad de " & txt_aux & " estará limitada a la substitución del programa defectuoso o" & _
    " como máximo, la implementación de una nueva versión sin cargo. " & _
    "  Esta garantía limitada será nula si el defecto del software es resultado de accidente, abuso o utilización incorrecta.</p>" & _
    "<h2>  REINTEGROS DE DINERO POR INCONFORMIDAD DEL USUARIO </h2>" & _
    "<p> Contando el Usuario con la posibilidad de PROBAR ANTES DE COMPRAR y de realizar todas las consultas que estime necesarias," & _
    "  se considera inviable la posibilidad de reintegros de dinero por disconformidad, " & _
    " errores de interpretación o por diversos motivos que lleven al Usuario a no utilizar la aplicación.</p>" & _
    "<p>  Bajo ninguna circunstancia se realizarán reintegros de dinero por Licencias abonadas cuando el número de serie de habilitación haya sido expedido.</p>" & _
    "<h2> SOPORTE TÉCNICO POST VENTA </h2>" & _
    "<p> El Soporte al Usuario se realizará a través del SST (Sistema de Soporte por Tickets)," & _
    " para lo cual el Usuario deberá solicitar su Usuario y Password de acceso. " & _
    " Dependiendo de la versión de software adquirida, podrá contar con algunos Tickets gratuitos y" & _
    " una vez utilizados podrá adquirir nuevos paquetes de consulta para obtener asistencia." & _
    " Los Tickets de asistencia se responderán ,siempre que sea posible, dentro de los cinco dìas hàbiles de recibidos," & _
    " tomando como horarios de recepciòn de Tickets de Lunes a Viernes de 9:00 a 12:00 hs.<7p>"

        ' Setting DocumentText makes the browser control render the string as a page. The text is
        ' never written to disk.
        WebBrowser1.DocumentText = txt_html


    End Sub

    ''' <summary>
    ''' Aceptar's enabled state follows the checkbox both ways. Unchecking it disables the button
    ''' again, so the date recording in Aceptar_Click stays reachable only while the terms are
    ''' accepted.
    ''' </summary>
    Private Sub Check_aceptar_CheckedChanged(sender As Object, e As EventArgs) Handles Check_aceptar.CheckedChanged
        If Check_aceptar.Checked = True Then
            Aceptar.Enabled = True

        Else
            Aceptar.Enabled = False

        End If
    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(sender As Object, e As EventArgs)



    End Sub
End Class
