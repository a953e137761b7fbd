<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class LOGform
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Lista_de_pontos = New System.Windows.Forms.TextBox()
        Me.SuspendLayout()
        '
        'Lista_de_pontos
        '
        Me.Lista_de_pontos.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Lista_de_pontos.Font = New System.Drawing.Font("Courier New", 9.0!)
        Me.Lista_de_pontos.Multiline = True
        Me.Lista_de_pontos.Name = "Lista_de_pontos"
        Me.Lista_de_pontos.ReadOnly = True
        Me.Lista_de_pontos.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.Lista_de_pontos.TabIndex = 0
        Me.Lista_de_pontos.WordWrap = False
        '
        'LOGform
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(418, 685)
        Me.Controls.Add(Me.Lista_de_pontos)
        Me.Name = "LOGform"
        Me.Text = "Pontos da evolvente"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Lista_de_pontos As System.Windows.Forms.TextBox
End Class
