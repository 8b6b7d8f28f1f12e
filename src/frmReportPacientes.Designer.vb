<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmReportPacientes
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
        Me.groupFiltro = New System.Windows.Forms.GroupBox()
        Me.cmdOk = New System.Windows.Forms.Button()
        Me.cboProvincia = New System.Windows.Forms.ComboBox()
        Me.lblProvincia = New System.Windows.Forms.Label()
        Me.cboLocalidad = New System.Windows.Forms.ComboBox()
        Me.lblLocalidad = New System.Windows.Forms.Label()
        Me.txtDni = New System.Windows.Forms.TextBox()
        Me.lblDni = New System.Windows.Forms.Label()
        Me.cboSexo = New System.Windows.Forms.ComboBox()
        Me.lblSexo = New System.Windows.Forms.Label()
        Me.txtNombre = New System.Windows.Forms.TextBox()
        Me.lblNombre = New System.Windows.Forms.Label()
        Me.groupPacientes = New System.Windows.Forms.GroupBox()
        Me.gridPacientes = New System.Windows.Forms.DataGridView()
        Me.toolHerramientas = New System.Windows.Forms.ToolStrip()
        Me.toolPrint = New System.Windows.Forms.ToolStripButton()
        Me.groupFiltro.SuspendLayout()
        Me.groupPacientes.SuspendLayout()
        CType(Me.gridPacientes, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.toolHerramientas.SuspendLayout()
        Me.SuspendLayout()
        '
        'groupFiltro
        '
        Me.groupFiltro.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.groupFiltro.Controls.Add(Me.cmdOk)
        Me.groupFiltro.Controls.Add(Me.cboProvincia)
        Me.groupFiltro.Controls.Add(Me.lblProvincia)
        Me.groupFiltro.Controls.Add(Me.cboLocalidad)
        Me.groupFiltro.Controls.Add(Me.lblLocalidad)
        Me.groupFiltro.Controls.Add(Me.txtDni)
        Me.groupFiltro.Controls.Add(Me.lblDni)
        Me.groupFiltro.Controls.Add(Me.cboSexo)
        Me.groupFiltro.Controls.Add(Me.lblSexo)
        Me.groupFiltro.Controls.Add(Me.txtNombre)
        Me.groupFiltro.Controls.Add(Me.lblNombre)
        Me.groupFiltro.Location = New System.Drawing.Point(12, 41)
        Me.groupFiltro.Name = "groupFiltro"
        Me.groupFiltro.Size = New System.Drawing.Size(759, 115)
        Me.groupFiltro.TabIndex = 3
        Me.groupFiltro.TabStop = False
        Me.groupFiltro.Text = "Filtro de búsqueda"
        '
        'cmdOk
        '
        Me.cmdOk.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdOk.Image = My.Resources.Resources.Create
        Me.cmdOk.Location = New System.Drawing.Point(633, 19)
        Me.cmdOk.Name = "cmdOk"
        Me.cmdOk.Size = New System.Drawing.Size(107, 60)
        Me.cmdOk.TabIndex = 6
        Me.cmdOk.Text = "Consultar"
        Me.cmdOk.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdOk.UseVisualStyleBackColor = True
        '
        'cboProvincia
        '
        Me.cboProvincia.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboProvincia.FormattingEnabled = True
        Me.cboProvincia.Location = New System.Drawing.Point(370, 58)
        Me.cboProvincia.Name = "cboProvincia"
        Me.cboProvincia.Size = New System.Drawing.Size(223, 21)
        Me.cboProvincia.TabIndex = 5
        '
        'lblProvincia
        '
        Me.lblProvincia.Location = New System.Drawing.Point(300, 61)
        Me.lblProvincia.Name = "lblProvincia"
        Me.lblProvincia.Size = New System.Drawing.Size(64, 15)
        Me.lblProvincia.TabIndex = 41
        Me.lblProvincia.Text = "Provincia"
        Me.lblProvincia.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'cboLocalidad
        '
        Me.cboLocalidad.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboLocalidad.FormattingEnabled = True
        Me.cboLocalidad.Location = New System.Drawing.Point(370, 29)
        Me.cboLocalidad.Name = "cboLocalidad"
        Me.cboLocalidad.Size = New System.Drawing.Size(223, 21)
        Me.cboLocalidad.TabIndex = 4
        '
        'lblLocalidad
        '
        Me.lblLocalidad.Location = New System.Drawing.Point(300, 32)
        Me.lblLocalidad.Name = "lblLocalidad"
        Me.lblLocalidad.Size = New System.Drawing.Size(64, 15)
        Me.lblLocalidad.TabIndex = 39
        Me.lblLocalidad.Text = "Localidad"
        Me.lblLocalidad.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtDni
        '
        Me.txtDni.Location = New System.Drawing.Point(117, 56)
        Me.txtDni.MaxLength = 10
        Me.txtDni.Name = "txtDni"
        Me.txtDni.Size = New System.Drawing.Size(129, 20)
        Me.txtDni.TabIndex = 2
        '
        'lblDni
        '
        Me.lblDni.Location = New System.Drawing.Point(49, 59)
        Me.lblDni.Name = "lblDni"
        Me.lblDni.Size = New System.Drawing.Size(62, 15)
        Me.lblDni.TabIndex = 37
        Me.lblDni.Text = "DNI"
        Me.lblDni.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'cboSexo
        '
        Me.cboSexo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSexo.FormattingEnabled = True
        Me.cboSexo.Items.AddRange(New Object() {"TODOS", "Femenino", "Masculino"})
        Me.cboSexo.Location = New System.Drawing.Point(117, 82)
        Me.cboSexo.Name = "cboSexo"
        Me.cboSexo.Size = New System.Drawing.Size(129, 21)
        Me.cboSexo.TabIndex = 3
        '
        'lblSexo
        '
        Me.lblSexo.Location = New System.Drawing.Point(47, 85)
        Me.lblSexo.Name = "lblSexo"
        Me.lblSexo.Size = New System.Drawing.Size(64, 15)
        Me.lblSexo.TabIndex = 36
        Me.lblSexo.Text = "Sexo"
        Me.lblSexo.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtNombre
        '
        Me.txtNombre.Location = New System.Drawing.Point(117, 30)
        Me.txtNombre.Name = "txtNombre"
        Me.txtNombre.Size = New System.Drawing.Size(184, 20)
        Me.txtNombre.TabIndex = 1
        '
        'lblNombre
        '
        Me.lblNombre.Location = New System.Drawing.Point(5, 33)
        Me.lblNombre.Name = "lblNombre"
        Me.lblNombre.Size = New System.Drawing.Size(106, 13)
        Me.lblNombre.TabIndex = 0
        Me.lblNombre.Text = "Apellio y nombre"
        Me.lblNombre.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'groupPacientes
        '
        Me.groupPacientes.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.groupPacientes.Controls.Add(Me.gridPacientes)
        Me.groupPacientes.Location = New System.Drawing.Point(12, 184)
        Me.groupPacientes.Name = "groupPacientes"
        Me.groupPacientes.Size = New System.Drawing.Size(759, 308)
        Me.groupPacientes.TabIndex = 2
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
        Me.gridPacientes.Size = New System.Drawing.Size(724, 260)
        Me.gridPacientes.TabIndex = 7
        '
        'toolHerramientas
        '
        Me.toolHerramientas.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.toolPrint})
        Me.toolHerramientas.Location = New System.Drawing.Point(0, 0)
        Me.toolHerramientas.Name = "toolHerramientas"
        Me.toolHerramientas.Size = New System.Drawing.Size(783, 25)
        Me.toolHerramientas.TabIndex = 4
        Me.toolHerramientas.Text = "ToolStrip1"
        '
        'toolPrint
        '
        Me.toolPrint.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.toolPrint.Image = My.Resources.Resources.Print
        Me.toolPrint.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.toolPrint.Name = "toolPrint"
        Me.toolPrint.Size = New System.Drawing.Size(23, 22)
        '
        'frmReportPacientes
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(783, 504)
        Me.Controls.Add(Me.toolHerramientas)
        Me.Controls.Add(Me.groupFiltro)
        Me.Controls.Add(Me.groupPacientes)
        Me.Name = "frmReportPacientes"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Reporte de pacientes"
        Me.groupFiltro.ResumeLayout(False)
        Me.groupFiltro.PerformLayout()
        Me.groupPacientes.ResumeLayout(False)
        CType(Me.gridPacientes, System.ComponentModel.ISupportInitialize).EndInit()
        Me.toolHerramientas.ResumeLayout(False)
        Me.toolHerramientas.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents groupFiltro As System.Windows.Forms.GroupBox
    Friend WithEvents txtNombre As System.Windows.Forms.TextBox
    Friend WithEvents lblNombre As System.Windows.Forms.Label
    Friend WithEvents groupPacientes As System.Windows.Forms.GroupBox
    Friend WithEvents gridPacientes As System.Windows.Forms.DataGridView
    Friend WithEvents txtDni As System.Windows.Forms.TextBox
    Friend WithEvents lblDni As System.Windows.Forms.Label
    Friend WithEvents cboSexo As System.Windows.Forms.ComboBox
    Friend WithEvents lblSexo As System.Windows.Forms.Label
    Friend WithEvents cboProvincia As System.Windows.Forms.ComboBox
    Friend WithEvents lblProvincia As System.Windows.Forms.Label
    Friend WithEvents cboLocalidad As System.Windows.Forms.ComboBox
    Friend WithEvents lblLocalidad As System.Windows.Forms.Label
    Friend WithEvents cmdOk As System.Windows.Forms.Button
    Friend WithEvents toolHerramientas As System.Windows.Forms.ToolStrip
    Friend WithEvents toolPrint As System.Windows.Forms.ToolStripButton
End Class
