' Shows FrmWait on a separate background thread so the creating thread can keep working. Construct
' it, call WaitStart, optionally set Title, then call WaitStop. The frmTemp field is shared by
' both threads, and the caller's side reaches the form only through Invoke.
Imports System.Threading
Imports System.Windows

Namespace Exemplo_Twead_Csharp
Public Class WaitForm
    ' ---------------------
    ' VARIÁVEIS GLOBAIS
    ' ---------------------
    Private ReadOnly tFrmAguarde As Thread
    Private frmTemp As FrmWait

    Public Sub New()
        Application.DoEvents()
        '
        ' -----------------------------------------------------------
        ' Starta a thread para o formulário de processamento
        ' -----------------------------------------------------------
        tFrmAguarde = New Thread(AddressOf CarregaFormAguarde) With {
            .IsBackground = True
        }
    End Sub

    Public Sub WaitStart()
        tFrmAguarde.Start()
        ' The two-second pause gives the new thread time to assign frmTemp and create the form's
        ' handle before Invoke is used on it.
        Thread.Sleep(2000)
    End Sub

    Public Sub WaitStop()
        ' *****************************************************
        ' Fecha o formulário na sua thread, que então termina
        ' *****************************************************
        Try
            frmTemp.Invoke(New MethodInvoker(AddressOf frmTemp.Close))
        Catch ex As Exception
        End Try
        ' Errors from Invoke are swallowed above, so Join still runs and waits until ShowDialog
        ' returns on the form thread.
        tFrmAguarde.Join()
    End Sub

    Public WriteOnly Property Title As String
        Set
            Try
                frmTemp.Invoke(New MethodInvoker(Sub()
                                                     frmTemp.Text = Value
                                                     frmTemp.Refresh()
                                                 End Sub))
            Catch ex As Exception
            End Try
        End Set
    End Property

    Private Sub CarregaFormAguarde()
        frmTemp = New FrmWait()
        frmTemp.ShowDialog()
    End Sub

End Class
End Namespace
