<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmLecturaSeleccionada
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
        Me.panelLectura1 = New System.Windows.Forms.Panel
        Me.PicVertebrasPost = New System.Windows.Forms.PictureBox
        Me.PicOrganosPost = New System.Windows.Forms.PictureBox
        Me.PicVertebrasPre = New System.Windows.Forms.PictureBox
        Me.PicOrganosPre = New System.Windows.Forms.PictureBox
        Me.PicNeuroPost = New System.Windows.Forms.PictureBox
        Me.PicNeuroPre = New System.Windows.Forms.PictureBox
        Me.picPost1_Lineas_Fondo_Blanco = New System.Windows.Forms.PictureBox
        Me.picPre1_Lineas_Fondo_Blanco = New System.Windows.Forms.PictureBox
        Me.picPost1_Fondo_Blanco = New System.Windows.Forms.PictureBox
        Me.picPre1_Fondo_Blanco = New System.Windows.Forms.PictureBox
        Me.picPost1_Lineas = New System.Windows.Forms.PictureBox
        Me.picPre1_Lineas = New System.Windows.Forms.PictureBox
        Me.lblInfoPost = New System.Windows.Forms.Label
        Me.Label34 = New System.Windows.Forms.Label
        Me.lblHoraPost1 = New System.Windows.Forms.Label
        Me.lblHoraPre1 = New System.Windows.Forms.Label
        Me.picPre1 = New System.Windows.Forms.PictureBox
        Me.picPost1 = New System.Windows.Forms.PictureBox
        Me.chkLineas = New System.Windows.Forms.CheckBox
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip
        Me.toolPrint = New System.Windows.Forms.ToolStripButton
        Me.ChkNeuro = New System.Windows.Forms.CheckBox
        Me.ChkOrganos = New System.Windows.Forms.CheckBox
        Me.ChkVertebras = New System.Windows.Forms.CheckBox
        Me.panelLectura1.SuspendLayout()
        CType(Me.PicVertebrasPost, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicOrganosPost, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicVertebrasPre, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicOrganosPre, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicNeuroPost, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicNeuroPre, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picPost1_Lineas_Fondo_Blanco, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picPre1_Lineas_Fondo_Blanco, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picPost1_Fondo_Blanco, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picPre1_Fondo_Blanco, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picPost1_Lineas, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picPre1_Lineas, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picPre1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picPost1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'panelLectura1
        '
        Me.panelLectura1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.panelLectura1.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.panelLectura1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panelLectura1.Controls.Add(Me.PicVertebrasPost)
        Me.panelLectura1.Controls.Add(Me.PicOrganosPost)
        Me.panelLectura1.Controls.Add(Me.PicVertebrasPre)
        Me.panelLectura1.Controls.Add(Me.PicOrganosPre)
        Me.panelLectura1.Controls.Add(Me.PicNeuroPost)
        Me.panelLectura1.Controls.Add(Me.PicNeuroPre)
        Me.panelLectura1.Controls.Add(Me.picPost1_Lineas_Fondo_Blanco)
        Me.panelLectura1.Controls.Add(Me.picPre1_Lineas_Fondo_Blanco)
        Me.panelLectura1.Controls.Add(Me.picPost1_Fondo_Blanco)
        Me.panelLectura1.Controls.Add(Me.picPre1_Fondo_Blanco)
        Me.panelLectura1.Controls.Add(Me.picPost1_Lineas)
        Me.panelLectura1.Controls.Add(Me.picPre1_Lineas)
        Me.panelLectura1.Controls.Add(Me.lblInfoPost)
        Me.panelLectura1.Controls.Add(Me.Label34)
        Me.panelLectura1.Controls.Add(Me.lblHoraPost1)
        Me.panelLectura1.Controls.Add(Me.lblHoraPre1)
        Me.panelLectura1.Controls.Add(Me.picPre1)
        Me.panelLectura1.Controls.Add(Me.picPost1)
        Me.panelLectura1.Cursor = System.Windows.Forms.Cursors.Default
        Me.panelLectura1.Location = New System.Drawing.Point(12, 65)
        Me.panelLectura1.Name = "panelLectura1"
        Me.panelLectura1.Size = New System.Drawing.Size(664, 429)
        Me.panelLectura1.TabIndex = 1
        '
        'PicVertebrasPost
        '
        Me.PicVertebrasPost.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.PicVertebrasPost.BackColor = System.Drawing.Color.White
        Me.PicVertebrasPost.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PicVertebrasPost.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PicVertebrasPost.Location = New System.Drawing.Point(334, 35)
        Me.PicVertebrasPost.Name = "PicVertebrasPost"
        Me.PicVertebrasPost.Size = New System.Drawing.Size(321, 378)
        Me.PicVertebrasPost.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PicVertebrasPost.TabIndex = 17
        Me.PicVertebrasPost.TabStop = False
        Me.PicVertebrasPost.Visible = False
        '
        'PicOrganosPost
        '
        Me.PicOrganosPost.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.PicOrganosPost.BackColor = System.Drawing.Color.White
        Me.PicOrganosPost.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PicOrganosPost.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PicOrganosPost.Location = New System.Drawing.Point(334, 35)
        Me.PicOrganosPost.Name = "PicOrganosPost"
        Me.PicOrganosPost.Size = New System.Drawing.Size(321, 378)
        Me.PicOrganosPost.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PicOrganosPost.TabIndex = 16
        Me.PicOrganosPost.TabStop = False
        Me.PicOrganosPost.Visible = False
        '
        'PicVertebrasPre
        '
        Me.PicVertebrasPre.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.PicVertebrasPre.BackColor = System.Drawing.Color.White
        Me.PicVertebrasPre.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PicVertebrasPre.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PicVertebrasPre.Location = New System.Drawing.Point(7, 35)
        Me.PicVertebrasPre.Name = "PicVertebrasPre"
        Me.PicVertebrasPre.Size = New System.Drawing.Size(321, 378)
        Me.PicVertebrasPre.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PicVertebrasPre.TabIndex = 15
        Me.PicVertebrasPre.TabStop = False
        Me.PicVertebrasPre.Visible = False
        '
        'PicOrganosPre
        '
        Me.PicOrganosPre.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.PicOrganosPre.BackColor = System.Drawing.Color.White
        Me.PicOrganosPre.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PicOrganosPre.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PicOrganosPre.Location = New System.Drawing.Point(7, 35)
        Me.PicOrganosPre.Name = "PicOrganosPre"
        Me.PicOrganosPre.Size = New System.Drawing.Size(321, 378)
        Me.PicOrganosPre.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PicOrganosPre.TabIndex = 14
        Me.PicOrganosPre.TabStop = False
        Me.PicOrganosPre.Visible = False
        '
        'PicNeuroPost
        '
        Me.PicNeuroPost.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.PicNeuroPost.BackColor = System.Drawing.Color.White
        Me.PicNeuroPost.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PicNeuroPost.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PicNeuroPost.Location = New System.Drawing.Point(333, 35)
        Me.PicNeuroPost.Name = "PicNeuroPost"
        Me.PicNeuroPost.Size = New System.Drawing.Size(321, 378)
        Me.PicNeuroPost.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PicNeuroPost.TabIndex = 13
        Me.PicNeuroPost.TabStop = False
        Me.PicNeuroPost.Visible = False
        '
        'PicNeuroPre
        '
        Me.PicNeuroPre.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.PicNeuroPre.BackColor = System.Drawing.Color.White
        Me.PicNeuroPre.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PicNeuroPre.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PicNeuroPre.Location = New System.Drawing.Point(7, 35)
        Me.PicNeuroPre.Name = "PicNeuroPre"
        Me.PicNeuroPre.Size = New System.Drawing.Size(321, 378)
        Me.PicNeuroPre.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PicNeuroPre.TabIndex = 12
        Me.PicNeuroPre.TabStop = False
        Me.PicNeuroPre.Visible = False
        '
        'picPost1_Lineas_Fondo_Blanco
        '
        Me.picPost1_Lineas_Fondo_Blanco.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.picPost1_Lineas_Fondo_Blanco.BackColor = System.Drawing.Color.White
        Me.picPost1_Lineas_Fondo_Blanco.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picPost1_Lineas_Fondo_Blanco.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picPost1_Lineas_Fondo_Blanco.Location = New System.Drawing.Point(333, 35)
        Me.picPost1_Lineas_Fondo_Blanco.Name = "picPost1_Lineas_Fondo_Blanco"
        Me.picPost1_Lineas_Fondo_Blanco.Size = New System.Drawing.Size(321, 378)
        Me.picPost1_Lineas_Fondo_Blanco.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picPost1_Lineas_Fondo_Blanco.TabIndex = 11
        Me.picPost1_Lineas_Fondo_Blanco.TabStop = False
        Me.picPost1_Lineas_Fondo_Blanco.Visible = False
        '
        'picPre1_Lineas_Fondo_Blanco
        '
        Me.picPre1_Lineas_Fondo_Blanco.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.picPre1_Lineas_Fondo_Blanco.BackColor = System.Drawing.Color.White
        Me.picPre1_Lineas_Fondo_Blanco.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picPre1_Lineas_Fondo_Blanco.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picPre1_Lineas_Fondo_Blanco.Location = New System.Drawing.Point(7, 35)
        Me.picPre1_Lineas_Fondo_Blanco.Name = "picPre1_Lineas_Fondo_Blanco"
        Me.picPre1_Lineas_Fondo_Blanco.Size = New System.Drawing.Size(321, 378)
        Me.picPre1_Lineas_Fondo_Blanco.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picPre1_Lineas_Fondo_Blanco.TabIndex = 10
        Me.picPre1_Lineas_Fondo_Blanco.TabStop = False
        Me.picPre1_Lineas_Fondo_Blanco.Visible = False
        '
        'picPost1_Fondo_Blanco
        '
        Me.picPost1_Fondo_Blanco.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.picPost1_Fondo_Blanco.BackColor = System.Drawing.Color.White
        Me.picPost1_Fondo_Blanco.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picPost1_Fondo_Blanco.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picPost1_Fondo_Blanco.Location = New System.Drawing.Point(334, 35)
        Me.picPost1_Fondo_Blanco.Name = "picPost1_Fondo_Blanco"
        Me.picPost1_Fondo_Blanco.Size = New System.Drawing.Size(321, 378)
        Me.picPost1_Fondo_Blanco.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picPost1_Fondo_Blanco.TabIndex = 9
        Me.picPost1_Fondo_Blanco.TabStop = False
        Me.picPost1_Fondo_Blanco.Visible = False
        '
        'picPre1_Fondo_Blanco
        '
        Me.picPre1_Fondo_Blanco.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.picPre1_Fondo_Blanco.BackColor = System.Drawing.Color.White
        Me.picPre1_Fondo_Blanco.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picPre1_Fondo_Blanco.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picPre1_Fondo_Blanco.Location = New System.Drawing.Point(7, 35)
        Me.picPre1_Fondo_Blanco.Name = "picPre1_Fondo_Blanco"
        Me.picPre1_Fondo_Blanco.Size = New System.Drawing.Size(321, 378)
        Me.picPre1_Fondo_Blanco.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picPre1_Fondo_Blanco.TabIndex = 8
        Me.picPre1_Fondo_Blanco.TabStop = False
        Me.picPre1_Fondo_Blanco.Visible = False
        '
        'picPost1_Lineas
        '
        Me.picPost1_Lineas.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picPost1_Lineas.BackColor = System.Drawing.Color.White
        Me.picPost1_Lineas.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picPost1_Lineas.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picPost1_Lineas.Location = New System.Drawing.Point(333, 35)
        Me.picPost1_Lineas.Name = "picPost1_Lineas"
        Me.picPost1_Lineas.Size = New System.Drawing.Size(321, 378)
        Me.picPost1_Lineas.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picPost1_Lineas.TabIndex = 7
        Me.picPost1_Lineas.TabStop = False
        Me.picPost1_Lineas.Visible = False
        '
        'picPre1_Lineas
        '
        Me.picPre1_Lineas.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.picPre1_Lineas.BackColor = System.Drawing.Color.White
        Me.picPre1_Lineas.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picPre1_Lineas.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picPre1_Lineas.Location = New System.Drawing.Point(7, 35)
        Me.picPre1_Lineas.Name = "picPre1_Lineas"
        Me.picPre1_Lineas.Size = New System.Drawing.Size(321, 378)
        Me.picPre1_Lineas.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picPre1_Lineas.TabIndex = 6
        Me.picPre1_Lineas.TabStop = False
        Me.picPre1_Lineas.Visible = False
        '
        'lblInfoPost
        '
        Me.lblInfoPost.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInfoPost.Location = New System.Drawing.Point(330, 10)
        Me.lblInfoPost.Name = "lblInfoPost"
        Me.lblInfoPost.Size = New System.Drawing.Size(32, 22)
        Me.lblInfoPost.TabIndex = 3
        Me.lblInfoPost.Text = "Post"
        Me.lblInfoPost.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label34
        '
        Me.Label34.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.Location = New System.Drawing.Point(3, 10)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(26, 22)
        Me.Label34.TabIndex = 2
        Me.Label34.Text = "Pre"
        Me.Label34.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblHoraPost1
        '
        Me.lblHoraPost1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblHoraPost1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHoraPost1.Location = New System.Drawing.Point(451, 10)
        Me.lblHoraPost1.Name = "lblHoraPost1"
        Me.lblHoraPost1.Size = New System.Drawing.Size(203, 22)
        Me.lblHoraPost1.TabIndex = 5
        Me.lblHoraPost1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblHoraPre1
        '
        Me.lblHoraPre1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHoraPre1.Location = New System.Drawing.Point(136, 10)
        Me.lblHoraPre1.Name = "lblHoraPre1"
        Me.lblHoraPre1.Size = New System.Drawing.Size(191, 22)
        Me.lblHoraPre1.TabIndex = 4
        Me.lblHoraPre1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'picPre1
        '
        Me.picPre1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.picPre1.BackColor = System.Drawing.Color.White
        Me.picPre1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picPre1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picPre1.Location = New System.Drawing.Point(7, 35)
        Me.picPre1.Name = "picPre1"
        Me.picPre1.Size = New System.Drawing.Size(321, 378)
        Me.picPre1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picPre1.TabIndex = 1
        Me.picPre1.TabStop = False
        '
        'picPost1
        '
        Me.picPost1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picPost1.BackColor = System.Drawing.Color.White
        Me.picPost1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picPost1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picPost1.Location = New System.Drawing.Point(333, 35)
        Me.picPost1.Name = "picPost1"
        Me.picPost1.Size = New System.Drawing.Size(321, 378)
        Me.picPost1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picPost1.TabIndex = 0
        Me.picPost1.TabStop = False
        '
        'chkLineas
        '
        Me.chkLineas.AutoSize = True
        Me.chkLineas.Location = New System.Drawing.Point(12, 42)
        Me.chkLineas.Name = "chkLineas"
        Me.chkLineas.Size = New System.Drawing.Size(124, 17)
        Me.chkLineas.TabIndex = 20
        Me.chkLineas.Text = "Ver gráfico de líneas"
        Me.chkLineas.UseVisualStyleBackColor = True
        Me.chkLineas.Visible = False
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.toolPrint})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(689, 25)
        Me.ToolStrip1.TabIndex = 21
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'toolPrint
        '
        Me.toolPrint.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.toolPrint.Image = My.Resources.Resources.Print
        Me.toolPrint.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.toolPrint.Name = "toolPrint"
        Me.toolPrint.Size = New System.Drawing.Size(23, 22)
        '
        'ChkNeuro
        '
        Me.ChkNeuro.AutoSize = True
        Me.ChkNeuro.Location = New System.Drawing.Point(152, 42)
        Me.ChkNeuro.Name = "ChkNeuro"
        Me.ChkNeuro.Size = New System.Drawing.Size(91, 17)
        Me.ChkNeuro.TabIndex = 22
        Me.ChkNeuro.Text = "Ver Neurocal "
        Me.ChkNeuro.UseVisualStyleBackColor = True
        Me.ChkNeuro.Visible = False
        '
        'ChkOrganos
        '
        Me.ChkOrganos.AutoSize = True
        Me.ChkOrganos.Location = New System.Drawing.Point(250, 42)
        Me.ChkOrganos.Name = "ChkOrganos"
        Me.ChkOrganos.Size = New System.Drawing.Size(141, 17)
        Me.ChkOrganos.TabIndex = 23
        Me.ChkOrganos.Text = "Ver Afecciones Organos"
        Me.ChkOrganos.UseVisualStyleBackColor = True
        Me.ChkOrganos.Visible = False
        '
        'ChkVertebras
        '
        Me.ChkVertebras.AutoSize = True
        Me.ChkVertebras.Location = New System.Drawing.Point(409, 42)
        Me.ChkVertebras.Name = "ChkVertebras"
        Me.ChkVertebras.Size = New System.Drawing.Size(90, 17)
        Me.ChkVertebras.TabIndex = 24
        Me.ChkVertebras.Text = "Ver Vertebras"
        Me.ChkVertebras.UseVisualStyleBackColor = True
        Me.ChkVertebras.Visible = False
        '
        'frmLecturaSeleccionada
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(689, 506)
        Me.Controls.Add(Me.ChkVertebras)
        Me.Controls.Add(Me.ChkOrganos)
        Me.Controls.Add(Me.ChkNeuro)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.chkLineas)
        Me.Controls.Add(Me.panelLectura1)
        Me.MinimizeBox = False
        Me.Name = "frmLecturaSeleccionada"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Lecturas seleccionadas"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.panelLectura1.ResumeLayout(False)
        CType(Me.PicVertebrasPost, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicOrganosPost, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicVertebrasPre, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicOrganosPre, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicNeuroPost, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicNeuroPre, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picPost1_Lineas_Fondo_Blanco, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picPre1_Lineas_Fondo_Blanco, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picPost1_Fondo_Blanco, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picPre1_Fondo_Blanco, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picPost1_Lineas, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picPre1_Lineas, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picPre1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picPost1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents panelLectura1 As System.Windows.Forms.Panel
    Friend WithEvents lblHoraPost1 As System.Windows.Forms.Label
    Friend WithEvents lblHoraPre1 As System.Windows.Forms.Label
    Friend WithEvents lblInfoPost As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents picPre1 As System.Windows.Forms.PictureBox
    Friend WithEvents picPost1 As System.Windows.Forms.PictureBox
    Friend WithEvents chkLineas As System.Windows.Forms.CheckBox
    Friend WithEvents picPost1_Lineas As System.Windows.Forms.PictureBox
    Friend WithEvents picPre1_Lineas As System.Windows.Forms.PictureBox
    Friend WithEvents picPost1_Lineas_Fondo_Blanco As System.Windows.Forms.PictureBox
    Friend WithEvents picPre1_Lineas_Fondo_Blanco As System.Windows.Forms.PictureBox
    Friend WithEvents picPost1_Fondo_Blanco As System.Windows.Forms.PictureBox
    Friend WithEvents picPre1_Fondo_Blanco As System.Windows.Forms.PictureBox
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents toolPrint As System.Windows.Forms.ToolStripButton
    Friend WithEvents ChkNeuro As System.Windows.Forms.CheckBox
    Friend WithEvents ChkOrganos As System.Windows.Forms.CheckBox
    Friend WithEvents ChkVertebras As System.Windows.Forms.CheckBox
    Friend WithEvents PicNeuroPost As System.Windows.Forms.PictureBox
    Friend WithEvents PicNeuroPre As System.Windows.Forms.PictureBox
    Friend WithEvents PicVertebrasPost As System.Windows.Forms.PictureBox
    Friend WithEvents PicOrganosPost As System.Windows.Forms.PictureBox
    Friend WithEvents PicVertebrasPre As System.Windows.Forms.PictureBox
    Friend WithEvents PicOrganosPre As System.Windows.Forms.PictureBox
End Class
