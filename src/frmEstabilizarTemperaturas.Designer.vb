<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEstabilizarTemperaturas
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
        Me.StatusStrip = New System.Windows.Forms.StatusStrip()
        Me.toolState = New System.Windows.Forms.ToolStripStatusLabel()
        Me.toolMensaje = New System.Windows.Forms.ToolStripStatusLabel()
        Me.toolProgBar = New System.Windows.Forms.ToolStripProgressBar()
        Me.lblInfo = New System.Windows.Forms.Label()
        Me.cmdOk = New System.Windows.Forms.Button()
        Me.timerControl = New System.Windows.Forms.Timer(Me.components)
        Me.portCom = New System.IO.Ports.SerialPort(Me.components)
        Me.timerEstabilizador = New System.Windows.Forms.Timer(Me.components)
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.mnuFile = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuReestate = New System.Windows.Forms.ToolStripMenuItem()
        Me.toolTipMensajes = New System.Windows.Forms.ToolTip(Me.components)
        Me.panelCalometro = New System.Windows.Forms.Panel()
        Me.lblTempDer = New System.Windows.Forms.Label()
        Me.lblTempIzq = New System.Windows.Forms.Label()
        Me.lblTitulo = New System.Windows.Forms.Label()
        Me.panelLecturas = New System.Windows.Forms.Panel()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.picSensor = New System.Windows.Forms.PictureBox()
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.LineShape1 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.StatusStrip.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.panelCalometro.SuspendLayout()
        Me.panelLecturas.SuspendLayout()
        CType(Me.picSensor, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'StatusStrip
        '
        Me.StatusStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.toolState, Me.toolMensaje, Me.toolProgBar})
        Me.StatusStrip.Location = New System.Drawing.Point(0, 206)
        Me.StatusStrip.Name = "StatusStrip"
        Me.StatusStrip.Size = New System.Drawing.Size(537, 22)
        Me.StatusStrip.TabIndex = 16
        Me.StatusStrip.Text = "StatusStrip"
        '
        'toolState
        '
        Me.toolState.Image = My.Resources.Resources.No_entry
        Me.toolState.Name = "toolState"
        Me.toolState.Size = New System.Drawing.Size(16, 17)
        '
        'toolMensaje
        '
        Me.toolMensaje.Name = "toolMensaje"
        Me.toolMensaje.Size = New System.Drawing.Size(0, 17)
        '
        'toolProgBar
        '
        Me.toolProgBar.Name = "toolProgBar"
        Me.toolProgBar.Size = New System.Drawing.Size(100, 16)
        Me.toolProgBar.Visible = False
        '
        'lblInfo
        '
        Me.lblInfo.Location = New System.Drawing.Point(271, 38)
        Me.lblInfo.Name = "lblInfo"
        Me.lblInfo.Size = New System.Drawing.Size(254, 50)
        Me.lblInfo.TabIndex = 17
        Me.lblInfo.Text = "Este proceso estabilizará las temperaturas de ambos sensores"
        Me.lblInfo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmdOk
        '
        Me.cmdOk.Image = My.Resources.Resources.OK
        Me.cmdOk.Location = New System.Drawing.Point(292, 118)
        Me.cmdOk.Name = "cmdOk"
        Me.cmdOk.Size = New System.Drawing.Size(222, 50)
        Me.cmdOk.TabIndex = 18
        Me.cmdOk.Text = "Iniciar"
        Me.cmdOk.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdOk.UseVisualStyleBackColor = True
        '
        'timerControl
        '
        Me.timerControl.Enabled = True
        Me.timerControl.Interval = 2000
        '
        'portCom
        '
        '
        'timerEstabilizador
        '
        Me.timerEstabilizador.Interval = 1000
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFile})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(537, 24)
        Me.MenuStrip1.TabIndex = 19
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'mnuFile
        '
        Me.mnuFile.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuReestate})
        Me.mnuFile.Name = "mnuFile"
        Me.mnuFile.Size = New System.Drawing.Size(60, 20)
        Me.mnuFile.Text = "Archivo"
        '
        'mnuReestate
        '
        Me.mnuReestate.Name = "mnuReestate"
        Me.mnuReestate.Size = New System.Drawing.Size(140, 22)
        Me.mnuReestate.Text = "Reestablecer"
        '
        'panelCalometro
        '
        Me.panelCalometro.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panelCalometro.Controls.Add(Me.lblTempDer)
        Me.panelCalometro.Controls.Add(Me.lblTempIzq)
        Me.panelCalometro.Controls.Add(Me.lblTitulo)
        Me.panelCalometro.Controls.Add(Me.panelLecturas)
        Me.panelCalometro.Location = New System.Drawing.Point(17, 38)
        Me.panelCalometro.Name = "panelCalometro"
        Me.panelCalometro.Size = New System.Drawing.Size(248, 133)
        Me.panelCalometro.TabIndex = 20
        '
        'lblTempDer
        '
        Me.lblTempDer.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTempDer.ForeColor = System.Drawing.Color.Blue
        Me.lblTempDer.Location = New System.Drawing.Point(138, 101)
        Me.lblTempDer.Name = "lblTempDer"
        Me.lblTempDer.Size = New System.Drawing.Size(105, 27)
        Me.lblTempDer.TabIndex = 4
        Me.lblTempDer.Text = "0"
        Me.lblTempDer.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTempIzq
        '
        Me.lblTempIzq.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTempIzq.ForeColor = System.Drawing.Color.Blue
        Me.lblTempIzq.Location = New System.Drawing.Point(3, 101)
        Me.lblTempIzq.Name = "lblTempIzq"
        Me.lblTempIzq.Size = New System.Drawing.Size(115, 27)
        Me.lblTempIzq.TabIndex = 3
        Me.lblTempIzq.Text = "0"
        Me.lblTempIzq.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblTitulo
        '
        Me.lblTitulo.AutoSize = True
        Me.lblTitulo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitulo.Location = New System.Drawing.Point(85, 4)
        Me.lblTitulo.Name = "lblTitulo"
        Me.lblTitulo.Size = New System.Drawing.Size(85, 13)
        Me.lblTitulo.TabIndex = 2
        Me.lblTitulo.Text = "Neuro calometro"
        '
        'panelLecturas
        '
        Me.panelLecturas.BackColor = System.Drawing.Color.White
        Me.panelLecturas.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panelLecturas.Controls.Add(Me.Panel7)
        Me.panelLecturas.Controls.Add(Me.Panel6)
        Me.panelLecturas.Controls.Add(Me.Panel5)
        Me.panelLecturas.Controls.Add(Me.Panel1)
        Me.panelLecturas.Controls.Add(Me.Panel3)
        Me.panelLecturas.Controls.Add(Me.Panel2)
        Me.panelLecturas.Controls.Add(Me.Label3)
        Me.panelLecturas.Controls.Add(Me.Label2)
        Me.panelLecturas.Controls.Add(Me.picSensor)
        Me.panelLecturas.Controls.Add(Me.ShapeContainer1)
        Me.panelLecturas.Controls.Add(Me.Panel4)
        Me.panelLecturas.Location = New System.Drawing.Point(3, 25)
        Me.panelLecturas.Name = "panelLecturas"
        Me.panelLecturas.Size = New System.Drawing.Size(240, 73)
        Me.panelLecturas.TabIndex = 1
        '
        'Panel7
        '
        Me.Panel7.BackColor = System.Drawing.Color.Yellow
        Me.Panel7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel7.Location = New System.Drawing.Point(61, 29)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(29, 14)
        Me.Panel7.TabIndex = 17
        '
        'Panel6
        '
        Me.Panel6.BackColor = System.Drawing.Color.Yellow
        Me.Panel6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel6.Location = New System.Drawing.Point(148, 29)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(27, 14)
        Me.Panel6.TabIndex = 16
        '
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.Color.Red
        Me.Panel5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel5.Location = New System.Drawing.Point(200, 29)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(27, 14)
        Me.Panel5.TabIndex = 14
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Location = New System.Drawing.Point(175, 29)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(27, 14)
        Me.Panel1.TabIndex = 13
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.Location = New System.Drawing.Point(35, 29)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(27, 14)
        Me.Panel3.TabIndex = 6
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.Red
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Location = New System.Drawing.Point(9, 29)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(27, 14)
        Me.Panel2.TabIndex = 5
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(208, 13)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(25, 13)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "1.0"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(7, 13)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(25, 13)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "1.0"
        '
        'picSensor
        '
        Me.picSensor.Image = My.Resources.Resources.triangulo
        Me.picSensor.Location = New System.Drawing.Point(107, 44)
        Me.picSensor.Name = "picSensor"
        Me.picSensor.Size = New System.Drawing.Size(28, 20)
        Me.picSensor.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picSensor.TabIndex = 11
        Me.picSensor.TabStop = False
        '
        'ShapeContainer1
        '
        Me.ShapeContainer1.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.LineShape1})
        Me.ShapeContainer1.Size = New System.Drawing.Size(238, 71)
        Me.ShapeContainer1.TabIndex = 15
        Me.ShapeContainer1.TabStop = False
        '
        'LineShape1
        '
        Me.LineShape1.Name = "LineShape1"
        Me.LineShape1.X1 = 121
        Me.LineShape1.X2 = 121
        Me.LineShape1.Y1 = 3
        Me.LineShape1.Y2 = 42
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.LimeGreen
        Me.Panel4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel4.Location = New System.Drawing.Point(89, 29)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(63, 14)
        Me.Panel4.TabIndex = 7
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Blue
        Me.Label1.Location = New System.Drawing.Point(17, 179)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(105, 27)
        Me.Label1.TabIndex = 5
        Me.Label1.Text = "0"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label1.Visible = False
        '
        'frmEstabilizarTemperaturas
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(537, 228)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.panelCalometro)
        Me.Controls.Add(Me.cmdOk)
        Me.Controls.Add(Me.lblInfo)
        Me.Controls.Add(Me.StatusStrip)
        Me.Controls.Add(Me.MenuStrip1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MainMenuStrip = Me.MenuStrip1
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmEstabilizarTemperaturas"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Estabilizar temperaturas"
        Me.StatusStrip.ResumeLayout(False)
        Me.StatusStrip.PerformLayout()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.panelCalometro.ResumeLayout(False)
        Me.panelCalometro.PerformLayout()
        Me.panelLecturas.ResumeLayout(False)
        Me.panelLecturas.PerformLayout()
        CType(Me.picSensor, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents StatusStrip As System.Windows.Forms.StatusStrip
    Friend WithEvents toolState As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents toolMensaje As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents toolProgBar As System.Windows.Forms.ToolStripProgressBar
    Friend WithEvents lblInfo As System.Windows.Forms.Label
    Friend WithEvents cmdOk As System.Windows.Forms.Button
    Friend WithEvents timerControl As System.Windows.Forms.Timer
    Friend WithEvents portCom As System.IO.Ports.SerialPort
    Friend WithEvents timerEstabilizador As System.Windows.Forms.Timer
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents mnuFile As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuReestate As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents toolTipMensajes As System.Windows.Forms.ToolTip
    Friend WithEvents panelCalometro As System.Windows.Forms.Panel
    Friend WithEvents lblTempDer As System.Windows.Forms.Label
    Friend WithEvents lblTempIzq As System.Windows.Forms.Label
    Friend WithEvents lblTitulo As System.Windows.Forms.Label
    Friend WithEvents panelLecturas As System.Windows.Forms.Panel
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents picSensor As System.Windows.Forms.PictureBox
    Private WithEvents ShapeContainer1 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Private WithEvents LineShape1 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents Label1 As System.Windows.Forms.Label
End Class
