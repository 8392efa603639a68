Imports AtachaBanco.Exemplo_Twead_Csharp

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Public Class TesteJanela
    ''' <summary>
    ''' The same start as in TesteBanco but without the server fields, with auto-attach off so that
    ''' showing the form does not start an attach.
    ''' </summary>
    Private Shared Function Formulario() As Global.AtachaBanco.frmAtacha
        Global.AtachaBanco.My.Settings.Atachar_ao_Executar = False
        Dim frm = Global.AtachaBanco.My.Forms.frmAtacha
        frm.Show()
        Return frm
    End Function

    ' Waits up to five seconds for a form of type T, on whatever thread it runs.
    Private Shared Function Esperar(Of T As Form)() As T
        ' Fifty tries 100 ms apart give the five seconds. A form counts only once its handle
        ' exists, since callers then use Invoke or check visibility. Nothing comes back on
        ' timeout.
        For i = 1 To 50
            Dim f = Application.OpenForms.OfType(Of T)().FirstOrDefault()
            If f IsNot Nothing AndAlso f.IsHandleCreated Then Return f
            Threading.Thread.Sleep(100)
        Next
        Return Nothing
    End Function

    <Fact>
    Public Sub Carrega_as_configuracoes_salvas_e_grava_o_nome_da_maquina()
        Dim cfg = Global.AtachaBanco.My.Settings
        cfg.Atachar_ao_Executar = False
        ' With an empty saved server name, the form must show the machine name and save it, which
        ' the Reload below checks from storage.
        cfg.Nome_Servidor = ""
        cfg.Login_Sql = "operador"
        cfg.Caminho_MDF = "/dados/Loja.mdf"
        ' This text selects SQL Server authentication, which must enable the login box.
        cfg.Autenticacao = "Autenticação do SQL Server"
        cfg.Save()

        Dim frm = Global.AtachaBanco.My.Forms.frmAtacha
        frm.Show()
        Try
            Assert.Equal(Environment.MachineName, frm.TextBoxNomeServidor.Text)
            Assert.Equal("operador", frm.TextBoxLoginSql.Text)
            Assert.True(frm.TextBoxLoginSql.Enabled)
            Assert.Equal("/dados/Loja.mdf", frm.TxtCaminhoBancoMDF.Text)
            cfg.Reload()
            Assert.Equal(Environment.MachineName, cfg.Nome_Servidor)
        Finally
            frm.Close()
        End Try
    End Sub

    <Fact>
    Public Sub Busca_o_banco_e_deriva_o_log()
        Dim mdf = Path.Combine(Path.GetTempPath(), "_DadosApp.mdf")
        File.WriteAllText(mdf, "")
        Dim frm = Formulario()
        Dim relogio As New Timer With {.Interval = 300}
        ' Plays the user in the file dialog by putting the path in its file-name box and accepting
        ' it; the timer stops at the first dialog it finds.
        AddHandler relogio.Tick, Sub()
                                     For Each f In Application.OpenForms.Cast(Of Form)().Where(Function(x) x.GetType().Name = "DialogForm").ToList()
                                         relogio.Stop()
                                         ' The exact type match skips ComboBox subclasses, and the
                                         ' last plain one is taken as the file-name box.
                                         f.Controls.OfType(Of ComboBox)().Last(Function(c) c.GetType() Is GetType(ComboBox)).Text = mdf
                                         f.AcceptButton.PerformClick()
                                     Next
                                 End Sub
        relogio.Start()
        Try
            frm.BtnBuscarBanco.PerformClick()
            Assert.Equal(mdf, frm.TxtCaminhoBancoMDF.Text)
            ' The log path is the MDF path with its extension swapped for _LOg.ldf, so
            ' _DadosApp.mdf gives _DadosApp_LOg.ldf.
            Assert.Equal(Path.Combine(Path.GetTempPath(), "_DadosApp_LOg.ldf"), frm.TxtCaminhoBancoLDF.Text)
        Finally
            relogio.Stop()
            frm.Close()
        End Try
    End Sub

    <Fact>
    Public Sub Mensagem_OK_encerra_so_apos_sucesso_e_Fechar_fecha()
        Dim frm = Formulario()
        ' Each read of My.Forms.FrmMensagem after its disposal yields a new form.
        Dim msg = Global.AtachaBanco.My.Forms.FrmMensagem
        msg.Label1.Text = "Banco Atachado com Sucesso!"
        msg.Show()
        ' Button1 closes only the message, even after a success.
        msg.Button1.PerformClick()
        Assert.True(msg.IsDisposed)
        Assert.True(frm.Visible)

        msg = Global.AtachaBanco.My.Forms.FrmMensagem
        msg.Label1.Text = "Falha ao atachar Banco de Dados x"
        msg.Show()
        msg.BtnOK.PerformClick()
        Assert.True(msg.IsDisposed)
        Assert.True(frm.Visible)

        msg = Global.AtachaBanco.My.Forms.FrmMensagem
        msg.Label1.Text = "Banco Atachado com Sucesso!"
        msg.Show()
        ' BtnOK after a success message closes the main form as well.
        msg.BtnOK.PerformClick()
        Assert.True(frm.IsDisposed)
    End Sub

    <Fact>
    Public Sub Tela_de_espera_roda_na_sua_thread_ate_o_fim()
        Dim espera As New WaitForm()
        espera.WaitStart()
        Dim f = Esperar(Of FrmWait)()
        Assert.True(f.Visible)
        ' This is true from the test thread, which shows that FrmWait runs on a thread of its own.
        Assert.True(f.InvokeRequired)
        espera.WaitStop()
        ' Checked right after WaitStop, so WaitStop must not return before the form is gone.
        Assert.Empty(Application.OpenForms.OfType(Of FrmWait)())
    End Sub

    <Fact>
    Public Sub X_fecha_a_janela_e_encerra_o_programa()
        Global.AtachaBanco.My.Settings.Atachar_ao_Executar = False
        Global.AtachaBanco.My.Settings.Save()
        ' Runs the program's own entry point on a background thread, so that Join can tell whether
        ' it returns.
        Dim programa As New Threading.Thread(Sub() Global.AtachaBanco.My.MyApplication.Main(New String() {})) With {.IsBackground = True}
        programa.Start()
        Dim frm = Esperar(Of Global.AtachaBanco.frmAtacha)()
        ' A real click, as a user's: the X must stand above the panel it overlaps.
        Threading.Thread.Sleep(1000)
        ' The button's point is read on the form's thread; xdotool then clicks the screen, so the
        ' click lands on whatever control is on top at that spot.
        Dim ponto = CType(frm.Invoke(Function() frm.ButtonFechar.PointToScreen(New Drawing.Point(20, 15))), Drawing.Point)
        Process.Start("xdotool", "mousemove " & ponto.X & " " & ponto.Y & " click 1").WaitForExit()
        Assert.True(programa.Join(5000))
    End Sub

    <Fact>
    Public Sub Exemplo_mostra_a_tela_de_espera_e_Escape_encerra()
        Dim exemplo As New Threading.Thread(AddressOf Program.Main) With {.IsBackground = True}
        exemplo.Start()
        Dim f = Esperar(Of FrmWait)()
        Assert.True(f.Visible)
        ' Raises Escape through the protected OnKeyDown on the form's thread, without a real
        ' keyboard.
        f.Invoke(New MethodInvoker(Sub() GetType(Control).GetMethod("OnKeyDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f, {New KeyEventArgs(Keys.Escape)})))
        Assert.True(exemplo.Join(5000))
    End Sub
End Class
