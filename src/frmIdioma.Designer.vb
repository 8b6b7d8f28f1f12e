<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmIdioma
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
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.optFR = New System.Windows.Forms.RadioButton()
        Me.optPOR = New System.Windows.Forms.RadioButton()
        Me.optUS = New System.Windows.Forms.RadioButton()
        Me.optES = New System.Windows.Forms.RadioButton()
        Me.cmdOK = New System.Windows.Forms.Button()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.optFR)
        Me.GroupBox1.Controls.Add(Me.optPOR)
        Me.GroupBox1.Controls.Add(Me.optUS)
        Me.GroupBox1.Controls.Add(Me.optES)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(363, 128)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Idioma"
        '
        'optFR
        '
        Me.optFR.AutoSize = True
        Me.optFR.Location = New System.Drawing.Point(59, 88)
        Me.optFR.Name = "optFR"
        Me.optFR.Size = New System.Drawing.Size(65, 17)
        Me.optFR.TabIndex = 3
        Me.optFR.TabStop = True
        Me.optFR.Text = "Francois"
        Me.optFR.UseVisualStyleBackColor = True
        Me.optFR.Visible = False
        '
        'optPOR
        '
        Me.optPOR.AutoSize = True
        Me.optPOR.Location = New System.Drawing.Point(59, 65)
        Me.optPOR.Name = "optPOR"
        Me.optPOR.Size = New System.Drawing.Size(73, 17)
        Me.optPOR.TabIndex = 2
        Me.optPOR.TabStop = True
        Me.optPOR.Text = "Portugues"
        Me.optPOR.UseVisualStyleBackColor = True
        '
        'optUS
        '
        Me.optUS.AutoSize = True
        Me.optUS.Location = New System.Drawing.Point(59, 42)
        Me.optUS.Name = "optUS"
        Me.optUS.Size = New System.Drawing.Size(59, 17)
        Me.optUS.TabIndex = 1
        Me.optUS.TabStop = True
        Me.optUS.Text = "English"
        Me.optUS.UseVisualStyleBackColor = True
        '
        'optES
        '
        Me.optES.AutoSize = True
        Me.optES.Location = New System.Drawing.Point(59, 19)
        Me.optES.Name = "optES"
        Me.optES.Size = New System.Drawing.Size(63, 17)
        Me.optES.TabIndex = 0
        Me.optES.TabStop = True
        Me.optES.Text = "Español"
        Me.optES.UseVisualStyleBackColor = True
        '
        'cmdOK
        '
        Me.cmdOK.Location = New System.Drawing.Point(235, 168)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.Size = New System.Drawing.Size(140, 31)
        Me.cmdOK.TabIndex = 2
        Me.cmdOK.Text = "Guardar cambios"
        Me.cmdOK.UseVisualStyleBackColor = True
        '
        'frmIdioma
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(387, 217)
        Me.Controls.Add(Me.cmdOK)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmIdioma"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Selección de idioma"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents optFR As System.Windows.Forms.RadioButton
    Friend WithEvents optPOR As System.Windows.Forms.RadioButton
    Friend WithEvents optUS As System.Windows.Forms.RadioButton
    Friend WithEvents optES As System.Windows.Forms.RadioButton
    Friend WithEvents cmdOK As System.Windows.Forms.Button
End Class
