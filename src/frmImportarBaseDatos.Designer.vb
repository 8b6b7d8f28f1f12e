<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmImportarBaseDatos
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
        Me.groupResumen = New System.Windows.Forms.GroupBox()
        Me.lblTotal3 = New System.Windows.Forms.Label()
        Me.lblResumen3 = New System.Windows.Forms.Label()
        Me.lblTotal2 = New System.Windows.Forms.Label()
        Me.lblResumen2 = New System.Windows.Forms.Label()
        Me.lblTotal1 = New System.Windows.Forms.Label()
        Me.lblResumen1 = New System.Windows.Forms.Label()
        Me.cmdImportar = New System.Windows.Forms.Button()
        Me.openDialog = New System.Windows.Forms.OpenFileDialog()
        Me.progImport = New System.Windows.Forms.ProgressBar()
        Me.groupOrigen.SuspendLayout()
        Me.groupResumen.SuspendLayout()
        Me.SuspendLayout()
        '
        'groupOrigen
        '
        Me.groupOrigen.Controls.Add(Me.cmdOpen)
        Me.groupOrigen.Controls.Add(Me.txtRuta)
        Me.groupOrigen.Controls.Add(Me.lblRutaArchivo)
        Me.groupOrigen.Controls.Add(Me.groupResumen)
        Me.groupOrigen.Location = New System.Drawing.Point(12, 12)
        Me.groupOrigen.Name = "groupOrigen"
        Me.groupOrigen.Size = New System.Drawing.Size(396, 279)
        Me.groupOrigen.TabIndex = 0
        Me.groupOrigen.TabStop = False
        Me.groupOrigen.Text = "Origen de la base de datos"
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
        'groupResumen
        '
        Me.groupResumen.Controls.Add(Me.lblTotal3)
        Me.groupResumen.Controls.Add(Me.lblResumen3)
        Me.groupResumen.Controls.Add(Me.lblTotal2)
        Me.groupResumen.Controls.Add(Me.lblResumen2)
        Me.groupResumen.Controls.Add(Me.lblTotal1)
        Me.groupResumen.Controls.Add(Me.lblResumen1)
        Me.groupResumen.Location = New System.Drawing.Point(15, 109)
        Me.groupResumen.Name = "groupResumen"
        Me.groupResumen.Size = New System.Drawing.Size(362, 152)
        Me.groupResumen.TabIndex = 2
        Me.groupResumen.TabStop = False
        Me.groupResumen.Text = "Resumen"
        '
        'lblTotal3
        '
        Me.lblTotal3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTotal3.Location = New System.Drawing.Point(281, 88)
        Me.lblTotal3.Name = "lblTotal3"
        Me.lblTotal3.Size = New System.Drawing.Size(75, 16)
        Me.lblTotal3.TabIndex = 5
        Me.lblTotal3.Text = "0"
        Me.lblTotal3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblResumen3
        '
        Me.lblResumen3.Location = New System.Drawing.Point(13, 89)
        Me.lblResumen3.Name = "lblResumen3"
        Me.lblResumen3.Size = New System.Drawing.Size(262, 16)
        Me.lblResumen3.TabIndex = 4
        Me.lblResumen3.Text = "Total de visitas encontradas"
        Me.lblResumen3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblTotal2
        '
        Me.lblTotal2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTotal2.Location = New System.Drawing.Point(281, 63)
        Me.lblTotal2.Name = "lblTotal2"
        Me.lblTotal2.Size = New System.Drawing.Size(75, 16)
        Me.lblTotal2.TabIndex = 3
        Me.lblTotal2.Text = "0"
        Me.lblTotal2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblResumen2
        '
        Me.lblResumen2.Location = New System.Drawing.Point(13, 64)
        Me.lblResumen2.Name = "lblResumen2"
        Me.lblResumen2.Size = New System.Drawing.Size(262, 16)
        Me.lblResumen2.TabIndex = 2
        Me.lblResumen2.Text = "Total de lecturas encontradas"
        Me.lblResumen2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblTotal1
        '
        Me.lblTotal1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTotal1.Location = New System.Drawing.Point(281, 36)
        Me.lblTotal1.Name = "lblTotal1"
        Me.lblTotal1.Size = New System.Drawing.Size(75, 16)
        Me.lblTotal1.TabIndex = 1
        Me.lblTotal1.Text = "0"
        Me.lblTotal1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblResumen1
        '
        Me.lblResumen1.Location = New System.Drawing.Point(13, 37)
        Me.lblResumen1.Name = "lblResumen1"
        Me.lblResumen1.Size = New System.Drawing.Size(262, 16)
        Me.lblResumen1.TabIndex = 0
        Me.lblResumen1.Text = "Total de pacientes encontrados"
        Me.lblResumen1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'cmdImportar
        '
        Me.cmdImportar.Enabled = False
        Me.cmdImportar.Location = New System.Drawing.Point(214, 311)
        Me.cmdImportar.Name = "cmdImportar"
        Me.cmdImportar.Size = New System.Drawing.Size(193, 25)
        Me.cmdImportar.TabIndex = 1
        Me.cmdImportar.Text = "Importar"
        Me.cmdImportar.UseVisualStyleBackColor = True
        '
        'openDialog
        '
        Me.openDialog.Filter = "Microsoft Access *.mdb|*.mdb"
        Me.openDialog.Title = "Seleccione la base de datos Access de Origen..."
        '
        'progImport
        '
        Me.progImport.Location = New System.Drawing.Point(9, 343)
        Me.progImport.Name = "progImport"
        Me.progImport.Size = New System.Drawing.Size(399, 17)
        Me.progImport.TabIndex = 2
        Me.progImport.Visible = False
        '
        'frmImportarBaseDatos
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(420, 362)
        Me.Controls.Add(Me.progImport)
        Me.Controls.Add(Me.cmdImportar)
        Me.Controls.Add(Me.groupOrigen)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmImportarBaseDatos"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Importar datos de Versión 1.0"
        Me.groupOrigen.ResumeLayout(False)
        Me.groupOrigen.PerformLayout()
        Me.groupResumen.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents groupOrigen As System.Windows.Forms.GroupBox
    Friend WithEvents groupResumen As System.Windows.Forms.GroupBox
    Friend WithEvents lblRutaArchivo As System.Windows.Forms.Label
    Friend WithEvents txtRuta As System.Windows.Forms.TextBox
    Friend WithEvents cmdOpen As System.Windows.Forms.Button
    Friend WithEvents cmdImportar As System.Windows.Forms.Button
    Friend WithEvents lblResumen1 As System.Windows.Forms.Label
    Friend WithEvents lblTotal1 As System.Windows.Forms.Label
    Friend WithEvents openDialog As System.Windows.Forms.OpenFileDialog
    Friend WithEvents lblTotal2 As System.Windows.Forms.Label
    Friend WithEvents lblResumen2 As System.Windows.Forms.Label
    Friend WithEvents lblTotal3 As System.Windows.Forms.Label
    Friend WithEvents lblResumen3 As System.Windows.Forms.Label
    Friend WithEvents progImport As System.Windows.Forms.ProgressBar
End Class
