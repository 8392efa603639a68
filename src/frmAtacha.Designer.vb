<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAtacha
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAtacha))
        Me.BtnDestacha = New System.Windows.Forms.Button()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.TextBoxNomeBancoConexao = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TextBoxSenhaSql = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TextBoxLoginSql = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TextBoxNomeServidor = New System.Windows.Forms.TextBox()
        Me.CheckBoxAtacharAutomatico = New System.Windows.Forms.CheckBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TxtNomeBancoAtachar = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TxtCaminhoBancoLDF = New System.Windows.Forms.TextBox()
        Me.TxtCaminhoBancoMDF = New System.Windows.Forms.TextBox()
        Me.BtnAtachar = New System.Windows.Forms.Button()
        Me.ComboBoxAutenticacao = New System.Windows.Forms.ComboBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.BtnBuscarBanco = New System.Windows.Forms.Button()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.CheckBoxNaoMostrarJanela = New System.Windows.Forms.CheckBox()
        Me.ButtonFechar = New System.Windows.Forms.Button()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.BtnTestarConexao = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.LabelDesenvolvedor = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'BtnDestacha
        '
        Me.BtnDestacha.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.BtnDestacha.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnDestacha.ForeColor = System.Drawing.Color.White
        Me.BtnDestacha.Location = New System.Drawing.Point(648, 252)
        Me.BtnDestacha.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.BtnDestacha.Name = "BtnDestacha"
        Me.BtnDestacha.Size = New System.Drawing.Size(326, 109)
        Me.BtnDestacha.TabIndex = 35
        Me.BtnDestacha.Text = "Desatacha &Banco"
        Me.BtnDestacha.UseVisualStyleBackColor = False
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(590, 39)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(132, 21)
        Me.Label7.TabIndex = 34
        Me.Label7.Text = "&Banco de Dados"
        '
        'TextBoxNomeBancoConexao
        '
        Me.TextBoxNomeBancoConexao.BackColor = System.Drawing.SystemColors.HotTrack
        Me.TextBoxNomeBancoConexao.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxNomeBancoConexao.ForeColor = System.Drawing.Color.White
        Me.TextBoxNomeBancoConexao.Location = New System.Drawing.Point(593, 67)
        Me.TextBoxNomeBancoConexao.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TextBoxNomeBancoConexao.Name = "TextBoxNomeBancoConexao"
        Me.TextBoxNomeBancoConexao.Size = New System.Drawing.Size(154, 25)
        Me.TextBoxNomeBancoConexao.TabIndex = 33
        Me.TextBoxNomeBancoConexao.Text = "_DadosApp"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(434, 39)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(57, 21)
        Me.Label6.TabIndex = 32
        Me.Label6.Text = "&Senha"
        '
        'TextBoxSenhaSql
        '
        Me.TextBoxSenhaSql.Enabled = False
        Me.TextBoxSenhaSql.Location = New System.Drawing.Point(439, 67)
        Me.TextBoxSenhaSql.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TextBoxSenhaSql.Name = "TextBoxSenhaSql"
        Me.TextBoxSenhaSql.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.TextBoxSenhaSql.Size = New System.Drawing.Size(146, 25)
        Me.TextBoxSenhaSql.TabIndex = 31
        Me.TextBoxSenhaSql.Text = "<senha>"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(273, 39)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(53, 21)
        Me.Label5.TabIndex = 30
        Me.Label5.Text = "&Login"
        '
        'TextBoxLoginSql
        '
        Me.TextBoxLoginSql.Enabled = False
        Me.TextBoxLoginSql.Location = New System.Drawing.Point(278, 67)
        Me.TextBoxLoginSql.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TextBoxLoginSql.Name = "TextBoxLoginSql"
        Me.TextBoxLoginSql.Size = New System.Drawing.Size(151, 25)
        Me.TextBoxLoginSql.TabIndex = 29
        Me.TextBoxLoginSql.Text = "sa"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(8, 39)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(126, 21)
        Me.Label4.TabIndex = 28
        Me.Label4.Text = "Nome &Servidor"
        '
        'TextBoxNomeServidor
        '
        Me.TextBoxNomeServidor.Location = New System.Drawing.Point(11, 67)
        Me.TextBoxNomeServidor.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TextBoxNomeServidor.Name = "TextBoxNomeServidor"
        Me.TextBoxNomeServidor.Size = New System.Drawing.Size(255, 25)
        Me.TextBoxNomeServidor.TabIndex = 27
        Me.TextBoxNomeServidor.Text = "."
        '
        'CheckBoxAtacharAutomatico
        '
        Me.CheckBoxAtacharAutomatico.AutoSize = True
        Me.CheckBoxAtacharAutomatico.Location = New System.Drawing.Point(543, 12)
        Me.CheckBoxAtacharAutomatico.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.CheckBoxAtacharAutomatico.Name = "CheckBoxAtacharAutomatico"
        Me.CheckBoxAtacharAutomatico.Size = New System.Drawing.Size(149, 21)
        Me.CheckBoxAtacharAutomatico.TabIndex = 25
        Me.CheckBoxAtacharAutomatico.Text = "Atachar ao &Executar"
        Me.CheckBoxAtacharAutomatico.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(8, 27)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(167, 17)
        Me.Label3.TabIndex = 24
        Me.Label3.Text = "Nome do Banco de Dados"
        '
        'TxtNomeBancoAtachar
        '
        Me.TxtNomeBancoAtachar.BackColor = System.Drawing.SystemColors.HotTrack
        Me.TxtNomeBancoAtachar.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtNomeBancoAtachar.ForeColor = System.Drawing.Color.White
        Me.TxtNomeBancoAtachar.Location = New System.Drawing.Point(11, 47)
        Me.TxtNomeBancoAtachar.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TxtNomeBancoAtachar.Name = "TxtNomeBancoAtachar"
        Me.TxtNomeBancoAtachar.Size = New System.Drawing.Size(541, 25)
        Me.TxtNomeBancoAtachar.TabIndex = 23
        Me.TxtNomeBancoAtachar.Text = "_DadosApp"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(8, 136)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(56, 17)
        Me.Label2.TabIndex = 22
        Me.Label2.Text = "Log LDF"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(8, 85)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(77, 17)
        Me.Label1.TabIndex = 21
        Me.Label1.Text = "Banco MDF"
        '
        'TxtCaminhoBancoLDF
        '
        Me.TxtCaminhoBancoLDF.Location = New System.Drawing.Point(11, 159)
        Me.TxtCaminhoBancoLDF.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TxtCaminhoBancoLDF.Name = "TxtCaminhoBancoLDF"
        Me.TxtCaminhoBancoLDF.Size = New System.Drawing.Size(541, 25)
        Me.TxtCaminhoBancoLDF.TabIndex = 20
        Me.TxtCaminhoBancoLDF.Text = "C:\Fornecedor\DataBase\_DadosApp_Log.ldf"
        '
        'TxtCaminhoBancoMDF
        '
        Me.TxtCaminhoBancoMDF.Location = New System.Drawing.Point(11, 106)
        Me.TxtCaminhoBancoMDF.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TxtCaminhoBancoMDF.Name = "TxtCaminhoBancoMDF"
        Me.TxtCaminhoBancoMDF.Size = New System.Drawing.Size(541, 25)
        Me.TxtCaminhoBancoMDF.TabIndex = 19
        Me.TxtCaminhoBancoMDF.Text = "C:\Fornecedor\DataBase\_DadosApp.mdf"
        '
        'BtnAtachar
        '
        Me.BtnAtachar.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.BtnAtachar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnAtachar.ForeColor = System.Drawing.Color.White
        Me.BtnAtachar.Location = New System.Drawing.Point(648, 124)
        Me.BtnAtachar.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.BtnAtachar.Name = "BtnAtachar"
        Me.BtnAtachar.Size = New System.Drawing.Size(326, 119)
        Me.BtnAtachar.TabIndex = 18
        Me.BtnAtachar.Text = "Atachar Banco"
        Me.BtnAtachar.UseVisualStyleBackColor = False
        '
        'ComboBoxAutenticacao
        '
        Me.ComboBoxAutenticacao.FormattingEnabled = True
        Me.ComboBoxAutenticacao.Items.AddRange(New Object() {"Autenticação do Windows", "Autenticação do SQL Server"})
        Me.ComboBoxAutenticacao.Location = New System.Drawing.Point(11, 206)
        Me.ComboBoxAutenticacao.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.ComboBoxAutenticacao.Name = "ComboBoxAutenticacao"
        Me.ComboBoxAutenticacao.Size = New System.Drawing.Size(541, 25)
        Me.ComboBoxAutenticacao.TabIndex = 36
        Me.ComboBoxAutenticacao.Text = "Autenticação do Windows"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.BtnBuscarBanco)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.TxtCaminhoBancoMDF)
        Me.GroupBox1.Controls.Add(Me.ComboBoxAutenticacao)
        Me.GroupBox1.Controls.Add(Me.TxtCaminhoBancoLDF)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.TxtNomeBancoAtachar)
        Me.GroupBox1.Location = New System.Drawing.Point(16, 116)
        Me.GroupBox1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.GroupBox1.Size = New System.Drawing.Size(608, 245)
        Me.GroupBox1.TabIndex = 37
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Atachar"
        '
        'BtnBuscarBanco
        '
        Me.BtnBuscarBanco.BackColor = System.Drawing.SystemColors.MenuHighlight
        Me.BtnBuscarBanco.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnBuscarBanco.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.BtnBuscarBanco.Location = New System.Drawing.Point(558, 106)
        Me.BtnBuscarBanco.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.BtnBuscarBanco.Name = "BtnBuscarBanco"
        Me.BtnBuscarBanco.Size = New System.Drawing.Size(44, 78)
        Me.BtnBuscarBanco.TabIndex = 48
        Me.BtnBuscarBanco.Text = "...."
        Me.BtnBuscarBanco.UseVisualStyleBackColor = False
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.TextBoxNomeServidor)
        Me.GroupBox2.Controls.Add(Me.TextBoxLoginSql)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Controls.Add(Me.Label7)
        Me.GroupBox2.Controls.Add(Me.TextBoxSenhaSql)
        Me.GroupBox2.Controls.Add(Me.TextBoxNomeBancoConexao)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(16, 381)
        Me.GroupBox2.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Padding = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.GroupBox2.Size = New System.Drawing.Size(759, 129)
        Me.GroupBox2.TabIndex = 38
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Conexão"
        '
        'CheckBoxNaoMostrarJanela
        '
        Me.CheckBoxNaoMostrarJanela.AutoSize = True
        Me.CheckBoxNaoMostrarJanela.Location = New System.Drawing.Point(543, 52)
        Me.CheckBoxNaoMostrarJanela.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.CheckBoxNaoMostrarJanela.Name = "CheckBoxNaoMostrarJanela"
        Me.CheckBoxNaoMostrarJanela.Size = New System.Drawing.Size(380, 21)
        Me.CheckBoxNaoMostrarJanela.TabIndex = 39
        Me.CheckBoxNaoMostrarJanela.Text = "Não Mostrar essa Janela se o Banco atachar corretamente"
        Me.CheckBoxNaoMostrarJanela.UseVisualStyleBackColor = True
        '
        'ButtonFechar
        '
        Me.ButtonFechar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonFechar.Location = New System.Drawing.Point(956, 3)
        Me.ButtonFechar.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.ButtonFechar.Name = "ButtonFechar"
        Me.ButtonFechar.Size = New System.Drawing.Size(38, 33)
        Me.ButtonFechar.TabIndex = 40
        Me.ButtonFechar.Text = "X"
        Me.ButtonFechar.UseVisualStyleBackColor = True
        '
        'StatusStrip1
        '
        Me.StatusStrip1.BackColor = System.Drawing.SystemColors.MenuHighlight
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 574)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Padding = New System.Windows.Forms.Padding(1, 0, 18, 0)
        Me.StatusStrip1.Size = New System.Drawing.Size(996, 22)
        Me.StatusStrip1.TabIndex = 42
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Segoe UI Light", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.MenuHighlight
        Me.Label8.Location = New System.Drawing.Point(138, 31)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(352, 45)
        Me.Label8.TabIndex = 44
        Me.Label8.Text = "Atachar Banco de &Dados"
        '
        'BtnTestarConexao
        '
        Me.BtnTestarConexao.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.BtnTestarConexao.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnTestarConexao.ForeColor = System.Drawing.Color.White
        Me.BtnTestarConexao.Location = New System.Drawing.Point(781, 387)
        Me.BtnTestarConexao.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.BtnTestarConexao.Name = "BtnTestarConexao"
        Me.BtnTestarConexao.Size = New System.Drawing.Size(193, 123)
        Me.BtnTestarConexao.TabIndex = 45
        Me.BtnTestarConexao.Text = "&Testar Conexão"
        Me.BtnTestarConexao.UseVisualStyleBackColor = False
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Gainsboro
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.Label10)
        Me.Panel1.Controls.Add(Me.LabelDesenvolvedor)
        Me.Panel1.Controls.Add(Me.Label9)
        Me.Panel1.Controls.Add(Me.PictureBox1)
        Me.Panel1.Controls.Add(Me.BtnTestarConexao)
        Me.Panel1.Controls.Add(Me.BtnAtachar)
        Me.Panel1.Controls.Add(Me.CheckBoxAtacharAutomatico)
        Me.Panel1.Controls.Add(Me.GroupBox2)
        Me.Panel1.Controls.Add(Me.BtnDestacha)
        Me.Panel1.Controls.Add(Me.Label8)
        Me.Panel1.Controls.Add(Me.CheckBoxNaoMostrarJanela)
        Me.Panel1.Controls.Add(Me.GroupBox1)
        Me.Panel1.Location = New System.Drawing.Point(0, 2)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(995, 569)
        Me.Panel1.TabIndex = 48
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(13, 534)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(48, 17)
        Me.Label10.TabIndex = 50
        Me.Label10.Text = "&E-mail:"
        '
        'LabelDesenvolvedor
        '
        Me.LabelDesenvolvedor.AutoSize = True
        Me.LabelDesenvolvedor.Location = New System.Drawing.Point(67, 534)
        Me.LabelDesenvolvedor.Name = "LabelDesenvolvedor"
        Me.LabelDesenvolvedor.Size = New System.Drawing.Size(213, 17)
        Me.LabelDesenvolvedor.TabIndex = 49
        Me.LabelDesenvolvedor.Text = "&contato@exemplo.example"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(13, 514)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(102, 17)
        Me.Label9.TabIndex = 48
        Me.Label9.Text = "&Desenvolvedor:"
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(16, 3)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(116, 106)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 47
        Me.PictureBox1.TabStop = False
        '
        'frmAtacha
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 17.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(996, 596)
        Me.Controls.Add(Me.ButtonFechar)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.Panel1)
        Me.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Name = "frmAtacha"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "FrmAtacha"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents BtnDestacha As Button
    Friend WithEvents Label7 As Label
    Friend WithEvents TextBoxNomeBancoConexao As TextBox
    Friend WithEvents Label6 As Label
    Friend WithEvents TextBoxSenhaSql As TextBox
    Friend WithEvents Label5 As Label
    Friend WithEvents TextBoxLoginSql As TextBox
    Friend WithEvents Label4 As Label
    Friend WithEvents TextBoxNomeServidor As TextBox
    Friend WithEvents CheckBoxAtacharAutomatico As CheckBox
    Friend WithEvents Label3 As Label
    Friend WithEvents TxtNomeBancoAtachar As TextBox
    Friend WithEvents Label2 As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents TxtCaminhoBancoLDF As TextBox
    Friend WithEvents TxtCaminhoBancoMDF As TextBox
    Friend WithEvents BtnAtachar As Button
    Friend WithEvents ComboBoxAutenticacao As ComboBox
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents GroupBox2 As GroupBox
    Friend WithEvents CheckBoxNaoMostrarJanela As CheckBox
    Friend WithEvents ButtonFechar As Button
    Friend WithEvents StatusStrip1 As StatusStrip
    Friend WithEvents Label8 As Label
    Friend WithEvents BtnTestarConexao As Button
    Friend WithEvents Panel1 As Panel
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents BtnBuscarBanco As Button
    Friend WithEvents LabelDesenvolvedor As Label
    Friend WithEvents Label9 As Label
    Friend WithEvents Label10 As Label
End Class
