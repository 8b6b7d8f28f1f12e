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
        Assert.True(modFunctions.main())
        File.Delete(RutaBase)
        Assert.True(modFunctions.main())
    End Sub

    ''' <summary>
    ''' Answers the dialogs that open while accion runs (MsgBox, or a form shown with ShowDialog), one
    ''' result each, in order. Returns what each dialog showed: its caption and its controls' texts.
    ''' </summary>
    Public Function Responder(ByVal accion As Action, ParamArray respuestas As DialogResult()) As List(Of String)
        Dim vistos As New List(Of String)
        Dim pendientes As New Queue(Of DialogResult)(respuestas)
        Dim reloj As New Windows.Forms.Timer With {.Interval = 200}
        AddHandler reloj.Tick, Sub()
                                   Dim dialogo = Application.OpenForms.Cast(Of Form).LastOrDefault(Function(f) f.Modal AndAlso f.Visible)
                                   If pendientes.Count = 0 OrElse dialogo Is Nothing Then Return
                                   vistos.Add(dialogo.Text & ": " & String.Join(" ", dialogo.Controls.Cast(Of Control).Select(Function(c) c.Text)))
                                   dialogo.DialogResult = pendientes.Dequeue()
                               End Sub
        reloj.Start()
        Try
            accion()
        Finally
            reloj.Stop()
        End Try
        Return vistos
    End Function
End Module
