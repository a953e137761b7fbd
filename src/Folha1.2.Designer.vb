Partial Class Folha1
    Inherits System.Windows.Forms.Form

    'OBSERVAÇÃO: o procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Folha1))
        Me.MNtxt = New System.Windows.Forms.Label()
        Me.Z = New System.Windows.Forms.Label()
        Me.Alfatxt = New System.Windows.Forms.Label()
        Me.Betatxt = New System.Windows.Forms.Label()
        Me.Entrada = New System.Windows.Forms.GroupBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.ButtonR1EI = New System.Windows.Forms.Button()
        Me.chang2c = New System.Windows.Forms.TextBox()
        Me.chang1c = New System.Windows.Forms.TextBox()
        Me.Diainich2c = New System.Windows.Forms.TextBox()
        Me.Diainich1c = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Roda2sim = New System.Windows.Forms.CheckBox()
        Me.DPdeslo2c = New System.Windows.Forms.TextBox()
        Me.DPdeslo1c = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.W2c = New System.Windows.Forms.TextBox()
        Me.W1c = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.NZ2c = New System.Windows.Forms.TextBox()
        Me.NZ1c = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.MM2c = New System.Windows.Forms.TextBox()
        Me.MM1c = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Recalcular = New System.Windows.Forms.Button()
        Me.Dpino2c = New System.Windows.Forms.TextBox()
        Me.Dpino1c = New System.Windows.Forms.TextBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.CheckBox3 = New System.Windows.Forms.CheckBox()
        Me.SSe2c = New System.Windows.Forms.TextBox()
        Me.SSe1c = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.SSo2c = New System.Windows.Forms.TextBox()
        Me.SSo1c = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Calcular = New System.Windows.Forms.Button()
        Me.RP2c = New System.Windows.Forms.TextBox()
        Me.RP1c = New System.Windows.Forms.TextBox()
        Me.DB2c = New System.Windows.Forms.TextBox()
        Me.DB1c = New System.Windows.Forms.TextBox()
        Me.DI2c = New System.Windows.Forms.TextBox()
        Me.DI1c = New System.Windows.Forms.TextBox()
        Me.DP2c = New System.Windows.Forms.TextBox()
        Me.DP1c = New System.Windows.Forms.TextBox()
        Me.DE2c = New System.Windows.Forms.TextBox()
        Me.DE1c = New System.Windows.Forms.TextBox()
        Me.X2c = New System.Windows.Forms.TextBox()
        Me.X1c = New System.Windows.Forms.TextBox()
        Me.ECc = New System.Windows.Forms.TextBox()
        Me.Betac = New System.Windows.Forms.TextBox()
        Me.Alfac = New System.Windows.Forms.TextBox()
        Me.Z2c = New System.Windows.Forms.TextBox()
        Me.Z1c = New System.Windows.Forms.TextBox()
        Me.MNc = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.RP = New System.Windows.Forms.Label()
        Me.X = New System.Windows.Forms.Label()
        Me.DBtxt = New System.Windows.Forms.Label()
        Me.DItxt = New System.Windows.Forms.Label()
        Me.DPtxt = New System.Windows.Forms.Label()
        Me.ECtxt = New System.Windows.Forms.Label()
        Me.DEtxt = New System.Windows.Forms.Label()
        Me.Ajustar = New System.Windows.Forms.Button()
        Me.Usinagem = New System.Windows.Forms.GroupBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.PerfGer2 = New System.Windows.Forms.CheckBox()
        Me.PerfGer = New System.Windows.Forms.CheckBox()
        Me.TransNormc = New System.Windows.Forms.CheckBox()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.DivFc = New System.Windows.Forms.TextBox()
        Me.ptos_evo_CkBox1 = New System.Windows.Forms.CheckBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.CompEngc = New System.Windows.Forms.TextBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.FPD2c = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.casac = New System.Windows.Forms.TextBox()
        Me.FRPc = New System.Windows.Forms.TextBox()
        Me.AD2c = New System.Windows.Forms.TextBox()
        Me.AD1c = New System.Windows.Forms.TextBox()
        Me.FE2c = New System.Windows.Forms.TextBox()
        Me.FE1c = New System.Windows.Forms.TextBox()
        Me.FPDc = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.RecobrSch = New System.Windows.Forms.CheckBox()
        Me.Grecobrc = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.passofc = New System.Windows.Forms.TextBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.MFc = New System.Windows.Forms.TextBox()
        Me.tex = New System.Windows.Forms.Label()
        Me.passoc = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.apfc = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.ArquivoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NovoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AbrirToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AbrirModeloToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SalvarToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SalvarResultadosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SalvarResultadosComoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ConfigurarImpressãoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ImprimirToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ImprimirToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.SairToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EditarToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LinguagemToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PortuguêsDoBrasilToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator12 = New System.Windows.Forms.ToolStripSeparator()
        Me.PreferênciasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FerramentasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FatorXDistânciaWToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FatorXEspessraCircularToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FatorXAtravésDaMedidaEntreCentrosRealToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.ÂnguloPelaEvolventeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EvolventeDeUmÂnguloToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.NúmeroMínimoDeDentesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem5 = New System.Windows.Forms.ToolStripMenuItem()
        Me.NúmeroDeDentesPelaRelaçãoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FolgaDeEngrenamentoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.DiâmetroDoPinoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MedidaSobrePinosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.NúmeroDeDentesAMedirToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MedidaSobreDentesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        Me.PassoDaHéliceToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ÂnguloDeHéliceEmUmDiâmetroQualquerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator()
        Me.EngrenagensDeRecâmbioToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator11 = New System.Windows.Forms.ToolStripSeparator()
        Me.CriarProgramaCNCFresamentoPorInvoMillingToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SemFimECoroaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CálculoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CálculoTempoDeCorteComCaracolToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RedutorEpicicloidalTEPSimplesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CônicasDeDentesRetosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EngenhariaReversaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CálculoDoMóduloPelaMedidaSobreDentesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CálculoDoMóduloPelosDiâmetrosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AjudaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AjudaToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SobreORodaDentadaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.PrintPreviewDialog1 = New System.Windows.Forms.PrintPreviewDialog()
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument()
        Me.demotxt = New System.Windows.Forms.Label()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.CheckBox2 = New System.Windows.Forms.CheckBox()
        Me.LOGinicio = New System.Windows.Forms.CheckBox()
        Me.analisegeo = New System.Windows.Forms.CheckBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.virg = New System.Windows.Forms.TextBox()
        Me.PageSetupDialog1 = New System.Windows.Forms.PageSetupDialog()
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.Sair = New System.Windows.Forms.Button()
        Me.titulo = New System.Windows.Forms.Label()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.PictureBox9 = New System.Windows.Forms.PictureBox()
        Me.PictureBox8 = New System.Windows.Forms.PictureBox()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.PictureBox5 = New System.Windows.Forms.PictureBox()
        Me.PictureBox6 = New System.Windows.Forms.PictureBox()
        Me.PictureBox7 = New System.Windows.Forms.PictureBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.SaveFileDialog2 = New System.Windows.Forms.SaveFileDialog()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Entrada.SuspendLayout()
        Me.Usinagem.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        CType(Me.PictureBox9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MNtxt
        '
        Me.MNtxt.Cursor = System.Windows.Forms.Cursors.Default
        Me.MNtxt.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MNtxt.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.MNtxt.Location = New System.Drawing.Point(14, 65)
        Me.MNtxt.Name = "MNtxt"
        Me.MNtxt.Size = New System.Drawing.Size(202, 25)
        Me.MNtxt.TabIndex = 3
        Me.MNtxt.Text = "Módulo"
        '
        'Z
        '
        Me.Z.Cursor = System.Windows.Forms.Cursors.Default
        Me.Z.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Z.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Z.Location = New System.Drawing.Point(14, 87)
        Me.Z.Name = "Z"
        Me.Z.Size = New System.Drawing.Size(202, 25)
        Me.Z.TabIndex = 4
        Me.Z.Text = "Número de dentes"
        '
        'Alfatxt
        '
        Me.Alfatxt.Cursor = System.Windows.Forms.Cursors.Default
        Me.Alfatxt.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Alfatxt.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Alfatxt.Location = New System.Drawing.Point(14, 109)
        Me.Alfatxt.Name = "Alfatxt"
        Me.Alfatxt.Size = New System.Drawing.Size(202, 25)
        Me.Alfatxt.TabIndex = 5
        Me.Alfatxt.Text = "Ângulo de pressão"
        '
        'Betatxt
        '
        Me.Betatxt.Cursor = System.Windows.Forms.Cursors.Default
        Me.Betatxt.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Betatxt.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Betatxt.Location = New System.Drawing.Point(14, 132)
        Me.Betatxt.Name = "Betatxt"
        Me.Betatxt.Size = New System.Drawing.Size(202, 25)
        Me.Betatxt.TabIndex = 6
        Me.Betatxt.Text = "Ângulo de hélice"
        '
        'Entrada
        '
        Me.Entrada.BackColor = System.Drawing.Color.Transparent
        Me.Entrada.Controls.Add(Me.Label26)
        Me.Entrada.Controls.Add(Me.Label23)
        Me.Entrada.Controls.Add(Me.ButtonR1EI)
        Me.Entrada.Controls.Add(Me.chang2c)
        Me.Entrada.Controls.Add(Me.chang1c)
        Me.Entrada.Controls.Add(Me.Diainich2c)
        Me.Entrada.Controls.Add(Me.Diainich1c)
        Me.Entrada.Controls.Add(Me.Label2)
        Me.Entrada.Controls.Add(Me.Label17)
        Me.Entrada.Controls.Add(Me.Roda2sim)
        Me.Entrada.Controls.Add(Me.DPdeslo2c)
        Me.Entrada.Controls.Add(Me.DPdeslo1c)
        Me.Entrada.Controls.Add(Me.Label15)
        Me.Entrada.Controls.Add(Me.W2c)
        Me.Entrada.Controls.Add(Me.W1c)
        Me.Entrada.Controls.Add(Me.Label14)
        Me.Entrada.Controls.Add(Me.NZ2c)
        Me.Entrada.Controls.Add(Me.NZ1c)
        Me.Entrada.Controls.Add(Me.Label12)
        Me.Entrada.Controls.Add(Me.MM2c)
        Me.Entrada.Controls.Add(Me.MM1c)
        Me.Entrada.Controls.Add(Me.Label10)
        Me.Entrada.Controls.Add(Me.Recalcular)
        Me.Entrada.Controls.Add(Me.Dpino2c)
        Me.Entrada.Controls.Add(Me.Dpino1c)
        Me.Entrada.Controls.Add(Me.Label25)
        Me.Entrada.Controls.Add(Me.CheckBox3)
        Me.Entrada.Controls.Add(Me.SSe2c)
        Me.Entrada.Controls.Add(Me.SSe1c)
        Me.Entrada.Controls.Add(Me.Label7)
        Me.Entrada.Controls.Add(Me.SSo2c)
        Me.Entrada.Controls.Add(Me.SSo1c)
        Me.Entrada.Controls.Add(Me.Label6)
        Me.Entrada.Controls.Add(Me.Calcular)
        Me.Entrada.Controls.Add(Me.RP2c)
        Me.Entrada.Controls.Add(Me.RP1c)
        Me.Entrada.Controls.Add(Me.DB2c)
        Me.Entrada.Controls.Add(Me.DB1c)
        Me.Entrada.Controls.Add(Me.DI2c)
        Me.Entrada.Controls.Add(Me.DI1c)
        Me.Entrada.Controls.Add(Me.DP2c)
        Me.Entrada.Controls.Add(Me.DP1c)
        Me.Entrada.Controls.Add(Me.DE2c)
        Me.Entrada.Controls.Add(Me.DE1c)
        Me.Entrada.Controls.Add(Me.X2c)
        Me.Entrada.Controls.Add(Me.X1c)
        Me.Entrada.Controls.Add(Me.ECc)
        Me.Entrada.Controls.Add(Me.Betac)
        Me.Entrada.Controls.Add(Me.Alfac)
        Me.Entrada.Controls.Add(Me.Z2c)
        Me.Entrada.Controls.Add(Me.Z1c)
        Me.Entrada.Controls.Add(Me.MNc)
        Me.Entrada.Controls.Add(Me.Label1)
        Me.Entrada.Controls.Add(Me.RP)
        Me.Entrada.Controls.Add(Me.X)
        Me.Entrada.Controls.Add(Me.DBtxt)
        Me.Entrada.Controls.Add(Me.DItxt)
        Me.Entrada.Controls.Add(Me.DPtxt)
        Me.Entrada.Controls.Add(Me.ECtxt)
        Me.Entrada.Controls.Add(Me.DEtxt)
        Me.Entrada.Controls.Add(Me.Betatxt)
        Me.Entrada.Controls.Add(Me.Alfatxt)
        Me.Entrada.Controls.Add(Me.Z)
        Me.Entrada.Controls.Add(Me.MNtxt)
        Me.Entrada.Controls.Add(Me.Ajustar)
        Me.Entrada.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Entrada.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Entrada.Location = New System.Drawing.Point(7, 55)
        Me.Entrada.Name = "Entrada"
        Me.Entrada.Size = New System.Drawing.Size(467, 564)
        Me.Entrada.TabIndex = 9
        Me.Entrada.TabStop = False
        Me.Entrada.Text = "Dados de entrada"
        '
        'Label26
        '
        Me.Label26.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.ForeColor = System.Drawing.Color.White
        Me.Label26.Location = New System.Drawing.Point(364, 36)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(65, 22)
        Me.Label26.TabIndex = 66
        Me.Label26.Text = "Externa"
        '
        'Label23
        '
        Me.Label23.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label23.Location = New System.Drawing.Point(14, 35)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(202, 25)
        Me.Label23.TabIndex = 65
        Me.Label23.Text = "Tipo de engrenagem"
        '
        'ButtonR1EI
        '
        Me.ButtonR1EI.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonR1EI.ForeColor = System.Drawing.Color.Black
        Me.ButtonR1EI.Location = New System.Drawing.Point(222, 35)
        Me.ButtonR1EI.Name = "ButtonR1EI"
        Me.ButtonR1EI.Size = New System.Drawing.Size(109, 23)
        Me.ButtonR1EI.TabIndex = 63
        Me.ButtonR1EI.Text = "Externa"
        Me.ButtonR1EI.UseVisualStyleBackColor = True
        '
        'chang2c
        '
        Me.chang2c.BackColor = System.Drawing.Color.Silver
        Me.chang2c.Cursor = System.Windows.Forms.Cursors.No
        Me.chang2c.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chang2c.ForeColor = System.Drawing.Color.Blue
        Me.HelpProvider1.SetHelpString(Me.chang2c, "Valor em graus. É o ângulo do chanfro da engrenagem, baseado na linha vertical.")
        Me.chang2c.Location = New System.Drawing.Point(345, 397)
        Me.chang2c.Name = "chang2c"
        Me.chang2c.ReadOnly = True
        Me.HelpProvider1.SetShowHelp(Me.chang2c, True)
        Me.chang2c.Size = New System.Drawing.Size(109, 21)
        Me.chang2c.TabIndex = 57
        Me.chang2c.TabStop = False
        Me.chang2c.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'chang1c
        '
        Me.chang1c.BackColor = System.Drawing.Color.Silver
        Me.chang1c.Cursor = System.Windows.Forms.Cursors.No
        Me.chang1c.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chang1c.ForeColor = System.Drawing.Color.Blue
        Me.HelpProvider1.SetHelpString(Me.chang1c, "Valor em graus. É o ângulo do chanfro da engrenagem, baseado na linha vertical.")
        Me.chang1c.Location = New System.Drawing.Point(222, 397)
        Me.chang1c.Name = "chang1c"
        Me.chang1c.ReadOnly = True
        Me.HelpProvider1.SetShowHelp(Me.chang1c, True)
        Me.chang1c.Size = New System.Drawing.Size(109, 21)
        Me.chang1c.TabIndex = 58
        Me.chang1c.TabStop = False
        Me.chang1c.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Diainich2c
        '
        Me.Diainich2c.BackColor = System.Drawing.Color.Silver
        Me.Diainich2c.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Diainich2c.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Diainich2c.ForeColor = System.Drawing.Color.Blue
        Me.HelpProvider1.SetHelpString(Me.Diainich2c, resources.GetString("Diainich2c.HelpString"))
        Me.Diainich2c.Location = New System.Drawing.Point(345, 374)
        Me.Diainich2c.Name = "Diainich2c"
        Me.Diainich2c.ReadOnly = True
        Me.HelpProvider1.SetShowHelp(Me.Diainich2c, True)
        Me.Diainich2c.Size = New System.Drawing.Size(109, 21)
        Me.Diainich2c.TabIndex = 59
        Me.Diainich2c.TabStop = False
        Me.Diainich2c.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Diainich1c
        '
        Me.Diainich1c.BackColor = System.Drawing.Color.Silver
        Me.Diainich1c.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Diainich1c.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Diainich1c.ForeColor = System.Drawing.Color.Blue
        Me.HelpProvider1.SetHelpString(Me.Diainich1c, resources.GetString("Diainich1c.HelpString"))
        Me.Diainich1c.Location = New System.Drawing.Point(222, 374)
        Me.Diainich1c.Name = "Diainich1c"
        Me.Diainich1c.ReadOnly = True
        Me.HelpProvider1.SetShowHelp(Me.Diainich1c, True)
        Me.Diainich1c.Size = New System.Drawing.Size(109, 21)
        Me.Diainich1c.TabIndex = 60
        Me.Diainich1c.TabStop = False
        Me.Diainich1c.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label2
        '
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(14, 399)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(202, 25)
        Me.Label2.TabIndex = 62
        Me.Label2.Text = "Ângulo do chanfro"
        '
        'Label17
        '
        Me.Label17.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label17.Location = New System.Drawing.Point(14, 377)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(202, 25)
        Me.Label17.TabIndex = 61
        Me.Label17.Text = "Diâmetro início chanfro"
        '
        'Roda2sim
        '
        Me.Roda2sim.AutoSize = True
        Me.Roda2sim.Checked = True
        Me.Roda2sim.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Roda2sim.Location = New System.Drawing.Point(367, 12)
        Me.Roda2sim.Name = "Roda2sim"
        Me.Roda2sim.Size = New System.Drawing.Size(69, 21)
        Me.Roda2sim.TabIndex = 56
        Me.Roda2sim.Text = "Roda2"
        Me.Roda2sim.UseVisualStyleBackColor = True
        '
        'DPdeslo2c
        '
        Me.DPdeslo2c.BackColor = System.Drawing.Color.Silver
        Me.DPdeslo2c.Cursor = System.Windows.Forms.Cursors.No
        Me.DPdeslo2c.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DPdeslo2c.ForeColor = System.Drawing.Color.Blue
        Me.HelpProvider1.SetHelpString(Me.DPdeslo2c, "Valor em mm. É o diâmetro primitivo deslocado com a ação do Fator de correção X. " & _
        "É usado para calcular o diâmetro externo e interno corrigidos.")
        Me.DPdeslo2c.Location = New System.Drawing.Point(345, 305)
        Me.DPdeslo2c.Name = "DPdeslo2c"
        Me.DPdeslo2c.ReadOnly = True
        Me.HelpProvider1.SetShowHelp(Me.DPdeslo2c, True)
        Me.DPdeslo2c.Size = New System.Drawing.Size(109, 21)
        Me.DPdeslo2c.TabIndex = 53
        Me.DPdeslo2c.TabStop = False
        Me.DPdeslo2c.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'DPdeslo1c
        '
        Me.DPdeslo1c.BackColor = System.Drawing.Color.Silver
        Me.DPdeslo1c.Cursor = System.Windows.Forms.Cursors.No
        Me.DPdeslo1c.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DPdeslo1c.ForeColor = System.Drawing.Color.Blue
        Me.HelpProvider1.SetHelpString(Me.DPdeslo1c, "Valor em mm. É o diâmetro primitivo deslocado com a ação do Fator de correção X. " & _
        "É usado para calcular o diâmetro externo e interno corrigidos.")
        Me.DPdeslo1c.Location = New System.Drawing.Point(222, 305)
        Me.DPdeslo1c.Name = "DPdeslo1c"
        Me.DPdeslo1c.ReadOnly = True
        Me.HelpProvider1.SetShowHelp(Me.DPdeslo1c, True)
        Me.DPdeslo1c.Size = New System.Drawing.Size(109, 21)
        Me.DPdeslo1c.TabIndex = 54
        Me.DPdeslo1c.TabStop = False
        Me.DPdeslo1c.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label15
        '
        Me.Label15.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label15.Location = New System.Drawing.Point(14, 309)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(202, 25)
        Me.Label15.TabIndex = 55
        Me.Label15.Text = "Diâmetro primitivo deslocado"
        '
        'W2c
        '
        Me.W2c.BackColor = System.Drawing.Color.Silver
        Me.W2c.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.W2c.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.W2c.ForeColor = System.Drawing.Color.Blue
        Me.HelpProvider1.SetHelpString(Me.W2c, "Valor em mm. Medida sobre o número de dentes indicado. Serve para o controle dimen" & _
        "sional da engrenagem.")
        Me.W2c.Location = New System.Drawing.Point(345, 535)
        Me.W2c.Name = "W2c"
        Me.W2c.ReadOnly = True
        Me.HelpProvider1.SetShowHelp(Me.W2c, True)
        Me.W2c.Size = New System.Drawing.Size(109, 21)
        Me.W2c.TabIndex = 50
        Me.W2c.TabStop = False
        Me.W2c.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'W1c
        '
        Me.W1c.BackColor = System.Drawing.Color.Silver
        Me.W1c.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.W1c.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.W1c.ForeColor = System.Drawing.Color.Blue
        Me.HelpProvider1.SetHelpString(Me.W1c, "Valor em mm. Medida sobre o número de dentes indicado. Serve para o controle dimen" & _
        "sional da engrenagem.")
        Me.W1c.Location = New System.Drawing.Point(222, 535)
        Me.W1c.Name = "W1c"
        Me.W1c.ReadOnly = True
        Me.HelpProvider1.SetShowHelp(Me.W1c, True)
        Me.W1c.Size = New System.Drawing.Size(109, 21)
        Me.W1c.TabIndex = 51
        Me.W1c.TabStop = False
        Me.W1c.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label14
        '
        Me.Label14.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label14.Location = New System.Drawing.Point(14, 537)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(202, 25)
        Me.Label14.TabIndex = 52
        Me.Label14.Text = "Medida sobre dentes"
        '
        'NZ2c
        '
        Me.NZ2c.BackColor = System.Drawing.Color.Silver
        Me.NZ2c.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.NZ2c.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NZ2c.ForeColor = System.Drawing.Color.Blue
        Me.HelpProvider1.SetHelpString(Me.NZ2c, "Sem unidade. Número de dentes a medir. O número de dentes a medir é determinado p" & _
        "ara ser o mais próximo do contato do paquímetro ou instrumentto de medição no d" & _
        "iâmetro primitivo.")
        Me.NZ2c.Location = New System.Drawing.Point(345, 512)
        Me.NZ2c.Name = "NZ2c"
        Me.NZ2c.ReadOnly = True
        Me.HelpProvider1.SetShowHelp(Me.NZ2c, True)
        Me.NZ2c.Size = New System.Drawing.Size(109, 21)
        Me.NZ2c.TabIndex = 47
        Me.NZ2c.TabStop = False
        Me.NZ2c.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'NZ1c
        '
        Me.NZ1c.BackColor = System.Drawing.Color.Silver
        Me.NZ1c.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.NZ1c.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NZ1c.ForeColor = System.Drawing.Color.Blue
        Me.HelpProvider1.SetHelpString(Me.NZ1c, "Sem unidade. Número de dentes a medir. O número de dentes a medir é determinado p" & _
        "ara ser o mais próximo do contato do paquímetro ou instrumentto de medição no d" & _
        "iâmetro primitivo.")
        Me.NZ1c.Location = New System.Drawing.Point(222, 512)
        Me.NZ1c.Name = "NZ1c"
        Me.NZ1c.ReadOnly = True
        Me.HelpProvider1.SetShowHelp(Me.NZ1c, True)
        Me.NZ1c.Size = New System.Drawing.Size(109, 21)
        Me.NZ1c.TabIndex = 48
        Me.NZ1c.TabStop = False
        Me.NZ1c.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label12
        '
        Me.Label12.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label12.Location = New System.Drawing.Point(14, 514)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(202, 25)
        Me.Label12.TabIndex = 49
        Me.Label12.Text = "Número de dentes a medir"
        '
        'MM2c
        '
        Me.MM2c.BackColor = System.Drawing.Color.Silver
        Me.MM2c.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.MM2c.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MM2c.ForeColor = System.Drawing.Color.Blue
        Me.HelpProvider1.SetHelpString(Me.MM2c, "Valor em mm. Valor da dimensão sobre pinos ou esferas, usado no controle dimensio" & _
        "nal da engrenagem.")
        Me.MM2c.Location = New System.Drawing.Point(345, 489)
        Me.MM2c.Name = "MM2c"
        Me.MM2c.ReadOnly = True
        Me.HelpProvider1.SetShowHelp(Me.MM2c, True)
        Me.MM2c.Size = New System.Drawing.Size(109, 21)
        Me.MM2c.TabIndex = 44
        Me.MM2c.TabStop = False
        Me.MM2c.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'MM1c
        '
        Me.MM1c.BackColor = System.Drawing.Color.Silver
        Me.MM1c.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.MM1c.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MM1c.ForeColor = System.Drawing.Color.Blue
        Me.HelpProvider1.SetHelpString(Me.MM1c, "Valor em mm. Valor da dimensão sobre pinos ou esferas, usado no controle dimensio" & _
        "nal da engrenagem.")
        Me.MM1c.Location = New System.Drawing.Point(222, 489)
        Me.MM1c.Name = "MM1c"
        Me.MM1c.ReadOnly = True
        Me.HelpProvider1.SetShowHelp(Me.MM1c, True)
        Me.MM1c.Size = New System.Drawing.Size(109, 21)
        Me.MM1c.TabIndex = 45
        Me.MM1c.TabStop = False
        Me.MM1c.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label10
        '
        Me.Label10.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label10.Location = New System.Drawing.Point(14, 491)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(202, 25)
        Me.Label10.TabIndex = 46
        Me.Label10.Text = "Medida sobre pinos"
        '
        'Recalcular
        '
        Me.Recalcular.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Recalcular.ForeColor = System.Drawing.Color.Red
        Me.HelpProvider1.SetHelpString(Me.Recalcular, "Recalcula os dados que ficaram desatualizados pelo ajuste manual feito pelo usuár" & _
        "io.")
        Me.Recalcular.Location = New System.Drawing.Point(17, 199)
        Me.Recalcular.Name = "Recalcular"
        Me.HelpProvider1.SetShowHelp(Me.Recalcular, True)
        Me.Recalcular.Size = New System.Drawing.Size(199, 34)
        Me.Recalcular.TabIndex = 43
        Me.Recalcular.Text = "Recalcular com ajustes"
        Me.Recalcular.UseVisualStyleBackColor = True
        Me.Recalcular.Visible = False
        '
        'Dpino2c
        '
        Me.Dpino2c.BackColor = System.Drawing.Color.Silver
        Me.Dpino2c.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Dpino2c.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Dpino2c.ForeColor = System.Drawing.Color.Blue
        Me.HelpProvider1.SetHelpString(Me.Dpino2c, "Valor em mm. Diâmetro do pino usado na medição da medida sobre pinos. Esse valor p" & _
        "ode ser arredondado para um pino que o cliente tenha ou seja padronizado.")
        Me.Dpino2c.Location = New System.Drawing.Point(345, 466)
        Me.Dpino2c.Name = "Dpino2c"
        Me.Dpino2c.ReadOnly = True
        Me.HelpProvider1.SetShowHelp(Me.Dpino2c, True)
        Me.Dpino2c.Size = New System.Drawing.Size(109, 21)
        Me.Dpino2c.TabIndex = 40
        Me.Dpino2c.TabStop = False
        Me.Dpino2c.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Dpino1c
        '
        Me.Dpino1c.BackColor = System.Drawing.Color.Silver
        Me.Dpino1c.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Dpino1c.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Dpino1c.ForeColor = System.Drawing.Color.Blue
        Me.HelpProvider1.SetHelpString(Me.Dpino1c, "Valor em mm. Diâmetro do pino usado na medição da medida sobre pinos. Esse valor p" & _
        "ode ser arredondado para um pino que o cliente tenha ou seja padronizado.")
        Me.Dpino1c.Location = New System.Drawing.Point(222, 466)
        Me.Dpino1c.Name = "Dpino1c"
        Me.Dpino1c.ReadOnly = True
        Me.HelpProvider1.SetShowHelp(Me.Dpino1c, True)
        Me.Dpino1c.Size = New System.Drawing.Size(109, 21)
        Me.Dpino1c.TabIndex = 41
        Me.Dpino1c.TabStop = False
        Me.Dpino1c.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label25
        '
        Me.Label25.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label25.Location = New System.Drawing.Point(14, 468)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(202, 25)
        Me.Label25.TabIndex = 42
        Me.Label25.Text = "Diâmetro do pino"
        '
        'CheckBox3
        '
        Me.CheckBox3.AutoSize = True
        Me.CheckBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox3.Location = New System.Drawing.Point(191, 179)
        Me.CheckBox3.Name = "CheckBox3"
        Me.CheckBox3.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox3.TabIndex = 6
        Me.CheckBox3.UseVisualStyleBackColor = True
        '
        'SSe2c
        '
        Me.SSe2c.BackColor = System.Drawing.Color.Silver
        Me.SSe2c.Cursor = System.Windows.Forms.Cursors.No
        Me.SSe2c.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSe2c.ForeColor = System.Drawing.Color.Blue
        Me.HelpProvider1.SetHelpString(Me.SSe2c, "Valor em mm. Valor da espessura do dente no diâmetro externo.")
        Me.SSe2c.Location = New System.Drawing.Point(345, 351)
        Me.SSe2c.Name = "SSe2c"
        Me.SSe2c.ReadOnly = True
        Me.HelpProvider1.SetShowHelp(Me.SSe2c, True)
        Me.SSe2c.Size = New System.Drawing.Size(109, 21)
        Me.SSe2c.TabIndex = 0
        Me.SSe2c.TabStop = False
        Me.SSe2c.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'SSe1c
        '
        Me.SSe1c.BackColor = System.Drawing.Color.Silver
        Me.SSe1c.Cursor = System.Windows.Forms.Cursors.No
        Me.SSe1c.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSe1c.ForeColor = System.Drawing.Color.Blue
        Me.HelpProvider1.SetHelpString(Me.SSe1c, "Valor em mm. Valor da espessura do dente no diâmetro externo.")
        Me.SSe1c.Location = New System.Drawing.Point(222, 351)
        Me.SSe1c.Name = "SSe1c"
        Me.SSe1c.ReadOnly = True
        Me.HelpProvider1.SetShowHelp(Me.SSe1c, True)
        Me.SSe1c.Size = New System.Drawing.Size(109, 21)
        Me.SSe1c.TabIndex = 0
        Me.SSe1c.TabStop = False
        Me.SSe1c.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label7
        '
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label7.Location = New System.Drawing.Point(14, 355)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(202, 25)
        Me.Label7.TabIndex = 39
        Me.Label7.Text = "Espes. cordal diâm. ext."
        '
        'SSo2c
        '
        Me.SSo2c.BackColor = System.Drawing.Color.Silver
        Me.SSo2c.Cursor = System.Windows.Forms.Cursors.No
        Me.SSo2c.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSo2c.ForeColor = System.Drawing.Color.Blue
        Me.HelpProvider1.SetHelpString(Me.SSo2c, "Valor em mm. É o comprimento do arco do diâmetro primitivo compreendida entre os " & _
        "dois flancos dos dentes. Também chamada de espessura do dente no diâmetro primit" & _
        "ivo.")
        Me.SSo2c.Location = New System.Drawing.Point(345, 328)
        Me.SSo2c.Name = "SSo2c"
        Me.SSo2c.ReadOnly = True
        Me.HelpProvider1.SetShowHelp(Me.SSo2c, True)
        Me.SSo2c.Size = New System.Drawing.Size(109, 21)
        Me.SSo2c.TabIndex = 0
        Me.SSo2c.TabStop = False
        Me.SSo2c.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'SSo1c
        '
        Me.SSo1c.BackColor = System.Drawing.Color.Silver
        Me.SSo1c.Cursor = System.Windows.Forms.Cursors.No
        Me.SSo1c.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSo1c.ForeColor = System.Drawing.Color.Blue
        Me.HelpProvider1.SetHelpString(Me.SSo1c, "Valor em mm. É o comprimento do arco do diâmetro primitivo compreendida entre os " & _
        "dois flancos dos dentes. Também chamada de espessura do dente no diâmetro primit" & _
        "ivo.")
        Me.SSo1c.Location = New System.Drawing.Point(222, 328)
        Me.SSo1c.Name = "SSo1c"
        Me.SSo1c.ReadOnly = True
        Me.HelpProvider1.SetShowHelp(Me.SSo1c, True)
        Me.SSo1c.Size = New System.Drawing.Size(109, 21)
        Me.SSo1c.TabIndex = 0
        Me.SSo1c.TabStop = False
        Me.SSo1c.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label6
        '
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label6.Location = New System.Drawing.Point(14, 332)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(202, 25)
        Me.Label6.TabIndex = 36
        Me.Label6.Text = "Espessura circular normal"
        '
        'Calcular
        '
        Me.Calcular.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Calcular.ForeColor = System.Drawing.Color.Black
        Me.HelpProvider1.SetHelpString(Me.Calcular, resources.GetString("Calcular.HelpString"))
        Me.Calcular.Location = New System.Drawing.Point(222, 199)
        Me.Calcular.Name = "Calcular"
        Me.HelpProvider1.SetShowHelp(Me.Calcular, True)
        Me.Calcular.Size = New System.Drawing.Size(232, 34)
        Me.Calcular.TabIndex = 9
        Me.Calcular.Text = "Calcular"
        Me.Calcular.UseVisualStyleBackColor = True
        '
        'RP2c
        '
        Me.RP2c.BackColor = System.Drawing.Color.Silver
        Me.RP2c.Cursor = System.Windows.Forms.Cursors.No
        Me.RP2c.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RP2c.ForeColor = System.Drawing.Color.Blue
        Me.HelpProvider1.SetHelpString(Me.RP2c, resources.GetString("RP2c.HelpString"))
        Me.RP2c.Location = New System.Drawing.Point(345, 443)
        Me.RP2c.Name = "RP2c"
        Me.RP2c.ReadOnly = True
        Me.HelpProvider1.SetShowHelp(Me.RP2c, True)
        Me.RP2c.Size = New System.Drawing.Size(109, 21)
        Me.RP2c.TabIndex = 0
        Me.RP2c.TabStop = False
        Me.RP2c.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'RP1c
        '
        Me.RP1c.BackColor = System.Drawing.Color.Silver
        Me.RP1c.Cursor = System.Windows.Forms.Cursors.No
        Me.RP1c.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RP1c.ForeColor = System.Drawing.Color.Blue
        Me.HelpProvider1.SetHelpString(Me.RP1c, resources.GetString("RP1c.HelpString"))
        Me.RP1c.Location = New System.Drawing.Point(222, 443)
        Me.RP1c.Name = "RP1c"
        Me.RP1c.ReadOnly = True
        Me.HelpProvider1.SetShowHelp(Me.RP1c, True)
        Me.RP1c.Size = New System.Drawing.Size(109, 21)
        Me.RP1c.TabIndex = 0
        Me.RP1c.TabStop = False
        Me.RP1c.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'DB2c
        '
        Me.DB2c.BackColor = System.Drawing.Color.Silver
        Me.DB2c.Cursor = System.Windows.Forms.Cursors.No
        Me.DB2c.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DB2c.ForeColor = System.Drawing.Color.Blue
        Me.HelpProvider1.SetHelpString(Me.DB2c, resources.GetString("DB2c.HelpString"))
        Me.DB2c.Location = New System.Drawing.Point(345, 420)
        Me.DB2c.Name = "DB2c"
        Me.DB2c.ReadOnly = True
        Me.HelpProvider1.SetShowHelp(Me.DB2c, True)
        Me.DB2c.Size = New System.Drawing.Size(109, 21)
        Me.DB2c.TabIndex = 0
        Me.DB2c.TabStop = False
        Me.DB2c.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'DB1c
        '
        Me.DB1c.BackColor = System.Drawing.Color.Silver
        Me.DB1c.Cursor = System.Windows.Forms.Cursors.No
        Me.DB1c.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DB1c.ForeColor = System.Drawing.Color.Blue
        Me.HelpProvider1.SetHelpString(Me.DB1c, resources.GetString("DB1c.HelpString"))
        Me.DB1c.Location = New System.Drawing.Point(222, 420)
        Me.DB1c.Name = "DB1c"
        Me.DB1c.ReadOnly = True
        Me.HelpProvider1.SetShowHelp(Me.DB1c, True)
        Me.DB1c.Size = New System.Drawing.Size(109, 21)
        Me.DB1c.TabIndex = 0
        Me.DB1c.TabStop = False
        Me.DB1c.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'DI2c
        '
        Me.DI2c.BackColor = System.Drawing.Color.Silver
        Me.DI2c.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DI2c.ForeColor = System.Drawing.Color.Blue
        Me.HelpProvider1.SetHelpString(Me.DI2c, "Valor em mm. O diâmetro interno é o valor do círculo que passa pelo parte mais ba" & _
        "ixa do dente, chamada de pé do dente. Seu valor é calculado como o diâmetro prim" & _
        "itivo menos 2 vezes o dedendum. ")
        Me.DI2c.Location = New System.Drawing.Point(345, 282)
        Me.DI2c.Name = "DI2c"
        Me.DI2c.ReadOnly = True
        Me.HelpProvider1.SetShowHelp(Me.DI2c, True)
        Me.DI2c.Size = New System.Drawing.Size(109, 21)
        Me.DI2c.TabIndex = 14
        Me.DI2c.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'DI1c
        '
        Me.DI1c.BackColor = System.Drawing.Color.Silver
        Me.DI1c.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DI1c.ForeColor = System.Drawing.Color.Blue
        Me.HelpProvider1.SetHelpString(Me.DI1c, "Valor em mm. O diâmetro interno é o valor do círculo que passa pelo parte mais ba" & _
        "ixa do dente, chamada de pé do dente. Seu valor é calculado como o diâmetro prim" & _
        "itivo menos 2 vezes o dedendum. ")
        Me.DI1c.Location = New System.Drawing.Point(222, 282)
        Me.DI1c.Name = "DI1c"
        Me.DI1c.ReadOnly = True
        Me.HelpProvider1.SetShowHelp(Me.DI1c, True)
        Me.DI1c.Size = New System.Drawing.Size(109, 21)
        Me.DI1c.TabIndex = 13
        Me.DI1c.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'DP2c
        '
        Me.DP2c.BackColor = System.Drawing.Color.Silver
        Me.DP2c.Cursor = System.Windows.Forms.Cursors.No
        Me.DP2c.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DP2c.ForeColor = System.Drawing.Color.Blue
        Me.HelpProvider1.SetHelpString(Me.DP2c, resources.GetString("DP2c.HelpString"))
        Me.DP2c.Location = New System.Drawing.Point(345, 259)
        Me.DP2c.Name = "DP2c"
        Me.DP2c.ReadOnly = True
        Me.HelpProvider1.SetShowHelp(Me.DP2c, True)
        Me.DP2c.Size = New System.Drawing.Size(109, 21)
        Me.DP2c.TabIndex = 0
        Me.DP2c.TabStop = False
        Me.DP2c.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'DP1c
        '
        Me.DP1c.BackColor = System.Drawing.Color.Silver
        Me.DP1c.Cursor = System.Windows.Forms.Cursors.No
        Me.DP1c.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DP1c.ForeColor = System.Drawing.Color.Blue
        Me.HelpProvider1.SetHelpString(Me.DP1c, resources.GetString("DP1c.HelpString"))
        Me.DP1c.Location = New System.Drawing.Point(222, 259)
        Me.DP1c.Name = "DP1c"
        Me.DP1c.ReadOnly = True
        Me.HelpProvider1.SetShowHelp(Me.DP1c, True)
        Me.DP1c.Size = New System.Drawing.Size(109, 21)
        Me.DP1c.TabIndex = 0
        Me.DP1c.TabStop = False
        Me.DP1c.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'DE2c
        '
        Me.DE2c.BackColor = System.Drawing.Color.Silver
        Me.DE2c.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DE2c.ForeColor = System.Drawing.Color.Blue
        Me.HelpProvider1.SetHelpString(Me.DE2c, "Valor em mm. Diâmetro externo da engrenagem. Seu valor depende do Fator de addend" & _
        "um colocado nos padrões do sistema. Seu valor é definido como duas vezes o Adden" & _
        "dum mais o diâmetro primitivo.")
        Me.DE2c.Location = New System.Drawing.Point(345, 236)
        Me.DE2c.Name = "DE2c"
        Me.DE2c.ReadOnly = True
        Me.HelpProvider1.SetShowHelp(Me.DE2c, True)
        Me.DE2c.Size = New System.Drawing.Size(109, 21)
        Me.DE2c.TabIndex = 12
        Me.DE2c.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'DE1c
        '
        Me.DE1c.BackColor = System.Drawing.Color.Silver
        Me.DE1c.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DE1c.ForeColor = System.Drawing.Color.Blue
        Me.HelpProvider1.SetHelpString(Me.DE1c, "Valor em mm. Diâmetro externo da engrenagem. Seu valor depende do Fator de addend" & _
        "um colocado nos padrões do sistema. Seu valor é definido como duas vezes o Adden" & _
        "dum mais o diâmetro primitivo.")
        Me.DE1c.Location = New System.Drawing.Point(222, 236)
        Me.DE1c.Name = "DE1c"
        Me.DE1c.ReadOnly = True
        Me.HelpProvider1.SetShowHelp(Me.DE1c, True)
        Me.DE1c.Size = New System.Drawing.Size(109, 21)
        Me.DE1c.TabIndex = 11
        Me.DE1c.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'X2c
        '
        Me.X2c.BackColor = System.Drawing.Color.Silver
        Me.X2c.Enabled = False
        Me.X2c.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HelpProvider1.SetHelpString(Me.X2c, resources.GetString("X2c.HelpString"))
        Me.X2c.Location = New System.Drawing.Point(345, 175)
        Me.X2c.Name = "X2c"
        Me.HelpProvider1.SetShowHelp(Me.X2c, True)
        Me.X2c.Size = New System.Drawing.Size(109, 21)
        Me.X2c.TabIndex = 8
        Me.X2c.Text = "0"
        Me.X2c.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'X1c
        '
        Me.X1c.BackColor = System.Drawing.Color.Silver
        Me.X1c.Enabled = False
        Me.X1c.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HelpProvider1.SetHelpString(Me.X1c, resources.GetString("X1c.HelpString"))
        Me.X1c.Location = New System.Drawing.Point(222, 175)
        Me.X1c.Name = "X1c"
        Me.HelpProvider1.SetShowHelp(Me.X1c, True)
        Me.X1c.Size = New System.Drawing.Size(109, 21)
        Me.X1c.TabIndex = 7
        Me.X1c.Text = "0"
        Me.X1c.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'ECc
        '
        Me.ECc.BackColor = System.Drawing.Color.Silver
        Me.ECc.Cursor = System.Windows.Forms.Cursors.No
        Me.ECc.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ECc.ForeColor = System.Drawing.Color.Blue
        Me.HelpProvider1.SetHelpString(Me.ECc, "Valor em mm. É a soma dos 2 raios primitivos das duas engrenagens que fazem o par" & _
        ". Para engrenagens com correção, o programa calcula a distância real entre cent" & _
        "ros.")
        Me.ECc.Location = New System.Drawing.Point(222, 152)
        Me.ECc.Name = "ECc"
        Me.ECc.ReadOnly = True
        Me.HelpProvider1.SetShowHelp(Me.ECc, True)
        Me.ECc.Size = New System.Drawing.Size(232, 21)
        Me.ECc.TabIndex = 0
        Me.ECc.TabStop = False
        Me.ECc.Text = "0"
        Me.ECc.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Betac
        '
        Me.Betac.BackColor = System.Drawing.Color.Silver
        Me.Betac.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HelpProvider1.SetHelpString(Me.Betac, resources.GetString("Betac.HelpString"))
        Me.Betac.Location = New System.Drawing.Point(222, 129)
        Me.Betac.Name = "Betac"
        Me.HelpProvider1.SetShowHelp(Me.Betac, True)
        Me.Betac.Size = New System.Drawing.Size(232, 21)
        Me.Betac.TabIndex = 5
        Me.Betac.Text = "0"
        Me.Betac.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Alfac
        '
        Me.Alfac.BackColor = System.Drawing.Color.Silver
        Me.Alfac.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HelpProvider1.SetHelpString(Me.Alfac, resources.GetString("Alfac.HelpString"))
        Me.Alfac.Location = New System.Drawing.Point(222, 106)
        Me.Alfac.Name = "Alfac"
        Me.HelpProvider1.SetShowHelp(Me.Alfac, True)
        Me.Alfac.Size = New System.Drawing.Size(232, 21)
        Me.Alfac.TabIndex = 4
        Me.Alfac.Text = "20"
        Me.Alfac.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Z2c
        '
        Me.Z2c.BackColor = System.Drawing.Color.Silver
        Me.Z2c.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HelpProvider1.SetHelpString(Me.Z2c, "Sem unidade. Determina o número de dentes de uma engrenagem. Colocando-se o valor" & _
        " no campo 1 e 2 o programa cálcula o par de engrenagens, fornecendo a distância " & _
        "entre centros real.")
        Me.Z2c.Location = New System.Drawing.Point(345, 83)
        Me.Z2c.Name = "Z2c"
        Me.HelpProvider1.SetShowHelp(Me.Z2c, True)
        Me.Z2c.Size = New System.Drawing.Size(109, 21)
        Me.Z2c.TabIndex = 3
        Me.Z2c.Text = "20"
        Me.Z2c.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Z1c
        '
        Me.Z1c.BackColor = System.Drawing.Color.Silver
        Me.Z1c.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HelpProvider1.SetHelpString(Me.Z1c, "Sem unidade. Determina o número de dentes de uma engrenagem. Colocando-se o valor" & _
        " no campo 1 e 2 o programa cálcula o par de engrenagens, fornecendo a distância " & _
        "entre centros real.")
        Me.Z1c.Location = New System.Drawing.Point(222, 83)
        Me.Z1c.Name = "Z1c"
        Me.HelpProvider1.SetShowHelp(Me.Z1c, True)
        Me.Z1c.Size = New System.Drawing.Size(109, 21)
        Me.Z1c.TabIndex = 2
        Me.Z1c.Text = "30"
        Me.Z1c.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'MNc
        '
        Me.MNc.BackColor = System.Drawing.Color.Silver
        Me.MNc.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HelpProvider1.SetHelpString(Me.MNc, resources.GetString("MNc.HelpString"))
        Me.MNc.Location = New System.Drawing.Point(222, 60)
        Me.MNc.Name = "MNc"
        Me.HelpProvider1.SetShowHelp(Me.MNc, True)
        Me.MNc.Size = New System.Drawing.Size(232, 21)
        Me.MNc.TabIndex = 1
        Me.MNc.Text = "2"
        Me.MNc.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(250, 13)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(50, 17)
        Me.Label1.TabIndex = 14
        Me.Label1.Text = "Roda1"
        '
        'RP
        '
        Me.RP.Cursor = System.Windows.Forms.Cursors.Default
        Me.RP.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RP.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.RP.Location = New System.Drawing.Point(14, 445)
        Me.RP.Name = "RP"
        Me.RP.Size = New System.Drawing.Size(202, 25)
        Me.RP.TabIndex = 13
        Me.RP.Text = "Raio do pé do dente"
        '
        'X
        '
        Me.X.Cursor = System.Windows.Forms.Cursors.Default
        Me.X.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.X.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.X.Location = New System.Drawing.Point(14, 178)
        Me.X.Name = "X"
        Me.X.Size = New System.Drawing.Size(171, 25)
        Me.X.TabIndex = 12
        Me.X.Text = "Fator de correção X"
        '
        'DBtxt
        '
        Me.DBtxt.Cursor = System.Windows.Forms.Cursors.Default
        Me.DBtxt.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DBtxt.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.DBtxt.Location = New System.Drawing.Point(14, 423)
        Me.DBtxt.Name = "DBtxt"
        Me.DBtxt.Size = New System.Drawing.Size(202, 25)
        Me.DBtxt.TabIndex = 11
        Me.DBtxt.Text = "Diâmetro de base"
        '
        'DItxt
        '
        Me.DItxt.Cursor = System.Windows.Forms.Cursors.Default
        Me.DItxt.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DItxt.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.DItxt.Location = New System.Drawing.Point(14, 285)
        Me.DItxt.Name = "DItxt"
        Me.DItxt.Size = New System.Drawing.Size(202, 25)
        Me.DItxt.TabIndex = 10
        Me.DItxt.Text = "Diâmetro interno"
        '
        'DPtxt
        '
        Me.DPtxt.Cursor = System.Windows.Forms.Cursors.Default
        Me.DPtxt.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DPtxt.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.DPtxt.Location = New System.Drawing.Point(14, 262)
        Me.DPtxt.Name = "DPtxt"
        Me.DPtxt.Size = New System.Drawing.Size(202, 25)
        Me.DPtxt.TabIndex = 9
        Me.DPtxt.Text = "Diâmetro primitivo"
        '
        'ECtxt
        '
        Me.ECtxt.Cursor = System.Windows.Forms.Cursors.Default
        Me.ECtxt.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ECtxt.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ECtxt.Location = New System.Drawing.Point(14, 155)
        Me.ECtxt.Name = "ECtxt"
        Me.ECtxt.Size = New System.Drawing.Size(202, 25)
        Me.ECtxt.TabIndex = 8
        Me.ECtxt.Text = "Distância entre centros"
        '
        'DEtxt
        '
        Me.DEtxt.Cursor = System.Windows.Forms.Cursors.Default
        Me.DEtxt.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DEtxt.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.DEtxt.Location = New System.Drawing.Point(14, 239)
        Me.DEtxt.Name = "DEtxt"
        Me.DEtxt.Size = New System.Drawing.Size(202, 25)
        Me.DEtxt.TabIndex = 7
        Me.DEtxt.Text = "Diâmetro externo"
        '
        'Ajustar
        '
        Me.Ajustar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Ajustar.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Ajustar.ForeColor = System.Drawing.Color.Black
        Me.Ajustar.Location = New System.Drawing.Point(222, 200)
        Me.Ajustar.Name = "Ajustar"
        Me.Ajustar.Size = New System.Drawing.Size(232, 34)
        Me.Ajustar.TabIndex = 10
        Me.Ajustar.Text = "Ajustar dados"
        Me.Ajustar.UseVisualStyleBackColor = True
        Me.Ajustar.Visible = False
        '
        'Usinagem
        '
        Me.Usinagem.BackColor = System.Drawing.Color.Transparent
        Me.Usinagem.Controls.Add(Me.Label16)
        Me.Usinagem.Controls.Add(Me.PerfGer2)
        Me.Usinagem.Controls.Add(Me.PerfGer)
        Me.Usinagem.Controls.Add(Me.TransNormc)
        Me.Usinagem.Controls.Add(Me.Button5)
        Me.Usinagem.Controls.Add(Me.DivFc)
        Me.Usinagem.Controls.Add(Me.ptos_evo_CkBox1)
        Me.Usinagem.Controls.Add(Me.Label4)
        Me.Usinagem.Controls.Add(Me.Label3)
        Me.Usinagem.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Usinagem.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Usinagem.Location = New System.Drawing.Point(483, 384)
        Me.Usinagem.Name = "Usinagem"
        Me.Usinagem.Size = New System.Drawing.Size(403, 104)
        Me.Usinagem.TabIndex = 10
        Me.Usinagem.TabStop = False
        Me.Usinagem.Text = "Desenho"
        '
        'Label16
        '
        Me.Label16.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label16.Location = New System.Drawing.Point(142, 79)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(97, 17)
        Me.Label16.TabIndex = 21
        Me.Label16.Text = "Perfil gerado"
        '
        'PerfGer2
        '
        Me.PerfGer2.AutoSize = True
        Me.PerfGer2.Checked = True
        Me.PerfGer2.CheckState = System.Windows.Forms.CheckState.Checked
        Me.HelpProvider1.SetHelpString(Me.PerfGer2, resources.GetString("PerfGer2.HelpString"))
        Me.PerfGer2.Location = New System.Drawing.Point(324, 78)
        Me.PerfGer2.Name = "PerfGer2"
        Me.HelpProvider1.SetShowHelp(Me.PerfGer2, True)
        Me.PerfGer2.Size = New System.Drawing.Size(73, 21)
        Me.PerfGer2.TabIndex = 20
        Me.PerfGer2.Text = "Roda 2"
        Me.PerfGer2.UseVisualStyleBackColor = True
        '
        'PerfGer
        '
        Me.PerfGer.AutoSize = True
        Me.PerfGer.Checked = True
        Me.PerfGer.CheckState = System.Windows.Forms.CheckState.Checked
        Me.HelpProvider1.SetHelpString(Me.PerfGer, resources.GetString("PerfGer.HelpString"))
        Me.PerfGer.Location = New System.Drawing.Point(247, 78)
        Me.PerfGer.Name = "PerfGer"
        Me.HelpProvider1.SetShowHelp(Me.PerfGer, True)
        Me.PerfGer.Size = New System.Drawing.Size(73, 21)
        Me.PerfGer.TabIndex = 19
        Me.PerfGer.Text = "Roda 1"
        Me.PerfGer.UseVisualStyleBackColor = True
        '
        'TransNormc
        '
        Me.TransNormc.AutoSize = True
        Me.HelpProvider1.SetHelpString(Me.TransNormc, "Para engrenagens Helicoidais permite a criação dos pontos na secção perpendicular" & _
        " ao ângulo de hélice. Não tem ação para engrenagens de dentes retos.")
        Me.TransNormc.Location = New System.Drawing.Point(144, 58)
        Me.TransNormc.Name = "TransNormc"
        Me.HelpProvider1.SetShowHelp(Me.TransNormc, True)
        Me.TransNormc.Size = New System.Drawing.Size(165, 21)
        Me.TransNormc.TabIndex = 18
        Me.TransNormc.Text = "Perfil no plano normal"
        Me.TransNormc.UseVisualStyleBackColor = True
        '
        'Button5
        '
        Me.Button5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button5.ForeColor = System.Drawing.Color.Black
        Me.Button5.Location = New System.Drawing.Point(15, 41)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(117, 48)
        Me.Button5.TabIndex = 16
        Me.Button5.Text = "Criar pontos e Desenho DXF"
        Me.Button5.UseVisualStyleBackColor = True
        '
        'DivFc
        '
        Me.DivFc.BackColor = System.Drawing.Color.Silver
        Me.DivFc.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HelpProvider1.SetHelpString(Me.DivFc, resources.GetString("DivFc.HelpString"))
        Me.DivFc.Location = New System.Drawing.Point(287, 14)
        Me.DivFc.Name = "DivFc"
        Me.HelpProvider1.SetShowHelp(Me.DivFc, True)
        Me.DivFc.Size = New System.Drawing.Size(108, 21)
        Me.DivFc.TabIndex = 1
        Me.DivFc.Text = "15"
        Me.DivFc.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'ptos_evo_CkBox1
        '
        Me.HelpProvider1.SetHelpString(Me.ptos_evo_CkBox1, "Mostra uma janela com o conunto de coordenadas X e Y da lateral do dente. Esses p" & _
        "ontos podem ser copiados e colados em outro software ou editor.")
        Me.ptos_evo_CkBox1.Location = New System.Drawing.Point(144, 37)
        Me.ptos_evo_CkBox1.Name = "ptos_evo_CkBox1"
        Me.HelpProvider1.SetShowHelp(Me.ptos_evo_CkBox1, True)
        Me.ptos_evo_CkBox1.Size = New System.Drawing.Size(189, 25)
        Me.ptos_evo_CkBox1.TabIndex = 17
        Me.ptos_evo_CkBox1.Text = "Mostrar pontos evolvente"
        Me.ptos_evo_CkBox1.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(23, 96)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(0, 17)
        Me.Label4.TabIndex = 2
        '
        'Label3
        '
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.Location = New System.Drawing.Point(12, 16)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(234, 25)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "Divisões do flanco para desenho"
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox1.Controls.Add(Me.Button1)
        Me.GroupBox1.Controls.Add(Me.CompEngc)
        Me.GroupBox1.Controls.Add(Me.Label29)
        Me.GroupBox1.Controls.Add(Me.Label28)
        Me.GroupBox1.Controls.Add(Me.Label27)
        Me.GroupBox1.Controls.Add(Me.FPD2c)
        Me.GroupBox1.Controls.Add(Me.Label19)
        Me.GroupBox1.Controls.Add(Me.Label18)
        Me.GroupBox1.Controls.Add(Me.casac)
        Me.GroupBox1.Controls.Add(Me.FRPc)
        Me.GroupBox1.Controls.Add(Me.AD2c)
        Me.GroupBox1.Controls.Add(Me.AD1c)
        Me.GroupBox1.Controls.Add(Me.FE2c)
        Me.GroupBox1.Controls.Add(Me.FE1c)
        Me.GroupBox1.Controls.Add(Me.FPDc)
        Me.GroupBox1.Controls.Add(Me.Label13)
        Me.GroupBox1.Controls.Add(Me.Label11)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.GroupBox1.Location = New System.Drawing.Point(483, 55)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(403, 180)
        Me.GroupBox1.TabIndex = 12
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Padrões"
        '
        'Button1
        '
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.ForeColor = System.Drawing.Color.Black
        Me.Button1.Location = New System.Drawing.Point(179, 78)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(29, 22)
        Me.Button1.TabIndex = 64
        Me.Button1.Text = "?"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'CompEngc
        '
        Me.CompEngc.BackColor = System.Drawing.Color.Silver
        Me.CompEngc.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HelpProvider1.SetHelpString(Me.CompEngc, "Sem unidade. Valor que multiplicado pelo módulo consiste no  raio do pé do dente." & _
        " O valor de 0.2 é comumente usado (20%).")
        Me.CompEngc.Location = New System.Drawing.Point(259, 124)
        Me.CompEngc.Name = "CompEngc"
        Me.HelpProvider1.SetShowHelp(Me.CompEngc, True)
        Me.CompEngc.Size = New System.Drawing.Size(90, 21)
        Me.CompEngc.TabIndex = 21
        Me.CompEngc.TabStop = False
        Me.CompEngc.Text = "20"
        Me.CompEngc.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label29
        '
        Me.Label29.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.Location = New System.Drawing.Point(14, 125)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(232, 25)
        Me.Label29.TabIndex = 22
        Me.Label29.Text = "Comprimento da engrenagem"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(323, 13)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(50, 17)
        Me.Label28.TabIndex = 20
        Me.Label28.Text = "Roda2"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(233, 13)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(50, 17)
        Me.Label27.TabIndex = 19
        Me.Label27.Text = "Roda1"
        '
        'FPD2c
        '
        Me.FPD2c.BackColor = System.Drawing.Color.Silver
        Me.FPD2c.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HelpProvider1.SetHelpString(Me.FPD2c, "Sem unidade. Valor que multiplicado pelo módulo consiste na altura do pé do dente." & _
        " O dedendum é o valor do diâmetro primitivo até o diâmetro interno. Geralmente s" & _
        "e usa 1.167 ou 1.25.")
        Me.FPD2c.Location = New System.Drawing.Point(305, 32)
        Me.FPD2c.Name = "FPD2c"
        Me.HelpProvider1.SetShowHelp(Me.FPD2c, True)
        Me.FPD2c.Size = New System.Drawing.Size(90, 21)
        Me.FPD2c.TabIndex = 18
        Me.FPD2c.TabStop = False
        Me.FPD2c.Text = "1,167"
        Me.FPD2c.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label19
        '
        Me.Label19.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(170, 154)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(217, 25)
        Me.Label19.TabIndex = 17
        Me.Label19.Text = "casas após a vírgula"
        '
        'Label18
        '
        Me.Label18.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(14, 155)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(66, 25)
        Me.Label18.TabIndex = 16
        Me.Label18.Text = "Mostrar"
        '
        'casac
        '
        Me.casac.BackColor = System.Drawing.Color.Silver
        Me.casac.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HelpProvider1.SetHelpString(Me.casac, "Número de casas após a vírgula mostrada nos campos e relatórios. Não afeta a prec" & _
        "isão interna do cálculo.")
        Me.casac.Location = New System.Drawing.Point(86, 151)
        Me.casac.Name = "casac"
        Me.HelpProvider1.SetShowHelp(Me.casac, True)
        Me.casac.Size = New System.Drawing.Size(76, 21)
        Me.casac.TabIndex = 0
        Me.casac.TabStop = False
        Me.casac.Text = "3"
        Me.casac.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'FRPc
        '
        Me.FRPc.BackColor = System.Drawing.Color.Silver
        Me.FRPc.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HelpProvider1.SetHelpString(Me.FRPc, "Sem unidade. Valor que multiplicado pelo módulo consiste no  raio do pé do dente." & _
        " O valor de 0.2 é comumente usado (20%).")
        Me.FRPc.Location = New System.Drawing.Point(259, 101)
        Me.FRPc.Name = "FRPc"
        Me.HelpProvider1.SetShowHelp(Me.FRPc, True)
        Me.FRPc.Size = New System.Drawing.Size(90, 21)
        Me.FRPc.TabIndex = 0
        Me.FRPc.TabStop = False
        Me.FRPc.Text = "0,2"
        Me.FRPc.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'AD2c
        '
        Me.AD2c.BackColor = System.Drawing.Color.Silver
        Me.AD2c.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HelpProvider1.SetHelpString(Me.AD2c, resources.GetString("AD2c.HelpString"))
        Me.AD2c.Location = New System.Drawing.Point(305, 55)
        Me.AD2c.Name = "AD2c"
        Me.HelpProvider1.SetShowHelp(Me.AD2c, True)
        Me.AD2c.Size = New System.Drawing.Size(90, 21)
        Me.AD2c.TabIndex = 0
        Me.AD2c.TabStop = False
        Me.AD2c.Text = "1"
        Me.AD2c.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'AD1c
        '
        Me.AD1c.BackColor = System.Drawing.Color.Silver
        Me.AD1c.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HelpProvider1.SetHelpString(Me.AD1c, resources.GetString("AD1c.HelpString"))
        Me.AD1c.Location = New System.Drawing.Point(211, 55)
        Me.AD1c.Name = "AD1c"
        Me.HelpProvider1.SetShowHelp(Me.AD1c, True)
        Me.AD1c.Size = New System.Drawing.Size(90, 21)
        Me.AD1c.TabIndex = 0
        Me.AD1c.TabStop = False
        Me.AD1c.Text = "1"
        Me.AD1c.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'FE2c
        '
        Me.FE2c.BackColor = System.Drawing.Color.Silver
        Me.FE2c.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HelpProvider1.SetHelpString(Me.FE2c, resources.GetString("FE2c.HelpString"))
        Me.FE2c.Location = New System.Drawing.Point(305, 78)
        Me.FE2c.Name = "FE2c"
        Me.HelpProvider1.SetShowHelp(Me.FE2c, True)
        Me.FE2c.Size = New System.Drawing.Size(90, 21)
        Me.FE2c.TabIndex = 0
        Me.FE2c.TabStop = False
        Me.FE2c.Text = "0"
        Me.FE2c.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'FE1c
        '
        Me.FE1c.BackColor = System.Drawing.Color.Silver
        Me.FE1c.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HelpProvider1.SetHelpString(Me.FE1c, resources.GetString("FE1c.HelpString"))
        Me.FE1c.Location = New System.Drawing.Point(211, 78)
        Me.FE1c.Name = "FE1c"
        Me.HelpProvider1.SetShowHelp(Me.FE1c, True)
        Me.FE1c.Size = New System.Drawing.Size(90, 21)
        Me.FE1c.TabIndex = 0
        Me.FE1c.TabStop = False
        Me.FE1c.Text = "0"
        Me.FE1c.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'FPDc
        '
        Me.FPDc.BackColor = System.Drawing.Color.Silver
        Me.FPDc.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HelpProvider1.SetHelpString(Me.FPDc, "Sem unidade. Valor que multiplicado pelo módulo consiste na altura do pé do dente." & _
        " O dedendum é o valor do diâmetro primitivo até o diâmetro interno. Geralmente s" & _
        "e usa 1.167 ou 1.25.")
        Me.FPDc.Location = New System.Drawing.Point(211, 32)
        Me.FPDc.Name = "FPDc"
        Me.HelpProvider1.SetShowHelp(Me.FPDc, True)
        Me.FPDc.Size = New System.Drawing.Size(90, 21)
        Me.FPDc.TabIndex = 0
        Me.FPDc.TabStop = False
        Me.FPDc.Text = "1,167"
        Me.FPDc.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label13
        '
        Me.Label13.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(14, 102)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(232, 25)
        Me.Label13.TabIndex = 5
        Me.Label13.Text = "Fator do raio do pé do dente"
        '
        'Label11
        '
        Me.Label11.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(14, 57)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(191, 25)
        Me.Label11.TabIndex = 3
        Me.Label11.Text = "Fator addendum"
        '
        'Label9
        '
        Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(14, 80)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(191, 25)
        Me.Label9.TabIndex = 1
        Me.Label9.Text = "Folga de engrenamento"
        '
        'Label8
        '
        Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(14, 34)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(191, 25)
        Me.Label8.TabIndex = 0
        Me.Label8.Text = "Fator dedendum"
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox2.Controls.Add(Me.RecobrSch)
        Me.GroupBox2.Controls.Add(Me.Grecobrc)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Controls.Add(Me.passofc)
        Me.GroupBox2.Controls.Add(Me.Label22)
        Me.GroupBox2.Controls.Add(Me.MFc)
        Me.GroupBox2.Controls.Add(Me.tex)
        Me.GroupBox2.Controls.Add(Me.passoc)
        Me.GroupBox2.Controls.Add(Me.Label21)
        Me.GroupBox2.Controls.Add(Me.apfc)
        Me.GroupBox2.Controls.Add(Me.Label20)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.GroupBox2.Location = New System.Drawing.Point(483, 236)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(403, 142)
        Me.GroupBox2.TabIndex = 13
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Dados geométricos"
        '
        'RecobrSch
        '
        Me.RecobrSch.AutoSize = True
        Me.HelpProvider1.SetHelpString(Me.RecobrSch, "Para engrenagens Helicoidais permite a criação dos pontos na secção perpendicular" & _
        " ao ângulo de hélice. Não tem ação para engrenagens de dentes retos.")
        Me.RecobrSch.Location = New System.Drawing.Point(171, 113)
        Me.RecobrSch.Name = "RecobrSch"
        Me.HelpProvider1.SetShowHelp(Me.RecobrSch, True)
        Me.RecobrSch.Size = New System.Drawing.Size(107, 21)
        Me.RecobrSch.TabIndex = 19
        Me.RecobrSch.Text = "Sem chanfro"
        Me.RecobrSch.UseVisualStyleBackColor = True
        '
        'Grecobrc
        '
        Me.Grecobrc.BackColor = System.Drawing.Color.Silver
        Me.Grecobrc.Cursor = System.Windows.Forms.Cursors.No
        Me.Grecobrc.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Grecobrc.ForeColor = System.Drawing.Color.Blue
        Me.HelpProvider1.SetHelpString(Me.Grecobrc, "Valor em mm. Usado apenas em engrenagens helicoidais. Consiste no passo na face d" & _
        "a engrenagem.")
        Me.Grecobrc.Location = New System.Drawing.Point(287, 110)
        Me.Grecobrc.Name = "Grecobrc"
        Me.Grecobrc.ReadOnly = True
        Me.HelpProvider1.SetShowHelp(Me.Grecobrc, True)
        Me.Grecobrc.Size = New System.Drawing.Size(109, 21)
        Me.Grecobrc.TabIndex = 7
        Me.Grecobrc.TabStop = False
        Me.Grecobrc.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label5
        '
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(14, 114)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(235, 25)
        Me.Label5.TabIndex = 8
        Me.Label5.Text = "Grau de recobrimento"
        '
        'passofc
        '
        Me.passofc.BackColor = System.Drawing.Color.Silver
        Me.passofc.Cursor = System.Windows.Forms.Cursors.No
        Me.passofc.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.passofc.ForeColor = System.Drawing.Color.Blue
        Me.HelpProvider1.SetHelpString(Me.passofc, "Valor em mm. Usado apenas em engrenagens helicoidais. Consiste no passo na face d" & _
        "a engrenagem.")
        Me.passofc.Location = New System.Drawing.Point(287, 87)
        Me.passofc.Name = "passofc"
        Me.passofc.ReadOnly = True
        Me.HelpProvider1.SetShowHelp(Me.passofc, True)
        Me.passofc.Size = New System.Drawing.Size(109, 21)
        Me.passofc.TabIndex = 0
        Me.passofc.TabStop = False
        Me.passofc.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label22
        '
        Me.Label22.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(14, 91)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(235, 25)
        Me.Label22.TabIndex = 6
        Me.Label22.Text = "Passo frontal"
        '
        'MFc
        '
        Me.MFc.BackColor = System.Drawing.Color.Silver
        Me.MFc.Cursor = System.Windows.Forms.Cursors.No
        Me.MFc.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MFc.ForeColor = System.Drawing.Color.Blue
        Me.HelpProvider1.SetHelpString(Me.MFc, "Valor em mm. Usado apenas em engrenagens helicoidais. Consiste no módulo na face " & _
        "da engrenagem.")
        Me.MFc.Location = New System.Drawing.Point(287, 64)
        Me.MFc.Name = "MFc"
        Me.MFc.ReadOnly = True
        Me.HelpProvider1.SetShowHelp(Me.MFc, True)
        Me.MFc.Size = New System.Drawing.Size(109, 21)
        Me.MFc.TabIndex = 0
        Me.MFc.TabStop = False
        Me.MFc.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tex
        '
        Me.tex.Cursor = System.Windows.Forms.Cursors.Default
        Me.tex.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tex.Location = New System.Drawing.Point(14, 69)
        Me.tex.Name = "tex"
        Me.tex.Size = New System.Drawing.Size(235, 25)
        Me.tex.TabIndex = 4
        Me.tex.Text = "Módulo frontal"
        '
        'passoc
        '
        Me.passoc.BackColor = System.Drawing.Color.Silver
        Me.passoc.Cursor = System.Windows.Forms.Cursors.No
        Me.passoc.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.passoc.ForeColor = System.Drawing.Color.Blue
        Me.HelpProvider1.SetHelpString(Me.passoc, resources.GetString("passoc.HelpString"))
        Me.passoc.Location = New System.Drawing.Point(287, 41)
        Me.passoc.Name = "passoc"
        Me.passoc.ReadOnly = True
        Me.HelpProvider1.SetShowHelp(Me.passoc, True)
        Me.passoc.Size = New System.Drawing.Size(109, 21)
        Me.passoc.TabIndex = 0
        Me.passoc.TabStop = False
        Me.passoc.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label21
        '
        Me.Label21.BackColor = System.Drawing.Color.Transparent
        Me.Label21.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(14, 46)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(235, 25)
        Me.Label21.TabIndex = 2
        Me.Label21.Text = "Passo circular"
        '
        'apfc
        '
        Me.apfc.BackColor = System.Drawing.Color.Silver
        Me.apfc.Cursor = System.Windows.Forms.Cursors.No
        Me.apfc.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.apfc.ForeColor = System.Drawing.Color.Blue
        Me.HelpProvider1.SetHelpString(Me.apfc, "Valor em graus. Usado apenas em engrenagens helicoidais. Consiste no ângulo de pr" & _
        "essão na face da engrenagem.")
        Me.apfc.Location = New System.Drawing.Point(287, 18)
        Me.apfc.Name = "apfc"
        Me.apfc.ReadOnly = True
        Me.HelpProvider1.SetShowHelp(Me.apfc, True)
        Me.apfc.Size = New System.Drawing.Size(109, 21)
        Me.apfc.TabIndex = 0
        Me.apfc.TabStop = False
        Me.apfc.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label20
        '
        Me.Label20.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(13, 23)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(236, 25)
        Me.Label20.TabIndex = 0
        Me.Label20.Text = "Ângulo de pressão frontal"
        '
        'MenuStrip1
        '
        Me.MenuStrip1.BackColor = System.Drawing.Color.LightGray
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ArquivoToolStripMenuItem, Me.EditarToolStripMenuItem, Me.FerramentasToolStripMenuItem, Me.SemFimECoroaToolStripMenuItem, Me.EngenhariaReversaToolStripMenuItem, Me.AjudaToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(897, 24)
        Me.MenuStrip1.TabIndex = 20
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'ArquivoToolStripMenuItem
        '
        Me.ArquivoToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NovoToolStripMenuItem, Me.AbrirToolStripMenuItem, Me.AbrirModeloToolStripMenuItem, Me.SalvarToolStripMenuItem, Me.ToolStripMenuItem1, Me.SalvarResultadosToolStripMenuItem, Me.SalvarResultadosComoToolStripMenuItem, Me.ToolStripSeparator1, Me.ConfigurarImpressãoToolStripMenuItem, Me.ImprimirToolStripMenuItem, Me.ImprimirToolStripMenuItem1, Me.ToolStripSeparator2, Me.SairToolStripMenuItem})
        Me.ArquivoToolStripMenuItem.Name = "ArquivoToolStripMenuItem"
        Me.ArquivoToolStripMenuItem.Size = New System.Drawing.Size(61, 20)
        Me.ArquivoToolStripMenuItem.Text = "Arquivo"
        '
        'NovoToolStripMenuItem
        '
        Me.NovoToolStripMenuItem.Name = "NovoToolStripMenuItem"
        Me.NovoToolStripMenuItem.Size = New System.Drawing.Size(201, 22)
        Me.NovoToolStripMenuItem.Text = "Novo"
        '
        'AbrirToolStripMenuItem
        '
        Me.AbrirToolStripMenuItem.Name = "AbrirToolStripMenuItem"
        Me.AbrirToolStripMenuItem.Size = New System.Drawing.Size(201, 22)
        Me.AbrirToolStripMenuItem.Text = "Abrir"
        '
        'AbrirModeloToolStripMenuItem
        '
        Me.AbrirModeloToolStripMenuItem.Name = "AbrirModeloToolStripMenuItem"
        Me.AbrirModeloToolStripMenuItem.Size = New System.Drawing.Size(201, 22)
        Me.AbrirModeloToolStripMenuItem.Text = "Abrir Modelo"
        '
        'SalvarToolStripMenuItem
        '
        Me.SalvarToolStripMenuItem.Name = "SalvarToolStripMenuItem"
        Me.SalvarToolStripMenuItem.Size = New System.Drawing.Size(201, 22)
        Me.SalvarToolStripMenuItem.Text = "Salvar"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(201, 22)
        Me.ToolStripMenuItem1.Text = "Salvar como"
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
        'ConfigurarImpressãoToolStripMenuItem
        '
        Me.ConfigurarImpressãoToolStripMenuItem.Name = "ConfigurarImpressãoToolStripMenuItem"
        Me.ConfigurarImpressãoToolStripMenuItem.Size = New System.Drawing.Size(201, 22)
        Me.ConfigurarImpressãoToolStripMenuItem.Text = "Configurar Impressão"
        '
        'ImprimirToolStripMenuItem
        '
        Me.ImprimirToolStripMenuItem.Name = "ImprimirToolStripMenuItem"
        Me.ImprimirToolStripMenuItem.Size = New System.Drawing.Size(201, 22)
        Me.ImprimirToolStripMenuItem.Text = "Visualizar Impressão"
        '
        'ImprimirToolStripMenuItem1
        '
        Me.ImprimirToolStripMenuItem1.Name = "ImprimirToolStripMenuItem1"
        Me.ImprimirToolStripMenuItem1.Size = New System.Drawing.Size(201, 22)
        Me.ImprimirToolStripMenuItem1.Text = "Imprimir"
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
        'EditarToolStripMenuItem
        '
        Me.EditarToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.LinguagemToolStripMenuItem, Me.ToolStripSeparator12, Me.PreferênciasToolStripMenuItem})
        Me.EditarToolStripMenuItem.Name = "EditarToolStripMenuItem"
        Me.EditarToolStripMenuItem.Size = New System.Drawing.Size(49, 20)
        Me.EditarToolStripMenuItem.Text = "Editar"
        '
        'LinguagemToolStripMenuItem
        '
        Me.LinguagemToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PortuguêsDoBrasilToolStripMenuItem})
        Me.LinguagemToolStripMenuItem.Name = "LinguagemToolStripMenuItem"
        Me.LinguagemToolStripMenuItem.Size = New System.Drawing.Size(138, 22)
        Me.LinguagemToolStripMenuItem.Text = "Linguagem"
        '
        'PortuguêsDoBrasilToolStripMenuItem
        '
        Me.PortuguêsDoBrasilToolStripMenuItem.Checked = True
        Me.PortuguêsDoBrasilToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.PortuguêsDoBrasilToolStripMenuItem.Name = "PortuguêsDoBrasilToolStripMenuItem"
        Me.PortuguêsDoBrasilToolStripMenuItem.Size = New System.Drawing.Size(176, 22)
        Me.PortuguêsDoBrasilToolStripMenuItem.Text = "Português do Brasil"
        '
        'ToolStripSeparator12
        '
        Me.ToolStripSeparator12.Name = "ToolStripSeparator12"
        Me.ToolStripSeparator12.Size = New System.Drawing.Size(135, 6)
        '
        'PreferênciasToolStripMenuItem
        '
        Me.PreferênciasToolStripMenuItem.Name = "PreferênciasToolStripMenuItem"
        Me.PreferênciasToolStripMenuItem.Size = New System.Drawing.Size(138, 22)
        Me.PreferênciasToolStripMenuItem.Text = "Preferências"
        '
        'FerramentasToolStripMenuItem
        '
        Me.FerramentasToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FatorXDistânciaWToolStripMenuItem, Me.FatorXEspessraCircularToolStripMenuItem, Me.FatorXAtravésDaMedidaEntreCentrosRealToolStripMenuItem, Me.ToolStripSeparator5, Me.ÂnguloPelaEvolventeToolStripMenuItem, Me.EvolventeDeUmÂnguloToolStripMenuItem, Me.ToolStripSeparator6, Me.NúmeroMínimoDeDentesToolStripMenuItem, Me.ToolStripMenuItem5, Me.NúmeroDeDentesPelaRelaçãoToolStripMenuItem, Me.FolgaDeEngrenamentoToolStripMenuItem, Me.ToolStripSeparator7, Me.DiâmetroDoPinoToolStripMenuItem, Me.MedidaSobrePinosToolStripMenuItem, Me.ToolStripSeparator8, Me.NúmeroDeDentesAMedirToolStripMenuItem, Me.MedidaSobreDentesToolStripMenuItem, Me.ToolStripSeparator9, Me.PassoDaHéliceToolStripMenuItem, Me.ÂnguloDeHéliceEmUmDiâmetroQualquerToolStripMenuItem, Me.ToolStripSeparator10, Me.EngrenagensDeRecâmbioToolStripMenuItem, Me.ToolStripSeparator11, Me.CriarProgramaCNCFresamentoPorInvoMillingToolStripMenuItem})
        Me.FerramentasToolStripMenuItem.Name = "FerramentasToolStripMenuItem"
        Me.FerramentasToolStripMenuItem.Size = New System.Drawing.Size(84, 20)
        Me.FerramentasToolStripMenuItem.Text = "Ferramentas"
        '
        'FatorXDistânciaWToolStripMenuItem
        '
        Me.FatorXDistânciaWToolStripMenuItem.Name = "FatorXDistânciaWToolStripMenuItem"
        Me.FatorXDistânciaWToolStripMenuItem.Size = New System.Drawing.Size(391, 22)
        Me.FatorXDistânciaWToolStripMenuItem.Text = "Fator X - através da medida sobre dentes"
        '
        'FatorXEspessraCircularToolStripMenuItem
        '
        Me.FatorXEspessraCircularToolStripMenuItem.Name = "FatorXEspessraCircularToolStripMenuItem"
        Me.FatorXEspessraCircularToolStripMenuItem.Size = New System.Drawing.Size(391, 22)
        Me.FatorXEspessraCircularToolStripMenuItem.Text = "Fator X - através da espessura circular"
        '
        'FatorXAtravésDaMedidaEntreCentrosRealToolStripMenuItem
        '
        Me.FatorXAtravésDaMedidaEntreCentrosRealToolStripMenuItem.Name = "FatorXAtravésDaMedidaEntreCentrosRealToolStripMenuItem"
        Me.FatorXAtravésDaMedidaEntreCentrosRealToolStripMenuItem.Size = New System.Drawing.Size(391, 22)
        Me.FatorXAtravésDaMedidaEntreCentrosRealToolStripMenuItem.Text = "Fator X - através da medida entre centros real"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(388, 6)
        '
        'ÂnguloPelaEvolventeToolStripMenuItem
        '
        Me.ÂnguloPelaEvolventeToolStripMenuItem.Name = "ÂnguloPelaEvolventeToolStripMenuItem"
        Me.ÂnguloPelaEvolventeToolStripMenuItem.Size = New System.Drawing.Size(391, 22)
        Me.ÂnguloPelaEvolventeToolStripMenuItem.Text = "Ângulo pela evolvente"
        '
        'EvolventeDeUmÂnguloToolStripMenuItem
        '
        Me.EvolventeDeUmÂnguloToolStripMenuItem.Name = "EvolventeDeUmÂnguloToolStripMenuItem"
        Me.EvolventeDeUmÂnguloToolStripMenuItem.Size = New System.Drawing.Size(391, 22)
        Me.EvolventeDeUmÂnguloToolStripMenuItem.Text = "Evolvente de um ângulo"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(388, 6)
        '
        'NúmeroMínimoDeDentesToolStripMenuItem
        '
        Me.NúmeroMínimoDeDentesToolStripMenuItem.Name = "NúmeroMínimoDeDentesToolStripMenuItem"
        Me.NúmeroMínimoDeDentesToolStripMenuItem.Size = New System.Drawing.Size(391, 22)
        Me.NúmeroMínimoDeDentesToolStripMenuItem.Text = "Número mínimo de dentes"
        '
        'ToolStripMenuItem5
        '
        Me.ToolStripMenuItem5.Name = "ToolStripMenuItem5"
        Me.ToolStripMenuItem5.Size = New System.Drawing.Size(391, 22)
        Me.ToolStripMenuItem5.Text = "Relação de transmissão"
        '
        'NúmeroDeDentesPelaRelaçãoToolStripMenuItem
        '
        Me.NúmeroDeDentesPelaRelaçãoToolStripMenuItem.Name = "NúmeroDeDentesPelaRelaçãoToolStripMenuItem"
        Me.NúmeroDeDentesPelaRelaçãoToolStripMenuItem.Size = New System.Drawing.Size(391, 22)
        Me.NúmeroDeDentesPelaRelaçãoToolStripMenuItem.Text = "Número de dentes através da relação de transmissão"
        '
        'FolgaDeEngrenamentoToolStripMenuItem
        '
        Me.FolgaDeEngrenamentoToolStripMenuItem.Name = "FolgaDeEngrenamentoToolStripMenuItem"
        Me.FolgaDeEngrenamentoToolStripMenuItem.Size = New System.Drawing.Size(391, 22)
        Me.FolgaDeEngrenamentoToolStripMenuItem.Text = "Folga de engrenamento"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(388, 6)
        '
        'DiâmetroDoPinoToolStripMenuItem
        '
        Me.DiâmetroDoPinoToolStripMenuItem.Name = "DiâmetroDoPinoToolStripMenuItem"
        Me.DiâmetroDoPinoToolStripMenuItem.Size = New System.Drawing.Size(391, 22)
        Me.DiâmetroDoPinoToolStripMenuItem.Text = "Diâmetro do pino"
        '
        'MedidaSobrePinosToolStripMenuItem
        '
        Me.MedidaSobrePinosToolStripMenuItem.Name = "MedidaSobrePinosToolStripMenuItem"
        Me.MedidaSobrePinosToolStripMenuItem.Size = New System.Drawing.Size(391, 22)
        Me.MedidaSobrePinosToolStripMenuItem.Text = "Medida sobre pinos"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(388, 6)
        '
        'NúmeroDeDentesAMedirToolStripMenuItem
        '
        Me.NúmeroDeDentesAMedirToolStripMenuItem.Name = "NúmeroDeDentesAMedirToolStripMenuItem"
        Me.NúmeroDeDentesAMedirToolStripMenuItem.Size = New System.Drawing.Size(391, 22)
        Me.NúmeroDeDentesAMedirToolStripMenuItem.Text = "Número de dentes a medir"
        '
        'MedidaSobreDentesToolStripMenuItem
        '
        Me.MedidaSobreDentesToolStripMenuItem.Name = "MedidaSobreDentesToolStripMenuItem"
        Me.MedidaSobreDentesToolStripMenuItem.Size = New System.Drawing.Size(391, 22)
        Me.MedidaSobreDentesToolStripMenuItem.Text = "Medida sobre dentes"
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        Me.ToolStripSeparator9.Size = New System.Drawing.Size(388, 6)
        '
        'PassoDaHéliceToolStripMenuItem
        '
        Me.PassoDaHéliceToolStripMenuItem.Name = "PassoDaHéliceToolStripMenuItem"
        Me.PassoDaHéliceToolStripMenuItem.Size = New System.Drawing.Size(391, 22)
        Me.PassoDaHéliceToolStripMenuItem.Text = "Passo da hélice"
        '
        'ÂnguloDeHéliceEmUmDiâmetroQualquerToolStripMenuItem
        '
        Me.ÂnguloDeHéliceEmUmDiâmetroQualquerToolStripMenuItem.Name = "ÂnguloDeHéliceEmUmDiâmetroQualquerToolStripMenuItem"
        Me.ÂnguloDeHéliceEmUmDiâmetroQualquerToolStripMenuItem.Size = New System.Drawing.Size(391, 22)
        Me.ÂnguloDeHéliceEmUmDiâmetroQualquerToolStripMenuItem.Text = "Ângulo de hélice em um diâmetro qualquer"
        '
        'ToolStripSeparator10
        '
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        Me.ToolStripSeparator10.Size = New System.Drawing.Size(388, 6)
        '
        'EngrenagensDeRecâmbioToolStripMenuItem
        '
        Me.EngrenagensDeRecâmbioToolStripMenuItem.Name = "EngrenagensDeRecâmbioToolStripMenuItem"
        Me.EngrenagensDeRecâmbioToolStripMenuItem.Size = New System.Drawing.Size(391, 22)
        Me.EngrenagensDeRecâmbioToolStripMenuItem.Text = "Engrenagens de recâmbio"
        '
        'ToolStripSeparator11
        '
        Me.ToolStripSeparator11.Name = "ToolStripSeparator11"
        Me.ToolStripSeparator11.Size = New System.Drawing.Size(388, 6)
        '
        'CriarProgramaCNCFresamentoPorInvoMillingToolStripMenuItem
        '
        Me.CriarProgramaCNCFresamentoPorInvoMillingToolStripMenuItem.Name = "CriarProgramaCNCFresamentoPorInvoMillingToolStripMenuItem"
        Me.CriarProgramaCNCFresamentoPorInvoMillingToolStripMenuItem.Size = New System.Drawing.Size(391, 22)
        Me.CriarProgramaCNCFresamentoPorInvoMillingToolStripMenuItem.Text = "Criar programa CNC pelo processo de fresamento evolvente"
        '
        'SemFimECoroaToolStripMenuItem
        '
        Me.SemFimECoroaToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CálculoToolStripMenuItem, Me.CálculoTempoDeCorteComCaracolToolStripMenuItem, Me.RedutorEpicicloidalTEPSimplesToolStripMenuItem, Me.CônicasDeDentesRetosToolStripMenuItem})
        Me.SemFimECoroaToolStripMenuItem.Name = "SemFimECoroaToolStripMenuItem"
        Me.SemFimECoroaToolStripMenuItem.Size = New System.Drawing.Size(66, 20)
        Me.SemFimECoroaToolStripMenuItem.Text = "Especiais"
        '
        'CálculoToolStripMenuItem
        '
        Me.CálculoToolStripMenuItem.Name = "CálculoToolStripMenuItem"
        Me.CálculoToolStripMenuItem.Size = New System.Drawing.Size(268, 22)
        Me.CálculoToolStripMenuItem.Text = "Sem fim e Coroa"
        '
        'CálculoTempoDeCorteComCaracolToolStripMenuItem
        '
        Me.CálculoTempoDeCorteComCaracolToolStripMenuItem.Name = "CálculoTempoDeCorteComCaracolToolStripMenuItem"
        Me.CálculoTempoDeCorteComCaracolToolStripMenuItem.Size = New System.Drawing.Size(268, 22)
        Me.CálculoTempoDeCorteComCaracolToolStripMenuItem.Text = "Cálculo tempo de corte com Caracol"
        '
        'RedutorEpicicloidalTEPSimplesToolStripMenuItem
        '
        Me.RedutorEpicicloidalTEPSimplesToolStripMenuItem.Name = "RedutorEpicicloidalTEPSimplesToolStripMenuItem"
        Me.RedutorEpicicloidalTEPSimplesToolStripMenuItem.Size = New System.Drawing.Size(268, 22)
        Me.RedutorEpicicloidalTEPSimplesToolStripMenuItem.Text = "Redutor Epicicloidal (TEP simples)"
        '
        'CônicasDeDentesRetosToolStripMenuItem
        '
        Me.CônicasDeDentesRetosToolStripMenuItem.Name = "CônicasDeDentesRetosToolStripMenuItem"
        Me.CônicasDeDentesRetosToolStripMenuItem.Size = New System.Drawing.Size(268, 22)
        Me.CônicasDeDentesRetosToolStripMenuItem.Text = "Cônicas de Dentes Retos"
        Me.CônicasDeDentesRetosToolStripMenuItem.Visible = False
        '
        'EngenhariaReversaToolStripMenuItem
        '
        Me.EngenhariaReversaToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CálculoDoMóduloPelaMedidaSobreDentesToolStripMenuItem, Me.CálculoDoMóduloPelosDiâmetrosToolStripMenuItem})
        Me.EngenhariaReversaToolStripMenuItem.Name = "EngenhariaReversaToolStripMenuItem"
        Me.EngenhariaReversaToolStripMenuItem.Size = New System.Drawing.Size(121, 20)
        Me.EngenhariaReversaToolStripMenuItem.Text = "Engenharia Reversa"
        '
        'CálculoDoMóduloPelaMedidaSobreDentesToolStripMenuItem
        '
        Me.CálculoDoMóduloPelaMedidaSobreDentesToolStripMenuItem.Name = "CálculoDoMóduloPelaMedidaSobreDentesToolStripMenuItem"
        Me.CálculoDoMóduloPelaMedidaSobreDentesToolStripMenuItem.Size = New System.Drawing.Size(314, 22)
        Me.CálculoDoMóduloPelaMedidaSobreDentesToolStripMenuItem.Text = "Cálculo do módulo pela medida sobre dentes"
        '
        'CálculoDoMóduloPelosDiâmetrosToolStripMenuItem
        '
        Me.CálculoDoMóduloPelosDiâmetrosToolStripMenuItem.Name = "CálculoDoMóduloPelosDiâmetrosToolStripMenuItem"
        Me.CálculoDoMóduloPelosDiâmetrosToolStripMenuItem.Size = New System.Drawing.Size(314, 22)
        Me.CálculoDoMóduloPelosDiâmetrosToolStripMenuItem.Text = "Cálculo do módulo pelos diâmetros"
        '
        'AjudaToolStripMenuItem
        '
        Me.AjudaToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AjudaToolStripMenuItem1, Me.ToolStripMenuItem3, Me.ToolStripSeparator3, Me.ToolStripMenuItem4, Me.ToolStripSeparator4, Me.ToolStripMenuItem2, Me.SobreORodaDentadaToolStripMenuItem})
        Me.AjudaToolStripMenuItem.Name = "AjudaToolStripMenuItem"
        Me.AjudaToolStripMenuItem.Size = New System.Drawing.Size(50, 20)
        Me.AjudaToolStripMenuItem.Text = "Ajuda"
        '
        'AjudaToolStripMenuItem1
        '
        Me.AjudaToolStripMenuItem1.Name = "AjudaToolStripMenuItem1"
        Me.AjudaToolStripMenuItem1.Size = New System.Drawing.Size(190, 22)
        Me.AjudaToolStripMenuItem1.Text = "Ajuda"
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(190, 22)
        Me.ToolStripMenuItem3.Text = "Legenda de cores"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(187, 6)
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Size = New System.Drawing.Size(190, 22)
        Me.ToolStripMenuItem4.Text = "Licenças"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(187, 6)
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(190, 22)
        Me.ToolStripMenuItem2.Text = "Contrato de uso"
        '
        'SobreORodaDentadaToolStripMenuItem
        '
        Me.SobreORodaDentadaToolStripMenuItem.Name = "SobreORodaDentadaToolStripMenuItem"
        Me.SobreORodaDentadaToolStripMenuItem.Size = New System.Drawing.Size(190, 22)
        Me.SobreORodaDentadaToolStripMenuItem.Text = "Sobre o Roda dentada"
        '
        'SaveFileDialog1
        '
        Me.SaveFileDialog1.DefaultExt = "rdt"
        Me.SaveFileDialog1.FileName = "c:\temp\roda.rdt"
        Me.SaveFileDialog1.Filter = """roda|*.rdt|Todos os arquivos|*.*"""
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.DefaultExt = "rdt"
        Me.OpenFileDialog1.FileName = "roda.rdt"
        Me.OpenFileDialog1.Filter = """roda|*.rdt|Todos os arquivos|*.*"""
        '
        'PrintPreviewDialog1
        '
        Me.PrintPreviewDialog1.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialog1.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialog1.ClientSize = New System.Drawing.Size(400, 300)
        Me.PrintPreviewDialog1.Document = Me.PrintDocument1
        Me.PrintPreviewDialog1.Enabled = True
        Me.PrintPreviewDialog1.Icon = CType(resources.GetObject("PrintPreviewDialog1.Icon"), System.Drawing.Icon)
        Me.PrintPreviewDialog1.Name = "PrintPreviewDialog1"
        Me.PrintPreviewDialog1.Visible = False
        '
        'demotxt
        '
        Me.demotxt.AutoSize = True
        Me.demotxt.BackColor = System.Drawing.Color.Transparent
        Me.demotxt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.demotxt.ForeColor = System.Drawing.Color.OrangeRed
        Me.demotxt.Location = New System.Drawing.Point(719, 34)
        Me.demotxt.Name = "demotxt"
        Me.demotxt.Size = New System.Drawing.Size(161, 16)
        Me.demotxt.TabIndex = 23
        Me.demotxt.Text = "Versão de demonstração"
        Me.demotxt.Visible = False
        '
        'GroupBox3
        '
        Me.GroupBox3.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox3.Controls.Add(Me.CheckBox2)
        Me.GroupBox3.Controls.Add(Me.LOGinicio)
        Me.GroupBox3.Controls.Add(Me.analisegeo)
        Me.GroupBox3.Controls.Add(Me.Label24)
        Me.GroupBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.GroupBox3.Location = New System.Drawing.Point(708, 490)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(178, 68)
        Me.GroupBox3.TabIndex = 24
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Auxiliar"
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
        'LOGinicio
        '
        Me.LOGinicio.AutoSize = True
        Me.HelpProvider1.SetHelpString(Me.LOGinicio, "Abre a janela de log para o usuário poder fazer anotações sobre o seu cálculo.")
        Me.LOGinicio.Location = New System.Drawing.Point(6, 43)
        Me.LOGinicio.Name = "LOGinicio"
        Me.HelpProvider1.SetShowHelp(Me.LOGinicio, True)
        Me.LOGinicio.Size = New System.Drawing.Size(132, 21)
        Me.LOGinicio.TabIndex = 19
        Me.LOGinicio.Text = "Notas do cálculo"
        Me.LOGinicio.UseVisualStyleBackColor = True
        '
        'analisegeo
        '
        Me.analisegeo.AutoSize = True
        Me.HelpProvider1.SetHelpString(Me.analisegeo, "Abre a janela de análise geométrica do desenho da engrenagem.")
        Me.analisegeo.Location = New System.Drawing.Point(6, 22)
        Me.analisegeo.Name = "analisegeo"
        Me.HelpProvider1.SetShowHelp(Me.analisegeo, True)
        Me.analisegeo.Size = New System.Drawing.Size(122, 21)
        Me.analisegeo.TabIndex = 18
        Me.analisegeo.Text = "Janela Preview"
        Me.analisegeo.UseVisualStyleBackColor = True
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(23, 96)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(0, 17)
        Me.Label24.TabIndex = 2
        '
        'virg
        '
        Me.virg.Location = New System.Drawing.Point(198, 641)
        Me.virg.Name = "virg"
        Me.virg.Size = New System.Drawing.Size(44, 20)
        Me.virg.TabIndex = 22
        Me.virg.Visible = False
        '
        'PageSetupDialog1
        '
        Me.PageSetupDialog1.Document = Me.PrintDocument1
        '
        'Sair
        '
        Me.Sair.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Sair.ForeColor = System.Drawing.Color.Black
        Me.HelpProvider1.SetHelpString(Me.Sair, resources.GetString("Sair.HelpString"))
        Me.Sair.Location = New System.Drawing.Point(741, 644)
        Me.Sair.Name = "Sair"
        Me.HelpProvider1.SetShowHelp(Me.Sair, True)
        Me.Sair.Size = New System.Drawing.Size(115, 34)
        Me.Sair.TabIndex = 33
        Me.Sair.Text = "Sair"
        Me.Sair.UseVisualStyleBackColor = True
        '
        'titulo
        '
        Me.titulo.AutoSize = True
        Me.titulo.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.titulo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.titulo.Location = New System.Drawing.Point(12, 28)
        Me.titulo.Name = "titulo"
        Me.titulo.Size = New System.Drawing.Size(422, 24)
        Me.titulo.TabIndex = 25
        Me.titulo.Text = "Engrenagens cilíndricas - Externa x Externa"
        '
        'GroupBox4
        '
        Me.GroupBox4.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox4.Controls.Add(Me.PictureBox9)
        Me.GroupBox4.Controls.Add(Me.PictureBox8)
        Me.GroupBox4.Controls.Add(Me.PictureBox3)
        Me.GroupBox4.Controls.Add(Me.PictureBox4)
        Me.GroupBox4.Controls.Add(Me.PictureBox2)
        Me.GroupBox4.Controls.Add(Me.PictureBox5)
        Me.GroupBox4.Controls.Add(Me.PictureBox6)
        Me.GroupBox4.Controls.Add(Me.PictureBox7)
        Me.GroupBox4.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.GroupBox4.Location = New System.Drawing.Point(483, 489)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(218, 202)
        Me.GroupBox4.TabIndex = 32
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Definições"
        '
        'PictureBox9
        '
        Me.PictureBox9.BackColor = System.Drawing.Color.White
        Me.PictureBox9.Image = My.Resources.Resources.Entre_pinos_int_IMPARES
        Me.PictureBox9.Location = New System.Drawing.Point(8, 20)
        Me.PictureBox9.Name = "PictureBox9"
        Me.PictureBox9.Size = New System.Drawing.Size(200, 168)
        Me.PictureBox9.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox9.TabIndex = 34
        Me.PictureBox9.TabStop = False
        Me.PictureBox9.Visible = False
        '
        'PictureBox8
        '
        Me.PictureBox8.BackColor = System.Drawing.Color.White
        Me.PictureBox8.Image = My.Resources.Resources.Sobre_pinos_ext_IMPARES
        Me.PictureBox8.Location = New System.Drawing.Point(8, 20)
        Me.PictureBox8.Name = "PictureBox8"
        Me.PictureBox8.Size = New System.Drawing.Size(200, 168)
        Me.PictureBox8.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox8.TabIndex = 33
        Me.PictureBox8.TabStop = False
        Me.PictureBox8.Visible = False
        '
        'PictureBox3
        '
        Me.PictureBox3.BackColor = System.Drawing.Color.White
        Me.PictureBox3.Image = My.Resources.Resources.Sobre_pinos_ext_PARES
        Me.PictureBox3.Location = New System.Drawing.Point(8, 20)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(200, 168)
        Me.PictureBox3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox3.TabIndex = 27
        Me.PictureBox3.TabStop = False
        Me.PictureBox3.Visible = False
        '
        'PictureBox4
        '
        Me.PictureBox4.BackColor = System.Drawing.Color.White
        Me.PictureBox4.Image = My.Resources.Resources.Entre_pinos_int_PARES
        Me.PictureBox4.Location = New System.Drawing.Point(8, 20)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(200, 168)
        Me.PictureBox4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox4.TabIndex = 28
        Me.PictureBox4.TabStop = False
        Me.PictureBox4.Visible = False
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.White
        Me.PictureBox2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PictureBox2.Image = My.Resources.Resources.W1
        Me.PictureBox2.Location = New System.Drawing.Point(8, 20)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(200, 168)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox2.TabIndex = 26
        Me.PictureBox2.TabStop = False
        Me.PictureBox2.Visible = False
        '
        'PictureBox5
        '
        Me.PictureBox5.BackColor = System.Drawing.Color.White
        Me.PictureBox5.Image = My.Resources.Resources.addendum
        Me.PictureBox5.Location = New System.Drawing.Point(8, 20)
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.Size = New System.Drawing.Size(200, 168)
        Me.PictureBox5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox5.TabIndex = 29
        Me.PictureBox5.TabStop = False
        Me.PictureBox5.Visible = False
        '
        'PictureBox6
        '
        Me.PictureBox6.BackColor = System.Drawing.Color.White
        Me.PictureBox6.Image = My.Resources.Resources.Dedendum
        Me.PictureBox6.Location = New System.Drawing.Point(8, 20)
        Me.PictureBox6.Name = "PictureBox6"
        Me.PictureBox6.Size = New System.Drawing.Size(200, 168)
        Me.PictureBox6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox6.TabIndex = 30
        Me.PictureBox6.TabStop = False
        Me.PictureBox6.Visible = False
        '
        'PictureBox7
        '
        Me.PictureBox7.BackColor = System.Drawing.Color.White
        Me.PictureBox7.Image = My.Resources.Resources.RPD
        Me.PictureBox7.Location = New System.Drawing.Point(8, 20)
        Me.PictureBox7.Name = "PictureBox7"
        Me.PictureBox7.Size = New System.Drawing.Size(200, 168)
        Me.PictureBox7.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox7.TabIndex = 31
        Me.PictureBox7.TabStop = False
        Me.PictureBox7.Visible = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Cursor = System.Windows.Forms.Cursors.No
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(714, 570)
        Me.PictureBox1.MaximumSize = New System.Drawing.Size(451, 189)
        Me.PictureBox1.MinimumSize = New System.Drawing.Size(1, 1)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(164, 68)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 21
        Me.PictureBox1.TabStop = False
        '
        'SaveFileDialog2
        '
        Me.SaveFileDialog2.Filter = """roda|*.txt|Todos os arquivos|*.*"""
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.ForeColor = System.Drawing.Color.OrangeRed
        Me.Label30.Location = New System.Drawing.Point(659, 34)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(15, 16)
        Me.Label30.TabIndex = 34
        Me.Label30.Text = " -"
        Me.Label30.Visible = False
        '
        'Folha1
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.MidnightBlue
        Me.ClientSize = New System.Drawing.Size(897, 698)
        Me.Controls.Add(Me.Label30)
        Me.Controls.Add(Me.Sair)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.titulo)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.demotxt)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.virg)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Usinagem)
        Me.Controls.Add(Me.Entrada)
        Me.Controls.Add(Me.MenuStrip1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.HelpButton = True
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.MaximizeBox = False
        Me.MinimumSize = New System.Drawing.Size(912, 660)
        Me.Name = "Folha1"
        Me.Text = "Roda dentada V2 - Cálculo de Engrenagens"
        Me.Entrada.ResumeLayout(False)
        Me.Entrada.PerformLayout()
        Me.Usinagem.ResumeLayout(False)
        Me.Usinagem.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        CType(Me.PictureBox9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
