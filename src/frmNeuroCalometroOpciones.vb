''' <summary>
''' Options dialog that loads a stored sound level (a track-bar position, default "4") from the
''' user's settings, shows it as a value from 0.4 to 1.0, and on save writes the position back and
''' sets the dialog result to OK.
''' </summary>
Public Class frmNeuroCalometroOpciones
  Private Sub trackBarSound_Scroll(sender As Object, e As EventArgs) Handles trackBarSound.Scroll
    ' Position n shows 0.4 + 0.1·n, so 3 gives "0.7"; any other value leaves the label unchanged.
    If trackBarSound.Value = 0 Then
      lblInfo.Text = "0.4"
    ElseIf trackBarSound.Value = 1 Then
      lblInfo.Text = "0.5"
    ElseIf trackBarSound.Value = 2 Then
      lblInfo.Text = "0.6"
    ElseIf trackBarSound.Value = 3 Then
      lblInfo.Text = "0.7"
    ElseIf trackBarSound.Value = 4 Then
      lblInfo.Text = "0.8"
    ElseIf trackBarSound.Value = 5 Then
      lblInfo.Text = "0.9"
    ElseIf trackBarSound.Value = 6 Then
      lblInfo.Text = "1.0"
    End If
  End Sub

  Private Sub frmNeuroCalometroOpciones_Load(sender As Object, e As EventArgs) Handles MyBase.Load
    Try
      Me.Text = My.Resources.Recurso.Aviso_acustico
      cmdNuevo.Text = My.Resources.Recurso.Guardar
      ' A non-numeric or out-of-range stored value throws here and is reported by the Catch.
      trackBarSound.Value = Convert.ToInt32(GetSetting(Application.ProductName, "Config", "AcusticSound", "4"))
      ' Setting Value in code does not raise Scroll, so the label is refreshed by calling the
      ' handler directly.
      trackBarSound_Scroll(Nothing, Nothing)
    Catch ex As Exception
      MsgBox(ex.Message, MsgBoxStyle.Exclamation)
    End Try
  End Sub

  Private Sub cmdNuevo_Click(sender As Object, e As EventArgs) Handles cmdNuevo.Click
    Try
      ' This stores the position index, not the displayed number, so the load can assign it back
      ' unchanged.
      SaveSetting(Application.ProductName, "Config", "AcusticSound", CStr(trackBarSound.Value))
      Me.DialogResult = System.Windows.Forms.DialogResult.OK
    Catch ex As Exception
      MsgBox(ex.Message, MsgBoxStyle.Exclamation)
    End Try
  End Sub
End Class
