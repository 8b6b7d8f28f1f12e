<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmNeuroCalometroOpciones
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
        Me.cmdNuevo = New System.Windows.Forms.Button()
        Me.trackBarSound = New System.Windows.Forms.TrackBar()
        Me.lblInfo = New System.Windows.Forms.Label()
        CType(Me.trackBarSound, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cmdNuevo
        '
        Me.cmdNuevo.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdNuevo.Location = New System.Drawing.Point(149, 99)
        Me.cmdNuevo.Name = "cmdNuevo"
        Me.cmdNuevo.Size = New System.Drawing.Size(111, 27)
        Me.cmdNuevo.TabIndex = 2
        Me.cmdNuevo.Text = "Guardar cambios"
        Me.cmdNuevo.UseVisualStyleBackColor = True
        '
        'trackBarSound
        '
        Me.trackBarSound.Location = New System.Drawing.Point(12, 54)
        Me.trackBarSound.Maximum = 6
        Me.trackBarSound.Name = "trackBarSound"
        Me.trackBarSound.Size = New System.Drawing.Size(248, 45)
        Me.trackBarSound.TabIndex = 1
        Me.trackBarSound.Value = 4
        '
        'lblInfo
        '
        Me.lblInfo.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInfo.ForeColor = System.Drawing.Color.Blue
        Me.lblInfo.Location = New System.Drawing.Point(162, 9)
        Me.lblInfo.Name = "lblInfo"
        Me.lblInfo.Size = New System.Drawing.Size(98, 38)
        Me.lblInfo.TabIndex = 11
        Me.lblInfo.Text = "0.8"
        Me.lblInfo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'frmNeuroCalometroOpciones
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(272, 138)
        Me.Controls.Add(Me.lblInfo)
        Me.Controls.Add(Me.trackBarSound)
        Me.Controls.Add(Me.cmdNuevo)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmNeuroCalometroOpciones"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        CType(Me.trackBarSound, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cmdNuevo As System.Windows.Forms.Button
    Friend WithEvents trackBarSound As System.Windows.Forms.TrackBar
    Friend WithEvents lblInfo As System.Windows.Forms.Label
End Class
