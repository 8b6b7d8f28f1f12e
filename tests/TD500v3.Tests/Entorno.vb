<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>What the tests share: the program's database opened as main() opens it, and answering dialogs.</summary>
Public Module Entorno
    ''' <summary>The program's name, under which it keeps its settings.</summary>
    Public Const Programa As String = "TD500v3"

    ''' <summary>The database main() opened.</summary>
    Public ReadOnly Property RutaBase As String
        Get
            Return stringConexionSQL.Substring("data source=".Length)
        End Get
    End Property

    ''' <summary>Runs modFunctions.main() past the first start, on a new copy of the seed database.</summary>
    Public Sub AbrirBaseNueva()
        SaveSetting(Programa, "Config", "First", "0")
        ' No scanner port chosen yet, as on a new machine.
        SaveSetting(Programa, "Config", "PortCOM", "")
        SaveSetting(Programa, "Config", "AutoPort", "0")
        Assert.True(modFunctions.main())
        File.Delete(RutaBase)
        Assert.True(modFunctions.main())
    End Sub

    ''' <summary>The main window as the program opens it, on a new database.</summary>
    Public Function VentanaNueva() As frmPacientes
        AbrirBaseNueva()
        Dim f As New frmPacientes
        f.Show()
        Return f
    End Function

    ''' <summary>Runs accion and, once it shows a dialog of type T, hands that dialog to enDialogo.</summary>
    Public Sub EnDialogo(Of T As Form)(ByVal accion As Action, ByVal enDialogo As Action(Of T))
        ConReloj(accion, Sub(reloj, e)
                             Dim d = Application.OpenForms.OfType(Of T)().FirstOrDefault(Function(x) x.Modal AndAlso x.Visible)
                             If d Is Nothing Then Return
                             CType(reloj, Windows.Forms.Timer).Stop()
                             enDialogo(d)
                         End Sub)
    End Sub

    ''' <summary>Runs accion while a timer calls alTick every 200 ms.</summary>
    Private Sub ConReloj(ByVal accion As Action, ByVal alTick As EventHandler)
        Dim reloj As New Windows.Forms.Timer With {.Interval = 200}
        AddHandler reloj.Tick, alTick
        reloj.Start()
        Try
            accion()
        Finally
            reloj.Stop()
        End Try
    End Sub

    ''' <summary>
    ''' Answers the dialogs that open while accion runs (MsgBox, or a form shown with ShowDialog), one
    ''' result each, in order. Returns what each dialog showed: its caption and its message, or its controls' texts.
    ''' </summary>
    Public Function Responder(ByVal accion As Action, ParamArray respuestas As DialogResult()) As List(Of String)
        Dim vistos As New List(Of String)
        Dim pendientes As New Queue(Of DialogResult)(respuestas)
        ' A dialog already answered may still be on screen at the next tick: it is not answered twice.
        Dim respondido As Form = Nothing
        ConReloj(accion, Sub()
                             Dim dialogo = Application.OpenForms.Cast(Of Form).LastOrDefault(Function(f) f.Modal AndAlso f.Visible)
                             If pendientes.Count = 0 OrElse dialogo Is Nothing OrElse dialogo Is respondido Then Return
                             respondido = dialogo
                             ' Mono's MessageBox draws its text itself and keeps it in msgbox_text.
                             Dim mensaje = dialogo.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                             vistos.Add(dialogo.Text & ": " & If(mensaje IsNot Nothing, CStr(mensaje.GetValue(dialogo)), String.Join(" ", dialogo.Controls.Cast(Of Control).Select(Function(c) c.Text))))
                             dialogo.DialogResult = pendientes.Dequeue()
                         End Sub)
        Return vistos
    End Function

    ''' <summary>Counts the rows of tabla in the open database.</summary>
    Public Function Contar(ByVal tabla As String) As Integer
        Using conexion As New SQLiteConnection(stringConexionSQL)
            conexion.Open()
            Return CInt(New SQLiteCommand("SELECT Count(*) FROM " & tabla, conexion).ExecuteScalar())
        End Using
    End Function
End Module
