<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Conica_dentes_retos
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Conica_dentes_retos))
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Entrada = New System.Windows.Forms.GroupBox()
        Me.chang2c = New System.Windows.Forms.TextBox()
        Me.chang1c = New System.Windows.Forms.TextBox()
        Me.Diainich2c = New System.Windows.Forms.TextBox()
        Me.Diainich1c = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Ang2CDRc = New System.Windows.Forms.TextBox()
        Me.Ang1CDRc = New System.Windows.Forms.TextBox()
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
        Me.Dpino2c = New System.Windows.Forms.TextBox()
        Me.Dpino1c = New System.Windows.Forms.TextBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Dist2CDRc = New System.Windows.Forms.TextBox()
        Me.Dist1CDRc = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Rc2CDRc = New System.Windows.Forms.TextBox()
        Me.Rc1CDRc = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Calcular = New System.Windows.Forms.Button()
        Me.RP2c = New System.Windows.Forms.TextBox()
        Me.RP1c = New System.Windows.Forms.TextBox()
        Me.DB2c = New System.Windows.Forms.TextBox()
        Me.DB1c = New System.Windows.Forms.TextBox()
        Me.DI2CDRc = New System.Windows.Forms.TextBox()
        Me.DI1CDRc = New System.Windows.Forms.TextBox()
        Me.DP2CDRc = New System.Windows.Forms.TextBox()
        Me.DP1CDRc = New System.Windows.Forms.TextBox()
        Me.DE2CDRc = New System.Windows.Forms.TextBox()
        Me.DE1CDRc = New System.Windows.Forms.TextBox()
        Me.X2CDRc = New System.Windows.Forms.TextBox()
        Me.X1CDRc = New System.Windows.Forms.TextBox()
        Me.BetaCDRc = New System.Windows.Forms.TextBox()
        Me.AlfaCDRc = New System.Windows.Forms.TextBox()
        Me.Z2CDRc = New System.Windows.Forms.TextBox()
        Me.Z1CDRc = New System.Windows.Forms.TextBox()
        Me.MNCDRc = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.RP = New System.Windows.Forms.Label()
        Me.X = New System.Windows.Forms.Label()
        Me.DBtxt = New System.Windows.Forms.Label()
        Me.DItxt = New System.Windows.Forms.Label()
        Me.DPtxt = New System.Windows.Forms.Label()
        Me.DEtxt = New System.Windows.Forms.Label()
        Me.Betatxt = New System.Windows.Forms.Label()
        Me.Alfatxt = New System.Windows.Forms.Label()
        Me.Z = New System.Windows.Forms.Label()
        Me.MNtxt = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.ComprCDRc = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Entrada.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Button2
        '
        Me.Button2.Enabled = False
        Me.Button2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.Location = New System.Drawing.Point(484, 347)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(89, 29)
        Me.Button2.TabIndex = 17
        Me.Button2.Text = "Tranf."
        Me.Button2.UseVisualStyleBackColor = True
        Me.Button2.Visible = False
        '
        'Button1
        '
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.Location = New System.Drawing.Point(388, 345)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(90, 32)
        Me.Button1.TabIndex = 16
        Me.Button1.Text = "Atualizar"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'TextBox3
        '
        Me.TextBox3.BackColor = System.Drawing.Color.Silver
        Me.TextBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox3.ForeColor = System.Drawing.Color.Blue
        Me.TextBox3.Location = New System.Drawing.Point(202, 351)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(148, 21)
        Me.TextBox3.TabIndex = 15
        Me.TextBox3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label4.Location = New System.Drawing.Point(12, 9)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(276, 35)
        Me.Label4.TabIndex = 12
        Me.Label4.Text = "Cônicas de Dentes Retos"
        '
        'Entrada
        '
        Me.Entrada.BackColor = System.Drawing.Color.Transparent
        Me.Entrada.Controls.Add(Me.ComprCDRc)
        Me.Entrada.Controls.Add(Me.Label5)
        Me.Entrada.Controls.Add(Me.Label3)
        Me.Entrada.Controls.Add(Me.chang2c)
        Me.Entrada.Controls.Add(Me.chang1c)
        Me.Entrada.Controls.Add(Me.Diainich2c)
        Me.Entrada.Controls.Add(Me.Diainich1c)
        Me.Entrada.Controls.Add(Me.Label2)
        Me.Entrada.Controls.Add(Me.Label17)
        Me.Entrada.Controls.Add(Me.Ang2CDRc)
        Me.Entrada.Controls.Add(Me.Ang1CDRc)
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
        Me.Entrada.Controls.Add(Me.Dpino2c)
        Me.Entrada.Controls.Add(Me.Dpino1c)
        Me.Entrada.Controls.Add(Me.Label25)
        Me.Entrada.Controls.Add(Me.Dist2CDRc)
        Me.Entrada.Controls.Add(Me.Dist1CDRc)
        Me.Entrada.Controls.Add(Me.Label7)
        Me.Entrada.Controls.Add(Me.Rc2CDRc)
        Me.Entrada.Controls.Add(Me.Rc1CDRc)
        Me.Entrada.Controls.Add(Me.Label6)
        Me.Entrada.Controls.Add(Me.Calcular)
        Me.Entrada.Controls.Add(Me.RP2c)
        Me.Entrada.Controls.Add(Me.RP1c)
        Me.Entrada.Controls.Add(Me.DB2c)
        Me.Entrada.Controls.Add(Me.DB1c)
        Me.Entrada.Controls.Add(Me.DI2CDRc)
        Me.Entrada.Controls.Add(Me.DI1CDRc)
        Me.Entrada.Controls.Add(Me.DP2CDRc)
        Me.Entrada.Controls.Add(Me.DP1CDRc)
        Me.Entrada.Controls.Add(Me.DE2CDRc)
        Me.Entrada.Controls.Add(Me.DE1CDRc)
        Me.Entrada.Controls.Add(Me.X2CDRc)
        Me.Entrada.Controls.Add(Me.X1CDRc)
        Me.Entrada.Controls.Add(Me.BetaCDRc)
        Me.Entrada.Controls.Add(Me.AlfaCDRc)
        Me.Entrada.Controls.Add(Me.Z2CDRc)
        Me.Entrada.Controls.Add(Me.Z1CDRc)
        Me.Entrada.Controls.Add(Me.MNCDRc)
        Me.Entrada.Controls.Add(Me.Label1)
        Me.Entrada.Controls.Add(Me.RP)
        Me.Entrada.Controls.Add(Me.X)
        Me.Entrada.Controls.Add(Me.DBtxt)
        Me.Entrada.Controls.Add(Me.DItxt)
        Me.Entrada.Controls.Add(Me.DPtxt)
        Me.Entrada.Controls.Add(Me.DEtxt)
        Me.Entrada.Controls.Add(Me.Betatxt)
        Me.Entrada.Controls.Add(Me.Alfatxt)
        Me.Entrada.Controls.Add(Me.Z)
        Me.Entrada.Controls.Add(Me.MNtxt)
        Me.Entrada.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Entrada.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Entrada.Location = New System.Drawing.Point(13, 37)
        Me.Entrada.Name = "Entrada"
        Me.Entrada.Size = New System.Drawing.Size(467, 564)
        Me.Entrada.TabIndex = 19
        Me.Entrada.TabStop = False
        Me.Entrada.Text = "Dados de entrada"
        '
        'chang2c
        '
        Me.chang2c.BackColor = System.Drawing.Color.Silver
        Me.chang2c.Cursor = System.Windows.Forms.Cursors.No
        Me.chang2c.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chang2c.ForeColor = System.Drawing.Color.Blue
        Me.chang2c.Location = New System.Drawing.Point(345, 397)
        Me.chang2c.Name = "chang2c"
        Me.chang2c.ReadOnly = True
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
        Me.chang1c.Location = New System.Drawing.Point(222, 397)
        Me.chang1c.Name = "chang1c"
        Me.chang1c.ReadOnly = True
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
        Me.Diainich2c.Location = New System.Drawing.Point(345, 374)
        Me.Diainich2c.Name = "Diainich2c"
        Me.Diainich2c.ReadOnly = True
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
        Me.Diainich1c.Location = New System.Drawing.Point(222, 374)
        Me.Diainich1c.Name = "Diainich1c"
        Me.Diainich1c.ReadOnly = True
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
        'Ang2CDRc
        '
        Me.Ang2CDRc.BackColor = System.Drawing.Color.Silver
        Me.Ang2CDRc.Cursor = System.Windows.Forms.Cursors.No
        Me.Ang2CDRc.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Ang2CDRc.ForeColor = System.Drawing.Color.Blue
        Me.Ang2CDRc.Location = New System.Drawing.Point(345, 279)
        Me.Ang2CDRc.Name = "Ang2CDRc"
        Me.Ang2CDRc.ReadOnly = True
        Me.Ang2CDRc.Size = New System.Drawing.Size(109, 21)
        Me.Ang2CDRc.TabIndex = 53
        Me.Ang2CDRc.TabStop = False
        Me.Ang2CDRc.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Ang1CDRc
        '
        Me.Ang1CDRc.BackColor = System.Drawing.Color.Silver
        Me.Ang1CDRc.Cursor = System.Windows.Forms.Cursors.No
        Me.Ang1CDRc.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Ang1CDRc.ForeColor = System.Drawing.Color.Blue
        Me.Ang1CDRc.Location = New System.Drawing.Point(222, 279)
        Me.Ang1CDRc.Name = "Ang1CDRc"
        Me.Ang1CDRc.ReadOnly = True
        Me.Ang1CDRc.Size = New System.Drawing.Size(109, 21)
        Me.Ang1CDRc.TabIndex = 54
        Me.Ang1CDRc.TabStop = False
        Me.Ang1CDRc.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label15
        '
        Me.Label15.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label15.Location = New System.Drawing.Point(14, 283)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(202, 25)
        Me.Label15.TabIndex = 55
        Me.Label15.Text = "Ângulo primitivo"
        '
        'W2c
        '
        Me.W2c.BackColor = System.Drawing.Color.Silver
        Me.W2c.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.W2c.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.W2c.ForeColor = System.Drawing.Color.Blue
        Me.W2c.Location = New System.Drawing.Point(345, 535)
        Me.W2c.Name = "W2c"
        Me.W2c.ReadOnly = True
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
        Me.W1c.Location = New System.Drawing.Point(222, 535)
        Me.W1c.Name = "W1c"
        Me.W1c.ReadOnly = True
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
        Me.NZ2c.Location = New System.Drawing.Point(345, 512)
        Me.NZ2c.Name = "NZ2c"
        Me.NZ2c.ReadOnly = True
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
        Me.NZ1c.Location = New System.Drawing.Point(222, 512)
        Me.NZ1c.Name = "NZ1c"
        Me.NZ1c.ReadOnly = True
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
        Me.MM2c.Location = New System.Drawing.Point(345, 489)
        Me.MM2c.Name = "MM2c"
        Me.MM2c.ReadOnly = True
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
        Me.MM1c.Location = New System.Drawing.Point(222, 489)
        Me.MM1c.Name = "MM1c"
        Me.MM1c.ReadOnly = True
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
        'Dpino2c
        '
        Me.Dpino2c.BackColor = System.Drawing.Color.Silver
        Me.Dpino2c.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Dpino2c.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Dpino2c.ForeColor = System.Drawing.Color.Blue
        Me.Dpino2c.Location = New System.Drawing.Point(345, 466)
        Me.Dpino2c.Name = "Dpino2c"
        Me.Dpino2c.ReadOnly = True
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
        Me.Dpino1c.Location = New System.Drawing.Point(222, 466)
        Me.Dpino1c.Name = "Dpino1c"
        Me.Dpino1c.ReadOnly = True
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
        'Dist2CDRc
        '
        Me.Dist2CDRc.BackColor = System.Drawing.Color.Silver
        Me.Dist2CDRc.Cursor = System.Windows.Forms.Cursors.No
        Me.Dist2CDRc.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Dist2CDRc.ForeColor = System.Drawing.Color.Blue
        Me.Dist2CDRc.Location = New System.Drawing.Point(345, 325)
        Me.Dist2CDRc.Name = "Dist2CDRc"
        Me.Dist2CDRc.ReadOnly = True
        Me.Dist2CDRc.Size = New System.Drawing.Size(109, 21)
        Me.Dist2CDRc.TabIndex = 0
        Me.Dist2CDRc.TabStop = False
        Me.Dist2CDRc.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Dist1CDRc
        '
        Me.Dist1CDRc.BackColor = System.Drawing.Color.Silver
        Me.Dist1CDRc.Cursor = System.Windows.Forms.Cursors.No
        Me.Dist1CDRc.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Dist1CDRc.ForeColor = System.Drawing.Color.Blue
        Me.Dist1CDRc.Location = New System.Drawing.Point(222, 325)
        Me.Dist1CDRc.Name = "Dist1CDRc"
        Me.Dist1CDRc.ReadOnly = True
        Me.Dist1CDRc.Size = New System.Drawing.Size(109, 21)
        Me.Dist1CDRc.TabIndex = 0
        Me.Dist1CDRc.TabStop = False
        Me.Dist1CDRc.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label7
        '
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label7.Location = New System.Drawing.Point(14, 327)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(202, 25)
        Me.Label7.TabIndex = 39
        Me.Label7.Text = "Distância do Cone"
        '
        'Rc2CDRc
        '
        Me.Rc2CDRc.BackColor = System.Drawing.Color.Silver
        Me.Rc2CDRc.Cursor = System.Windows.Forms.Cursors.No
        Me.Rc2CDRc.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Rc2CDRc.ForeColor = System.Drawing.Color.Blue
        Me.Rc2CDRc.Location = New System.Drawing.Point(345, 302)
        Me.Rc2CDRc.Name = "Rc2CDRc"
        Me.Rc2CDRc.ReadOnly = True
        Me.Rc2CDRc.Size = New System.Drawing.Size(109, 21)
        Me.Rc2CDRc.TabIndex = 0
        Me.Rc2CDRc.TabStop = False
        Me.Rc2CDRc.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Rc1CDRc
        '
        Me.Rc1CDRc.BackColor = System.Drawing.Color.Silver
        Me.Rc1CDRc.Cursor = System.Windows.Forms.Cursors.No
        Me.Rc1CDRc.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Rc1CDRc.ForeColor = System.Drawing.Color.Blue
        Me.Rc1CDRc.Location = New System.Drawing.Point(222, 302)
        Me.Rc1CDRc.Name = "Rc1CDRc"
        Me.Rc1CDRc.ReadOnly = True
        Me.Rc1CDRc.Size = New System.Drawing.Size(109, 21)
        Me.Rc1CDRc.TabIndex = 0
        Me.Rc1CDRc.TabStop = False
        Me.Rc1CDRc.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label6
        '
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label6.Location = New System.Drawing.Point(14, 306)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(202, 25)
        Me.Label6.TabIndex = 36
        Me.Label6.Text = "Raio do Cone"
        '
        'Calcular
        '
        Me.Calcular.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Calcular.ForeColor = System.Drawing.Color.Black
        Me.Calcular.Location = New System.Drawing.Point(222, 174)
        Me.Calcular.Name = "Calcular"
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
        Me.RP2c.Location = New System.Drawing.Point(345, 443)
        Me.RP2c.Name = "RP2c"
        Me.RP2c.ReadOnly = True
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
        Me.RP1c.Location = New System.Drawing.Point(222, 443)
        Me.RP1c.Name = "RP1c"
        Me.RP1c.ReadOnly = True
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
        Me.DB2c.Location = New System.Drawing.Point(345, 420)
        Me.DB2c.Name = "DB2c"
        Me.DB2c.ReadOnly = True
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
        Me.DB1c.Location = New System.Drawing.Point(222, 420)
        Me.DB1c.Name = "DB1c"
        Me.DB1c.ReadOnly = True
        Me.DB1c.Size = New System.Drawing.Size(109, 21)
        Me.DB1c.TabIndex = 0
        Me.DB1c.TabStop = False
        Me.DB1c.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'DI2CDRc
        '
        Me.DI2CDRc.BackColor = System.Drawing.Color.Silver
        Me.DI2CDRc.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DI2CDRc.ForeColor = System.Drawing.Color.Blue
        Me.DI2CDRc.Location = New System.Drawing.Point(345, 256)
        Me.DI2CDRc.Name = "DI2CDRc"
        Me.DI2CDRc.ReadOnly = True
        Me.DI2CDRc.Size = New System.Drawing.Size(109, 21)
        Me.DI2CDRc.TabIndex = 14
        Me.DI2CDRc.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'DI1CDRc
        '
        Me.DI1CDRc.BackColor = System.Drawing.Color.Silver
        Me.DI1CDRc.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DI1CDRc.ForeColor = System.Drawing.Color.Blue
        Me.DI1CDRc.Location = New System.Drawing.Point(222, 256)
        Me.DI1CDRc.Name = "DI1CDRc"
        Me.DI1CDRc.ReadOnly = True
        Me.DI1CDRc.Size = New System.Drawing.Size(109, 21)
        Me.DI1CDRc.TabIndex = 13
        Me.DI1CDRc.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'DP2CDRc
        '
        Me.DP2CDRc.BackColor = System.Drawing.Color.Silver
        Me.DP2CDRc.Cursor = System.Windows.Forms.Cursors.No
        Me.DP2CDRc.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DP2CDRc.ForeColor = System.Drawing.Color.Blue
        Me.DP2CDRc.Location = New System.Drawing.Point(345, 233)
        Me.DP2CDRc.Name = "DP2CDRc"
        Me.DP2CDRc.ReadOnly = True
        Me.DP2CDRc.Size = New System.Drawing.Size(109, 21)
        Me.DP2CDRc.TabIndex = 0
        Me.DP2CDRc.TabStop = False
        Me.DP2CDRc.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'DP1CDRc
        '
        Me.DP1CDRc.BackColor = System.Drawing.Color.Silver
        Me.DP1CDRc.Cursor = System.Windows.Forms.Cursors.No
        Me.DP1CDRc.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DP1CDRc.ForeColor = System.Drawing.Color.Blue
        Me.DP1CDRc.Location = New System.Drawing.Point(222, 233)
        Me.DP1CDRc.Name = "DP1CDRc"
        Me.DP1CDRc.ReadOnly = True
        Me.DP1CDRc.Size = New System.Drawing.Size(109, 21)
        Me.DP1CDRc.TabIndex = 0
        Me.DP1CDRc.TabStop = False
        Me.DP1CDRc.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'DE2CDRc
        '
        Me.DE2CDRc.BackColor = System.Drawing.Color.Silver
        Me.DE2CDRc.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DE2CDRc.ForeColor = System.Drawing.Color.Blue
        Me.DE2CDRc.Location = New System.Drawing.Point(345, 210)
        Me.DE2CDRc.Name = "DE2CDRc"
        Me.DE2CDRc.ReadOnly = True
        Me.DE2CDRc.Size = New System.Drawing.Size(109, 21)
        Me.DE2CDRc.TabIndex = 12
        Me.DE2CDRc.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'DE1CDRc
        '
        Me.DE1CDRc.BackColor = System.Drawing.Color.Silver
        Me.DE1CDRc.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DE1CDRc.ForeColor = System.Drawing.Color.Blue
        Me.DE1CDRc.Location = New System.Drawing.Point(222, 210)
        Me.DE1CDRc.Name = "DE1CDRc"
        Me.DE1CDRc.ReadOnly = True
        Me.DE1CDRc.Size = New System.Drawing.Size(109, 21)
        Me.DE1CDRc.TabIndex = 11
        Me.DE1CDRc.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'X2CDRc
        '
        Me.X2CDRc.BackColor = System.Drawing.Color.Silver
        Me.X2CDRc.Enabled = False
        Me.X2CDRc.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.X2CDRc.Location = New System.Drawing.Point(345, 127)
        Me.X2CDRc.Name = "X2CDRc"
        Me.X2CDRc.Size = New System.Drawing.Size(109, 21)
        Me.X2CDRc.TabIndex = 8
        Me.X2CDRc.Text = "0"
        Me.X2CDRc.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'X1CDRc
        '
        Me.X1CDRc.BackColor = System.Drawing.Color.Silver
        Me.X1CDRc.Enabled = False
        Me.X1CDRc.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.X1CDRc.Location = New System.Drawing.Point(222, 127)
        Me.X1CDRc.Name = "X1CDRc"
        Me.X1CDRc.Size = New System.Drawing.Size(109, 21)
        Me.X1CDRc.TabIndex = 7
        Me.X1CDRc.Text = "0"
        Me.X1CDRc.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'BetaCDRc
        '
        Me.BetaCDRc.BackColor = System.Drawing.Color.Silver
        Me.BetaCDRc.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BetaCDRc.Location = New System.Drawing.Point(222, 104)
        Me.BetaCDRc.Name = "BetaCDRc"
        Me.BetaCDRc.Size = New System.Drawing.Size(232, 21)
        Me.BetaCDRc.TabIndex = 5
        Me.BetaCDRc.Text = "0"
        Me.BetaCDRc.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'AlfaCDRc
        '
        Me.AlfaCDRc.BackColor = System.Drawing.Color.Silver
        Me.AlfaCDRc.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AlfaCDRc.Location = New System.Drawing.Point(222, 81)
        Me.AlfaCDRc.Name = "AlfaCDRc"
        Me.AlfaCDRc.Size = New System.Drawing.Size(232, 21)
        Me.AlfaCDRc.TabIndex = 4
        Me.AlfaCDRc.Text = "20"
        Me.AlfaCDRc.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Z2CDRc
        '
        Me.Z2CDRc.BackColor = System.Drawing.Color.Silver
        Me.Z2CDRc.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Z2CDRc.Location = New System.Drawing.Point(345, 58)
        Me.Z2CDRc.Name = "Z2CDRc"
        Me.Z2CDRc.Size = New System.Drawing.Size(109, 21)
        Me.Z2CDRc.TabIndex = 3
        Me.Z2CDRc.Text = "15"
        Me.Z2CDRc.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Z1CDRc
        '
        Me.Z1CDRc.BackColor = System.Drawing.Color.Silver
        Me.Z1CDRc.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Z1CDRc.Location = New System.Drawing.Point(222, 58)
        Me.Z1CDRc.Name = "Z1CDRc"
        Me.Z1CDRc.Size = New System.Drawing.Size(109, 21)
        Me.Z1CDRc.TabIndex = 2
        Me.Z1CDRc.Text = "21"
        Me.Z1CDRc.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'MNCDRc
        '
        Me.MNCDRc.BackColor = System.Drawing.Color.Silver
        Me.MNCDRc.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MNCDRc.Location = New System.Drawing.Point(222, 35)
        Me.MNCDRc.Name = "MNCDRc"
        Me.MNCDRc.Size = New System.Drawing.Size(232, 21)
        Me.MNCDRc.TabIndex = 1
        Me.MNCDRc.Text = "1,45"
        Me.MNCDRc.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(250, 13)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(46, 17)
        Me.Label1.TabIndex = 14
        Me.Label1.Text = "Coroa"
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
        Me.X.Location = New System.Drawing.Point(14, 130)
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
        Me.DItxt.Location = New System.Drawing.Point(14, 259)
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
        Me.DPtxt.Location = New System.Drawing.Point(14, 236)
        Me.DPtxt.Name = "DPtxt"
        Me.DPtxt.Size = New System.Drawing.Size(202, 25)
        Me.DPtxt.TabIndex = 9
        Me.DPtxt.Text = "Diâmetro primitivo"
        '
        'DEtxt
        '
        Me.DEtxt.Cursor = System.Windows.Forms.Cursors.Default
        Me.DEtxt.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DEtxt.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.DEtxt.Location = New System.Drawing.Point(14, 213)
        Me.DEtxt.Name = "DEtxt"
        Me.DEtxt.Size = New System.Drawing.Size(202, 25)
        Me.DEtxt.TabIndex = 7
        Me.DEtxt.Text = "Diâmetro externo"
        '
        'Betatxt
        '
        Me.Betatxt.Cursor = System.Windows.Forms.Cursors.Default
        Me.Betatxt.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Betatxt.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Betatxt.Location = New System.Drawing.Point(14, 107)
        Me.Betatxt.Name = "Betatxt"
        Me.Betatxt.Size = New System.Drawing.Size(202, 25)
        Me.Betatxt.TabIndex = 6
        Me.Betatxt.Text = "Ângulo de hélice"
        '
        'Alfatxt
        '
        Me.Alfatxt.Cursor = System.Windows.Forms.Cursors.Default
        Me.Alfatxt.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Alfatxt.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Alfatxt.Location = New System.Drawing.Point(14, 84)
        Me.Alfatxt.Name = "Alfatxt"
        Me.Alfatxt.Size = New System.Drawing.Size(202, 25)
        Me.Alfatxt.TabIndex = 5
        Me.Alfatxt.Text = "Ângulo de pressão"
        '
        'Z
        '
        Me.Z.Cursor = System.Windows.Forms.Cursors.Default
        Me.Z.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Z.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Z.Location = New System.Drawing.Point(14, 62)
        Me.Z.Name = "Z"
        Me.Z.Size = New System.Drawing.Size(202, 25)
        Me.Z.TabIndex = 4
        Me.Z.Text = "Número de dentes"
        '
        'MNtxt
        '
        Me.MNtxt.Cursor = System.Windows.Forms.Cursors.Default
        Me.MNtxt.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MNtxt.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.MNtxt.Location = New System.Drawing.Point(14, 40)
        Me.MNtxt.Name = "MNtxt"
        Me.MNtxt.Size = New System.Drawing.Size(202, 25)
        Me.MNtxt.TabIndex = 3
        Me.MNtxt.Text = "Módulo"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(372, 13)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(52, 17)
        Me.Label3.TabIndex = 63
        Me.Label3.Text = "Pinhão"
        '
        'ComprCDRc
        '
        Me.ComprCDRc.BackColor = System.Drawing.Color.Silver
        Me.ComprCDRc.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComprCDRc.Location = New System.Drawing.Point(222, 151)
        Me.ComprCDRc.Name = "ComprCDRc"
        Me.ComprCDRc.Size = New System.Drawing.Size(232, 21)
        Me.ComprCDRc.TabIndex = 64
        Me.ComprCDRc.Text = "10"
        Me.ComprCDRc.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label5
        '
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label5.Location = New System.Drawing.Point(13, 153)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(202, 19)
        Me.Label5.TabIndex = 65
        Me.Label5.Text = "Comprimento do Dente"
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(521, 12)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(361, 316)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 18
        Me.PictureBox1.TabStop = False
        '
        'Conica_dentes_retos
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(941, 662)
        Me.Controls.Add(Me.Entrada)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.TextBox3)
        Me.Controls.Add(Me.Label4)
        Me.Name = "Conica_dentes_retos"
        Me.Text = "Conica_dentes_retos"
        Me.Entrada.ResumeLayout(False)
        Me.Entrada.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Entrada As System.Windows.Forms.GroupBox
    Friend WithEvents ComprCDRc As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents chang2c As System.Windows.Forms.TextBox
    Friend WithEvents chang1c As System.Windows.Forms.TextBox
    Friend WithEvents Diainich2c As System.Windows.Forms.TextBox
    Friend WithEvents Diainich1c As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Ang2CDRc As System.Windows.Forms.TextBox
    Friend WithEvents Ang1CDRc As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents W2c As System.Windows.Forms.TextBox
    Friend WithEvents W1c As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents NZ2c As System.Windows.Forms.TextBox
    Friend WithEvents NZ1c As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents MM2c As System.Windows.Forms.TextBox
    Friend WithEvents MM1c As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Dpino2c As System.Windows.Forms.TextBox
    Friend WithEvents Dpino1c As System.Windows.Forms.TextBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Dist2CDRc As System.Windows.Forms.TextBox
    Friend WithEvents Dist1CDRc As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Rc2CDRc As System.Windows.Forms.TextBox
    Friend WithEvents Rc1CDRc As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Calcular As System.Windows.Forms.Button
    Friend WithEvents RP2c As System.Windows.Forms.TextBox
    Friend WithEvents RP1c As System.Windows.Forms.TextBox
    Friend WithEvents DB2c As System.Windows.Forms.TextBox
    Friend WithEvents DB1c As System.Windows.Forms.TextBox
    Friend WithEvents DI2CDRc As System.Windows.Forms.TextBox
    Friend WithEvents DI1CDRc As System.Windows.Forms.TextBox
    Friend WithEvents DP2CDRc As System.Windows.Forms.TextBox
    Friend WithEvents DP1CDRc As System.Windows.Forms.TextBox
    Friend WithEvents DE2CDRc As System.Windows.Forms.TextBox
    Friend WithEvents DE1CDRc As System.Windows.Forms.TextBox
    Friend WithEvents X2CDRc As System.Windows.Forms.TextBox
    Friend WithEvents X1CDRc As System.Windows.Forms.TextBox
    Friend WithEvents BetaCDRc As System.Windows.Forms.TextBox
    Friend WithEvents AlfaCDRc As System.Windows.Forms.TextBox
    Friend WithEvents Z2CDRc As System.Windows.Forms.TextBox
    Friend WithEvents Z1CDRc As System.Windows.Forms.TextBox
    Friend WithEvents MNCDRc As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents RP As System.Windows.Forms.Label
    Friend WithEvents X As System.Windows.Forms.Label
    Friend WithEvents DBtxt As System.Windows.Forms.Label
    Friend WithEvents DItxt As System.Windows.Forms.Label
    Friend WithEvents DPtxt As System.Windows.Forms.Label
    Friend WithEvents DEtxt As System.Windows.Forms.Label
    Friend WithEvents Betatxt As System.Windows.Forms.Label
    Friend WithEvents Alfatxt As System.Windows.Forms.Label
    Friend WithEvents Z As System.Windows.Forms.Label
    Friend WithEvents MNtxt As System.Windows.Forms.Label
End Class
