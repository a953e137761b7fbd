<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Preview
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

    'OBSERVAÇÃO: o procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Preview))
        Me.FatorAjEscc = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.DYformc = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.DXformc = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.escformc = New System.Windows.Forms.TextBox()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.CheckBox2 = New System.Windows.Forms.CheckBox()
        Me.CheckBox3 = New System.Windows.Forms.CheckBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.CheckBox5 = New System.Windows.Forms.CheckBox()
        Me.CheckBox4 = New System.Windows.Forms.CheckBox()
        Me.CheckBox7 = New System.Windows.Forms.CheckBox()
        Me.Congel_CkBox6 = New System.Windows.Forms.CheckBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Monta_CkBox8 = New System.Windows.Forms.CheckBox()
        Me.CheckBox9 = New System.Windows.Forms.CheckBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.CheckBox10 = New System.Windows.Forms.CheckBox()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.Evoinfinta6 = New System.Windows.Forms.CheckBox()
        Me.DiaQQck1 = New System.Windows.Forms.CheckBox()
        Me.DiaQQc1 = New System.Windows.Forms.TextBox()
        Me.DiaQQc2 = New System.Windows.Forms.TextBox()
        Me.DiaQQck2 = New System.Windows.Forms.CheckBox()
        Me.CheckBox6 = New System.Windows.Forms.CheckBox()
        Me.PrintIMG = New System.Windows.Forms.Button()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'FatorAjEscc
        '
        Me.FatorAjEscc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HelpProvider1.SetHelpString(Me.FatorAjEscc, resources.GetString("FatorAjEscc.HelpString"))
        Me.FatorAjEscc.Location = New System.Drawing.Point(532, 600)
        Me.FatorAjEscc.Name = "FatorAjEscc"
        Me.HelpProvider1.SetShowHelp(Me.FatorAjEscc, True)
        Me.FatorAjEscc.Size = New System.Drawing.Size(70, 20)
        Me.FatorAjEscc.TabIndex = 33
        Me.FatorAjEscc.Text = "3,837"
        Me.FatorAjEscc.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label6.Location = New System.Drawing.Point(267, 601)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(259, 15)
        Me.Label6.TabIndex = 32
        Me.Label6.Text = "Ajuste da escala (DE real / DE medido na tela)"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label5.Location = New System.Drawing.Point(136, 603)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(34, 15)
        Me.Label5.TabIndex = 31
        Me.Label5.Text = "+DY-"
        Me.Label5.Visible = False
        '
        'DYformc
        '
        Me.DYformc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HelpProvider1.SetHelpString(Me.DYformc, "Deslocamento em Y, positivo ou negativo do desenho na tela.")
        Me.DYformc.Location = New System.Drawing.Point(176, 601)
        Me.DYformc.Name = "DYformc"
        Me.HelpProvider1.SetShowHelp(Me.DYformc, True)
        Me.DYformc.Size = New System.Drawing.Size(70, 20)
        Me.DYformc.TabIndex = 30
        Me.DYformc.Text = "0"
        Me.DYformc.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.DYformc.Visible = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label3.Location = New System.Drawing.Point(12, 602)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(35, 15)
        Me.Label3.TabIndex = 29
        Me.Label3.Text = "+DX-"
        Me.Label3.Visible = False
        '
        'DXformc
        '
        Me.DXformc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HelpProvider1.SetHelpString(Me.DXformc, "Deslocamento em X, positivo ou negativo do desenho na tela.")
        Me.DXformc.Location = New System.Drawing.Point(53, 600)
        Me.DXformc.Name = "DXformc"
        Me.HelpProvider1.SetShowHelp(Me.DXformc, True)
        Me.DXformc.Size = New System.Drawing.Size(70, 20)
        Me.DXformc.TabIndex = 28
        Me.DXformc.Text = "0"
        Me.DXformc.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.DXformc.Visible = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(23, 101)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(44, 15)
        Me.Label2.TabIndex = 26
        Me.Label2.Text = "Escala"
        '
        'escformc
        '
        Me.escformc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HelpProvider1.SetHelpString(Me.escformc, "Escala que está sendo criado o desenho na tela. A roda do mouse pode ser usada pa" &
        "ra aumentar ou diminuir esse valor.")
        Me.escformc.Location = New System.Drawing.Point(11, 119)
        Me.escformc.Name = "escformc"
        Me.HelpProvider1.SetShowHelp(Me.escformc, True)
        Me.escformc.Size = New System.Drawing.Size(70, 20)
        Me.escformc.TabIndex = 25
        Me.escformc.Text = "1"
        Me.escformc.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Button3
        '
        Me.Button3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HelpProvider1.SetHelpString(Me.Button3, "Cria ou atualiza o desenho das engrenagens.")
        Me.Button3.Location = New System.Drawing.Point(494, 102)
        Me.Button3.Name = "Button3"
        Me.HelpProvider1.SetShowHelp(Me.Button3, True)
        Me.Button3.Size = New System.Drawing.Size(113, 37)
        Me.Button3.TabIndex = 24
        Me.Button3.Text = "Desenhar"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Checked = True
        Me.CheckBox1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.HelpProvider1.SetHelpString(Me.CheckBox1, "Habilita o desenho da roda 1 do cálculo.")
        Me.CheckBox1.Location = New System.Drawing.Point(6, 16)
        Me.CheckBox1.Name = "CheckBox1"
        Me.HelpProvider1.SetShowHelp(Me.CheckBox1, True)
        Me.CheckBox1.Size = New System.Drawing.Size(66, 19)
        Me.CheckBox1.TabIndex = 34
        Me.CheckBox1.Text = "Roda 1"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'CheckBox2
        '
        Me.CheckBox2.AutoSize = True
        Me.CheckBox2.Checked = True
        Me.CheckBox2.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.HelpProvider1.SetHelpString(Me.CheckBox2, "Habilita o desenho da roda 2 do cálculo.")
        Me.CheckBox2.Location = New System.Drawing.Point(6, 34)
        Me.CheckBox2.Name = "CheckBox2"
        Me.HelpProvider1.SetShowHelp(Me.CheckBox2, True)
        Me.CheckBox2.Size = New System.Drawing.Size(66, 19)
        Me.CheckBox2.TabIndex = 35
        Me.CheckBox2.Text = "Roda 2"
        Me.CheckBox2.UseVisualStyleBackColor = True
        '
        'CheckBox3
        '
        Me.CheckBox3.AutoSize = True
        Me.CheckBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.HelpProvider1.SetHelpString(Me.CheckBox3, "Destaca a curva evolvente para que o usuário possa identificar a área útil do den" &
        "te.")
        Me.CheckBox3.Location = New System.Drawing.Point(11, 16)
        Me.CheckBox3.Name = "CheckBox3"
        Me.HelpProvider1.SetShowHelp(Me.CheckBox3, True)
        Me.CheckBox3.Size = New System.Drawing.Size(78, 19)
        Me.CheckBox3.TabIndex = 36
        Me.CheckBox3.Text = "Evolvente"
        Me.CheckBox3.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.CheckBox5)
        Me.GroupBox1.Controls.Add(Me.CheckBox4)
        Me.GroupBox1.Controls.Add(Me.CheckBox3)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.GroupBox1.Location = New System.Drawing.Point(135, 1)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(111, 95)
        Me.GroupBox1.TabIndex = 37
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Destacar"
        '
        'CheckBox5
        '
        Me.CheckBox5.AutoSize = True
        Me.CheckBox5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.HelpProvider1.SetHelpString(Me.CheckBox5, "Destaca os diâmetros externo e interno.")
        Me.CheckBox5.Location = New System.Drawing.Point(11, 53)
        Me.CheckBox5.Name = "CheckBox5"
        Me.HelpProvider1.SetShowHelp(Me.CheckBox5, True)
        Me.CheckBox5.Size = New System.Drawing.Size(83, 19)
        Me.CheckBox5.TabIndex = 38
        Me.CheckBox5.Text = "Diâmetros"
        Me.CheckBox5.UseVisualStyleBackColor = True
        '
        'CheckBox4
        '
        Me.CheckBox4.AutoSize = True
        Me.CheckBox4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.HelpProvider1.SetHelpString(Me.CheckBox4, "Destaca a região entre o final da evolvente e o diâmetro interno. Se o diâmetro d" &
        "e base for menor que o interno esse comando não terá função, já que a evolvente " &
        "será total.")
        Me.CheckBox4.Location = New System.Drawing.Point(11, 34)
        Me.CheckBox4.Name = "CheckBox4"
        Me.HelpProvider1.SetShowHelp(Me.CheckBox4, True)
        Me.CheckBox4.Size = New System.Drawing.Size(92, 19)
        Me.CheckBox4.TabIndex = 37
        Me.CheckBox4.Text = "Pé do dente"
        Me.CheckBox4.UseVisualStyleBackColor = True
        '
        'CheckBox7
        '
        Me.CheckBox7.AutoSize = True
        Me.HelpProvider1.SetHelpString(Me.CheckBox7, resources.GetString("CheckBox7.HelpString"))
        Me.CheckBox7.Location = New System.Drawing.Point(6, 52)
        Me.CheckBox7.Name = "CheckBox7"
        Me.HelpProvider1.SetShowHelp(Me.CheckBox7, True)
        Me.CheckBox7.Size = New System.Drawing.Size(109, 19)
        Me.CheckBox7.TabIndex = 39
        Me.CheckBox7.Text = "Trocoide / Raio"
        Me.CheckBox7.UseVisualStyleBackColor = True
        '
        'Congel_CkBox6
        '
        Me.Congel_CkBox6.AutoSize = True
        Me.Congel_CkBox6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Congel_CkBox6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.HelpProvider1.SetHelpString(Me.Congel_CkBox6, resources.GetString("Congel_CkBox6.HelpString"))
        Me.Congel_CkBox6.Location = New System.Drawing.Point(6, 15)
        Me.Congel_CkBox6.Name = "Congel_CkBox6"
        Me.HelpProvider1.SetShowHelp(Me.Congel_CkBox6, True)
        Me.Congel_CkBox6.Size = New System.Drawing.Size(76, 19)
        Me.Congel_CkBox6.TabIndex = 38
        Me.Congel_CkBox6.Text = "Congelar"
        Me.Congel_CkBox6.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.CheckBox7)
        Me.GroupBox2.Controls.Add(Me.CheckBox1)
        Me.GroupBox2.Controls.Add(Me.CheckBox2)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.GroupBox2.Location = New System.Drawing.Point(8, 1)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(121, 95)
        Me.GroupBox2.TabIndex = 39
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Desenhar"
        '
        'Monta_CkBox8
        '
        Me.Monta_CkBox8.AutoSize = True
        Me.Monta_CkBox8.Checked = True
        Me.Monta_CkBox8.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Monta_CkBox8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Monta_CkBox8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.HelpProvider1.SetHelpString(Me.Monta_CkBox8, resources.GetString("Monta_CkBox8.HelpString"))
        Me.Monta_CkBox8.Location = New System.Drawing.Point(6, 52)
        Me.Monta_CkBox8.Name = "Monta_CkBox8"
        Me.HelpProvider1.SetShowHelp(Me.Monta_CkBox8, True)
        Me.Monta_CkBox8.Size = New System.Drawing.Size(86, 19)
        Me.Monta_CkBox8.TabIndex = 40
        Me.Monta_CkBox8.Text = "Montagem"
        Me.Monta_CkBox8.UseVisualStyleBackColor = True
        '
        'CheckBox9
        '
        Me.CheckBox9.AutoSize = True
        Me.CheckBox9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.HelpProvider1.SetHelpString(Me.CheckBox9, "Desenha o diâmetro de base das engrenagens.")
        Me.CheckBox9.Location = New System.Drawing.Point(112, 15)
        Me.CheckBox9.Name = "CheckBox9"
        Me.HelpProvider1.SetShowHelp(Me.CheckBox9, True)
        Me.CheckBox9.Size = New System.Drawing.Size(124, 19)
        Me.CheckBox9.TabIndex = 41
        Me.CheckBox9.Text = "Diâmetro de base"
        Me.CheckBox9.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Enabled = False
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HelpProvider1.SetHelpString(Me.Button1, "Centraliza o desenho na tela.")
        Me.Button1.Location = New System.Drawing.Point(414, 102)
        Me.Button1.Name = "Button1"
        Me.HelpProvider1.SetShowHelp(Me.Button1, True)
        Me.Button1.Size = New System.Drawing.Size(74, 37)
        Me.Button1.TabIndex = 42
        Me.Button1.Text = "Centralizar Dentado"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Enabled = False
        Me.Button2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HelpProvider1.SetHelpString(Me.Button2, "Volta a escala do desenho para 1.")
        Me.Button2.Location = New System.Drawing.Point(336, 102)
        Me.Button2.Name = "Button2"
        Me.HelpProvider1.SetShowHelp(Me.Button2, True)
        Me.Button2.Size = New System.Drawing.Size(74, 37)
        Me.Button2.TabIndex = 43
        Me.Button2.Text = "Escala 1"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'CheckBox10
        '
        Me.CheckBox10.AutoSize = True
        Me.CheckBox10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.HelpProvider1.SetHelpString(Me.CheckBox10, "Deixa o fundo do desenho branco, o que pode facilitar para a captura da imagem e " &
        "uso em relatórios e outros softwares de edição de imagens.")
        Me.CheckBox10.Location = New System.Drawing.Point(6, 33)
        Me.CheckBox10.Name = "CheckBox10"
        Me.HelpProvider1.SetShowHelp(Me.CheckBox10, True)
        Me.CheckBox10.Size = New System.Drawing.Size(102, 19)
        Me.CheckBox10.TabIndex = 44
        Me.CheckBox10.Text = "Fundo branco"
        Me.CheckBox10.UseVisualStyleBackColor = True
        '
        'Button4
        '
        Me.Button4.Enabled = False
        Me.Button4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HelpProvider1.SetHelpString(Me.Button4, "Função de ZOOM que centraliza e amplia a região de contato entre uma roda e outra" &
        ". A escala é calculada de forma automática.")
        Me.Button4.Location = New System.Drawing.Point(259, 101)
        Me.Button4.Name = "Button4"
        Me.HelpProvider1.SetShowHelp(Me.Button4, True)
        Me.Button4.Size = New System.Drawing.Size(74, 38)
        Me.Button4.TabIndex = 45
        Me.Button4.Text = "Contato"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'Evoinfinta6
        '
        Me.Evoinfinta6.AutoSize = True
        Me.Evoinfinta6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Evoinfinta6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.HelpProvider1.SetHelpString(Me.Evoinfinta6, "Desenha a evolvente acima do diâmetro externo, para fins de verificação sobre pos" &
        "sibilidade de aumento do dente.")
        Me.Evoinfinta6.Location = New System.Drawing.Point(112, 33)
        Me.Evoinfinta6.Name = "Evoinfinta6"
        Me.HelpProvider1.SetShowHelp(Me.Evoinfinta6, True)
        Me.Evoinfinta6.Size = New System.Drawing.Size(135, 19)
        Me.Evoinfinta6.TabIndex = 46
        Me.Evoinfinta6.Text = "Evolvente estendida"
        Me.Evoinfinta6.UseVisualStyleBackColor = True
        '
        'DiaQQck1
        '
        Me.DiaQQck1.AutoSize = True
        Me.DiaQQck1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DiaQQck1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.HelpProvider1.SetHelpString(Me.DiaQQck1, "Desenha o diâmetro digitado no campo ao lado, para fins de verificação do desenho" &
        ".")
        Me.DiaQQck1.Location = New System.Drawing.Point(112, 51)
        Me.DiaQQck1.Name = "DiaQQck1"
        Me.HelpProvider1.SetShowHelp(Me.DiaQQck1, True)
        Me.DiaQQck1.Size = New System.Drawing.Size(163, 19)
        Me.DiaQQck1.TabIndex = 47
        Me.DiaQQck1.Text = "Desenhar Diâm. Roda1="
        Me.DiaQQck1.UseVisualStyleBackColor = True
        '
        'DiaQQc1
        '
        Me.DiaQQc1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HelpProvider1.SetHelpString(Me.DiaQQc1, resources.GetString("DiaQQc1.HelpString"))
        Me.DiaQQc1.Location = New System.Drawing.Point(281, 48)
        Me.DiaQQc1.Name = "DiaQQc1"
        Me.HelpProvider1.SetShowHelp(Me.DiaQQc1, True)
        Me.DiaQQc1.Size = New System.Drawing.Size(70, 20)
        Me.DiaQQc1.TabIndex = 48
        Me.DiaQQc1.Text = "12"
        Me.DiaQQc1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'DiaQQc2
        '
        Me.DiaQQc2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HelpProvider1.SetHelpString(Me.DiaQQc2, resources.GetString("DiaQQc2.HelpString"))
        Me.DiaQQc2.Location = New System.Drawing.Point(281, 71)
        Me.DiaQQc2.Name = "DiaQQc2"
        Me.HelpProvider1.SetShowHelp(Me.DiaQQc2, True)
        Me.DiaQQc2.Size = New System.Drawing.Size(70, 20)
        Me.DiaQQc2.TabIndex = 50
        Me.DiaQQc2.Text = "12"
        Me.DiaQQc2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'DiaQQck2
        '
        Me.DiaQQck2.AutoSize = True
        Me.DiaQQck2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DiaQQck2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.HelpProvider1.SetHelpString(Me.DiaQQck2, "Desenha o diâmetro digitado no campo ao lado, para fins de verificação do desenho" &
        ".")
        Me.DiaQQck2.Location = New System.Drawing.Point(112, 71)
        Me.DiaQQck2.Name = "DiaQQck2"
        Me.HelpProvider1.SetShowHelp(Me.DiaQQck2, True)
        Me.DiaQQck2.Size = New System.Drawing.Size(163, 19)
        Me.DiaQQck2.TabIndex = 49
        Me.DiaQQck2.Text = "Desenhar Diâm. Roda2="
        Me.DiaQQck2.UseVisualStyleBackColor = True
        '
        'CheckBox6
        '
        Me.CheckBox6.AutoSize = True
        Me.CheckBox6.Checked = True
        Me.CheckBox6.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.HelpProvider1.SetHelpString(Me.CheckBox6, "Ligado desenha as engrenagens com a folga do dente especificado na tela principal" &
        ".")
        Me.CheckBox6.Location = New System.Drawing.Point(6, 72)
        Me.CheckBox6.Name = "CheckBox6"
        Me.HelpProvider1.SetShowHelp(Me.CheckBox6, True)
        Me.CheckBox6.Size = New System.Drawing.Size(102, 19)
        Me.CheckBox6.TabIndex = 51
        Me.CheckBox6.Text = "Mostrar Folga"
        Me.CheckBox6.UseVisualStyleBackColor = True
        '
        'PrintIMG
        '
        Me.HelpProvider1.SetHelpString(Me.PrintIMG, "Cria um arquivo de imagem com a plotagem atual")
        Me.PrintIMG.Location = New System.Drawing.Point(141, 101)
        Me.PrintIMG.Name = "PrintIMG"
        Me.HelpProvider1.SetShowHelp(Me.PrintIMG, True)
        Me.PrintIMG.Size = New System.Drawing.Size(75, 38)
        Me.PrintIMG.TabIndex = 50
        Me.PrintIMG.Text = "Salvar Imagem"
        Me.PrintIMG.UseVisualStyleBackColor = True
        '
        'Button5
        '
        Me.Button5.BackgroundImage = CType(resources.GetObject("Button5.BackgroundImage"), System.Drawing.Image)
        Me.Button5.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.HelpProvider1.SetHelpString(Me.Button5, "Abre a pasta onde as imagens estão salvas")
        Me.Button5.Location = New System.Drawing.Point(213, 101)
        Me.Button5.Name = "Button5"
        Me.HelpProvider1.SetShowHelp(Me.Button5, True)
        Me.Button5.Size = New System.Drawing.Size(40, 38)
        Me.Button5.TabIndex = 51
        Me.Button5.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.Button5.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.CheckBox6)
        Me.GroupBox3.Controls.Add(Me.DiaQQc2)
        Me.GroupBox3.Controls.Add(Me.DiaQQck2)
        Me.GroupBox3.Controls.Add(Me.Congel_CkBox6)
        Me.GroupBox3.Controls.Add(Me.DiaQQc1)
        Me.GroupBox3.Controls.Add(Me.Monta_CkBox8)
        Me.GroupBox3.Controls.Add(Me.DiaQQck1)
        Me.GroupBox3.Controls.Add(Me.CheckBox10)
        Me.GroupBox3.Controls.Add(Me.Evoinfinta6)
        Me.GroupBox3.Controls.Add(Me.CheckBox9)
        Me.GroupBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.GroupBox3.Location = New System.Drawing.Point(252, 1)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(355, 95)
        Me.GroupBox3.TabIndex = 49
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Análise"
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.AliceBlue
        Me.PictureBox2.Location = New System.Drawing.Point(7, 145)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(600, 450)
        Me.PictureBox2.TabIndex = 27
        Me.PictureBox2.TabStop = False
        '
        'Preview
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(614, 622)
        Me.Controls.Add(Me.Button5)
        Me.Controls.Add(Me.PrintIMG)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.FatorAjEscc)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.DYformc)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.DXformc)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.escformc)
        Me.Controls.Add(Me.Button3)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.HelpButton = True
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(634, 624)
        Me.Name = "Preview"
        Me.Text = "Preview - Análise geométrica"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents FatorAjEscc As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents DYformc As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents DXformc As System.Windows.Forms.TextBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents escformc As System.Windows.Forms.TextBox
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox3 As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents CheckBox5 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox4 As System.Windows.Forms.CheckBox
    Friend WithEvents Congel_CkBox6 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox7 As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Monta_CkBox8 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox9 As System.Windows.Forms.CheckBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents CheckBox10 As System.Windows.Forms.CheckBox
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents Evoinfinta6 As System.Windows.Forms.CheckBox
    Friend WithEvents DiaQQck1 As System.Windows.Forms.CheckBox
    Friend WithEvents DiaQQc1 As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents DiaQQc2 As System.Windows.Forms.TextBox
    Friend WithEvents DiaQQck2 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox6 As System.Windows.Forms.CheckBox
    Friend WithEvents PrintIMG As System.Windows.Forms.Button
    Friend WithEvents Button5 As System.Windows.Forms.Button
End Class
