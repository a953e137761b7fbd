Partial Class Sem_fim_e_Coroa
    Inherits System.Windows.Forms.Form

    'OBSERVAÇÃO: o procedimento a seguir é exigido pelo Windows Form Designer
    'Ele pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Sem_fim_e_Coroa))
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Alfac = New System.Windows.Forms.TextBox()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Mnc = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Mfc = New System.Windows.Forms.TextBox()
        Me.Passoc = New System.Windows.Forms.TextBox()
        Me.DPSFc = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.log = New System.Windows.Forms.TextBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Nentradasc = New System.Windows.Forms.TextBox()
        Me.ECc = New System.Windows.Forms.TextBox()
        Me.Relacaoc = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.EFSFNc = New System.Windows.Forms.TextBox()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.AXAP2Fc = New System.Windows.Forms.TextBox()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.CUSFc = New System.Windows.Forms.TextBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.AXAP2c = New System.Windows.Forms.TextBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.PASSOSFNC = New System.Windows.Forms.TextBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.F1SFC = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.F2SFC = New System.Windows.Forms.TextBox()
        Me.EFSFc = New System.Windows.Forms.TextBox()
        Me.PASSOSFc = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.DISFc = New System.Windows.Forms.TextBox()
        Me.DESFc = New System.Windows.Forms.TextBox()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.BETACOROAc = New System.Windows.Forms.TextBox()
        Me.DPCOROAc = New System.Windows.Forms.TextBox()
        Me.ZCOROAc = New System.Windows.Forms.TextBox()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.DMCc = New System.Windows.Forms.TextBox()
        Me.RCc = New System.Windows.Forms.TextBox()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.LUSCc = New System.Windows.Forms.TextBox()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.LUCc = New System.Windows.Forms.TextBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.PassoCOFc = New System.Windows.Forms.TextBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.SSOCOROAc = New System.Windows.Forms.TextBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.PASSOCOc = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.DICOc = New System.Windows.Forms.TextBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.DECOc = New System.Windows.Forms.TextBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.RadioButton2 = New System.Windows.Forms.RadioButton()
        Me.RadioButton1 = New System.Windows.Forms.RadioButton()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.ArquivoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AbrirToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SalvarToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SalvarComoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SalvarResultadosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SalvarResultadosComoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.CondigurarImpressãoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VisualizarImpressãoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ImprimirToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.SairToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.PageSetupDialog2 = New System.Windows.Forms.PageSetupDialog()
        Me.PrintDocument2 = New System.Drawing.Printing.PrintDocument()
        Me.PrintDialog2 = New System.Windows.Forms.PrintDialog()
        Me.OpenFileDialog3 = New System.Windows.Forms.OpenFileDialog()
        Me.SaveFileDialog3 = New System.Windows.Forms.SaveFileDialog()
        Me.HelpProvider3 = New System.Windows.Forms.HelpProvider()
        Me.XCOROAC = New System.Windows.Forms.TextBox()
        Me.ECCc = New System.Windows.Forms.TextBox()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.CheckBox2 = New System.Windows.Forms.CheckBox()
        Me.LOGinicioSF = New System.Windows.Forms.CheckBox()
        Me.analisegeoSF = New System.Windows.Forms.CheckBox()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.PrintPreviewDialog2 = New System.Windows.Forms.PrintPreviewDialog()
        Me.SaveFileDialog4 = New System.Windows.Forms.SaveFileDialog()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox4.SuspendLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox5.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.SuspendLayout()
        '
        'Button4
        '
        Me.Button4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button4.ForeColor = System.Drawing.Color.Black
        Me.HelpProvider3.SetHelpString(Me.Button4, "Ângulos de pressão normalizados. O usuário pode escolher entre esses valores para" & _
                " encontrar mais fácil as ferramentas para usinar as engrenagens. ")
        Me.Button4.Location = New System.Drawing.Point(312, 89)
        Me.Button4.Name = "Button4"
        Me.HelpProvider3.SetShowHelp(Me.Button4, True)
        Me.Button4.Size = New System.Drawing.Size(39, 22)
        Me.Button4.TabIndex = 50
        Me.Button4.Text = "?"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'Alfac
        '
        Me.Alfac.BackColor = System.Drawing.Color.Silver
        Me.Alfac.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HelpProvider3.SetHelpString(Me.Alfac, "O ângulo de pressão da engrenagem coroa determina também o ângulo do filete da ro" & _
                "sca do semfim. O usuário pode escolher qualquer valor que necessite geralmente e" & _
                "ntre 14 e 35 graus.")
        Me.Alfac.Location = New System.Drawing.Point(224, 89)
        Me.Alfac.Name = "Alfac"
        Me.HelpProvider3.SetShowHelp(Me.Alfac, True)
        Me.Alfac.Size = New System.Drawing.Size(85, 21)
        Me.Alfac.TabIndex = 49
        Me.Alfac.Text = "20"
        Me.Alfac.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Button3
        '
        Me.Button3.BackColor = System.Drawing.Color.Transparent
        Me.Button3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button3.ForeColor = System.Drawing.Color.Black
        Me.HelpProvider3.SetHelpString(Me.Button3, resources.GetString("Button3.HelpString"))
        Me.Button3.Location = New System.Drawing.Point(262, 108)
        Me.Button3.Name = "Button3"
        Me.HelpProvider3.SetShowHelp(Me.Button3, True)
        Me.Button3.Size = New System.Drawing.Size(111, 30)
        Me.Button3.TabIndex = 46
        Me.Button3.Text = "Pesquisar"
        Me.Button3.UseVisualStyleBackColor = False
        Me.Button3.Visible = False
        '
        'Mnc
        '
        Me.Mnc.BackColor = System.Drawing.Color.Silver
        Me.Mnc.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HelpProvider3.SetHelpString(Me.Mnc, resources.GetString("Mnc.HelpString"))
        Me.Mnc.Location = New System.Drawing.Point(262, 82)
        Me.Mnc.Name = "Mnc"
        Me.HelpProvider3.SetShowHelp(Me.Mnc, True)
        Me.Mnc.Size = New System.Drawing.Size(111, 21)
        Me.Mnc.TabIndex = 45
        Me.Mnc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label9.Location = New System.Drawing.Point(18, 85)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(223, 16)
        Me.Label9.TabIndex = 44
        Me.Label9.Text = "Módulo normal calculado/Desejado"
        '
        'Button2
        '
        Me.Button2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.ForeColor = System.Drawing.Color.Black
        Me.Button2.Location = New System.Drawing.Point(312, 113)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(39, 22)
        Me.Button2.TabIndex = 43
        Me.Button2.Text = "?"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Controls.Add(Me.Label7)
        Me.GroupBox2.Controls.Add(Me.Mfc)
        Me.GroupBox2.Controls.Add(Me.Passoc)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.GroupBox2.Location = New System.Drawing.Point(586, 196)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(213, 69)
        Me.GroupBox2.TabIndex = 40
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Definição do passo e módulo"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(9, 18)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(91, 16)
        Me.Label6.TabIndex = 13
        Me.Label6.Text = "Passo Frontal"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(104, 18)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(97, 16)
        Me.Label7.TabIndex = 15
        Me.Label7.Text = "Módulo Frontal"
        '
        'Mfc
        '
        Me.Mfc.BackColor = System.Drawing.Color.Silver
        Me.Mfc.Cursor = System.Windows.Forms.Cursors.No
        Me.Mfc.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Mfc.ForeColor = System.Drawing.Color.Blue
        Me.HelpProvider3.SetHelpString(Me.Mfc, "Módulo frontal da coroa.")
        Me.Mfc.Location = New System.Drawing.Point(109, 38)
        Me.Mfc.Name = "Mfc"
        Me.Mfc.ReadOnly = True
        Me.HelpProvider3.SetShowHelp(Me.Mfc, True)
        Me.Mfc.Size = New System.Drawing.Size(85, 21)
        Me.Mfc.TabIndex = 16
        Me.Mfc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Passoc
        '
        Me.Passoc.BackColor = System.Drawing.Color.Silver
        Me.Passoc.Cursor = System.Windows.Forms.Cursors.No
        Me.Passoc.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Passoc.ForeColor = System.Drawing.Color.Blue
        Me.HelpProvider3.SetHelpString(Me.Passoc, "Passo da rosca do semfim que é igual ao passo frontal da coroa.")
        Me.Passoc.Location = New System.Drawing.Point(13, 38)
        Me.Passoc.Name = "Passoc"
        Me.Passoc.ReadOnly = True
        Me.HelpProvider3.SetShowHelp(Me.Passoc, True)
        Me.Passoc.Size = New System.Drawing.Size(85, 21)
        Me.Passoc.TabIndex = 14
        Me.Passoc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'DPSFc
        '
        Me.DPSFc.BackColor = System.Drawing.Color.Silver
        Me.DPSFc.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HelpProvider3.SetHelpString(Me.DPSFc, "Diâmetro primitivo do semfim. Esse valor pode ser determinado pelo usuário e o si" & _
                "stema irá calcular a coroa equivalente.")
        Me.DPSFc.Location = New System.Drawing.Point(224, 113)
        Me.DPSFc.Name = "DPSFc"
        Me.HelpProvider3.SetShowHelp(Me.DPSFc, True)
        Me.DPSFc.Size = New System.Drawing.Size(85, 21)
        Me.DPSFc.TabIndex = 39
        Me.DPSFc.Text = "50"
        Me.DPSFc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label5.Location = New System.Drawing.Point(17, 116)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(193, 16)
        Me.Label5.TabIndex = 38
        Me.Label5.Text = "DP - Diâm. primitivo do sem fim"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label4.Location = New System.Drawing.Point(17, 92)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(197, 16)
        Me.Label4.TabIndex = 37
        Me.Label4.Text = "AP - Ângulo de pressão Normal"
        '
        'log
        '
        Me.log.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.log.Location = New System.Drawing.Point(320, 48)
        Me.log.Multiline = True
        Me.log.Name = "log"
        Me.log.Size = New System.Drawing.Size(32, 22)
        Me.log.TabIndex = 35
        Me.log.Visible = False
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.Transparent
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.ForeColor = System.Drawing.Color.Black
        Me.Button1.Location = New System.Drawing.Point(785, 90)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(184, 42)
        Me.Button1.TabIndex = 34
        Me.Button1.Text = "Calcular"
        Me.Button1.UseVisualStyleBackColor = False
        '
        'Nentradasc
        '
        Me.Nentradasc.BackColor = System.Drawing.Color.Silver
        Me.Nentradasc.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HelpProvider3.SetHelpString(Me.Nentradasc, "Número de entradas da rosca do Sem Fim. Como a relação de transmissão é geralment" & _
                "e alta, aumentar o número de entradas pode ser usado para diminuir o diâmetro do" & _
                " Sem Fim.")
        Me.Nentradasc.Location = New System.Drawing.Point(224, 65)
        Me.Nentradasc.Name = "Nentradasc"
        Me.HelpProvider3.SetShowHelp(Me.Nentradasc, True)
        Me.Nentradasc.Size = New System.Drawing.Size(85, 21)
        Me.Nentradasc.TabIndex = 33
        Me.Nentradasc.Text = "6"
        Me.Nentradasc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ECc
        '
        Me.ECc.BackColor = System.Drawing.Color.Silver
        Me.ECc.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HelpProvider3.SetHelpString(Me.ECc, "Distância entre centros teórica entre a coroa e o sem fim.")
        Me.ECc.Location = New System.Drawing.Point(224, 41)
        Me.ECc.Name = "ECc"
        Me.HelpProvider3.SetShowHelp(Me.ECc, True)
        Me.ECc.Size = New System.Drawing.Size(85, 21)
        Me.ECc.TabIndex = 32
        Me.ECc.Text = "100"
        Me.ECc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Relacaoc
        '
        Me.Relacaoc.BackColor = System.Drawing.Color.Silver
        Me.Relacaoc.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HelpProvider3.SetHelpString(Me.Relacaoc, "Define a relação de rotações entre o semfim e a Coroa. Esse valor geralmente é um" & _
                " número inteiro.")
        Me.Relacaoc.Location = New System.Drawing.Point(224, 17)
        Me.Relacaoc.Name = "Relacaoc"
        Me.HelpProvider3.SetShowHelp(Me.Relacaoc, True)
        Me.Relacaoc.Size = New System.Drawing.Size(85, 21)
        Me.Relacaoc.TabIndex = 31
        Me.Relacaoc.Text = "5"
        Me.Relacaoc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label3.Location = New System.Drawing.Point(17, 68)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(131, 16)
        Me.Label3.TabIndex = 30
        Me.Label3.Text = "Número de entradas"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(17, 43)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(136, 16)
        Me.Label2.TabIndex = 29
        Me.Label2.Text = "Entre centros Teórico"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.MediumTurquoise
        Me.Label1.Location = New System.Drawing.Point(17, 20)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(155, 16)
        Me.Label1.TabIndex = 28
        Me.Label1.Text = "Relação de transmissão"
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("Verdana", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label11.Location = New System.Drawing.Point(12, 24)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(255, 27)
        Me.Label11.TabIndex = 51
        Me.Label11.Text = "Sem Fim e Coroa"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label45)
        Me.GroupBox1.Controls.Add(Me.Label43)
        Me.GroupBox1.Controls.Add(Me.Label42)
        Me.GroupBox1.Controls.Add(Me.ProgressBar1)
        Me.GroupBox1.Controls.Add(Me.Mnc)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.Button3)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.GroupBox1.Location = New System.Drawing.Point(586, 272)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(412, 152)
        Me.GroupBox1.TabIndex = 53
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Módulo Normal da coroa"
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label45.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label45.Location = New System.Drawing.Point(17, 57)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(368, 16)
        Me.Label45.TabIndex = 54
        Me.Label45.Text = "car um Sem fim mantendo a mesma relação de transmissão."
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label43.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label43.Location = New System.Drawing.Point(17, 39)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(365, 16)
        Me.Label43.TabIndex = 52
        Me.Label43.Text = "próximo, ele pode inserir o valor e pedir para o sistema bus-"
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label42.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label42.Location = New System.Drawing.Point(17, 21)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(349, 16)
        Me.Label42.TabIndex = 51
        Me.Label42.Text = "Se o usuário tiver uma ferramenta com um módulo normal"
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(21, 108)
        Me.ProgressBar1.Maximum = 100000
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(223, 30)
        Me.ProgressBar1.Step = 1
        Me.ProgressBar1.TabIndex = 47
        Me.ProgressBar1.Visible = False
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Label44)
        Me.GroupBox3.Controls.Add(Me.EFSFNc)
        Me.GroupBox3.Controls.Add(Me.Label41)
        Me.GroupBox3.Controls.Add(Me.AXAP2Fc)
        Me.GroupBox3.Controls.Add(Me.Label31)
        Me.GroupBox3.Controls.Add(Me.CUSFc)
        Me.GroupBox3.Controls.Add(Me.Label32)
        Me.GroupBox3.Controls.Add(Me.AXAP2c)
        Me.GroupBox3.Controls.Add(Me.PictureBox2)
        Me.GroupBox3.Controls.Add(Me.Label24)
        Me.GroupBox3.Controls.Add(Me.PASSOSFNC)
        Me.GroupBox3.Controls.Add(Me.Label25)
        Me.GroupBox3.Controls.Add(Me.Label30)
        Me.GroupBox3.Controls.Add(Me.F1SFC)
        Me.GroupBox3.Controls.Add(Me.Label12)
        Me.GroupBox3.Controls.Add(Me.F2SFC)
        Me.GroupBox3.Controls.Add(Me.EFSFc)
        Me.GroupBox3.Controls.Add(Me.PASSOSFc)
        Me.GroupBox3.Controls.Add(Me.Label17)
        Me.GroupBox3.Controls.Add(Me.Label14)
        Me.GroupBox3.Controls.Add(Me.Label13)
        Me.GroupBox3.Controls.Add(Me.DISFc)
        Me.GroupBox3.Controls.Add(Me.DESFc)
        Me.GroupBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.GroupBox3.Location = New System.Drawing.Point(8, 196)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(280, 530)
        Me.GroupBox3.TabIndex = 54
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Dados do Sem fim"
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label44.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label44.Location = New System.Drawing.Point(6, 94)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(139, 16)
        Me.Label44.TabIndex = 82
        Me.Label44.Text = "E - Espessura Normal"
        '
        'EFSFNc
        '
        Me.EFSFNc.BackColor = System.Drawing.Color.Silver
        Me.EFSFNc.Cursor = System.Windows.Forms.Cursors.No
        Me.EFSFNc.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EFSFNc.ForeColor = System.Drawing.Color.Blue
        Me.HelpProvider3.SetHelpString(Me.EFSFNc, "Espessura do filete do Sem Fim no diâmetro primitivo.")
        Me.EFSFNc.Location = New System.Drawing.Point(186, 92)
        Me.EFSFNc.Name = "EFSFNc"
        Me.EFSFNc.ReadOnly = True
        Me.HelpProvider3.SetShowHelp(Me.EFSFNc, True)
        Me.EFSFNc.Size = New System.Drawing.Size(92, 21)
        Me.EFSFNc.TabIndex = 81
        Me.EFSFNc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label41.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label41.Location = New System.Drawing.Point(6, 226)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(149, 16)
        Me.Label41.TabIndex = 80
        Me.Label41.Text = "2 x APF - Ângulo Frontal"
        Me.Label41.Visible = False
        '
        'AXAP2Fc
        '
        Me.AXAP2Fc.BackColor = System.Drawing.Color.Silver
        Me.AXAP2Fc.Cursor = System.Windows.Forms.Cursors.No
        Me.AXAP2Fc.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AXAP2Fc.ForeColor = System.Drawing.Color.Blue
        Me.HelpProvider3.SetHelpString(Me.AXAP2Fc, "Ângulo de abertura do filete.")
        Me.AXAP2Fc.Location = New System.Drawing.Point(186, 224)
        Me.AXAP2Fc.Name = "AXAP2Fc"
        Me.AXAP2Fc.ReadOnly = True
        Me.HelpProvider3.SetShowHelp(Me.AXAP2Fc, True)
        Me.AXAP2Fc.Size = New System.Drawing.Size(92, 21)
        Me.AXAP2Fc.TabIndex = 79
        Me.AXAP2Fc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.AXAP2Fc.Visible = False
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label31.Location = New System.Drawing.Point(6, 141)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(175, 16)
        Me.Label31.TabIndex = 78
        Me.Label31.Text = "Comprimento útil do sem fim"
        '
        'CUSFc
        '
        Me.CUSFc.BackColor = System.Drawing.Color.Silver
        Me.CUSFc.Cursor = System.Windows.Forms.Cursors.No
        Me.CUSFc.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CUSFc.ForeColor = System.Drawing.Color.Blue
        Me.HelpProvider3.SetHelpString(Me.CUSFc, "Comprimento útil do Sem Fim.  O valor é uma referência para se determinar o compr" & _
                "imento do Sem Fim.")
        Me.CUSFc.Location = New System.Drawing.Point(186, 138)
        Me.CUSFc.Name = "CUSFc"
        Me.CUSFc.ReadOnly = True
        Me.HelpProvider3.SetShowHelp(Me.CUSFc, True)
        Me.CUSFc.Size = New System.Drawing.Size(92, 21)
        Me.CUSFc.TabIndex = 77
        Me.CUSFc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label32.Location = New System.Drawing.Point(6, 115)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(144, 16)
        Me.Label32.TabIndex = 76
        Me.Label32.Text = "2 x AP - Ângulo Normal"
        '
        'AXAP2c
        '
        Me.AXAP2c.BackColor = System.Drawing.Color.Silver
        Me.AXAP2c.Cursor = System.Windows.Forms.Cursors.No
        Me.AXAP2c.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AXAP2c.ForeColor = System.Drawing.Color.Blue
        Me.HelpProvider3.SetHelpString(Me.AXAP2c, "Ângulo de abertura do filete.")
        Me.AXAP2c.Location = New System.Drawing.Point(186, 115)
        Me.AXAP2c.Name = "AXAP2c"
        Me.AXAP2c.ReadOnly = True
        Me.HelpProvider3.SetShowHelp(Me.AXAP2c, True)
        Me.AXAP2c.Size = New System.Drawing.Size(92, 21)
        Me.AXAP2c.TabIndex = 75
        Me.AXAP2c.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(5, 302)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(269, 220)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox2.TabIndex = 58
        Me.PictureBox2.TabStop = False
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label24.Location = New System.Drawing.Point(6, 273)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(179, 16)
        Me.Label24.TabIndex = 50
        Me.Label24.Text = "F1 - Folga interno do sem fim"
        '
        'PASSOSFNC
        '
        Me.PASSOSFNC.BackColor = System.Drawing.Color.Silver
        Me.PASSOSFNC.Cursor = System.Windows.Forms.Cursors.No
        Me.PASSOSFNC.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PASSOSFNC.ForeColor = System.Drawing.Color.Blue
        Me.HelpProvider3.SetHelpString(Me.PASSOSFNC, "Passo normal da rosca do Sem Fim que é igual ao passo frontal da coroa.")
        Me.PASSOSFNC.Location = New System.Drawing.Point(186, 69)
        Me.PASSOSFNC.Name = "PASSOSFNC"
        Me.PASSOSFNC.ReadOnly = True
        Me.HelpProvider3.SetShowHelp(Me.PASSOSFNC, True)
        Me.PASSOSFNC.Size = New System.Drawing.Size(92, 21)
        Me.PASSOSFNC.TabIndex = 64
        Me.PASSOSFNC.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label25.Location = New System.Drawing.Point(6, 250)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(168, 16)
        Me.Label25.TabIndex = 48
        Me.Label25.Text = "F2 - Folga interno da coroa"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label30.Location = New System.Drawing.Point(6, 72)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(94, 16)
        Me.Label30.TabIndex = 63
        Me.Label30.Text = "Passo Normal"
        '
        'F1SFC
        '
        Me.F1SFC.BackColor = System.Drawing.Color.Silver
        Me.F1SFC.Cursor = System.Windows.Forms.Cursors.No
        Me.F1SFC.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.F1SFC.ForeColor = System.Drawing.Color.Blue
        Me.HelpProvider3.SetHelpString(Me.F1SFC, resources.GetString("F1SFC.HelpString"))
        Me.F1SFC.Location = New System.Drawing.Point(186, 270)
        Me.F1SFC.Name = "F1SFC"
        Me.F1SFC.ReadOnly = True
        Me.HelpProvider3.SetShowHelp(Me.F1SFC, True)
        Me.F1SFC.Size = New System.Drawing.Size(92, 21)
        Me.F1SFC.TabIndex = 47
        Me.F1SFC.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label12.Location = New System.Drawing.Point(6, 202)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(136, 16)
        Me.Label12.TabIndex = 60
        Me.Label12.Text = "E - Espessura Frontal"
        '
        'F2SFC
        '
        Me.F2SFC.BackColor = System.Drawing.Color.Silver
        Me.F2SFC.Cursor = System.Windows.Forms.Cursors.No
        Me.F2SFC.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.F2SFC.ForeColor = System.Drawing.Color.Blue
        Me.HelpProvider3.SetHelpString(Me.F2SFC, resources.GetString("F2SFC.HelpString"))
        Me.F2SFC.Location = New System.Drawing.Point(186, 247)
        Me.F2SFC.Name = "F2SFC"
        Me.F2SFC.ReadOnly = True
        Me.HelpProvider3.SetShowHelp(Me.F2SFC, True)
        Me.F2SFC.Size = New System.Drawing.Size(92, 21)
        Me.F2SFC.TabIndex = 45
        Me.F2SFC.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'EFSFc
        '
        Me.EFSFc.BackColor = System.Drawing.Color.Silver
        Me.EFSFc.Cursor = System.Windows.Forms.Cursors.No
        Me.EFSFc.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EFSFc.ForeColor = System.Drawing.Color.Blue
        Me.HelpProvider3.SetHelpString(Me.EFSFc, "Espessura do filete do Sem Fim no diâmetro primitivo.")
        Me.EFSFc.Location = New System.Drawing.Point(186, 201)
        Me.EFSFc.Name = "EFSFc"
        Me.EFSFc.ReadOnly = True
        Me.HelpProvider3.SetShowHelp(Me.EFSFc, True)
        Me.EFSFc.Size = New System.Drawing.Size(92, 21)
        Me.EFSFc.TabIndex = 59
        Me.EFSFc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'PASSOSFc
        '
        Me.PASSOSFc.BackColor = System.Drawing.Color.Silver
        Me.PASSOSFc.Cursor = System.Windows.Forms.Cursors.No
        Me.PASSOSFc.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PASSOSFc.ForeColor = System.Drawing.Color.Blue
        Me.HelpProvider3.SetHelpString(Me.PASSOSFc, "Passo Frontal da rosca do Sem Fim que é igual ao passo frontal da coroa.")
        Me.PASSOSFc.Location = New System.Drawing.Point(186, 178)
        Me.PASSOSFc.Name = "PASSOSFc"
        Me.PASSOSFc.ReadOnly = True
        Me.HelpProvider3.SetShowHelp(Me.PASSOSFc, True)
        Me.PASSOSFc.Size = New System.Drawing.Size(92, 21)
        Me.PASSOSFc.TabIndex = 57
        Me.PASSOSFc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label17.Location = New System.Drawing.Point(6, 180)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(91, 16)
        Me.Label17.TabIndex = 56
        Me.Label17.Text = "Passo Frontal"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label14.Location = New System.Drawing.Point(6, 49)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(129, 16)
        Me.Label14.TabIndex = 50
        Me.Label14.Text = "DI - Diâmetro interno"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label13.Location = New System.Drawing.Point(6, 26)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(139, 16)
        Me.Label13.TabIndex = 48
        Me.Label13.Text = "DE - Diâmetro externo"
        '
        'DISFc
        '
        Me.DISFc.BackColor = System.Drawing.Color.Silver
        Me.DISFc.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DISFc.ForeColor = System.Drawing.Color.Blue
        Me.HelpProvider3.SetHelpString(Me.DISFc, "Diâmetro interno do Sem Fim. O sistema calcula esse valor de acordo com os dados " & _
                "entrados.")
        Me.DISFc.Location = New System.Drawing.Point(186, 46)
        Me.DISFc.Name = "DISFc"
        Me.DISFc.ReadOnly = True
        Me.HelpProvider3.SetShowHelp(Me.DISFc, True)
        Me.DISFc.Size = New System.Drawing.Size(92, 21)
        Me.DISFc.TabIndex = 47
        Me.DISFc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'DESFc
        '
        Me.DESFc.BackColor = System.Drawing.Color.Silver
        Me.DESFc.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DESFc.ForeColor = System.Drawing.Color.Blue
        Me.HelpProvider3.SetHelpString(Me.DESFc, "Diâmetro externo do Sem Fim. O sistema calcula esse valor de acordo com os dados ent" & _
                "rados.")
        Me.DESFc.Location = New System.Drawing.Point(186, 23)
        Me.DESFc.Name = "DESFc"
        Me.DESFc.ReadOnly = True
        Me.HelpProvider3.SetShowHelp(Me.DESFc, True)
        Me.DESFc.Size = New System.Drawing.Size(92, 21)
        Me.DESFc.TabIndex = 45
        Me.DESFc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.BackColor = System.Drawing.Color.Gainsboro
        Me.Label35.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.ForeColor = System.Drawing.Color.Green
        Me.Label35.Location = New System.Drawing.Point(114, 31)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(61, 18)
        Me.Label35.TabIndex = 76
        Me.Label35.Text = "Frontal"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.BackColor = System.Drawing.Color.Gainsboro
        Me.Label34.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.ForeColor = System.Drawing.Color.Red
        Me.Label34.Location = New System.Drawing.Point(25, 31)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(63, 18)
        Me.Label34.TabIndex = 75
        Me.Label34.Text = "Normal"
        '
        'PictureBox3
        '
        Me.PictureBox3.Image = CType(resources.GetObject("PictureBox3.Image"), System.Drawing.Image)
        Me.PictureBox3.Location = New System.Drawing.Point(6, 21)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(195, 158)
        Me.PictureBox3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox3.TabIndex = 74
        Me.PictureBox3.TabStop = False
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.Color.White
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.Black
        Me.Label16.Location = New System.Drawing.Point(357, 35)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(49, 16)
        Me.Label16.TabIndex = 73
        Me.Label16.Text = "Frontal"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.Color.White
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.Black
        Me.Label15.Location = New System.Drawing.Point(215, 81)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(52, 16)
        Me.Label15.TabIndex = 72
        Me.Label15.Text = "Normal"
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.White
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(207, 20)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(199, 159)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabIndex = 71
        Me.PictureBox1.TabStop = False
        '
        'BETACOROAc
        '
        Me.BETACOROAc.BackColor = System.Drawing.Color.Silver
        Me.BETACOROAc.Cursor = System.Windows.Forms.Cursors.No
        Me.BETACOROAc.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BETACOROAc.ForeColor = System.Drawing.Color.Blue
        Me.HelpProvider3.SetHelpString(Me.BETACOROAc, "Ângulo de hélice da Coroa correspondente ao ângulo necessário dar engrenamento co" & _
                "m a hélice do Sem Fim.")
        Me.BETACOROAc.Location = New System.Drawing.Point(182, 137)
        Me.BETACOROAc.Name = "BETACOROAc"
        Me.BETACOROAc.ReadOnly = True
        Me.HelpProvider3.SetShowHelp(Me.BETACOROAc, True)
        Me.BETACOROAc.Size = New System.Drawing.Size(92, 21)
        Me.BETACOROAc.TabIndex = 53
        Me.BETACOROAc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'DPCOROAc
        '
        Me.DPCOROAc.BackColor = System.Drawing.Color.Silver
        Me.DPCOROAc.Cursor = System.Windows.Forms.Cursors.No
        Me.DPCOROAc.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DPCOROAc.ForeColor = System.Drawing.Color.Blue
        Me.HelpProvider3.SetHelpString(Me.DPCOROAc, "Diâmetro primitivo da Coroa. O sistema calcula esse valor de acordo com os dados e" & _
                "ntrados.")
        Me.DPCOROAc.Location = New System.Drawing.Point(182, 91)
        Me.DPCOROAc.Name = "DPCOROAc"
        Me.DPCOROAc.ReadOnly = True
        Me.HelpProvider3.SetShowHelp(Me.DPCOROAc, True)
        Me.DPCOROAc.Size = New System.Drawing.Size(92, 21)
        Me.DPCOROAc.TabIndex = 51
        Me.DPCOROAc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ZCOROAc
        '
        Me.ZCOROAc.BackColor = System.Drawing.Color.Silver
        Me.ZCOROAc.Cursor = System.Windows.Forms.Cursors.No
        Me.ZCOROAc.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ZCOROAc.ForeColor = System.Drawing.Color.Blue
        Me.HelpProvider3.SetHelpString(Me.ZCOROAc, "Número de dentes da Coroa. Esse valor é calculado para atender a relação de trans" & _
                "missão.")
        Me.ZCOROAc.Location = New System.Drawing.Point(182, 22)
        Me.ZCOROAc.Name = "ZCOROAc"
        Me.ZCOROAc.ReadOnly = True
        Me.HelpProvider3.SetShowHelp(Me.ZCOROAc, True)
        Me.ZCOROAc.Size = New System.Drawing.Size(92, 21)
        Me.ZCOROAc.TabIndex = 49
        Me.ZCOROAc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.Label37)
        Me.GroupBox4.Controls.Add(Me.DMCc)
        Me.GroupBox4.Controls.Add(Me.RCc)
        Me.GroupBox4.Controls.Add(Me.Label36)
        Me.GroupBox4.Controls.Add(Me.PictureBox4)
        Me.GroupBox4.Controls.Add(Me.LUSCc)
        Me.GroupBox4.Controls.Add(Me.Label33)
        Me.GroupBox4.Controls.Add(Me.LUCc)
        Me.GroupBox4.Controls.Add(Me.Label28)
        Me.GroupBox4.Controls.Add(Me.PassoCOFc)
        Me.GroupBox4.Controls.Add(Me.Label27)
        Me.GroupBox4.Controls.Add(Me.SSOCOROAc)
        Me.GroupBox4.Controls.Add(Me.Label26)
        Me.GroupBox4.Controls.Add(Me.PASSOCOc)
        Me.GroupBox4.Controls.Add(Me.Label8)
        Me.GroupBox4.Controls.Add(Me.BETACOROAc)
        Me.GroupBox4.Controls.Add(Me.Label19)
        Me.GroupBox4.Controls.Add(Me.DPCOROAc)
        Me.GroupBox4.Controls.Add(Me.Label20)
        Me.GroupBox4.Controls.Add(Me.ZCOROAc)
        Me.GroupBox4.Controls.Add(Me.Label21)
        Me.GroupBox4.Controls.Add(Me.DICOc)
        Me.GroupBox4.Controls.Add(Me.Label22)
        Me.GroupBox4.Controls.Add(Me.DECOc)
        Me.GroupBox4.Controls.Add(Me.Label23)
        Me.GroupBox4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.GroupBox4.Location = New System.Drawing.Point(300, 196)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(280, 530)
        Me.GroupBox4.TabIndex = 55
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Dados da Coroa"
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label37.Location = New System.Drawing.Point(5, 48)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(153, 16)
        Me.Label37.TabIndex = 70
        Me.Label37.Text = "DMC - Diâmetro máximo"
        '
        'DMCc
        '
        Me.DMCc.BackColor = System.Drawing.Color.Silver
        Me.DMCc.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DMCc.ForeColor = System.Drawing.Color.Blue
        Me.HelpProvider3.SetHelpString(Me.DMCc, "Diâmetro máximo da Coroa.  Esse valor é uma convençãoe pode ser ajustado pelo usuá" & _
                "rio.")
        Me.DMCc.Location = New System.Drawing.Point(182, 45)
        Me.DMCc.Name = "DMCc"
        Me.DMCc.ReadOnly = True
        Me.HelpProvider3.SetShowHelp(Me.DMCc, True)
        Me.DMCc.Size = New System.Drawing.Size(92, 21)
        Me.DMCc.TabIndex = 69
        Me.DMCc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'RCc
        '
        Me.RCc.BackColor = System.Drawing.Color.Silver
        Me.RCc.Cursor = System.Windows.Forms.Cursors.No
        Me.RCc.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RCc.ForeColor = System.Drawing.Color.Blue
        Me.HelpProvider3.SetHelpString(Me.RCc, "Raio de alívio no diâmetro máximo da coroa para a mesma não ter interferência com" & _
                " o Sem Fim.")
        Me.RCc.Location = New System.Drawing.Point(182, 275)
        Me.RCc.Name = "RCc"
        Me.RCc.ReadOnly = True
        Me.HelpProvider3.SetShowHelp(Me.RCc, True)
        Me.RCc.Size = New System.Drawing.Size(92, 21)
        Me.RCc.TabIndex = 68
        Me.RCc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label36.Location = New System.Drawing.Point(5, 278)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(120, 16)
        Me.Label36.TabIndex = 67
        Me.Label36.Text = "RC - Raio de alívio"
        '
        'PictureBox4
        '
        Me.PictureBox4.BackColor = System.Drawing.Color.White
        Me.PictureBox4.Image = CType(resources.GetObject("PictureBox4.Image"), System.Drawing.Image)
        Me.PictureBox4.Location = New System.Drawing.Point(8, 302)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(263, 220)
        Me.PictureBox4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox4.TabIndex = 66
        Me.PictureBox4.TabStop = False
        '
        'LUSCc
        '
        Me.LUSCc.BackColor = System.Drawing.Color.Silver
        Me.LUSCc.Cursor = System.Windows.Forms.Cursors.No
        Me.LUSCc.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LUSCc.ForeColor = System.Drawing.Color.Blue
        Me.HelpProvider3.SetHelpString(Me.LUSCc, "Largura sugerida para a Coroa.")
        Me.LUSCc.Location = New System.Drawing.Point(182, 252)
        Me.LUSCc.Name = "LUSCc"
        Me.LUSCc.ReadOnly = True
        Me.HelpProvider3.SetShowHelp(Me.LUSCc, True)
        Me.LUSCc.Size = New System.Drawing.Size(92, 21)
        Me.LUSCc.TabIndex = 65
        Me.LUSCc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label33.Location = New System.Drawing.Point(5, 255)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(146, 16)
        Me.Label33.TabIndex = 64
        Me.Label33.Text = "LUC - Largura sugerida"
        '
        'LUCc
        '
        Me.LUCc.BackColor = System.Drawing.Color.Silver
        Me.LUCc.Cursor = System.Windows.Forms.Cursors.No
        Me.LUCc.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LUCc.ForeColor = System.Drawing.Color.Blue
        Me.HelpProvider3.SetHelpString(Me.LUCc, "Largura útil calculada da Coroa.")
        Me.LUCc.Location = New System.Drawing.Point(182, 229)
        Me.LUCc.Name = "LUCc"
        Me.LUCc.ReadOnly = True
        Me.HelpProvider3.SetShowHelp(Me.LUCc, True)
        Me.LUCc.Size = New System.Drawing.Size(92, 21)
        Me.LUCc.TabIndex = 63
        Me.LUCc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label28.Location = New System.Drawing.Point(5, 232)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(130, 16)
        Me.Label28.TabIndex = 62
        Me.Label28.Text = "Largura útil da coroa"
        '
        'PassoCOFc
        '
        Me.PassoCOFc.BackColor = System.Drawing.Color.Silver
        Me.PassoCOFc.Cursor = System.Windows.Forms.Cursors.No
        Me.PassoCOFc.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PassoCOFc.ForeColor = System.Drawing.Color.Blue
        Me.HelpProvider3.SetHelpString(Me.PassoCOFc, "Passo frontal da Coroa que é igual ao passo frontal do Sem Fim.")
        Me.PassoCOFc.Location = New System.Drawing.Point(182, 183)
        Me.PassoCOFc.Name = "PassoCOFc"
        Me.PassoCOFc.ReadOnly = True
        Me.HelpProvider3.SetShowHelp(Me.PassoCOFc, True)
        Me.PassoCOFc.Size = New System.Drawing.Size(92, 21)
        Me.PassoCOFc.TabIndex = 61
        Me.PassoCOFc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label27.Location = New System.Drawing.Point(5, 186)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(91, 16)
        Me.Label27.TabIndex = 60
        Me.Label27.Text = "Passo Frontal"
        '
        'SSOCOROAc
        '
        Me.SSOCOROAc.BackColor = System.Drawing.Color.Silver
        Me.SSOCOROAc.Cursor = System.Windows.Forms.Cursors.No
        Me.SSOCOROAc.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSOCOROAc.ForeColor = System.Drawing.Color.Blue
        Me.HelpProvider3.SetHelpString(Me.SSOCOROAc, "Espessura circular normal da CForoa no diâmetro primitivo.")
        Me.SSOCOROAc.Location = New System.Drawing.Point(182, 206)
        Me.SSOCOROAc.Name = "SSOCOROAc"
        Me.SSOCOROAc.ReadOnly = True
        Me.HelpProvider3.SetShowHelp(Me.SSOCOROAc, True)
        Me.SSOCOROAc.Size = New System.Drawing.Size(92, 21)
        Me.SSOCOROAc.TabIndex = 59
        Me.SSOCOROAc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label26.Location = New System.Drawing.Point(5, 209)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(166, 16)
        Me.Label26.TabIndex = 58
        Me.Label26.Text = "Espessura circular Normal"
        '
        'PASSOCOc
        '
        Me.PASSOCOc.BackColor = System.Drawing.Color.Silver
        Me.PASSOCOc.Cursor = System.Windows.Forms.Cursors.No
        Me.PASSOCOc.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PASSOCOc.ForeColor = System.Drawing.Color.Blue
        Me.HelpProvider3.SetHelpString(Me.PASSOCOc, "Passo normal da Coroa que é igual ao passo normal do Sem Fim.")
        Me.PASSOCOc.Location = New System.Drawing.Point(182, 160)
        Me.PASSOCOc.Name = "PASSOCOc"
        Me.PASSOCOc.ReadOnly = True
        Me.HelpProvider3.SetShowHelp(Me.PASSOCOc, True)
        Me.PASSOCOc.Size = New System.Drawing.Size(92, 21)
        Me.PASSOCOc.TabIndex = 57
        Me.PASSOCOc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label8.Location = New System.Drawing.Point(5, 163)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(94, 16)
        Me.Label8.TabIndex = 56
        Me.Label8.Text = "Passo Normal"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label19.Location = New System.Drawing.Point(5, 140)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(108, 16)
        Me.Label19.TabIndex = 52
        Me.Label19.Text = "Ângulo de hélice"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label20.Location = New System.Drawing.Point(4, 117)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(138, 16)
        Me.Label20.TabIndex = 50
        Me.Label20.Text = "DIC - Diâmetro interno"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label21.Location = New System.Drawing.Point(5, 71)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(148, 16)
        Me.Label21.TabIndex = 48
        Me.Label21.Text = "DEC - Diâmetro externo"
        '
        'DICOc
        '
        Me.DICOc.BackColor = System.Drawing.Color.Silver
        Me.DICOc.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DICOc.ForeColor = System.Drawing.Color.Blue
        Me.HelpProvider3.SetHelpString(Me.DICOc, "Diâmetro interno da Coroa. O sistema calcula esse valor de acordo com os dados ent" & _
                "rados.")
        Me.DICOc.Location = New System.Drawing.Point(182, 114)
        Me.DICOc.Name = "DICOc"
        Me.DICOc.ReadOnly = True
        Me.HelpProvider3.SetShowHelp(Me.DICOc, True)
        Me.DICOc.Size = New System.Drawing.Size(92, 21)
        Me.DICOc.TabIndex = 47
        Me.DICOc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label22.Location = New System.Drawing.Point(5, 94)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(154, 16)
        Me.Label22.TabIndex = 46
        Me.Label22.Text = "DPC - Diâmetro primitivo"
        '
        'DECOc
        '
        Me.DECOc.BackColor = System.Drawing.Color.Silver
        Me.DECOc.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DECOc.ForeColor = System.Drawing.Color.Blue
        Me.HelpProvider3.SetHelpString(Me.DECOc, "Diâmetro externo da Coroa. O sistema calcula esse valor de acordo com os dados ent" & _
                "rados.")
        Me.DECOc.Location = New System.Drawing.Point(182, 68)
        Me.DECOc.Name = "DECOc"
        Me.DECOc.ReadOnly = True
        Me.HelpProvider3.SetShowHelp(Me.DECOc, True)
        Me.DECOc.Size = New System.Drawing.Size(92, 21)
        Me.DECOc.TabIndex = 45
        Me.DECOc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label23.Location = New System.Drawing.Point(5, 25)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(119, 16)
        Me.Label23.TabIndex = 44
        Me.Label23.Text = "Número de dentes"
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.Label10)
        Me.GroupBox5.Controls.Add(Me.RadioButton2)
        Me.GroupBox5.Controls.Add(Me.RadioButton1)
        Me.GroupBox5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.GroupBox5.Location = New System.Drawing.Point(363, 68)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(276, 64)
        Me.GroupBox5.TabIndex = 56
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Diâm. externo coroa"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label10.Location = New System.Drawing.Point(22, 27)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(139, 16)
        Me.Label10.TabIndex = 49
        Me.Label10.Text = "Definido pelo módulo:"
        '
        'RadioButton2
        '
        Me.RadioButton2.AutoSize = True
        Me.RadioButton2.Checked = True
        Me.RadioButton2.Location = New System.Drawing.Point(187, 15)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(67, 20)
        Me.RadioButton2.TabIndex = 1
        Me.RadioButton2.TabStop = True
        Me.RadioButton2.Text = "Frontal"
        Me.RadioButton2.UseVisualStyleBackColor = True
        '
        'RadioButton1
        '
        Me.RadioButton1.AutoSize = True
        Me.RadioButton1.Location = New System.Drawing.Point(187, 37)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(70, 20)
        Me.RadioButton1.TabIndex = 0
        Me.RadioButton1.Text = "Normal"
        Me.RadioButton1.UseVisualStyleBackColor = True
        '
        'MenuStrip1
        '
        Me.MenuStrip1.BackColor = System.Drawing.Color.LightGray
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ArquivoToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(1008, 24)
        Me.MenuStrip1.TabIndex = 57
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'ArquivoToolStripMenuItem
        '
        Me.ArquivoToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AbrirToolStripMenuItem, Me.SalvarToolStripMenuItem, Me.SalvarComoToolStripMenuItem, Me.SalvarResultadosToolStripMenuItem, Me.SalvarResultadosComoToolStripMenuItem, Me.ToolStripSeparator1, Me.CondigurarImpressãoToolStripMenuItem, Me.VisualizarImpressãoToolStripMenuItem, Me.ImprimirToolStripMenuItem, Me.ToolStripSeparator2, Me.SairToolStripMenuItem})
        Me.ArquivoToolStripMenuItem.Name = "ArquivoToolStripMenuItem"
        Me.ArquivoToolStripMenuItem.Size = New System.Drawing.Size(61, 20)
        Me.ArquivoToolStripMenuItem.Text = "Arquivo"
        '
        'AbrirToolStripMenuItem
        '
        Me.AbrirToolStripMenuItem.Name = "AbrirToolStripMenuItem"
        Me.AbrirToolStripMenuItem.Size = New System.Drawing.Size(201, 22)
        Me.AbrirToolStripMenuItem.Text = "Abrir"
        '
        'SalvarToolStripMenuItem
        '
        Me.SalvarToolStripMenuItem.Name = "SalvarToolStripMenuItem"
        Me.SalvarToolStripMenuItem.Size = New System.Drawing.Size(201, 22)
        Me.SalvarToolStripMenuItem.Text = "Salvar"
        '
        'SalvarComoToolStripMenuItem
        '
        Me.SalvarComoToolStripMenuItem.Name = "SalvarComoToolStripMenuItem"
        Me.SalvarComoToolStripMenuItem.Size = New System.Drawing.Size(201, 22)
        Me.SalvarComoToolStripMenuItem.Text = "Salvar como"
        '
        'SalvarResultadosToolStripMenuItem
        '
        Me.SalvarResultadosToolStripMenuItem.Name = "SalvarResultadosToolStripMenuItem"
        Me.SalvarResultadosToolStripMenuItem.Size = New System.Drawing.Size(201, 22)
        Me.SalvarResultadosToolStripMenuItem.Text = "Salvar Resultados"
        '
        'SalvarResultadosComoToolStripMenuItem
        '
        Me.SalvarResultadosComoToolStripMenuItem.Name = "SalvarResultadosComoToolStripMenuItem"
        Me.SalvarResultadosComoToolStripMenuItem.Size = New System.Drawing.Size(201, 22)
        Me.SalvarResultadosComoToolStripMenuItem.Text = "Salvar Resultados Como"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(198, 6)
        '
        'CondigurarImpressãoToolStripMenuItem
        '
        Me.CondigurarImpressãoToolStripMenuItem.Name = "CondigurarImpressãoToolStripMenuItem"
        Me.CondigurarImpressãoToolStripMenuItem.Size = New System.Drawing.Size(201, 22)
        Me.CondigurarImpressãoToolStripMenuItem.Text = "Configurar impressão"
        '
        'VisualizarImpressãoToolStripMenuItem
        '
        Me.VisualizarImpressãoToolStripMenuItem.Name = "VisualizarImpressãoToolStripMenuItem"
        Me.VisualizarImpressãoToolStripMenuItem.Size = New System.Drawing.Size(201, 22)
        Me.VisualizarImpressãoToolStripMenuItem.Text = "Visualizar Impressão"
        '
        'ImprimirToolStripMenuItem
        '
        Me.ImprimirToolStripMenuItem.Name = "ImprimirToolStripMenuItem"
        Me.ImprimirToolStripMenuItem.Size = New System.Drawing.Size(201, 22)
        Me.ImprimirToolStripMenuItem.Text = "Imprimir"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(198, 6)
        '
        'SairToolStripMenuItem
        '
        Me.SairToolStripMenuItem.Name = "SairToolStripMenuItem"
        Me.SairToolStripMenuItem.Size = New System.Drawing.Size(201, 22)
        Me.SairToolStripMenuItem.Text = "Sair"
        '
        'Button5
        '
        Me.Button5.BackColor = System.Drawing.Color.Transparent
        Me.Button5.Enabled = False
        Me.Button5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button5.ForeColor = System.Drawing.Color.Gray
        Me.HelpProvider3.SetHelpString(Me.Button5, "Este botão permite que o usuário altere os valores dos diâmetros externos e inter" & _
                "nos do semfim e da coroa. Após os ajustes o botão ""Calcular"" pode ser usado para " & _
                "atualizar os valores das folgas.")
        Me.Button5.Location = New System.Drawing.Point(600, 439)
        Me.Button5.Name = "Button5"
        Me.HelpProvider3.SetShowHelp(Me.Button5, True)
        Me.Button5.Size = New System.Drawing.Size(139, 41)
        Me.Button5.TabIndex = 58
        Me.Button5.Text = "Ajustar diâmetros"
        Me.Button5.UseVisualStyleBackColor = False
        '
        'Button6
        '
        Me.Button6.BackColor = System.Drawing.Color.Transparent
        Me.Button6.Enabled = False
        Me.Button6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button6.ForeColor = System.Drawing.Color.Gray
        Me.HelpProvider3.SetHelpString(Me.Button6, "Este botão desfaz todos os ajustes feitos pelo usuário, voltando os valores ao pa" & _
                "drão de cálculo.")
        Me.Button6.Location = New System.Drawing.Point(600, 487)
        Me.Button6.Name = "Button6"
        Me.HelpProvider3.SetShowHelp(Me.Button6, True)
        Me.Button6.Size = New System.Drawing.Size(139, 41)
        Me.Button6.TabIndex = 59
        Me.Button6.Text = "Zerar ajustes"
        Me.Button6.UseVisualStyleBackColor = False
        '
        'PrintDialog2
        '
        Me.PrintDialog2.UseEXDialog = True
        '
        'OpenFileDialog3
        '
        Me.OpenFileDialog3.FileName = "OpenFileDialog3"
        Me.OpenFileDialog3.Filter = "semfim|*.sfcrdt|Todos os arquivos|*.*"
        '
        'SaveFileDialog3
        '
        Me.SaveFileDialog3.Filter = "Arquivos Semfim|*.sfcrdt"
        '
        'XCOROAC
        '
        Me.XCOROAC.BackColor = System.Drawing.Color.Silver
        Me.XCOROAC.Enabled = False
        Me.XCOROAC.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.XCOROAC.ForeColor = System.Drawing.Color.Black
        Me.HelpProvider3.SetHelpString(Me.XCOROAC, "Fator de correção da coroa. Usado para ajustar o engrenamento ou a distância entr" & _
                "e centros real.")
        Me.XCOROAC.Location = New System.Drawing.Point(554, 17)
        Me.XCOROAC.Name = "XCOROAC"
        Me.HelpProvider3.SetShowHelp(Me.XCOROAC, True)
        Me.XCOROAC.Size = New System.Drawing.Size(85, 21)
        Me.XCOROAC.TabIndex = 61
        Me.XCOROAC.Text = "0"
        Me.XCOROAC.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ECCc
        '
        Me.ECCc.BackColor = System.Drawing.Color.Silver
        Me.ECCc.Cursor = System.Windows.Forms.Cursors.No
        Me.ECCc.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HelpProvider3.SetHelpString(Me.ECCc, "Distância entre centros real entre a coroa e o sem fim, após a coroa ser corrigida" & _
                " pelo Fator X de correção.")
        Me.ECCc.Location = New System.Drawing.Point(554, 41)
        Me.ECCc.Name = "ECCc"
        Me.ECCc.ReadOnly = True
        Me.HelpProvider3.SetShowHelp(Me.ECCc, True)
        Me.ECCc.Size = New System.Drawing.Size(85, 21)
        Me.ECCc.TabIndex = 64
        Me.ECCc.Text = "100"
        Me.ECCc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox1
        '
        Me.TextBox1.BackColor = System.Drawing.Color.Silver
        Me.TextBox1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TextBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HelpProvider3.SetHelpString(Me.TextBox1, "Distância entre centros real entre a coroa e o sem fim, após a coroa ser corrigida" & _
                " pelo Fator X de correção.")
        Me.TextBox1.Location = New System.Drawing.Point(882, 41)
        Me.TextBox1.Name = "TextBox1"
        Me.HelpProvider3.SetShowHelp(Me.TextBox1, True)
        Me.TextBox1.Size = New System.Drawing.Size(85, 21)
        Me.TextBox1.TabIndex = 68
        Me.TextBox1.Text = "0"
        Me.TextBox1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox2
        '
        Me.TextBox2.BackColor = System.Drawing.Color.Silver
        Me.TextBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox2.ForeColor = System.Drawing.Color.Black
        Me.HelpProvider3.SetHelpString(Me.TextBox2, "Fator de correção da coroa. Usado para ajustar o engrenamento ou a distância entr" & _
                "e centros real.")
        Me.TextBox2.Location = New System.Drawing.Point(882, 17)
        Me.TextBox2.Name = "TextBox2"
        Me.HelpProvider3.SetShowHelp(Me.TextBox2, True)
        Me.TextBox2.Size = New System.Drawing.Size(85, 21)
        Me.TextBox2.TabIndex = 67
        Me.TextBox2.Text = "0"
        Me.TextBox2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.Label35)
        Me.GroupBox6.Controls.Add(Me.Label34)
        Me.GroupBox6.Controls.Add(Me.Label16)
        Me.GroupBox6.Controls.Add(Me.PictureBox3)
        Me.GroupBox6.Controls.Add(Me.Label15)
        Me.GroupBox6.Controls.Add(Me.PictureBox1)
        Me.GroupBox6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.GroupBox6.Location = New System.Drawing.Point(586, 539)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(412, 187)
        Me.GroupBox6.TabIndex = 60
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Definição das medidas normais e frontais"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label18.Location = New System.Drawing.Point(360, 20)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(185, 16)
        Me.Label18.TabIndex = 62
        Me.Label18.Text = "Fator X de correção da Coroa"
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.TextBox1)
        Me.GroupBox7.Controls.Add(Me.TextBox2)
        Me.GroupBox7.Controls.Add(Me.Label40)
        Me.GroupBox7.Controls.Add(Me.Label39)
        Me.GroupBox7.Controls.Add(Me.ECCc)
        Me.GroupBox7.Controls.Add(Me.Label29)
        Me.GroupBox7.Controls.Add(Me.Label18)
        Me.GroupBox7.Controls.Add(Me.XCOROAC)
        Me.GroupBox7.Controls.Add(Me.GroupBox5)
        Me.GroupBox7.Controls.Add(Me.Button4)
        Me.GroupBox7.Controls.Add(Me.Alfac)
        Me.GroupBox7.Controls.Add(Me.Button2)
        Me.GroupBox7.Controls.Add(Me.DPSFc)
        Me.GroupBox7.Controls.Add(Me.Label5)
        Me.GroupBox7.Controls.Add(Me.Label4)
        Me.GroupBox7.Controls.Add(Me.log)
        Me.GroupBox7.Controls.Add(Me.Button1)
        Me.GroupBox7.Controls.Add(Me.Nentradasc)
        Me.GroupBox7.Controls.Add(Me.ECc)
        Me.GroupBox7.Controls.Add(Me.Relacaoc)
        Me.GroupBox7.Controls.Add(Me.Label3)
        Me.GroupBox7.Controls.Add(Me.Label2)
        Me.GroupBox7.Controls.Add(Me.Label1)
        Me.GroupBox7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.GroupBox7.Location = New System.Drawing.Point(8, 54)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(988, 140)
        Me.GroupBox7.TabIndex = 63
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "Dados de Entrada"
        '
        'Label40
        '
        Me.Label40.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label40.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.Location = New System.Drawing.Point(654, 42)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(205, 25)
        Me.Label40.TabIndex = 66
        Me.Label40.Text = "Folga de engrenamento Coroa"
        '
        'Label39
        '
        Me.Label39.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label39.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.Location = New System.Drawing.Point(654, 19)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(219, 25)
        Me.Label39.TabIndex = 65
        Me.Label39.Text = "Folga de engrenamento Sem fim"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label29.Location = New System.Drawing.Point(360, 44)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(118, 16)
        Me.Label29.TabIndex = 63
        Me.Label29.Text = "Entre centros Real"
        '
        'GroupBox8
        '
        Me.GroupBox8.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox8.Controls.Add(Me.CheckBox2)
        Me.GroupBox8.Controls.Add(Me.LOGinicioSF)
        Me.GroupBox8.Controls.Add(Me.analisegeoSF)
        Me.GroupBox8.Controls.Add(Me.Label38)
        Me.GroupBox8.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.GroupBox8.Location = New System.Drawing.Point(816, 196)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(180, 69)
        Me.GroupBox8.TabIndex = 64
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "Auxiliar"
        '
        'CheckBox2
        '
        Me.CheckBox2.AutoSize = True
        Me.CheckBox2.Location = New System.Drawing.Point(364, 196)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(119, 21)
        Me.CheckBox2.TabIndex = 20
        Me.CheckBox2.Text = "Log de cálculo"
        Me.CheckBox2.UseVisualStyleBackColor = True
        '
        'LOGinicioSF
        '
        Me.LOGinicioSF.AutoSize = True
        Me.LOGinicioSF.Location = New System.Drawing.Point(6, 43)
        Me.LOGinicioSF.Name = "LOGinicioSF"
        Me.LOGinicioSF.Size = New System.Drawing.Size(132, 21)
        Me.LOGinicioSF.TabIndex = 19
        Me.LOGinicioSF.Text = "Notas do cálculo"
        Me.LOGinicioSF.UseVisualStyleBackColor = True
        '
        'analisegeoSF
        '
        Me.analisegeoSF.AutoSize = True
        Me.analisegeoSF.Location = New System.Drawing.Point(6, 22)
        Me.analisegeoSF.Name = "analisegeoSF"
        Me.analisegeoSF.Size = New System.Drawing.Size(122, 21)
        Me.analisegeoSF.TabIndex = 18
        Me.analisegeoSF.Text = "Janela Preview"
        Me.analisegeoSF.UseVisualStyleBackColor = True
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Location = New System.Drawing.Point(23, 96)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(0, 17)
        Me.Label38.TabIndex = 2
        '
        'PrintPreviewDialog2
        '
        Me.PrintPreviewDialog2.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialog2.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialog2.ClientSize = New System.Drawing.Size(400, 300)
        Me.PrintPreviewDialog2.Enabled = True
        Me.PrintPreviewDialog2.Icon = CType(resources.GetObject("PrintPreviewDialog2.Icon"), System.Drawing.Icon)
        Me.PrintPreviewDialog2.Name = "PrintPreviewDialog2"
        Me.PrintPreviewDialog2.Visible = False
        '
        'SaveFileDialog4
        '
        Me.SaveFileDialog4.Filter = """Arquivos Semfim|*.txt|Todos os arquivos|*.*"""
        '
        'Sem_fim_e_Coroa
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.Black
        Me.ClientSize = New System.Drawing.Size(1008, 729)
        Me.Controls.Add(Me.GroupBox8)
        Me.Controls.Add(Me.GroupBox7)
        Me.Controls.Add(Me.GroupBox6)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.Button6)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Button5)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.HelpButton = True
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Sem_fim_e_Coroa"
        Me.Text = "Sem fim e Coroa"
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
