' Wait window whose only behaviour is that pressing Escape ends the message loop of the thread it
' runs on, which closes it.
Namespace Exemplo_Twead_Csharp
Public Class FrmWait
    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub FrmWait_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Escape Then
            Application.ExitThread() ' Cancelando caso seja necessário
        End If
    End Sub

    Private Sub FrmWait_Load(sender As Object, e As EventArgs) Handles MyBase.Load
    End Sub
End Class
End Namespace
