<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Folga_Engrenamento_v1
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
        Me.FE1loc = New System.Windows.Forms.TextBox()
        Me.FE2loc = New System.Windows.Forms.TextBox()
        Me.alfaloc = New System.Windows.Forms.TextBox()
        Me.betaloc = New System.Windows.Forms.TextBox()
        Me.jtloc = New System.Windows.Forms.TextBox()
        Me.jnloc = New System.Windows.Forms.TextBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(12, 7)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(430, 28)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Cálculo da folga de engrenamento"
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(16, 43)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(270, 22)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Folga no dente da roda 1"
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label3.Location = New System.Drawing.Point(16, 65)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(270, 22)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Folga no dente da roda 2"
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label4.Location = New System.Drawing.Point(16, 87)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(270, 22)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "Ângulo de pressão"
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label5.Location = New System.Drawing.Point(16, 109)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(270, 22)
        Me.Label5.TabIndex = 4
        Me.Label5.Text = "Ângulo de hélice"
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label6.Location = New System.Drawing.Point(16, 143)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(270, 22)
        Me.Label6.TabIndex = 5
        Me.Label6.Text = "Folga circunferencial (transversal)"
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label7.Location = New System.Drawing.Point(16, 165)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(270, 22)
        Me.Label7.TabIndex = 6
        Me.Label7.Text = "Folga normal"
        '
        'FE1loc
        '
        Me.FE1loc.BackColor = System.Drawing.Color.Silver
        Me.FE1loc.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FE1loc.Location = New System.Drawing.Point(290, 40)
        Me.FE1loc.Name = "FE1loc"
        Me.FE1loc.Size = New System.Drawing.Size(148, 21)
        Me.FE1loc.TabIndex = 7
        Me.FE1loc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'FE2loc
        '
        Me.FE2loc.BackColor = System.Drawing.Color.Silver
        Me.FE2loc.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FE2loc.Location = New System.Drawing.Point(290, 62)
        Me.FE2loc.Name = "FE2loc"
        Me.FE2loc.Size = New System.Drawing.Size(148, 21)
        Me.FE2loc.TabIndex = 8
        Me.FE2loc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'alfaloc
        '
        Me.alfaloc.BackColor = System.Drawing.Color.Silver
        Me.alfaloc.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.alfaloc.Location = New System.Drawing.Point(290, 84)
        Me.alfaloc.Name = "alfaloc"
        Me.alfaloc.Size = New System.Drawing.Size(148, 21)
        Me.alfaloc.TabIndex = 9
        Me.alfaloc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'betaloc
        '
        Me.betaloc.BackColor = System.Drawing.Color.Silver
        Me.betaloc.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.betaloc.Location = New System.Drawing.Point(290, 106)
        Me.betaloc.Name = "betaloc"
        Me.betaloc.Size = New System.Drawing.Size(148, 21)
        Me.betaloc.TabIndex = 10
        Me.betaloc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'jtloc
        '
        Me.jtloc.BackColor = System.Drawing.Color.Silver
        Me.jtloc.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.jtloc.ForeColor = System.Drawing.Color.Blue
        Me.jtloc.Location = New System.Drawing.Point(290, 140)
        Me.jtloc.Name = "jtloc"
        Me.jtloc.ReadOnly = True
        Me.jtloc.Size = New System.Drawing.Size(148, 21)
        Me.jtloc.TabIndex = 11
        Me.jtloc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'jnloc
        '
        Me.jnloc.BackColor = System.Drawing.Color.Silver
        Me.jnloc.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.jnloc.ForeColor = System.Drawing.Color.Blue
        Me.jnloc.Location = New System.Drawing.Point(290, 162)
        Me.jnloc.Name = "jnloc"
        Me.jnloc.ReadOnly = True
        Me.jnloc.Size = New System.Drawing.Size(148, 21)
        Me.jnloc.TabIndex = 12
        Me.jnloc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Button1
        '
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.Location = New System.Drawing.Point(290, 188)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(148, 32)
        Me.Button1.TabIndex = 13
        Me.Button1.Text = "Atualizar"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Folga_Engrenamento_v1
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(455, 222)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.jnloc)
        Me.Controls.Add(Me.jtloc)
        Me.Controls.Add(Me.betaloc)
        Me.Controls.Add(Me.alfaloc)
        Me.Controls.Add(Me.FE2loc)
        Me.Controls.Add(Me.FE1loc)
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
        Me.Name = "Folga_Engrenamento_v1"
        Me.Text = "Folga de engrenamento"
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
    Friend WithEvents FE1loc As System.Windows.Forms.TextBox
    Friend WithEvents FE2loc As System.Windows.Forms.TextBox
    Friend WithEvents alfaloc As System.Windows.Forms.TextBox
    Friend WithEvents betaloc As System.Windows.Forms.TextBox
    Friend WithEvents jtloc As System.Windows.Forms.TextBox
    Friend WithEvents jnloc As System.Windows.Forms.TextBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
End Class
