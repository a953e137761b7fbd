<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Preview_CRE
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Preview_CRE))
        Me.GroupBox4_CRE = New System.Windows.Forms.GroupBox()
        Me.TrackBar1_CRE = New System.Windows.Forms.TrackBar()
        Me.DiaQQc2_CRE = New System.Windows.Forms.TextBox()
        Me.PrintIMG_CRE = New System.Windows.Forms.Button()
        Me.DiaQQck2_CRE = New System.Windows.Forms.CheckBox()
        Me.GroupBox3_CRE = New System.Windows.Forms.GroupBox()
        Me.DPcalcc_CRE = New System.Windows.Forms.CheckBox()
        Me.DPcorrigc_CRE = New System.Windows.Forms.CheckBox()
        Me.CheckBox6_CRE = New System.Windows.Forms.CheckBox()
        Me.Congel_CkBox6_CRE = New System.Windows.Forms.CheckBox()
        Me.Monta_CkBox8_CRE = New System.Windows.Forms.CheckBox()
        Me.CheckBox10_CRE = New System.Windows.Forms.CheckBox()
        Me.Evoinfinta6_CRE = New System.Windows.Forms.CheckBox()
        Me.CheckBox9_CRE = New System.Windows.Forms.CheckBox()
        Me.Button4_CRE = New System.Windows.Forms.Button()
        Me.Button2_CRE = New System.Windows.Forms.Button()
        Me.Button1_CRE = New System.Windows.Forms.Button()
        Me.GroupBox2_CRE = New System.Windows.Forms.GroupBox()
        Me.CheckBox7_CRE = New System.Windows.Forms.CheckBox()
        Me.CheckBox1_CRE = New System.Windows.Forms.CheckBox()
        Me.CheckBox2_CRE = New System.Windows.Forms.CheckBox()
        Me.GroupBox1_CRE = New System.Windows.Forms.GroupBox()
        Me.CheckBox5_CRE = New System.Windows.Forms.CheckBox()
        Me.CheckBox4_CRE = New System.Windows.Forms.CheckBox()
        Me.CheckBox3_CRE = New System.Windows.Forms.CheckBox()
        Me.FatorAjEscc_CRE = New System.Windows.Forms.TextBox()
        Me.Label6_CRE = New System.Windows.Forms.Label()
        Me.Label5_CRE = New System.Windows.Forms.Label()
        Me.DYformc_CRE = New System.Windows.Forms.TextBox()
        Me.Label3_CRE = New System.Windows.Forms.Label()
        Me.DXformc_CRE = New System.Windows.Forms.TextBox()
        Me.Label2_CRE = New System.Windows.Forms.Label()
        Me.escformc_CRE = New System.Windows.Forms.TextBox()
        Me.Button3_desenhar_CRE = New System.Windows.Forms.Button()
        Me.Button5_CRE = New System.Windows.Forms.Button()
        Me.PictureBox2_CRE = New System.Windows.Forms.PictureBox()
        Me.GroupBox4_CRE.SuspendLayout()
        CType(Me.TrackBar1_CRE, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox3_CRE.SuspendLayout()
        Me.GroupBox2_CRE.SuspendLayout()
        Me.GroupBox1_CRE.SuspendLayout()
        CType(Me.PictureBox2_CRE, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox4_CRE
        '
        Me.GroupBox4_CRE.Controls.Add(Me.TrackBar1_CRE)
        Me.GroupBox4_CRE.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox4_CRE.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.GroupBox4_CRE.Location = New System.Drawing.Point(10, 101)
        Me.GroupBox4_CRE.Name = "GroupBox4_CRE"
        Me.GroupBox4_CRE.Size = New System.Drawing.Size(83, 52)
        Me.GroupBox4_CRE.TabIndex = 78
        Me.GroupBox4_CRE.TabStop = False
        Me.GroupBox4_CRE.Text = "Espessura"
        '
        'TrackBar1_CRE
        '
        Me.TrackBar1_CRE.AutoSize = False
        Me.TrackBar1_CRE.LargeChange = 1
        Me.TrackBar1_CRE.Location = New System.Drawing.Point(4, 20)
        Me.TrackBar1_CRE.Maximum = 3
        Me.TrackBar1_CRE.Minimum = 1
        Me.TrackBar1_CRE.Name = "TrackBar1_CRE"
        Me.TrackBar1_CRE.Size = New System.Drawing.Size(73, 25)
        Me.TrackBar1_CRE.TabIndex = 52
        Me.TrackBar1_CRE.Tag = ""
        Me.TrackBar1_CRE.Value = 2
        '
        'DiaQQc2_CRE
        '
        Me.DiaQQc2_CRE.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DiaQQc2_CRE.Location = New System.Drawing.Point(520, 132)
        Me.DiaQQc2_CRE.Name = "DiaQQc2_CRE"
        Me.DiaQQc2_CRE.Size = New System.Drawing.Size(88, 20)
        Me.DiaQQc2_CRE.TabIndex = 76
        Me.DiaQQc2_CRE.Text = "12"
        Me.DiaQQc2_CRE.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'PrintIMG_CRE
        '
        Me.PrintIMG_CRE.Location = New System.Drawing.Point(106, 159)
        Me.PrintIMG_CRE.Name = "PrintIMG_CRE"
        Me.PrintIMG_CRE.Size = New System.Drawing.Size(75, 38)
        Me.PrintIMG_CRE.TabIndex = 75
        Me.PrintIMG_CRE.Text = "Salvar Imagem"
        Me.PrintIMG_CRE.UseVisualStyleBackColor = True
        '
        'DiaQQck2_CRE
        '
        Me.DiaQQck2_CRE.AutoSize = True
        Me.DiaQQck2_CRE.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DiaQQck2_CRE.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.DiaQQck2_CRE.Location = New System.Drawing.Point(355, 131)
        Me.DiaQQck2_CRE.Name = "DiaQQck2_CRE"
        Me.DiaQQck2_CRE.Size = New System.Drawing.Size(163, 19)
        Me.DiaQQck2_CRE.TabIndex = 74
        Me.DiaQQck2_CRE.Text = "Desenhar Diâm. Roda2="
        Me.DiaQQck2_CRE.UseVisualStyleBackColor = True
        '
        'GroupBox3_CRE
        '
        Me.GroupBox3_CRE.Controls.Add(Me.DPcalcc_CRE)
        Me.GroupBox3_CRE.Controls.Add(Me.DPcorrigc_CRE)
        Me.GroupBox3_CRE.Controls.Add(Me.CheckBox6_CRE)
        Me.GroupBox3_CRE.Controls.Add(Me.Congel_CkBox6_CRE)
        Me.GroupBox3_CRE.Controls.Add(Me.Monta_CkBox8_CRE)
        Me.GroupBox3_CRE.Controls.Add(Me.CheckBox10_CRE)
        Me.GroupBox3_CRE.Controls.Add(Me.Evoinfinta6_CRE)
        Me.GroupBox3_CRE.Controls.Add(Me.CheckBox9_CRE)
        Me.GroupBox3_CRE.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3_CRE.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.GroupBox3_CRE.Location = New System.Drawing.Point(254, 5)
        Me.GroupBox3_CRE.Name = "GroupBox3_CRE"
        Me.GroupBox3_CRE.Size = New System.Drawing.Size(355, 96)
        Me.GroupBox3_CRE.TabIndex = 73
        Me.GroupBox3_CRE.TabStop = False
        Me.GroupBox3_CRE.Text = "Análise"
        '
        'DPcalcc_CRE
        '
        Me.DPcalcc_CRE.AutoSize = True
        Me.DPcalcc_CRE.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DPcalcc_CRE.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.DPcalcc_CRE.Location = New System.Drawing.Point(170, 33)
        Me.DPcalcc_CRE.Name = "DPcalcc_CRE"
        Me.DPcalcc_CRE.Size = New System.Drawing.Size(126, 19)
        Me.DPcalcc_CRE.TabIndex = 53
        Me.DPcalcc_CRE.Text = "Diâmetro primitivo"
        Me.DPcalcc_CRE.UseVisualStyleBackColor = True
        '
        'DPcorrigc_CRE
        '
        Me.DPcorrigc_CRE.AutoSize = True
        Me.DPcorrigc_CRE.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DPcorrigc_CRE.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.DPcorrigc_CRE.Location = New System.Drawing.Point(170, 52)
        Me.DPcorrigc_CRE.Name = "DPcorrigc_CRE"
        Me.DPcorrigc_CRE.Size = New System.Drawing.Size(177, 19)
        Me.DPcorrigc_CRE.TabIndex = 52
        Me.DPcorrigc_CRE.Text = "Diâmetro primitivo corrigido"
        Me.DPcorrigc_CRE.UseVisualStyleBackColor = True
        '
        'CheckBox6_CRE
        '
        Me.CheckBox6_CRE.AutoSize = True
        Me.CheckBox6_CRE.Checked = True
        Me.CheckBox6_CRE.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox6_CRE.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox6_CRE.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CheckBox6_CRE.Location = New System.Drawing.Point(6, 72)
        Me.CheckBox6_CRE.Name = "CheckBox6_CRE"
        Me.CheckBox6_CRE.Size = New System.Drawing.Size(102, 19)
        Me.CheckBox6_CRE.TabIndex = 51
        Me.CheckBox6_CRE.Text = "Mostrar Folga"
        Me.CheckBox6_CRE.UseVisualStyleBackColor = True
        '
        'Congel_CkBox6_CRE
        '
        Me.Congel_CkBox6_CRE.AutoSize = True
        Me.Congel_CkBox6_CRE.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Congel_CkBox6_CRE.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Congel_CkBox6_CRE.Location = New System.Drawing.Point(6, 15)
        Me.Congel_CkBox6_CRE.Name = "Congel_CkBox6_CRE"
        Me.Congel_CkBox6_CRE.Size = New System.Drawing.Size(76, 19)
        Me.Congel_CkBox6_CRE.TabIndex = 38
        Me.Congel_CkBox6_CRE.Text = "Congelar"
        Me.Congel_CkBox6_CRE.UseVisualStyleBackColor = True
        '
        'Monta_CkBox8_CRE
        '
        Me.Monta_CkBox8_CRE.AutoSize = True
        Me.Monta_CkBox8_CRE.Checked = True
        Me.Monta_CkBox8_CRE.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Monta_CkBox8_CRE.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Monta_CkBox8_CRE.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Monta_CkBox8_CRE.Location = New System.Drawing.Point(6, 52)
        Me.Monta_CkBox8_CRE.Name = "Monta_CkBox8_CRE"
        Me.Monta_CkBox8_CRE.Size = New System.Drawing.Size(86, 19)
        Me.Monta_CkBox8_CRE.TabIndex = 40
        Me.Monta_CkBox8_CRE.Text = "Montagem"
        Me.Monta_CkBox8_CRE.UseVisualStyleBackColor = True
        '
        'CheckBox10_CRE
        '
        Me.CheckBox10_CRE.AutoSize = True
        Me.CheckBox10_CRE.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox10_CRE.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CheckBox10_CRE.Location = New System.Drawing.Point(6, 33)
        Me.CheckBox10_CRE.Name = "CheckBox10_CRE"
        Me.CheckBox10_CRE.Size = New System.Drawing.Size(102, 19)
        Me.CheckBox10_CRE.TabIndex = 44
        Me.CheckBox10_CRE.Text = "Fundo branco"
        Me.CheckBox10_CRE.UseVisualStyleBackColor = True
        '
        'Evoinfinta6_CRE
        '
        Me.Evoinfinta6_CRE.AutoSize = True
        Me.Evoinfinta6_CRE.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Evoinfinta6_CRE.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Evoinfinta6_CRE.Location = New System.Drawing.Point(170, 71)
        Me.Evoinfinta6_CRE.Name = "Evoinfinta6_CRE"
        Me.Evoinfinta6_CRE.Size = New System.Drawing.Size(135, 19)
        Me.Evoinfinta6_CRE.TabIndex = 46
        Me.Evoinfinta6_CRE.Text = "Evolvente estendida"
        Me.Evoinfinta6_CRE.UseVisualStyleBackColor = True
        '
        'CheckBox9_CRE
        '
        Me.CheckBox9_CRE.AutoSize = True
        Me.CheckBox9_CRE.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox9_CRE.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CheckBox9_CRE.Location = New System.Drawing.Point(170, 15)
        Me.CheckBox9_CRE.Name = "CheckBox9_CRE"
        Me.CheckBox9_CRE.Size = New System.Drawing.Size(124, 19)
        Me.CheckBox9_CRE.TabIndex = 41
        Me.CheckBox9_CRE.Text = "Diâmetro de base"
        Me.CheckBox9_CRE.UseVisualStyleBackColor = True
        '
        'Button4_CRE
        '
        Me.Button4_CRE.Enabled = False
        Me.Button4_CRE.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button4_CRE.Location = New System.Drawing.Point(261, 158)
        Me.Button4_CRE.Name = "Button4_CRE"
        Me.Button4_CRE.Size = New System.Drawing.Size(74, 38)
        Me.Button4_CRE.TabIndex = 70
        Me.Button4_CRE.Text = "Contato"
        Me.Button4_CRE.UseVisualStyleBackColor = True
        '
        'Button2_CRE
        '
        Me.Button2_CRE.Enabled = False
        Me.Button2_CRE.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2_CRE.Location = New System.Drawing.Point(338, 159)
        Me.Button2_CRE.Name = "Button2_CRE"
        Me.Button2_CRE.Size = New System.Drawing.Size(74, 37)
        Me.Button2_CRE.TabIndex = 69
        Me.Button2_CRE.Text = "Escala 1"
        Me.Button2_CRE.UseVisualStyleBackColor = True
        '
        'Button1_CRE
        '
        Me.Button1_CRE.Enabled = False
        Me.Button1_CRE.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1_CRE.Location = New System.Drawing.Point(416, 159)
        Me.Button1_CRE.Name = "Button1_CRE"
        Me.Button1_CRE.Size = New System.Drawing.Size(74, 37)
        Me.Button1_CRE.TabIndex = 68
        Me.Button1_CRE.Text = "Centralizar Dentado"
        Me.Button1_CRE.UseVisualStyleBackColor = True
        '
        'GroupBox2_CRE
        '
        Me.GroupBox2_CRE.Controls.Add(Me.CheckBox7_CRE)
        Me.GroupBox2_CRE.Controls.Add(Me.CheckBox1_CRE)
        Me.GroupBox2_CRE.Controls.Add(Me.CheckBox2_CRE)
        Me.GroupBox2_CRE.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2_CRE.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.GroupBox2_CRE.Location = New System.Drawing.Point(10, 5)
        Me.GroupBox2_CRE.Name = "GroupBox2_CRE"
        Me.GroupBox2_CRE.Size = New System.Drawing.Size(121, 96)
        Me.GroupBox2_CRE.TabIndex = 67
        Me.GroupBox2_CRE.TabStop = False
        Me.GroupBox2_CRE.Text = "Desenhar"
        '
        'CheckBox7_CRE
        '
        Me.CheckBox7_CRE.AutoSize = True
        Me.CheckBox7_CRE.Location = New System.Drawing.Point(6, 52)
        Me.CheckBox7_CRE.Name = "CheckBox7_CRE"
        Me.CheckBox7_CRE.Size = New System.Drawing.Size(109, 19)
        Me.CheckBox7_CRE.TabIndex = 39
        Me.CheckBox7_CRE.Text = "Trocoide / Raio"
        Me.CheckBox7_CRE.UseVisualStyleBackColor = True
        '
        'CheckBox1_CRE
        '
        Me.CheckBox1_CRE.AutoSize = True
        Me.CheckBox1_CRE.Checked = True
        Me.CheckBox1_CRE.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox1_CRE.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox1_CRE.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CheckBox1_CRE.Location = New System.Drawing.Point(6, 16)
        Me.CheckBox1_CRE.Name = "CheckBox1_CRE"
        Me.CheckBox1_CRE.Size = New System.Drawing.Size(66, 19)
        Me.CheckBox1_CRE.TabIndex = 34
        Me.CheckBox1_CRE.Text = "Roda 1"
        Me.CheckBox1_CRE.UseVisualStyleBackColor = True
        '
        'CheckBox2_CRE
        '
        Me.CheckBox2_CRE.AutoSize = True
        Me.CheckBox2_CRE.Checked = True
        Me.CheckBox2_CRE.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox2_CRE.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox2_CRE.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CheckBox2_CRE.Location = New System.Drawing.Point(6, 34)
        Me.CheckBox2_CRE.Name = "CheckBox2_CRE"
        Me.CheckBox2_CRE.Size = New System.Drawing.Size(66, 19)
        Me.CheckBox2_CRE.TabIndex = 35
        Me.CheckBox2_CRE.Text = "Roda 2"
        Me.CheckBox2_CRE.UseVisualStyleBackColor = True
        '
        'GroupBox1_CRE
        '
        Me.GroupBox1_CRE.Controls.Add(Me.CheckBox5_CRE)
        Me.GroupBox1_CRE.Controls.Add(Me.CheckBox4_CRE)
        Me.GroupBox1_CRE.Controls.Add(Me.CheckBox3_CRE)
        Me.GroupBox1_CRE.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1_CRE.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.GroupBox1_CRE.Location = New System.Drawing.Point(137, 5)
        Me.GroupBox1_CRE.Name = "GroupBox1_CRE"
        Me.GroupBox1_CRE.Size = New System.Drawing.Size(111, 96)
        Me.GroupBox1_CRE.TabIndex = 66
        Me.GroupBox1_CRE.TabStop = False
        Me.GroupBox1_CRE.Text = "Destacar"
        '
        'CheckBox5_CRE
        '
        Me.CheckBox5_CRE.AutoSize = True
        Me.CheckBox5_CRE.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox5_CRE.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CheckBox5_CRE.Location = New System.Drawing.Point(11, 53)
        Me.CheckBox5_CRE.Name = "CheckBox5_CRE"
        Me.CheckBox5_CRE.Size = New System.Drawing.Size(83, 19)
        Me.CheckBox5_CRE.TabIndex = 38
        Me.CheckBox5_CRE.Text = "Diâmetros"
        Me.CheckBox5_CRE.UseVisualStyleBackColor = True
        '
        'CheckBox4_CRE
        '
        Me.CheckBox4_CRE.AutoSize = True
        Me.CheckBox4_CRE.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox4_CRE.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CheckBox4_CRE.Location = New System.Drawing.Point(11, 34)
        Me.CheckBox4_CRE.Name = "CheckBox4_CRE"
        Me.CheckBox4_CRE.Size = New System.Drawing.Size(92, 19)
        Me.CheckBox4_CRE.TabIndex = 37
        Me.CheckBox4_CRE.Text = "Pé do dente"
        Me.CheckBox4_CRE.UseVisualStyleBackColor = True
        '
        'CheckBox3_CRE
        '
        Me.CheckBox3_CRE.AutoSize = True
        Me.CheckBox3_CRE.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox3_CRE.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CheckBox3_CRE.Location = New System.Drawing.Point(11, 16)
        Me.CheckBox3_CRE.Name = "CheckBox3_CRE"
        Me.CheckBox3_CRE.Size = New System.Drawing.Size(78, 19)
        Me.CheckBox3_CRE.TabIndex = 36
        Me.CheckBox3_CRE.Text = "Evolvente"
        Me.CheckBox3_CRE.UseVisualStyleBackColor = True
        '
        'FatorAjEscc_CRE
        '
        Me.FatorAjEscc_CRE.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FatorAjEscc_CRE.Location = New System.Drawing.Point(534, 655)
        Me.FatorAjEscc_CRE.Name = "FatorAjEscc_CRE"
        Me.FatorAjEscc_CRE.Size = New System.Drawing.Size(70, 20)
        Me.FatorAjEscc_CRE.TabIndex = 65
        Me.FatorAjEscc_CRE.Text = "3,836"
        Me.FatorAjEscc_CRE.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label6_CRE
        '
        Me.Label6_CRE.AutoSize = True
        Me.Label6_CRE.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6_CRE.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label6_CRE.Location = New System.Drawing.Point(269, 656)
        Me.Label6_CRE.Name = "Label6_CRE"
        Me.Label6_CRE.Size = New System.Drawing.Size(259, 15)
        Me.Label6_CRE.TabIndex = 64
        Me.Label6_CRE.Text = "Ajuste da escala (DE real / DE medido na tela)"
        '
        'Label5_CRE
        '
        Me.Label5_CRE.AutoSize = True
        Me.Label5_CRE.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5_CRE.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label5_CRE.Location = New System.Drawing.Point(138, 658)
        Me.Label5_CRE.Name = "Label5_CRE"
        Me.Label5_CRE.Size = New System.Drawing.Size(34, 15)
        Me.Label5_CRE.TabIndex = 63
        Me.Label5_CRE.Text = "+DY-"
        '
        'DYformc_CRE
        '
        Me.DYformc_CRE.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DYformc_CRE.Location = New System.Drawing.Point(178, 656)
        Me.DYformc_CRE.Name = "DYformc_CRE"
        Me.DYformc_CRE.Size = New System.Drawing.Size(70, 20)
        Me.DYformc_CRE.TabIndex = 62
        Me.DYformc_CRE.Text = "0"
        Me.DYformc_CRE.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label3_CRE
        '
        Me.Label3_CRE.AutoSize = True
        Me.Label3_CRE.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3_CRE.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label3_CRE.Location = New System.Drawing.Point(14, 657)
        Me.Label3_CRE.Name = "Label3_CRE"
        Me.Label3_CRE.Size = New System.Drawing.Size(35, 15)
        Me.Label3_CRE.TabIndex = 61
        Me.Label3_CRE.Text = "+DX-"
        '
        'DXformc_CRE
        '
        Me.DXformc_CRE.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DXformc_CRE.Location = New System.Drawing.Point(55, 655)
        Me.DXformc_CRE.Name = "DXformc_CRE"
        Me.DXformc_CRE.Size = New System.Drawing.Size(70, 20)
        Me.DXformc_CRE.TabIndex = 60
        Me.DXformc_CRE.Text = "0"
        Me.DXformc_CRE.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label2_CRE
        '
        Me.Label2_CRE.AutoSize = True
        Me.Label2_CRE.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2_CRE.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label2_CRE.Location = New System.Drawing.Point(24, 156)
        Me.Label2_CRE.Name = "Label2_CRE"
        Me.Label2_CRE.Size = New System.Drawing.Size(44, 15)
        Me.Label2_CRE.TabIndex = 58
        Me.Label2_CRE.Text = "Escala"
        '
        'escformc_CRE
        '
        Me.escformc_CRE.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.escformc_CRE.Location = New System.Drawing.Point(12, 174)
        Me.escformc_CRE.Name = "escformc_CRE"
        Me.escformc_CRE.Size = New System.Drawing.Size(70, 20)
        Me.escformc_CRE.TabIndex = 57
        Me.escformc_CRE.Text = "1"
        Me.escformc_CRE.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Button3_desenhar_CRE
        '
        Me.Button3_desenhar_CRE.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button3_desenhar_CRE.Location = New System.Drawing.Point(496, 159)
        Me.Button3_desenhar_CRE.Name = "Button3_desenhar_CRE"
        Me.Button3_desenhar_CRE.Size = New System.Drawing.Size(113, 37)
        Me.Button3_desenhar_CRE.TabIndex = 56
        Me.Button3_desenhar_CRE.Text = "Desenhar"
        Me.Button3_desenhar_CRE.UseVisualStyleBackColor = True
        '
        'Button5_CRE
        '
        Me.Button5_CRE.BackgroundImage = CType(resources.GetObject("Button5_CRE.BackgroundImage"), System.Drawing.Image)
        Me.Button5_CRE.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button5_CRE.Location = New System.Drawing.Point(178, 159)
        Me.Button5_CRE.Name = "Button5_CRE"
        Me.Button5_CRE.Size = New System.Drawing.Size(40, 38)
        Me.Button5_CRE.TabIndex = 77
        Me.Button5_CRE.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.Button5_CRE.UseVisualStyleBackColor = True
        '
        'PictureBox2_CRE
        '
        Me.PictureBox2_CRE.BackColor = System.Drawing.Color.AliceBlue
        Me.PictureBox2_CRE.Location = New System.Drawing.Point(9, 200)
        Me.PictureBox2_CRE.Name = "PictureBox2_CRE"
        Me.PictureBox2_CRE.Size = New System.Drawing.Size(600, 450)
        Me.PictureBox2_CRE.TabIndex = 59
        Me.PictureBox2_CRE.TabStop = False
        '
        'Preview_CRE
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(618, 680)
        Me.Controls.Add(Me.GroupBox4_CRE)
        Me.Controls.Add(Me.Button5_CRE)
        Me.Controls.Add(Me.DiaQQc2_CRE)
        Me.Controls.Add(Me.PrintIMG_CRE)
        Me.Controls.Add(Me.DiaQQck2_CRE)
        Me.Controls.Add(Me.GroupBox3_CRE)
        Me.Controls.Add(Me.Button4_CRE)
        Me.Controls.Add(Me.Button2_CRE)
        Me.Controls.Add(Me.Button1_CRE)
        Me.Controls.Add(Me.GroupBox2_CRE)
        Me.Controls.Add(Me.GroupBox1_CRE)
        Me.Controls.Add(Me.FatorAjEscc_CRE)
        Me.Controls.Add(Me.Label6_CRE)
        Me.Controls.Add(Me.Label5_CRE)
        Me.Controls.Add(Me.DYformc_CRE)
        Me.Controls.Add(Me.Label3_CRE)
        Me.Controls.Add(Me.DXformc_CRE)
        Me.Controls.Add(Me.PictureBox2_CRE)
        Me.Controls.Add(Me.Label2_CRE)
        Me.Controls.Add(Me.escformc_CRE)
        Me.Controls.Add(Me.Button3_desenhar_CRE)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Preview_CRE"
        Me.Text = "Roda Dentada V3 - Preview - Pinhão e Cremalheira"
        Me.GroupBox4_CRE.ResumeLayout(False)
        CType(Me.TrackBar1_CRE, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox3_CRE.ResumeLayout(False)
        Me.GroupBox3_CRE.PerformLayout()
        Me.GroupBox2_CRE.ResumeLayout(False)
        Me.GroupBox2_CRE.PerformLayout()
        Me.GroupBox1_CRE.ResumeLayout(False)
        Me.GroupBox1_CRE.PerformLayout()
        CType(Me.PictureBox2_CRE, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents GroupBox4_CRE As System.Windows.Forms.GroupBox
    Friend WithEvents TrackBar1_CRE As System.Windows.Forms.TrackBar
    Friend WithEvents Button5_CRE As System.Windows.Forms.Button
    Friend WithEvents DiaQQc2_CRE As System.Windows.Forms.TextBox
    Friend WithEvents PrintIMG_CRE As System.Windows.Forms.Button
    Friend WithEvents DiaQQck2_CRE As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox3_CRE As System.Windows.Forms.GroupBox
    Friend WithEvents DPcalcc_CRE As System.Windows.Forms.CheckBox
    Friend WithEvents DPcorrigc_CRE As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox6_CRE As System.Windows.Forms.CheckBox
    Friend WithEvents Congel_CkBox6_CRE As System.Windows.Forms.CheckBox
    Friend WithEvents Monta_CkBox8_CRE As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox10_CRE As System.Windows.Forms.CheckBox
    Friend WithEvents Evoinfinta6_CRE As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox9_CRE As System.Windows.Forms.CheckBox
    Friend WithEvents Button4_CRE As System.Windows.Forms.Button
    Friend WithEvents Button2_CRE As System.Windows.Forms.Button
    Friend WithEvents Button1_CRE As System.Windows.Forms.Button
    Friend WithEvents GroupBox2_CRE As System.Windows.Forms.GroupBox
    Friend WithEvents CheckBox7_CRE As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox1_CRE As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox2_CRE As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox1_CRE As System.Windows.Forms.GroupBox
    Friend WithEvents CheckBox5_CRE As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox4_CRE As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox3_CRE As System.Windows.Forms.CheckBox
    Friend WithEvents FatorAjEscc_CRE As System.Windows.Forms.TextBox
    Friend WithEvents Label6_CRE As System.Windows.Forms.Label
    Friend WithEvents Label5_CRE As System.Windows.Forms.Label
    Friend WithEvents DYformc_CRE As System.Windows.Forms.TextBox
    Friend WithEvents Label3_CRE As System.Windows.Forms.Label
    Friend WithEvents DXformc_CRE As System.Windows.Forms.TextBox
    Friend WithEvents PictureBox2_CRE As System.Windows.Forms.PictureBox
    Friend WithEvents Label2_CRE As System.Windows.Forms.Label
    Friend WithEvents escformc_CRE As System.Windows.Forms.TextBox
    Friend WithEvents Button3_desenhar_CRE As System.Windows.Forms.Button
End Class
