Namespace Exemplo_Twead_Csharp
Partial Class FrmWait
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Variável de designer necessária.
    ''' </summary>
    Private components As System.ComponentModel.IContainer = Nothing

    ''' <summary>
    ''' Limpar os recursos que estão sendo usados.
    ''' </summary>
    ''' <param name="disposing">true se for necessário descartar os recursos gerenciados; caso contrário, false.</param>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso (components IsNot Nothing) Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

#Region "Windows Form Designer generated code"

    ''' <summary>
    ''' Método necessário para suporte ao Designer - não modifique 
    ''' o conteúdo deste método com o editor de código.
    ''' </summary>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmWait))
        Me.PictureBoxProgresso = New System.Windows.Forms.PictureBox()
        Me.Label1 = New System.Windows.Forms.Label()
        CType(Me.PictureBoxProgresso, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PictureBoxProgresso
        '
        Me.PictureBoxProgresso.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.PictureBoxProgresso.BackColor = System.Drawing.Color.Transparent
        Me.PictureBoxProgresso.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBoxProgresso.Image = CType(resources.GetObject("PictureBoxProgresso.Image"), System.Drawing.Image)
        Me.PictureBoxProgresso.Location = New System.Drawing.Point(13, 143)
        Me.PictureBoxProgresso.Margin = New System.Windows.Forms.Padding(4)
        Me.PictureBoxProgresso.Name = "PictureBoxProgresso"
        Me.PictureBoxProgresso.Size = New System.Drawing.Size(503, 26)
        Me.PictureBoxProgresso.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBoxProgresso.TabIndex = 172
        Me.PictureBoxProgresso.TabStop = False
        '
        'Label1
        '
        Me.Label1.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Segoe UI Light", 21.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Navy
        Me.Label1.Location = New System.Drawing.Point(13, 99)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(485, 40)
        Me.Label1.TabIndex = 171
        Me.Label1.Text = "&Atachando Banco de Dados Aguarde..."
        '
        'FrmWait
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Gainsboro
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(546, 299)
        Me.Controls.Add(Me.PictureBoxProgresso)
        Me.Controls.Add(Me.Label1)
        Me.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "FrmWait"
        Me.Opacity = 0.92R
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "FrmWait"
        CType(Me.PictureBoxProgresso, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

#End Region

    Friend WithEvents PictureBoxProgresso As System.Windows.Forms.PictureBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
End Class
End Namespace
