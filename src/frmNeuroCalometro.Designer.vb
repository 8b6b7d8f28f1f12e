<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmNeuroCalometro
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
        Me.panelCalometro = New System.Windows.Forms.Panel()
        Me.lblTempDer = New System.Windows.Forms.Label()
        Me.lblTempIzq = New System.Windows.Forms.Label()
        Me.lblTitulo = New System.Windows.Forms.Label()
        Me.panelLecturas = New System.Windows.Forms.Panel()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.picSensor = New System.Windows.Forms.PictureBox()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.LineShape1 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.StatusStrip = New System.Windows.Forms.StatusStrip()
        Me.toolState = New System.Windows.Forms.ToolStripStatusLabel()
        Me.portCom = New System.IO.Ports.SerialPort(Me.components)
        Me.timerControl = New System.Windows.Forms.Timer(Me.components)
        Me.toolTipMensajes = New System.Windows.Forms.ToolTip(Me.components)
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.mnuOpciones = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuAvisoAcustico = New System.Windows.Forms.ToolStripMenuItem()
        Me.panelCalometro.SuspendLayout()
        Me.panelLecturas.SuspendLayout()
        CType(Me.picSensor, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StatusStrip.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'panelCalometro
        '
        Me.panelCalometro.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panelCalometro.Controls.Add(Me.lblTempDer)
        Me.panelCalometro.Controls.Add(Me.lblTempIzq)
        Me.panelCalometro.Controls.Add(Me.lblTitulo)
        Me.panelCalometro.Controls.Add(Me.panelLecturas)
        Me.panelCalometro.Location = New System.Drawing.Point(12, 27)
        Me.panelCalometro.Name = "panelCalometro"
        Me.panelCalometro.Size = New System.Drawing.Size(693, 299)
        Me.panelCalometro.TabIndex = 0
        '
        'lblTempDer
        '
        Me.lblTempDer.Font = New System.Drawing.Font("Microsoft Sans Serif", 27.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTempDer.ForeColor = System.Drawing.Color.Blue
        Me.lblTempDer.Location = New System.Drawing.Point(421, 234)
        Me.lblTempDer.Name = "lblTempDer"
        Me.lblTempDer.Size = New System.Drawing.Size(242, 44)
        Me.lblTempDer.TabIndex = 4
        Me.lblTempDer.Text = "0"
        Me.lblTempDer.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTempIzq
        '
        Me.lblTempIzq.Font = New System.Drawing.Font("Microsoft Sans Serif", 27.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTempIzq.ForeColor = System.Drawing.Color.Blue
        Me.lblTempIzq.Location = New System.Drawing.Point(28, 234)
        Me.lblTempIzq.Name = "lblTempIzq"
        Me.lblTempIzq.Size = New System.Drawing.Size(232, 44)
        Me.lblTempIzq.TabIndex = 3
        Me.lblTempIzq.Text = "0"
        Me.lblTempIzq.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblTitulo
        '
        Me.lblTitulo.AutoSize = True
        Me.lblTitulo.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitulo.Location = New System.Drawing.Point(293, 20)
        Me.lblTitulo.Name = "lblTitulo"
        Me.lblTitulo.Size = New System.Drawing.Size(79, 20)
        Me.lblTitulo.TabIndex = 2
        Me.lblTitulo.Text = "Neuro Cal"
        '
        'panelLecturas
        '
        Me.panelLecturas.BackColor = System.Drawing.Color.White
        Me.panelLecturas.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panelLecturas.Controls.Add(Me.Panel7)
        Me.panelLecturas.Controls.Add(Me.Panel1)
        Me.panelLecturas.Controls.Add(Me.picSensor)
        Me.panelLecturas.Controls.Add(Me.Panel6)
        Me.panelLecturas.Controls.Add(Me.Panel5)
        Me.panelLecturas.Controls.Add(Me.Panel3)
        Me.panelLecturas.Controls.Add(Me.Panel2)
        Me.panelLecturas.Controls.Add(Me.Label3)
        Me.panelLecturas.Controls.Add(Me.Label2)
        Me.panelLecturas.Controls.Add(Me.ShapeContainer1)
        Me.panelLecturas.Controls.Add(Me.Panel4)
        Me.panelLecturas.Location = New System.Drawing.Point(25, 56)
        Me.panelLecturas.Name = "panelLecturas"
        Me.panelLecturas.Size = New System.Drawing.Size(640, 155)
        Me.panelLecturas.TabIndex = 1
        '
        'Panel7
        '
        Me.Panel7.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Panel7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel7.Location = New System.Drawing.Point(150, 59)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(55, 26)
        Me.Panel7.TabIndex = 14
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Yellow
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Location = New System.Drawing.Point(380, 59)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(55, 26)
        Me.Panel1.TabIndex = 13
        '
        'picSensor
        '
        Me.picSensor.Image = My.Resources.Resources.triangulo
        Me.picSensor.Location = New System.Drawing.Point(295, 87)
        Me.picSensor.Name = "picSensor"
        Me.picSensor.Size = New System.Drawing.Size(50, 30)
        Me.picSensor.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picSensor.TabIndex = 11
        Me.picSensor.TabStop = False
        '
        'Panel6
        '
        Me.Panel6.BackColor = System.Drawing.Color.Red
        Me.Panel6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel6.Location = New System.Drawing.Point(490, 59)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(125, 26)
        Me.Panel6.TabIndex = 9
        '
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Panel5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel5.Location = New System.Drawing.Point(435, 59)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(55, 26)
        Me.Panel5.TabIndex = 8
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.Yellow
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.Location = New System.Drawing.Point(205, 59)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(55, 26)
        Me.Panel3.TabIndex = 6
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.Red
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Location = New System.Drawing.Point(25, 59)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(125, 26)
        Me.Panel2.TabIndex = 5
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(589, 16)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(31, 18)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "2.0"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(16, 16)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(31, 18)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "2.0"
        '
        'ShapeContainer1
        '
        Me.ShapeContainer1.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.LineShape1})
        Me.ShapeContainer1.Size = New System.Drawing.Size(638, 153)
        Me.ShapeContainer1.TabIndex = 12
        Me.ShapeContainer1.TabStop = False
        '
        'LineShape1
        '
        Me.LineShape1.BorderWidth = 2
        Me.LineShape1.Name = "LineShape1"
        Me.LineShape1.X1 = 320
        Me.LineShape1.X2 = 320
        Me.LineShape1.Y1 = 1
        Me.LineShape1.Y2 = 83
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.LimeGreen
        Me.Panel4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel4.Location = New System.Drawing.Point(260, 59)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(120, 26)
        Me.Panel4.TabIndex = 7
        '
        'StatusStrip
        '
        Me.StatusStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.toolState})
        Me.StatusStrip.Location = New System.Drawing.Point(0, 343)
        Me.StatusStrip.Name = "StatusStrip"
        Me.StatusStrip.Size = New System.Drawing.Size(717, 22)
        Me.StatusStrip.TabIndex = 12
        Me.StatusStrip.Text = "StatusStrip"
        '
        'toolState
        '
        Me.toolState.AutoToolTip = True
        Me.toolState.Image = My.Resources.Resources.No_entry
        Me.toolState.Name = "toolState"
        Me.toolState.Size = New System.Drawing.Size(16, 17)
        '
        'portCom
        '
        '
        'timerControl
        '
        Me.timerControl.Enabled = True
        Me.timerControl.Interval = 2000
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuOpciones})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(717, 24)
        Me.MenuStrip1.TabIndex = 13
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'mnuOpciones
        '
        Me.mnuOpciones.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuAvisoAcustico})
        Me.mnuOpciones.Name = "mnuOpciones"
        Me.mnuOpciones.Size = New System.Drawing.Size(69, 20)
        Me.mnuOpciones.Text = "Opciones"
        '
        'mnuAvisoAcustico
        '
        Me.mnuAvisoAcustico.Name = "mnuAvisoAcustico"
        Me.mnuAvisoAcustico.Size = New System.Drawing.Size(159, 22)
        Me.mnuAvisoAcustico.Text = "Aviso acústico..."
        '
        'frmNeuroCalometro
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(717, 365)
        Me.Controls.Add(Me.StatusStrip)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.panelCalometro)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MainMenuStrip = Me.MenuStrip1
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmNeuroCalometro"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Neuro calometro"
        Me.panelCalometro.ResumeLayout(False)
        Me.panelCalometro.PerformLayout()
        Me.panelLecturas.ResumeLayout(False)
        Me.panelLecturas.PerformLayout()
        CType(Me.picSensor, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StatusStrip.ResumeLayout(False)
        Me.StatusStrip.PerformLayout()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents panelCalometro As System.Windows.Forms.Panel
    Friend WithEvents panelLecturas As System.Windows.Forms.Panel
    Friend WithEvents lblTitulo As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents lblTempDer As System.Windows.Forms.Label
    Friend WithEvents lblTempIzq As System.Windows.Forms.Label
    Friend WithEvents StatusStrip As System.Windows.Forms.StatusStrip
    Friend WithEvents toolState As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents portCom As System.IO.Ports.SerialPort
    Friend WithEvents timerControl As System.Windows.Forms.Timer
    Friend WithEvents toolTipMensajes As System.Windows.Forms.ToolTip
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents picSensor As System.Windows.Forms.PictureBox
    Private WithEvents ShapeContainer1 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Private WithEvents LineShape1 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents mnuOpciones As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuAvisoAcustico As System.Windows.Forms.ToolStripMenuItem
End Class
