<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmLecturas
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
        Me.components = New System.ComponentModel.Container()
        Me.lblMensaje = New System.Windows.Forms.Label()
        Me.lblDistancia = New System.Windows.Forms.Label()
        Me.picLectura = New System.Windows.Forms.PictureBox()
        Me.chkLineas = New System.Windows.Forms.CheckBox()
        Me.cmdAceptar = New System.Windows.Forms.Button()
        Me.StatusStrip = New System.Windows.Forms.StatusStrip()
        Me.toolState = New System.Windows.Forms.ToolStripStatusLabel()
        Me.portCom = New System.IO.Ports.SerialPort(Me.components)
        Me.timerControl = New System.Windows.Forms.Timer(Me.components)
        CType(Me.picLectura, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StatusStrip.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblMensaje
        '
        Me.lblMensaje.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMensaje.ForeColor = System.Drawing.Color.Blue
        Me.lblMensaje.Location = New System.Drawing.Point(12, 9)
        Me.lblMensaje.Name = "lblMensaje"
        Me.lblMensaje.Size = New System.Drawing.Size(360, 60)
        Me.lblMensaje.TabIndex = 0
        Me.lblMensaje.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblDistancia
        '
        Me.lblDistancia.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDistancia.Location = New System.Drawing.Point(12, 72)
        Me.lblDistancia.Name = "lblDistancia"
        Me.lblDistancia.Size = New System.Drawing.Size(360, 23)
        Me.lblDistancia.TabIndex = 1
        Me.lblDistancia.Text = "0"
        Me.lblDistancia.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'picLectura
        '
        Me.picLectura.BackColor = System.Drawing.Color.Black
        Me.picLectura.Location = New System.Drawing.Point(12, 98)
        Me.picLectura.Name = "picLectura"
        Me.picLectura.Size = New System.Drawing.Size(360, 360)
        Me.picLectura.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picLectura.TabIndex = 2
        Me.picLectura.TabStop = False
        '
        'chkLineas
        '
        Me.chkLineas.AutoSize = True
        Me.chkLineas.Location = New System.Drawing.Point(12, 472)
        Me.chkLineas.Name = "chkLineas"
        Me.chkLineas.Size = New System.Drawing.Size(112, 17)
        Me.chkLineas.TabIndex = 3
        Me.chkLineas.Text = "Ver gráfico líneas"
        Me.chkLineas.UseVisualStyleBackColor = True
        '
        'cmdAceptar
        '
        Me.cmdAceptar.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.cmdAceptar.Enabled = False
        Me.cmdAceptar.Location = New System.Drawing.Point(272, 466)
        Me.cmdAceptar.Name = "cmdAceptar"
        Me.cmdAceptar.Size = New System.Drawing.Size(100, 28)
        Me.cmdAceptar.TabIndex = 4
        Me.cmdAceptar.Text = "Aceptar"
        Me.cmdAceptar.UseVisualStyleBackColor = True
        '
        'StatusStrip
        '
        Me.StatusStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.toolState})
        Me.StatusStrip.Location = New System.Drawing.Point(0, 505)
        Me.StatusStrip.Name = "StatusStrip"
        Me.StatusStrip.Size = New System.Drawing.Size(384, 22)
        Me.StatusStrip.TabIndex = 5
        Me.StatusStrip.Text = "StatusStrip"
        '
        'toolState
        '
        Me.toolState.Name = "toolState"
        Me.toolState.Size = New System.Drawing.Size(0, 17)
        '
        'timerControl
        '
        Me.timerControl.Enabled = True
        Me.timerControl.Interval = 2000
        '
        'frmLecturas
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(384, 527)
        Me.Controls.Add(Me.StatusStrip)
        Me.Controls.Add(Me.cmdAceptar)
        Me.Controls.Add(Me.chkLineas)
        Me.Controls.Add(Me.picLectura)
        Me.Controls.Add(Me.lblDistancia)
        Me.Controls.Add(Me.lblMensaje)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmLecturas"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Escaneo"
        CType(Me.picLectura, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StatusStrip.ResumeLayout(False)
        Me.StatusStrip.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblMensaje As System.Windows.Forms.Label
    Friend WithEvents lblDistancia As System.Windows.Forms.Label
    Friend WithEvents picLectura As System.Windows.Forms.PictureBox
    Friend WithEvents chkLineas As System.Windows.Forms.CheckBox
    Friend WithEvents cmdAceptar As System.Windows.Forms.Button
    Friend WithEvents StatusStrip As System.Windows.Forms.StatusStrip
    Friend WithEvents toolState As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents portCom As System.IO.Ports.SerialPort
    Friend WithEvents timerControl As System.Windows.Forms.Timer
End Class
