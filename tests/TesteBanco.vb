Public Class TesteBanco
    ''' <summary>
    ''' The comma before the port is the SQL Server connection-string form, and the port matches the
    ''' one the shared constructor listens on.
    ''' </summary>
    Const Servidor = "127.0.0.1,14331"
    ''' <summary>
    ''' This program is started after a successful attach; the first test moves it aside to check
    ''' that the attach still succeeds without it.
    ''' </summary>
    Const Aplicativo = "/Fornecedor/Aplicativo/Aplicativo.EXE"

    Shared Sub New()
        Call New SqlServer.Servidor(14331, "sa", "segredo").Iniciar()
    End Sub

    ' The main form as the program makes it, set for SQL Server authentication on the stand-in,
    ' with a new database whose two files exist.
    Private Shared Function Formulario() As Global.AtachaBanco.frmAtacha
        ' Turned off so that showing the form does not attach before its fields are set; the
        ' second test turns it on.
        Global.AtachaBanco.My.Settings.Atachar_ao_Executar = False
        ' Drops the old message form so that Mensagem cannot read a label left by an earlier test.
        Global.AtachaBanco.My.Forms.FrmMensagem = Nothing
        Dim frm = Global.AtachaBanco.My.Forms.frmAtacha
        frm.Show()
        Dim nome = "Loja" & Guid.NewGuid().ToString("N")
        frm.TextBoxNomeServidor.Text = Servidor
        frm.ComboBoxAutenticacao.SelectedIndex = 1
        frm.TextBoxLoginSql.Text = "sa"
        frm.TextBoxSenhaSql.Text = "segredo"
        frm.TxtNomeBancoAtachar.Text = nome
        frm.TxtCaminhoBancoMDF.Text = Arquivo(nome & ".mdf")
        frm.TxtCaminhoBancoLDF.Text = Arquivo(nome & "_Log.ldf")
        frm.TextBoxNomeBancoConexao.Text = nome
        Return frm
    End Function

    Private Shared Function Arquivo(nome As String) As String
        Dim caminho = Path.Combine(Path.GetTempPath(), nome)
        File.WriteAllText(caminho, "")
        Return caminho
    End Function

    Private Shared Function Mensagem() As String
        Return Global.AtachaBanco.My.Forms.FrmMensagem.Label1.Text
    End Function

    <Fact>
    Public Sub Atacha_e_recusa_nome_em_uso_e_servidor_vazio()
        Dim frm = Formulario()
        Try
            frm.BtnAtachar.PerformClick()
            Assert.Equal("Banco Atachado com Sucesso!", Mensagem())
            frm.BtnAtachar.PerformClick()
            Assert.StartsWith("Falha ao atachar Banco de Dados Database '" & frm.TxtNomeBancoAtachar.Text & "' already exists.", Mensagem())

            ' Without the vendor's program the attach still succeeds, and its message says why it did not start.
            File.Move(Aplicativo, Aplicativo & ".fora")
            Try
                ' A new name and new files, so the attach is refused neither as a duplicate name
                ' nor for files in use.
                frm.TxtNomeBancoAtachar.Text &= "b"
                frm.TxtCaminhoBancoMDF.Text = Arquivo(frm.TxtNomeBancoAtachar.Text & ".mdf")
                frm.TxtCaminhoBancoLDF.Text = Arquivo(frm.TxtNomeBancoAtachar.Text & "_Log.ldf")
                frm.BtnAtachar.PerformClick()
                Assert.StartsWith("Banco Atachado com Sucesso! ", Mensagem())
            Finally
                File.Move(Aplicativo & ".fora", Aplicativo)
            End Try

            frm.TextBoxNomeServidor.Text = ""
            ' With no server name, the failure is reported in exactly one message box.
            Assert.Equal({"Mensagem ExecuteSQL!: Falha ao atachar Banco de Dados"}, Fechando(AddressOf frm.BtnAtachar.PerformClick))
        Finally
            frm.Close()
        End Try
    End Sub

    <Fact>
    Public Sub Atacha_ao_executar_e_nao_mostra_a_janela_so_no_sucesso()
        Dim frm = Formulario()
        frm.CheckBoxAtacharAutomatico.Checked = True
        frm.CheckBoxNaoMostrarJanela.Checked = True
        frm.SalvarConfiguração()
        frm.Close()
        ' The saved settings keep the same name and files, so the first start attaches and hides
        ' the window, while the second is refused as a duplicate and stays visible.
        For Each sucesso In {True, False}
            frm = Global.AtachaBanco.My.Forms.frmAtacha
            frm.Show()
            Application.DoEvents()
            Try
                Assert.Equal(sucesso, Mensagem() = "Banco Atachado com Sucesso!")
                Assert.Equal(Not sucesso, frm.Visible)
            Finally
                frm.Close()
            End Try
        Next
    End Sub

    <Fact>
    Public Sub Desatacha_e_recusa_nome_desconhecido_e_servidor_vazio()
        Dim frm = Formulario()
        Try
            frm.BtnAtachar.PerformClick()
            frm.BtnDestacha.PerformClick()
            Assert.Equal("Banco Desatachado com Sucesso!", Mensagem())
            frm.BtnDestacha.PerformClick()
            Assert.StartsWith("Falha ao desatachar Banco de Dados The database '" & frm.TxtNomeBancoAtachar.Text & "' does not exist.", Mensagem())

            frm.TextBoxNomeServidor.Text = ""
            Assert.Equal({"Mensagem ExecuteSQL!: Falha ao Desatachar Banco de Dados"}, Fechando(AddressOf frm.BtnDestacha.PerformClick))
        Finally
            frm.Close()
        End Try
    End Sub

    <Fact>
    Public Sub Testa_a_conexao_com_o_banco_nomeado()
        Dim frm = Formulario()
        Try
            frm.BtnAtachar.PerformClick()
            Assert.Equal({"Executa instrução: Conexão Realizada com Sucesso!"}, Fechando(AddressOf frm.BtnTestarConexao.PerformClick))
            ' Reads the form's private connection through reflection to show that the test left it
            ' closed.
            Dim conn = CType(GetType(Global.AtachaBanco.frmAtacha).GetField("conn", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(frm), SqlClient.SqlConnection)
            Assert.Equal(ConnectionState.Closed, conn.State)
            frm.TextBoxNomeBancoConexao.Text = "Nenhum"
            Assert.StartsWith("Mensagem Testa Conexao!: Cannot open database ""Nenhum"" requested by the login.", Fechando(AddressOf frm.BtnTestarConexao.PerformClick).Single())
        Finally
            frm.Close()
        End Try
    End Sub

    <Fact>
    Public Sub Autenticacao_usa_login_e_senha_ou_a_seguranca_integrada()
        Dim frm = Formulario()
        Try
            frm.TextBoxSenhaSql.Text = "errada"
            frm.BtnAtachar.PerformClick()
            Assert.StartsWith("Falha ao atachar Banco de Dados Login failed for user 'sa'.", Mensagem())

            frm.ComboBoxAutenticacao.SelectedIndex = 0
            Assert.False(frm.TextBoxLoginSql.Enabled Or frm.TextBoxSenhaSql.Enabled)
            frm.BtnAtachar.PerformClick()
            ' Mono's client asks Kerberos for integrated security, and fails there.
            Assert.Contains("Kerberos", Mensagem())

            frm.ComboBoxAutenticacao.SelectedIndex = 1
            Assert.True(frm.TextBoxLoginSql.Enabled And frm.TextBoxSenhaSql.Enabled)
        Finally
            frm.Close()
        End Try
    End Sub

    <Fact>
    Public Sub Sair_de_um_campo_grava_tudo_para_o_proximo_inicio()
        Dim frm = Formulario()
        Dim nome = frm.TxtNomeBancoAtachar.Text
        ' Moving focus out of the fields fires their leave handling, which must save the settings;
        ' Reload then reads them back from storage rather than from memory.
        frm.TextBoxSenhaSql.Focus()
        frm.TextBoxNomeServidor.Focus()
        frm.Close()
        Global.AtachaBanco.My.Settings.Reload()
        frm = Global.AtachaBanco.My.Forms.frmAtacha
        frm.Show()
        Try
            Assert.Equal(Servidor, frm.TextBoxNomeServidor.Text)
            Assert.Equal(nome, frm.TxtNomeBancoAtachar.Text)
            Assert.Equal("segredo", frm.TextBoxSenhaSql.Text)
            Assert.Equal("Autenticação do SQL Server", frm.ComboBoxAutenticacao.Text)
        Finally
            frm.Close()
        End Try
    End Sub
End Class
