''' <summary>Scans from the main window, read from the scanner stand-in on the saved port.</summary>
Public Class EscaneosTests
    ''' <summary>The main window with patient Ana, on its scans page, the scanner sending pasos.</summary>
    Private Function Ventana() As frmPacientes
        Dim f = VentanaNueva()
        SaveSetting(Programa, "Config", "PortCOM", Escaner.Puerto)
        f.txtNombre.Text = "Ana"
        Responder(AddressOf f.cmdNuevo.PerformClick, DialogResult.Yes, DialogResult.OK)
        f.tabPacientes.SelectedTab = f.tabEscaneos
        Return f
    End Function

    ''' <summary>Steps of the device: veces lines with the trigger pressed, then three released.</summary>
    Private Function Pasos(ByVal veces As Integer) As String
        Return String.Concat(Enumerable.Repeat("36.4 36.0 1" & vbLf, veces)) & String.Concat(Enumerable.Repeat("36.4 36.0 0" & vbLf, 3))
    End Function

    ''' <summary>
    ''' Runs accion, which opens the scan dialog, and takes the scan once the dialog accepts it, or
    ''' closes the dialog once it shows rechazo. Says what the dialog showed then.
    ''' </summary>
    Private Function Escanear(ByVal accion As Action, Optional ByVal rechazo As String = Nothing) As String
        Dim mensaje As String = Nothing
        EnDialogo(Of frmLecturas)(accion, Sub(d)
                                              Dim listo = Function() If(rechazo Is Nothing, d.cmdAceptar.Enabled, d.lblMensaje.Text = rechazo)
                                              ' A pass of the device may begin mid-press: that scan is too short, the next one whole.
                                              Dim visto = Escaner.Esperar(listo) OrElse Escaner.Esperar(listo)
                                              mensaje = d.lblMensaje.Text
                                              If visto AndAlso rechazo Is Nothing Then d.cmdAceptar.PerformClick() Else d.Close()
                                          End Sub)
        Return mensaje
    End Function

    <Fact>
    Public Sub Fosas_en_el_pre_y_el_post_de_un_par_se_dibujan_en_su_lugar()
        Using escaner As New Escaner(Pasos(35)), f = Ventana()
            Escanear(AddressOf f.cmdEscaneoFosas.PerformClick)
            f.numLecturaSeleccionada = 1
            f.ordenLecturaSeleccionada = "post"
            Escanear(AddressOf f.mnuEscaneoFosas.PerformClick)
            Assert.Equal({"fosas", "fosas"}, {f.cmdAddPre1.Tag, f.cmdAddPost1.Tag})
            Assert.Equal({36.4, 36.4}, {f.S1(0), f.L5(1)})
            Assert.NotNull(f.picPre1.Image)
            Assert.NotNull(f.picPost1.Image)
        End Using
    End Sub

    <Fact>
    Public Sub Un_escaneo_cervical_se_toma_y_uno_corto_se_rechaza()
        Using escaner As New Escaner(Pasos(72)), f = Ventana()
            Assert.Equal(Recurso.Escaneo_Exitoso, Escanear(AddressOf f.cmdEscaneoCervical.PerformClick))
            Assert.Equal("cervical", f.cmdAddPre1.Tag)
            Assert.Equal(36.4, f.C4_I(0))
            Assert.Equal(36.0, f.C4_D(0))
            Assert.NotNull(f.picPre1.Image)

            escaner.Enviar(Pasos(20))
            Assert.Equal(Recurso.Error_Intente_Nuevamente, Escanear(AddressOf f.cmdEscaneoCervical.PerformClick, Recurso.Error_Intente_Nuevamente))
            Assert.Equal("", f.cmdAddPre2.Tag)
        End Using
    End Sub
End Class
