Partial Class Invo
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Invo))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.RBDiscodesb = New System.Windows.Forms.RadioButton()
        Me.RBF162desb = New System.Windows.Forms.RadioButton()
        Me.RBF161desb = New System.Windows.Forms.RadioButton()
        Me.AVANCOdesbc = New System.Windows.Forms.TextBox()
        Me.RPMdesbc = New System.Windows.Forms.TextBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.DesbdiscoCheckBox1 = New System.Windows.Forms.CheckBox()
        Me.RcferrDc = New System.Windows.Forms.TextBox()
        Me.LferrDc = New System.Windows.Forms.TextBox()
        Me.DferrDc = New System.Windows.Forms.TextBox()
        Me.D162Dc = New System.Windows.Forms.ComboBox()
        Me.Rcferrc = New System.Windows.Forms.TextBox()
        Me.Lferrc = New System.Windows.Forms.TextBox()
        Me.Dferrc = New System.Windows.Forms.TextBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Sobre_corteFc = New System.Windows.Forms.TextBox()
        Me.GroupDESB11 = New System.Windows.Forms.GroupBox()
        Me.DUeixoB1c = New System.Windows.Forms.TextBox()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.OPD3 = New System.Windows.Forms.RadioButton()
        Me.OPD2 = New System.Windows.Forms.RadioButton()
        Me.OPD1 = New System.Windows.Forms.RadioButton()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.SobremetalDc = New System.Windows.Forms.TextBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Passo_latc = New System.Windows.Forms.TextBox()
        Me.DUDesbIncl1c = New System.Windows.Forms.TextBox()
        Me.Prof162c = New System.Windows.Forms.TextBox()
        Me.Passo_usic = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Sobre_cortec = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Compr_rodac = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Distsegc = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Ndivusic = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Canal_central = New System.Windows.Forms.CheckBox()
        Me.FolgaRCc = New System.Windows.Forms.TextBox()
        Me.DUIc = New System.Windows.Forms.TextBox()
        Me.Dlimusic = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.AFferrc = New System.Windows.Forms.TextBox()
        Me.Zinic = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.mostr_CNC = New System.Windows.Forms.CheckBox()
        Me.Criar_CNC = New System.Windows.Forms.Button()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.RadioButton2 = New System.Windows.Forms.RadioButton()
        Me.RadioButton1 = New System.Windows.Forms.RadioButton()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.PlanoF5X = New System.Windows.Forms.RadioButton()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Planoyzx = New System.Windows.Forms.RadioButton()
        Me.Planoxyz = New System.Windows.Forms.RadioButton()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.IncrementalOPT = New System.Windows.Forms.CheckBox()
        Me.EixoB = New System.Windows.Forms.RadioButton()
        Me.InvEixoAng = New System.Windows.Forms.CheckBox()
        Me.EixoC = New System.Windows.Forms.RadioButton()
        Me.EixoA = New System.Windows.Forms.RadioButton()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.InvEixoAngHel = New System.Windows.Forms.CheckBox()
        Me.EixoBHel = New System.Windows.Forms.RadioButton()
        Me.EixoCHel = New System.Windows.Forms.RadioButton()
        Me.EixoAHel = New System.Windows.Forms.RadioButton()
        Me.senthelesq = New System.Windows.Forms.RadioButton()
        Me.sentheldir = New System.Windows.Forms.RadioButton()
        Me.EixoB_helc = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.HelpProviderinvo = New System.Windows.Forms.HelpProvider()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.ArquivoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AbrirToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SalvarToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SalvarComoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SairToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FerramentasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OpçõesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MáquinaCNCToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GrobSiemens840DToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MazakIntegrexToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MazakVariaxisToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FresadoraCNCISOToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CustomizadaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MazakVariaxisJ300ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MazakIntegrexI300ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OkumaMultusU300ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.D162c = New System.Windows.Forms.ComboBox()
        Me.AVANCOacabc = New System.Windows.Forms.TextBox()
        Me.RPMacabc = New System.Windows.Forms.TextBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.RBdisco = New System.Windows.Forms.RadioButton()
        Me.RBF162 = New System.Windows.Forms.RadioButton()
        Me.RBF161 = New System.Windows.Forms.RadioButton()
        Me.GroupBox9 = New System.Windows.Forms.GroupBox()
        Me.PictureBox12 = New System.Windows.Forms.PictureBox()
        Me.PictureBox11 = New System.Windows.Forms.PictureBox()
        Me.PictureBox10 = New System.Windows.Forms.PictureBox()
        Me.PictureBox9 = New System.Windows.Forms.PictureBox()
        Me.PictureBox8 = New System.Windows.Forms.PictureBox()
        Me.PB5 = New System.Windows.Forms.PictureBox()
        Me.PictureBox7 = New System.Windows.Forms.PictureBox()
        Me.PictureBox6 = New System.Windows.Forms.PictureBox()
        Me.PictureBox5 = New System.Windows.Forms.PictureBox()
        Me.ODP2pic = New System.Windows.Forms.PictureBox()
        Me.ODP1pic = New System.Windows.Forms.PictureBox()
        Me.PictureOKUMA13 = New System.Windows.Forms.PictureBox()
        Me.SaveFileDialog2 = New System.Windows.Forms.SaveFileDialog()
        Me.OpenFileDialog2 = New System.Windows.Forms.OpenFileDialog()
        Me.GroupBox10 = New System.Windows.Forms.GroupBox()
        Me.analisegeo = New System.Windows.Forms.CheckBox()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupDESB11.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox7.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        CType(Me.PictureBox12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PB5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ODP2pic, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ODP1pic, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureOKUMA13, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox10.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(10, 95)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(44, 17)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Diâm."
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(10, 120)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(41, 17)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Larg."
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(10, 145)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(37, 17)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Raio"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(13, 19)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(203, 17)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "Diâmetro limite do acabamento"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.RBDiscodesb)
        Me.GroupBox1.Controls.Add(Me.RBF162desb)
        Me.GroupBox1.Controls.Add(Me.RBF161desb)
        Me.GroupBox1.Controls.Add(Me.AVANCOdesbc)
        Me.GroupBox1.Controls.Add(Me.RPMdesbc)
        Me.GroupBox1.Controls.Add(Me.Label27)
        Me.GroupBox1.Controls.Add(Me.Label26)
        Me.GroupBox1.Controls.Add(Me.DesbdiscoCheckBox1)
        Me.GroupBox1.Controls.Add(Me.RcferrDc)
        Me.GroupBox1.Controls.Add(Me.LferrDc)
        Me.GroupBox1.Controls.Add(Me.DferrDc)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.D162Dc)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.GroupBox1.Location = New System.Drawing.Point(12, 60)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(182, 224)
        Me.GroupBox1.TabIndex = 4
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Desbaste"
        '
        'RBDiscodesb
        '
        Me.RBDiscodesb.AutoSize = True
        Me.RBDiscodesb.Location = New System.Drawing.Point(13, 65)
        Me.RBDiscodesb.Name = "RBDiscodesb"
        Me.RBDiscodesb.Size = New System.Drawing.Size(119, 21)
        Me.RBDiscodesb.TabIndex = 17
        Me.RBDiscodesb.Text = "Fresa de disco"
        Me.RBDiscodesb.UseVisualStyleBackColor = True
        '
        'RBF162desb
        '
        Me.RBF162desb.AutoSize = True
        Me.RBF162desb.Location = New System.Drawing.Point(82, 42)
        Me.RBF162desb.Name = "RBF162desb"
        Me.RBF162desb.Size = New System.Drawing.Size(50, 21)
        Me.RBF162desb.TabIndex = 16
        Me.RBF162desb.Text = "162"
        Me.RBF162desb.UseVisualStyleBackColor = True
        '
        'RBF161desb
        '
        Me.RBF161desb.AutoSize = True
        Me.RBF161desb.Checked = True
        Me.RBF161desb.Location = New System.Drawing.Point(14, 42)
        Me.RBF161desb.Name = "RBF161desb"
        Me.RBF161desb.Size = New System.Drawing.Size(50, 21)
        Me.RBF161desb.TabIndex = 15
        Me.RBF161desb.TabStop = True
        Me.RBF161desb.Text = "161"
        Me.RBF161desb.UseVisualStyleBackColor = True
        '
        'AVANCOdesbc
        '
        Me.AVANCOdesbc.Location = New System.Drawing.Point(94, 192)
        Me.AVANCOdesbc.Name = "AVANCOdesbc"
        Me.AVANCOdesbc.Size = New System.Drawing.Size(80, 23)
        Me.AVANCOdesbc.TabIndex = 14
        Me.AVANCOdesbc.Text = "500"
        Me.AVANCOdesbc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'RPMdesbc
        '
        Me.RPMdesbc.Location = New System.Drawing.Point(94, 167)
        Me.RPMdesbc.Name = "RPMdesbc"
        Me.RPMdesbc.Size = New System.Drawing.Size(80, 23)
        Me.RPMdesbc.TabIndex = 13
        Me.RPMdesbc.Text = "1700"
        Me.RPMdesbc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(14, 195)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(55, 17)
        Me.Label27.TabIndex = 12
        Me.Label27.Text = "Avanço"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(14, 170)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(38, 17)
        Me.Label26.TabIndex = 11
        Me.Label26.Text = "RPM"
        '
        'DesbdiscoCheckBox1
        '
        Me.DesbdiscoCheckBox1.AutoSize = True
        Me.DesbdiscoCheckBox1.Checked = True
        Me.DesbdiscoCheckBox1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.DesbdiscoCheckBox1.Location = New System.Drawing.Point(14, 21)
        Me.DesbdiscoCheckBox1.Name = "DesbdiscoCheckBox1"
        Me.DesbdiscoCheckBox1.Size = New System.Drawing.Size(92, 21)
        Me.DesbdiscoCheckBox1.TabIndex = 10
        Me.DesbdiscoCheckBox1.Text = "Desbastar"
        Me.DesbdiscoCheckBox1.UseVisualStyleBackColor = True
        '
        'RcferrDc
        '
        Me.RcferrDc.Location = New System.Drawing.Point(94, 142)
        Me.RcferrDc.Name = "RcferrDc"
        Me.RcferrDc.Size = New System.Drawing.Size(80, 23)
        Me.RcferrDc.TabIndex = 8
        Me.RcferrDc.Text = "0"
        Me.RcferrDc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LferrDc
        '
        Me.LferrDc.Location = New System.Drawing.Point(94, 117)
        Me.LferrDc.Name = "LferrDc"
        Me.LferrDc.Size = New System.Drawing.Size(80, 23)
        Me.LferrDc.TabIndex = 7
        Me.LferrDc.Text = "1,5"
        Me.LferrDc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'DferrDc
        '
        Me.DferrDc.BackColor = System.Drawing.SystemColors.Window
        Me.DferrDc.Location = New System.Drawing.Point(94, 91)
        Me.DferrDc.Name = "DferrDc"
        Me.DferrDc.Size = New System.Drawing.Size(80, 23)
        Me.DferrDc.TabIndex = 6
        Me.DferrDc.Text = "66"
        Me.DferrDc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'D162Dc
        '
        Me.D162Dc.FormattingEnabled = True
        Me.D162Dc.Items.AddRange(New Object() {"90", "120"})
        Me.D162Dc.Location = New System.Drawing.Point(94, 90)
        Me.D162Dc.Name = "D162Dc"
        Me.D162Dc.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.D162Dc.Size = New System.Drawing.Size(80, 25)
        Me.D162Dc.TabIndex = 21
        Me.D162Dc.Visible = False
        '
        'Rcferrc
        '
        Me.Rcferrc.Location = New System.Drawing.Point(100, 142)
        Me.Rcferrc.Name = "Rcferrc"
        Me.Rcferrc.Size = New System.Drawing.Size(80, 23)
        Me.Rcferrc.TabIndex = 5
        Me.Rcferrc.Text = "0"
        Me.Rcferrc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Lferrc
        '
        Me.Lferrc.Location = New System.Drawing.Point(100, 117)
        Me.Lferrc.Name = "Lferrc"
        Me.Lferrc.Size = New System.Drawing.Size(80, 23)
        Me.Lferrc.TabIndex = 4
        Me.Lferrc.Text = "1,5"
        Me.Lferrc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Dferrc
        '
        Me.Dferrc.Location = New System.Drawing.Point(100, 92)
        Me.Dferrc.Name = "Dferrc"
        Me.Dferrc.Size = New System.Drawing.Size(80, 23)
        Me.Dferrc.TabIndex = 3
        Me.Dferrc.Text = "66"
        Me.Dferrc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Sobre_corteFc)
        Me.GroupBox2.Controls.Add(Me.GroupDESB11)
        Me.GroupBox2.Controls.Add(Me.Passo_usic)
        Me.GroupBox2.Controls.Add(Me.Label19)
        Me.GroupBox2.Controls.Add(Me.Sobre_cortec)
        Me.GroupBox2.Controls.Add(Me.Label18)
        Me.GroupBox2.Controls.Add(Me.Compr_rodac)
        Me.GroupBox2.Controls.Add(Me.Label17)
        Me.GroupBox2.Controls.Add(Me.Distsegc)
        Me.GroupBox2.Controls.Add(Me.Label16)
        Me.GroupBox2.Controls.Add(Me.Ndivusic)
        Me.GroupBox2.Controls.Add(Me.Label8)
        Me.GroupBox2.Controls.Add(Me.Canal_central)
        Me.GroupBox2.Controls.Add(Me.FolgaRCc)
        Me.GroupBox2.Controls.Add(Me.DUIc)
        Me.GroupBox2.Controls.Add(Me.Dlimusic)
        Me.GroupBox2.Controls.Add(Me.Label7)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.GroupBox2.Location = New System.Drawing.Point(12, 283)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(379, 360)
        Me.GroupBox2.TabIndex = 5
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Usinagem"
        '
        'Sobre_corteFc
        '
        Me.HelpProviderinvo.SetHelpString(Me.Sobre_corteFc, resources.GetString("Sobre_corteFc.HelpString"))
        Me.Sobre_corteFc.Location = New System.Drawing.Point(288, 141)
        Me.Sobre_corteFc.Name = "Sobre_corteFc"
        Me.HelpProviderinvo.SetShowHelp(Me.Sobre_corteFc, True)
        Me.Sobre_corteFc.Size = New System.Drawing.Size(80, 23)
        Me.Sobre_corteFc.TabIndex = 33
        Me.Sobre_corteFc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'GroupDESB11
        '
        Me.GroupDESB11.BackColor = System.Drawing.Color.MidnightBlue
        Me.GroupDESB11.Controls.Add(Me.DUeixoB1c)
        Me.GroupDESB11.Controls.Add(Me.Button3)
        Me.GroupDESB11.Controls.Add(Me.Label34)
        Me.GroupDESB11.Controls.Add(Me.Label33)
        Me.GroupDESB11.Controls.Add(Me.OPD3)
        Me.GroupDESB11.Controls.Add(Me.OPD2)
        Me.GroupDESB11.Controls.Add(Me.OPD1)
        Me.GroupDESB11.Controls.Add(Me.Label32)
        Me.GroupDESB11.Controls.Add(Me.Label25)
        Me.GroupDESB11.Controls.Add(Me.SobremetalDc)
        Me.GroupDESB11.Controls.Add(Me.Label23)
        Me.GroupDESB11.Controls.Add(Me.Label12)
        Me.GroupDESB11.Controls.Add(Me.Passo_latc)
        Me.GroupDESB11.Controls.Add(Me.DUDesbIncl1c)
        Me.GroupDESB11.Controls.Add(Me.Prof162c)
        Me.GroupDESB11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupDESB11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.GroupDESB11.Location = New System.Drawing.Point(6, 238)
        Me.GroupDESB11.Name = "GroupDESB11"
        Me.GroupDESB11.Size = New System.Drawing.Size(367, 117)
        Me.GroupDESB11.TabIndex = 32
        Me.GroupDESB11.TabStop = False
        Me.GroupDESB11.Text = "Desbaste"
        '
        'DUeixoB1c
        '
        Me.HelpProviderinvo.SetHelpString(Me.DUeixoB1c, "Valor do sobremetal para o desbaste do dente. É considerado para o flanco do dente" & _
        " e para o diâmetro interno. ")
        Me.DUeixoB1c.Location = New System.Drawing.Point(282, 40)
        Me.DUeixoB1c.Name = "DUeixoB1c"
        Me.HelpProviderinvo.SetShowHelp(Me.DUeixoB1c, True)
        Me.DUeixoB1c.Size = New System.Drawing.Size(80, 22)
        Me.DUeixoB1c.TabIndex = 46
        Me.DUeixoB1c.Text = "0"
        Me.DUeixoB1c.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.DUeixoB1c.Visible = False
        '
        'Button3
        '
        Me.Button3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button3.ForeColor = System.Drawing.Color.Black
        Me.Button3.Location = New System.Drawing.Point(192, 14)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(76, 48)
        Me.Button3.TabIndex = 44
        Me.Button3.Text = "Definir"
        Me.Button3.UseVisualStyleBackColor = True
        Me.Button3.Visible = False
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(9, 18)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(144, 16)
        Me.Label34.TabIndex = 43
        Me.Label34.Text = "Diâmetro da usinagem"
        Me.Label34.Visible = False
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(9, 43)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(128, 16)
        Me.Label33.TabIndex = 42
        Me.Label33.Text = "Inclinação do eixo B"
        Me.Label33.Visible = False
        '
        'OPD3
        '
        Me.OPD3.AutoSize = True
        Me.OPD3.Location = New System.Drawing.Point(249, 88)
        Me.OPD3.Name = "OPD3"
        Me.OPD3.Size = New System.Drawing.Size(92, 20)
        Me.OPD3.TabIndex = 41
        Me.OPD3.Text = "B Inclinado"
        Me.OPD3.UseVisualStyleBackColor = True
        '
        'OPD2
        '
        Me.OPD2.AutoSize = True
        Me.OPD2.Checked = True
        Me.OPD2.Location = New System.Drawing.Point(125, 88)
        Me.OPD2.Name = "OPD2"
        Me.OPD2.Size = New System.Drawing.Size(104, 20)
        Me.OPD2.TabIndex = 40
        Me.OPD2.TabStop = True
        Me.OPD2.Text = "Lateralmente"
        Me.OPD2.UseVisualStyleBackColor = True
        '
        'OPD1
        '
        Me.OPD1.AutoSize = True
        Me.OPD1.Location = New System.Drawing.Point(12, 88)
        Me.OPD1.Name = "OPD1"
        Me.OPD1.Size = New System.Drawing.Size(102, 20)
        Me.OPD1.TabIndex = 39
        Me.OPD1.Text = "1a. no centro"
        Me.OPD1.UseVisualStyleBackColor = True
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(9, 68)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(218, 16)
        Me.Label32.TabIndex = 38
        Me.Label32.Text = "Ordem das passadas de desbaste"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(11, 18)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(204, 16)
        Me.Label25.TabIndex = 36
        Me.Label25.Text = "Prof. das passadas de desbaste"
        Me.Label25.Visible = False
        '
        'SobremetalDc
        '
        Me.HelpProviderinvo.SetHelpString(Me.SobremetalDc, "Valor do sobremetal para o desbaste do dente. É considerado para o flanco do dente" & _
        " e para o diâmetro interno. ")
        Me.SobremetalDc.Location = New System.Drawing.Point(282, 40)
        Me.SobremetalDc.Name = "SobremetalDc"
        Me.HelpProviderinvo.SetShowHelp(Me.SobremetalDc, True)
        Me.SobremetalDc.Size = New System.Drawing.Size(80, 22)
        Me.SobremetalDc.TabIndex = 35
        Me.SobremetalDc.Text = "0"
        Me.SobremetalDc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(9, 43)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(208, 16)
        Me.Label23.TabIndex = 34
        Me.Label23.Text = "Sobremetal deixado no desbaste"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(9, 18)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(178, 16)
        Me.Label12.TabIndex = 32
        Me.Label12.Text = "Passo lateral para desbaste"
        '
        'Passo_latc
        '
        Me.HelpProviderinvo.SetHelpString(Me.Passo_latc, "Deslocamento lateral da ferramenta para o desbaste do vão do dente. Este valor dev" & _
        "e ser menor que a largura da ferramenta de desbaste.")
        Me.Passo_latc.Location = New System.Drawing.Point(282, 15)
        Me.Passo_latc.Name = "Passo_latc"
        Me.HelpProviderinvo.SetShowHelp(Me.Passo_latc, True)
        Me.Passo_latc.Size = New System.Drawing.Size(81, 22)
        Me.Passo_latc.TabIndex = 33
        Me.Passo_latc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'DUDesbIncl1c
        '
        Me.HelpProviderinvo.SetHelpString(Me.DUDesbIncl1c, "Valor do sobremetal para o desbaste do dente. É considerado para o flanco do dente" & _
        " e para o diâmetro interno. ")
        Me.DUDesbIncl1c.Location = New System.Drawing.Point(282, 15)
        Me.DUDesbIncl1c.Name = "DUDesbIncl1c"
        Me.HelpProviderinvo.SetShowHelp(Me.DUDesbIncl1c, True)
        Me.DUDesbIncl1c.Size = New System.Drawing.Size(80, 22)
        Me.DUDesbIncl1c.TabIndex = 45
        Me.DUDesbIncl1c.Text = "0"
        Me.DUDesbIncl1c.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.DUDesbIncl1c.Visible = False
        '
        'Prof162c
        '
        Me.HelpProviderinvo.SetHelpString(Me.Prof162c, "Valor do sobremetal para o desbaste do dente. É considerado para o flanco do dente" & _
        " e para o diâmetro interno. ")
        Me.Prof162c.Location = New System.Drawing.Point(282, 15)
        Me.Prof162c.Name = "Prof162c"
        Me.HelpProviderinvo.SetShowHelp(Me.Prof162c, True)
        Me.Prof162c.Size = New System.Drawing.Size(80, 22)
        Me.Prof162c.TabIndex = 37
        Me.Prof162c.Text = "0"
        Me.Prof162c.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Prof162c.Visible = False
        '
        'Passo_usic
        '
        Me.HelpProviderinvo.SetHelpString(Me.Passo_usic, "Deslocamento da ferramenta na direção do comprimento da engrenagem. Após completar" & _
        " a usinagem do dente a ferramenta desloca esse valor para a próxima passada.")
        Me.Passo_usic.Location = New System.Drawing.Point(288, 191)
        Me.Passo_usic.Name = "Passo_usic"
        Me.HelpProviderinvo.SetShowHelp(Me.Passo_usic, True)
        Me.Passo_usic.Size = New System.Drawing.Size(80, 23)
        Me.Passo_usic.TabIndex = 25
        Me.Passo_usic.Text = "9"
        Me.Passo_usic.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(13, 194)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(225, 17)
        Me.Label19.TabIndex = 24
        Me.Label19.Text = "Passo longitudinal no acabamento"
        '
        'Sobre_cortec
        '
        Me.HelpProviderinvo.SetHelpString(Me.Sobre_cortec, resources.GetString("Sobre_cortec.HelpString"))
        Me.Sobre_cortec.Location = New System.Drawing.Point(205, 141)
        Me.Sobre_cortec.Name = "Sobre_cortec"
        Me.HelpProviderinvo.SetShowHelp(Me.Sobre_cortec, True)
        Me.Sobre_cortec.Size = New System.Drawing.Size(80, 23)
        Me.Sobre_cortec.TabIndex = 23
        Me.Sobre_cortec.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(14, 144)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(163, 17)
        Me.Label18.TabIndex = 22
        Me.Label18.Text = "Sobre corte inicial e final"
        '
        'Compr_rodac
        '
        Me.HelpProviderinvo.SetHelpString(Me.Compr_rodac, "Comprimento do dentado da engrenagem. Este valor é usado para calcular as distânci" & _
        "as de posicionamento para o desbaste e acabamento do dente.")
        Me.Compr_rodac.Location = New System.Drawing.Point(288, 116)
        Me.Compr_rodac.Name = "Compr_rodac"
        Me.HelpProviderinvo.SetShowHelp(Me.Compr_rodac, True)
        Me.Compr_rodac.Size = New System.Drawing.Size(80, 23)
        Me.Compr_rodac.TabIndex = 21
        Me.Compr_rodac.Text = "20"
        Me.Compr_rodac.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(14, 119)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(149, 17)
        Me.Label17.TabIndex = 20
        Me.Label17.Text = "Comprimento da Roda"
        '
        'Distsegc
        '
        Me.HelpProviderinvo.SetHelpString(Me.Distsegc, "Distância de segurança em torno do diâmetro externo da engrenagem para posicioname" & _
        "ntos em rápido da ferramenta.")
        Me.Distsegc.Location = New System.Drawing.Point(288, 91)
        Me.Distsegc.Name = "Distsegc"
        Me.HelpProviderinvo.SetShowHelp(Me.Distsegc, True)
        Me.Distsegc.Size = New System.Drawing.Size(80, 23)
        Me.Distsegc.TabIndex = 19
        Me.Distsegc.Text = "20"
        Me.Distsegc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(14, 94)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(157, 17)
        Me.Label16.TabIndex = 18
        Me.Label16.Text = "Distância de segurança"
        '
        'Ndivusic
        '
        Me.HelpProviderinvo.SetHelpString(Me.Ndivusic, "Este valor determina a precisão da curva gerada na usinagem. O valor colocado aqu" & _
        "i é o número de movimentos que a máquina CNC fará para percorrer o perfil do fla" & _
        "nco do dente.")
        Me.Ndivusic.Location = New System.Drawing.Point(288, 166)
        Me.Ndivusic.Name = "Ndivusic"
        Me.HelpProviderinvo.SetShowHelp(Me.Ndivusic, True)
        Me.Ndivusic.Size = New System.Drawing.Size(80, 23)
        Me.Ndivusic.TabIndex = 15
        Me.Ndivusic.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(14, 169)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(174, 17)
        Me.Label8.TabIndex = 14
        Me.Label8.Text = "Precisão (No. de divisões)"
        '
        'Canal_central
        '
        Me.Canal_central.AutoSize = True
        Me.Canal_central.Checked = True
        Me.Canal_central.CheckState = System.Windows.Forms.CheckState.Checked
        Me.HelpProviderinvo.SetHelpString(Me.Canal_central, "Usado para acabamento. Se estiver desligado a ferramenta usinará apenas o flanco " & _
        "do dente onde existe evolvente. Se ligado a ferramenta irá usinar o dente até o " & _
        "diâmetro interno da engrenagem.")
        Me.Canal_central.Location = New System.Drawing.Point(18, 216)
        Me.Canal_central.Name = "Canal_central"
        Me.HelpProviderinvo.SetShowHelp(Me.Canal_central, True)
        Me.Canal_central.Size = New System.Drawing.Size(246, 21)
        Me.Canal_central.TabIndex = 11
        Me.Canal_central.Text = "Incluir acabamento do pé do dente"
        Me.Canal_central.UseVisualStyleBackColor = True
        '
        'FolgaRCc
        '
        Me.HelpProviderinvo.SetHelpString(Me.FolgaRCc, "Valor de afastamento da ferramenta para recuo após a usinagem do último ponto do f" & _
        "lanco, perto do diâmetro interno. ")
        Me.FolgaRCc.Location = New System.Drawing.Point(288, 66)
        Me.FolgaRCc.Name = "FolgaRCc"
        Me.HelpProviderinvo.SetShowHelp(Me.FolgaRCc, True)
        Me.FolgaRCc.Size = New System.Drawing.Size(80, 23)
        Me.FolgaRCc.TabIndex = 10
        Me.FolgaRCc.Text = "0"
        Me.FolgaRCc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'DUIc
        '
        Me.HelpProviderinvo.SetHelpString(Me.DUIc, "Valor correspondente ao diâmetro interno da engrenagem.")
        Me.DUIc.Location = New System.Drawing.Point(288, 41)
        Me.DUIc.Name = "DUIc"
        Me.HelpProviderinvo.SetShowHelp(Me.DUIc, True)
        Me.DUIc.Size = New System.Drawing.Size(80, 23)
        Me.DUIc.TabIndex = 9
        Me.DUIc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Dlimusic
        '
        Me.HelpProviderinvo.SetHelpString(Me.Dlimusic, "A usinagem do flanco será feita até este diâmetro. Este valor é usado para que a u" & _
        "sinagem do dente não interfira com o raio do fundo.")
        Me.Dlimusic.Location = New System.Drawing.Point(288, 16)
        Me.Dlimusic.Name = "Dlimusic"
        Me.HelpProviderinvo.SetShowHelp(Me.Dlimusic, True)
        Me.Dlimusic.Size = New System.Drawing.Size(80, 23)
        Me.Dlimusic.TabIndex = 7
        Me.Dlimusic.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(14, 69)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(159, 17)
        Me.Label7.TabIndex = 6
        Me.Label7.Text = "Folga no recuo do corte"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(14, 44)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(217, 17)
        Me.Label6.TabIndex = 5
        Me.Label6.Text = "Usinar canal central até diâmetro"
        '
        'AFferrc
        '
        Me.AFferrc.Enabled = False
        Me.HelpProviderinvo.SetHelpString(Me.AFferrc, resources.GetString("AFferrc.HelpString"))
        Me.AFferrc.Location = New System.Drawing.Point(360, 38)
        Me.AFferrc.Name = "AFferrc"
        Me.HelpProviderinvo.SetShowHelp(Me.AFferrc, True)
        Me.AFferrc.Size = New System.Drawing.Size(25, 20)
        Me.AFferrc.TabIndex = 8
        Me.AFferrc.Text = "0"
        Me.AFferrc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.AFferrc.Visible = False
        '
        'Zinic
        '
        Me.HelpProviderinvo.SetHelpString(Me.Zinic, "Este campo permite que o usuário desloque o zero poeça do programa no sentido do e" & _
        "ixo central da usinagem. Deixado como 0 o programa entende que o zero peça está n" & _
        "a face da engrenagem.")
        Me.Zinic.Location = New System.Drawing.Point(167, 302)
        Me.Zinic.Name = "Zinic"
        Me.HelpProviderinvo.SetShowHelp(Me.Zinic, True)
        Me.Zinic.Size = New System.Drawing.Size(87, 23)
        Me.Zinic.TabIndex = 17
        Me.Zinic.Text = "0"
        Me.Zinic.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(10, 307)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(154, 17)
        Me.Label10.TabIndex = 16
        Me.Label10.Text = "Dist. face ao zero peça"
        '
        'mostr_CNC
        '
        Me.mostr_CNC.AutoSize = True
        Me.mostr_CNC.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mostr_CNC.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.mostr_CNC.Location = New System.Drawing.Point(401, 597)
        Me.mostr_CNC.Name = "mostr_CNC"
        Me.mostr_CNC.Size = New System.Drawing.Size(172, 21)
        Me.mostr_CNC.TabIndex = 6
        Me.mostr_CNC.Text = "Mostrar programa CNC"
        Me.mostr_CNC.UseVisualStyleBackColor = True
        '
        'Criar_CNC
        '
        Me.Criar_CNC.Enabled = False
        Me.Criar_CNC.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Criar_CNC.Location = New System.Drawing.Point(739, 598)
        Me.Criar_CNC.Name = "Criar_CNC"
        Me.Criar_CNC.Size = New System.Drawing.Size(152, 41)
        Me.Criar_CNC.TabIndex = 7
        Me.Criar_CNC.Text = "CNC - Acabamento"
        Me.Criar_CNC.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Label31)
        Me.GroupBox3.Controls.Add(Me.Label30)
        Me.GroupBox3.Controls.Add(Me.Label5)
        Me.GroupBox3.Controls.Add(Me.RadioButton2)
        Me.GroupBox3.Controls.Add(Me.RadioButton1)
        Me.GroupBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.GroupBox3.Location = New System.Drawing.Point(397, 45)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(210, 61)
        Me.GroupBox3.TabIndex = 8
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Roda"
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.Location = New System.Drawing.Point(92, 36)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(110, 15)
        Me.Label31.TabIndex = 7
        Me.Label31.Text = "baseado na roda 1"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(97, 33)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(0, 17)
        Me.Label30.TabIndex = 6
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(79, 18)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(127, 15)
        Me.Label5.TabIndex = 5
        Me.Label5.Text = "Fresamento evolvente"
        '
        'RadioButton2
        '
        Me.RadioButton2.AutoSize = True
        Me.RadioButton2.Enabled = False
        Me.RadioButton2.Location = New System.Drawing.Point(19, 36)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(72, 21)
        Me.RadioButton2.TabIndex = 1
        Me.RadioButton2.Text = "Roda 2"
        Me.RadioButton2.UseVisualStyleBackColor = True
        Me.RadioButton2.Visible = False
        '
        'RadioButton1
        '
        Me.RadioButton1.AutoSize = True
        Me.RadioButton1.Checked = True
        Me.RadioButton1.Location = New System.Drawing.Point(7, 24)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(72, 21)
        Me.RadioButton1.TabIndex = 0
        Me.RadioButton1.TabStop = True
        Me.RadioButton1.Text = "Roda 1"
        Me.RadioButton1.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.Location = New System.Drawing.Point(953, 777)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(112, 41)
        Me.Button1.TabIndex = 9
        Me.Button1.Text = "Sair"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Arial", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Red
        Me.Label9.Location = New System.Drawing.Point(60, 32)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(265, 29)
        Me.Label9.TabIndex = 10
        Me.Label9.Text = "Fresamento evolvente"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.Label22)
        Me.GroupBox4.Controls.Add(Me.PlanoF5X)
        Me.GroupBox4.Controls.Add(Me.PictureBox4)
        Me.GroupBox4.Controls.Add(Me.Label14)
        Me.GroupBox4.Controls.Add(Me.Label13)
        Me.GroupBox4.Controls.Add(Me.PictureBox2)
        Me.GroupBox4.Controls.Add(Me.PictureBox1)
        Me.GroupBox4.Controls.Add(Me.Planoyzx)
        Me.GroupBox4.Controls.Add(Me.Planoxyz)
        Me.GroupBox4.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.GroupBox4.Location = New System.Drawing.Point(397, 109)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(210, 280)
        Me.GroupBox4.TabIndex = 11
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Plano de trabalho e origem"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(141, 194)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(56, 17)
        Me.Label22.TabIndex = 10
        Me.Label22.Text = "âng = 0"
        '
        'PlanoF5X
        '
        Me.PlanoF5X.AutoSize = True
        Me.HelpProviderinvo.SetHelpString(Me.PlanoF5X, "Determina o plano de trabalho do programa CNC.")
        Me.PlanoF5X.Location = New System.Drawing.Point(15, 84)
        Me.PlanoF5X.Name = "PlanoF5X"
        Me.HelpProviderinvo.SetShowHelp(Me.PlanoF5X, True)
        Me.PlanoF5X.Size = New System.Drawing.Size(139, 21)
        Me.PlanoF5X.TabIndex = 9
        Me.PlanoF5X.TabStop = True
        Me.PlanoF5X.Text = "Fresadora 5 eixos"
        Me.PlanoF5X.UseVisualStyleBackColor = True
        '
        'PictureBox4
        '
        Me.PictureBox4.BackgroundImage = CType(resources.GetObject("PictureBox4.BackgroundImage"), System.Drawing.Image)
        Me.PictureBox4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox4.Location = New System.Drawing.Point(17, 111)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(122, 162)
        Me.PictureBox4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox4.TabIndex = 8
        Me.PictureBox4.TabStop = False
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(140, 191)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(41, 17)
        Me.Label14.TabIndex = 7
        Me.Label14.Text = "C = 0"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(141, 191)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(41, 17)
        Me.Label13.TabIndex = 6
        Me.Label13.Text = "A = 0"
        '
        'PictureBox2
        '
        Me.PictureBox2.BackgroundImage = CType(resources.GetObject("PictureBox2.BackgroundImage"), System.Drawing.Image)
        Me.PictureBox2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox2.Location = New System.Drawing.Point(18, 111)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(122, 162)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox2.TabIndex = 3
        Me.PictureBox2.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.BackgroundImage = CType(resources.GetObject("PictureBox1.BackgroundImage"), System.Drawing.Image)
        Me.PictureBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox1.ErrorImage = Nothing
        Me.PictureBox1.InitialImage = Nothing
        Me.PictureBox1.Location = New System.Drawing.Point(18, 111)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(117, 162)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 2
        Me.PictureBox1.TabStop = False
        '
        'Planoyzx
        '
        Me.Planoyzx.AutoSize = True
        Me.HelpProviderinvo.SetHelpString(Me.Planoyzx, "Determina o plano de trabalho do programa CNC.")
        Me.Planoyzx.Location = New System.Drawing.Point(15, 54)
        Me.Planoyzx.Name = "Planoyzx"
        Me.HelpProviderinvo.SetShowHelp(Me.Planoyzx, True)
        Me.Planoyzx.Size = New System.Drawing.Size(53, 21)
        Me.Planoyzx.TabIndex = 1
        Me.Planoyzx.TabStop = True
        Me.Planoyzx.Text = "YZX"
        Me.Planoyzx.UseVisualStyleBackColor = True
        '
        'Planoxyz
        '
        Me.Planoxyz.AutoSize = True
        Me.Planoxyz.Checked = True
        Me.HelpProviderinvo.SetHelpString(Me.Planoxyz, "Determina o plano de trabalho do programa CNC.")
        Me.Planoxyz.Location = New System.Drawing.Point(15, 24)
        Me.Planoxyz.Name = "Planoxyz"
        Me.HelpProviderinvo.SetShowHelp(Me.Planoxyz, True)
        Me.Planoxyz.Size = New System.Drawing.Size(53, 21)
        Me.Planoxyz.TabIndex = 0
        Me.Planoxyz.TabStop = True
        Me.Planoxyz.Text = "XYZ"
        Me.Planoxyz.UseVisualStyleBackColor = True
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(29, 274)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(194, 17)
        Me.Label11.TabIndex = 4
        Me.Label11.Text = "Zero peça no centro da roda."
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.IncrementalOPT)
        Me.GroupBox5.Controls.Add(Me.EixoB)
        Me.GroupBox5.Controls.Add(Me.InvEixoAng)
        Me.GroupBox5.Controls.Add(Me.EixoC)
        Me.GroupBox5.Controls.Add(Me.EixoA)
        Me.GroupBox5.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.GroupBox5.Location = New System.Drawing.Point(580, 388)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(153, 109)
        Me.GroupBox5.TabIndex = 12
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Controle do 4o. Eixo"
        '
        'IncrementalOPT
        '
        Me.IncrementalOPT.AutoSize = True
        Me.HelpProviderinvo.SetHelpString(Me.IncrementalOPT, "Cria o programa CNC usando coordenadas angulares incrementais. As coordenadas de p" & _
        "osicionamento continuam absolutas em relação ao zero peça.")
        Me.IncrementalOPT.Location = New System.Drawing.Point(12, 76)
        Me.IncrementalOPT.Name = "IncrementalOPT"
        Me.HelpProviderinvo.SetShowHelp(Me.IncrementalOPT, True)
        Me.IncrementalOPT.Size = New System.Drawing.Size(100, 21)
        Me.IncrementalOPT.TabIndex = 4
        Me.IncrementalOPT.Text = "Incremental"
        Me.IncrementalOPT.UseVisualStyleBackColor = True
        Me.IncrementalOPT.Visible = False
        '
        'EixoB
        '
        Me.EixoB.AutoSize = True
        Me.HelpProviderinvo.SetHelpString(Me.EixoB, "Nome do eixo rotativo da máquina. As escolhas podem ser A, B ou C.")
        Me.EixoB.Location = New System.Drawing.Point(58, 23)
        Me.EixoB.Name = "EixoB"
        Me.HelpProviderinvo.SetShowHelp(Me.EixoB, True)
        Me.EixoB.Size = New System.Drawing.Size(35, 21)
        Me.EixoB.TabIndex = 3
        Me.EixoB.Text = "B"
        Me.EixoB.UseVisualStyleBackColor = True
        '
        'InvEixoAng
        '
        Me.InvEixoAng.AutoSize = True
        Me.HelpProviderinvo.SetHelpString(Me.InvEixoAng, "Inverte o sinal do eixo rotativo. Desligado o eixo rotativo será positivo para o s" & _
        "entido anti-horário.")
        Me.InvEixoAng.Location = New System.Drawing.Point(12, 49)
        Me.InvEixoAng.Name = "InvEixoAng"
        Me.HelpProviderinvo.SetShowHelp(Me.InvEixoAng, True)
        Me.InvEixoAng.Size = New System.Drawing.Size(108, 21)
        Me.InvEixoAng.TabIndex = 2
        Me.InvEixoAng.Text = "Inverter sinal"
        Me.InvEixoAng.UseVisualStyleBackColor = True
        '
        'EixoC
        '
        Me.EixoC.AutoSize = True
        Me.EixoC.Checked = True
        Me.HelpProviderinvo.SetHelpString(Me.EixoC, "Nome do eixo rotativo da máquina. As escolhas podem ser A, B ou C.")
        Me.EixoC.Location = New System.Drawing.Point(108, 23)
        Me.EixoC.Name = "EixoC"
        Me.HelpProviderinvo.SetShowHelp(Me.EixoC, True)
        Me.EixoC.Size = New System.Drawing.Size(35, 21)
        Me.EixoC.TabIndex = 1
        Me.EixoC.TabStop = True
        Me.EixoC.Text = "C"
        Me.EixoC.UseVisualStyleBackColor = True
        '
        'EixoA
        '
        Me.EixoA.AutoSize = True
        Me.HelpProviderinvo.SetHelpString(Me.EixoA, "Nome do eixo rotativo da máquina. As escolhas podem ser A, B ou C.")
        Me.EixoA.Location = New System.Drawing.Point(12, 23)
        Me.EixoA.Name = "EixoA"
        Me.HelpProviderinvo.SetShowHelp(Me.EixoA, True)
        Me.EixoA.Size = New System.Drawing.Size(35, 21)
        Me.EixoA.TabIndex = 0
        Me.EixoA.Text = "A"
        Me.EixoA.UseVisualStyleBackColor = True
        '
        'GroupBox6
        '
        Me.GroupBox6.BackColor = System.Drawing.Color.MidnightBlue
        Me.GroupBox6.Controls.Add(Me.PictureBox3)
        Me.GroupBox6.Controls.Add(Me.Label11)
        Me.GroupBox6.Controls.Add(Me.Label10)
        Me.GroupBox6.Controls.Add(Me.Zinic)
        Me.GroupBox6.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.GroupBox6.Location = New System.Drawing.Point(613, 42)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(278, 347)
        Me.GroupBox6.TabIndex = 13
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Plano de corte"
        '
        'PictureBox3
        '
        Me.PictureBox3.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox3.BackgroundImage = CType(resources.GetObject("PictureBox3.BackgroundImage"), System.Drawing.Image)
        Me.PictureBox3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox3.Location = New System.Drawing.Point(28, 23)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(224, 241)
        Me.PictureBox3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox3.TabIndex = 0
        Me.PictureBox3.TabStop = False
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.InvEixoAngHel)
        Me.GroupBox7.Controls.Add(Me.EixoBHel)
        Me.GroupBox7.Controls.Add(Me.EixoCHel)
        Me.GroupBox7.Controls.Add(Me.EixoAHel)
        Me.GroupBox7.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.GroupBox7.Location = New System.Drawing.Point(739, 388)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(152, 81)
        Me.GroupBox7.TabIndex = 14
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "Controle do 5o. eixo"
        '
        'InvEixoAngHel
        '
        Me.InvEixoAngHel.AutoSize = True
        Me.HelpProviderinvo.SetHelpString(Me.InvEixoAngHel, "Inverte o sinal do eixo rotativo. Desligado o eixo rotativo será positivo para o s" & _
        "entido anti-horário.")
        Me.InvEixoAngHel.Location = New System.Drawing.Point(10, 49)
        Me.InvEixoAngHel.Name = "InvEixoAngHel"
        Me.HelpProviderinvo.SetShowHelp(Me.InvEixoAngHel, True)
        Me.InvEixoAngHel.Size = New System.Drawing.Size(108, 21)
        Me.InvEixoAngHel.TabIndex = 7
        Me.InvEixoAngHel.Text = "Inverter sinal"
        Me.InvEixoAngHel.UseVisualStyleBackColor = True
        '
        'EixoBHel
        '
        Me.EixoBHel.AutoSize = True
        Me.HelpProviderinvo.SetHelpString(Me.EixoBHel, "Nome do eixo rotativo da máquina. As escolhas podem ser A, B ou C.")
        Me.EixoBHel.Location = New System.Drawing.Point(54, 23)
        Me.EixoBHel.Name = "EixoBHel"
        Me.HelpProviderinvo.SetShowHelp(Me.EixoBHel, True)
        Me.EixoBHel.Size = New System.Drawing.Size(35, 21)
        Me.EixoBHel.TabIndex = 6
        Me.EixoBHel.Text = "B"
        Me.EixoBHel.UseVisualStyleBackColor = True
        '
        'EixoCHel
        '
        Me.EixoCHel.AutoSize = True
        Me.HelpProviderinvo.SetHelpString(Me.EixoCHel, "Nome do eixo rotativo da máquina. As escolhas podem ser A, B ou C.")
        Me.EixoCHel.Location = New System.Drawing.Point(99, 23)
        Me.EixoCHel.Name = "EixoCHel"
        Me.HelpProviderinvo.SetShowHelp(Me.EixoCHel, True)
        Me.EixoCHel.Size = New System.Drawing.Size(35, 21)
        Me.EixoCHel.TabIndex = 5
        Me.EixoCHel.Text = "C"
        Me.EixoCHel.UseVisualStyleBackColor = True
        '
        'EixoAHel
        '
        Me.EixoAHel.AutoSize = True
        Me.HelpProviderinvo.SetHelpString(Me.EixoAHel, "Nome do eixo rotativo da máquina. As escolhas podem ser A, B ou C.")
        Me.EixoAHel.Location = New System.Drawing.Point(9, 23)
        Me.EixoAHel.Name = "EixoAHel"
        Me.HelpProviderinvo.SetShowHelp(Me.EixoAHel, True)
        Me.EixoAHel.Size = New System.Drawing.Size(35, 21)
        Me.EixoAHel.TabIndex = 4
        Me.EixoAHel.Text = "A"
        Me.EixoAHel.UseVisualStyleBackColor = True
        '
        'senthelesq
        '
        Me.senthelesq.AutoSize = True
        Me.senthelesq.Location = New System.Drawing.Point(17, 95)
        Me.senthelesq.Name = "senthelesq"
        Me.senthelesq.Size = New System.Drawing.Size(85, 20)
        Me.senthelesq.TabIndex = 3
        Me.senthelesq.Text = "Esquerda"
        Me.senthelesq.UseVisualStyleBackColor = True
        '
        'sentheldir
        '
        Me.sentheldir.AutoSize = True
        Me.sentheldir.Checked = True
        Me.sentheldir.Location = New System.Drawing.Point(17, 72)
        Me.sentheldir.Name = "sentheldir"
        Me.sentheldir.Size = New System.Drawing.Size(65, 20)
        Me.sentheldir.TabIndex = 2
        Me.sentheldir.TabStop = True
        Me.sentheldir.Text = "Direita"
        Me.sentheldir.UseVisualStyleBackColor = True
        '
        'EixoB_helc
        '
        Me.EixoB_helc.Enabled = False
        Me.HelpProviderinvo.SetHelpString(Me.EixoB_helc, "Valor correspondente a inclinação do eixo B para corte de engrenagens helicoidais." & _
        " Este valor não pode ser alterado pois está vinculado ao ângulo de hélice da eng" & _
        "renagem.")
        Me.EixoB_helc.Location = New System.Drawing.Point(10, 44)
        Me.EixoB_helc.Name = "EixoB_helc"
        Me.HelpProviderinvo.SetShowHelp(Me.EixoB_helc, True)
        Me.EixoB_helc.Size = New System.Drawing.Size(126, 22)
        Me.EixoB_helc.TabIndex = 1
        Me.EixoB_helc.Text = "0"
        Me.EixoB_helc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(14, 21)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(111, 16)
        Me.Label15.TabIndex = 0
        Me.Label15.Text = "Ângulo da Hélice"
        '
        'Button2
        '
        Me.Button2.Enabled = False
        Me.Button2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.Location = New System.Drawing.Point(580, 598)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(153, 41)
        Me.Button2.TabIndex = 15
        Me.Button2.Text = "CNC - Desbaste vão"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ArquivoToolStripMenuItem, Me.FerramentasToolStripMenuItem, Me.MáquinaCNCToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(897, 24)
        Me.MenuStrip1.TabIndex = 16
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'ArquivoToolStripMenuItem
        '
        Me.ArquivoToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AbrirToolStripMenuItem, Me.SalvarToolStripMenuItem, Me.SalvarComoToolStripMenuItem, Me.SairToolStripMenuItem})
        Me.ArquivoToolStripMenuItem.Name = "ArquivoToolStripMenuItem"
        Me.ArquivoToolStripMenuItem.Size = New System.Drawing.Size(61, 20)
        Me.ArquivoToolStripMenuItem.Text = "Arquivo"
        '
        'AbrirToolStripMenuItem
        '
        Me.AbrirToolStripMenuItem.Name = "AbrirToolStripMenuItem"
        Me.AbrirToolStripMenuItem.Size = New System.Drawing.Size(141, 22)
        Me.AbrirToolStripMenuItem.Text = "Abrir"
        '
        'SalvarToolStripMenuItem
        '
        Me.SalvarToolStripMenuItem.Name = "SalvarToolStripMenuItem"
        Me.SalvarToolStripMenuItem.Size = New System.Drawing.Size(141, 22)
        Me.SalvarToolStripMenuItem.Text = "Salvar"
        '
        'SalvarComoToolStripMenuItem
        '
        Me.SalvarComoToolStripMenuItem.Name = "SalvarComoToolStripMenuItem"
        Me.SalvarComoToolStripMenuItem.Size = New System.Drawing.Size(141, 22)
        Me.SalvarComoToolStripMenuItem.Text = "Salvar Como"
        '
        'SairToolStripMenuItem
        '
        Me.SairToolStripMenuItem.Name = "SairToolStripMenuItem"
        Me.SairToolStripMenuItem.Size = New System.Drawing.Size(141, 22)
        Me.SairToolStripMenuItem.Text = "Sair"
        '
        'FerramentasToolStripMenuItem
        '
        Me.FerramentasToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OpçõesToolStripMenuItem})
        Me.FerramentasToolStripMenuItem.Name = "FerramentasToolStripMenuItem"
        Me.FerramentasToolStripMenuItem.Size = New System.Drawing.Size(84, 20)
        Me.FerramentasToolStripMenuItem.Text = "Ferramentas"
        '
        'OpçõesToolStripMenuItem
        '
        Me.OpçõesToolStripMenuItem.Name = "OpçõesToolStripMenuItem"
        Me.OpçõesToolStripMenuItem.Size = New System.Drawing.Size(114, 22)
        Me.OpçõesToolStripMenuItem.Text = "Opções"
        '
        'MáquinaCNCToolStripMenuItem
        '
        Me.MáquinaCNCToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.GrobSiemens840DToolStripMenuItem, Me.MazakIntegrexToolStripMenuItem, Me.MazakVariaxisToolStripMenuItem, Me.FresadoraCNCISOToolStripMenuItem, Me.CustomizadaToolStripMenuItem, Me.MazakVariaxisJ300ToolStripMenuItem, Me.MazakIntegrexI300ToolStripMenuItem, Me.OkumaMultusU300ToolStripMenuItem})
        Me.MáquinaCNCToolStripMenuItem.Name = "MáquinaCNCToolStripMenuItem"
        Me.MáquinaCNCToolStripMenuItem.Size = New System.Drawing.Size(94, 20)
        Me.MáquinaCNCToolStripMenuItem.Text = "Máquina CNC"
        '
        'GrobSiemens840DToolStripMenuItem
        '
        Me.GrobSiemens840DToolStripMenuItem.CheckOnClick = True
        Me.GrobSiemens840DToolStripMenuItem.Enabled = False
        Me.GrobSiemens840DToolStripMenuItem.Name = "GrobSiemens840DToolStripMenuItem"
        Me.GrobSiemens840DToolStripMenuItem.Size = New System.Drawing.Size(215, 22)
        Me.GrobSiemens840DToolStripMenuItem.Text = "Grob - Siemens 840D"
        '
        'MazakIntegrexToolStripMenuItem
        '
        Me.MazakIntegrexToolStripMenuItem.CheckOnClick = True
        Me.MazakIntegrexToolStripMenuItem.Enabled = False
        Me.MazakIntegrexToolStripMenuItem.Name = "MazakIntegrexToolStripMenuItem"
        Me.MazakIntegrexToolStripMenuItem.Size = New System.Drawing.Size(215, 22)
        Me.MazakIntegrexToolStripMenuItem.Text = "Mazak - Integrex"
        '
        'MazakVariaxisToolStripMenuItem
        '
        Me.MazakVariaxisToolStripMenuItem.Name = "MazakVariaxisToolStripMenuItem"
        Me.MazakVariaxisToolStripMenuItem.Size = New System.Drawing.Size(215, 22)
        Me.MazakVariaxisToolStripMenuItem.Text = "Mazak - Variaxis"
        '
        'FresadoraCNCISOToolStripMenuItem
        '
        Me.FresadoraCNCISOToolStripMenuItem.CheckOnClick = True
        Me.FresadoraCNCISOToolStripMenuItem.Enabled = False
        Me.FresadoraCNCISOToolStripMenuItem.Name = "FresadoraCNCISOToolStripMenuItem"
        Me.FresadoraCNCISOToolStripMenuItem.Size = New System.Drawing.Size(215, 22)
        Me.FresadoraCNCISOToolStripMenuItem.Text = "Fresadora CNC ISO"
        '
        'CustomizadaToolStripMenuItem
        '
        Me.CustomizadaToolStripMenuItem.Enabled = False
        Me.CustomizadaToolStripMenuItem.Name = "CustomizadaToolStripMenuItem"
        Me.CustomizadaToolStripMenuItem.Size = New System.Drawing.Size(215, 22)
        Me.CustomizadaToolStripMenuItem.Text = "Customizada"
        '
        'MazakVariaxisJ300ToolStripMenuItem
        '
        Me.MazakVariaxisJ300ToolStripMenuItem.Enabled = False
        Me.MazakVariaxisJ300ToolStripMenuItem.Name = "MazakVariaxisJ300ToolStripMenuItem"
        Me.MazakVariaxisJ300ToolStripMenuItem.Size = New System.Drawing.Size(215, 22)
        Me.MazakVariaxisJ300ToolStripMenuItem.Text = "Mazak Variaxis J300"
        '
        'MazakIntegrexI300ToolStripMenuItem
        '
        Me.MazakIntegrexI300ToolStripMenuItem.Name = "MazakIntegrexI300ToolStripMenuItem"
        Me.MazakIntegrexI300ToolStripMenuItem.Size = New System.Drawing.Size(215, 22)
        Me.MazakIntegrexI300ToolStripMenuItem.Text = "Mazak Integrex i300"
        '
        'OkumaMultusU300ToolStripMenuItem
        '
        Me.OkumaMultusU300ToolStripMenuItem.Name = "OkumaMultusU300ToolStripMenuItem"
        Me.OkumaMultusU300ToolStripMenuItem.Size = New System.Drawing.Size(215, 22)
        Me.OkumaMultusU300ToolStripMenuItem.Text = "Okuma Multus U300 P300s"
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.D162c)
        Me.GroupBox8.Controls.Add(Me.AVANCOacabc)
        Me.GroupBox8.Controls.Add(Me.RPMacabc)
        Me.GroupBox8.Controls.Add(Me.Label28)
        Me.GroupBox8.Controls.Add(Me.Label29)
        Me.GroupBox8.Controls.Add(Me.Label20)
        Me.GroupBox8.Controls.Add(Me.Label21)
        Me.GroupBox8.Controls.Add(Me.Label24)
        Me.GroupBox8.Controls.Add(Me.RBdisco)
        Me.GroupBox8.Controls.Add(Me.RBF162)
        Me.GroupBox8.Controls.Add(Me.RBF161)
        Me.GroupBox8.Controls.Add(Me.Dferrc)
        Me.GroupBox8.Controls.Add(Me.Lferrc)
        Me.GroupBox8.Controls.Add(Me.Rcferrc)
        Me.GroupBox8.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.GroupBox8.Location = New System.Drawing.Point(200, 60)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(191, 224)
        Me.GroupBox8.TabIndex = 17
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "Acabamento"
        '
        'D162c
        '
        Me.D162c.FormattingEnabled = True
        Me.D162c.Items.AddRange(New Object() {"90", "120"})
        Me.D162c.Location = New System.Drawing.Point(100, 90)
        Me.D162c.Name = "D162c"
        Me.D162c.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.D162c.Size = New System.Drawing.Size(80, 25)
        Me.D162c.TabIndex = 22
        Me.D162c.Visible = False
        '
        'AVANCOacabc
        '
        Me.AVANCOacabc.Location = New System.Drawing.Point(100, 192)
        Me.AVANCOacabc.Name = "AVANCOacabc"
        Me.AVANCOacabc.Size = New System.Drawing.Size(80, 23)
        Me.AVANCOacabc.TabIndex = 20
        Me.AVANCOacabc.Text = "938"
        Me.AVANCOacabc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'RPMacabc
        '
        Me.RPMacabc.Location = New System.Drawing.Point(100, 167)
        Me.RPMacabc.Name = "RPMacabc"
        Me.RPMacabc.Size = New System.Drawing.Size(80, 23)
        Me.RPMacabc.TabIndex = 19
        Me.RPMacabc.Text = "1066"
        Me.RPMacabc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(8, 195)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(55, 17)
        Me.Label28.TabIndex = 18
        Me.Label28.Text = "Avanço"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(8, 170)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(38, 17)
        Me.Label29.TabIndex = 17
        Me.Label29.Text = "RPM"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(11, 95)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(44, 17)
        Me.Label20.TabIndex = 11
        Me.Label20.Text = "Diâm."
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(11, 120)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(41, 17)
        Me.Label21.TabIndex = 12
        Me.Label21.Text = "Larg."
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(11, 145)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(37, 17)
        Me.Label24.TabIndex = 13
        Me.Label24.Text = "Raio"
        '
        'RBdisco
        '
        Me.RBdisco.AutoSize = True
        Me.RBdisco.Location = New System.Drawing.Point(18, 51)
        Me.RBdisco.Name = "RBdisco"
        Me.RBdisco.Size = New System.Drawing.Size(119, 21)
        Me.RBdisco.TabIndex = 10
        Me.RBdisco.Text = "Fresa de disco"
        Me.RBdisco.UseVisualStyleBackColor = True
        '
        'RBF162
        '
        Me.RBF162.AutoSize = True
        Me.RBF162.Location = New System.Drawing.Point(89, 25)
        Me.RBF162.Name = "RBF162"
        Me.RBF162.Size = New System.Drawing.Size(50, 21)
        Me.RBF162.TabIndex = 7
        Me.RBF162.Text = "162"
        Me.RBF162.UseVisualStyleBackColor = True
        '
        'RBF161
        '
        Me.RBF161.AutoSize = True
        Me.RBF161.Checked = True
        Me.RBF161.Location = New System.Drawing.Point(17, 25)
        Me.RBF161.Name = "RBF161"
        Me.RBF161.Size = New System.Drawing.Size(50, 21)
        Me.RBF161.TabIndex = 6
        Me.RBF161.TabStop = True
        Me.RBF161.Text = "161"
        Me.RBF161.UseVisualStyleBackColor = True
        '
        'GroupBox9
        '
        Me.GroupBox9.Controls.Add(Me.PictureBox12)
        Me.GroupBox9.Controls.Add(Me.PictureBox11)
        Me.GroupBox9.Controls.Add(Me.PictureBox10)
        Me.GroupBox9.Controls.Add(Me.PictureBox9)
        Me.GroupBox9.Controls.Add(Me.PictureBox8)
        Me.GroupBox9.Controls.Add(Me.PB5)
        Me.GroupBox9.Controls.Add(Me.PictureBox7)
        Me.GroupBox9.Controls.Add(Me.PictureBox6)
        Me.GroupBox9.Controls.Add(Me.PictureBox5)
        Me.GroupBox9.Controls.Add(Me.ODP2pic)
        Me.GroupBox9.Controls.Add(Me.ODP1pic)
        Me.GroupBox9.Controls.Add(Me.PictureOKUMA13)
        Me.GroupBox9.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.GroupBox9.Location = New System.Drawing.Point(397, 388)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(177, 203)
        Me.GroupBox9.TabIndex = 19
        Me.GroupBox9.TabStop = False
        Me.GroupBox9.Text = "Preview"
        '
        'PictureBox12
        '
        Me.PictureBox12.Image = CType(resources.GetObject("PictureBox12.Image"), System.Drawing.Image)
        Me.PictureBox12.Location = New System.Drawing.Point(20, 19)
        Me.PictureBox12.Name = "PictureBox12"
        Me.PictureBox12.Size = New System.Drawing.Size(135, 176)
        Me.PictureBox12.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox12.TabIndex = 21
        Me.PictureBox12.TabStop = False
        Me.PictureBox12.Visible = False
        '
        'PictureBox11
        '
        Me.PictureBox11.Image = My.Resources.Resources.passo
        Me.PictureBox11.Location = New System.Drawing.Point(20, 20)
        Me.PictureBox11.Name = "PictureBox11"
        Me.PictureBox11.Size = New System.Drawing.Size(135, 176)
        Me.PictureBox11.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox11.TabIndex = 20
        Me.PictureBox11.TabStop = False
        Me.PictureBox11.Visible = False
        '
        'PictureBox10
        '
        Me.PictureBox10.Image = My.Resources.Resources.compr
        Me.PictureBox10.Location = New System.Drawing.Point(20, 20)
        Me.PictureBox10.Name = "PictureBox10"
        Me.PictureBox10.Size = New System.Drawing.Size(135, 176)
        Me.PictureBox10.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox10.TabIndex = 19
        Me.PictureBox10.TabStop = False
        Me.PictureBox10.Visible = False
        '
        'PictureBox9
        '
        Me.PictureBox9.Image = CType(resources.GetObject("PictureBox9.Image"), System.Drawing.Image)
        Me.PictureBox9.Location = New System.Drawing.Point(20, 19)
        Me.PictureBox9.Name = "PictureBox9"
        Me.PictureBox9.Size = New System.Drawing.Size(135, 176)
        Me.PictureBox9.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox9.TabIndex = 18
        Me.PictureBox9.TabStop = False
        Me.PictureBox9.Visible = False
        '
        'PictureBox8
        '
        Me.PictureBox8.Image = CType(resources.GetObject("PictureBox8.Image"), System.Drawing.Image)
        Me.PictureBox8.Location = New System.Drawing.Point(20, 19)
        Me.PictureBox8.Name = "PictureBox8"
        Me.PictureBox8.Size = New System.Drawing.Size(135, 176)
        Me.PictureBox8.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox8.TabIndex = 17
        Me.PictureBox8.TabStop = False
        Me.PictureBox8.Visible = False
        '
        'PB5
        '
        Me.PB5.Enabled = False
        Me.PB5.Image = CType(resources.GetObject("PB5.Image"), System.Drawing.Image)
        Me.PB5.Location = New System.Drawing.Point(20, 19)
        Me.PB5.Name = "PB5"
        Me.PB5.Size = New System.Drawing.Size(135, 176)
        Me.PB5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PB5.TabIndex = 11
        Me.PB5.TabStop = False
        Me.PB5.Visible = False
        '
        'PictureBox7
        '
        Me.PictureBox7.Image = CType(resources.GetObject("PictureBox7.Image"), System.Drawing.Image)
        Me.PictureBox7.Location = New System.Drawing.Point(20, 19)
        Me.PictureBox7.Name = "PictureBox7"
        Me.PictureBox7.Size = New System.Drawing.Size(135, 176)
        Me.PictureBox7.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox7.TabIndex = 16
        Me.PictureBox7.TabStop = False
        Me.PictureBox7.Visible = False
        '
        'PictureBox6
        '
        Me.PictureBox6.Image = CType(resources.GetObject("PictureBox6.Image"), System.Drawing.Image)
        Me.PictureBox6.Location = New System.Drawing.Point(20, 19)
        Me.PictureBox6.Name = "PictureBox6"
        Me.PictureBox6.Size = New System.Drawing.Size(135, 176)
        Me.PictureBox6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox6.TabIndex = 15
        Me.PictureBox6.TabStop = False
        Me.PictureBox6.Visible = False
        '
        'PictureBox5
        '
        Me.PictureBox5.Image = CType(resources.GetObject("PictureBox5.Image"), System.Drawing.Image)
        Me.PictureBox5.Location = New System.Drawing.Point(20, 20)
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.Size = New System.Drawing.Size(135, 176)
        Me.PictureBox5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox5.TabIndex = 14
        Me.PictureBox5.TabStop = False
        Me.PictureBox5.Visible = False
        '
        'ODP2pic
        '
        Me.ODP2pic.Image = CType(resources.GetObject("ODP2pic.Image"), System.Drawing.Image)
        Me.ODP2pic.Location = New System.Drawing.Point(20, 19)
        Me.ODP2pic.Name = "ODP2pic"
        Me.ODP2pic.Size = New System.Drawing.Size(135, 176)
        Me.ODP2pic.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.ODP2pic.TabIndex = 24
        Me.ODP2pic.TabStop = False
        Me.ODP2pic.Visible = False
        '
        'ODP1pic
        '
        Me.ODP1pic.Image = CType(resources.GetObject("ODP1pic.Image"), System.Drawing.Image)
        Me.ODP1pic.Location = New System.Drawing.Point(20, 19)
        Me.ODP1pic.Name = "ODP1pic"
        Me.ODP1pic.Size = New System.Drawing.Size(135, 176)
        Me.ODP1pic.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.ODP1pic.TabIndex = 23
        Me.ODP1pic.TabStop = False
        Me.ODP1pic.Visible = False
        '
        'PictureOKUMA13
        '
        Me.PictureOKUMA13.Image = CType(resources.GetObject("PictureOKUMA13.Image"), System.Drawing.Image)
        Me.PictureOKUMA13.Location = New System.Drawing.Point(20, 21)
        Me.PictureOKUMA13.Name = "PictureOKUMA13"
        Me.PictureOKUMA13.Size = New System.Drawing.Size(135, 176)
        Me.PictureOKUMA13.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureOKUMA13.TabIndex = 22
        Me.PictureOKUMA13.TabStop = False
        Me.PictureOKUMA13.Visible = False
        '
        'SaveFileDialog2
        '
        Me.SaveFileDialog2.DefaultExt = "evordt"
        Me.SaveFileDialog2.FileName = "c:\temp\Fresamento.evordt"
        Me.SaveFileDialog2.Filter = """Fresa roda|*.evordt|Todos os arquivos|*.*"""
        '
        'OpenFileDialog2
        '
        Me.OpenFileDialog2.DefaultExt = "evordt"
        Me.OpenFileDialog2.FileName = "c:\temp\Fresamento.evordt"
        Me.OpenFileDialog2.Filter = """Feesa roda|*.evordt|Todos os arquivos|*.*"""
        '
        'GroupBox10
        '
        Me.GroupBox10.Controls.Add(Me.senthelesq)
        Me.GroupBox10.Controls.Add(Me.sentheldir)
        Me.GroupBox10.Controls.Add(Me.EixoB_helc)
        Me.GroupBox10.Controls.Add(Me.Label15)
        Me.GroupBox10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.GroupBox10.Location = New System.Drawing.Point(739, 470)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Size = New System.Drawing.Size(152, 121)
        Me.GroupBox10.TabIndex = 8
        Me.GroupBox10.TabStop = False
        Me.GroupBox10.Text = "Sentido"
        '
        'analisegeo
        '
        Me.analisegeo.AutoSize = True
        Me.analisegeo.Enabled = False
        Me.analisegeo.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.analisegeo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.analisegeo.Location = New System.Drawing.Point(401, 621)
        Me.analisegeo.Name = "analisegeo"
        Me.analisegeo.Size = New System.Drawing.Size(122, 21)
        Me.analisegeo.TabIndex = 20
        Me.analisegeo.Text = "Janela Preview"
        Me.analisegeo.UseVisualStyleBackColor = True
        '
        'Invo
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.MidnightBlue
        Me.ClientSize = New System.Drawing.Size(897, 646)
        Me.Controls.Add(Me.analisegeo)
        Me.Controls.Add(Me.GroupBox10)
        Me.Controls.Add(Me.GroupBox9)
        Me.Controls.Add(Me.GroupBox8)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.GroupBox7)
        Me.Controls.Add(Me.GroupBox6)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.AFferrc)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.Criar_CNC)
        Me.Controls.Add(Me.mostr_CNC)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.HelpButton = True
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Invo"
        Me.Text = "Fresamento evolvente"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupDESB11.ResumeLayout(False)
        Me.GroupDESB11.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        Me.GroupBox9.ResumeLayout(False)
        CType(Me.PictureBox12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PB5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ODP2pic, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ODP1pic, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureOKUMA13, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox10.ResumeLayout(False)
        Me.GroupBox10.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
