Option Strict Off
Option Explicit On
Partial Class FCondicionesHipotesisDeCalculo
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()

        'GBZAFLH3
        Me.GBZAFLH3.Controls.Add(Me.CBZAFLH3)
        Me.GBZAFLH3.Location = New System.Drawing.Point(290, 23)
        Me.GBZAFLH3.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.GBZAFLH3.Name = "GBZAFLH3"
        Me.GBZAFLH3.Padding = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.GBZAFLH3.Size = New System.Drawing.Size(138, 100)
        Me.GBZAFLH3.TabIndex = 2
        Me.GBZAFLH3.TabStop = False
        Me.GBZAFLH3.Text = "      3º Hipótesis "
        'TBZAFLH3Cond
        Me.TBZAFLH3Cond.Location = New System.Drawing.Point(77, 74)
        Me.TBZAFLH3Cond.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TBZAFLH3Cond.Name = "TBZAFLH3Cond"
        Me.TBZAFLH3Cond.Size = New System.Drawing.Size(54, 20)
        Me.TBZAFLH3Cond.TabIndex = 5
        Me.TBZAFLH3Cond.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'LZAFLH3Cond
        Me.LZAFLH3Cond.AutoSize = True
        Me.LZAFLH3Cond.Location = New System.Drawing.Point(75, 58)
        Me.LZAFLH3Cond.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LZAFLH3Cond.Name = "LZAFLH3Cond"
        Me.LZAFLH3Cond.Size = New System.Drawing.Size(62, 13)
        Me.LZAFLH3Cond.TabIndex = 16
        Me.LZAFLH3Cond.Text = "Cond. (% T)"
        'LZAFLH3HT
        Me.LZAFLH3HT.AutoSize = True
        Me.LZAFLH3HT.Location = New System.Drawing.Point(5, 58)
        Me.LZAFLH3HT.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LZAFLH3HT.Name = "LZAFLH3HT"
        Me.LZAFLH3HT.Size = New System.Drawing.Size(55, 13)
        Me.LZAFLH3HT.TabIndex = 15
        Me.LZAFLH3HT.Text = "H.T. (% T)"
        'TBZAFLH3HT
        Me.TBZAFLH3HT.Location = New System.Drawing.Point(8, 74)
        Me.TBZAFLH3HT.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TBZAFLH3HT.Name = "TBZAFLH3HT"
        Me.TBZAFLH3HT.Size = New System.Drawing.Size(54, 20)
        Me.TBZAFLH3HT.TabIndex = 4
        Me.TBZAFLH3HT.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'LZAFLH3V
        Me.LZAFLH3V.AutoSize = True
        Me.LZAFLH3V.Location = New System.Drawing.Point(51, 21)
        Me.LZAFLH3V.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LZAFLH3V.Name = "LZAFLH3V"
        Me.LZAFLH3V.Size = New System.Drawing.Size(37, 13)
        Me.LZAFLH3V.TabIndex = 12
        Me.LZAFLH3V.Text = "Viento"
        'LZAFLH3H
        Me.LZAFLH3H.AutoSize = True
        Me.LZAFLH3H.Location = New System.Drawing.Point(98, 21)
        Me.LZAFLH3H.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LZAFLH3H.Name = "LZAFLH3H"
        Me.LZAFLH3H.Size = New System.Drawing.Size(31, 13)
        Me.LZAFLH3H.TabIndex = 11
        Me.LZAFLH3H.Text = "Hielo"
        'LZAFLH3T
        Me.LZAFLH3T.AutoSize = True
        Me.LZAFLH3T.Location = New System.Drawing.Point(8, 21)
        Me.LZAFLH3T.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LZAFLH3T.Name = "LZAFLH3T"
        Me.LZAFLH3T.Size = New System.Drawing.Size(37, 13)
        Me.LZAFLH3T.TabIndex = 10
        Me.LZAFLH3T.Text = "Temp."
        'TBZAFLH3V
        Me.TBZAFLH3V.Location = New System.Drawing.Point(53, 37)
        Me.TBZAFLH3V.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TBZAFLH3V.Name = "TBZAFLH3V"
        Me.TBZAFLH3V.Size = New System.Drawing.Size(35, 20)
        Me.TBZAFLH3V.TabIndex = 2
        Me.TBZAFLH3V.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'TBZAFLH3H
        Me.TBZAFLH3H.Location = New System.Drawing.Point(98, 37)
        Me.TBZAFLH3H.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TBZAFLH3H.Name = "TBZAFLH3H"
        Me.TBZAFLH3H.Size = New System.Drawing.Size(35, 20)
        Me.TBZAFLH3H.TabIndex = 3
        Me.TBZAFLH3H.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'TBZAFLH3T
        Me.TBZAFLH3T.Location = New System.Drawing.Point(8, 37)
        Me.TBZAFLH3T.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TBZAFLH3T.Name = "TBZAFLH3T"
        Me.TBZAFLH3T.Size = New System.Drawing.Size(35, 20)
        Me.TBZAFLH3T.TabIndex = 1
        Me.TBZAFLH3T.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'CBZAFLH3
        Me.CBZAFLH3.AutoSize = True
        Me.CBZAFLH3.Checked = True
        Me.CBZAFLH3.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CBZAFLH3.Location = New System.Drawing.Point(10, 0)
        Me.CBZAFLH3.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.CBZAFLH3.Name = "CBZAFLH3"
        Me.CBZAFLH3.Size = New System.Drawing.Size(15, 14)
        Me.CBZAFLH3.TabIndex = 0
        Me.CBZAFLH3.UseVisualStyleBackColor = True
        'GBZAFLH2
        Me.GBZAFLH2.Controls.Add(Me.LZAFLH2V)
        Me.GBZAFLH2.Controls.Add(Me.CBZAFLH2)
        Me.GBZAFLH2.Controls.Add(Me.LZAFLH2H)
        Me.GBZAFLH2.Controls.Add(Me.LZAFLH2T)
        Me.GBZAFLH2.Controls.Add(Me.TBZAFLH2T)
        Me.GBZAFLH2.Controls.Add(Me.TBZAFLH2V)
        Me.GBZAFLH2.Controls.Add(Me.TBZAFLH2H)
        Me.GBZAFLH2.Location = New System.Drawing.Point(147, 23)
        Me.GBZAFLH2.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.GBZAFLH2.Name = "GBZAFLH2"
        Me.GBZAFLH2.Padding = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.GBZAFLH2.Size = New System.Drawing.Size(138, 100)
        Me.GBZAFLH2.TabIndex = 1
        Me.GBZAFLH2.TabStop = False
        Me.GBZAFLH2.Text = "      2º Hipótesis "
        'LZAFLH2V
        Me.LZAFLH2V.AutoSize = True
        Me.LZAFLH2V.Location = New System.Drawing.Point(51, 21)
        Me.LZAFLH2V.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LZAFLH2V.Name = "LZAFLH2V"
        Me.LZAFLH2V.Size = New System.Drawing.Size(37, 13)
        Me.LZAFLH2V.TabIndex = 12
        Me.LZAFLH2V.Text = "Viento"
        'CBZAFLH2
        Me.CBZAFLH2.AutoSize = True
        Me.CBZAFLH2.Checked = True
        Me.CBZAFLH2.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CBZAFLH2.Location = New System.Drawing.Point(10, 0)
        Me.CBZAFLH2.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.CBZAFLH2.Name = "CBZAFLH2"
        Me.CBZAFLH2.Size = New System.Drawing.Size(15, 14)
        Me.CBZAFLH2.TabIndex = 0
        Me.CBZAFLH2.UseVisualStyleBackColor = True
        'LZAFLH2H
        Me.LZAFLH2H.AutoSize = True
        Me.LZAFLH2H.Location = New System.Drawing.Point(98, 21)
        Me.LZAFLH2H.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LZAFLH2H.Name = "LZAFLH2H"
        Me.LZAFLH2H.Size = New System.Drawing.Size(31, 13)
        Me.LZAFLH2H.TabIndex = 11
        Me.LZAFLH2H.Text = "Hielo"
        'LZAFLH2T
        Me.LZAFLH2T.AutoSize = True
        Me.LZAFLH2T.Location = New System.Drawing.Point(8, 21)
        Me.LZAFLH2T.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LZAFLH2T.Name = "LZAFLH2T"
        Me.LZAFLH2T.Size = New System.Drawing.Size(37, 13)
        Me.LZAFLH2T.TabIndex = 10
        Me.LZAFLH2T.Text = "Temp."
        'TBZAFLH2T
        Me.TBZAFLH2T.Location = New System.Drawing.Point(8, 42)
        Me.TBZAFLH2T.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TBZAFLH2T.Name = "TBZAFLH2T"
        Me.TBZAFLH2T.Size = New System.Drawing.Size(35, 20)
        Me.TBZAFLH2T.TabIndex = 1
        Me.TBZAFLH2T.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'TBZAFLH2V
        Me.TBZAFLH2V.Location = New System.Drawing.Point(52, 42)
        Me.TBZAFLH2V.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TBZAFLH2V.Name = "TBZAFLH2V"
        Me.TBZAFLH2V.Size = New System.Drawing.Size(35, 20)
        Me.TBZAFLH2V.TabIndex = 2
        Me.TBZAFLH2V.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'TBZAFLH2H
        Me.TBZAFLH2H.Location = New System.Drawing.Point(98, 42)
        Me.TBZAFLH2H.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TBZAFLH2H.Name = "TBZAFLH2H"
        Me.TBZAFLH2H.Size = New System.Drawing.Size(35, 20)
        Me.TBZAFLH2H.TabIndex = 3
        Me.TBZAFLH2H.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'GBZAFLH1
        Me.GBZAFLH1.Controls.Add(Me.LZAFLH1V)
        Me.GBZAFLH1.Controls.Add(Me.LZAFLH1H)
        Me.GBZAFLH1.Controls.Add(Me.LZAFLH1T)
        Me.GBZAFLH1.Controls.Add(Me.TBZAFLH1V)
        Me.GBZAFLH1.Controls.Add(Me.TBZAFLH1H)
        Me.GBZAFLH1.Controls.Add(Me.TBZAFLH1T)
        Me.GBZAFLH1.Controls.Add(Me.CBZAFLH1)
        Me.GBZAFLH1.Location = New System.Drawing.Point(4, 23)
        Me.GBZAFLH1.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.GBZAFLH1.Name = "GBZAFLH1"
        Me.GBZAFLH1.Padding = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.GBZAFLH1.Size = New System.Drawing.Size(138, 100)
        Me.GBZAFLH1.TabIndex = 0
        Me.GBZAFLH1.TabStop = False
        Me.GBZAFLH1.Text = "      1º Hipótesis "
        'LZAFLH1V
        Me.LZAFLH1V.AutoSize = True
        Me.LZAFLH1V.Location = New System.Drawing.Point(51, 21)
        Me.LZAFLH1V.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LZAFLH1V.Name = "LZAFLH1V"
        Me.LZAFLH1V.Size = New System.Drawing.Size(37, 13)
        Me.LZAFLH1V.TabIndex = 12
        Me.LZAFLH1V.Text = "Viento"
        'LZAFLH1H
        Me.LZAFLH1H.AutoSize = True
        Me.LZAFLH1H.Location = New System.Drawing.Point(98, 21)
        Me.LZAFLH1H.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LZAFLH1H.Name = "LZAFLH1H"
        Me.LZAFLH1H.Size = New System.Drawing.Size(31, 13)
        Me.LZAFLH1H.TabIndex = 11
        Me.LZAFLH1H.Text = "Hielo"
        'LZAFLH1T
        Me.LZAFLH1T.AutoSize = True
        Me.LZAFLH1T.Location = New System.Drawing.Point(8, 21)
        Me.LZAFLH1T.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LZAFLH1T.Name = "LZAFLH1T"
        Me.LZAFLH1T.Size = New System.Drawing.Size(37, 13)
        Me.LZAFLH1T.TabIndex = 10
        Me.LZAFLH1T.Text = "Temp."
        'TBZAFLH1V
        Me.TBZAFLH1V.Location = New System.Drawing.Point(52, 42)
        Me.TBZAFLH1V.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TBZAFLH1V.Name = "TBZAFLH1V"
        Me.TBZAFLH1V.Size = New System.Drawing.Size(35, 20)
        Me.TBZAFLH1V.TabIndex = 2
        Me.TBZAFLH1V.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'TBZAFLH1H
        Me.TBZAFLH1H.Location = New System.Drawing.Point(98, 42)
        Me.TBZAFLH1H.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TBZAFLH1H.Name = "TBZAFLH1H"
        Me.TBZAFLH1H.Size = New System.Drawing.Size(35, 20)
        Me.TBZAFLH1H.TabIndex = 3
        Me.TBZAFLH1H.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'TBZAFLH1T
        Me.TBZAFLH1T.Location = New System.Drawing.Point(8, 42)
        Me.TBZAFLH1T.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TBZAFLH1T.Name = "TBZAFLH1T"
        Me.TBZAFLH1T.Size = New System.Drawing.Size(35, 20)
        Me.TBZAFLH1T.TabIndex = 1
        Me.TBZAFLH1T.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'CBZAFLH1
        Me.CBZAFLH1.AutoSize = True
        Me.CBZAFLH1.Checked = True
        Me.CBZAFLH1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CBZAFLH1.Location = New System.Drawing.Point(10, 0)
        Me.CBZAFLH1.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.CBZAFLH1.Name = "CBZAFLH1"
        Me.CBZAFLH1.Size = New System.Drawing.Size(15, 14)
        Me.CBZAFLH1.TabIndex = 0
        Me.CBZAFLH1.UseVisualStyleBackColor = True
        'GBAnclajeZonaA
        Me.GBAnclajeZonaA.Controls.Add(Me.GBZAANH4)
        Me.GBAnclajeZonaA.Controls.Add(Me.GBZAANH3)
        Me.GBAnclajeZonaA.Controls.Add(Me.GBZAANH2)
        Me.GBAnclajeZonaA.Controls.Add(Me.GBZAANH1)
        Me.GBAnclajeZonaA.Location = New System.Drawing.Point(7, 278)
        Me.GBAnclajeZonaA.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.GBAnclajeZonaA.Name = "GBAnclajeZonaA"
        Me.GBAnclajeZonaA.Padding = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.GBAnclajeZonaA.Size = New System.Drawing.Size(591, 130)
        Me.GBAnclajeZonaA.TabIndex = 2
        Me.GBAnclajeZonaA.TabStop = False
        Me.GBAnclajeZonaA.Text = " Anclaje "
        'GBZAANH4
        Me.GBZAANH4.Controls.Add(Me.TBZAANH4Cond)
        Me.GBZAANH4.Controls.Add(Me.LZAANH4Cond)
        Me.GBZAANH4.Controls.Add(Me.LZAANH4HT)
        Me.GBZAANH4.Controls.Add(Me.TBZAANH4HT)
        Me.GBZAANH4.Controls.Add(Me.LZAANH4V)
        Me.GBZAANH4.Controls.Add(Me.LZAANH4H)
        Me.GBZAANH4.Controls.Add(Me.LZAANH4T)
        Me.GBZAANH4.Controls.Add(Me.TBZAANH4V)
        Me.GBZAANH4.Controls.Add(Me.TBZAANH4H)
        Me.GBZAANH4.Controls.Add(Me.TBZAANH4T)
        Me.GBZAANH4.Controls.Add(Me.CBZAANH4)
        Me.GBZAANH4.Location = New System.Drawing.Point(432, 23)
        Me.GBZAANH4.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.GBZAANH4.Name = "GBZAANH4"
        Me.GBZAANH4.Padding = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.GBZAANH4.Size = New System.Drawing.Size(138, 100)
        Me.GBZAANH4.TabIndex = 3
        Me.GBZAANH4.TabStop = False
        Me.GBZAANH4.Text = "      4º Hipótesis "
        'TBZAANH4Cond
        Me.TBZAANH4Cond.Location = New System.Drawing.Point(77, 74)
        Me.TBZAANH4Cond.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TBZAANH4Cond.Name = "TBZAANH4Cond"
        Me.TBZAANH4Cond.Size = New System.Drawing.Size(54, 20)
        Me.TBZAANH4Cond.TabIndex = 5
        Me.TBZAANH4Cond.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'LZAANH4Cond
        Me.LZAANH4Cond.AutoSize = True
        Me.LZAANH4Cond.Location = New System.Drawing.Point(75, 58)
        Me.LZAANH4Cond.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LZAANH4Cond.Name = "LZAANH4Cond"
        Me.LZAANH4Cond.Size = New System.Drawing.Size(62, 13)
        Me.LZAANH4Cond.TabIndex = 16
        Me.LZAANH4Cond.Text = "Cond. (% T)"
        'LZAANH4HT
        Me.LZAANH4HT.AutoSize = True
        Me.LZAANH4HT.Location = New System.Drawing.Point(5, 58)
        Me.LZAANH4HT.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LZAANH4HT.Name = "LZAANH4HT"
        Me.LZAANH4HT.Size = New System.Drawing.Size(55, 13)
        Me.LZAANH4HT.TabIndex = 15
        Me.LZAANH4HT.Text = "H.T. (% T)"
        'TBZAANH4HT
        Me.TBZAANH4HT.Location = New System.Drawing.Point(8, 74)
        Me.TBZAANH4HT.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TBZAANH4HT.Name = "TBZAANH4HT"
        Me.TBZAANH4HT.Size = New System.Drawing.Size(54, 20)
        Me.TBZAANH4HT.TabIndex = 4
        Me.TBZAANH4HT.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'LZAANH4V
        Me.LZAANH4V.AutoSize = True
        Me.LZAANH4V.Location = New System.Drawing.Point(51, 21)
        Me.LZAANH4V.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LZAANH4V.Name = "LZAANH4V"
        Me.LZAANH4V.Size = New System.Drawing.Size(37, 13)
        Me.LZAANH4V.TabIndex = 12
        Me.LZAANH4V.Text = "Viento"
        'LZAANH4H
        Me.LZAANH4H.AutoSize = True
        Me.LZAANH4H.Location = New System.Drawing.Point(98, 21)
        Me.LZAANH4H.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LZAANH4H.Name = "LZAANH4H"
        Me.LZAANH4H.Size = New System.Drawing.Size(31, 13)
        Me.LZAANH4H.TabIndex = 11
        Me.LZAANH4H.Text = "Hielo"
        'LZAANH4T
        Me.LZAANH4T.AutoSize = True
        Me.LZAANH4T.Location = New System.Drawing.Point(8, 21)
        Me.LZAANH4T.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LZAANH4T.Name = "LZAANH4T"
        Me.LZAANH4T.Size = New System.Drawing.Size(37, 13)
        Me.LZAANH4T.TabIndex = 10
        Me.LZAANH4T.Text = "Temp."
        'TBZAANH4V
        Me.TBZAANH4V.Location = New System.Drawing.Point(53, 37)
        Me.TBZAANH4V.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TBZAANH4V.Name = "TBZAANH4V"
        Me.TBZAANH4V.Size = New System.Drawing.Size(35, 20)
        Me.TBZAANH4V.TabIndex = 2
        Me.TBZAANH4V.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'TBZAANH4H
        Me.TBZAANH4H.Location = New System.Drawing.Point(98, 37)
        Me.TBZAANH4H.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TBZAANH4H.Name = "TBZAANH4H"
        Me.TBZAANH4H.Size = New System.Drawing.Size(35, 20)
        Me.TBZAANH4H.TabIndex = 3
        Me.TBZAANH4H.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'TBZAANH4T
        Me.TBZAANH4T.Location = New System.Drawing.Point(8, 37)
        Me.TBZAANH4T.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TBZAANH4T.Name = "TBZAANH4T"
        Me.TBZAANH4T.Size = New System.Drawing.Size(35, 20)
        Me.TBZAANH4T.TabIndex = 1
        Me.TBZAANH4T.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'CBZAANH4
        Me.CBZAANH4.AutoSize = True
        Me.CBZAANH4.Checked = True
        Me.CBZAANH4.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CBZAANH4.Location = New System.Drawing.Point(10, 0)
        Me.CBZAANH4.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.CBZAANH4.Name = "CBZAANH4"
        Me.CBZAANH4.Size = New System.Drawing.Size(15, 14)
        Me.CBZAANH4.TabIndex = 0
        Me.CBZAANH4.UseVisualStyleBackColor = True
        'GBZAANH3
        Me.GBZAANH3.Controls.Add(Me.TBZAANH3Cond)
        Me.GBZAANH3.Controls.Add(Me.LZAANH3Cond)
        Me.GBZAANH3.Controls.Add(Me.LZAANH3HT)
        Me.GBZAANH3.Controls.Add(Me.TBZAANH3HT)
        Me.GBZAANH3.Controls.Add(Me.LZAANH3V)
        Me.GBZAANH3.Controls.Add(Me.LZAANH3H)
        Me.GBZAANH3.Controls.Add(Me.LZAANH3T)
        Me.GBZAANH3.Controls.Add(Me.TBZAANH3V)
        Me.GBZAANH3.Controls.Add(Me.TBZAANH3H)
        Me.GBZAANH3.Controls.Add(Me.TBZAANH3T)
        Me.GBZAANH3.Controls.Add(Me.CBZAANH3)
        Me.GBZAANH3.Location = New System.Drawing.Point(290, 23)
        Me.GBZAANH3.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.GBZAANH3.Name = "GBZAANH3"
        Me.GBZAANH3.Padding = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.GBZAANH3.Size = New System.Drawing.Size(138, 100)
        Me.GBZAANH3.TabIndex = 2
        Me.GBZAANH3.TabStop = False
        Me.GBZAANH3.Text = "      3º Hipótesis "
        'TBZAANH3Cond
        Me.TBZAANH3Cond.Location = New System.Drawing.Point(77, 74)
        Me.TBZAANH3Cond.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TBZAANH3Cond.Name = "TBZAANH3Cond"
        Me.TBZAANH3Cond.Size = New System.Drawing.Size(54, 20)
        Me.TBZAANH3Cond.TabIndex = 5
        Me.TBZAANH3Cond.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'LZAANH3Cond
        Me.LZAANH3Cond.AutoSize = True
        Me.LZAANH3Cond.Location = New System.Drawing.Point(75, 58)
        Me.LZAANH3Cond.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LZAANH3Cond.Name = "LZAANH3Cond"
        Me.LZAANH3Cond.Size = New System.Drawing.Size(62, 13)
        Me.LZAANH3Cond.TabIndex = 16
        Me.LZAANH3Cond.Text = "Cond. (% T)"
        'LZAANH3HT
        Me.LZAANH3HT.AutoSize = True
        Me.LZAANH3HT.Location = New System.Drawing.Point(5, 58)
        Me.LZAANH3HT.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LZAANH3HT.Name = "LZAANH3HT"
        Me.LZAANH3HT.Size = New System.Drawing.Size(55, 13)
        Me.LZAANH3HT.TabIndex = 15
        Me.LZAANH3HT.Text = "H.T. (% T)"
        'TBZAANH3HT
        Me.TBZAANH3HT.Location = New System.Drawing.Point(8, 74)
        Me.TBZAANH3HT.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TBZAANH3HT.Name = "TBZAANH3HT"
        Me.TBZAANH3HT.Size = New System.Drawing.Size(54, 20)
        Me.TBZAANH3HT.TabIndex = 4
        Me.TBZAANH3HT.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'LZAANH3V
        Me.LZAANH3V.AutoSize = True
        Me.LZAANH3V.Location = New System.Drawing.Point(51, 21)
        Me.LZAANH3V.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LZAANH3V.Name = "LZAANH3V"
        Me.LZAANH3V.Size = New System.Drawing.Size(37, 13)
        Me.LZAANH3V.TabIndex = 12
        Me.LZAANH3V.Text = "Viento"
        'LZAANH3H
        Me.LZAANH3H.AutoSize = True
        Me.LZAANH3H.Location = New System.Drawing.Point(98, 21)
        Me.LZAANH3H.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LZAANH3H.Name = "LZAANH3H"
        Me.LZAANH3H.Size = New System.Drawing.Size(31, 13)
        Me.LZAANH3H.TabIndex = 11
        Me.LZAANH3H.Text = "Hielo"
        'LZAANH3T
        Me.LZAANH3T.AutoSize = True
        Me.LZAANH3T.Location = New System.Drawing.Point(8, 21)
        Me.LZAANH3T.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LZAANH3T.Name = "LZAANH3T"
        Me.LZAANH3T.Size = New System.Drawing.Size(37, 13)
        Me.LZAANH3T.TabIndex = 10
        Me.LZAANH3T.Text = "Temp."
        'TBZAANH3V
        Me.TBZAANH3V.Location = New System.Drawing.Point(53, 37)
        Me.TBZAANH3V.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TBZAANH3V.Name = "TBZAANH3V"
        Me.TBZAANH3V.Size = New System.Drawing.Size(35, 20)
        Me.TBZAANH3V.TabIndex = 2
        Me.TBZAANH3V.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'TBZAANH3H
        Me.TBZAANH3H.Location = New System.Drawing.Point(98, 37)
        Me.TBZAANH3H.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TBZAANH3H.Name = "TBZAANH3H"
        Me.TBZAANH3H.Size = New System.Drawing.Size(35, 20)
        Me.TBZAANH3H.TabIndex = 3
        Me.TBZAANH3H.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'TBZAANH3T
        Me.TBZAANH3T.Location = New System.Drawing.Point(8, 37)
        Me.TBZAANH3T.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TBZAANH3T.Name = "TBZAANH3T"
        Me.TBZAANH3T.Size = New System.Drawing.Size(35, 20)
        Me.TBZAANH3T.TabIndex = 1
        Me.TBZAANH3T.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'CBZAANH3
        Me.CBZAANH3.AutoSize = True
        Me.CBZAANH3.Checked = True
        Me.CBZAANH3.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CBZAANH3.Location = New System.Drawing.Point(10, 0)
        Me.CBZAANH3.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.CBZAANH3.Name = "CBZAANH3"
        Me.CBZAANH3.Size = New System.Drawing.Size(15, 14)
        Me.CBZAANH3.TabIndex = 0
        Me.CBZAANH3.UseVisualStyleBackColor = True
        'GBZAANH2
        Me.GBZAANH2.Controls.Add(Me.LZAANH2V)
        Me.GBZAANH2.Controls.Add(Me.CBZAANH2)
        Me.GBZAANH2.Controls.Add(Me.LZAANH2H)
        Me.GBZAANH2.Controls.Add(Me.LZAANH2T)
        Me.GBZAANH2.Controls.Add(Me.TBZAANH2T)
        Me.GBZAANH2.Controls.Add(Me.TBZAANH2V)
        Me.GBZAANH2.Controls.Add(Me.TBZAANH2H)
        Me.GBZAANH2.Location = New System.Drawing.Point(147, 23)
        Me.GBZAANH2.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.GBZAANH2.Name = "GBZAANH2"
        Me.GBZAANH2.Padding = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.GBZAANH2.Size = New System.Drawing.Size(138, 100)
        Me.GBZAANH2.TabIndex = 1
        Me.GBZAANH2.TabStop = False
        Me.GBZAANH2.Text = "      2º Hipótesis "
        'LZAANH2V
        Me.LZAANH2V.AutoSize = True
        Me.LZAANH2V.Location = New System.Drawing.Point(51, 21)
        Me.LZAANH2V.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LZAANH2V.Name = "LZAANH2V"
        Me.LZAANH2V.Size = New System.Drawing.Size(37, 13)
        Me.LZAANH2V.TabIndex = 12
        Me.LZAANH2V.Text = "Viento"
        'CBZAANH2
        Me.CBZAANH2.AutoSize = True
        Me.CBZAANH2.Checked = True
        Me.CBZAANH2.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CBZAANH2.Location = New System.Drawing.Point(10, 0)
        Me.CBZAANH2.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.CBZAANH2.Name = "CBZAANH2"
        Me.CBZAANH2.Size = New System.Drawing.Size(15, 14)
        Me.CBZAANH2.TabIndex = 0
        Me.CBZAANH2.UseVisualStyleBackColor = True
        'LZAANH2H
        Me.LZAANH2H.AutoSize = True
        Me.LZAANH2H.Location = New System.Drawing.Point(98, 21)
        Me.LZAANH2H.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LZAANH2H.Name = "LZAANH2H"
        Me.LZAANH2H.Size = New System.Drawing.Size(31, 13)
        Me.LZAANH2H.TabIndex = 11
        Me.LZAANH2H.Text = "Hielo"
        'LZAANH2T
        Me.LZAANH2T.AutoSize = True
        Me.LZAANH2T.Location = New System.Drawing.Point(8, 21)
        Me.LZAANH2T.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LZAANH2T.Name = "LZAANH2T"
        Me.LZAANH2T.Size = New System.Drawing.Size(37, 13)
        Me.LZAANH2T.TabIndex = 10
        Me.LZAANH2T.Text = "Temp."
        'TBZAANH2T
        Me.TBZAANH2T.Location = New System.Drawing.Point(8, 42)
        Me.TBZAANH2T.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TBZAANH2T.Name = "TBZAANH2T"
        Me.TBZAANH2T.Size = New System.Drawing.Size(35, 20)
        Me.TBZAANH2T.TabIndex = 1
        Me.TBZAANH2T.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'TBZAANH2V
        Me.TBZAANH2V.Location = New System.Drawing.Point(52, 42)
        Me.TBZAANH2V.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TBZAANH2V.Name = "TBZAANH2V"
        Me.TBZAANH2V.Size = New System.Drawing.Size(35, 20)
        Me.TBZAANH2V.TabIndex = 2
        Me.TBZAANH2V.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'TBZAANH2H
        Me.TBZAANH2H.Location = New System.Drawing.Point(98, 42)
        Me.TBZAANH2H.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TBZAANH2H.Name = "TBZAANH2H"
        Me.TBZAANH2H.Size = New System.Drawing.Size(35, 20)
        Me.TBZAANH2H.TabIndex = 3
        Me.TBZAANH2H.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'GBZAANH1
        Me.GBZAANH1.Controls.Add(Me.LZAANH1V)
        Me.GBZAANH1.Controls.Add(Me.LZAANH1H)
        Me.GBZAANH1.Controls.Add(Me.LZAANH1T)
        Me.GBZAANH1.Controls.Add(Me.TBZAANH1V)
        Me.GBZAANH1.Controls.Add(Me.TBZAANH1H)
        Me.GBZAANH1.Controls.Add(Me.TBZAANH1T)
        Me.GBZAANH1.Controls.Add(Me.CBZAANH1)
        Me.GBZAANH1.Location = New System.Drawing.Point(4, 23)
        Me.GBZAANH1.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.GBZAANH1.Name = "GBZAANH1"
        Me.GBZAANH1.Padding = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.GBZAANH1.Size = New System.Drawing.Size(138, 100)
        Me.GBZAANH1.TabIndex = 0
        Me.GBZAANH1.TabStop = False
        Me.GBZAANH1.Text = "      1º Hipótesis "
        'LZAANH1V
        Me.LZAANH1V.AutoSize = True
        Me.LZAANH1V.Location = New System.Drawing.Point(51, 21)
        Me.LZAANH1V.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LZAANH1V.Name = "LZAANH1V"
        Me.LZAANH1V.Size = New System.Drawing.Size(37, 13)
        Me.LZAANH1V.TabIndex = 12
        Me.LZAANH1V.Text = "Viento"
        'LZAANH1H
        Me.LZAANH1H.AutoSize = True
        Me.LZAANH1H.Location = New System.Drawing.Point(98, 21)
        Me.LZAANH1H.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LZAANH1H.Name = "LZAANH1H"
        Me.LZAANH1H.Size = New System.Drawing.Size(31, 13)
        Me.LZAANH1H.TabIndex = 11
        Me.LZAANH1H.Text = "Hielo"
        'LZAANH1T
        Me.LZAANH1T.AutoSize = True
        Me.LZAANH1T.Location = New System.Drawing.Point(8, 21)
        Me.LZAANH1T.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LZAANH1T.Name = "LZAANH1T"
        Me.LZAANH1T.Size = New System.Drawing.Size(37, 13)
        Me.LZAANH1T.TabIndex = 10
        Me.LZAANH1T.Text = "Temp."
        'TBZAANH1V
        Me.TBZAANH1V.Location = New System.Drawing.Point(52, 42)
        Me.TBZAANH1V.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TBZAANH1V.Name = "TBZAANH1V"
        Me.TBZAANH1V.Size = New System.Drawing.Size(35, 20)
        Me.TBZAANH1V.TabIndex = 2
        Me.TBZAANH1V.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'TBZAANH1H
        Me.TBZAANH1H.Location = New System.Drawing.Point(98, 42)
        Me.TBZAANH1H.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TBZAANH1H.Name = "TBZAANH1H"
        Me.TBZAANH1H.Size = New System.Drawing.Size(35, 20)
        Me.TBZAANH1H.TabIndex = 3
        Me.TBZAANH1H.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'TBZAANH1T
        Me.TBZAANH1T.Location = New System.Drawing.Point(8, 42)
        Me.TBZAANH1T.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TBZAANH1T.Name = "TBZAANH1T"
        Me.TBZAANH1T.Size = New System.Drawing.Size(35, 20)
        Me.TBZAANH1T.TabIndex = 1
        Me.TBZAANH1T.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'CBZAANH1
        Me.CBZAANH1.AutoSize = True
        Me.CBZAANH1.Checked = True
        Me.CBZAANH1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CBZAANH1.Location = New System.Drawing.Point(10, 0)
        Me.CBZAANH1.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.CBZAANH1.Name = "CBZAANH1"
        Me.CBZAANH1.Size = New System.Drawing.Size(15, 14)
        Me.CBZAANH1.TabIndex = 0
        Me.CBZAANH1.UseVisualStyleBackColor = True
        'GBAmarreZonaA
        Me.GBAmarreZonaA.Controls.Add(Me.GBZAAMH4)
        Me.GBAmarreZonaA.Controls.Add(Me.GBZAAMH3)
        Me.GBAmarreZonaA.Controls.Add(Me.GBZAAMH2)
        Me.GBAmarreZonaA.Controls.Add(Me.GBZAAMH1)
        Me.GBAmarreZonaA.Location = New System.Drawing.Point(7, 143)
        Me.GBAmarreZonaA.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.GBAmarreZonaA.Name = "GBAmarreZonaA"
        Me.GBAmarreZonaA.Padding = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.GBAmarreZonaA.Size = New System.Drawing.Size(591, 130)
        Me.GBAmarreZonaA.TabIndex = 1
        Me.GBAmarreZonaA.TabStop = False
        Me.GBAmarreZonaA.Text = " Amarre "
        'GBZAAMH4
        Me.GBZAAMH4.Controls.Add(Me.TBZAAMH4Cond)
        Me.GBZAAMH4.Controls.Add(Me.LZAAMH4Cond)
        Me.GBZAAMH4.Controls.Add(Me.LZAAMH4HT)
        Me.GBZAAMH4.Controls.Add(Me.TBZAAMH4HT)
        Me.GBZAAMH4.Controls.Add(Me.LZAAMH4V)
        Me.GBZAAMH4.Controls.Add(Me.LZAAMH4H)
        Me.GBZAAMH4.Controls.Add(Me.LZAAMH4T)
        Me.GBZAAMH4.Controls.Add(Me.TBZAAMH4V)
        Me.GBZAAMH4.Controls.Add(Me.TBZAAMH4H)
        Me.GBZAAMH4.Controls.Add(Me.TBZAAMH4T)
        Me.GBZAAMH4.Controls.Add(Me.CBZAAMH4)
        Me.GBZAAMH4.Location = New System.Drawing.Point(432, 23)
        Me.GBZAAMH4.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.GBZAAMH4.Name = "GBZAAMH4"
        Me.GBZAAMH4.Padding = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.GBZAAMH4.Size = New System.Drawing.Size(138, 100)
        Me.GBZAAMH4.TabIndex = 3
        Me.GBZAAMH4.TabStop = False
        Me.GBZAAMH4.Text = "      4º Hipótesis "
        'TBZAAMH4Cond
        Me.TBZAAMH4Cond.Location = New System.Drawing.Point(77, 74)
        Me.TBZAAMH4Cond.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TBZAAMH4Cond.Name = "TBZAAMH4Cond"
        Me.TBZAAMH4Cond.Size = New System.Drawing.Size(54, 20)
        Me.TBZAAMH4Cond.TabIndex = 5
        Me.TBZAAMH4Cond.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'LZAAMH4Cond
        Me.LZAAMH4Cond.AutoSize = True
        Me.LZAAMH4Cond.Location = New System.Drawing.Point(75, 58)
        Me.LZAAMH4Cond.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LZAAMH4Cond.Name = "LZAAMH4Cond"
        Me.LZAAMH4Cond.Size = New System.Drawing.Size(62, 13)
        Me.LZAAMH4Cond.TabIndex = 16
        Me.LZAAMH4Cond.Text = "Cond. (% T)"
        'LZAAMH4HT
        Me.LZAAMH4HT.AutoSize = True
        Me.LZAAMH4HT.Location = New System.Drawing.Point(5, 58)
        Me.LZAAMH4HT.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LZAAMH4HT.Name = "LZAAMH4HT"
        Me.LZAAMH4HT.Size = New System.Drawing.Size(55, 13)
        Me.LZAAMH4HT.TabIndex = 15
        Me.LZAAMH4HT.Text = "H.T. (% T)"
        'TBZAAMH4HT
        Me.TBZAAMH4HT.Location = New System.Drawing.Point(8, 74)
        Me.TBZAAMH4HT.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TBZAAMH4HT.Name = "TBZAAMH4HT"
        Me.TBZAAMH4HT.Size = New System.Drawing.Size(54, 20)
        Me.TBZAAMH4HT.TabIndex = 4
        Me.TBZAAMH4HT.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'LZAAMH4V
        Me.LZAAMH4V.AutoSize = True
        Me.LZAAMH4V.Location = New System.Drawing.Point(51, 21)
        Me.LZAAMH4V.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LZAAMH4V.Name = "LZAAMH4V"
        Me.LZAAMH4V.Size = New System.Drawing.Size(37, 13)
        Me.LZAAMH4V.TabIndex = 12
        Me.LZAAMH4V.Text = "Viento"
        'LZAAMH4H
        Me.LZAAMH4H.AutoSize = True
        Me.LZAAMH4H.Location = New System.Drawing.Point(98, 21)
        Me.LZAAMH4H.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LZAAMH4H.Name = "LZAAMH4H"
        Me.LZAAMH4H.Size = New System.Drawing.Size(31, 13)
        Me.LZAAMH4H.TabIndex = 11
        Me.LZAAMH4H.Text = "Hielo"
        'LZAAMH4T
        Me.LZAAMH4T.AutoSize = True
        Me.LZAAMH4T.Location = New System.Drawing.Point(8, 21)
        Me.LZAAMH4T.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LZAAMH4T.Name = "LZAAMH4T"
        Me.LZAAMH4T.Size = New System.Drawing.Size(37, 13)
        Me.LZAAMH4T.TabIndex = 10
        Me.LZAAMH4T.Text = "Temp."
        'TBZAAMH4V
        Me.TBZAAMH4V.Location = New System.Drawing.Point(53, 37)
        Me.TBZAAMH4V.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TBZAAMH4V.Name = "TBZAAMH4V"
        Me.TBZAAMH4V.Size = New System.Drawing.Size(35, 20)
        Me.TBZAAMH4V.TabIndex = 2
        Me.TBZAAMH4V.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'TBZAAMH4H
        Me.TBZAAMH4H.Location = New System.Drawing.Point(98, 37)
        Me.TBZAAMH4H.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TBZAAMH4H.Name = "TBZAAMH4H"
        Me.TBZAAMH4H.Size = New System.Drawing.Size(35, 20)
        Me.TBZAAMH4H.TabIndex = 3
        Me.TBZAAMH4H.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'TBZAAMH4T
        Me.TBZAAMH4T.Location = New System.Drawing.Point(8, 37)
        Me.TBZAAMH4T.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TBZAAMH4T.Name = "TBZAAMH4T"
        Me.TBZAAMH4T.Size = New System.Drawing.Size(35, 20)
        Me.TBZAAMH4T.TabIndex = 1
        Me.TBZAAMH4T.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'CBZAAMH4
        Me.CBZAAMH4.AutoSize = True
        Me.CBZAAMH4.Checked = True
        Me.CBZAAMH4.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CBZAAMH4.Location = New System.Drawing.Point(10, 0)
        Me.CBZAAMH4.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.CBZAAMH4.Name = "CBZAAMH4"
        Me.CBZAAMH4.Size = New System.Drawing.Size(15, 14)
        Me.CBZAAMH4.TabIndex = 0
        Me.CBZAAMH4.UseVisualStyleBackColor = True
        'GBZAAMH3
        Me.GBZAAMH3.Controls.Add(Me.TBZAAMH3Cond)
        Me.GBZAAMH3.Controls.Add(Me.LZAAMH3Cond)
        Me.GBZAAMH3.Controls.Add(Me.LZAAMH3HT)
        Me.GBZAAMH3.Controls.Add(Me.TBZAAMH3HT)
        Me.GBZAAMH3.Controls.Add(Me.LZAAMH3V)
        Me.GBZAAMH3.Controls.Add(Me.LZAAMH3H)
        Me.GBZAAMH3.Controls.Add(Me.LZAAMH3T)
        Me.GBZAAMH3.Controls.Add(Me.TBZAAMH3V)
        Me.GBZAAMH3.Controls.Add(Me.TBZAAMH3H)
        Me.GBZAAMH3.Controls.Add(Me.TBZAAMH3T)
        Me.GBZAAMH3.Controls.Add(Me.CBZAAMH3)
        Me.GBZAAMH3.Location = New System.Drawing.Point(290, 23)
        Me.GBZAAMH3.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.GBZAAMH3.Name = "GBZAAMH3"
        Me.GBZAAMH3.Padding = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.GBZAAMH3.Size = New System.Drawing.Size(138, 100)
        Me.GBZAAMH3.TabIndex = 2
        Me.GBZAAMH3.TabStop = False
        Me.GBZAAMH3.Text = "      3º Hipótesis "
        'TBZAAMH3Cond
        Me.TBZAAMH3Cond.Location = New System.Drawing.Point(77, 74)
        Me.TBZAAMH3Cond.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TBZAAMH3Cond.Name = "TBZAAMH3Cond"
        Me.TBZAAMH3Cond.Size = New System.Drawing.Size(54, 20)
        Me.TBZAAMH3Cond.TabIndex = 5
        Me.TBZAAMH3Cond.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'LZAAMH3Cond
        Me.LZAAMH3Cond.AutoSize = True
        Me.LZAAMH3Cond.Location = New System.Drawing.Point(75, 58)
        Me.LZAAMH3Cond.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LZAAMH3Cond.Name = "LZAAMH3Cond"
        Me.LZAAMH3Cond.Size = New System.Drawing.Size(62, 13)
        Me.LZAAMH3Cond.TabIndex = 16
        Me.LZAAMH3Cond.Text = "Cond. (% T)"
        'LZAAMH3HT
        Me.LZAAMH3HT.AutoSize = True
        Me.LZAAMH3HT.Location = New System.Drawing.Point(5, 58)
        Me.LZAAMH3HT.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LZAAMH3HT.Name = "LZAAMH3HT"
        Me.LZAAMH3HT.Size = New System.Drawing.Size(55, 13)
        Me.LZAAMH3HT.TabIndex = 15
        Me.LZAAMH3HT.Text = "H.T. (% T)"
        'TBZAAMH3HT
        Me.TBZAAMH3HT.Location = New System.Drawing.Point(8, 74)
        Me.TBZAAMH3HT.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TBZAAMH3HT.Name = "TBZAAMH3HT"
        Me.TBZAAMH3HT.Size = New System.Drawing.Size(54, 20)
        Me.TBZAAMH3HT.TabIndex = 4
        Me.TBZAAMH3HT.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'LZAAMH3V
        Me.LZAAMH3V.AutoSize = True
        Me.LZAAMH3V.Location = New System.Drawing.Point(51, 21)
        Me.LZAAMH3V.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LZAAMH3V.Name = "LZAAMH3V"

    End Sub

End Class
