<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Settings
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
        Me.Options = New System.Windows.Forms.TabControl
        Me.Triangle = New System.Windows.Forms.TabPage
        Me.Label8 = New System.Windows.Forms.Label
        Me.ba = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.ca = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.aa = New System.Windows.Forms.TextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.sb = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.sc = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.sa = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Visual = New System.Windows.Forms.TabPage
        Me.lb = New System.Windows.Forms.TextBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.lc = New System.Windows.Forms.TextBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.la = New System.Windows.Forms.TextBox
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.cf = New System.Windows.Forms.PictureBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.cb = New System.Windows.Forms.PictureBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.ct = New System.Windows.Forms.PictureBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.Button1 = New System.Windows.Forms.Button
        Me.Button2 = New System.Windows.Forms.Button
        Me.ColorDialog1 = New System.Windows.Forms.ColorDialog
        Me.ColorDialog2 = New System.Windows.Forms.ColorDialog
        Me.ColorDialog3 = New System.Windows.Forms.ColorDialog
        Me.Button3 = New System.Windows.Forms.Button
        Me.Options.SuspendLayout()
        Me.Triangle.SuspendLayout()
        Me.Visual.SuspendLayout()
        CType(Me.cf, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cb, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ct, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Options
        '
        Me.Options.Controls.Add(Me.Triangle)
        Me.Options.Controls.Add(Me.Visual)
        Me.Options.Location = New System.Drawing.Point(3, 3)
        Me.Options.Name = "Options"
        Me.Options.SelectedIndex = 0
        Me.Options.Size = New System.Drawing.Size(287, 132)
        Me.Options.TabIndex = 0
        '
        'Triangle
        '
        Me.Triangle.Controls.Add(Me.Label8)
        Me.Triangle.Controls.Add(Me.ba)
        Me.Triangle.Controls.Add(Me.Label9)
        Me.Triangle.Controls.Add(Me.Label10)
        Me.Triangle.Controls.Add(Me.ca)
        Me.Triangle.Controls.Add(Me.Label11)
        Me.Triangle.Controls.Add(Me.Label12)
        Me.Triangle.Controls.Add(Me.aa)
        Me.Triangle.Controls.Add(Me.Label13)
        Me.Triangle.Controls.Add(Me.Label14)
        Me.Triangle.Controls.Add(Me.Label6)
        Me.Triangle.Controls.Add(Me.sb)
        Me.Triangle.Controls.Add(Me.Label7)
        Me.Triangle.Controls.Add(Me.Label4)
        Me.Triangle.Controls.Add(Me.sc)
        Me.Triangle.Controls.Add(Me.Label5)
        Me.Triangle.Controls.Add(Me.Label3)
        Me.Triangle.Controls.Add(Me.sa)
        Me.Triangle.Controls.Add(Me.Label2)
        Me.Triangle.Controls.Add(Me.Label1)
        Me.Triangle.Location = New System.Drawing.Point(4, 22)
        Me.Triangle.Name = "Triangle"
        Me.Triangle.Padding = New System.Windows.Forms.Padding(3)
        Me.Triangle.Size = New System.Drawing.Size(279, 106)
        Me.Triangle.TabIndex = 0
        Me.Triangle.Text = "Triangle"
        Me.Triangle.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(217, 50)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(45, 13)
        Me.Label8.TabIndex = 19
        Me.Label8.Text = "degrees"
        '
        'ba
        '
        Me.ba.Location = New System.Drawing.Point(169, 47)
        Me.ba.Name = "ba"
        Me.ba.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ba.Size = New System.Drawing.Size(47, 20)
        Me.ba.TabIndex = 4
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(147, 50)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(16, 13)
        Me.Label9.TabIndex = 17
        Me.Label9.Text = "b:"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(217, 73)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(45, 13)
        Me.Label10.TabIndex = 16
        Me.Label10.Text = "degrees"
        '
        'ca
        '
        Me.ca.Location = New System.Drawing.Point(169, 70)
        Me.ca.Name = "ca"
        Me.ca.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ca.Size = New System.Drawing.Size(47, 20)
        Me.ca.TabIndex = 5
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(147, 73)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(16, 13)
        Me.Label11.TabIndex = 14
        Me.Label11.Text = "c:"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(217, 27)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(45, 13)
        Me.Label12.TabIndex = 13
        Me.Label12.Text = "degrees"
        '
        'aa
        '
        Me.aa.Location = New System.Drawing.Point(169, 24)
        Me.aa.Name = "aa"
        Me.aa.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.aa.Size = New System.Drawing.Size(47, 20)
        Me.aa.TabIndex = 3
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(147, 27)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(16, 13)
        Me.Label13.TabIndex = 11
        Me.Label13.Text = "a:"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(141, 7)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(55, 17)
        Me.Label14.TabIndex = 10
        Me.Label14.Text = "Angles:"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(82, 50)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(21, 13)
        Me.Label6.TabIndex = 9
        Me.Label6.Text = "cm"
        '
        'sb
        '
        Me.sb.Location = New System.Drawing.Point(34, 47)
        Me.sb.Name = "sb"
        Me.sb.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.sb.Size = New System.Drawing.Size(47, 20)
        Me.sb.TabIndex = 1
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(12, 50)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(16, 13)
        Me.Label7.TabIndex = 7
        Me.Label7.Text = "b:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(82, 73)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(21, 13)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "cm"
        '
        'sc
        '
        Me.sc.Location = New System.Drawing.Point(34, 70)
        Me.sc.Name = "sc"
        Me.sc.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.sc.Size = New System.Drawing.Size(47, 20)
        Me.sc.TabIndex = 2
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(12, 73)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(16, 13)
        Me.Label5.TabIndex = 4
        Me.Label5.Text = "c:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(82, 27)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(21, 13)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "cm"
        '
        'sa
        '
        Me.sa.Location = New System.Drawing.Point(34, 24)
        Me.sa.Name = "sa"
        Me.sa.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.sa.Size = New System.Drawing.Size(47, 20)
        Me.sa.TabIndex = 0
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 27)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(16, 13)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "a:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(7, 7)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(39, 17)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Size:"
        '
        'Visual
        '
        Me.Visual.Controls.Add(Me.lb)
        Me.Visual.Controls.Add(Me.Label16)
        Me.Visual.Controls.Add(Me.lc)
        Me.Visual.Controls.Add(Me.Label18)
        Me.Visual.Controls.Add(Me.la)
        Me.Visual.Controls.Add(Me.Label20)
        Me.Visual.Controls.Add(Me.Label21)
        Me.Visual.Controls.Add(Me.Label22)
        Me.Visual.Controls.Add(Me.cf)
        Me.Visual.Controls.Add(Me.Label19)
        Me.Visual.Controls.Add(Me.cb)
        Me.Visual.Controls.Add(Me.Label17)
        Me.Visual.Controls.Add(Me.ct)
        Me.Visual.Controls.Add(Me.Label15)
        Me.Visual.Location = New System.Drawing.Point(4, 22)
        Me.Visual.Name = "Visual"
        Me.Visual.Padding = New System.Windows.Forms.Padding(3)
        Me.Visual.Size = New System.Drawing.Size(279, 106)
        Me.Visual.TabIndex = 1
        Me.Visual.Text = "Visual"
        Me.Visual.UseVisualStyleBackColor = True
        '
        'lb
        '
        Me.lb.Location = New System.Drawing.Point(199, 47)
        Me.lb.Name = "lb"
        Me.lb.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lb.Size = New System.Drawing.Size(47, 20)
        Me.lb.TabIndex = 1
        Me.lb.Text = "B"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(177, 50)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(16, 13)
        Me.Label16.TabIndex = 34
        Me.Label16.Text = "b:"
        '
        'lc
        '
        Me.lc.Location = New System.Drawing.Point(199, 70)
        Me.lc.Name = "lc"
        Me.lc.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lc.Size = New System.Drawing.Size(47, 20)
        Me.lc.TabIndex = 2
        Me.lc.Text = "C"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(177, 73)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(16, 13)
        Me.Label18.TabIndex = 2
        Me.Label18.Text = "c:"
        '
        'la
        '
        Me.la.Location = New System.Drawing.Point(199, 24)
        Me.la.Name = "la"
        Me.la.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.la.Size = New System.Drawing.Size(47, 20)
        Me.la.TabIndex = 0
        Me.la.Text = "A"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(177, 27)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(16, 13)
        Me.Label20.TabIndex = 30
        Me.Label20.Text = "a:"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(164, 7)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(56, 17)
        Me.Label21.TabIndex = 29
        Me.Label21.Text = "Letters:"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(20, 50)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(45, 13)
        Me.Label22.TabIndex = 6
        Me.Label22.Text = "Triangle"
        '
        'cf
        '
        Me.cf.BackColor = System.Drawing.Color.Black
        Me.cf.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.cf.Location = New System.Drawing.Point(91, 47)
        Me.cf.Name = "cf"
        Me.cf.Size = New System.Drawing.Size(39, 20)
        Me.cf.TabIndex = 5
        Me.cf.TabStop = False
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(20, 72)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(65, 13)
        Me.Label19.TabIndex = 4
        Me.Label19.Text = "Background"
        '
        'cb
        '
        Me.cb.BackColor = System.Drawing.Color.White
        Me.cb.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.cb.Location = New System.Drawing.Point(91, 69)
        Me.cb.Name = "cb"
        Me.cb.Size = New System.Drawing.Size(39, 20)
        Me.cb.TabIndex = 3
        Me.cb.TabStop = False
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(20, 27)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(28, 13)
        Me.Label17.TabIndex = 2
        Me.Label17.Text = "Text"
        '
        'ct
        '
        Me.ct.BackColor = System.Drawing.Color.Black
        Me.ct.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.ct.Location = New System.Drawing.Point(91, 24)
        Me.ct.Name = "ct"
        Me.ct.Size = New System.Drawing.Size(39, 20)
        Me.ct.TabIndex = 1
        Me.ct.TabStop = False
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(7, 7)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(52, 17)
        Me.Label15.TabIndex = 0
        Me.Label15.Text = "Colors:"
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(205, 137)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(75, 23)
        Me.Button1.TabIndex = 2
        Me.Button1.Text = "Ok"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(7, 137)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(75, 23)
        Me.Button2.TabIndex = 1
        Me.Button2.Text = "Clear"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'ColorDialog1
        '
        Me.ColorDialog1.FullOpen = True
        '
        'ColorDialog2
        '
        Me.ColorDialog2.FullOpen = True
        '
        'ColorDialog3
        '
        Me.ColorDialog3.FullOpen = True
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(124, 137)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(75, 23)
        Me.Button3.TabIndex = 3
        Me.Button3.Text = "Cancel"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Settings
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(292, 164)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Options)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.Name = "Settings"
        Me.ShowIcon = False
        Me.Text = "Settings"
        Me.Options.ResumeLayout(False)
        Me.Triangle.ResumeLayout(False)
        Me.Triangle.PerformLayout()
        Me.Visual.ResumeLayout(False)
        Me.Visual.PerformLayout()
        CType(Me.cf, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cb, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ct, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Options As System.Windows.Forms.TabControl
    Friend WithEvents Triangle As System.Windows.Forms.TabPage
    Friend WithEvents Visual As System.Windows.Forms.TabPage
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents ba As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents ca As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents aa As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents sb As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents sc As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents sa As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents cf As System.Windows.Forms.PictureBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents cb As System.Windows.Forms.PictureBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents ct As System.Windows.Forms.PictureBox
    Friend WithEvents ColorDialog1 As System.Windows.Forms.ColorDialog
    Friend WithEvents lb As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents lc As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents la As System.Windows.Forms.TextBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents ColorDialog2 As System.Windows.Forms.ColorDialog
    Friend WithEvents ColorDialog3 As System.Windows.Forms.ColorDialog
    Friend WithEvents Button3 As System.Windows.Forms.Button
End Class
