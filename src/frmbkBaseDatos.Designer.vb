<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmbkBaseDatos
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.groupOrigen = New System.Windows.Forms.GroupBox()
        Me.cmdOpen = New System.Windows.Forms.Button()
        Me.txtRuta = New System.Windows.Forms.TextBox()
        Me.lblRutaArchivo = New System.Windows.Forms.Label()
        Me.cmdImportar = New System.Windows.Forms.Button()
        Me.openDialog = New System.Windows.Forms.OpenFileDialog()
        Me.progImport = New System.Windows.Forms.ProgressBar()
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.groupOrigen.SuspendLayout()
        Me.SuspendLayout()
        '
        'groupOrigen
        '
        Me.groupOrigen.Controls.Add(Me.cmdOpen)
        Me.groupOrigen.Controls.Add(Me.txtRuta)
        Me.groupOrigen.Controls.Add(Me.lblRutaArchivo)
        Me.groupOrigen.Location = New System.Drawing.Point(12, 12)
        Me.groupOrigen.Name = "groupOrigen"
        Me.groupOrigen.Size = New System.Drawing.Size(396, 81)
        Me.groupOrigen.TabIndex = 0
        Me.groupOrigen.TabStop = False
        Me.groupOrigen.Text = "Destino de la base de datos"
        '
        'cmdOpen
        '
        Me.cmdOpen.Location = New System.Drawing.Point(347, 44)
        Me.cmdOpen.Name = "cmdOpen"
        Me.cmdOpen.Size = New System.Drawing.Size(30, 23)
        Me.cmdOpen.TabIndex = 5
        Me.cmdOpen.Text = "..."
        Me.cmdOpen.UseVisualStyleBackColor = True
        '
        'txtRuta
        '
        Me.txtRuta.Location = New System.Drawing.Point(15, 47)
        Me.txtRuta.Name = "txtRuta"
        Me.txtRuta.ReadOnly = True
        Me.txtRuta.Size = New System.Drawing.Size(326, 20)
        Me.txtRuta.TabIndex = 4
        '
        'lblRutaArchivo
        '
        Me.lblRutaArchivo.AutoSize = True
        Me.lblRutaArchivo.Location = New System.Drawing.Point(12, 31)
        Me.lblRutaArchivo.Name = "lblRutaArchivo"
        Me.lblRutaArchivo.Size = New System.Drawing.Size(85, 13)
        Me.lblRutaArchivo.TabIndex = 3
        Me.lblRutaArchivo.Text = "Ruta del archivo"
        '
        'cmdImportar
        '
        Me.cmdImportar.Location = New System.Drawing.Point(215, 99)
        Me.cmdImportar.Name = "cmdImportar"
        Me.cmdImportar.Size = New System.Drawing.Size(193, 25)
        Me.cmdImportar.TabIndex = 1
        Me.cmdImportar.Text = "Guardar"
        Me.cmdImportar.UseVisualStyleBackColor = True
        '
        'openDialog
        '
        Me.openDialog.AddExtension = False
        Me.openDialog.Title = "Back Up base de datos "
        '
        'progImport
        '
        Me.progImport.Location = New System.Drawing.Point(9, 130)
        Me.progImport.Name = "progImport"
        Me.progImport.Size = New System.Drawing.Size(399, 17)
        Me.progImport.TabIndex = 2
        Me.progImport.Visible = False
        '
        'frmbkBaseDatos
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(420, 159)
        Me.Controls.Add(Me.progImport)
        Me.Controls.Add(Me.cmdImportar)
        Me.Controls.Add(Me.groupOrigen)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmbkBaseDatos"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Guardar Base de Datos"
        Me.groupOrigen.ResumeLayout(False)
        Me.groupOrigen.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents groupOrigen As System.Windows.Forms.GroupBox
    Friend WithEvents lblRutaArchivo As System.Windows.Forms.Label
    Friend WithEvents txtRuta As System.Windows.Forms.TextBox
    Friend WithEvents cmdOpen As System.Windows.Forms.Button
    Friend WithEvents cmdImportar As System.Windows.Forms.Button
    Friend WithEvents openDialog As System.Windows.Forms.OpenFileDialog
    Friend WithEvents progImport As System.Windows.Forms.ProgressBar
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog

End Class
