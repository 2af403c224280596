<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmLogin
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmLogin))
        Me.lbl_login_versao_sistema = New System.Windows.Forms.Label()
        Me.lbl_senha = New System.Windows.Forms.Label()
        Me.lbl_usuario = New System.Windows.Forms.Label()
        Me.textBoxSenha = New System.Windows.Forms.TextBox()
        Me.textBoxUsuario = New System.Windows.Forms.TextBox()
        Me.btnCancelar = New System.Windows.Forms.Button()
        Me.btnLogar = New System.Windows.Forms.Button()
        Me.pictureBox1 = New System.Windows.Forms.PictureBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.BindingSource1 = New System.Windows.Forms.BindingSource(Me.components)
        Me.BindingSource2 = New System.Windows.Forms.BindingSource(Me.components)
        Me.lbl_nome = New System.Windows.Forms.Label()
        CType(Me.pictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BindingSource1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BindingSource2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lbl_login_versao_sistema
        '
        Me.lbl_login_versao_sistema.AutoSize = True
        Me.lbl_login_versao_sistema.Location = New System.Drawing.Point(12, 377)
        Me.lbl_login_versao_sistema.Name = "lbl_login_versao_sistema"
        Me.lbl_login_versao_sistema.Size = New System.Drawing.Size(40, 13)
        Me.lbl_login_versao_sistema.TabIndex = 33
        Me.lbl_login_versao_sistema.Text = "Versão"
        '
        'lbl_senha
        '
        Me.lbl_senha.AutoSize = True
        Me.lbl_senha.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.lbl_senha.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_senha.Location = New System.Drawing.Point(92, 233)
        Me.lbl_senha.Name = "lbl_senha"
        Me.lbl_senha.Size = New System.Drawing.Size(48, 15)
        Me.lbl_senha.TabIndex = 31
        Me.lbl_senha.Text = "Senha"
        '
        'lbl_usuario
        '
        Me.lbl_usuario.AutoSize = True
        Me.lbl_usuario.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.lbl_usuario.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_usuario.Location = New System.Drawing.Point(89, 178)
        Me.lbl_usuario.Name = "lbl_usuario"
        Me.lbl_usuario.Size = New System.Drawing.Size(57, 15)
        Me.lbl_usuario.TabIndex = 30
        Me.lbl_usuario.Text = "Usuário"
        '
        'textBoxSenha
        '
        Me.textBoxSenha.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textBoxSenha.Location = New System.Drawing.Point(90, 251)
        Me.textBoxSenha.Name = "textBoxSenha"
        Me.textBoxSenha.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.textBoxSenha.Size = New System.Drawing.Size(239, 22)
        Me.textBoxSenha.TabIndex = 27
        '
        'textBoxUsuario
        '
        Me.textBoxUsuario.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textBoxUsuario.Location = New System.Drawing.Point(89, 194)
        Me.textBoxUsuario.Name = "textBoxUsuario"
        Me.textBoxUsuario.Size = New System.Drawing.Size(239, 22)
        Me.textBoxUsuario.TabIndex = 26
        '
        'btnCancelar
        '
        Me.btnCancelar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancelar.Image = My.Resources.Resources.sair
        Me.btnCancelar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnCancelar.Location = New System.Drawing.Point(209, 298)
        Me.btnCancelar.Name = "btnCancelar"
        Me.btnCancelar.Size = New System.Drawing.Size(96, 31)
        Me.btnCancelar.TabIndex = 29
        Me.btnCancelar.Text = "       Cancelar"
        Me.btnCancelar.UseVisualStyleBackColor = True
        '
        'btnLogar
        '
        Me.btnLogar.FlatAppearance.BorderSize = 0
        Me.btnLogar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnLogar.Image = My.Resources.Resources.checado
        Me.btnLogar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnLogar.Location = New System.Drawing.Point(107, 298)
        Me.btnLogar.Name = "btnLogar"
        Me.btnLogar.Size = New System.Drawing.Size(96, 31)
        Me.btnLogar.TabIndex = 28
        Me.btnLogar.Text = "Logar"
        Me.btnLogar.UseVisualStyleBackColor = True
        '
        'pictureBox1
        '
        Me.pictureBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pictureBox1.Image = My.Resources.Resources.telaloginnova
        Me.pictureBox1.Location = New System.Drawing.Point(0, 0)
        Me.pictureBox1.Name = "pictureBox1"
        Me.pictureBox1.Size = New System.Drawing.Size(416, 399)
        Me.pictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pictureBox1.TabIndex = 32
        Me.pictureBox1.TabStop = False
        '
        'PictureBox2
        '
        Me.PictureBox2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PictureBox2.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(416, 399)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox2.TabIndex = 34
        Me.PictureBox2.TabStop = False
        '
        'lbl_nome
        '
        Me.lbl_nome.AutoSize = True
        Me.lbl_nome.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.lbl_nome.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_nome.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.lbl_nome.Location = New System.Drawing.Point(146, 178)
        Me.lbl_nome.Name = "lbl_nome"
        Me.lbl_nome.Size = New System.Drawing.Size(57, 15)
        Me.lbl_nome.TabIndex = 35
        Me.lbl_nome.Text = "Usuário"
        '
        'FrmLogin
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(416, 399)
        Me.Controls.Add(Me.lbl_nome)
        Me.Controls.Add(Me.lbl_login_versao_sistema)
        Me.Controls.Add(Me.lbl_senha)
        Me.Controls.Add(Me.lbl_usuario)
        Me.Controls.Add(Me.textBoxSenha)
        Me.Controls.Add(Me.textBoxUsuario)
        Me.Controls.Add(Me.btnCancelar)
        Me.Controls.Add(Me.btnLogar)
        Me.Controls.Add(Me.pictureBox1)
        Me.Controls.Add(Me.PictureBox2)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(432, 438)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(432, 438)
        Me.Name = "FrmLogin"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Controle Acesso"
        Me.TransparencyKey = System.Drawing.Color.LightGray
        CType(Me.pictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BindingSource1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BindingSource2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Private WithEvents lbl_login_versao_sistema As System.Windows.Forms.Label
    Private WithEvents lbl_senha As System.Windows.Forms.Label
    Private WithEvents lbl_usuario As System.Windows.Forms.Label
    Private WithEvents textBoxSenha As System.Windows.Forms.TextBox
    Private WithEvents textBoxUsuario As System.Windows.Forms.TextBox
    Private WithEvents btnCancelar As System.Windows.Forms.Button
    Private WithEvents btnLogar As System.Windows.Forms.Button
    Private WithEvents pictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents BindingSource1 As System.Windows.Forms.BindingSource
    Friend WithEvents BindingSource2 As System.Windows.Forms.BindingSource
    Private WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Private WithEvents lbl_nome As System.Windows.Forms.Label

End Class
