''' <summary>
''' The start form. It hides itself and opens the main window; closing the main window closes this
''' hidden form too (frmPacientes_FormClosing), and with it the program.
''' </summary>
Public Class Inicio
    Inherits System.Windows.Forms.Form

    Private Sub Inicio_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Me.Hide()
        frmPacientes.Show()
    End Sub

End Class
