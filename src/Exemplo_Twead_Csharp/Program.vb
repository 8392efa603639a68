Namespace Exemplo_Twead_Csharp
Friend NotInheritable Class Program
    Private Sub New()
    End Sub

    ''' <summary>
    ''' O ponto de entrada principal para o aplicativo.
    ''' </summary>
    <STAThread>
    Public Shared Sub Main()
        Application.EnableVisualStyles()
        ' Must run before any window is created, so before FrmWait below.
        Application.SetCompatibleTextRenderingDefault(False)
        Application.Run(New FrmWait())
    End Sub
End Class
End Namespace
