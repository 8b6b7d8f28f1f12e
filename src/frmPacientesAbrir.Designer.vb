<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmPacientesAbrir
    Inherits System.Windows.Forms.Form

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
        Me.groupPacientes = New System.Windows.Forms.GroupBox()
        Me.gridPacientes = New System.Windows.Forms.DataGridView()
        Me.groupFiltro = New System.Windows.Forms.GroupBox()
        Me.txtNombre = New System.Windows.Forms.TextBox()
        Me.lblNombre = New System.Windows.Forms.Label()
        Me.cmdOpen = New System.Windows.Forms.Button()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.groupPacientes.SuspendLayout()
        CType(Me.gridPacientes, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.groupFiltro.SuspendLayout()
        Me.SuspendLayout()
        '
        'groupPacientes
        '
        Me.groupPacientes.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.groupPacientes.Controls.Add(Me.gridPacientes)
        Me.groupPacientes.Location = New System.Drawing.Point(12, 97)
        Me.groupPacientes.Name = "groupPacientes"
        Me.groupPacientes.Size = New System.Drawing.Size(510, 341)
        Me.groupPacientes.TabIndex = 0
        Me.groupPacientes.TabStop = False
        Me.groupPacientes.Text = "Pacientes encontrados"
        '
        'gridPacientes
        '
        Me.gridPacientes.AllowUserToAddRows = False
        Me.gridPacientes.AllowUserToDeleteRows = False
        Me.gridPacientes.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gridPacientes.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gridPacientes.Location = New System.Drawing.Point(16, 31)
        Me.gridPacientes.Name = "gridPacientes"
        Me.gridPacientes.ReadOnly = True
        Me.gridPacientes.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.gridPacientes.Size = New System.Drawing.Size(475, 293)
        Me.gridPacientes.TabIndex = 2
        '
        'groupFiltro
        '
        Me.groupFiltro.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.groupFiltro.Controls.Add(Me.txtNombre)
        Me.groupFiltro.Controls.Add(Me.lblNombre)
        Me.groupFiltro.Location = New System.Drawing.Point(12, 12)
        Me.groupFiltro.Name = "groupFiltro"
        Me.groupFiltro.Size = New System.Drawing.Size(510, 73)
        Me.groupFiltro.TabIndex = 1
        Me.groupFiltro.TabStop = False
        Me.groupFiltro.Text = "Filtro de búsqueda"
        '
        'txtNombre
        '
        Me.txtNombre.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtNombre.Location = New System.Drawing.Point(128, 30)
        Me.txtNombre.Name = "txtNombre"
        Me.txtNombre.Size = New System.Drawing.Size(363, 20)
        Me.txtNombre.TabIndex = 1
        '
        'lblNombre
        '
        Me.lblNombre.Location = New System.Drawing.Point(16, 33)
        Me.lblNombre.Name = "lblNombre"
        Me.lblNombre.Size = New System.Drawing.Size(106, 13)
        Me.lblNombre.TabIndex = 0
        Me.lblNombre.Text = "Apellio y nombre"
        Me.lblNombre.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'cmdOpen
        '
        Me.cmdOpen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdOpen.Location = New System.Drawing.Point(415, 457)
        Me.cmdOpen.Name = "cmdOpen"
        Me.cmdOpen.Size = New System.Drawing.Size(107, 22)
        Me.cmdOpen.TabIndex = 3
        Me.cmdOpen.Text = "Abrir"
        Me.cmdOpen.UseVisualStyleBackColor = True
        '
        'cmdCancel
        '
        Me.cmdCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.Location = New System.Drawing.Point(302, 457)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(107, 22)
        Me.cmdCancel.TabIndex = 4
        Me.cmdCancel.Text = "Cancelar"
        Me.cmdCancel.UseVisualStyleBackColor = True
        '
        'frmPacientesAbrir
        '
        Me.AcceptButton = Me.cmdOpen
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.cmdCancel
        Me.ClientSize = New System.Drawing.Size(534, 491)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdOpen)
        Me.Controls.Add(Me.groupFiltro)
        Me.Controls.Add(Me.groupPacientes)
        Me.Name = "frmPacientesAbrir"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Abrir paciente"
        Me.groupPacientes.ResumeLayout(False)
        CType(Me.gridPacientes, System.ComponentModel.ISupportInitialize).EndInit()
        Me.groupFiltro.ResumeLayout(False)
        Me.groupFiltro.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents groupPacientes As System.Windows.Forms.GroupBox
    Friend WithEvents groupFiltro As System.Windows.Forms.GroupBox
    Friend WithEvents cmdOpen As System.Windows.Forms.Button
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
    Friend WithEvents lblNombre As System.Windows.Forms.Label
    Friend WithEvents txtNombre As System.Windows.Forms.TextBox
    Friend WithEvents gridPacientes As System.Windows.Forms.DataGridView
    Friend WithEvents PacientesBindingSource As System.Windows.Forms.BindingSource
End Class
