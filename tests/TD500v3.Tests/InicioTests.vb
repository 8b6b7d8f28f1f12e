Imports System.Globalization
Imports System.Threading

Public Class InicioTests
    <Fact>
    Public Sub El_programa_arranca_por_Inicio_abre_la_ventana_en_el_idioma_guardado_y_termina_al_cerrarla()
        AbrirBaseNueva()
        ' The saved language is en-US so the menu text can be told from es-AR, which the Finally
        ' block writes back for later tests.
        SaveSetting(Programa, "Config", "Idioma", "en-US")
        ' The run may switch this thread's cultures, so both are kept here and put back in
        ' Finally, leaving other tests on this thread unaffected.
        Dim culturas = {Thread.CurrentThread.CurrentCulture, Thread.CurrentThread.CurrentUICulture}
        Dim inicioOculto As Boolean, archivo As String = Nothing, activar As Boolean
        ' The main window Inicio shows: its default instance.
        Dim principal = Global.TD500v3.My.MyProject.Forms.frmPacientes
        ' Run returns only when the application ends, so the handler records the state while the
        ' window is shown and then closes it; closing the main window is what lets Run return and
        ' the asserts run.
        AddHandler principal.Shown, Sub()
                                        inicioOculto = Not Application.OpenForms.OfType(Of Inicio)().Single().Visible
                                        archivo = principal.mnuFile.Text
                                        ' Without a licence the activation menu stays enabled.
                                        activar = principal.ActivarToolStripMenuItem.Enabled
                                        principal.Close()
                                    End Sub
        Try
            ' Run blocks this thread until the application exits; the empty array is an empty
            ' command line.
            Call New Global.TD500v3.My.MyApplication().Run({})
        Finally
            SaveSetting(Programa, "Config", "Idioma", "es-AR")
            Thread.CurrentThread.CurrentCulture = culturas(0)
            Thread.CurrentThread.CurrentUICulture = culturas(1)
        End Try
        Assert.True(inicioOculto)
        ' The menu text must equal the en-US resource and differ from the es-AR one, so the saved
        ' language really was applied.
        Assert.Equal(Global.TD500v3.My.Resources.Recurso.ResourceManager.GetString("Archivo", New CultureInfo("en-US")), archivo)
        Assert.NotEqual(Global.TD500v3.My.Resources.Recurso.ResourceManager.GetString("Archivo", New CultureInfo("es-AR")), archivo)
        Assert.True(activar)
        ' Nothing the run opened may still be listed as open once it returns.
        Assert.Empty(Application.OpenForms)
    End Sub
End Class
