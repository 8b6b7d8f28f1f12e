<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmConexionBaseDatos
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
        Me.groupConexion = New System.Windows.Forms.GroupBox()
        Me.cboTipoConexion = New System.Windows.Forms.ComboBox()
        Me.cmdExaminar = New System.Windows.Forms.Button()
        Me.txtPath = New System.Windows.Forms.TextBox()
        Me.cmdSave = New System.Windows.Forms.Button()
        Me.openDialogSQLite = New System.Windows.Forms.OpenFileDialog()
        Me.saveDialogSQLite = New System.Windows.Forms.SaveFileDialog()
        Me.groupConexion.SuspendLayout()
        Me.SuspendLayout()
        '
        'groupConexion
        '
        Me.groupConexion.Controls.Add(Me.cboTipoConexion)
        Me.groupConexion.Controls.Add(Me.cmdExaminar)
        Me.groupConexion.Controls.Add(Me.txtPath)
        Me.groupConexion.Location = New System.Drawing.Point(12, 12)
        Me.groupConexion.Name = "groupConexion"
        Me.groupConexion.Size = New System.Drawing.Size(428, 109)
        Me.groupConexion.TabIndex = 0
        Me.groupConexion.TabStop = False
        '
        'cboTipoConexion
        '
        Me.cboTipoConexion.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTipoConexion.FormattingEnabled = True
        Me.cboTipoConexion.Location = New System.Drawing.Point(17, 30)
        Me.cboTipoConexion.Name = "cboTipoConexion"
        Me.cboTipoConexion.Size = New System.Drawing.Size(374, 21)
        Me.cboTipoConexion.TabIndex = 3
        '
        'cmdExaminar
        '
        Me.cmdExaminar.Location = New System.Drawing.Point(397, 56)
        Me.cmdExaminar.Name = "cmdExaminar"
        Me.cmdExaminar.Size = New System.Drawing.Size(25, 20)
        Me.cmdExaminar.TabIndex = 2
        Me.cmdExaminar.Text = "..."
        Me.cmdExaminar.UseVisualStyleBackColor = True
        '
        'txtPath
        '
        Me.txtPath.Location = New System.Drawing.Point(17, 57)
        Me.txtPath.Name = "txtPath"
        Me.txtPath.ReadOnly = True
        Me.txtPath.Size = New System.Drawing.Size(374, 20)
        Me.txtPath.TabIndex = 1
        '
        'cmdSave
        '
        Me.cmdSave.Image = Global.TD500v3.My.Resources.Resources.Database
        Me.cmdSave.Location = New System.Drawing.Point(226, 133)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(214, 51)
        Me.cmdSave.TabIndex = 17
        Me.cmdSave.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdSave.UseVisualStyleBackColor = True
        '
        'openDialogSQLite
        '
        Me.openDialogSQLite.Filter = "Base de datos SQLite *.sqlite|*.sqlite"
        '
        'saveDialogSQLite
        '
        Me.saveDialogSQLite.Filter = "Base de datos SQLite *.sqlite|*.sqlite"
        '
        'frmConexionBaseDatos
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(452, 196)
        Me.Controls.Add(Me.cmdSave)
        Me.Controls.Add(Me.groupConexion)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmConexionBaseDatos"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.groupConexion.ResumeLayout(False)
        Me.groupConexion.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents groupConexion As System.Windows.Forms.GroupBox
    Friend WithEvents txtPath As System.Windows.Forms.TextBox
    Friend WithEvents cmdExaminar As System.Windows.Forms.Button
    Friend WithEvents cboTipoConexion As System.Windows.Forms.ComboBox
    Friend WithEvents cmdSave As System.Windows.Forms.Button
    Friend WithEvents openDialogSQLite As System.Windows.Forms.OpenFileDialog
    Friend WithEvents saveDialogSQLite As System.Windows.Forms.SaveFileDialog
End Class
