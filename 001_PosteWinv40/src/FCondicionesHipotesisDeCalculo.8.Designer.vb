Partial Class FCondicionesHipotesisDeCalculo
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart8()
        '
        'TBZUFLH1T
        '
        Me.TBZUFLH1T.Location = New System.Drawing.Point(8, 42)
        Me.TBZUFLH1T.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TBZUFLH1T.Name = "TBZUFLH1T"
        Me.TBZUFLH1T.Size = New System.Drawing.Size(35, 20)
        Me.TBZUFLH1T.TabIndex = 1
        Me.TBZUFLH1T.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'CBZUFLH1
        '
        Me.CBZUFLH1.AutoSize = True
        Me.CBZUFLH1.Checked = True
        Me.CBZUFLH1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CBZUFLH1.Location = New System.Drawing.Point(10, 0)
        Me.CBZUFLH1.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.CBZUFLH1.Name = "CBZUFLH1"
        Me.CBZUFLH1.Size = New System.Drawing.Size(15, 14)
        Me.CBZUFLH1.TabIndex = 0
        Me.CBZUFLH1.UseVisualStyleBackColor = True
        '
        'GBAnclajeZonaU
        '
        Me.GBAnclajeZonaU.Controls.Add(Me.GBZUANH4)
        Me.GBAnclajeZonaU.Controls.Add(Me.GBZUANH3)
        Me.GBAnclajeZonaU.Controls.Add(Me.GBZUANH2)
        Me.GBAnclajeZonaU.Controls.Add(Me.GBZUANH1)
        Me.GBAnclajeZonaU.Location = New System.Drawing.Point(7, 278)
        Me.GBAnclajeZonaU.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.GBAnclajeZonaU.Name = "GBAnclajeZonaU"
        Me.GBAnclajeZonaU.Padding = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.GBAnclajeZonaU.Size = New System.Drawing.Size(591, 130)
        Me.GBAnclajeZonaU.TabIndex = 2
        Me.GBAnclajeZonaU.TabStop = False
        Me.GBAnclajeZonaU.Text = " Anclaje "
        '
        'GBZUANH4
        '
        Me.GBZUANH4.Controls.Add(Me.TBZUANH4Cond)
        Me.GBZUANH4.Controls.Add(Me.LZUANH4Cond)
        Me.GBZUANH4.Controls.Add(Me.LZUANH4HT)
        Me.GBZUANH4.Controls.Add(Me.TBZUANH4HT)
        Me.GBZUANH4.Controls.Add(Me.LZUANH4V)
        Me.GBZUANH4.Controls.Add(Me.LZUANH4H)
        Me.GBZUANH4.Controls.Add(Me.LZUANH4T)
        Me.GBZUANH4.Controls.Add(Me.TBZUANH4V)
        Me.GBZUANH4.Controls.Add(Me.TBZUANH4H)
        Me.GBZUANH4.Controls.Add(Me.TBZUANH4T)
        Me.GBZUANH4.Controls.Add(Me.CBZUANH4)
        Me.GBZUANH4.Location = New System.Drawing.Point(432, 23)
        Me.GBZUANH4.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.GBZUANH4.Name = "GBZUANH4"
        Me.GBZUANH4.Padding = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.GBZUANH4.Size = New System.Drawing.Size(138, 100)
        Me.GBZUANH4.TabIndex = 3
        Me.GBZUANH4.TabStop = False
        Me.GBZUANH4.Text = "      4º Hipótesis "
        '
        'TBZUANH4Cond
        '
        Me.TBZUANH4Cond.Location = New System.Drawing.Point(77, 74)
        Me.TBZUANH4Cond.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TBZUANH4Cond.Name = "TBZUANH4Cond"
        Me.TBZUANH4Cond.Size = New System.Drawing.Size(54, 20)
        Me.TBZUANH4Cond.TabIndex = 5
        Me.TBZUANH4Cond.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LZUANH4Cond
        '
        Me.LZUANH4Cond.AutoSize = True
        Me.LZUANH4Cond.Location = New System.Drawing.Point(75, 58)
        Me.LZUANH4Cond.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LZUANH4Cond.Name = "LZUANH4Cond"
        Me.LZUANH4Cond.Size = New System.Drawing.Size(62, 13)
        Me.LZUANH4Cond.TabIndex = 16
        Me.LZUANH4Cond.Text = "Cond. (% T)"
        '
        'LZUANH4HT
        '
        Me.LZUANH4HT.AutoSize = True
        Me.LZUANH4HT.Location = New System.Drawing.Point(5, 58)
        Me.LZUANH4HT.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LZUANH4HT.Name = "LZUANH4HT"
        Me.LZUANH4HT.Size = New System.Drawing.Size(55, 13)
        Me.LZUANH4HT.TabIndex = 15
        Me.LZUANH4HT.Text = "H.T. (% T)"
        '
        'TBZUANH4HT
        '
        Me.TBZUANH4HT.Location = New System.Drawing.Point(8, 74)
        Me.TBZUANH4HT.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TBZUANH4HT.Name = "TBZUANH4HT"
        Me.TBZUANH4HT.Size = New System.Drawing.Size(54, 20)
        Me.TBZUANH4HT.TabIndex = 4
        Me.TBZUANH4HT.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LZUANH4V
        '
        Me.LZUANH4V.AutoSize = True
        Me.LZUANH4V.Location = New System.Drawing.Point(51, 21)
        Me.LZUANH4V.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LZUANH4V.Name = "LZUANH4V"
        Me.LZUANH4V.Size = New System.Drawing.Size(37, 13)
        Me.LZUANH4V.TabIndex = 12
        Me.LZUANH4V.Text = "Viento"
        '
        'LZUANH4H
        '
        Me.LZUANH4H.AutoSize = True
        Me.LZUANH4H.Location = New System.Drawing.Point(98, 21)
        Me.LZUANH4H.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LZUANH4H.Name = "LZUANH4H"
        Me.LZUANH4H.Size = New System.Drawing.Size(31, 13)
        Me.LZUANH4H.TabIndex = 11
        Me.LZUANH4H.Text = "Hielo"
        '
        'LZUANH4T
        '
        Me.LZUANH4T.AutoSize = True
        Me.LZUANH4T.Location = New System.Drawing.Point(8, 21)
        Me.LZUANH4T.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LZUANH4T.Name = "LZUANH4T"
        Me.LZUANH4T.Size = New System.Drawing.Size(37, 13)
        Me.LZUANH4T.TabIndex = 10
        Me.LZUANH4T.Text = "Temp."
        '
        'TBZUANH4V
        '
        Me.TBZUANH4V.Location = New System.Drawing.Point(53, 37)
        Me.TBZUANH4V.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TBZUANH4V.Name = "TBZUANH4V"
        Me.TBZUANH4V.Size = New System.Drawing.Size(35, 20)
        Me.TBZUANH4V.TabIndex = 2
        Me.TBZUANH4V.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TBZUANH4H
        '
        Me.TBZUANH4H.Location = New System.Drawing.Point(98, 37)
        Me.TBZUANH4H.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TBZUANH4H.Name = "TBZUANH4H"
        Me.TBZUANH4H.Size = New System.Drawing.Size(35, 20)
        Me.TBZUANH4H.TabIndex = 3
        Me.TBZUANH4H.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TBZUANH4T
        '
        Me.TBZUANH4T.Location = New System.Drawing.Point(8, 37)
        Me.TBZUANH4T.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TBZUANH4T.Name = "TBZUANH4T"
        Me.TBZUANH4T.Size = New System.Drawing.Size(35, 20)
        Me.TBZUANH4T.TabIndex = 1
        Me.TBZUANH4T.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'CBZUANH4
        '
        Me.CBZUANH4.AutoSize = True
        Me.CBZUANH4.Checked = True
        Me.CBZUANH4.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CBZUANH4.Location = New System.Drawing.Point(10, 0)
        Me.CBZUANH4.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.CBZUANH4.Name = "CBZUANH4"
        Me.CBZUANH4.Size = New System.Drawing.Size(15, 14)
        Me.CBZUANH4.TabIndex = 0
        Me.CBZUANH4.UseVisualStyleBackColor = True
        '
        'GBZUANH3
        '
        Me.GBZUANH3.Controls.Add(Me.TBZUANH3Cond)
        Me.GBZUANH3.Controls.Add(Me.LZUANH3Cond)
        Me.GBZUANH3.Controls.Add(Me.LZUANH3HT)
        Me.GBZUANH3.Controls.Add(Me.TBZUANH3HT)
        Me.GBZUANH3.Controls.Add(Me.LZUANH3V)
        Me.GBZUANH3.Controls.Add(Me.LZUANH3H)
        Me.GBZUANH3.Controls.Add(Me.LZUANH3T)
        Me.GBZUANH3.Controls.Add(Me.TBZUANH3V)
        Me.GBZUANH3.Controls.Add(Me.TBZUANH3H)
        Me.GBZUANH3.Controls.Add(Me.TBZUANH3T)
        Me.GBZUANH3.Controls.Add(Me.CBZUANH3)
        Me.GBZUANH3.Location = New System.Drawing.Point(290, 23)
        Me.GBZUANH3.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.GBZUANH3.Name = "GBZUANH3"
        Me.GBZUANH3.Padding = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.GBZUANH3.Size = New System.Drawing.Size(138, 100)
        Me.GBZUANH3.TabIndex = 2
        Me.GBZUANH3.TabStop = False
        Me.GBZUANH3.Text = "      3º Hipótesis "
        '
        'TBZUANH3Cond
        '
        Me.TBZUANH3Cond.Location = New System.Drawing.Point(77, 74)
        Me.TBZUANH3Cond.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TBZUANH3Cond.Name = "TBZUANH3Cond"
        Me.TBZUANH3Cond.Size = New System.Drawing.Size(54, 20)
        Me.TBZUANH3Cond.TabIndex = 5
        Me.TBZUANH3Cond.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LZUANH3Cond
        '
        Me.LZUANH3Cond.AutoSize = True
        Me.LZUANH3Cond.Location = New System.Drawing.Point(75, 58)
        Me.LZUANH3Cond.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LZUANH3Cond.Name = "LZUANH3Cond"
        Me.LZUANH3Cond.Size = New System.Drawing.Size(62, 13)
        Me.LZUANH3Cond.TabIndex = 16
        Me.LZUANH3Cond.Text = "Cond. (% T)"
        '
        'LZUANH3HT
        '
        Me.LZUANH3HT.AutoSize = True
        Me.LZUANH3HT.Location = New System.Drawing.Point(5, 58)
        Me.LZUANH3HT.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LZUANH3HT.Name = "LZUANH3HT"
        Me.LZUANH3HT.Size = New System.Drawing.Size(55, 13)
        Me.LZUANH3HT.TabIndex = 15
        Me.LZUANH3HT.Text = "H.T. (% T)"
        '
        'TBZUANH3HT
        '
        Me.TBZUANH3HT.Location = New System.Drawing.Point(8, 74)
        Me.TBZUANH3HT.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TBZUANH3HT.Name = "TBZUANH3HT"
        Me.TBZUANH3HT.Size = New System.Drawing.Size(54, 20)
        Me.TBZUANH3HT.TabIndex = 4
        Me.TBZUANH3HT.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LZUANH3V
        '
        Me.LZUANH3V.AutoSize = True
        Me.LZUANH3V.Location = New System.Drawing.Point(51, 21)
        Me.LZUANH3V.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LZUANH3V.Name = "LZUANH3V"
        Me.LZUANH3V.Size = New System.Drawing.Size(37, 13)
        Me.LZUANH3V.TabIndex = 12
        Me.LZUANH3V.Text = "Viento"
        '
        'LZUANH3H
        '
        Me.LZUANH3H.AutoSize = True
        Me.LZUANH3H.Location = New System.Drawing.Point(98, 21)
        Me.LZUANH3H.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LZUANH3H.Name = "LZUANH3H"
        Me.LZUANH3H.Size = New System.Drawing.Size(31, 13)
        Me.LZUANH3H.TabIndex = 11
        Me.LZUANH3H.Text = "Hielo"
        '
        'LZUANH3T
        '
        Me.LZUANH3T.AutoSize = True
        Me.LZUANH3T.Location = New System.Drawing.Point(8, 21)
        Me.LZUANH3T.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LZUANH3T.Name = "LZUANH3T"
        Me.LZUANH3T.Size = New System.Drawing.Size(37, 13)
        Me.LZUANH3T.TabIndex = 10
        Me.LZUANH3T.Text = "Temp."
        '
        'TBZUANH3V
        '
        Me.TBZUANH3V.Location = New System.Drawing.Point(53, 37)
        Me.TBZUANH3V.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TBZUANH3V.Name = "TBZUANH3V"
        Me.TBZUANH3V.Size = New System.Drawing.Size(35, 20)
        Me.TBZUANH3V.TabIndex = 2
        Me.TBZUANH3V.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TBZUANH3H
        '
        Me.TBZUANH3H.Location = New System.Drawing.Point(98, 37)
        Me.TBZUANH3H.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TBZUANH3H.Name = "TBZUANH3H"
        Me.TBZUANH3H.Size = New System.Drawing.Size(35, 20)
        Me.TBZUANH3H.TabIndex = 3
        Me.TBZUANH3H.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TBZUANH3T
        '
        Me.TBZUANH3T.Location = New System.Drawing.Point(8, 37)
        Me.TBZUANH3T.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TBZUANH3T.Name = "TBZUANH3T"
        Me.TBZUANH3T.Size = New System.Drawing.Size(35, 20)
        Me.TBZUANH3T.TabIndex = 1
        Me.TBZUANH3T.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'CBZUANH3
        '
        Me.CBZUANH3.AutoSize = True
        Me.CBZUANH3.Checked = True
        Me.CBZUANH3.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CBZUANH3.Location = New System.Drawing.Point(10, 0)
        Me.CBZUANH3.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.CBZUANH3.Name = "CBZUANH3"
        Me.CBZUANH3.Size = New System.Drawing.Size(15, 14)
        Me.CBZUANH3.TabIndex = 0
        Me.CBZUANH3.UseVisualStyleBackColor = True
        '
        'GBZUANH2
        '
        Me.GBZUANH2.Controls.Add(Me.LZUANH2V)
        Me.GBZUANH2.Controls.Add(Me.CBZUANH2)
        Me.GBZUANH2.Controls.Add(Me.LZUANH2H)
        Me.GBZUANH2.Controls.Add(Me.LZUANH2T)
        Me.GBZUANH2.Controls.Add(Me.TBZUANH2T)
        Me.GBZUANH2.Controls.Add(Me.TBZUANH2V)
        Me.GBZUANH2.Controls.Add(Me.TBZUANH2H)
        Me.GBZUANH2.Location = New System.Drawing.Point(147, 23)
        Me.GBZUANH2.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.GBZUANH2.Name = "GBZUANH2"
        Me.GBZUANH2.Padding = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.GBZUANH2.Size = New System.Drawing.Size(138, 100)
        Me.GBZUANH2.TabIndex = 1
        Me.GBZUANH2.TabStop = False
        Me.GBZUANH2.Text = "      2º Hipótesis "
        '
        'LZUANH2V
        '
        Me.LZUANH2V.AutoSize = True
        Me.LZUANH2V.Location = New System.Drawing.Point(51, 21)
        Me.LZUANH2V.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LZUANH2V.Name = "LZUANH2V"
        Me.LZUANH2V.Size = New System.Drawing.Size(37, 13)
        Me.LZUANH2V.TabIndex = 12
        Me.LZUANH2V.Text = "Viento"
        '
        'CBZUANH2
        '
        Me.CBZUANH2.AutoSize = True
        Me.CBZUANH2.Checked = True
        Me.CBZUANH2.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CBZUANH2.Location = New System.Drawing.Point(10, 0)
        Me.CBZUANH2.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.CBZUANH2.Name = "CBZUANH2"
        Me.CBZUANH2.Size = New System.Drawing.Size(15, 14)
        Me.CBZUANH2.TabIndex = 0
        Me.CBZUANH2.UseVisualStyleBackColor = True
        '
        'LZUANH2H
        '
        Me.LZUANH2H.AutoSize = True
        Me.LZUANH2H.Location = New System.Drawing.Point(98, 21)
        Me.LZUANH2H.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LZUANH2H.Name = "LZUANH2H"
        Me.LZUANH2H.Size = New System.Drawing.Size(31, 13)
        Me.LZUANH2H.TabIndex = 11
        Me.LZUANH2H.Text = "Hielo"
        '
        'LZUANH2T
        '
        Me.LZUANH2T.AutoSize = True
        Me.LZUANH2T.Location = New System.Drawing.Point(8, 21)
        Me.LZUANH2T.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LZUANH2T.Name = "LZUANH2T"
        Me.LZUANH2T.Size = New System.Drawing.Size(37, 13)
        Me.LZUANH2T.TabIndex = 10
        Me.LZUANH2T.Text = "Temp."
        '
        'TBZUANH2T
        '
        Me.TBZUANH2T.Location = New System.Drawing.Point(8, 42)
        Me.TBZUANH2T.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TBZUANH2T.Name = "TBZUANH2T"
        Me.TBZUANH2T.Size = New System.Drawing.Size(35, 20)
        Me.TBZUANH2T.TabIndex = 1
        Me.TBZUANH2T.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TBZUANH2V
        '
        Me.TBZUANH2V.Location = New System.Drawing.Point(52, 42)
        Me.TBZUANH2V.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TBZUANH2V.Name = "TBZUANH2V"
        Me.TBZUANH2V.Size = New System.Drawing.Size(35, 20)
        Me.TBZUANH2V.TabIndex = 2
        Me.TBZUANH2V.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TBZUANH2H
        '
        Me.TBZUANH2H.Location = New System.Drawing.Point(98, 42)
        Me.TBZUANH2H.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TBZUANH2H.Name = "TBZUANH2H"
        Me.TBZUANH2H.Size = New System.Drawing.Size(35, 20)
        Me.TBZUANH2H.TabIndex = 3
        Me.TBZUANH2H.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'GBZUANH1
        '
        Me.GBZUANH1.Controls.Add(Me.LZUANH1V)
        Me.GBZUANH1.Controls.Add(Me.LZUANH1H)
        Me.GBZUANH1.Controls.Add(Me.LZUANH1T)
        Me.GBZUANH1.Controls.Add(Me.TBZUANH1V)
        Me.GBZUANH1.Controls.Add(Me.TBZUANH1H)
        Me.GBZUANH1.Controls.Add(Me.TBZUANH1T)
        Me.GBZUANH1.Controls.Add(Me.CBZUANH1)
        Me.GBZUANH1.Location = New System.Drawing.Point(4, 23)
        Me.GBZUANH1.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.GBZUANH1.Name = "GBZUANH1"
        Me.GBZUANH1.Padding = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.GBZUANH1.Size = New System.Drawing.Size(138, 100)
        Me.GBZUANH1.TabIndex = 0
        Me.GBZUANH1.TabStop = False
        Me.GBZUANH1.Text = "      1º Hipótesis "
        '
        'LZUANH1V
        '
        Me.LZUANH1V.AutoSize = True
        Me.LZUANH1V.Location = New System.Drawing.Point(51, 21)
        Me.LZUANH1V.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LZUANH1V.Name = "LZUANH1V"
        Me.LZUANH1V.Size = New System.Drawing.Size(37, 13)
        Me.LZUANH1V.TabIndex = 12
        Me.LZUANH1V.Text = "Viento"
        '
        'LZUANH1H
        '
        Me.LZUANH1H.AutoSize = True
        Me.LZUANH1H.Location = New System.Drawing.Point(98, 21)
        Me.LZUANH1H.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LZUANH1H.Name = "LZUANH1H"
        Me.LZUANH1H.Size = New System.Drawing.Size(31, 13)
        Me.LZUANH1H.TabIndex = 11
        Me.LZUANH1H.Text = "Hielo"
        '
        'LZUANH1T
        '
        Me.LZUANH1T.AutoSize = True
        Me.LZUANH1T.Location = New System.Drawing.Point(8, 21)
        Me.LZUANH1T.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LZUANH1T.Name = "LZUANH1T"
        Me.LZUANH1T.Size = New System.Drawing.Size(37, 13)
        Me.LZUANH1T.TabIndex = 10
        Me.LZUANH1T.Text = "Temp."
        '
        'TBZUANH1V
        '
        Me.TBZUANH1V.Location = New System.Drawing.Point(52, 42)
        Me.TBZUANH1V.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TBZUANH1V.Name = "TBZUANH1V"
        Me.TBZUANH1V.Size = New System.Drawing.Size(35, 20)
        Me.TBZUANH1V.TabIndex = 2
        Me.TBZUANH1V.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TBZUANH1H
        '
        Me.TBZUANH1H.Location = New System.Drawing.Point(98, 42)
        Me.TBZUANH1H.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TBZUANH1H.Name = "TBZUANH1H"
        Me.TBZUANH1H.Size = New System.Drawing.Size(35, 20)
        Me.TBZUANH1H.TabIndex = 3
        Me.TBZUANH1H.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TBZUANH1T
        '
        Me.TBZUANH1T.Location = New System.Drawing.Point(8, 42)
        Me.TBZUANH1T.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TBZUANH1T.Name = "TBZUANH1T"
        Me.TBZUANH1T.Size = New System.Drawing.Size(35, 20)
        Me.TBZUANH1T.TabIndex = 1
        Me.TBZUANH1T.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'CBZUANH1
        '
        Me.CBZUANH1.AutoSize = True
        Me.CBZUANH1.Checked = True
        Me.CBZUANH1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CBZUANH1.Location = New System.Drawing.Point(10, 0)
        Me.CBZUANH1.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.CBZUANH1.Name = "CBZUANH1"
        Me.CBZUANH1.Size = New System.Drawing.Size(15, 14)
        Me.CBZUANH1.TabIndex = 0
        Me.CBZUANH1.UseVisualStyleBackColor = True
        '
        'GBAmarreZonaU
        '
        Me.GBAmarreZonaU.Controls.Add(Me.GBZUAMH4)
        Me.GBAmarreZonaU.Controls.Add(Me.GBZUAMH3)
        Me.GBAmarreZonaU.Controls.Add(Me.GBZUAMH2)
        Me.GBAmarreZonaU.Controls.Add(Me.GBZUAMH1)
        Me.GBAmarreZonaU.Location = New System.Drawing.Point(7, 143)
        Me.GBAmarreZonaU.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.GBAmarreZonaU.Name = "GBAmarreZonaU"
        Me.GBAmarreZonaU.Padding = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.GBAmarreZonaU.Size = New System.Drawing.Size(591, 130)
        Me.GBAmarreZonaU.TabIndex = 1
        Me.GBAmarreZonaU.TabStop = False
        Me.GBAmarreZonaU.Text = " Amarre "
        '
        'GBZUAMH4
        '
        Me.GBZUAMH4.Controls.Add(Me.TBZUAMH4Cond)
        Me.GBZUAMH4.Controls.Add(Me.LZUAMH4Cond)
        Me.GBZUAMH4.Controls.Add(Me.LZUAMH4HT)
        Me.GBZUAMH4.Controls.Add(Me.TBZUAMH4HT)
        Me.GBZUAMH4.Controls.Add(Me.LZUAMH4V)
        Me.GBZUAMH4.Controls.Add(Me.LZUAMH4H)
        Me.GBZUAMH4.Controls.Add(Me.LZUAMH4T)
        Me.GBZUAMH4.Controls.Add(Me.TBZUAMH4V)
        Me.GBZUAMH4.Controls.Add(Me.TBZUAMH4H)
        Me.GBZUAMH4.Controls.Add(Me.TBZUAMH4T)
        Me.GBZUAMH4.Controls.Add(Me.CBZUAMH4)
        Me.GBZUAMH4.Location = New System.Drawing.Point(432, 23)
        Me.GBZUAMH4.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.GBZUAMH4.Name = "GBZUAMH4"
        Me.GBZUAMH4.Padding = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.GBZUAMH4.Size = New System.Drawing.Size(138, 100)
        Me.GBZUAMH4.TabIndex = 3
        Me.GBZUAMH4.TabStop = False
        Me.GBZUAMH4.Text = "      4º Hipótesis "
        '
        'TBZUAMH4Cond
        '
        Me.TBZUAMH4Cond.Location = New System.Drawing.Point(77, 74)
        Me.TBZUAMH4Cond.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TBZUAMH4Cond.Name = "TBZUAMH4Cond"
        Me.TBZUAMH4Cond.Size = New System.Drawing.Size(54, 20)
        Me.TBZUAMH4Cond.TabIndex = 5
        Me.TBZUAMH4Cond.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LZUAMH4Cond
        '
        Me.LZUAMH4Cond.AutoSize = True
        Me.LZUAMH4Cond.Location = New System.Drawing.Point(75, 58)
        Me.LZUAMH4Cond.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LZUAMH4Cond.Name = "LZUAMH4Cond"
        Me.LZUAMH4Cond.Size = New System.Drawing.Size(62, 13)
        Me.LZUAMH4Cond.TabIndex = 16
        Me.LZUAMH4Cond.Text = "Cond. (% T)"
        '
        'LZUAMH4HT
        '
        Me.LZUAMH4HT.AutoSize = True
        Me.LZUAMH4HT.Location = New System.Drawing.Point(5, 58)
        Me.LZUAMH4HT.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LZUAMH4HT.Name = "LZUAMH4HT"
        Me.LZUAMH4HT.Size = New System.Drawing.Size(55, 13)
        Me.LZUAMH4HT.TabIndex = 15
        Me.LZUAMH4HT.Text = "H.T. (% T)"
        '
        'TBZUAMH4HT
        '
        Me.TBZUAMH4HT.Location = New System.Drawing.Point(8, 74)
        Me.TBZUAMH4HT.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TBZUAMH4HT.Name = "TBZUAMH4HT"
        Me.TBZUAMH4HT.Size = New System.Drawing.Size(54, 20)
        Me.TBZUAMH4HT.TabIndex = 4
        Me.TBZUAMH4HT.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LZUAMH4V
        '
        Me.LZUAMH4V.AutoSize = True
        Me.LZUAMH4V.Location = New System.Drawing.Point(51, 21)
        Me.LZUAMH4V.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LZUAMH4V.Name = "LZUAMH4V"
        Me.LZUAMH4V.Size = New System.Drawing.Size(37, 13)
        Me.LZUAMH4V.TabIndex = 12
        Me.LZUAMH4V.Text = "Viento"
        '
        'LZUAMH4H
        '
        Me.LZUAMH4H.AutoSize = True
        Me.LZUAMH4H.Location = New System.Drawing.Point(98, 21)
        Me.LZUAMH4H.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LZUAMH4H.Name = "LZUAMH4H"
        Me.LZUAMH4H.Size = New System.Drawing.Size(31, 13)
        Me.LZUAMH4H.TabIndex = 11
        Me.LZUAMH4H.Text = "Hielo"
        '
        'LZUAMH4T
        '
        Me.LZUAMH4T.AutoSize = True
        Me.LZUAMH4T.Location = New System.Drawing.Point(8, 21)
        Me.LZUAMH4T.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LZUAMH4T.Name = "LZUAMH4T"
        Me.LZUAMH4T.Size = New System.Drawing.Size(37, 13)
        Me.LZUAMH4T.TabIndex = 10
        Me.LZUAMH4T.Text = "Temp."
        '
        'TBZUAMH4V
        '
        Me.TBZUAMH4V.Location = New System.Drawing.Point(53, 37)
        Me.TBZUAMH4V.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TBZUAMH4V.Name = "TBZUAMH4V"
        Me.TBZUAMH4V.Size = New System.Drawing.Size(35, 20)
        Me.TBZUAMH4V.TabIndex = 2
        Me.TBZUAMH4V.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TBZUAMH4H
        '
        Me.TBZUAMH4H.Location = New System.Drawing.Point(98, 37)
        Me.TBZUAMH4H.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TBZUAMH4H.Name = "TBZUAMH4H"
        Me.TBZUAMH4H.Size = New System.Drawing.Size(35, 20)
        Me.TBZUAMH4H.TabIndex = 3
        Me.TBZUAMH4H.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TBZUAMH4T
        '
        Me.TBZUAMH4T.Location = New System.Drawing.Point(8, 37)
        Me.TBZUAMH4T.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TBZUAMH4T.Name = "TBZUAMH4T"
        Me.TBZUAMH4T.Size = New System.Drawing.Size(35, 20)
        Me.TBZUAMH4T.TabIndex = 1
        Me.TBZUAMH4T.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'CBZUAMH4
        '
        Me.CBZUAMH4.AutoSize = True
        Me.CBZUAMH4.Checked = True
        Me.CBZUAMH4.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CBZUAMH4.Location = New System.Drawing.Point(10, 0)
        Me.CBZUAMH4.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.CBZUAMH4.Name = "CBZUAMH4"
        Me.CBZUAMH4.Size = New System.Drawing.Size(15, 14)
        Me.CBZUAMH4.TabIndex = 0
        Me.CBZUAMH4.UseVisualStyleBackColor = True
        '
        'GBZUAMH3
        '
        Me.GBZUAMH3.Controls.Add(Me.TBZUAMH3Cond)
        Me.GBZUAMH3.Controls.Add(Me.LZUAMH3Cond)
        Me.GBZUAMH3.Controls.Add(Me.LZUAMH3HT)
        Me.GBZUAMH3.Controls.Add(Me.TBZUAMH3HT)
        Me.GBZUAMH3.Controls.Add(Me.LZUAMH3V)
        Me.GBZUAMH3.Controls.Add(Me.LZUAMH3H)
        Me.GBZUAMH3.Controls.Add(Me.LZUAMH3T)
        Me.GBZUAMH3.Controls.Add(Me.TBZUAMH3V)
        Me.GBZUAMH3.Controls.Add(Me.TBZUAMH3H)
        Me.GBZUAMH3.Controls.Add(Me.TBZUAMH3T)
        Me.GBZUAMH3.Controls.Add(Me.CBZUAMH3)
        Me.GBZUAMH3.Location = New System.Drawing.Point(290, 23)
        Me.GBZUAMH3.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.GBZUAMH3.Name = "GBZUAMH3"
        Me.GBZUAMH3.Padding = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.GBZUAMH3.Size = New System.Drawing.Size(138, 100)
        Me.GBZUAMH3.TabIndex = 2
        Me.GBZUAMH3.TabStop = False
        Me.GBZUAMH3.Text = "      3º Hipótesis "
        '
        'TBZUAMH3Cond
        '
        Me.TBZUAMH3Cond.Location = New System.Drawing.Point(77, 74)
        Me.TBZUAMH3Cond.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TBZUAMH3Cond.Name = "TBZUAMH3Cond"
        Me.TBZUAMH3Cond.Size = New System.Drawing.Size(54, 20)
        Me.TBZUAMH3Cond.TabIndex = 5
        Me.TBZUAMH3Cond.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LZUAMH3Cond
        '
        Me.LZUAMH3Cond.AutoSize = True
        Me.LZUAMH3Cond.Location = New System.Drawing.Point(75, 58)
        Me.LZUAMH3Cond.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LZUAMH3Cond.Name = "LZUAMH3Cond"
        Me.LZUAMH3Cond.Size = New System.Drawing.Size(62, 13)
        Me.LZUAMH3Cond.TabIndex = 16
        Me.LZUAMH3Cond.Text = "Cond. (% T)"
        '
        'LZUAMH3HT
        '
        Me.LZUAMH3HT.AutoSize = True
        Me.LZUAMH3HT.Location = New System.Drawing.Point(5, 58)
        Me.LZUAMH3HT.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LZUAMH3HT.Name = "LZUAMH3HT"
        Me.LZUAMH3HT.Size = New System.Drawing.Size(55, 13)
        Me.LZUAMH3HT.TabIndex = 15
        Me.LZUAMH3HT.Text = "H.T. (% T)"
        '
        'TBZUAMH3HT
        '
        Me.TBZUAMH3HT.Location = New System.Drawing.Point(8, 74)
        Me.TBZUAMH3HT.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TBZUAMH3HT.Name = "TBZUAMH3HT"
        Me.TBZUAMH3HT.Size = New System.Drawing.Size(54, 20)
        Me.TBZUAMH3HT.TabIndex = 4
        Me.TBZUAMH3HT.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LZUAMH3V
        '
        Me.LZUAMH3V.AutoSize = True
        Me.LZUAMH3V.Location = New System.Drawing.Point(51, 21)
        Me.LZUAMH3V.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LZUAMH3V.Name = "LZUAMH3V"
        Me.LZUAMH3V.Size = New System.Drawing.Size(37, 13)
        Me.LZUAMH3V.TabIndex = 12
        Me.LZUAMH3V.Text = "Viento"
        '
        'LZUAMH3H
        '
        Me.LZUAMH3H.AutoSize = True
        Me.LZUAMH3H.Location = New System.Drawing.Point(98, 21)
        Me.LZUAMH3H.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LZUAMH3H.Name = "LZUAMH3H"
        Me.LZUAMH3H.Size = New System.Drawing.Size(31, 13)
        Me.LZUAMH3H.TabIndex = 11
        Me.LZUAMH3H.Text = "Hielo"
        '
        'LZUAMH3T
        '
        Me.LZUAMH3T.AutoSize = True
        Me.LZUAMH3T.Location = New System.Drawing.Point(8, 21)
        Me.LZUAMH3T.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LZUAMH3T.Name = "LZUAMH3T"
        Me.LZUAMH3T.Size = New System.Drawing.Size(37, 13)
        Me.LZUAMH3T.TabIndex = 10
        Me.LZUAMH3T.Text = "Temp."
        '
        'TBZUAMH3V
        '
        Me.TBZUAMH3V.Location = New System.Drawing.Point(53, 37)
        Me.TBZUAMH3V.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TBZUAMH3V.Name = "TBZUAMH3V"
        Me.TBZUAMH3V.Size = New System.Drawing.Size(35, 20)
        Me.TBZUAMH3V.TabIndex = 2
        Me.TBZUAMH3V.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TBZUAMH3H
        '
        Me.TBZUAMH3H.Location = New System.Drawing.Point(98, 37)
        Me.TBZUAMH3H.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TBZUAMH3H.Name = "TBZUAMH3H"
        Me.TBZUAMH3H.Size = New System.Drawing.Size(35, 20)
        Me.TBZUAMH3H.TabIndex = 3
        Me.TBZUAMH3H.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TBZUAMH3T
        '
        Me.TBZUAMH3T.Location = New System.Drawing.Point(8, 37)
        Me.TBZUAMH3T.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TBZUAMH3T.Name = "TBZUAMH3T"
        Me.TBZUAMH3T.Size = New System.Drawing.Size(35, 20)
        Me.TBZUAMH3T.TabIndex = 1
        Me.TBZUAMH3T.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'CBZUAMH3
        '
        Me.CBZUAMH3.AutoSize = True
        Me.CBZUAMH3.Checked = True
        Me.CBZUAMH3.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CBZUAMH3.Location = New System.Drawing.Point(10, 0)
        Me.CBZUAMH3.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.CBZUAMH3.Name = "CBZUAMH3"
        Me.CBZUAMH3.Size = New System.Drawing.Size(15, 14)
        Me.CBZUAMH3.TabIndex = 0
        Me.CBZUAMH3.UseVisualStyleBackColor = True
        '
        'GBZUAMH2
        '
        Me.GBZUAMH2.Controls.Add(Me.LZUAMH2V)
        Me.GBZUAMH2.Controls.Add(Me.CBZUAMH2)
        Me.GBZUAMH2.Controls.Add(Me.LZUAMH2H)
        Me.GBZUAMH2.Controls.Add(Me.LZUAMH2T)
        Me.GBZUAMH2.Controls.Add(Me.TBZUAMH2T)
        Me.GBZUAMH2.Controls.Add(Me.TBZUAMH2V)
        Me.GBZUAMH2.Controls.Add(Me.TBZUAMH2H)
        Me.GBZUAMH2.Location = New System.Drawing.Point(147, 23)
        Me.GBZUAMH2.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.GBZUAMH2.Name = "GBZUAMH2"
        Me.GBZUAMH2.Padding = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.GBZUAMH2.Size = New System.Drawing.Size(138, 100)
        Me.GBZUAMH2.TabIndex = 1
        Me.GBZUAMH2.TabStop = False
        Me.GBZUAMH2.Text = "      2º Hipótesis "
        '
        'LZUAMH2V
        '
        Me.LZUAMH2V.AutoSize = True
        Me.LZUAMH2V.Location = New System.Drawing.Point(51, 21)
        Me.LZUAMH2V.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LZUAMH2V.Name = "LZUAMH2V"
        Me.LZUAMH2V.Size = New System.Drawing.Size(37, 13)
        Me.LZUAMH2V.TabIndex = 12
        Me.LZUAMH2V.Text = "Viento"
        '
        'CBZUAMH2
        '
        Me.CBZUAMH2.AutoSize = True
        Me.CBZUAMH2.Checked = True
        Me.CBZUAMH2.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CBZUAMH2.Location = New System.Drawing.Point(10, 0)
        Me.CBZUAMH2.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.CBZUAMH2.Name = "CBZUAMH2"
        Me.CBZUAMH2.Size = New System.Drawing.Size(15, 14)
        Me.CBZUAMH2.TabIndex = 0
        Me.CBZUAMH2.UseVisualStyleBackColor = True
        '
        'LZUAMH2H
        '
        Me.LZUAMH2H.AutoSize = True
        Me.LZUAMH2H.Location = New System.Drawing.Point(98, 21)
        Me.LZUAMH2H.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LZUAMH2H.Name = "LZUAMH2H"
        Me.LZUAMH2H.Size = New System.Drawing.Size(31, 13)
        Me.LZUAMH2H.TabIndex = 11
        Me.LZUAMH2H.Text = "Hielo"
        '
        'LZUAMH2T
        '
        Me.LZUAMH2T.AutoSize = True
        Me.LZUAMH2T.Location = New System.Drawing.Point(8, 21)
        Me.LZUAMH2T.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LZUAMH2T.Name = "LZUAMH2T"
        Me.LZUAMH2T.Size = New System.Drawing.Size(37, 13)
        Me.LZUAMH2T.TabIndex = 10
        Me.LZUAMH2T.Text = "Temp."
        '
        'TBZUAMH2T
        '
        Me.TBZUAMH2T.Location = New System.Drawing.Point(8, 42)
        Me.TBZUAMH2T.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TBZUAMH2T.Name = "TBZUAMH2T"
        Me.TBZUAMH2T.Size = New System.Drawing.Size(35, 20)
        Me.TBZUAMH2T.TabIndex = 1
        Me.TBZUAMH2T.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TBZUAMH2V
        '
        Me.TBZUAMH2V.Location = New System.Drawing.Point(52, 42)
        Me.TBZUAMH2V.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TBZUAMH2V.Name = "TBZUAMH2V"
        Me.TBZUAMH2V.Size = New System.Drawing.Size(35, 20)
        Me.TBZUAMH2V.TabIndex = 2
        Me.TBZUAMH2V.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TBZUAMH2H
        '
        Me.TBZUAMH2H.Location = New System.Drawing.Point(98, 42)
        Me.TBZUAMH2H.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TBZUAMH2H.Name = "TBZUAMH2H"
        Me.TBZUAMH2H.Size = New System.Drawing.Size(35, 20)
        Me.TBZUAMH2H.TabIndex = 3
        Me.TBZUAMH2H.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'GBZUAMH1
        '
        Me.GBZUAMH1.Controls.Add(Me.LZUAMH1V)
        Me.GBZUAMH1.Controls.Add(Me.LZUAMH1H)
        Me.GBZUAMH1.Controls.Add(Me.LZUAMH1T)
        Me.GBZUAMH1.Controls.Add(Me.TBZUAMH1V)
        Me.GBZUAMH1.Controls.Add(Me.TBZUAMH1H)
        Me.GBZUAMH1.Controls.Add(Me.TBZUAMH1T)
        Me.GBZUAMH1.Controls.Add(Me.CBZUAMH1)
        Me.GBZUAMH1.Location = New System.Drawing.Point(4, 23)
        Me.GBZUAMH1.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.GBZUAMH1.Name = "GBZUAMH1"
        Me.GBZUAMH1.Padding = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.GBZUAMH1.Size = New System.Drawing.Size(138, 100)
        Me.GBZUAMH1.TabIndex = 0
        Me.GBZUAMH1.TabStop = False
        Me.GBZUAMH1.Text = "      1º Hipótesis "
        '
        'LZUAMH1V
        '
        Me.LZUAMH1V.AutoSize = True
        Me.LZUAMH1V.Location = New System.Drawing.Point(51, 21)
        Me.LZUAMH1V.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LZUAMH1V.Name = "LZUAMH1V"
        Me.LZUAMH1V.Size = New System.Drawing.Size(37, 13)
        Me.LZUAMH1V.TabIndex = 12
        Me.LZUAMH1V.Text = "Viento"
        '
        'LZUAMH1H
        '
        Me.LZUAMH1H.AutoSize = True
        Me.LZUAMH1H.Location = New System.Drawing.Point(98, 21)
        Me.LZUAMH1H.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LZUAMH1H.Name = "LZUAMH1H"
        Me.LZUAMH1H.Size = New System.Drawing.Size(31, 13)
        Me.LZUAMH1H.TabIndex = 11
        Me.LZUAMH1H.Text = "Hielo"
        '
        'LZUAMH1T
        '
        Me.LZUAMH1T.AutoSize = True
        Me.LZUAMH1T.Location = New System.Drawing.Point(8, 21)
        Me.LZUAMH1T.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LZUAMH1T.Name = "LZUAMH1T"
        Me.LZUAMH1T.Size = New System.Drawing.Size(37, 13)
        Me.LZUAMH1T.TabIndex = 10
        Me.LZUAMH1T.Text = "Temp."
        '
        'TBZUAMH1V
        '
        Me.TBZUAMH1V.Location = New System.Drawing.Point(52, 42)
        Me.TBZUAMH1V.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TBZUAMH1V.Name = "TBZUAMH1V"
        Me.TBZUAMH1V.Size = New System.Drawing.Size(35, 20)
        Me.TBZUAMH1V.TabIndex = 2
        Me.TBZUAMH1V.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TBZUAMH1H
        '
        Me.TBZUAMH1H.Location = New System.Drawing.Point(98, 42)
        Me.TBZUAMH1H.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TBZUAMH1H.Name = "TBZUAMH1H"
        Me.TBZUAMH1H.Size = New System.Drawing.Size(35, 20)
        Me.TBZUAMH1H.TabIndex = 3
        Me.TBZUAMH1H.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TBZUAMH1T
        '
        Me.TBZUAMH1T.Location = New System.Drawing.Point(8, 42)
        Me.TBZUAMH1T.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TBZUAMH1T.Name = "TBZUAMH1T"
        Me.TBZUAMH1T.Size = New System.Drawing.Size(35, 20)
        Me.TBZUAMH1T.TabIndex = 1
        Me.TBZUAMH1T.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'CBZUAMH1
        '
        Me.CBZUAMH1.AutoSize = True
        Me.CBZUAMH1.Checked = True
        Me.CBZUAMH1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CBZUAMH1.Location = New System.Drawing.Point(10, 0)
        Me.CBZUAMH1.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.CBZUAMH1.Name = "CBZUAMH1"
        Me.CBZUAMH1.Size = New System.Drawing.Size(15, 14)
        Me.CBZUAMH1.TabIndex = 0
        Me.CBZUAMH1.UseVisualStyleBackColor = True
        '
        'GBSuspensionZonaU
        '
        Me.GBSuspensionZonaU.Controls.Add(Me.GBZUSH4)
        Me.GBSuspensionZonaU.Controls.Add(Me.GBZUSH3)
        Me.GBSuspensionZonaU.Controls.Add(Me.GBZUSH2)
        Me.GBSuspensionZonaU.Controls.Add(Me.GBZUSH1)
        Me.GBSuspensionZonaU.Location = New System.Drawing.Point(7, 8)
        Me.GBSuspensionZonaU.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.GBSuspensionZonaU.Name = "GBSuspensionZonaU"
        Me.GBSuspensionZonaU.Padding = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.GBSuspensionZonaU.Size = New System.Drawing.Size(591, 130)
        Me.GBSuspensionZonaU.TabIndex = 0
        Me.GBSuspensionZonaU.TabStop = False
        Me.GBSuspensionZonaU.Text = " Suspensión "
        '
        'GBZUSH4
        '
        Me.GBZUSH4.Controls.Add(Me.TBZUSH4Cond)
        Me.GBZUSH4.Controls.Add(Me.LZUSH4Cond)
        Me.GBZUSH4.Controls.Add(Me.LZUSH4HT)
        Me.GBZUSH4.Controls.Add(Me.TBZUSH4HT)
        Me.GBZUSH4.Controls.Add(Me.LZUSH4V)
        Me.GBZUSH4.Controls.Add(Me.LZUSH4H)
        Me.GBZUSH4.Controls.Add(Me.LZUSH4T)
        Me.GBZUSH4.Controls.Add(Me.TBZUSH4V)
    End Sub
End Class
