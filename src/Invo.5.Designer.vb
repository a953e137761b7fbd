<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Invo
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

    'OBSERVAÇÃO: o procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Invo))
        Me.Dlimusic = New System.Windows.Forms.MaskedTextBox()
        Me.Ndivusic = New System.Windows.Forms.MaskedTextBox()
        Me.Sobre_corteFc = New System.Windows.Forms.MaskedTextBox()
        Me.Sobre_cortec = New System.Windows.Forms.MaskedTextBox()
        Me.Passo_latc = New System.Windows.Forms.MaskedTextBox()
        Me.Passo_usic = New System.Windows.Forms.MaskedTextBox()
        Me.Zinic = New System.Windows.Forms.MaskedTextBox()
        Me.Compr_rodac = New System.Windows.Forms.MaskedTextBox()
        Me.Distsegc = New System.Windows.Forms.MaskedTextBox()
        Me.FolgaRCc = New System.Windows.Forms.MaskedTextBox()
        Me.AFferrc = New System.Windows.Forms.MaskedTextBox()
        Me.RcferrDc = New System.Windows.Forms.MaskedTextBox()
        Me.LferrDc = New System.Windows.Forms.MaskedTextBox()
        Me.DferrDc = New System.Windows.Forms.MaskedTextBox()
        Me.Rcferrc = New System.Windows.Forms.MaskedTextBox()
        Me.Lferrc = New System.Windows.Forms.MaskedTextBox()
        Me.Dferrc = New System.Windows.Forms.MaskedTextBox()
        Me.SobremetalDc = New System.Windows.Forms.MaskedTextBox()
        Me.EixoB_helc = New System.Windows.Forms.MaskedTextBox()
        Me.DUIc = New System.Windows.Forms.MaskedTextBox()
        Me.DUDesbIncl1c = New System.Windows.Forms.MaskedTextBox()
        Me.DUeixoB1c = New System.Windows.Forms.MaskedTextBox()
        Me.FAKEc = New System.Windows.Forms.Button()
        Me.Tooot = New System.Windows.Forms.ToolTip(Me.components)
        Me.gerDXF = New System.Windows.Forms.Button()
        Me.rodaF = New System.Windows.Forms.Button()
        Me.RadioButton1 = New System.Windows.Forms.RadioButton()
        Me.RadioButton2 = New System.Windows.Forms.RadioButton()
        Me.Programa_ver = New System.Windows.Forms.Label()
        Me.LINK = New System.Windows.Forms.LinkLabel()
        Me.Paypal = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Dlimusic
        '
        Me.Dlimusic.Enabled = False
        Me.Dlimusic.Location = New System.Drawing.Point(113, 300)
        Me.Dlimusic.Mask = "00000.000"
        Me.Dlimusic.Name = "Dlimusic"
        Me.Dlimusic.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.Dlimusic.Size = New System.Drawing.Size(100, 20)
        Me.Dlimusic.TabIndex = 0
        Me.Dlimusic.ValidatingType = GetType(Double)
        '
        'Ndivusic
        '
        Me.Ndivusic.Location = New System.Drawing.Point(254, 327)
        Me.Ndivusic.Mask = "00000000"
        Me.Ndivusic.Name = "Ndivusic"
        Me.Ndivusic.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.Ndivusic.Size = New System.Drawing.Size(100, 20)
        Me.Ndivusic.TabIndex = 1
        Me.Ndivusic.ValidatingType = GetType(Double)
        '
        'Sobre_corteFc
        '
        Me.Sobre_corteFc.Location = New System.Drawing.Point(254, 1161)
        Me.Sobre_corteFc.Mask = "000.000"
        Me.Sobre_corteFc.Name = "Sobre_corteFc"
        Me.Sobre_corteFc.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.Sobre_corteFc.Size = New System.Drawing.Size(100, 20)
        Me.Sobre_corteFc.TabIndex = 2
        Me.Sobre_corteFc.ValidatingType = GetType(Double)
        '
        'Sobre_cortec
        '
        Me.Sobre_cortec.Location = New System.Drawing.Point(254, 602)
        Me.Sobre_cortec.Mask = "00.00"
        Me.Sobre_cortec.Name = "Sobre_cortec"
        Me.Sobre_cortec.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.Sobre_cortec.Size = New System.Drawing.Size(100, 20)
        Me.Sobre_cortec.TabIndex = 3
        Me.Sobre_cortec.ValidatingType = GetType(Double)
        '
        'Passo_latc
        '
        Me.Passo_latc.Location = New System.Drawing.Point(254, 628)
        Me.Passo_latc.Mask = "00.00"
        Me.Passo_latc.Name = "Passo_latc"
        Me.Passo_latc.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.Passo_latc.Size = New System.Drawing.Size(100, 20)
        Me.Passo_latc.TabIndex = 4
        Me.Passo_latc.ValidatingType = GetType(Double)
        '
        'Passo_usic
        '
        Me.Passo_usic.Location = New System.Drawing.Point(254, 275)
        Me.Passo_usic.Mask = "00000000.000"
        Me.Passo_usic.Name = "Passo_usic"
        Me.Passo_usic.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.Passo_usic.Size = New System.Drawing.Size(100, 20)
        Me.Passo_usic.TabIndex = 5
        Me.Passo_usic.ValidatingType = GetType(Double)
        '
        'Zinic
        '
        Me.Zinic.Location = New System.Drawing.Point(254, 301)
        Me.Zinic.Mask = "00.000"
        Me.Zinic.Name = "Zinic"
        Me.Zinic.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.Zinic.Size = New System.Drawing.Size(100, 20)
        Me.Zinic.TabIndex = 6
        Me.Zinic.ValidatingType = GetType(Double)
        '
        'Compr_rodac
        '
        Me.Compr_rodac.Location = New System.Drawing.Point(304, 740)
        Me.Compr_rodac.Mask = "00000000.000"
        Me.Compr_rodac.Name = "Compr_rodac"
        Me.Compr_rodac.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.Compr_rodac.Size = New System.Drawing.Size(100, 20)
        Me.Compr_rodac.TabIndex = 7
        Me.Compr_rodac.ValidatingType = GetType(Double)
        '
        'Distsegc
        '
        Me.Distsegc.Location = New System.Drawing.Point(305, 391)
        Me.Distsegc.Mask = "00000000.000"
        Me.Distsegc.Name = "Distsegc"
        Me.Distsegc.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.Distsegc.Size = New System.Drawing.Size(100, 20)
        Me.Distsegc.TabIndex = 8
        Me.Distsegc.ValidatingType = GetType(Double)
        '
        'FolgaRCc
        '
        Me.FolgaRCc.Location = New System.Drawing.Point(160, 803)
        Me.FolgaRCc.Mask = "00.000"
        Me.FolgaRCc.Name = "FolgaRCc"
        Me.FolgaRCc.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.FolgaRCc.Size = New System.Drawing.Size(100, 20)
        Me.FolgaRCc.TabIndex = 9
        Me.FolgaRCc.ValidatingType = GetType(Double)
        '
        'AFferrc
        '
        Me.AFferrc.Location = New System.Drawing.Point(160, 1050)
        Me.AFferrc.Mask = "00000000.000"
        Me.AFferrc.Name = "AFferrc"
        Me.AFferrc.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.AFferrc.Size = New System.Drawing.Size(100, 20)
        Me.AFferrc.TabIndex = 10
        Me.AFferrc.ValidatingType = GetType(Double)
        '
        'RcferrDc
        '
        Me.RcferrDc.Location = New System.Drawing.Point(160, 1076)
        Me.RcferrDc.Mask = "0.000"
        Me.RcferrDc.Name = "RcferrDc"
        Me.RcferrDc.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.RcferrDc.Size = New System.Drawing.Size(100, 20)
        Me.RcferrDc.TabIndex = 11
        Me.RcferrDc.ValidatingType = GetType(Double)
        '
        'LferrDc
        '
        Me.LferrDc.Location = New System.Drawing.Point(160, 1102)
        Me.LferrDc.Mask = "00.000"
        Me.LferrDc.Name = "LferrDc"
        Me.LferrDc.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.LferrDc.Size = New System.Drawing.Size(100, 20)
        Me.LferrDc.TabIndex = 12
        Me.LferrDc.ValidatingType = GetType(Double)
        '
        'DferrDc
        '
        Me.DferrDc.Location = New System.Drawing.Point(160, 1128)
        Me.DferrDc.Mask = "000.000"
        Me.DferrDc.Name = "DferrDc"
        Me.DferrDc.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.DferrDc.Size = New System.Drawing.Size(100, 20)
        Me.DferrDc.TabIndex = 13
        Me.DferrDc.ValidatingType = GetType(Double)
        '
        'Rcferrc
        '
        Me.Rcferrc.Location = New System.Drawing.Point(160, 929)
        Me.Rcferrc.Mask = "0.000"
        Me.Rcferrc.Name = "Rcferrc"
        Me.Rcferrc.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.Rcferrc.Size = New System.Drawing.Size(100, 20)
        Me.Rcferrc.TabIndex = 14
        Me.Rcferrc.ValidatingType = GetType(Double)
        '
        'Lferrc
        '
        Me.Lferrc.Location = New System.Drawing.Point(160, 955)
        Me.Lferrc.Mask = "00.000"
        Me.Lferrc.Name = "Lferrc"
        Me.Lferrc.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.Lferrc.Size = New System.Drawing.Size(100, 20)
        Me.Lferrc.TabIndex = 15
        Me.Lferrc.ValidatingType = GetType(Double)
        '
        'Dferrc
        '
        Me.Dferrc.Location = New System.Drawing.Point(160, 981)
        Me.Dferrc.Mask = "000.000"
        Me.Dferrc.Name = "Dferrc"
        Me.Dferrc.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.Dferrc.Size = New System.Drawing.Size(100, 20)
        Me.Dferrc.TabIndex = 16
        Me.Dferrc.ValidatingType = GetType(Double)
        '
        'SobremetalDc
        '
        Me.SobremetalDc.Location = New System.Drawing.Point(272, 833)
        Me.SobremetalDc.Mask = "00.000"
        Me.SobremetalDc.Name = "SobremetalDc"
        Me.SobremetalDc.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.SobremetalDc.Size = New System.Drawing.Size(100, 20)
        Me.SobremetalDc.TabIndex = 20
        Me.SobremetalDc.ValidatingType = GetType(Double)
        '
        'EixoB_helc
        '
        Me.EixoB_helc.Location = New System.Drawing.Point(160, 1024)
        Me.EixoB_helc.Mask = "00.00000"
        Me.EixoB_helc.Name = "EixoB_helc"
        Me.EixoB_helc.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.EixoB_helc.Size = New System.Drawing.Size(100, 20)
        Me.EixoB_helc.TabIndex = 21
        Me.EixoB_helc.ValidatingType = GetType(Double)
        '
        'DUIc
        '
        Me.DUIc.Location = New System.Drawing.Point(269, 882)
        Me.DUIc.Mask = "0000.000"
        Me.DUIc.Name = "DUIc"
        Me.DUIc.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.DUIc.Size = New System.Drawing.Size(100, 20)
        Me.DUIc.TabIndex = 22
        Me.DUIc.ValidatingType = GetType(Double)
        '
        'DUDesbIncl1c
        '
        Me.DUDesbIncl1c.Location = New System.Drawing.Point(269, 908)
        Me.DUDesbIncl1c.Mask = "0000.000"
        Me.DUDesbIncl1c.Name = "DUDesbIncl1c"
        Me.DUDesbIncl1c.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.DUDesbIncl1c.Size = New System.Drawing.Size(100, 20)
        Me.DUDesbIncl1c.TabIndex = 23
        Me.DUDesbIncl1c.ValidatingType = GetType(Double)
        '
        'DUeixoB1c
        '
        Me.DUeixoB1c.Location = New System.Drawing.Point(269, 936)
        Me.DUeixoB1c.Mask = "0000.000"
        Me.DUeixoB1c.Name = "DUeixoB1c"
        Me.DUeixoB1c.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.DUeixoB1c.Size = New System.Drawing.Size(100, 20)
        Me.DUeixoB1c.TabIndex = 24
        Me.DUeixoB1c.ValidatingType = GetType(Double)
        '
        'FAKEc
        '
        Me.FAKEc.Enabled = False
        Me.FAKEc.Location = New System.Drawing.Point(20, 20)
        Me.FAKEc.Name = "FAKEc"
        Me.FAKEc.Size = New System.Drawing.Size(83, 25)
        Me.FAKEc.TabIndex = 121
        Me.FAKEc.UseVisualStyleBackColor = True
        '
        'gerDXF
        '
        Me.gerDXF.Location = New System.Drawing.Point(204, 23)
        Me.gerDXF.Name = "gerDXF"
        Me.gerDXF.Size = New System.Drawing.Size(74, 23)
        Me.gerDXF.TabIndex = 122
        Me.gerDXF.Text = "Gerar DXF"
        Me.gerDXF.UseVisualStyleBackColor = True
        '
        'rodaF
        '
        Me.rodaF.Location = New System.Drawing.Point(124, 23)
        Me.rodaF.Name = "rodaF"
        Me.rodaF.Size = New System.Drawing.Size(74, 23)
        Me.rodaF.TabIndex = 123
        Me.rodaF.Text = "Roda"
        Me.rodaF.UseVisualStyleBackColor = True
        '
        'RadioButton1
        '
        Me.RadioButton1.AutoSize = True
        Me.RadioButton1.Location = New System.Drawing.Point(12, 50)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(42, 17)
        Me.RadioButton1.TabIndex = 125
        Me.RadioButton1.TabStop = True
        Me.RadioButton1.Text = "AM"
        Me.RadioButton1.UseVisualStyleBackColor = True
        '
        'RadioButton2
        '
        Me.RadioButton2.AutoSize = True
        Me.RadioButton2.Location = New System.Drawing.Point(12, 73)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(41, 17)
        Me.RadioButton2.TabIndex = 126
        Me.RadioButton2.TabStop = True
        Me.RadioButton2.Text = "AF"
        Me.RadioButton2.UseVisualStyleBackColor = True
        '
        'Programa_ver
        '
        Me.Programa_ver.ForeColor = System.Drawing.Color.SaddleBrown
        Me.Programa_ver.Location = New System.Drawing.Point(9, 246)
        Me.Programa_ver.Name = "Programa_ver"
        Me.Programa_ver.Size = New System.Drawing.Size(405, 23)
        Me.Programa_ver.TabIndex = 127
        Me.Programa_ver.Text = "Roda Dentada V0.0.1"
        '
        'LINK
        '
        Me.LINK.Location = New System.Drawing.Point(115, 286)
        Me.LINK.Name = "LINK"
        Me.LINK.Size = New System.Drawing.Size(206, 13)
        Me.LINK.TabIndex = 128
        Me.LINK.TabStop = True
        Me.LINK.Text = "Blog Fonte DXF"
        Me.LINK.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Paypal
        '
        Me.Paypal.Location = New System.Drawing.Point(12, 111)
        Me.Paypal.Name = "Paypal"
        Me.Paypal.Size = New System.Drawing.Size(82, 25)
        Me.Paypal.TabIndex = 129
        Me.Paypal.Text = "Donation Paypal"
        Me.Paypal.UseVisualStyleBackColor = True
        '
        'Invo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(5.0!, 13.0!)
        Me.AutoSize = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BackColor = System.Drawing.Color.CornflowerBlue
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ClientSize = New System.Drawing.Size(432, 1266)
        Me.Controls.Add(Me.Paypal)
        Me.Controls.Add(Me.LINK)
        Me.Controls.Add(Me.Programa_ver)
        Me.Controls.Add(Me.RadioButton2)
        Me.Controls.Add(Me.RadioButton1)
        Me.Controls.Add(Me.rodaF)
        Me.Controls.Add(Me.gerDXF)
        Me.Controls.Add(Me.FAKEc)
        Me.Controls.Add(Me.DUeixoB1c)
        Me.Controls.Add(Me.DUDesbIncl1c)
        Me.Controls.Add(Me.DUIc)
        Me.Controls.Add(Me.EixoB_helc)
        Me.Controls.Add(Me.SobremetalDc)
        Me.Controls.Add(Me.Dferrc)
        Me.Controls.Add(Me.Lferrc)
        Me.Controls.Add(Me.Rcferrc)
        Me.Controls.Add(Me.DferrDc)
        Me.Controls.Add(Me.LferrDc)
        Me.Controls.Add(Me.RcferrDc)
        Me.Controls.Add(Me.AFferrc)
        Me.Controls.Add(Me.FolgaRCc)
        Me.Controls.Add(Me.Distsegc)
        Me.Controls.Add(Me.Compr_rodac)
        Me.Controls.Add(Me.Zinic)
        Me.Controls.Add(Me.Passo_usic)
        Me.Controls.Add(Me.Passo_latc)
        Me.Controls.Add(Me.Sobre_cortec)
        Me.Controls.Add(Me.Sobre_corteFc)
        Me.Controls.Add(Me.Ndivusic)
        Me.Controls.Add(Me.Dlimusic)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.SizableToolWindow
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Invo"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
        Me.ShowInTaskbar = False
        Me.Text = "Roda Dentada AM/AF"
        Me.TopMost = True
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Public WithEvents Dlimusic As System.Windows.Forms.MaskedTextBox
    Public WithEvents Ndivusic As System.Windows.Forms.MaskedTextBox
    Public WithEvents Sobre_corteFc As System.Windows.Forms.MaskedTextBox
    Public WithEvents Sobre_cortec As System.Windows.Forms.MaskedTextBox
    Public WithEvents Passo_latc As System.Windows.Forms.MaskedTextBox
    Public WithEvents Passo_usic As System.Windows.Forms.MaskedTextBox
    Public WithEvents Zinic As System.Windows.Forms.MaskedTextBox
    Public WithEvents Compr_rodac As System.Windows.Forms.MaskedTextBox
    Public WithEvents Distsegc As System.Windows.Forms.MaskedTextBox
    Public WithEvents FolgaRCc As System.Windows.Forms.MaskedTextBox
    Public WithEvents AFferrc As System.Windows.Forms.MaskedTextBox
    Public WithEvents RcferrDc As System.Windows.Forms.MaskedTextBox
    Public WithEvents LferrDc As System.Windows.Forms.MaskedTextBox
    Public WithEvents DferrDc As System.Windows.Forms.MaskedTextBox
    Public WithEvents Rcferrc As System.Windows.Forms.MaskedTextBox
    Public WithEvents Lferrc As System.Windows.Forms.MaskedTextBox
    Public WithEvents Dferrc As System.Windows.Forms.MaskedTextBox
    Public WithEvents SobremetalDc As System.Windows.Forms.MaskedTextBox
    Public WithEvents EixoB_helc As System.Windows.Forms.MaskedTextBox
    Public WithEvents DUIc As System.Windows.Forms.MaskedTextBox
    Public WithEvents DUDesbIncl1c As System.Windows.Forms.MaskedTextBox
    Public WithEvents DUeixoB1c As System.Windows.Forms.MaskedTextBox
    Public WithEvents FAKEc As System.Windows.Forms.Button
    Public WithEvents Tooot As System.Windows.Forms.ToolTip
    Public WithEvents gerDXF As System.Windows.Forms.Button
    Public WithEvents rodaF As System.Windows.Forms.Button
    Public WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Public WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Public WithEvents Programa_ver As System.Windows.Forms.Label
    Public WithEvents LINK As System.Windows.Forms.LinkLabel
    Public WithEvents Paypal As System.Windows.Forms.Button
End Class
