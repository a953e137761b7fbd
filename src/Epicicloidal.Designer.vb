<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Epicicloidal
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.zsloc = New System.Windows.Forms.TextBox()
        Me.zrloc = New System.Windows.Forms.TextBox()
        Me.nploc = New System.Windows.Forms.TextBox()
        Me.zploc = New System.Windows.Forms.TextBox()
        Me.iloc = New System.Windows.Forms.TextBox()
        Me.montloc = New System.Windows.Forms.TextBox()
        Me.listaloc = New System.Windows.Forms.TextBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(12, 7)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(500, 28)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Redutor epicicloidal (trem simples)"
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(16, 43)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(340, 22)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Número de dentes do sol (Zs)"
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label3.Location = New System.Drawing.Point(16, 65)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(340, 22)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Número de dentes da coroa interna (Zr)"
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label4.Location = New System.Drawing.Point(16, 87)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(340, 22)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "Número de planetas (N)"
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label5.Location = New System.Drawing.Point(16, 121)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(340, 22)
        Me.Label5.TabIndex = 4
        Me.Label5.Text = "Número de dentes dos planetas (Zp)"
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label6.Location = New System.Drawing.Point(16, 143)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(340, 22)
        Me.Label6.TabIndex = 5
        Me.Label6.Text = "Relação de transmissão (coroa fixa)"
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label7.Location = New System.Drawing.Point(16, 165)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(340, 22)
        Me.Label7.TabIndex = 6
        Me.Label7.Text = "Montagem: (Zs + Zr) / N inteiro"
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label8.Location = New System.Drawing.Point(16, 187)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(340, 22)
        Me.Label8.TabIndex = 7
        Me.Label8.Text = "Números de planetas que montam"
        '
        'zsloc
        '
        Me.zsloc.BackColor = System.Drawing.Color.Silver
        Me.zsloc.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.zsloc.Location = New System.Drawing.Point(360, 40)
        Me.zsloc.Name = "zsloc"
        Me.zsloc.Size = New System.Drawing.Size(148, 21)
        Me.zsloc.TabIndex = 8
        Me.zsloc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'zrloc
        '
        Me.zrloc.BackColor = System.Drawing.Color.Silver
        Me.zrloc.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.zrloc.Location = New System.Drawing.Point(360, 62)
        Me.zrloc.Name = "zrloc"
        Me.zrloc.Size = New System.Drawing.Size(148, 21)
        Me.zrloc.TabIndex = 9
        Me.zrloc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'nploc
        '
        Me.nploc.BackColor = System.Drawing.Color.Silver
        Me.nploc.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nploc.Location = New System.Drawing.Point(360, 84)
        Me.nploc.Name = "nploc"
        Me.nploc.Size = New System.Drawing.Size(148, 21)
        Me.nploc.TabIndex = 10
        Me.nploc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'zploc
        '
        Me.zploc.BackColor = System.Drawing.Color.Silver
        Me.zploc.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.zploc.ForeColor = System.Drawing.Color.Blue
        Me.zploc.Location = New System.Drawing.Point(360, 118)
        Me.zploc.Name = "zploc"
        Me.zploc.ReadOnly = True
        Me.zploc.Size = New System.Drawing.Size(148, 21)
        Me.zploc.TabIndex = 11
        Me.zploc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'iloc
        '
        Me.iloc.BackColor = System.Drawing.Color.Silver
        Me.iloc.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.iloc.ForeColor = System.Drawing.Color.Blue
        Me.iloc.Location = New System.Drawing.Point(360, 140)
        Me.iloc.Name = "iloc"
        Me.iloc.ReadOnly = True
        Me.iloc.Size = New System.Drawing.Size(148, 21)
        Me.iloc.TabIndex = 12
        Me.iloc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'montloc
        '
        Me.montloc.BackColor = System.Drawing.Color.Silver
        Me.montloc.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.montloc.ForeColor = System.Drawing.Color.Blue
        Me.montloc.Location = New System.Drawing.Point(360, 162)
        Me.montloc.Name = "montloc"
        Me.montloc.ReadOnly = True
        Me.montloc.Size = New System.Drawing.Size(148, 21)
        Me.montloc.TabIndex = 13
        Me.montloc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'listaloc
        '
        Me.listaloc.BackColor = System.Drawing.Color.Silver
        Me.listaloc.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.listaloc.ForeColor = System.Drawing.Color.Blue
        Me.listaloc.Location = New System.Drawing.Point(360, 184)
        Me.listaloc.Name = "listaloc"
        Me.listaloc.ReadOnly = True
        Me.listaloc.Size = New System.Drawing.Size(148, 21)
        Me.listaloc.TabIndex = 14
        Me.listaloc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Button1
        '
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.Location = New System.Drawing.Point(360, 222)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(148, 32)
        Me.Button1.TabIndex = 15
        Me.Button1.Text = "Atualizar"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Epicicloidal
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(525, 262)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.listaloc)
        Me.Controls.Add(Me.montloc)
        Me.Controls.Add(Me.iloc)
        Me.Controls.Add(Me.zploc)
        Me.Controls.Add(Me.nploc)
        Me.Controls.Add(Me.zrloc)
        Me.Controls.Add(Me.zsloc)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Epicicloidal"
        Me.Text = "Redutor epicicloidal (TEP simples)"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents zsloc As System.Windows.Forms.TextBox
    Friend WithEvents zrloc As System.Windows.Forms.TextBox
    Friend WithEvents nploc As System.Windows.Forms.TextBox
    Friend WithEvents zploc As System.Windows.Forms.TextBox
    Friend WithEvents iloc As System.Windows.Forms.TextBox
    Friend WithEvents montloc As System.Windows.Forms.TextBox
    Friend WithEvents listaloc As System.Windows.Forms.TextBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
End Class
