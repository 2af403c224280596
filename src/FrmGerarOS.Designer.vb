<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmGerarOS
    Inherits System.Windows.Forms.Form

    'Descartar substituições de formulário para limpar a lista de componentes.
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

    'Exigido pelo Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'OBSERVAÇÃO: o procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmGerarOS))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.lbl_usuario_logado = New System.Windows.Forms.Label()
        Me.lbl_versao = New System.Windows.Forms.Label()
        Me.lbl_titulo = New System.Windows.Forms.Label()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.PBCabecalho = New System.Windows.Forms.PictureBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.dtinicial = New System.Windows.Forms.DateTimePicker()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btn_listar = New System.Windows.Forms.Button()
        Me.GroupBox12 = New System.Windows.Forms.GroupBox()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.btn_gerar_os = New System.Windows.Forms.Button()
        Me.btn_atualizar = New System.Windows.Forms.Button()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.selecao = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PBCabecalho, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox12.SuspendLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lbl_usuario_logado
        '
        Me.lbl_usuario_logado.AutoSize = True
        Me.lbl_usuario_logado.BackColor = System.Drawing.Color.Transparent
        Me.lbl_usuario_logado.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_usuario_logado.Location = New System.Drawing.Point(92, 34)
        Me.lbl_usuario_logado.Name = "lbl_usuario_logado"
        Me.lbl_usuario_logado.Size = New System.Drawing.Size(39, 13)
        Me.lbl_usuario_logado.TabIndex = 111
        Me.lbl_usuario_logado.Text = "versao"
        '
        'lbl_versao
        '
        Me.lbl_versao.AutoSize = True
        Me.lbl_versao.BackColor = System.Drawing.Color.Transparent
        Me.lbl_versao.Location = New System.Drawing.Point(13, 34)
        Me.lbl_versao.Name = "lbl_versao"
        Me.lbl_versao.Size = New System.Drawing.Size(39, 13)
        Me.lbl_versao.TabIndex = 110
        Me.lbl_versao.Text = "versao"
        '
        'lbl_titulo
        '
        Me.lbl_titulo.AutoSize = True
        Me.lbl_titulo.BackColor = System.Drawing.Color.Transparent
        Me.lbl_titulo.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_titulo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_titulo.Location = New System.Drawing.Point(12, 9)
        Me.lbl_titulo.Name = "lbl_titulo"
        Me.lbl_titulo.Size = New System.Drawing.Size(62, 24)
        Me.lbl_titulo.TabIndex = 109
        Me.lbl_titulo.Text = "Titulo"
        '
        'PictureBox2
        '
        Me.PictureBox2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox2.Image = My.Resources.Resources._logo_white_fundo5
        Me.PictureBox2.Location = New System.Drawing.Point(663, 2)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(134, 55)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox2.TabIndex = 112
        Me.PictureBox2.TabStop = False
        '
        'PBCabecalho
        '
        Me.PBCabecalho.BackColor = System.Drawing.Color.White
        Me.PBCabecalho.BackgroundImage = CType(resources.GetObject("PBCabecalho.BackgroundImage"), System.Drawing.Image)
        Me.PBCabecalho.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PBCabecalho.Dock = System.Windows.Forms.DockStyle.Top
        Me.PBCabecalho.Image = My.Resources.Resources.cabecalho_sem_logo
        Me.PBCabecalho.Location = New System.Drawing.Point(0, 0)
        Me.PBCabecalho.Name = "PBCabecalho"
        Me.PBCabecalho.Size = New System.Drawing.Size(800, 60)
        Me.PBCabecalho.TabIndex = 108
        Me.PBCabecalho.TabStop = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.btn_listar)
        Me.GroupBox1.Controls.Add(Me.dtinicial)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Location = New System.Drawing.Point(16, 66)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(772, 75)
        Me.GroupBox1.TabIndex = 113
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Filtro Operação"
        '
        'dtinicial
        '
        Me.dtinicial.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtinicial.Location = New System.Drawing.Point(9, 32)
        Me.dtinicial.Name = "dtinicial"
        Me.dtinicial.Size = New System.Drawing.Size(103, 20)
        Me.dtinicial.TabIndex = 108
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.ForestGreen
        Me.Label1.Location = New System.Drawing.Point(6, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(41, 13)
        Me.Label1.TabIndex = 107
        Me.Label1.Text = "Inicial"
        '
        'btn_listar
        '
        Me.btn_listar.Location = New System.Drawing.Point(676, 29)
        Me.btn_listar.Name = "btn_listar"
        Me.btn_listar.Size = New System.Drawing.Size(90, 23)
        Me.btn_listar.TabIndex = 114
        Me.btn_listar.Text = "Listar"
        Me.btn_listar.UseVisualStyleBackColor = True
        '
        'GroupBox12
        '
        Me.GroupBox12.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox12.Controls.Add(Me.Label39)
        Me.GroupBox12.Controls.Add(Me.Panel6)
        Me.GroupBox12.Controls.Add(Me.Label38)
        Me.GroupBox12.Controls.Add(Me.Panel5)
        Me.GroupBox12.Controls.Add(Me.Label22)
        Me.GroupBox12.Controls.Add(Me.Panel1)
        Me.GroupBox12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox12.Location = New System.Drawing.Point(4, 438)
        Me.GroupBox12.Name = "GroupBox12"
        Me.GroupBox12.Size = New System.Drawing.Size(793, 41)
        Me.GroupBox12.TabIndex = 184
        Me.GroupBox12.TabStop = False
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label38.Location = New System.Drawing.Point(123, 17)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(46, 13)
        Me.Label38.TabIndex = 170
        Me.Label38.Text = "Parcial"
        '
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.Color.Thistle
        Me.Panel5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel5.Location = New System.Drawing.Point(104, 17)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(14, 14)
        Me.Panel5.TabIndex = 169
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label22.Location = New System.Drawing.Point(24, 17)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(74, 13)
        Me.Label22.TabIndex = 168
        Me.Label22.Tag = "P/CONTA DESTINATÁRIO"
        Me.Label22.Text = "Não Atende"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Location = New System.Drawing.Point(5, 17)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(14, 14)
        Me.Panel1.TabIndex = 167
        '
        'btn_gerar_os
        '
        Me.btn_gerar_os.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btn_gerar_os.Enabled = False
        Me.btn_gerar_os.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_gerar_os.Location = New System.Drawing.Point(104, 492)
        Me.btn_gerar_os.Name = "btn_gerar_os"
        Me.btn_gerar_os.Size = New System.Drawing.Size(81, 23)
        Me.btn_gerar_os.TabIndex = 183
        Me.btn_gerar_os.Text = "Gerar O.S."
        Me.btn_gerar_os.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_gerar_os.UseVisualStyleBackColor = True
        '
        'btn_atualizar
        '
        Me.btn_atualizar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btn_atualizar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_atualizar.Location = New System.Drawing.Point(9, 492)
        Me.btn_atualizar.Name = "btn_atualizar"
        Me.btn_atualizar.Size = New System.Drawing.Size(81, 23)
        Me.btn_atualizar.TabIndex = 182
        Me.btn_atualizar.Text = "Atualizar"
        Me.btn_atualizar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_atualizar.UseVisualStyleBackColor = True
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label39.Location = New System.Drawing.Point(196, 17)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(36, 13)
        Me.Label39.TabIndex = 172
        Me.Label39.Text = "Total"
        '
        'Panel6
        '
        Me.Panel6.BackColor = System.Drawing.Color.MediumSeaGreen
        Me.Panel6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel6.Location = New System.Drawing.Point(177, 17)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(14, 14)
        Me.Panel6.TabIndex = 171
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.AllowUserToOrderColumns = True
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.DataGridView1.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.DataGridView1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DataGridView1.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.selecao})
        Me.DataGridView1.Location = New System.Drawing.Point(16, 147)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.Size = New System.Drawing.Size(772, 285)
        Me.DataGridView1.TabIndex = 185
        '
        'selecao
        '
        Me.selecao.Frozen = True
        Me.selecao.HeaderText = "Seleção"
        Me.selecao.Name = "selecao"
        Me.selecao.Width = 52
        '
        'FrmGerarOS
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(800, 527)
        Me.Controls.Add(Me.DataGridView1)
        Me.Controls.Add(Me.GroupBox12)
        Me.Controls.Add(Me.btn_gerar_os)
        Me.Controls.Add(Me.btn_atualizar)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.lbl_usuario_logado)
        Me.Controls.Add(Me.lbl_versao)
        Me.Controls.Add(Me.lbl_titulo)
        Me.Controls.Add(Me.PBCabecalho)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "FrmGerarOS"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Gerar Ordem Serviço"
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PBCabecalho, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox12.ResumeLayout(False)
        Me.GroupBox12.PerformLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents PBCabecalho As PictureBox
    Friend WithEvents lbl_usuario_logado As Label
    Friend WithEvents lbl_versao As Label
    Friend WithEvents lbl_titulo As Label
    Friend WithEvents PictureBox2 As PictureBox
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents dtinicial As DateTimePicker
    Friend WithEvents Label1 As Label
    Friend WithEvents btn_listar As Button
    Friend WithEvents GroupBox12 As GroupBox
    Friend WithEvents Label39 As Label
    Friend WithEvents Panel6 As Panel
    Friend WithEvents Label38 As Label
    Friend WithEvents Panel5 As Panel
    Friend WithEvents Label22 As Label
    Friend WithEvents Panel1 As Panel
    Friend WithEvents btn_gerar_os As Button
    Friend WithEvents btn_atualizar As Button
    Friend WithEvents DataGridView1 As DataGridView
    Friend WithEvents selecao As DataGridViewCheckBoxColumn
End Class
