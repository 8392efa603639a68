' Attaches, detaches and test-connects a SQL Server database from a settings form, and keeps the
' form's fields in My.Settings. Each button calls a public routine (AtachaBanco, DesatachaBanco,
' TestarConexao), which checks the server box, builds the T-SQL text and passes it to a private
' Execute method. That method rebuilds the connection string from the current fields and runs the
' statement. The Execute methods share the conn, cmd and connectionstring_Sql fields, so each call
' replaces the previous connection. Attach and detach results go to FrmMensagem's label, and Load
' reads that label after an automatic attach to decide whether to hide the form.
Imports System.Data.SqlClient
Imports AtachaBanco.Exemplo_Twead_Csharp

Public Class frmAtacha
    Dim reader As SqlDataReader = Nothing
    ''' <summary>
    ''' Each Execute method assigns a new connection and command to these shared fields and closes
    ''' the connection in its Finally block.
    ''' </summary>
    Dim conn As SqlConnection = Nothing
    Dim cmd As SqlCommand = Nothing
    Dim sql As String = Nothing
    ''' <summary>
    ''' Rebuilt from the form fields inside each Execute method; the previous value only reaches the
    ''' SqlConnection constructor and is replaced before Open.
    ''' </summary>
    Dim connectionstring_Sql As String
    Dim connectionstring_Data_File As String

    Private Sub ExecuteSQLStmt(ByVal sql As String)
        conn = New SqlConnection(connectionstring_Sql)

        If (conn.State = ConnectionState.Open) Then
            conn.Close()
        End If

        ' The text must match the combo item exactly; any other text, empty included, uses Windows
        ' integrated security. Attach connects to master because the database being attached does
        ' not exist on the server yet.
        If ComboBoxAutenticacao.Text = "Autenticação do SQL Server" Then
            ' SqlConnectionStringBuilder quotes values that need it, such as a password containing
            ' ';'.
            connectionstring_Sql = (New SqlConnectionStringBuilder With {.DataSource = TextBoxNomeServidor.Text, .InitialCatalog = "master", .PersistSecurityInfo = False, .UserID = TextBoxLoginSql.Text, .Password = TextBoxSenhaSql.Text}).ConnectionString
        Else
            connectionstring_Sql = "Data Source=" & TextBoxNomeServidor.Text & ";Initial Catalog=master;Integrated Security=True"
        End If

        ' If Open fails (unknown server, rejected login), the error is shown and the method
        ' returns before any command runs.
        Try
            conn.ConnectionString = connectionstring_Sql
            conn.Open()
            cmd = New SqlCommand(sql, conn)
        Catch er As Exception
            FrmMensagem.Show()
            FrmMensagem.Label1.Text = "Falha ao atachar Banco de Dados " & er.Message.ToString
            Return
        End Try

        Try
            cmd.ExecuteNonQuery()
            FrmMensagem.Show()
            ' Load compares the label with this exact text to decide on auto-hide, so the two
            ' strings must change together.
            FrmMensagem.Label1.Text = "Banco Atachado com Sucesso!"
            ' Starts the main application only after the attach succeeded. An error from
            ' Process.Start, such as a missing file, is added to the success message.
            Process.Start("C:\Fornecedor\Aplicativo\Aplicativo.EXE")
        Catch ex As SqlException
            If TextBoxNomeServidor.Text = "" Then
                TextBoxNomeServidor.Text = My.Computer.Name
            End If
            FrmMensagem.Show()
            FrmMensagem.Label1.Text = "Falha ao atachar Banco de Dados " & ex.Message.ToString
        Catch ex As ComponentModel.Win32Exception
            FrmMensagem.Label1.Text &= " " & ex.Message
        Finally
            conn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Follows the same connection steps as ExecuteSQLStmt against master but only reports the
    ''' result: it starts no program and does not catch Win32Exception.
    ''' </summary>
    Private Sub ExecuteSQLStmtDETACHE(ByVal sql As String)
        conn = New SqlConnection(connectionstring_Sql)

        If (conn.State = ConnectionState.Open) Then
            conn.Close()
        End If

        If ComboBoxAutenticacao.Text = "Autenticação do SQL Server" Then
            connectionstring_Sql = (New SqlConnectionStringBuilder With {.DataSource = TextBoxNomeServidor.Text, .InitialCatalog = "master", .PersistSecurityInfo = False, .UserID = TextBoxLoginSql.Text, .Password = TextBoxSenhaSql.Text}).ConnectionString
        Else
            connectionstring_Sql = "Data Source=" & TextBoxNomeServidor.Text & ";Initial Catalog=master;Integrated Security=True"
        End If

        Try
            conn.ConnectionString = connectionstring_Sql
            conn.Open()
            cmd = New SqlCommand(sql, conn)
        Catch er As Exception
            FrmMensagem.Show()
            FrmMensagem.Label1.Text = "Falha ao desatachar Banco de Dados " & er.Message.ToString
            Return
        End Try

        Try
            cmd.ExecuteNonQuery()
            FrmMensagem.Show()
            FrmMensagem.Label1.Text = "Banco Desatachado com Sucesso!"
        Catch ex As SqlException
            FrmMensagem.Show()
            FrmMensagem.Label1.Text = "Falha ao desatachar Banco de Dados " & ex.Message.ToString
        Finally
            conn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Connects straight to the catalog named in TextBoxNomeBancoConexao, so a successful Open
    ''' already proves the server, login and database before the USE statement runs.
    ''' </summary>
    Private Sub ExecuteSQLStmtTestaConexao(ByVal sql As String)
        conn = New SqlConnection(connectionstring_Sql)

        If (conn.State = ConnectionState.Open) Then
            conn.Close()
        End If

        If ComboBoxAutenticacao.Text = "Autenticação do SQL Server" Then
            connectionstring_Sql = (New SqlConnectionStringBuilder With {.DataSource = TextBoxNomeServidor.Text, .InitialCatalog = TextBoxNomeBancoConexao.Text, .PersistSecurityInfo = False, .UserID = TextBoxLoginSql.Text, .Password = TextBoxSenhaSql.Text}).ConnectionString
        Else
            connectionstring_Sql = "Data Source=" & TextBoxNomeServidor.Text & ";Initial Catalog=" & TextBoxNomeBancoConexao.Text & ";Integrated Security=True"
        End If

        ' Open is outside any Try, so a failure here reaches the handler in BtnTestarConexao_Click
        ' instead of the message box below.
        conn.ConnectionString = connectionstring_Sql
        conn.Open()
        cmd = New SqlCommand(sql, conn)

        Try
            cmd.ExecuteNonQuery()
            MsgBox("Conexão Realizada com Sucesso!", MsgBoxStyle.Information, "Executa instrução")
        Catch ex As SqlException
            MessageBox.Show("Conexão não realizada! " & ex.Message.ToString, "Mensagem ExecuteSQL!", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            conn.Close()
        End Try
    End Sub

    Public Sub AtachaBanco()
        ' With no server name nothing is built or sent; only the error box appears.
        If TextBoxNomeServidor.Text = "" Then
            MessageBox.Show("Falha ao atachar Banco de Dados", "Mensagem ExecuteSQL!", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Else
            'abrir form de processamento 
                Dim form As WaitForm = New WaitForm()
                form.WaitStart()
                form.Title = "Processando Compras"
                'fechar form de processamento 
            Dim sql = "EXEC sp_attach_db @dbname = N'" & TxtNomeBancoAtachar.Text.Replace("'", "''") & "',@filename1 = N'" & TxtCaminhoBancoMDF.Text.Replace("'", "''") & "',@filename2 = N'" & TxtCaminhoBancoLDF.Text.Replace("'", "''") & "';"
            ' The statement is built just above with each text's single quotes doubled inside
            ' N'...' literals, so a name O'Neil becomes N'O''Neil'. ExecuteSQLStmt then reports
            ' the outcome in FrmMensagem.
            ExecuteSQLStmt(sql)
                form.WaitStop()
                form = Nothing

        End If
    End Sub

    Public Sub DesatachaBanco()
        If TextBoxNomeServidor.Text = "" Then
            MessageBox.Show("Falha ao Desatachar Banco de Dados", "Mensagem ExecuteSQL!", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Else
            'abrir form de processamento 
                Dim form As WaitForm = New WaitForm()
                form.WaitStart()
                form.Title = "Processando Compras"
                'fechar form de processamento 
            Dim sql = "EXEC sp_detach_db @dbname = N'" & TxtNomeBancoAtachar.Text.Replace("'", "''") & "';"
            ' Detach takes its database name from the same box as attach, so it targets the name
            ' entered for attaching.
            ExecuteSQLStmtDETACHE(sql)
                form.WaitStop()
                form = Nothing
        End If
    End Sub

    Public Sub TestarConexao()
        If TextBoxNomeServidor.Text = "" Then
            MessageBox.Show("Falha ao atachar Banco de Dados", "Mensagem ExecuteSQL!", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Else
            ' Closing brackets are doubled inside the bracketed name, e.g. Ven]das gives use
            ' [Ven]]das].
            Dim sql = "use [" & TextBoxNomeBancoConexao.Text.Replace("]", "]]") & "]"
            ExecuteSQLStmtTestaConexao(sql)
        End If
    End Sub

    ''' <summary>
    ''' Writes every field, the password included, to My.Settings; Save persists them and Reload
    ''' re-reads the saved values.
    ''' </summary>
    Public Sub SalvarConfiguração()
        My.Settings.Atachar_ao_Executar = CheckBoxAtacharAutomatico.Checked
        My.Settings.Caminho_MDF = TxtCaminhoBancoMDF.Text
        My.Settings.Caminho_LDF = TxtCaminhoBancoLDF.Text
        My.Settings.Nome_Banco_Atachar = TxtNomeBancoAtachar.Text
        My.Settings.Nome_Servidor = TextBoxNomeServidor.Text
        My.Settings.Login_Sql = TextBoxLoginSql.Text
        My.Settings.Senha_Sql = TextBoxSenhaSql.Text
        My.Settings.NomeBancoConexao = TextBoxNomeBancoConexao.Text
        My.Settings.Autenticacao = ComboBoxAutenticacao.Text
        My.Settings.Nao_Mostrar_Janela = CheckBoxNaoMostrarJanela.Checked


        My.Settings.Save()
        My.Settings.Reload()
    End Sub

    Private Sub BtnAtachar_Click(sender As Object, e As EventArgs) Handles BtnAtachar.Click
        AtachaBanco()
    End Sub

    ''' <summary>
    ''' An empty saved server name becomes the machine's name; SalvarConfiguração then writes every
    ''' field, which now holds the values just loaded.
    ''' </summary>
    Private Sub Atacha_Banco_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The X stands over Panel1; Mono stacks it below until it is moved back and to the front.
        ButtonFechar.SendToBack()
        ButtonFechar.BringToFront()

        ' Saved settings replace the designer defaults.
        CheckBoxAtacharAutomatico.Checked = My.Settings.Atachar_ao_Executar
        TxtCaminhoBancoMDF.Text = My.Settings.Caminho_MDF
        TxtCaminhoBancoLDF.Text = My.Settings.Caminho_LDF
        TxtNomeBancoAtachar.Text = My.Settings.Nome_Banco_Atachar
        TextBoxNomeServidor.Text = My.Settings.Nome_Servidor
        TextBoxLoginSql.Text = My.Settings.Login_Sql
        TextBoxSenhaSql.Text = My.Settings.Senha_Sql
        TextBoxNomeBancoConexao.Text = My.Settings.NomeBancoConexao
        ComboBoxAutenticacao.Text = My.Settings.Autenticacao
        CheckBoxNaoMostrarJanela.Checked = My.Settings.Nao_Mostrar_Janela

        If TextBoxNomeServidor.Text = "" Then
            TextBoxNomeServidor.Text = My.Computer.Name
            SalvarConfiguração()
        End If

        ' The attach runs inside Load, so the wait form and FrmMensagem appear before the main
        ' form is shown.
        If CheckBoxAtacharAutomatico.Checked = True Then
            AtachaBanco()
            ' Hidden only once the form has been shown, since Load runs before that.
            If CheckBoxNaoMostrarJanela.Checked And FrmMensagem.Label1.Text = "Banco Atachado com Sucesso!" Then BeginInvoke(New MethodInvoker(AddressOf Hide))
        End If
    End Sub

    Private Sub BtnDestacha_Click(sender As Object, e As EventArgs) Handles BtnDestacha.Click
        DesatachaBanco()
    End Sub

    Private Sub ComboBoxAutenticacao_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxAutenticacao.SelectedIndexChanged
        ' The login and password boxes are read only under SQL Server authentication, so any other
        ' choice disables them. The same literal is compared in the three Execute methods.
        If ComboBoxAutenticacao.Text = "Autenticação do SQL Server" Then
            TextBoxLoginSql.Enabled = True
            TextBoxSenhaSql.Enabled = True
        Else
            TextBoxLoginSql.Enabled = False
            TextBoxSenhaSql.Enabled = False
        End If
    End Sub

    Private Sub ButtonFechar_Click(sender As Object, e As EventArgs) Handles ButtonFechar.Click
        Me.Close()
    End Sub

    Private Sub BtnTestarConexao_Click(sender As Object, e As EventArgs) Handles BtnTestarConexao.Click
        ' Catches what ExecuteSQLStmtTestaConexao lets escape from Open, such as an unknown
        ' database or a rejected login.
        Try
            TestarConexao()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Mensagem Testa Conexao!", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Leaving any of the four connection boxes saves the whole form, so the paths, database name
    ''' and checkboxes are written along with it.
    ''' </summary>
    Private Sub TextBoxNomeServidor_LostFocus(sender As Object, e As EventArgs) Handles TextBoxNomeServidor.LostFocus
        SalvarConfiguração()
    End Sub

    Private Sub TextBoxLoginSql_LostFocus(sender As Object, e As EventArgs) Handles TextBoxLoginSql.LostFocus
        SalvarConfiguração()
    End Sub

    Private Sub TextBoxSenhaSql_LostFocus(sender As Object, e As EventArgs) Handles TextBoxSenhaSql.LostFocus
        SalvarConfiguração()
    End Sub

    Private Sub TextBoxNomeBancoConexao_LostFocus(sender As Object, e As EventArgs) Handles TextBoxNomeBancoConexao.LostFocus
        SalvarConfiguração()
    End Sub

    Private Sub BtnBuscarBanco_Click(sender As Object, e As EventArgs) Handles BtnBuscarBanco.Click
        Dim ofd As New OpenFileDialog
            ofd.InitialDirectory = "C:\Fornecedor\DataBase"
            ' The .mdf entry comes first, so it is the filter selected when the dialog opens.
            ofd.Filter = "Arquivos SQL Server (*.mdf)|*.mdf"
            ofd.Filter &= "|Arquivos SQL Server (*.ldf)|*.ldf"

            If ofd.ShowDialog() <> DialogResult.OK Then Return
            ' A picked log file (.ldf) fills only the log box.
            If ofd.FileName.ToLower.EndsWith(".ldf") Then
                TxtCaminhoBancoLDF.Text = ofd.FileName
                Return
            End If
            ' Any other file is taken as the data file, and the log path is derived from its full
            ' path by the replacements below. These are case-sensitive and run in order, each
            ' working on the previous result.
            TxtCaminhoBancoMDF.Text = ofd.FileName

            TxtCaminhoBancoLDF.Text = ofd.FileName

            ' Example: D:\Db\Vendas_data.mdf becomes D:\Db\Vendas_log.ldf here, and none of the
            ' later patterns match it.
            TxtCaminhoBancoLDF.Text = TxtCaminhoBancoLDF.Text.Replace("data.mdf", "log.ldf")
            TxtCaminhoBancoLDF.Text = TxtCaminhoBancoLDF.Text.Replace("DATA.MDF", "LOG.ldf")
            TxtCaminhoBancoLDF.Text = TxtCaminhoBancoLDF.Text.Replace("Data.Mdf", "Log.ldf")
            TxtCaminhoBancoLDF.Text = TxtCaminhoBancoLDF.Text.Replace("Data.MDF", "log.ldf")
            ' Example: Vendas.mdf becomes VendasLog.ldf here, and the Log.ldf step below turns it
            ' into Vendas_LOg.ldf.
            TxtCaminhoBancoLDF.Text = TxtCaminhoBancoLDF.Text.Replace(".mdf", "Log.ldf")
            TxtCaminhoBancoLDF.Text = TxtCaminhoBancoLDF.Text.Replace(".MDF", "Log.ldf")
            TxtCaminhoBancoLDF.Text = TxtCaminhoBancoLDF.Text.Replace(".Mdf", "Log.ldf")
            TxtCaminhoBancoLDF.Text = TxtCaminhoBancoLDF.Text.Replace(".MDF", "LOg.ldf")
            TxtCaminhoBancoLDF.Text = TxtCaminhoBancoLDF.Text.Replace(".mdf", "_Log.ldf")
            TxtCaminhoBancoLDF.Text = TxtCaminhoBancoLDF.Text.Replace(".MDF", "_Log.ldf")
            TxtCaminhoBancoLDF.Text = TxtCaminhoBancoLDF.Text.Replace(".Mdf", "_Log.ldf")
            TxtCaminhoBancoLDF.Text = TxtCaminhoBancoLDF.Text.Replace(".MDF", "_LOg.ldf")

            ' Only a capital-L Log.ldf matches, so a name already ending in lower-case log.ldf is
            ' left as it is.
            TxtCaminhoBancoLDF.Text = TxtCaminhoBancoLDF.Text.Replace("Log.ldf", "_LOg.ldf")
            TxtCaminhoBancoLDF.Text = TxtCaminhoBancoLDF.Text.Replace("__Log.ldf", "LOg.ldf")
    End Sub
End Class
