''' <summary>
''' OK exits the whole application only when the label holds the attach-success message; otherwise
''' both buttons just close this dialog.
''' </summary>
Public Class FrmMensagem
    Private Sub BtnOK_Click(sender As Object, e As EventArgs) Handles BtnOK.Click
        If Label1.Text = "Banco Atachado com Sucesso!" Then
            Application.Exit()
        Else
            Me.Close()
        End If
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Me.Close()
    End Sub
End Class
