Partial Class FCondicionesHipotesisDeCalculo
    Inherits System.Windows.Forms.Form

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        Me.LZAAMH3V.Size = New System.Drawing.Size(37, 13)
        Me.LZAAMH3V.TabIndex = 12
        Me.LZAAMH3V.Text = "Viento"
        '
        'LZAAMH3H
        '
        Me.LZAAMH3H.AutoSize = True
        Me.LZAAMH3H.Location = New System.Drawing.Point(98, 21)
        Me.LZAAMH3H.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LZAAMH3H.Name = "LZAAMH3H"
        Me.LZAAMH3H.Size = New System.Drawing.Size(31, 13)
        Me.LZAAMH3H.TabIndex = 11
        Me.LZAAMH3H.Text = "Hielo"
        '
        'LZAAMH3T
        '
        Me.LZAAMH3T.AutoSize = True
        Me.LZAAMH3T.Location = New System.Drawing.Point(8, 21)
        Me.LZAAMH3T.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LZAAMH3T.Name = "LZAAMH3T"
        Me.LZAAMH3T.Size = New System.Drawing.Size(37, 13)
        Me.LZAAMH3T.TabIndex = 10
        Me.LZAAMH3T.Text = "Temp."
        '
        'TBZAAMH3V
        '
        Me.TBZAAMH3V.Location = New System.Drawing.Point(53, 37)
        Me.TBZAAMH3V.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TBZAAMH3V.Name = "TBZAAMH3V"
        Me.TBZAAMH3V.Size = New System.Drawing.Size(35, 20)
        Me.TBZAAMH3V.TabIndex = 2
        Me.TBZAAMH3V.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TBZAAMH3H
        '
        Me.TBZAAMH3H.Location = New System.Drawing.Point(98, 37)
        Me.TBZAAMH3H.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TBZAAMH3H.Name = "TBZAAMH3H"
        Me.TBZAAMH3H.Size = New System.Drawing.Size(35, 20)
        Me.TBZAAMH3H.TabIndex = 3
        Me.TBZAAMH3H.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TBZAAMH3T
        '
        Me.TBZAAMH3T.Location = New System.Drawing.Point(8, 37)
        Me.TBZAAMH3T.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TBZAAMH3T.Name = "TBZAAMH3T"
        Me.TBZAAMH3T.Size = New System.Drawing.Size(35, 20)
        Me.TBZAAMH3T.TabIndex = 1
        Me.TBZAAMH3T.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'CBZAAMH3
        '
        Me.CBZAAMH3.AutoSize = True
        Me.CBZAAMH3.Checked = True
        Me.CBZAAMH3.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CBZAAMH3.Location = New System.Drawing.Point(10, 0)
        Me.CBZAAMH3.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.CBZAAMH3.Name = "CBZAAMH3"
        Me.CBZAAMH3.Size = New System.Drawing.Size(15, 14)
        Me.CBZAAMH3.TabIndex = 0
        Me.CBZAAMH3.UseVisualStyleBackColor = True
        '
        'GBZAAMH2
        '
        Me.GBZAAMH2.Controls.Add(Me.LZAAMH2V)
        Me.GBZAAMH2.Controls.Add(Me.CBZAAMH2)
        Me.GBZAAMH2.Controls.Add(Me.LZAAMH2H)
        Me.GBZAAMH2.Controls.Add(Me.LZAAMH2T)
        Me.GBZAAMH2.Controls.Add(Me.TBZAAMH2T)
        Me.GBZAAMH2.Controls.Add(Me.TBZAAMH2V)
        Me.GBZAAMH2.Controls.Add(Me.TBZAAMH2H)
        Me.GBZAAMH2.Location = New System.Drawing.Point(147, 23)
        Me.GBZAAMH2.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.GBZAAMH2.Name = "GBZAAMH2"
        Me.GBZAAMH2.Padding = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.GBZAAMH2.Size = New System.Drawing.Size(138, 100)
        Me.GBZAAMH2.TabIndex = 1
        Me.GBZAAMH2.TabStop = False
        Me.GBZAAMH2.Text = "      2º Hipótesis "
        '
        'LZAAMH2V
        '
        Me.LZAAMH2V.AutoSize = True
        Me.LZAAMH2V.Location = New System.Drawing.Point(51, 21)
        Me.LZAAMH2V.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LZAAMH2V.Name = "LZAAMH2V"
        Me.LZAAMH2V.Size = New System.Drawing.Size(37, 13)
        Me.LZAAMH2V.TabIndex = 12
        Me.LZAAMH2V.Text = "Viento"
        '
        'CBZAAMH2
        '
        Me.CBZAAMH2.AutoSize = True
        Me.CBZAAMH2.Checked = True
        Me.CBZAAMH2.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CBZAAMH2.Location = New System.Drawing.Point(10, 0)
        Me.CBZAAMH2.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.CBZAAMH2.Name = "CBZAAMH2"
        Me.CBZAAMH2.Size = New System.Drawing.Size(15, 14)
        Me.CBZAAMH2.TabIndex = 0
        Me.CBZAAMH2.UseVisualStyleBackColor = True
        '
        'LZAAMH2H
        '
        Me.LZAAMH2H.AutoSize = True
        Me.LZAAMH2H.Location = New System.Drawing.Point(98, 21)
        Me.LZAAMH2H.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LZAAMH2H.Name = "LZAAMH2H"
        Me.LZAAMH2H.Size = New System.Drawing.Size(31, 13)
        Me.LZAAMH2H.TabIndex = 11
        Me.LZAAMH2H.Text = "Hielo"
        '
        'LZAAMH2T
        '
        Me.LZAAMH2T.AutoSize = True
        Me.LZAAMH2T.Location = New System.Drawing.Point(8, 21)
        Me.LZAAMH2T.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LZAAMH2T.Name = "LZAAMH2T"
        Me.LZAAMH2T.Size = New System.Drawing.Size(37, 13)
        Me.LZAAMH2T.TabIndex = 10
        Me.LZAAMH2T.Text = "Temp."
        '
        'TBZAAMH2T
        '
        Me.TBZAAMH2T.Location = New System.Drawing.Point(8, 42)
        Me.TBZAAMH2T.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TBZAAMH2T.Name = "TBZAAMH2T"
        Me.TBZAAMH2T.Size = New System.Drawing.Size(35, 20)
        Me.TBZAAMH2T.TabIndex = 1
        Me.TBZAAMH2T.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TBZAAMH2V
        '
        Me.TBZAAMH2V.Location = New System.Drawing.Point(52, 42)
        Me.TBZAAMH2V.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TBZAAMH2V.Name = "TBZAAMH2V"
        Me.TBZAAMH2V.Size = New System.Drawing.Size(35, 20)
        Me.TBZAAMH2V.TabIndex = 2
        Me.TBZAAMH2V.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TBZAAMH2H
        '
        Me.TBZAAMH2H.Location = New System.Drawing.Point(98, 42)
        Me.TBZAAMH2H.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TBZAAMH2H.Name = "TBZAAMH2H"
        Me.TBZAAMH2H.Size = New System.Drawing.Size(35, 20)
        Me.TBZAAMH2H.TabIndex = 3
        Me.TBZAAMH2H.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'GBZAAMH1
        '
        Me.GBZAAMH1.Controls.Add(Me.LZAAMH1V)
        Me.GBZAAMH1.Controls.Add(Me.LZAAMH1H)
        Me.GBZAAMH1.Controls.Add(Me.LZAAMH1T)
        Me.GBZAAMH1.Controls.Add(Me.TBZAAMH1V)
        Me.GBZAAMH1.Controls.Add(Me.TBZAAMH1H)
        Me.GBZAAMH1.Controls.Add(Me.TBZAAMH1T)
        Me.GBZAAMH1.Controls.Add(Me.CBZAAMH1)
        Me.GBZAAMH1.Location = New System.Drawing.Point(4, 23)
        Me.GBZAAMH1.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.GBZAAMH1.Name = "GBZAAMH1"
        Me.GBZAAMH1.Padding = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.GBZAAMH1.Size = New System.Drawing.Size(138, 100)
        Me.GBZAAMH1.TabIndex = 0
        Me.GBZAAMH1.TabStop = False
        Me.GBZAAMH1.Text = "      1º Hipótesis "
        '
        'LZAAMH1V
        '
        Me.LZAAMH1V.AutoSize = True
        Me.LZAAMH1V.Location = New System.Drawing.Point(51, 21)
        Me.LZAAMH1V.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LZAAMH1V.Name = "LZAAMH1V"
        Me.LZAAMH1V.Size = New System.Drawing.Size(37, 13)
        Me.LZAAMH1V.TabIndex = 12
        Me.LZAAMH1V.Text = "Viento"
        '
        'LZAAMH1H
        '
        Me.LZAAMH1H.AutoSize = True
        Me.LZAAMH1H.Location = New System.Drawing.Point(98, 21)
        Me.LZAAMH1H.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LZAAMH1H.Name = "LZAAMH1H"
        Me.LZAAMH1H.Size = New System.Drawing.Size(31, 13)
        Me.LZAAMH1H.TabIndex = 11
        Me.LZAAMH1H.Text = "Hielo"
        '
        'LZAAMH1T
        '
        Me.LZAAMH1T.AutoSize = True
        Me.LZAAMH1T.Location = New System.Drawing.Point(8, 21)
        Me.LZAAMH1T.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LZAAMH1T.Name = "LZAAMH1T"
        Me.LZAAMH1T.Size = New System.Drawing.Size(37, 13)
        Me.LZAAMH1T.TabIndex = 10
        Me.LZAAMH1T.Text = "Temp."
        '
        'TBZAAMH1V
        '
        Me.TBZAAMH1V.Location = New System.Drawing.Point(52, 42)
        Me.TBZAAMH1V.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TBZAAMH1V.Name = "TBZAAMH1V"
        Me.TBZAAMH1V.Size = New System.Drawing.Size(35, 20)
        Me.TBZAAMH1V.TabIndex = 2
        Me.TBZAAMH1V.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TBZAAMH1H
        '
        Me.TBZAAMH1H.Location = New System.Drawing.Point(98, 42)
        Me.TBZAAMH1H.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TBZAAMH1H.Name = "TBZAAMH1H"
        Me.TBZAAMH1H.Size = New System.Drawing.Size(35, 20)
        Me.TBZAAMH1H.TabIndex = 3
        Me.TBZAAMH1H.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TBZAAMH1T
        '
        Me.TBZAAMH1T.Location = New System.Drawing.Point(8, 42)
        Me.TBZAAMH1T.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TBZAAMH1T.Name = "TBZAAMH1T"
        Me.TBZAAMH1T.Size = New System.Drawing.Size(35, 20)
        Me.TBZAAMH1T.TabIndex = 1
        Me.TBZAAMH1T.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'CBZAAMH1
        '
        Me.CBZAAMH1.AutoSize = True
        Me.CBZAAMH1.Checked = True
        Me.CBZAAMH1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CBZAAMH1.Location = New System.Drawing.Point(10, 0)
        Me.CBZAAMH1.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.CBZAAMH1.Name = "CBZAAMH1"
        Me.CBZAAMH1.Size = New System.Drawing.Size(15, 14)
        Me.CBZAAMH1.TabIndex = 0
        Me.CBZAAMH1.UseVisualStyleBackColor = True
        '
        'GBSuspensiónZonaA
        '
        Me.GBSuspensiónZonaA.Controls.Add(Me.GBZASH4)
        Me.GBSuspensiónZonaA.Controls.Add(Me.GBZASH3)
        Me.GBSuspensiónZonaA.Controls.Add(Me.GBZASH2)
        Me.GBSuspensiónZonaA.Controls.Add(Me.GBZASH1)
        Me.GBSuspensiónZonaA.Location = New System.Drawing.Point(7, 8)
        Me.GBSuspensiónZonaA.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.GBSuspensiónZonaA.Name = "GBSuspensiónZonaA"
        Me.GBSuspensiónZonaA.Padding = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.GBSuspensiónZonaA.Size = New System.Drawing.Size(591, 130)
        Me.GBSuspensiónZonaA.TabIndex = 0
        Me.GBSuspensiónZonaA.TabStop = False
        Me.GBSuspensiónZonaA.Text = " Suspensión "
        '
        'GBZASH4
        '
        Me.GBZASH4.Controls.Add(Me.TBZASH4Cond)
        Me.GBZASH4.Controls.Add(Me.LZASH4Cond)
        Me.GBZASH4.Controls.Add(Me.LZASH4HT)
        Me.GBZASH4.Controls.Add(Me.TBZASH4HT)
        Me.GBZASH4.Controls.Add(Me.LZASH4V)
        Me.GBZASH4.Controls.Add(Me.LZASH4H)
        Me.GBZASH4.Controls.Add(Me.LZASH4T)
        Me.GBZASH4.Controls.Add(Me.TBZASH4V)
        Me.GBZASH4.Controls.Add(Me.TBZASH4H)
        Me.GBZASH4.Controls.Add(Me.TBZASH4T)
        Me.GBZASH4.Controls.Add(Me.CBZASH4)
        Me.GBZASH4.Location = New System.Drawing.Point(432, 23)
        Me.GBZASH4.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.GBZASH4.Name = "GBZASH4"
        Me.GBZASH4.Padding = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.GBZASH4.Size = New System.Drawing.Size(138, 100)
        Me.GBZASH4.TabIndex = 3
        Me.GBZASH4.TabStop = False
        Me.GBZASH4.Text = "      4º Hipótesis "
        '
        'TBZASH4Cond
        '
        Me.TBZASH4Cond.Location = New System.Drawing.Point(77, 74)
        Me.TBZASH4Cond.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TBZASH4Cond.Name = "TBZASH4Cond"
        Me.TBZASH4Cond.Size = New System.Drawing.Size(54, 20)
        Me.TBZASH4Cond.TabIndex = 5
        Me.TBZASH4Cond.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LZASH4Cond
        '
        Me.LZASH4Cond.AutoSize = True
        Me.LZASH4Cond.Location = New System.Drawing.Point(75, 58)
        Me.LZASH4Cond.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LZASH4Cond.Name = "LZASH4Cond"
        Me.LZASH4Cond.Size = New System.Drawing.Size(62, 13)
        Me.LZASH4Cond.TabIndex = 16
        Me.LZASH4Cond.Text = "Cond. (% T)"
        '
        'LZASH4HT
        '
        Me.LZASH4HT.AutoSize = True
        Me.LZASH4HT.Location = New System.Drawing.Point(5, 58)
        Me.LZASH4HT.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LZASH4HT.Name = "LZASH4HT"
        Me.LZASH4HT.Size = New System.Drawing.Size(55, 13)
        Me.LZASH4HT.TabIndex = 15
        Me.LZASH4HT.Text = "H.T. (% T)"
        '
        'TBZASH4HT
        '
        Me.TBZASH4HT.Location = New System.Drawing.Point(8, 74)
        Me.TBZASH4HT.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TBZASH4HT.Name = "TBZASH4HT"
        Me.TBZASH4HT.Size = New System.Drawing.Size(54, 20)
        Me.TBZASH4HT.TabIndex = 4
        Me.TBZASH4HT.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LZASH4V
        '
        Me.LZASH4V.AutoSize = True
        Me.LZASH4V.Location = New System.Drawing.Point(51, 21)
        Me.LZASH4V.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LZASH4V.Name = "LZASH4V"
        Me.LZASH4V.Size = New System.Drawing.Size(37, 13)
        Me.LZASH4V.TabIndex = 12
        Me.LZASH4V.Text = "Viento"
        '
        'LZASH4H
        '
        Me.LZASH4H.AutoSize = True
        Me.LZASH4H.Location = New System.Drawing.Point(98, 21)
        Me.LZASH4H.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LZASH4H.Name = "LZASH4H"
        Me.LZASH4H.Size = New System.Drawing.Size(31, 13)
        Me.LZASH4H.TabIndex = 11
        Me.LZASH4H.Text = "Hielo"
        '
        'LZASH4T
        '
        Me.LZASH4T.AutoSize = True
        Me.LZASH4T.Location = New System.Drawing.Point(8, 21)
        Me.LZASH4T.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LZASH4T.Name = "LZASH4T"
        Me.LZASH4T.Size = New System.Drawing.Size(37, 13)
        Me.LZASH4T.TabIndex = 10
        Me.LZASH4T.Text = "Temp."
        '
        'TBZASH4V
        '
        Me.TBZASH4V.Location = New System.Drawing.Point(53, 37)
        Me.TBZASH4V.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TBZASH4V.Name = "TBZASH4V"
        Me.TBZASH4V.Size = New System.Drawing.Size(35, 20)
        Me.TBZASH4V.TabIndex = 2
        Me.TBZASH4V.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TBZASH4H
        '
        Me.TBZASH4H.Location = New System.Drawing.Point(98, 37)
        Me.TBZASH4H.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TBZASH4H.Name = "TBZASH4H"
        Me.TBZASH4H.Size = New System.Drawing.Size(35, 20)
        Me.TBZASH4H.TabIndex = 3
        Me.TBZASH4H.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TBZASH4T
        '
        Me.TBZASH4T.Location = New System.Drawing.Point(8, 37)
        Me.TBZASH4T.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TBZASH4T.Name = "TBZASH4T"
        Me.TBZASH4T.Size = New System.Drawing.Size(35, 20)
        Me.TBZASH4T.TabIndex = 1
        Me.TBZASH4T.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'CBZASH4
        '
        Me.CBZASH4.AutoSize = True
        Me.CBZASH4.Checked = True
        Me.CBZASH4.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CBZASH4.Location = New System.Drawing.Point(10, 0)
        Me.CBZASH4.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.CBZASH4.Name = "CBZASH4"
        Me.CBZASH4.Size = New System.Drawing.Size(15, 14)
        Me.CBZASH4.TabIndex = 0
        Me.CBZASH4.UseVisualStyleBackColor = True
        '
        'GBZASH3
        '
        Me.GBZASH3.Controls.Add(Me.TBZASH3Cond)
        Me.GBZASH3.Controls.Add(Me.LZASH3Cond)
        Me.GBZASH3.Controls.Add(Me.LZASH3HT)
        Me.GBZASH3.Controls.Add(Me.TBZASH3HT)
        Me.GBZASH3.Controls.Add(Me.LZASH3V)
        Me.GBZASH3.Controls.Add(Me.LZASH3H)
        Me.GBZASH3.Controls.Add(Me.LZASH3T)
        Me.GBZASH3.Controls.Add(Me.TBZASH3V)
        Me.GBZASH3.Controls.Add(Me.TBZASH3H)
        Me.GBZASH3.Controls.Add(Me.TBZASH3T)
        Me.GBZASH3.Controls.Add(Me.CBZASH3)
        Me.GBZASH3.Location = New System.Drawing.Point(290, 23)
        Me.GBZASH3.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.GBZASH3.Name = "GBZASH3"
        Me.GBZASH3.Padding = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.GBZASH3.Size = New System.Drawing.Size(138, 100)
        Me.GBZASH3.TabIndex = 2
        Me.GBZASH3.TabStop = False
        Me.GBZASH3.Tag = "0"
        Me.GBZASH3.Text = "      3º Hipótesis "
        '
        'TBZASH3Cond
        '
        Me.TBZASH3Cond.Location = New System.Drawing.Point(77, 74)
        Me.TBZASH3Cond.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TBZASH3Cond.Name = "TBZASH3Cond"
        Me.TBZASH3Cond.Size = New System.Drawing.Size(54, 20)
        Me.TBZASH3Cond.TabIndex = 5
        Me.TBZASH3Cond.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LZASH3Cond
        '
        Me.LZASH3Cond.AutoSize = True
        Me.LZASH3Cond.Location = New System.Drawing.Point(75, 58)
        Me.LZASH3Cond.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LZASH3Cond.Name = "LZASH3Cond"
        Me.LZASH3Cond.Size = New System.Drawing.Size(62, 13)
        Me.LZASH3Cond.TabIndex = 16
        Me.LZASH3Cond.Tag = "0"
        Me.LZASH3Cond.Text = "Cond. (% T)"
        '
        'LZASH3HT
        '
        Me.LZASH3HT.AutoSize = True
        Me.LZASH3HT.Location = New System.Drawing.Point(5, 58)
        Me.LZASH3HT.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LZASH3HT.Name = "LZASH3HT"
        Me.LZASH3HT.Size = New System.Drawing.Size(55, 13)
        Me.LZASH3HT.TabIndex = 15
        Me.LZASH3HT.Tag = "0"
        Me.LZASH3HT.Text = "H.T. (% T)"
        '
        'TBZASH3HT
        '
        Me.TBZASH3HT.Location = New System.Drawing.Point(8, 74)
        Me.TBZASH3HT.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TBZASH3HT.Name = "TBZASH3HT"
        Me.TBZASH3HT.Size = New System.Drawing.Size(54, 20)
        Me.TBZASH3HT.TabIndex = 4
        Me.TBZASH3HT.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LZASH3V
        '
        Me.LZASH3V.AutoSize = True
        Me.LZASH3V.Location = New System.Drawing.Point(51, 21)
        Me.LZASH3V.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LZASH3V.Name = "LZASH3V"
        Me.LZASH3V.Size = New System.Drawing.Size(37, 13)
        Me.LZASH3V.TabIndex = 12
        Me.LZASH3V.Tag = "0"
        Me.LZASH3V.Text = "Viento"
        '
        'LZASH3H
        '
        Me.LZASH3H.AutoSize = True
        Me.LZASH3H.Location = New System.Drawing.Point(98, 21)
        Me.LZASH3H.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LZASH3H.Name = "LZASH3H"
        Me.LZASH3H.Size = New System.Drawing.Size(31, 13)
        Me.LZASH3H.TabIndex = 11
        Me.LZASH3H.Tag = "0"
        Me.LZASH3H.Text = "Hielo"
        '
        'LZASH3T
        '
        Me.LZASH3T.AutoSize = True
        Me.LZASH3T.Location = New System.Drawing.Point(8, 21)
        Me.LZASH3T.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LZASH3T.Name = "LZASH3T"
        Me.LZASH3T.Size = New System.Drawing.Size(37, 13)
        Me.LZASH3T.TabIndex = 10
        Me.LZASH3T.Tag = "0"
        Me.LZASH3T.Text = "Temp."
        '
        'TBZASH3V
        '
        Me.TBZASH3V.Location = New System.Drawing.Point(53, 37)
        Me.TBZASH3V.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TBZASH3V.Name = "TBZASH3V"
        Me.TBZASH3V.Size = New System.Drawing.Size(35, 20)
        Me.TBZASH3V.TabIndex = 2
        Me.TBZASH3V.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TBZASH3H
        '
        Me.TBZASH3H.Location = New System.Drawing.Point(98, 37)
        Me.TBZASH3H.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TBZASH3H.Name = "TBZASH3H"
        Me.TBZASH3H.Size = New System.Drawing.Size(35, 20)
        Me.TBZASH3H.TabIndex = 3
        Me.TBZASH3H.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TBZASH3T
        '
        Me.TBZASH3T.Location = New System.Drawing.Point(8, 37)
        Me.TBZASH3T.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TBZASH3T.Name = "TBZASH3T"
        Me.TBZASH3T.Size = New System.Drawing.Size(35, 20)
        Me.TBZASH3T.TabIndex = 1
        Me.TBZASH3T.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'CBZASH3
        '
        Me.CBZASH3.AutoSize = True
        Me.CBZASH3.Checked = True
        Me.CBZASH3.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CBZASH3.Location = New System.Drawing.Point(10, 0)
        Me.CBZASH3.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.CBZASH3.Name = "CBZASH3"
        Me.CBZASH3.Size = New System.Drawing.Size(15, 14)
        Me.CBZASH3.TabIndex = 0
        Me.CBZASH3.Tag = "0"
        Me.CBZASH3.UseVisualStyleBackColor = True
        '
        'GBZASH2
        '
        Me.GBZASH2.Controls.Add(Me.LZASH2V)
        Me.GBZASH2.Controls.Add(Me.CBZASH2)
        Me.GBZASH2.Controls.Add(Me.LZASH2H)
        Me.GBZASH2.Controls.Add(Me.LZASH2T)
        Me.GBZASH2.Controls.Add(Me.TBZASH2T)
        Me.GBZASH2.Controls.Add(Me.TBZASH2V)
        Me.GBZASH2.Controls.Add(Me.TBZASH2H)
        Me.GBZASH2.Location = New System.Drawing.Point(147, 23)
        Me.GBZASH2.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.GBZASH2.Name = "GBZASH2"
        Me.GBZASH2.Padding = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.GBZASH2.Size = New System.Drawing.Size(138, 100)
        Me.GBZASH2.TabIndex = 1
        Me.GBZASH2.TabStop = False
        Me.GBZASH2.Tag = "0"
        Me.GBZASH2.Text = "      2º Hipótesis "
        '
        'LZASH2V
        '
        Me.LZASH2V.AutoSize = True
        Me.LZASH2V.Location = New System.Drawing.Point(51, 21)
        Me.LZASH2V.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LZASH2V.Name = "LZASH2V"
        Me.LZASH2V.Size = New System.Drawing.Size(37, 13)
        Me.LZASH2V.TabIndex = 0
        Me.LZASH2V.Tag = "0"
        Me.LZASH2V.Text = "Viento"
        '
        'CBZASH2
        '
        Me.CBZASH2.AutoSize = True
        Me.CBZASH2.Checked = True
        Me.CBZASH2.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CBZASH2.Location = New System.Drawing.Point(10, 0)
        Me.CBZASH2.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.CBZASH2.Name = "CBZASH2"
        Me.CBZASH2.Size = New System.Drawing.Size(15, 14)
        Me.CBZASH2.TabIndex = 0
        Me.CBZASH2.Tag = "0"
        Me.CBZASH2.UseVisualStyleBackColor = True
        '
        'LZASH2H
        '
        Me.LZASH2H.AutoSize = True
        Me.LZASH2H.Location = New System.Drawing.Point(98, 21)
        Me.LZASH2H.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LZASH2H.Name = "LZASH2H"
        Me.LZASH2H.Size = New System.Drawing.Size(31, 13)
        Me.LZASH2H.TabIndex = 0
        Me.LZASH2H.Tag = "0"
        Me.LZASH2H.Text = "Hielo"
        '
        'LZASH2T
        '
        Me.LZASH2T.AutoSize = True
        Me.LZASH2T.Location = New System.Drawing.Point(8, 21)
        Me.LZASH2T.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LZASH2T.Name = "LZASH2T"
        Me.LZASH2T.Size = New System.Drawing.Size(37, 13)
        Me.LZASH2T.TabIndex = 0
        Me.LZASH2T.Tag = "0"
        Me.LZASH2T.Text = "Temp."
        '
        'TBZASH2T
        '
        Me.TBZASH2T.Location = New System.Drawing.Point(8, 42)
        Me.TBZASH2T.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TBZASH2T.Name = "TBZASH2T"
        Me.TBZASH2T.Size = New System.Drawing.Size(35, 20)
        Me.TBZASH2T.TabIndex = 1
        Me.TBZASH2T.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TBZASH2V
        '
        Me.TBZASH2V.Location = New System.Drawing.Point(52, 42)
        Me.TBZASH2V.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TBZASH2V.Name = "TBZASH2V"
        Me.TBZASH2V.Size = New System.Drawing.Size(35, 20)
        Me.TBZASH2V.TabIndex = 2
        Me.TBZASH2V.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TBZASH2H
        '
        Me.TBZASH2H.Location = New System.Drawing.Point(98, 42)
        Me.TBZASH2H.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TBZASH2H.Name = "TBZASH2H"
        Me.TBZASH2H.Size = New System.Drawing.Size(35, 20)
        Me.TBZASH2H.TabIndex = 3
        Me.TBZASH2H.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'GBZASH1
        '
        Me.GBZASH1.Controls.Add(Me.LZASH1V)
        Me.GBZASH1.Controls.Add(Me.LZASH1H)
        Me.GBZASH1.Controls.Add(Me.LZASH1T)
        Me.GBZASH1.Controls.Add(Me.TBZASH1V)
        Me.GBZASH1.Controls.Add(Me.TBZASH1H)
        Me.GBZASH1.Controls.Add(Me.TBZASH1T)
        Me.GBZASH1.Controls.Add(Me.CBZASH1)
        Me.GBZASH1.Location = New System.Drawing.Point(4, 23)
        Me.GBZASH1.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.GBZASH1.Name = "GBZASH1"
        Me.GBZASH1.Padding = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.GBZASH1.Size = New System.Drawing.Size(138, 100)
        Me.GBZASH1.TabIndex = 0
        Me.GBZASH1.TabStop = False
        Me.GBZASH1.Tag = "0"
        Me.GBZASH1.Text = "      1º Hipótesis "
        '
        'LZASH1V
        '
        Me.LZASH1V.AutoSize = True
        Me.LZASH1V.Location = New System.Drawing.Point(51, 21)
        Me.LZASH1V.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LZASH1V.Name = "LZASH1V"
        Me.LZASH1V.Size = New System.Drawing.Size(37, 13)
        Me.LZASH1V.TabIndex = 0
        Me.LZASH1V.Tag = "0"
        Me.LZASH1V.Text = "Viento"
        '
        'LZASH1H
        '
        Me.LZASH1H.AutoSize = True
        Me.LZASH1H.Location = New System.Drawing.Point(98, 21)
        Me.LZASH1H.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LZASH1H.Name = "LZASH1H"
        Me.LZASH1H.Size = New System.Drawing.Size(31, 13)
        Me.LZASH1H.TabIndex = 0
        Me.LZASH1H.Tag = "0"
        Me.LZASH1H.Text = "Hielo"
        '
        'LZASH1T
        '
        Me.LZASH1T.AutoSize = True
        Me.LZASH1T.Location = New System.Drawing.Point(8, 21)
        Me.LZASH1T.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LZASH1T.Name = "LZASH1T"
        Me.LZASH1T.Size = New System.Drawing.Size(37, 13)
        Me.LZASH1T.TabIndex = 0
        Me.LZASH1T.Tag = "0"
        Me.LZASH1T.Text = "Temp."
        '
        'TBZASH1V
        '
        Me.TBZASH1V.Location = New System.Drawing.Point(52, 42)
        Me.TBZASH1V.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TBZASH1V.Name = "TBZASH1V"
        Me.TBZASH1V.Size = New System.Drawing.Size(35, 20)
        Me.TBZASH1V.TabIndex = 2
        Me.TBZASH1V.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TBZASH1H
        '
        Me.TBZASH1H.Location = New System.Drawing.Point(98, 42)
        Me.TBZASH1H.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TBZASH1H.Name = "TBZASH1H"
        Me.TBZASH1H.Size = New System.Drawing.Size(35, 20)
        Me.TBZASH1H.TabIndex = 3
        Me.TBZASH1H.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TBZASH1T
        '
        Me.TBZASH1T.Location = New System.Drawing.Point(8, 42)
        Me.TBZASH1T.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TBZASH1T.Name = "TBZASH1T"
        Me.TBZASH1T.Size = New System.Drawing.Size(35, 20)
        Me.TBZASH1T.TabIndex = 1
        Me.TBZASH1T.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'CBZASH1
        '
        Me.CBZASH1.AutoSize = True
        Me.CBZASH1.Checked = True
        Me.CBZASH1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CBZASH1.Location = New System.Drawing.Point(10, 0)
        Me.CBZASH1.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.CBZASH1.Name = "CBZASH1"
        Me.CBZASH1.Size = New System.Drawing.Size(15, 14)
        Me.CBZASH1.TabIndex = 0
        Me.CBZASH1.Tag = "0"
        Me.CBZASH1.UseVisualStyleBackColor = True
        '
        'TabZonaB
        '
        Me.TabZonaB.Controls.Add(Me.GBFinDeLineaZonaB)
        Me.TabZonaB.Controls.Add(Me.GBAnclajeZonaB)
        Me.TabZonaB.Controls.Add(Me.GBAmarreZonaB)
        Me.TabZonaB.Controls.Add(Me.GBSuspensiónZonaB)
        Me.TabZonaB.Location = New System.Drawing.Point(4, 22)
        Me.TabZonaB.Name = "TabZonaB"
        Me.TabZonaB.Padding = New System.Windows.Forms.Padding(3, 3, 3, 3)
        Me.TabZonaB.Size = New System.Drawing.Size(602, 549)
        Me.TabZonaB.TabIndex = 1
        Me.TabZonaB.Text = "Zona B"
        Me.TabZonaB.UseVisualStyleBackColor = True
        '
        'GBFinDeLineaZonaB
        '
        Me.GBFinDeLineaZonaB.Controls.Add(Me.GBZBFLH4)
        Me.GBFinDeLineaZonaB.Controls.Add(Me.GBZBFLH3)
        Me.GBFinDeLineaZonaB.Controls.Add(Me.GBZBFLH2)
        Me.GBFinDeLineaZonaB.Controls.Add(Me.GBZBFLH1)
        Me.GBFinDeLineaZonaB.Location = New System.Drawing.Point(7, 413)
        Me.GBFinDeLineaZonaB.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.GBFinDeLineaZonaB.Name = "GBFinDeLineaZonaB"
        Me.GBFinDeLineaZonaB.Padding = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.GBFinDeLineaZonaB.Size = New System.Drawing.Size(591, 130)
        Me.GBFinDeLineaZonaB.TabIndex = 3
        Me.GBFinDeLineaZonaB.TabStop = False
        Me.GBFinDeLineaZonaB.Text = " Fin de línea "
        '
        'GBZBFLH4
        '
        Me.GBZBFLH4.Controls.Add(Me.TBZBFLH4Cond)
        Me.GBZBFLH4.Controls.Add(Me.LZBFLH4Cond)
        Me.GBZBFLH4.Controls.Add(Me.LZBFLH4HT)
        Me.GBZBFLH4.Controls.Add(Me.TBZBFLH4HT)
        Me.GBZBFLH4.Controls.Add(Me.LZBFLH4V)
        Me.GBZBFLH4.Controls.Add(Me.LZBFLH4H)
        Me.GBZBFLH4.Controls.Add(Me.LZBFLH4T)
        Me.GBZBFLH4.Controls.Add(Me.TBZBFLH4V)
        Me.GBZBFLH4.Controls.Add(Me.TBZBFLH4H)
        Me.GBZBFLH4.Controls.Add(Me.TBZBFLH4T)
        Me.GBZBFLH4.Controls.Add(Me.CBZBFLH4)
        Me.GBZBFLH4.Location = New System.Drawing.Point(432, 23)
        Me.GBZBFLH4.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.GBZBFLH4.Name = "GBZBFLH4"
        Me.GBZBFLH4.Padding = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.GBZBFLH4.Size = New System.Drawing.Size(138, 100)
        Me.GBZBFLH4.TabIndex = 3
        Me.GBZBFLH4.TabStop = False
        Me.GBZBFLH4.Text = "      4º Hipótesis "
        '
        'TBZBFLH4Cond
        '
        Me.TBZBFLH4Cond.Location = New System.Drawing.Point(77, 74)
        Me.TBZBFLH4Cond.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TBZBFLH4Cond.Name = "TBZBFLH4Cond"
        Me.TBZBFLH4Cond.Size = New System.Drawing.Size(54, 20)
        Me.TBZBFLH4Cond.TabIndex = 5
        Me.TBZBFLH4Cond.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LZBFLH4Cond
        '
        Me.LZBFLH4Cond.AutoSize = True
        Me.LZBFLH4Cond.Location = New System.Drawing.Point(75, 58)
        Me.LZBFLH4Cond.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LZBFLH4Cond.Name = "LZBFLH4Cond"
        Me.LZBFLH4Cond.Size = New System.Drawing.Size(62, 13)
        Me.LZBFLH4Cond.TabIndex = 16
        Me.LZBFLH4Cond.Text = "Cond. (% T)"
        '
        'LZBFLH4HT
        '
        Me.LZBFLH4HT.AutoSize = True
        Me.LZBFLH4HT.Location = New System.Drawing.Point(5, 58)
        Me.LZBFLH4HT.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LZBFLH4HT.Name = "LZBFLH4HT"
        Me.LZBFLH4HT.Size = New System.Drawing.Size(55, 13)
        Me.LZBFLH4HT.TabIndex = 15
        Me.LZBFLH4HT.Text = "H.T. (% T)"
        '
        'TBZBFLH4HT
        '
        Me.TBZBFLH4HT.Location = New System.Drawing.Point(8, 74)
        Me.TBZBFLH4HT.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TBZBFLH4HT.Name = "TBZBFLH4HT"
        Me.TBZBFLH4HT.Size = New System.Drawing.Size(54, 20)
        Me.TBZBFLH4HT.TabIndex = 4
        Me.TBZBFLH4HT.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LZBFLH4V
        '
        Me.LZBFLH4V.AutoSize = True
        Me.LZBFLH4V.Location = New System.Drawing.Point(51, 21)
        Me.LZBFLH4V.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LZBFLH4V.Name = "LZBFLH4V"
        Me.LZBFLH4V.Size = New System.Drawing.Size(37, 13)
        Me.LZBFLH4V.TabIndex = 12
        Me.LZBFLH4V.Text = "Viento"
        '
        'LZBFLH4H
        '
        Me.LZBFLH4H.AutoSize = True
        Me.LZBFLH4H.Location = New System.Drawing.Point(98, 21)
        Me.LZBFLH4H.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LZBFLH4H.Name = "LZBFLH4H"
        Me.LZBFLH4H.Size = New System.Drawing.Size(31, 13)
        Me.LZBFLH4H.TabIndex = 11
        Me.LZBFLH4H.Text = "Hielo"
        '
        'LZBFLH4T
        '
        Me.LZBFLH4T.AutoSize = True
        Me.LZBFLH4T.Location = New System.Drawing.Point(8, 21)
        Me.LZBFLH4T.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LZBFLH4T.Name = "LZBFLH4T"
        Me.LZBFLH4T.Size = New System.Drawing.Size(37, 13)
        Me.LZBFLH4T.TabIndex = 10
        Me.LZBFLH4T.Text = "Temp."
        '
        'TBZBFLH4V
        '
        Me.TBZBFLH4V.Location = New System.Drawing.Point(53, 37)
        Me.TBZBFLH4V.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TBZBFLH4V.Name = "TBZBFLH4V"
        Me.TBZBFLH4V.Size = New System.Drawing.Size(35, 20)
        Me.TBZBFLH4V.TabIndex = 2
        Me.TBZBFLH4V.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TBZBFLH4H
        '
        Me.TBZBFLH4H.Location = New System.Drawing.Point(98, 37)
        Me.TBZBFLH4H.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TBZBFLH4H.Name = "TBZBFLH4H"
        Me.TBZBFLH4H.Size = New System.Drawing.Size(35, 20)
        Me.TBZBFLH4H.TabIndex = 3
        Me.TBZBFLH4H.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TBZBFLH4T
        '
        Me.TBZBFLH4T.Location = New System.Drawing.Point(8, 37)
        Me.TBZBFLH4T.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TBZBFLH4T.Name = "TBZBFLH4T"
        Me.TBZBFLH4T.Size = New System.Drawing.Size(35, 20)
        Me.TBZBFLH4T.TabIndex = 1
        Me.TBZBFLH4T.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'CBZBFLH4
        '
        Me.CBZBFLH4.AutoSize = True
        Me.CBZBFLH4.Checked = True
        Me.CBZBFLH4.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CBZBFLH4.Location = New System.Drawing.Point(10, 0)
        Me.CBZBFLH4.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.CBZBFLH4.Name = "CBZBFLH4"
        Me.CBZBFLH4.Size = New System.Drawing.Size(15, 14)
        Me.CBZBFLH4.TabIndex = 0
        Me.CBZBFLH4.UseVisualStyleBackColor = True
        '
        'GBZBFLH3
        '
        Me.GBZBFLH3.Controls.Add(Me.TBZBFLH3Cond)
        Me.GBZBFLH3.Controls.Add(Me.LZBFLH3Cond)
        Me.GBZBFLH3.Controls.Add(Me.LZBFLH3HT)
        Me.GBZBFLH3.Controls.Add(Me.TBZBFLH3HT)
        Me.GBZBFLH3.Controls.Add(Me.LZBFLH3V)
        Me.GBZBFLH3.Controls.Add(Me.LZBFLH3H)
        Me.GBZBFLH3.Controls.Add(Me.LZBFLH3T)
        Me.GBZBFLH3.Controls.Add(Me.TBZBFLH3V)
        Me.GBZBFLH3.Controls.Add(Me.TBZBFLH3H)
        Me.GBZBFLH3.Controls.Add(Me.TBZBFLH3T)
        Me.GBZBFLH3.Controls.Add(Me.CBZBFLH3)
        Me.GBZBFLH3.Location = New System.Drawing.Point(290, 23)
        Me.GBZBFLH3.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.GBZBFLH3.Name = "GBZBFLH3"
        Me.GBZBFLH3.Padding = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.GBZBFLH3.Size = New System.Drawing.Size(138, 100)
        Me.GBZBFLH3.TabIndex = 2
        Me.GBZBFLH3.TabStop = False
        Me.GBZBFLH3.Text = "      3º Hipótesis "
        '
        'TBZBFLH3Cond
        '
        Me.TBZBFLH3Cond.Location = New System.Drawing.Point(77, 74)
        Me.TBZBFLH3Cond.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TBZBFLH3Cond.Name = "TBZBFLH3Cond"
        Me.TBZBFLH3Cond.Size = New System.Drawing.Size(54, 20)
        Me.TBZBFLH3Cond.TabIndex = 5
        Me.TBZBFLH3Cond.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LZBFLH3Cond
        '
        Me.LZBFLH3Cond.AutoSize = True
        Me.LZBFLH3Cond.Location = New System.Drawing.Point(75, 58)
        Me.LZBFLH3Cond.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LZBFLH3Cond.Name = "LZBFLH3Cond"
        Me.LZBFLH3Cond.Size = New System.Drawing.Size(62, 13)
        Me.LZBFLH3Cond.TabIndex = 16
        Me.LZBFLH3Cond.Text = "Cond. (% T)"
        '
        'LZBFLH3HT
        '
        Me.LZBFLH3HT.AutoSize = True
        Me.LZBFLH3HT.Location = New System.Drawing.Point(5, 58)
        Me.LZBFLH3HT.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LZBFLH3HT.Name = "LZBFLH3HT"
        Me.LZBFLH3HT.Size = New System.Drawing.Size(55, 13)
        Me.LZBFLH3HT.TabIndex = 15
        Me.LZBFLH3HT.Text = "H.T. (% T)"
        '
        'TBZBFLH3HT
        '
        Me.TBZBFLH3HT.Location = New System.Drawing.Point(8, 74)
        Me.TBZBFLH3HT.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TBZBFLH3HT.Name = "TBZBFLH3HT"
        Me.TBZBFLH3HT.Size = New System.Drawing.Size(54, 20)
        Me.TBZBFLH3HT.TabIndex = 4
        Me.TBZBFLH3HT.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LZBFLH3V
        '
        Me.LZBFLH3V.AutoSize = True
        Me.LZBFLH3V.Location = New System.Drawing.Point(51, 21)
        Me.LZBFLH3V.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LZBFLH3V.Name = "LZBFLH3V"
        Me.LZBFLH3V.Size = New System.Drawing.Size(37, 13)
        Me.LZBFLH3V.TabIndex = 12
        Me.LZBFLH3V.Text = "Viento"
        '
        'LZBFLH3H
        '
        Me.LZBFLH3H.AutoSize = True
        Me.LZBFLH3H.Location = New System.Drawing.Point(98, 21)
        Me.LZBFLH3H.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LZBFLH3H.Name = "LZBFLH3H"
        Me.LZBFLH3H.Size = New System.Drawing.Size(31, 13)
        Me.LZBFLH3H.TabIndex = 11
        Me.LZBFLH3H.Text = "Hielo"
        '
        'LZBFLH3T
        '
        Me.LZBFLH3T.AutoSize = True
        Me.LZBFLH3T.Location = New System.Drawing.Point(8, 21)
        Me.LZBFLH3T.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LZBFLH3T.Name = "LZBFLH3T"
        Me.LZBFLH3T.Size = New System.Drawing.Size(37, 13)
        Me.LZBFLH3T.TabIndex = 10
        Me.LZBFLH3T.Text = "Temp."
        '
        'TBZBFLH3V
        '
        Me.TBZBFLH3V.Location = New System.Drawing.Point(53, 37)
        Me.TBZBFLH3V.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TBZBFLH3V.Name = "TBZBFLH3V"
        Me.TBZBFLH3V.Size = New System.Drawing.Size(35, 20)
        Me.TBZBFLH3V.TabIndex = 2
        Me.TBZBFLH3V.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TBZBFLH3H
        '
        Me.TBZBFLH3H.Location = New System.Drawing.Point(98, 37)
        Me.TBZBFLH3H.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TBZBFLH3H.Name = "TBZBFLH3H"
    End Sub
End Class
