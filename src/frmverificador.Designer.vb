<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmverificador
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.StatusStrip = New System.Windows.Forms.StatusStrip()
        Me.toolState = New System.Windows.Forms.ToolStripStatusLabel()
        Me.toolMensaje = New System.Windows.Forms.ToolStripStatusLabel()
        Me.toolProgBar = New System.Windows.Forms.ToolStripProgressBar()
        Me.cmdOk = New System.Windows.Forms.Button()
        Me.timerControl = New System.Windows.Forms.Timer(Me.components)
        Me.portCom = New System.IO.Ports.SerialPort(Me.components)
        Me.timerEstabilizador = New System.Windows.Forms.Timer(Me.components)
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.mnuFile = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuReestate = New System.Windows.Forms.ToolStripMenuItem()
        Me.toolTipMensajes = New System.Windows.Forms.ToolTip(Me.components)
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.StatusStrip.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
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
        'cmdOk
        '
        Me.cmdOk.Image = My.Resources.Resources.OK
        Me.cmdOk.Location = New System.Drawing.Point(142, 153)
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
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(142, 41)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(322, 20)
        Me.TextBox1.TabIndex = 20
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(23, 44)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(98, 13)
        Me.Label1.TabIndex = 21
        Me.Label1.Text = "Vercion Dispocitivo"
        '
        'frmverificador
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(537, 228)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.cmdOk)
        Me.Controls.Add(Me.StatusStrip)
        Me.Controls.Add(Me.MenuStrip1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MainMenuStrip = Me.MenuStrip1
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmverificador"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Estabilizar temperaturas"
        Me.StatusStrip.ResumeLayout(False)
        Me.StatusStrip.PerformLayout()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents StatusStrip As System.Windows.Forms.StatusStrip
    Friend WithEvents toolState As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents toolMensaje As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents toolProgBar As System.Windows.Forms.ToolStripProgressBar
    Friend WithEvents cmdOk As System.Windows.Forms.Button
    Friend WithEvents timerControl As System.Windows.Forms.Timer
    Friend WithEvents portCom As System.IO.Ports.SerialPort
    Friend WithEvents timerEstabilizador As System.Windows.Forms.Timer
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents mnuFile As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuReestate As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents toolTipMensajes As System.Windows.Forms.ToolTip
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
End Class
