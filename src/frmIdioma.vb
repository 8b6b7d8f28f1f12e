''' <summary>
''' Lets the user choose the interface language, stored as a culture name under Config/Idioma in the
''' product's per-user settings. Load checks the option matching the saved value; OK saves the
''' checked option and closes the dialog with DialogResult.OK.
''' </summary>
Public Class frmIdioma

    Private Sub cmdOK_Click(sender As Object, e As EventArgs) Handles cmdOK.Click
        ' Stays empty, and is saved empty, when no option is checked.
        Dim idioma As String = ""
        If optES.Checked Then
            idioma = "es-AR"
        ElseIf optUS.Checked Then
            idioma = "en-US"
        ElseIf optPOR.Checked Then
            idioma = "pt-BR"
        ElseIf optFR.Checked Then
            idioma = "fr-FR"
        End If
        SaveSetting(Application.ProductName, "Config", "Idioma", idioma)
        DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub frmIdioma_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim idioma As String = GetSetting(Application.ProductName, "Config", "Idioma", "es-AR")
        If idioma = "es-AR" Then
            optES.Checked = True
        ElseIf idioma = "en-US" Then
            optUS.Checked = True
        ElseIf idioma = "pt-BR" Then
            optPOR.Checked = True
        ElseIf idioma = "fr-FR" Then
            optFR.Checked = True
        Else
            ' Any unrecognized stored value falls back to Spanish.
            optES.Checked = True
        End If
        cmdOK.Text = My.Resources.Recurso.Guardar
    End Sub
End Class
