' Stand-in for SQL Server, not the real server: it speaks only as much TDS 7.4 as
' System.Data.SqlClient under Mono needs (PRELOGIN without encryption, LOGIN7 with one SQL login,
' SQL batches), and keeps a real catalogue of the databases attached to it.
' It understands the three statements that AtachaBanco sends: sp_attach_db, sp_detach_db and use.
' Start: mono SqlServer.exe <login> <senha> [porta]   (porta 1433 unless named)
Public Class Servidor
    Private ReadOnly ouvinte As TcpListener
    Private ReadOnly login As String
    Private ReadOnly senha As String
    ' Database name -> its two files; names compared without case, as SQL Server does.
    Private ReadOnly bancos As New Dictionary(Of String, String())(StringComparer.OrdinalIgnoreCase) From {{"master", New String() {}}}

    Public Sub New(porta As Integer, login As String, senha As String)
        ouvinte = New TcpListener(IPAddress.Loopback, porta)
        Me.login = login
        Me.senha = senha
    End Sub

    Public Shared Sub Main(args As String())
        If args.Length < 2 Then
            Console.WriteLine("Uso: SqlServer.exe <login> <senha> [porta]")
            Environment.Exit(2)
        End If
        Dim porta = If(args.Length > 2, CInt(args(2)), 1433)
        Call New Servidor(porta, args(0), args(1)).Iniciar()
        Console.WriteLine("SqlServer (stand-in) ouvindo em 127.0.0.1:" & porta)
        Thread.Sleep(Timeout.Infinite)
    End Sub

    Public Sub Iniciar()
        ouvinte.Start()
        Dim t As New Thread(Sub()
                                Do
                                    Dim cliente = ouvinte.AcceptTcpClient()
                                    ' The program leaves its connections open, so each gets a thread.
                                    Dim c As New Thread(Sub() Atender(cliente)) With {.IsBackground = True}
                                    c.Start()
                                Loop
                            End Sub) With {.IsBackground = True}
        t.Start()
    End Sub

    Private Sub Atender(cliente As TcpClient)
        Using cliente
            Dim fluxo = cliente.GetStream()
            Dim banco = "master"
            Try
                Do
                    Dim tipo As Byte
                    Dim dados = LerMensagem(fluxo, tipo)
                    If dados Is Nothing Then Exit Do
                    Dim resposta As New MemoryStream()
                    Dim w As New BinaryWriter(resposta, Encoding.Unicode)
                    Select Case tipo
                        Case &H12 ' PRELOGIN: version, encryption not supported, instance ok, no MARS
                            w.Write(New Byte() {0, 0, 21, 0, 6, 1, 0, 27, 0, 1, 2, 0, 28, 0, 1, 4, 0, 29, 0, 1, &HFF,
                                                16, 0, 0, 0, 0, 0, 2, 0, 0})
                        Case &H10 ' LOGIN7
                            If Not Entrar(dados, w, banco) Then
                                Enviar(fluxo, resposta.ToArray())
                                Exit Do
                            End If
                        Case &H1 ' SQL batch: ALL_HEADERS, then the statement in UTF-16
                            Dim inicio = BitConverter.ToInt32(dados, 0)
                            Executar(Encoding.Unicode.GetString(dados, inicio, dados.Length - inicio), w, banco)
                        Case Else
                            ' Any other message type ends the connection here, including RPC
                            ' requests and attention signals, which SQL Server accepts.
                            Exit Do
                    End Select
                    Enviar(fluxo, resposta.ToArray())
                Loop
            Catch ex As IOException
            End Try
        End Using
    End Sub

    ' Reads one whole message, joining its packets until the end-of-message bit.
    Private Shared Function LerMensagem(fluxo As Stream, ByRef tipo As Byte) As Byte()
        Dim mensagem As New MemoryStream()
        Dim cabecalho(7) As Byte
        Do
            If Not LerTudo(fluxo, cabecalho) Then Return Nothing
            tipo = cabecalho(0)
            Dim corpo((cabecalho(2) * 256 + cabecalho(3)) - 9) As Byte
            If Not LerTudo(fluxo, corpo) Then Return Nothing
            mensagem.Write(corpo, 0, corpo.Length)
        Loop Until (cabecalho(1) And 1) = 1
        Return mensagem.ToArray()
    End Function

    Private Shared Function LerTudo(fluxo As Stream, buffer As Byte()) As Boolean
        Dim lidos = 0
        While lidos < buffer.Length
            Dim n = fluxo.Read(buffer, lidos, buffer.Length - lidos)
            If n = 0 Then Return False
            lidos += n
        End While
        Return True
    End Function

    ' Sends a reply as one tabular-result packet.
    Private Shared Sub Enviar(fluxo As Stream, dados As Byte())
        Dim tamanho = dados.Length + 8
        ' Each reply goes out as one packet with SPID 0, whatever its size, whereas SQL Server
        ' splits replies at the negotiated packet size.
        Dim pacote As New List(Of Byte) From {4, 1, CByte(tamanho >> 8), CByte(tamanho And &HFF), 0, 0, 1, 0}
        pacote.AddRange(dados)
        fluxo.Write(pacote.ToArray(), 0, pacote.Count)
    End Sub

    Private Function Entrar(dados As Byte(), w As BinaryWriter, ByRef banco As String) As Boolean
        Dim usuario = CampoLogin(dados, 40, False)
        Dim pedido = CampoLogin(dados, 68, False)
        If pedido = "" Then pedido = "master"
        Dim falha = "Login failed for user '" & usuario & "'."
        If Not String.Equals(usuario, login, StringComparison.OrdinalIgnoreCase) OrElse CampoLogin(dados, 44, True) <> senha Then
            Erro(w, 18456, 14, falha)
        ElseIf Not Existe(pedido) Then
            Erro(w, 4060, 11, "Cannot open database """ & pedido & """ requested by the login. The login failed.")
            Erro(w, 18456, 14, falha)
        Else
            banco = MudarBanco(w, banco, pedido)
            Dim nome = Encoding.Unicode.GetBytes("Microsoft SQL Server")
            w.Write(CByte(&HAD))
            w.Write(CUShort(10 + nome.Length))
            w.Write(New Byte() {1, &H74, 0, 0, 4, CByte(nome.Length \ 2)})
            w.Write(nome)
            w.Write(New Byte() {16, 0, 0, 0})
            Fim(w, 0)
            Return True
        End If
        Fim(w, 2)
        Return False
    End Function

    ' A LOGIN7 field: its offset and length in characters stand at pos; the password is
    ' scrambled by the protocol (nibbles swapped, then XOR A5).
    Private Shared Function CampoLogin(dados As Byte(), pos As Integer, embaralhado As Boolean) As String
        Dim b(BitConverter.ToUInt16(dados, pos + 2) * 2 - 1) As Byte
        Array.Copy(dados, BitConverter.ToUInt16(dados, pos), b, 0, b.Length)
        If embaralhado Then
            For i = 0 To b.Length - 1
                Dim x As Byte = b(i) Xor &HA5
                b(i) = (x << 4) Or (x >> 4)
            Next
        End If
        Return Encoding.Unicode.GetString(b)
    End Function

    Private Sub Executar(sql As String, w As BinaryWriter, ByRef banco As String)
        Const Texto = "N'((?:[^']|'')*)'"
        Dim m = Regex.Match(sql, "^\s*EXEC\s+sp_attach_db\s+@dbname\s*=\s*" & Texto & "\s*,\s*@filename1\s*=\s*" & Texto & "\s*,\s*@filename2\s*=\s*" & Texto & "\s*;?\s*$", RegexOptions.IgnoreCase)
        If m.Success Then
            Atachar(m.Groups(1).Value.Replace("''", "'"), {m.Groups(2).Value.Replace("''", "'"), m.Groups(3).Value.Replace("''", "'")}, w)
            Return
        End If
        m = Regex.Match(sql, "^\s*EXEC\s+sp_detach_db\s+@dbname\s*=\s*" & Texto & "\s*;?\s*$", RegexOptions.IgnoreCase)
        If m.Success Then
            Desatachar(m.Groups(1).Value.Replace("''", "'"), w)
            Return
        End If
        m = Regex.Match(sql, "^\s*use\s+\[((?:[^\]]|\]\])*)\]\s*;?\s*$", RegexOptions.IgnoreCase)
        If m.Success Then
            Dim nome = m.Groups(1).Value.Replace("]]", "]")
            If Existe(nome) Then
                banco = MudarBanco(w, banco, nome)
                Fim(w, 0)
            Else
                Erro(w, 911, 16, "Database '" & nome & "' does not exist. Make sure that the name is entered correctly.")
                Fim(w, 2)
            End If
            Return
        End If
        ' Every other statement is refused here with error 102, whereas SQL Server would parse and
        ' run it.
        Erro(w, 102, 15, "Incorrect syntax near '" & sql.Trim().Split(" "c)(0) & "'.")
        Fim(w, 2)
    End Sub

    Private Sub Atachar(nome As String, arquivos As String(), w As BinaryWriter)
        SyncLock bancos
            If bancos.ContainsKey(nome) Then
                Erro(w, 1801, 16, "Database '" & nome & "' already exists. Choose a different database name.")
                Fim(w, 2)
                Return
            End If
            For Each arquivo In arquivos
                Dim emUso = bancos.Values.Any(Function(a) a.Contains(Path.GetFullPath(arquivo), StringComparer.OrdinalIgnoreCase))
                ' Only the files' existence and prior use are checked, so empty files attach here,
                ' whereas SQL Server reads them and refuses files that are not database files.
                If emUso OrElse Not File.Exists(arquivo) Then
                    Erro(w, 5120, 16, "Unable to open the physical file """ & arquivo & """. Operating system error " &
                         If(emUso, "32: ""32(The process cannot access the file because it is being used by another process.)"".",
                                   "2: ""2(The system cannot find the file specified.)""."))
                    Fim(w, 2)
                    Return
                End If
            Next
            ' Only the paths are recorded here and the files stay unopened, whereas SQL Server
            ' holds attached files open.
            bancos(nome) = arquivos.Select(Function(a) Path.GetFullPath(a)).ToArray()
        End SyncLock
        Fim(w, 0)
    End Sub

    Private Sub Desatachar(nome As String, w As BinaryWriter)
        SyncLock bancos
            ' The catalogue holds master alone, so detaching model, msdb or tempdb gives error
            ' 15010 here instead of the 7940 that SQL Server returns.
            If String.Equals(nome, "master", StringComparison.OrdinalIgnoreCase) Then
                Erro(w, 7940, 16, "System databases master, model, msdb, and tempdb cannot be detached.")
            ElseIf Not bancos.Remove(nome) Then
                Erro(w, 15010, 16, "The database '" & nome & "' does not exist. Supply a valid database name. To see available databases, use sys.databases.")
            Else
                Fim(w, 0)
                Return
            End If
        End SyncLock
        Fim(w, 2)
    End Sub

    Private Function Existe(nome As String) As Boolean
        SyncLock bancos
            Return bancos.ContainsKey(nome)
        End SyncLock
    End Function

    ' ENVCHANGE of the database.
    Private Shared Function MudarBanco(w As BinaryWriter, antigo As String, novo As String) As String
        w.Write(CByte(&HE3))
        w.Write(CUShort(3 + 2 * (novo.Length + antigo.Length)))
        w.Write(CByte(1))
        VarChar(w, novo)
        VarChar(w, antigo)
        Return novo
    End Function

    ' ERROR token; the client turns class 11 and up into a SqlException with this message.
    Private Shared Sub Erro(w As BinaryWriter, numero As Integer, classe As Byte, mensagem As String)
        Dim servidor = Environment.MachineName
        w.Write(CByte(&HAA))
        w.Write(CUShort(4 + 1 + 1 + 2 + 2 * mensagem.Length + 1 + 2 * servidor.Length + 1 + 4))
        w.Write(numero)
        w.Write(CByte(1))
        w.Write(classe)
        w.Write(CUShort(mensagem.Length))
        w.Write(Encoding.Unicode.GetBytes(mensagem))
        VarChar(w, servidor)
        VarChar(w, "")
        w.Write(1)
    End Sub

    ' DONE token; status 2 marks an error.
    Private Shared Sub Fim(w As BinaryWriter, status As UShort)
        w.Write(CByte(&HFD))
        w.Write(status)
        w.Write(CUShort(0))
        w.Write(0L)
    End Sub

    Private Shared Sub VarChar(w As BinaryWriter, texto As String)
        w.Write(CByte(texto.Length))
        w.Write(Encoding.Unicode.GetBytes(texto))
    End Sub
End Class
