<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Engrenagens_de_recambio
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Engrenagens_de_recambio))
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Consdifc = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Consdivc = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.precdivc = New System.Windows.Forms.TextBox()
        Me.TextBoxDIV1 = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Reldivc = New System.Windows.Forms.TextBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.precdifc = New System.Windows.Forms.TextBox()
        Me.TextBoxdif2 = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Reldifc = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Mrecc = New System.Windows.Forms.TextBox()
        Me.Zrecc = New System.Windows.Forms.TextBox()
        Me.Betarecc = New System.Windows.Forms.TextBox()
        Me.ECaracc = New System.Windows.Forms.TextBox()
        Me.Zmaxc = New System.Windows.Forms.TextBox()
        Me.Zminc = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Numresulc = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Button2
        '
        Me.Button2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.ForeColor = System.Drawing.Color.Black
        Me.Button2.Location = New System.Drawing.Point(321, 56)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(105, 37)
        Me.Button2.TabIndex = 13
        Me.Button2.Text = "Calcular"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.ForeColor = System.Drawing.Color.Black
        Me.Button1.Location = New System.Drawing.Point(326, 56)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(105, 37)
        Me.Button1.TabIndex = 12
        Me.Button1.Text = "Calcular"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Consdifc
        '
        Me.Consdifc.BackColor = System.Drawing.Color.Silver
        Me.Consdifc.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Consdifc.Location = New System.Drawing.Point(119, 25)
        Me.Consdifc.Name = "Consdifc"
        Me.Consdifc.Size = New System.Drawing.Size(196, 21)
        Me.Consdifc.TabIndex = 11
        Me.Consdifc.Text = "4"
        Me.Consdifc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label3.Location = New System.Drawing.Point(6, 28)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(107, 24)
        Me.Label3.TabIndex = 10
        Me.Label3.Text = "Constante"
        '
        'Consdivc
        '
        Me.Consdivc.BackColor = System.Drawing.Color.Silver
        Me.Consdivc.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Consdivc.Location = New System.Drawing.Point(124, 25)
        Me.Consdivc.Name = "Consdivc"
        Me.Consdivc.Size = New System.Drawing.Size(196, 21)
        Me.Consdivc.TabIndex = 9
        Me.Consdivc.Text = "12"
        Me.Consdivc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(6, 28)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(108, 24)
        Me.Label2.TabIndex = 8
        Me.Label2.Text = "Constante"
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(12, 7)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(437, 29)
        Me.Label1.TabIndex = 7
        Me.Label1.Text = "Engrenagens para recâmbio"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label13)
        Me.GroupBox1.Controls.Add(Me.precdivc)
        Me.GroupBox1.Controls.Add(Me.TextBoxDIV1)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.Reldivc)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Consdivc)
        Me.GroupBox1.Controls.Add(Me.Button1)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.GroupBox1.Location = New System.Drawing.Point(17, 89)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(443, 391)
        Me.GroupBox1.TabIndex = 14
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Divisão"
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label13.Location = New System.Drawing.Point(6, 74)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(108, 24)
        Me.Label13.TabIndex = 16
        Me.Label13.Text = "Precisão"
        '
        'precdivc
        '
        Me.precdivc.BackColor = System.Drawing.Color.Silver
        Me.precdivc.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.precdivc.Location = New System.Drawing.Point(124, 71)
        Me.precdivc.MaxLength = 10
        Me.precdivc.Name = "precdivc"
        Me.precdivc.Size = New System.Drawing.Size(196, 21)
        Me.precdivc.TabIndex = 17
        Me.precdivc.Text = "0,000001"
        Me.precdivc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBoxDIV1
        '
        Me.TextBoxDIV1.ForeColor = System.Drawing.Color.Blue
        Me.TextBoxDIV1.Location = New System.Drawing.Point(9, 96)
        Me.TextBoxDIV1.Multiline = True
        Me.TextBoxDIV1.Name = "TextBoxDIV1"
        Me.TextBoxDIV1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TextBoxDIV1.Size = New System.Drawing.Size(423, 283)
        Me.TextBoxDIV1.TabIndex = 15
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label8.Location = New System.Drawing.Point(6, 51)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(108, 24)
        Me.Label8.TabIndex = 13
        Me.Label8.Text = "Relação"
        '
        'Reldivc
        '
        Me.Reldivc.BackColor = System.Drawing.Color.Silver
        Me.Reldivc.Enabled = False
        Me.Reldivc.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Reldivc.Location = New System.Drawing.Point(124, 48)
        Me.Reldivc.Name = "Reldivc"
        Me.Reldivc.Size = New System.Drawing.Size(196, 21)
        Me.Reldivc.TabIndex = 14
        Me.Reldivc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label14)
        Me.GroupBox2.Controls.Add(Me.precdifc)
        Me.GroupBox2.Controls.Add(Me.TextBoxdif2)
        Me.GroupBox2.Controls.Add(Me.Label9)
        Me.GroupBox2.Controls.Add(Me.Reldifc)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.Consdifc)
        Me.GroupBox2.Controls.Add(Me.Button2)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.GroupBox2.Location = New System.Drawing.Point(466, 89)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(443, 391)
        Me.GroupBox2.TabIndex = 15
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Diferencial"
        '
        'Label14
        '
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label14.Location = New System.Drawing.Point(5, 74)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(108, 24)
        Me.Label14.TabIndex = 17
        Me.Label14.Text = "Precisão"
        '
        'precdifc
        '
        Me.precdifc.BackColor = System.Drawing.Color.Silver
        Me.precdifc.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.precdifc.Location = New System.Drawing.Point(119, 71)
        Me.precdifc.MaxLength = 10
        Me.precdifc.Name = "precdifc"
        Me.precdifc.Size = New System.Drawing.Size(196, 21)
        Me.precdifc.TabIndex = 18
        Me.precdifc.Text = "0,00001"
        Me.precdifc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBoxdif2
        '
        Me.TextBoxdif2.ForeColor = System.Drawing.Color.Blue
        Me.TextBoxdif2.Location = New System.Drawing.Point(9, 96)
        Me.TextBoxdif2.Multiline = True
        Me.TextBoxdif2.Name = "TextBoxdif2"
        Me.TextBoxdif2.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TextBoxdif2.Size = New System.Drawing.Size(420, 283)
        Me.TextBoxdif2.TabIndex = 16
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label9.Location = New System.Drawing.Point(5, 51)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(108, 24)
        Me.Label9.TabIndex = 14
        Me.Label9.Text = "Relação"
        '
        'Reldifc
        '
        Me.Reldifc.BackColor = System.Drawing.Color.Silver
        Me.Reldifc.Enabled = False
        Me.Reldifc.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Reldifc.Location = New System.Drawing.Point(119, 48)
        Me.Reldifc.Name = "Reldifc"
        Me.Reldifc.Size = New System.Drawing.Size(196, 21)
        Me.Reldifc.TabIndex = 15
        Me.Reldifc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label4.Location = New System.Drawing.Point(17, 42)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(108, 24)
        Me.Label4.TabIndex = 16
        Me.Label4.Text = "Módulo"
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label5.Location = New System.Drawing.Point(17, 65)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(150, 24)
        Me.Label5.TabIndex = 17
        Me.Label5.Text = "Número de dentes"
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label6.Location = New System.Drawing.Point(293, 42)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(175, 24)
        Me.Label6.TabIndex = 18
        Me.Label6.Text = "Ângulo de hélice"
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label7.Location = New System.Drawing.Point(293, 65)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(185, 24)
        Me.Label7.TabIndex = 19
        Me.Label7.Text = "Núm. Entradas do Caracol"
        '
        'Mrecc
        '
        Me.Mrecc.BackColor = System.Drawing.Color.Silver
        Me.Mrecc.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Mrecc.Location = New System.Drawing.Point(165, 39)
        Me.Mrecc.Name = "Mrecc"
        Me.Mrecc.Size = New System.Drawing.Size(115, 21)
        Me.Mrecc.TabIndex = 20
        Me.Mrecc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Zrecc
        '
        Me.Zrecc.BackColor = System.Drawing.Color.Silver
        Me.Zrecc.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Zrecc.Location = New System.Drawing.Point(165, 62)
        Me.Zrecc.Name = "Zrecc"
        Me.Zrecc.Size = New System.Drawing.Size(115, 21)
        Me.Zrecc.TabIndex = 21
        Me.Zrecc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Betarecc
        '
        Me.Betarecc.BackColor = System.Drawing.Color.Silver
        Me.Betarecc.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Betarecc.Location = New System.Drawing.Point(484, 39)
        Me.Betarecc.Name = "Betarecc"
        Me.Betarecc.Size = New System.Drawing.Size(115, 21)
        Me.Betarecc.TabIndex = 22
        Me.Betarecc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ECaracc
        '
        Me.ECaracc.BackColor = System.Drawing.Color.Silver
        Me.ECaracc.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ECaracc.Location = New System.Drawing.Point(484, 62)
        Me.ECaracc.Name = "ECaracc"
        Me.ECaracc.Size = New System.Drawing.Size(115, 21)
        Me.ECaracc.TabIndex = 23
        Me.ECaracc.Text = "1"
        Me.ECaracc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Zmaxc
        '
        Me.Zmaxc.BackColor = System.Drawing.Color.Silver
        Me.Zmaxc.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Zmaxc.Location = New System.Drawing.Point(784, 62)
        Me.Zmaxc.Name = "Zmaxc"
        Me.Zmaxc.Size = New System.Drawing.Size(115, 21)
        Me.Zmaxc.TabIndex = 27
        Me.Zmaxc.Text = "92"
        Me.Zmaxc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Zminc
        '
        Me.Zminc.BackColor = System.Drawing.Color.Silver
        Me.Zminc.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Zminc.Location = New System.Drawing.Point(784, 39)
        Me.Zminc.Name = "Zminc"
        Me.Zminc.Size = New System.Drawing.Size(115, 21)
        Me.Zminc.TabIndex = 26
        Me.Zminc.Text = "22"
        Me.Zminc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label10.Location = New System.Drawing.Point(720, 65)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(60, 24)
        Me.Label10.TabIndex = 25
        Me.Label10.Text = "Z máx."
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label11.Location = New System.Drawing.Point(720, 42)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(60, 24)
        Me.Label11.TabIndex = 24
        Me.Label11.Text = "Z mín."
        '
        'Numresulc
        '
        Me.Numresulc.BackColor = System.Drawing.Color.Silver
        Me.Numresulc.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Numresulc.Location = New System.Drawing.Point(784, 16)
        Me.Numresulc.Name = "Numresulc"
        Me.Numresulc.Size = New System.Drawing.Size(115, 21)
        Me.Numresulc.TabIndex = 29
        Me.Numresulc.Text = "50"
        Me.Numresulc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label12.Location = New System.Drawing.Point(621, 19)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(159, 24)
        Me.Label12.TabIndex = 28
        Me.Label12.Text = "Número de resultados"
        '
        'Engrenagens_de_recambio
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(917, 500)
        Me.Controls.Add(Me.Numresulc)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Zmaxc)
        Me.Controls.Add(Me.Zminc)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.ECaracc)
        Me.Controls.Add(Me.Betarecc)
        Me.Controls.Add(Me.Zrecc)
        Me.Controls.Add(Me.Mrecc)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Engrenagens_de_recambio"
        Me.Text = "Engrenagens de recâmbio"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Consdifc As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Consdivc As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Mrecc As System.Windows.Forms.TextBox
    Friend WithEvents Zrecc As System.Windows.Forms.TextBox
    Friend WithEvents Betarecc As System.Windows.Forms.TextBox
    Friend WithEvents ECaracc As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Reldivc As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Reldifc As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxDIV1 As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxdif2 As System.Windows.Forms.TextBox
    Friend WithEvents Zmaxc As System.Windows.Forms.TextBox
    Friend WithEvents Zminc As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Numresulc As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents precdivc As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents precdifc As System.Windows.Forms.TextBox
End Class
