<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPuertoCOM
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
        Me.portCOM = New System.IO.Ports.SerialPort(Me.components)
        Me.groupConfiguracion = New System.Windows.Forms.GroupBox()
        Me.chkAutomatico = New System.Windows.Forms.CheckBox()
        Me.cmdVerificar = New System.Windows.Forms.Button()
        Me.lblInfoPuerto = New System.Windows.Forms.Label()
        Me.cboPuertos = New System.Windows.Forms.ComboBox()
        Me.cmdOK = New System.Windows.Forms.Button()
        Me.timerControl = New System.Windows.Forms.Timer(Me.components)
        Me.groupConfiguracion.SuspendLayout()
        Me.SuspendLayout()
        '
        'portCOM
        '
        Me.portCOM.BaudRate = 2400
        Me.portCOM.PortName = "COM4"
        '
        'groupConfiguracion
        '
        Me.groupConfiguracion.Controls.Add(Me.chkAutomatico)
        Me.groupConfiguracion.Controls.Add(Me.cmdVerificar)
        Me.groupConfiguracion.Controls.Add(Me.lblInfoPuerto)
        Me.groupConfiguracion.Controls.Add(Me.cboPuertos)
        Me.groupConfiguracion.Location = New System.Drawing.Point(12, 12)
        Me.groupConfiguracion.Name = "groupConfiguracion"
        Me.groupConfiguracion.Size = New System.Drawing.Size(321, 236)
        Me.groupConfiguracion.TabIndex = 0
        Me.groupConfiguracion.TabStop = False
        Me.groupConfiguracion.Text = "Configuración"
        '
        'chkAutomatico
        '
        Me.chkAutomatico.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkAutomatico.Location = New System.Drawing.Point(63, 101)
        Me.chkAutomatico.Name = "chkAutomatico"
        Me.chkAutomatico.Size = New System.Drawing.Size(238, 43)
        Me.chkAutomatico.TabIndex = 5
        Me.chkAutomatico.Text = "Dejar que el sistema detecte el puerto del scanner automaticamente"
        Me.chkAutomatico.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkAutomatico.UseVisualStyleBackColor = True
        '
        'cmdVerificar
        '
        Me.cmdVerificar.Location = New System.Drawing.Point(167, 59)
        Me.cmdVerificar.Name = "cmdVerificar"
        Me.cmdVerificar.Size = New System.Drawing.Size(134, 21)
        Me.cmdVerificar.TabIndex = 2
        Me.cmdVerificar.Text = "Comprobar puerto"
        Me.cmdVerificar.UseVisualStyleBackColor = True
        '
        'lblInfoPuerto
        '
        Me.lblInfoPuerto.Location = New System.Drawing.Point(8, 36)
        Me.lblInfoPuerto.Name = "lblInfoPuerto"
        Me.lblInfoPuerto.Size = New System.Drawing.Size(153, 17)
        Me.lblInfoPuerto.TabIndex = 4
        Me.lblInfoPuerto.Text = "Puertos serie disponibles"
        Me.lblInfoPuerto.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'cboPuertos
        '
        Me.cboPuertos.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPuertos.FormattingEnabled = True
        Me.cboPuertos.Location = New System.Drawing.Point(167, 32)
        Me.cboPuertos.Name = "cboPuertos"
        Me.cboPuertos.Size = New System.Drawing.Size(134, 21)
        Me.cboPuertos.TabIndex = 1
        '
        'cmdOK
        '
        Me.cmdOK.Location = New System.Drawing.Point(193, 263)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.Size = New System.Drawing.Size(140, 31)
        Me.cmdOK.TabIndex = 3
        Me.cmdOK.Text = "Guardar cambios"
        Me.cmdOK.UseVisualStyleBackColor = True
        '
        'timerControl
        '
        Me.timerControl.Interval = 5000
        '
        'frmPuertoCOM
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(347, 306)
        Me.Controls.Add(Me.cmdOK)
        Me.Controls.Add(Me.groupConfiguracion)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmPuertoCOM"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Configuración del puerto de comuncaciones"
        Me.groupConfiguracion.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents portCOM As System.IO.Ports.SerialPort
    Friend WithEvents groupConfiguracion As System.Windows.Forms.GroupBox
    Friend WithEvents cmdVerificar As System.Windows.Forms.Button
    Friend WithEvents lblInfoPuerto As System.Windows.Forms.Label
    Friend WithEvents cboPuertos As System.Windows.Forms.ComboBox
    Friend WithEvents cmdOK As System.Windows.Forms.Button
    Friend WithEvents chkAutomatico As System.Windows.Forms.CheckBox
    Friend WithEvents timerControl As System.Windows.Forms.Timer
End Class
