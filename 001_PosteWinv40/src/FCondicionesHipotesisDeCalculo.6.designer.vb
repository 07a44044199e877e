Partial Class FCondicionesHipotesisDeCalculo
    Inherits System.Windows.Forms.Form

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart6()
        '
        'TBZCFLH2T
        '
        Me.TBZCFLH2T.Size = New System.Drawing.Size(35, 20)
        Me.TBZCFLH2T.TabIndex = 1
        Me.TBZCFLH2T.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TBZCFLH2V
        '
        Me.TBZCFLH2V.Location = New System.Drawing.Point(52, 42)
        Me.TBZCFLH2V.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TBZCFLH2V.Name = "TBZCFLH2V"
        Me.TBZCFLH2V.Size = New System.Drawing.Size(35, 20)
        Me.TBZCFLH2V.TabIndex = 2
        Me.TBZCFLH2V.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TBZCFLH2H
        '
        Me.TBZCFLH2H.Location = New System.Drawing.Point(98, 42)
        Me.TBZCFLH2H.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TBZCFLH2H.Name = "TBZCFLH2H"
        Me.TBZCFLH2H.Size = New System.Drawing.Size(35, 20)
        Me.TBZCFLH2H.TabIndex = 3
        Me.TBZCFLH2H.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'GBZCFLH1
        '
        Me.GBZCFLH1.Controls.Add(Me.LZCFLH1V)
        Me.GBZCFLH1.Controls.Add(Me.LZCFLH1H)
        Me.GBZCFLH1.Controls.Add(Me.LZCFLH1T)
        Me.GBZCFLH1.Controls.Add(Me.TBZCFLH1V)
        Me.GBZCFLH1.Controls.Add(Me.TBZCFLH1H)
        Me.GBZCFLH1.Controls.Add(Me.TBZCFLH1T)
        Me.GBZCFLH1.Controls.Add(Me.CBZCFLH1)
        Me.GBZCFLH1.Location = New System.Drawing.Point(4, 23)
        Me.GBZCFLH1.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.GBZCFLH1.Name = "GBZCFLH1"
        Me.GBZCFLH1.Padding = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.GBZCFLH1.Size = New System.Drawing.Size(138, 100)
        Me.GBZCFLH1.TabIndex = 0
        Me.GBZCFLH1.TabStop = False
        Me.GBZCFLH1.Text = "      1º Hipótesis "
        '
        'LZCFLH1V
        '
        Me.LZCFLH1V.AutoSize = True
        Me.LZCFLH1V.Location = New System.Drawing.Point(51, 21)
        Me.LZCFLH1V.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LZCFLH1V.Name = "LZCFLH1V"
        Me.LZCFLH1V.Size = New System.Drawing.Size(37, 13)
        Me.LZCFLH1V.TabIndex = 12
        Me.LZCFLH1V.Text = "Viento"
        '
        'LZCFLH1H
        '
        Me.LZCFLH1H.AutoSize = True
        Me.LZCFLH1H.Location = New System.Drawing.Point(98, 21)
        Me.LZCFLH1H.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LZCFLH1H.Name = "LZCFLH1H"
        Me.LZCFLH1H.Size = New System.Drawing.Size(31, 13)
        Me.LZCFLH1H.TabIndex = 11
        Me.LZCFLH1H.Text = "Hielo"
        '
        'LZCFLH1T
        '
        Me.LZCFLH1T.AutoSize = True
        Me.LZCFLH1T.Location = New System.Drawing.Point(8, 21)
        Me.LZCFLH1T.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LZCFLH1T.Name = "LZCFLH1T"
        Me.LZCFLH1T.Size = New System.Drawing.Size(37, 13)
        Me.LZCFLH1T.TabIndex = 10
        Me.LZCFLH1T.Text = "Temp."
        '
        'TBZCFLH1V
        '
        Me.TBZCFLH1V.Location = New System.Drawing.Point(52, 42)
        Me.TBZCFLH1V.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TBZCFLH1V.Name = "TBZCFLH1V"
        Me.TBZCFLH1V.Size = New System.Drawing.Size(35, 20)
        Me.TBZCFLH1V.TabIndex = 2
        Me.TBZCFLH1V.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TBZCFLH1H
        '
        Me.TBZCFLH1H.Location = New System.Drawing.Point(98, 42)
        Me.TBZCFLH1H.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TBZCFLH1H.Name = "TBZCFLH1H"
        Me.TBZCFLH1H.Size = New System.Drawing.Size(35, 20)
        Me.TBZCFLH1H.TabIndex = 3
        Me.TBZCFLH1H.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TBZCFLH1T
        '
        Me.TBZCFLH1T.Location = New System.Drawing.Point(8, 42)
        Me.TBZCFLH1T.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TBZCFLH1T.Name = "TBZCFLH1T"
        Me.TBZCFLH1T.Size = New System.Drawing.Size(35, 20)
        Me.TBZCFLH1T.TabIndex = 1
        Me.TBZCFLH1T.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'CBZCFLH1
        '
        Me.CBZCFLH1.AutoSize = True
        Me.CBZCFLH1.Checked = True
        Me.CBZCFLH1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CBZCFLH1.Location = New System.Drawing.Point(10, 0)
        Me.CBZCFLH1.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.CBZCFLH1.Name = "CBZCFLH1"
        Me.CBZCFLH1.Size = New System.Drawing.Size(15, 14)
        Me.CBZCFLH1.TabIndex = 0
        Me.CBZCFLH1.UseVisualStyleBackColor = True
        '
        'GBAnclajeZonaC
        '
        Me.GBAnclajeZonaC.Controls.Add(Me.GBZCANH4)
        Me.GBAnclajeZonaC.Controls.Add(Me.GBZCANH3)
        Me.GBAnclajeZonaC.Controls.Add(Me.GBZCANH2)
        Me.GBAnclajeZonaC.Controls.Add(Me.GBZCANH1)
        Me.GBAnclajeZonaC.Location = New System.Drawing.Point(7, 278)
        Me.GBAnclajeZonaC.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.GBAnclajeZonaC.Name = "GBAnclajeZonaC"
        Me.GBAnclajeZonaC.Padding = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.GBAnclajeZonaC.Size = New System.Drawing.Size(591, 130)
        Me.GBAnclajeZonaC.TabIndex = 2
        Me.GBAnclajeZonaC.TabStop = False
        Me.GBAnclajeZonaC.Text = " Anclaje "
        '
        'GBZCANH4
        '
        Me.GBZCANH4.Controls.Add(Me.TBZCANH4Cond)
        Me.GBZCANH4.Controls.Add(Me.LZCANH4Cond)
        Me.GBZCANH4.Controls.Add(Me.LZCANH4HT)
        Me.GBZCANH4.Controls.Add(Me.TBZCANH4HT)
        Me.GBZCANH4.Controls.Add(Me.LZCANH4V)
        Me.GBZCANH4.Controls.Add(Me.LZCANH4H)
        Me.GBZCANH4.Controls.Add(Me.LZCANH4T)
        Me.GBZCANH4.Controls.Add(Me.TBZCANH4V)
        Me.GBZCANH4.Controls.Add(Me.TBZCANH4H)
        Me.GBZCANH4.Controls.Add(Me.TBZCANH4T)
        Me.GBZCANH4.Controls.Add(Me.CBZCANH4)
        Me.GBZCANH4.Location = New System.Drawing.Point(432, 23)
        Me.GBZCANH4.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.GBZCANH4.Name = "GBZCANH4"
        Me.GBZCANH4.Padding = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.GBZCANH4.Size = New System.Drawing.Size(138, 100)
        Me.GBZCANH4.TabIndex = 3
        Me.GBZCANH4.TabStop = False
        Me.GBZCANH4.Text = "      4º Hipótesis "
        '
        'TBZCANH4Cond
        '
        Me.TBZCANH4Cond.Location = New System.Drawing.Point(77, 74)
        Me.TBZCANH4Cond.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TBZCANH4Cond.Name = "TBZCANH4Cond"
        Me.TBZCANH4Cond.Size = New System.Drawing.Size(54, 20)
        Me.TBZCANH4Cond.TabIndex = 5
        Me.TBZCANH4Cond.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LZCANH4Cond
        '
        Me.LZCANH4Cond.AutoSize = True
        Me.LZCANH4Cond.Location = New System.Drawing.Point(75, 58)
        Me.LZCANH4Cond.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LZCANH4Cond.Name = "LZCANH4Cond"
        Me.LZCANH4Cond.Size = New System.Drawing.Size(62, 13)
        Me.LZCANH4Cond.TabIndex = 16
        Me.LZCANH4Cond.Text = "Cond. (% T)"
        '
        'LZCANH4HT
        '
        Me.LZCANH4HT.AutoSize = True
        Me.LZCANH4HT.Location = New System.Drawing.Point(5, 58)
        Me.LZCANH4HT.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LZCANH4HT.Name = "LZCANH4HT"
        Me.LZCANH4HT.Size = New System.Drawing.Size(55, 13)
        Me.LZCANH4HT.TabIndex = 15
        Me.LZCANH4HT.Text = "H.T. (% T)"
        '
        'TBZCANH4HT
        '
        Me.TBZCANH4HT.Location = New System.Drawing.Point(8, 74)
        Me.TBZCANH4HT.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TBZCANH4HT.Name = "TBZCANH4HT"
        Me.TBZCANH4HT.Size = New System.Drawing.Size(54, 20)
        Me.TBZCANH4HT.TabIndex = 4
        Me.TBZCANH4HT.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LZCANH4V
        '
        Me.LZCANH4V.AutoSize = True
        Me.LZCANH4V.Location = New System.Drawing.Point(51, 21)
        Me.LZCANH4V.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LZCANH4V.Name = "LZCANH4V"
        Me.LZCANH4V.Size = New System.Drawing.Size(37, 13)
        Me.LZCANH4V.TabIndex = 12
        Me.LZCANH4V.Text = "Viento"
        '
        'LZCANH4H
        '
        Me.LZCANH4H.AutoSize = True
        Me.LZCANH4H.Location = New System.Drawing.Point(98, 21)
        Me.LZCANH4H.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LZCANH4H.Name = "LZCANH4H"
        Me.LZCANH4H.Size = New System.Drawing.Size(31, 13)
        Me.LZCANH4H.TabIndex = 11
        Me.LZCANH4H.Text = "Hielo"
        '
        'LZCANH4T
        '
        Me.LZCANH4T.AutoSize = True
        Me.LZCANH4T.Location = New System.Drawing.Point(8, 21)
        Me.LZCANH4T.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LZCANH4T.Name = "LZCANH4T"
        Me.LZCANH4T.Size = New System.Drawing.Size(37, 13)
        Me.LZCANH4T.TabIndex = 10
        Me.LZCANH4T.Text = "Temp."
        '
        'TBZCANH4V
        '
        Me.TBZCANH4V.Location = New System.Drawing.Point(53, 37)
        Me.TBZCANH4V.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TBZCANH4V.Name = "TBZCANH4V"
        Me.TBZCANH4V.Size = New System.Drawing.Size(35, 20)
        Me.TBZCANH4V.TabIndex = 2
        Me.TBZCANH4V.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TBZCANH4H
        '
        Me.TBZCANH4H.Location = New System.Drawing.Point(98, 37)
        Me.TBZCANH4H.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TBZCANH4H.Name = "TBZCANH4H"
        Me.TBZCANH4H.Size = New System.Drawing.Size(35, 20)
        Me.TBZCANH4H.TabIndex = 3
        Me.TBZCANH4H.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TBZCANH4T
        '
        Me.TBZCANH4T.Location = New System.Drawing.Point(8, 37)
        Me.TBZCANH4T.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TBZCANH4T.Name = "TBZCANH4T"
        Me.TBZCANH4T.Size = New System.Drawing.Size(35, 20)
        Me.TBZCANH4T.TabIndex = 1
        Me.TBZCANH4T.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'CBZCANH4
        '
        Me.CBZCANH4.AutoSize = True
        Me.CBZCANH4.Checked = True
        Me.CBZCANH4.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CBZCANH4.Location = New System.Drawing.Point(10, 0)
        Me.CBZCANH4.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.CBZCANH4.Name = "CBZCANH4"
        Me.CBZCANH4.Size = New System.Drawing.Size(15, 14)
        Me.CBZCANH4.TabIndex = 0
        Me.CBZCANH4.UseVisualStyleBackColor = True
        '
        'GBZCANH3
        '
        Me.GBZCANH3.Controls.Add(Me.TBZCANH3Cond)
        Me.GBZCANH3.Controls.Add(Me.LZCANH3Cond)
        Me.GBZCANH3.Controls.Add(Me.LZCANH3HT)
        Me.GBZCANH3.Controls.Add(Me.TBZCANH3HT)
        Me.GBZCANH3.Controls.Add(Me.LZCANH3V)
        Me.GBZCANH3.Controls.Add(Me.LZCANH3H)
        Me.GBZCANH3.Controls.Add(Me.LZCANH3T)
        Me.GBZCANH3.Controls.Add(Me.TBZCANH3V)
        Me.GBZCANH3.Controls.Add(Me.TBZCANH3H)
        Me.GBZCANH3.Controls.Add(Me.TBZCANH3T)
        Me.GBZCANH3.Controls.Add(Me.CBZCANH3)
        Me.GBZCANH3.Location = New System.Drawing.Point(290, 23)
        Me.GBZCANH3.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.GBZCANH3.Name = "GBZCANH3"
        Me.GBZCANH3.Padding = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.GBZCANH3.Size = New System.Drawing.Size(138, 100)
        Me.GBZCANH3.TabIndex = 2
        Me.GBZCANH3.TabStop = False
        Me.GBZCANH3.Text = "      3º Hipótesis "
        '
        'TBZCANH3Cond
        '
        Me.TBZCANH3Cond.Location = New System.Drawing.Point(77, 74)
        Me.TBZCANH3Cond.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TBZCANH3Cond.Name = "TBZCANH3Cond"
        Me.TBZCANH3Cond.Size = New System.Drawing.Size(54, 20)
        Me.TBZCANH3Cond.TabIndex = 5
        Me.TBZCANH3Cond.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LZCANH3Cond
        '
        Me.LZCANH3Cond.AutoSize = True
        Me.LZCANH3Cond.Location = New System.Drawing.Point(75, 58)
        Me.LZCANH3Cond.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LZCANH3Cond.Name = "LZCANH3Cond"
        Me.LZCANH3Cond.Size = New System.Drawing.Size(62, 13)
        Me.LZCANH3Cond.TabIndex = 16
        Me.LZCANH3Cond.Text = "Cond. (% T)"
        '
        'LZCANH3HT
        '
        Me.LZCANH3HT.AutoSize = True
        Me.LZCANH3HT.Location = New System.Drawing.Point(5, 58)
        Me.LZCANH3HT.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LZCANH3HT.Name = "LZCANH3HT"
        Me.LZCANH3HT.Size = New System.Drawing.Size(55, 13)
        Me.LZCANH3HT.TabIndex = 15
        Me.LZCANH3HT.Text = "H.T. (% T)"
        '
        'TBZCANH3HT
        '
        Me.TBZCANH3HT.Location = New System.Drawing.Point(8, 74)
        Me.TBZCANH3HT.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TBZCANH3HT.Name = "TBZCANH3HT"
        Me.TBZCANH3HT.Size = New System.Drawing.Size(54, 20)
        Me.TBZCANH3HT.TabIndex = 4
        Me.TBZCANH3HT.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LZCANH3V
        '
        Me.LZCANH3V.AutoSize = True
        Me.LZCANH3V.Location = New System.Drawing.Point(51, 21)
        Me.LZCANH3V.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LZCANH3V.Name = "LZCANH3V"
        Me.LZCANH3V.Size = New System.Drawing.Size(37, 13)
        Me.LZCANH3V.TabIndex = 12
        Me.LZCANH3V.Text = "Viento"
        '
        'LZCANH3H
        '
        Me.LZCANH3H.AutoSize = True
        Me.LZCANH3H.Location = New System.Drawing.Point(98, 21)
        Me.LZCANH3H.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LZCANH3H.Name = "LZCANH3H"
        Me.LZCANH3H.Size = New System.Drawing.Size(31, 13)
        Me.LZCANH3H.TabIndex = 11
        Me.LZCANH3H.Text = "Hielo"
        '
        'LZCANH3T
        '
        Me.LZCANH3T.AutoSize = True
        Me.LZCANH3T.Location = New System.Drawing.Point(8, 21)
        Me.LZCANH3T.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LZCANH3T.Name = "LZCANH3T"
        Me.LZCANH3T.Size = New System.Drawing.Size(37, 13)
        Me.LZCANH3T.TabIndex = 10
        Me.LZCANH3T.Text = "Temp."
        '
        'TBZCANH3V
        '
        Me.TBZCANH3V.Location = New System.Drawing.Point(53, 37)
        Me.TBZCANH3V.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TBZCANH3V.Name = "TBZCANH3V"
        Me.TBZCANH3V.Size = New System.Drawing.Size(35, 20)
        Me.TBZCANH3V.TabIndex = 2
        Me.TBZCANH3V.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TBZCANH3H
        '
        Me.TBZCANH3H.Location = New System.Drawing.Point(98, 37)
        Me.TBZCANH3H.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TBZCANH3H.Name = "TBZCANH3H"
        Me.TBZCANH3H.Size = New System.Drawing.Size(35, 20)
        Me.TBZCANH3H.TabIndex = 3
        Me.TBZCANH3H.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TBZCANH3T
        '
        Me.TBZCANH3T.Location = New System.Drawing.Point(8, 37)
        Me.TBZCANH3T.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TBZCANH3T.Name = "TBZCANH3T"
        Me.TBZCANH3T.Size = New System.Drawing.Size(35, 20)
        Me.TBZCANH3T.TabIndex = 1
        Me.TBZCANH3T.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'CBZCANH3
        '
        Me.CBZCANH3.AutoSize = True
        Me.CBZCANH3.Checked = True
        Me.CBZCANH3.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CBZCANH3.Location = New System.Drawing.Point(10, 0)
        Me.CBZCANH3.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.CBZCANH3.Name = "CBZCANH3"
        Me.CBZCANH3.Size = New System.Drawing.Size(15, 14)
        Me.CBZCANH3.TabIndex = 0
        Me.CBZCANH3.UseVisualStyleBackColor = True
        '
        'GBZCANH2
        '
        Me.GBZCANH2.Controls.Add(Me.LZCANH2V)
        Me.GBZCANH2.Controls.Add(Me.CBZCANH2)
        Me.GBZCANH2.Controls.Add(Me.LZCANH2H)
        Me.GBZCANH2.Controls.Add(Me.LZCANH2T)
        Me.GBZCANH2.Controls.Add(Me.TBZCANH2T)
        Me.GBZCANH2.Controls.Add(Me.TBZCANH2V)
        Me.GBZCANH2.Controls.Add(Me.TBZCANH2H)
        Me.GBZCANH2.Location = New System.Drawing.Point(147, 23)
        Me.GBZCANH2.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.GBZCANH2.Name = "GBZCANH2"
        Me.GBZCANH2.Padding = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.GBZCANH2.Size = New System.Drawing.Size(138, 100)
        Me.GBZCANH2.TabIndex = 1
        Me.GBZCANH2.TabStop = False
        Me.GBZCANH2.Text = "      2º Hipótesis "
        '
        'LZCANH2V
        '
        Me.LZCANH2V.AutoSize = True
        Me.LZCANH2V.Location = New System.Drawing.Point(51, 21)
        Me.LZCANH2V.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LZCANH2V.Name = "LZCANH2V"
        Me.LZCANH2V.Size = New System.Drawing.Size(37, 13)
        Me.LZCANH2V.TabIndex = 12
        Me.LZCANH2V.Text = "Viento"
        '
        'CBZCANH2
        '
        Me.CBZCANH2.AutoSize = True
        Me.CBZCANH2.Checked = True
        Me.CBZCANH2.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CBZCANH2.Location = New System.Drawing.Point(10, 0)
        Me.CBZCANH2.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.CBZCANH2.Name = "CBZCANH2"
        Me.CBZCANH2.Size = New System.Drawing.Size(15, 14)
        Me.CBZCANH2.TabIndex = 0
        Me.CBZCANH2.UseVisualStyleBackColor = True
        '
        'LZCANH2H
        '
        Me.LZCANH2H.AutoSize = True
        Me.LZCANH2H.Location = New System.Drawing.Point(98, 21)
        Me.LZCANH2H.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LZCANH2H.Name = "LZCANH2H"
        Me.LZCANH2H.Size = New System.Drawing.Size(31, 13)
        Me.LZCANH2H.TabIndex = 11
        Me.LZCANH2H.Text = "Hielo"
        '
        'LZCANH2T
        '
        Me.LZCANH2T.AutoSize = True
        Me.LZCANH2T.Location = New System.Drawing.Point(8, 21)
        Me.LZCANH2T.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LZCANH2T.Name = "LZCANH2T"
        Me.LZCANH2T.Size = New System.Drawing.Size(37, 13)
        Me.LZCANH2T.TabIndex = 10
        Me.LZCANH2T.Text = "Temp."
        '
        'TBZCANH2T
        '
        Me.TBZCANH2T.Location = New System.Drawing.Point(8, 42)
        Me.TBZCANH2T.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TBZCANH2T.Name = "TBZCANH2T"
        Me.TBZCANH2T.Size = New System.Drawing.Size(35, 20)
        Me.TBZCANH2T.TabIndex = 1
        Me.TBZCANH2T.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TBZCANH2V
        '
        Me.TBZCANH2V.Location = New System.Drawing.Point(52, 42)
        Me.TBZCANH2V.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TBZCANH2V.Name = "TBZCANH2V"
        Me.TBZCANH2V.Size = New System.Drawing.Size(35, 20)
        Me.TBZCANH2V.TabIndex = 2
        Me.TBZCANH2V.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TBZCANH2H
        '
        Me.TBZCANH2H.Location = New System.Drawing.Point(98, 42)
        Me.TBZCANH2H.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TBZCANH2H.Name = "TBZCANH2H"
        Me.TBZCANH2H.Size = New System.Drawing.Size(35, 20)
        Me.TBZCANH2H.TabIndex = 3
        Me.TBZCANH2H.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'GBZCANH1
        '
        Me.GBZCANH1.Controls.Add(Me.LZCANH1V)
        Me.GBZCANH1.Controls.Add(Me.LZCANH1H)
        Me.GBZCANH1.Controls.Add(Me.LZCANH1T)
        Me.GBZCANH1.Controls.Add(Me.TBZCANH1V)
        Me.GBZCANH1.Controls.Add(Me.TBZCANH1H)
        Me.GBZCANH1.Controls.Add(Me.TBZCANH1T)
        Me.GBZCANH1.Controls.Add(Me.CBZCANH1)
        Me.GBZCANH1.Location = New System.Drawing.Point(4, 23)
        Me.GBZCANH1.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.GBZCANH1.Name = "GBZCANH1"
        Me.GBZCANH1.Padding = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.GBZCANH1.Size = New System.Drawing.Size(138, 100)
        Me.GBZCANH1.TabIndex = 0
        Me.GBZCANH1.TabStop = False
        Me.GBZCANH1.Text = "      1º Hipótesis "
        '
        'LZCANH1V
        '
        Me.LZCANH1V.AutoSize = True
        Me.LZCANH1V.Location = New System.Drawing.Point(51, 21)
        Me.LZCANH1V.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LZCANH1V.Name = "LZCANH1V"
        Me.LZCANH1V.Size = New System.Drawing.Size(37, 13)
        Me.LZCANH1V.TabIndex = 12
        Me.LZCANH1V.Text = "Viento"
        '
        'LZCANH1H
        '
        Me.LZCANH1H.AutoSize = True
        Me.LZCANH1H.Location = New System.Drawing.Point(98, 21)
        Me.LZCANH1H.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LZCANH1H.Name = "LZCANH1H"
        Me.LZCANH1H.Size = New System.Drawing.Size(31, 13)
        Me.LZCANH1H.TabIndex = 11
        Me.LZCANH1H.Text = "Hielo"
        '
        'LZCANH1T
        '
        Me.LZCANH1T.AutoSize = True
        Me.LZCANH1T.Location = New System.Drawing.Point(8, 21)
        Me.LZCANH1T.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LZCANH1T.Name = "LZCANH1T"
        Me.LZCANH1T.Size = New System.Drawing.Size(37, 13)
        Me.LZCANH1T.TabIndex = 10
        Me.LZCANH1T.Text = "Temp."
        '
        'TBZCANH1V
        '
        Me.TBZCANH1V.Location = New System.Drawing.Point(52, 42)
        Me.TBZCANH1V.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TBZCANH1V.Name = "TBZCANH1V"
        Me.TBZCANH1V.Size = New System.Drawing.Size(35, 20)
        Me.TBZCANH1V.TabIndex = 2
        Me.TBZCANH1V.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TBZCANH1H
        '
        Me.TBZCANH1H.Location = New System.Drawing.Point(98, 42)
        Me.TBZCANH1H.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TBZCANH1H.Name = "TBZCANH1H"
        Me.TBZCANH1H.Size = New System.Drawing.Size(35, 20)
        Me.TBZCANH1H.TabIndex = 3
        Me.TBZCANH1H.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TBZCANH1T
        '
        Me.TBZCANH1T.Location = New System.Drawing.Point(8, 42)
        Me.TBZCANH1T.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TBZCANH1T.Name = "TBZCANH1T"
        Me.TBZCANH1T.Size = New System.Drawing.Size(35, 20)
        Me.TBZCANH1T.TabIndex = 1
        Me.TBZCANH1T.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'CBZCANH1
        '
        Me.CBZCANH1.AutoSize = True
        Me.CBZCANH1.Checked = True
        Me.CBZCANH1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CBZCANH1.Location = New System.Drawing.Point(10, 0)
        Me.CBZCANH1.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.CBZCANH1.Name = "CBZCANH1"
        Me.CBZCANH1.Size = New System.Drawing.Size(15, 14)
        Me.CBZCANH1.TabIndex = 0
        Me.CBZCANH1.UseVisualStyleBackColor = True
        '
        'GBAmarreZonaC
        '
        Me.GBAmarreZonaC.Controls.Add(Me.GBZCAMH4)
        Me.GBAmarreZonaC.Controls.Add(Me.GBZCAMH3)
        Me.GBAmarreZonaC.Controls.Add(Me.GBZCAMH2)
        Me.GBAmarreZonaC.Controls.Add(Me.GBZCAMH1)
        Me.GBAmarreZonaC.Location = New System.Drawing.Point(7, 143)
        Me.GBAmarreZonaC.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.GBAmarreZonaC.Name = "GBAmarreZonaC"
        Me.GBAmarreZonaC.Padding = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.GBAmarreZonaC.Size = New System.Drawing.Size(591, 130)
        Me.GBAmarreZonaC.TabIndex = 1
        Me.GBAmarreZonaC.TabStop = False
        Me.GBAmarreZonaC.Text = " Amarre "
        '
        'GBZCAMH4
        '
        Me.GBZCAMH4.Controls.Add(Me.TBZCAMH4Cond)
        Me.GBZCAMH4.Controls.Add(Me.LZCAMH4Cond)
        Me.GBZCAMH4.Controls.Add(Me.LZCAMH4HT)
        Me.GBZCAMH4.Controls.Add(Me.TBZCAMH4HT)
        Me.GBZCAMH4.Controls.Add(Me.LZCAMH4V)
        Me.GBZCAMH4.Controls.Add(Me.LZCAMH4H)
        Me.GBZCAMH4.Controls.Add(Me.LZCAMH4T)
        Me.GBZCAMH4.Controls.Add(Me.TBZCAMH4V)
        Me.GBZCAMH4.Controls.Add(Me.TBZCAMH4H)
        Me.GBZCAMH4.Controls.Add(Me.TBZCAMH4T)
        Me.GBZCAMH4.Controls.Add(Me.CBZCAMH4)
        Me.GBZCAMH4.Location = New System.Drawing.Point(432, 23)
        Me.GBZCAMH4.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.GBZCAMH4.Name = "GBZCAMH4"
        Me.GBZCAMH4.Padding = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.GBZCAMH4.Size = New System.Drawing.Size(138, 100)
        Me.GBZCAMH4.TabIndex = 3
        Me.GBZCAMH4.TabStop = False
        Me.GBZCAMH4.Text = "      4º Hipótesis "
        '
        'TBZCAMH4Cond
        '
        Me.TBZCAMH4Cond.Location = New System.Drawing.Point(77, 74)
        Me.TBZCAMH4Cond.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TBZCAMH4Cond.Name = "TBZCAMH4Cond"
        Me.TBZCAMH4Cond.Size = New System.Drawing.Size(54, 20)
        Me.TBZCAMH4Cond.TabIndex = 5
        Me.TBZCAMH4Cond.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LZCAMH4Cond
        '
        Me.LZCAMH4Cond.AutoSize = True
        Me.LZCAMH4Cond.Location = New System.Drawing.Point(75, 58)
        Me.LZCAMH4Cond.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LZCAMH4Cond.Name = "LZCAMH4Cond"
        Me.LZCAMH4Cond.Size = New System.Drawing.Size(62, 13)
        Me.LZCAMH4Cond.TabIndex = 16
        Me.LZCAMH4Cond.Text = "Cond. (% T)"
        '
        'LZCAMH4HT
        '
        Me.LZCAMH4HT.AutoSize = True
        Me.LZCAMH4HT.Location = New System.Drawing.Point(5, 58)
        Me.LZCAMH4HT.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LZCAMH4HT.Name = "LZCAMH4HT"
        Me.LZCAMH4HT.Size = New System.Drawing.Size(55, 13)
        Me.LZCAMH4HT.TabIndex = 15
        Me.LZCAMH4HT.Text = "H.T. (% T)"
        '
        'TBZCAMH4HT
        '
        Me.TBZCAMH4HT.Location = New System.Drawing.Point(8, 74)
        Me.TBZCAMH4HT.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TBZCAMH4HT.Name = "TBZCAMH4HT"
        Me.TBZCAMH4HT.Size = New System.Drawing.Size(54, 20)
        Me.TBZCAMH4HT.TabIndex = 4
        Me.TBZCAMH4HT.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LZCAMH4V
        '
        Me.LZCAMH4V.AutoSize = True
        Me.LZCAMH4V.Location = New System.Drawing.Point(51, 21)
        Me.LZCAMH4V.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LZCAMH4V.Name = "LZCAMH4V"
        Me.LZCAMH4V.Size = New System.Drawing.Size(37, 13)
        Me.LZCAMH4V.TabIndex = 12
        Me.LZCAMH4V.Text = "Viento"
        '
        'LZCAMH4H
        '
        Me.LZCAMH4H.AutoSize = True
        Me.LZCAMH4H.Location = New System.Drawing.Point(98, 21)
        Me.LZCAMH4H.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LZCAMH4H.Name = "LZCAMH4H"
        Me.LZCAMH4H.Size = New System.Drawing.Size(31, 13)
        Me.LZCAMH4H.TabIndex = 11
        Me.LZCAMH4H.Text = "Hielo"
        '
        'LZCAMH4T
        '
        Me.LZCAMH4T.AutoSize = True
        Me.LZCAMH4T.Location = New System.Drawing.Point(8, 21)
        Me.LZCAMH4T.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LZCAMH4T.Name = "LZCAMH4T"
        Me.LZCAMH4T.Size = New System.Drawing.Size(37, 13)
        Me.LZCAMH4T.TabIndex = 10
        Me.LZCAMH4T.Text = "Temp."
        '
        'TBZCAMH4V
        '
        Me.TBZCAMH4V.Location = New System.Drawing.Point(53, 37)
        Me.TBZCAMH4V.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TBZCAMH4V.Name = "TBZCAMH4V"
        Me.TBZCAMH4V.Size = New System.Drawing.Size(35, 20)
        Me.TBZCAMH4V.TabIndex = 2
        Me.TBZCAMH4V.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TBZCAMH4H
        '
        Me.TBZCAMH4H.Location = New System.Drawing.Point(98, 37)
        Me.TBZCAMH4H.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TBZCAMH4H.Name = "TBZCAMH4H"
        Me.TBZCAMH4H.Size = New System.Drawing.Size(35, 20)
        Me.TBZCAMH4H.TabIndex = 3
        Me.TBZCAMH4H.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TBZCAMH4T
        '
        Me.TBZCAMH4T.Location = New System.Drawing.Point(8, 37)
        Me.TBZCAMH4T.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TBZCAMH4T.Name = "TBZCAMH4T"
        Me.TBZCAMH4T.Size = New System.Drawing.Size(35, 20)
        Me.TBZCAMH4T.TabIndex = 1
        Me.TBZCAMH4T.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'CBZCAMH4
        '
        Me.CBZCAMH4.AutoSize = True
        Me.CBZCAMH4.Checked = True
        Me.CBZCAMH4.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CBZCAMH4.Location = New System.Drawing.Point(10, 0)
        Me.CBZCAMH4.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.CBZCAMH4.Name = "CBZCAMH4"
        Me.CBZCAMH4.Size = New System.Drawing.Size(15, 14)
        Me.CBZCAMH4.TabIndex = 0
        Me.CBZCAMH4.UseVisualStyleBackColor = True
        '
        'GBZCAMH3
        '
        Me.GBZCAMH3.Controls.Add(Me.TBZCAMH3Cond)
        Me.GBZCAMH3.Controls.Add(Me.LZCAMH3Cond)
        Me.GBZCAMH3.Controls.Add(Me.LZCAMH3HT)
        Me.GBZCAMH3.Controls.Add(Me.TBZCAMH3HT)
        Me.GBZCAMH3.Controls.Add(Me.LZCAMH3V)
        Me.GBZCAMH3.Controls.Add(Me.LZCAMH3H)
        Me.GBZCAMH3.Controls.Add(Me.LZCAMH3T)
        Me.GBZCAMH3.Controls.Add(Me.TBZCAMH3V)
        Me.GBZCAMH3.Controls.Add(Me.TBZCAMH3H)
        Me.GBZCAMH3.Controls.Add(Me.TBZCAMH3T)
        Me.GBZCAMH3.Controls.Add(Me.CBZCAMH3)
        Me.GBZCAMH3.Location = New System.Drawing.Point(290, 23)
        Me.GBZCAMH3.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.GBZCAMH3.Name = "GBZCAMH3"
        Me.GBZCAMH3.Padding = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.GBZCAMH3.Size = New System.Drawing.Size(138, 100)
        Me.GBZCAMH3.TabIndex = 2
        Me.GBZCAMH3.TabStop = False
        Me.GBZCAMH3.Text = "      3º Hipótesis "
        '
        'TBZCAMH3Cond
        '
        Me.TBZCAMH3Cond.Location = New System.Drawing.Point(77, 74)
        Me.TBZCAMH3Cond.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TBZCAMH3Cond.Name = "TBZCAMH3Cond"
        Me.TBZCAMH3Cond.Size = New System.Drawing.Size(54, 20)
        Me.TBZCAMH3Cond.TabIndex = 5
        Me.TBZCAMH3Cond.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LZCAMH3Cond
        '
        Me.LZCAMH3Cond.AutoSize = True
        Me.LZCAMH3Cond.Location = New System.Drawing.Point(75, 58)
        Me.LZCAMH3Cond.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LZCAMH3Cond.Name = "LZCAMH3Cond"
        Me.LZCAMH3Cond.Size = New System.Drawing.Size(62, 13)
        Me.LZCAMH3Cond.TabIndex = 16
        Me.LZCAMH3Cond.Text = "Cond. (% T)"
        '
        'LZCAMH3HT
        '
        Me.LZCAMH3HT.AutoSize = True
        Me.LZCAMH3HT.Location = New System.Drawing.Point(5, 58)
        Me.LZCAMH3HT.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LZCAMH3HT.Name = "LZCAMH3HT"
        Me.LZCAMH3HT.Size = New System.Drawing.Size(55, 13)
        Me.LZCAMH3HT.TabIndex = 15
        Me.LZCAMH3HT.Text = "H.T. (% T)"
        '
        'TBZCAMH3HT
        '
        Me.TBZCAMH3HT.Location = New System.Drawing.Point(8, 74)
        Me.TBZCAMH3HT.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TBZCAMH3HT.Name = "TBZCAMH3HT"
        Me.TBZCAMH3HT.Size = New System.Drawing.Size(54, 20)
        Me.TBZCAMH3HT.TabIndex = 4
        Me.TBZCAMH3HT.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LZCAMH3V
        '
        Me.LZCAMH3V.AutoSize = True
        Me.LZCAMH3V.Location = New System.Drawing.Point(51, 21)
        Me.LZCAMH3V.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LZCAMH3V.Name = "LZCAMH3V"
        Me.LZCAMH3V.Size = New System.Drawing.Size(37, 13)
        Me.LZCAMH3V.TabIndex = 12
        Me.LZCAMH3V.Text = "Viento"
        '
        'LZCAMH3H
        '
        Me.LZCAMH3H.AutoSize = True
        Me.LZCAMH3H.Location = New System.Drawing.Point(98, 21)
        Me.LZCAMH3H.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LZCAMH3H.Name = "LZCAMH3H"
        Me.LZCAMH3H.Size = New System.Drawing.Size(31, 13)
        Me.LZCAMH3H.TabIndex = 11
        Me.LZCAMH3H.Text = "Hielo"
        '
        'LZCAMH3T
        '
        Me.LZCAMH3T.AutoSize = True
        Me.LZCAMH3T.Location = New System.Drawing.Point(8, 21)
        Me.LZCAMH3T.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LZCAMH3T.Name = "LZCAMH3T"
        Me.LZCAMH3T.Size = New System.Drawing.Size(37, 13)
        Me.LZCAMH3T.TabIndex = 10
        Me.LZCAMH3T.Text = "Temp."
        '
        'TBZCAMH3V
        '
        Me.TBZCAMH3V.Location = New System.Drawing.Point(53, 37)
        Me.TBZCAMH3V.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TBZCAMH3V.Name = "TBZCAMH3V"
        Me.TBZCAMH3V.Size = New System.Drawing.Size(35, 20)
        Me.TBZCAMH3V.TabIndex = 2
        Me.TBZCAMH3V.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TBZCAMH3H
        '
        Me.TBZCAMH3H.Location = New System.Drawing.Point(98, 37)
        Me.TBZCAMH3H.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TBZCAMH3H.Name = "TBZCAMH3H"
        Me.TBZCAMH3H.Size = New System.Drawing.Size(35, 20)
        Me.TBZCAMH3H.TabIndex = 3
        Me.TBZCAMH3H.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TBZCAMH3T
        '
        Me.TBZCAMH3T.Location = New System.Drawing.Point(8, 37)
        Me.TBZCAMH3T.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TBZCAMH3T.Name = "TBZCAMH3T"
        Me.TBZCAMH3T.Size = New System.Drawing.Size(35, 20)
        Me.TBZCAMH3T.TabIndex = 1
        Me.TBZCAMH3T.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'CBZCAMH3
        '
        Me.CBZCAMH3.AutoSize = True
        Me.CBZCAMH3.Checked = True
        Me.CBZCAMH3.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CBZCAMH3.Location = New System.Drawing.Point(10, 0)
        Me.CBZCAMH3.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.CBZCAMH3.Name = "CBZCAMH3"
        Me.CBZCAMH3.Size = New System.Drawing.Size(15, 14)
        Me.CBZCAMH3.TabIndex = 0
        Me.CBZCAMH3.UseVisualStyleBackColor = True
        '
        'GBZCAMH2
        '
        Me.GBZCAMH2.Controls.Add(Me.LZCAMH2V)
        Me.GBZCAMH2.Controls.Add(Me.CBZCAMH2)
        Me.GBZCAMH2.Controls.Add(Me.LZCAMH2H)
        Me.GBZCAMH2.Controls.Add(Me.LZCAMH2T)
        Me.GBZCAMH2.Controls.Add(Me.TBZCAMH2T)
        Me.GBZCAMH2.Controls.Add(Me.TBZCAMH2V)
        Me.GBZCAMH2.Controls.Add(Me.TBZCAMH2H)
        Me.GBZCAMH2.Location = New System.Drawing.Point(147, 23)
        Me.GBZCAMH2.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.GBZCAMH2.Name = "GBZCAMH2"
        Me.GBZCAMH2.Padding = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.GBZCAMH2.Size = New System.Drawing.Size(138, 100)
        Me.GBZCAMH2.TabIndex = 1
        Me.GBZCAMH2.TabStop = False
        Me.GBZCAMH2.Text = "      2º Hipótesis "
        '
        'LZCAMH2V
        '
        Me.LZCAMH2V.AutoSize = True
        Me.LZCAMH2V.Location = New System.Drawing.Point(51, 21)
        Me.LZCAMH2V.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LZCAMH2V.Name = "LZCAMH2V"
        Me.LZCAMH2V.Size = New System.Drawing.Size(37, 13)
        Me.LZCAMH2V.TabIndex = 12
        Me.LZCAMH2V.Text = "Viento"
        '
        'CBZCAMH2
        '
        Me.CBZCAMH2.AutoSize = True
        Me.CBZCAMH2.Checked = True
        Me.CBZCAMH2.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CBZCAMH2.Location = New System.Drawing.Point(10, 0)
        Me.CBZCAMH2.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.CBZCAMH2.Name = "CBZCAMH2"
        Me.CBZCAMH2.Size = New System.Drawing.Size(15, 14)
        Me.CBZCAMH2.TabIndex = 0
        Me.CBZCAMH2.UseVisualStyleBackColor = True
        '
        'LZCAMH2H
        '
        Me.LZCAMH2H.AutoSize = True
        Me.LZCAMH2H.Location = New System.Drawing.Point(98, 21)
        Me.LZCAMH2H.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LZCAMH2H.Name = "LZCAMH2H"
        Me.LZCAMH2H.Size = New System.Drawing.Size(31, 13)
        Me.LZCAMH2H.TabIndex = 11
        Me.LZCAMH2H.Text = "Hielo"
        '
        'LZCAMH2T
        '
        Me.LZCAMH2T.AutoSize = True
        Me.LZCAMH2T.Location = New System.Drawing.Point(8, 21)
        Me.LZCAMH2T.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LZCAMH2T.Name = "LZCAMH2T"
        Me.LZCAMH2T.Size = New System.Drawing.Size(37, 13)
        Me.LZCAMH2T.TabIndex = 10
        Me.LZCAMH2T.Text = "Temp."
        '
        'TBZCAMH2T
        '
        Me.TBZCAMH2T.Location = New System.Drawing.Point(8, 42)
        Me.TBZCAMH2T.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TBZCAMH2T.Name = "TBZCAMH2T"
        Me.TBZCAMH2T.Size = New System.Drawing.Size(35, 20)
        Me.TBZCAMH2T.TabIndex = 1
        Me.TBZCAMH2T.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TBZCAMH2V
        '
        Me.TBZCAMH2V.Location = New System.Drawing.Point(52, 42)
        Me.TBZCAMH2V.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TBZCAMH2V.Name = "TBZCAMH2V"
        Me.TBZCAMH2V.Size = New System.Drawing.Size(35, 20)
        Me.TBZCAMH2V.TabIndex = 2
        Me.TBZCAMH2V.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TBZCAMH2H
        '
        Me.TBZCAMH2H.Location = New System.Drawing.Point(98, 42)
        Me.TBZCAMH2H.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TBZCAMH2H.Name = "TBZCAMH2H"
        Me.TBZCAMH2H.Size = New System.Drawing.Size(35, 20)
        Me.TBZCAMH2H.TabIndex = 3
        Me.TBZCAMH2H.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'GBZCAMH1
        '
        Me.GBZCAMH1.Controls.Add(Me.LZCAMH1V)
        Me.GBZCAMH1.Controls.Add(Me.LZCAMH1H)
        Me.GBZCAMH1.Controls.Add(Me.LZCAMH1T)
        Me.GBZCAMH1.Controls.Add(Me.TBZCAMH1V)
        Me.GBZCAMH1.Controls.Add(Me.TBZCAMH1H)
        Me.GBZCAMH1.Controls.Add(Me.TBZCAMH1T)
        Me.GBZCAMH1.Controls.Add(Me.CBZCAMH1)
        Me.GBZCAMH1.Location = New System.Drawing.Point(4, 23)
        Me.GBZCAMH1.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.GBZCAMH1.Name = "GBZCAMH1"
        Me.GBZCAMH1.Padding = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.GBZCAMH1.Size = New System.Drawing.Size(138, 100)
        Me.GBZCAMH1.TabIndex = 0
        Me.GBZCAMH1.TabStop = False
        Me.GBZCAMH1.Text = "      1º Hipótesis "
        '
        'LZCAMH1V
        '
        Me.LZCAMH1V.AutoSize = True
        Me.LZCAMH1V.Location = New System.Drawing.Point(51, 21)
        Me.LZCAMH1V.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LZCAMH1V.Name = "LZCAMH1V"
    End Sub
End Class
