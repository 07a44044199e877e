Partial Class FCondicionesHipotesisDeCalculo
    Inherits System.Windows.Forms.Form

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart7()
        Me.LZCAMH1V.Size = New System.Drawing.Size(37, 13)
        Me.LZCAMH1V.TabIndex = 12
        Me.LZCAMH1V.Text = "Viento"
        '
        'LZCAMH1H
        '
        Me.LZCAMH1H.AutoSize = True
        Me.LZCAMH1H.Location = New System.Drawing.Point(98, 21)
        Me.LZCAMH1H.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LZCAMH1H.Name = "LZCAMH1H"
        Me.LZCAMH1H.Size = New System.Drawing.Size(31, 13)
        Me.LZCAMH1H.TabIndex = 11
        Me.LZCAMH1H.Text = "Hielo"
        '
        'LZCAMH1T
        '
        Me.LZCAMH1T.AutoSize = True
        Me.LZCAMH1T.Location = New System.Drawing.Point(8, 21)
        Me.LZCAMH1T.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LZCAMH1T.Name = "LZCAMH1T"
        Me.LZCAMH1T.Size = New System.Drawing.Size(37, 13)
        Me.LZCAMH1T.TabIndex = 10
        Me.LZCAMH1T.Text = "Temp."
        '
        'TBZCAMH1V
        '
        Me.TBZCAMH1V.Location = New System.Drawing.Point(52, 42)
        Me.TBZCAMH1V.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TBZCAMH1V.Name = "TBZCAMH1V"
        Me.TBZCAMH1V.Size = New System.Drawing.Size(35, 20)
        Me.TBZCAMH1V.TabIndex = 2
        Me.TBZCAMH1V.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TBZCAMH1H
        '
        Me.TBZCAMH1H.Location = New System.Drawing.Point(98, 42)
        Me.TBZCAMH1H.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TBZCAMH1H.Name = "TBZCAMH1H"
        Me.TBZCAMH1H.Size = New System.Drawing.Size(35, 20)
        Me.TBZCAMH1H.TabIndex = 3
        Me.TBZCAMH1H.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TBZCAMH1T
        '
        Me.TBZCAMH1T.Location = New System.Drawing.Point(8, 42)
        Me.TBZCAMH1T.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TBZCAMH1T.Name = "TBZCAMH1T"
        Me.TBZCAMH1T.Size = New System.Drawing.Size(35, 20)
        Me.TBZCAMH1T.TabIndex = 1
        Me.TBZCAMH1T.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'CBZCAMH1
        '
        Me.CBZCAMH1.AutoSize = True
        Me.CBZCAMH1.Checked = True
        Me.CBZCAMH1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CBZCAMH1.Location = New System.Drawing.Point(10, 0)
        Me.CBZCAMH1.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.CBZCAMH1.Name = "CBZCAMH1"
        Me.CBZCAMH1.Size = New System.Drawing.Size(15, 14)
        Me.CBZCAMH1.TabIndex = 0
        Me.CBZCAMH1.UseVisualStyleBackColor = True
        '
        'GBSuspensionZonaC
        '
        Me.GBSuspensionZonaC.Controls.Add(Me.GBZCSH4)
        Me.GBSuspensionZonaC.Controls.Add(Me.GBZCSH3)
        Me.GBSuspensionZonaC.Controls.Add(Me.GBZCSH2)
        Me.GBSuspensionZonaC.Controls.Add(Me.GBZCSH1)
        Me.GBSuspensionZonaC.Location = New System.Drawing.Point(7, 8)
        Me.GBSuspensionZonaC.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.GBSuspensionZonaC.Name = "GBSuspensionZonaC"
        Me.GBSuspensionZonaC.Padding = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.GBSuspensionZonaC.Size = New System.Drawing.Size(591, 130)
        Me.GBSuspensionZonaC.TabIndex = 0
        Me.GBSuspensionZonaC.TabStop = False
        Me.GBSuspensionZonaC.Text = " Suspensión "
        '
        'GBZCSH4
        '
        Me.GBZCSH4.Controls.Add(Me.TBZCSH4Cond)
        Me.GBZCSH4.Controls.Add(Me.LZCSH4Cond)
        Me.GBZCSH4.Controls.Add(Me.LZCSH4HT)
        Me.GBZCSH4.Controls.Add(Me.TBZCSH4HT)
        Me.GBZCSH4.Controls.Add(Me.LZCSH4V)
        Me.GBZCSH4.Controls.Add(Me.LZCSH4H)
        Me.GBZCSH4.Controls.Add(Me.LZCSH4T)
        Me.GBZCSH4.Controls.Add(Me.TBZCSH4V)
        Me.GBZCSH4.Controls.Add(Me.TBZCSH4H)
        Me.GBZCSH4.Controls.Add(Me.TBZCSH4T)
        Me.GBZCSH4.Controls.Add(Me.CBZCSH4)
        Me.GBZCSH4.Location = New System.Drawing.Point(432, 23)
        Me.GBZCSH4.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.GBZCSH4.Name = "GBZCSH4"
        Me.GBZCSH4.Padding = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.GBZCSH4.Size = New System.Drawing.Size(138, 100)
        Me.GBZCSH4.TabIndex = 3
        Me.GBZCSH4.TabStop = False
        Me.GBZCSH4.Text = "      4º Hipótesis "
        '
        'TBZCSH4Cond
        '
        Me.TBZCSH4Cond.Location = New System.Drawing.Point(77, 74)
        Me.TBZCSH4Cond.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TBZCSH4Cond.Name = "TBZCSH4Cond"
        Me.TBZCSH4Cond.Size = New System.Drawing.Size(54, 20)
        Me.TBZCSH4Cond.TabIndex = 5
        Me.TBZCSH4Cond.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LZCSH4Cond
        '
        Me.LZCSH4Cond.AutoSize = True
        Me.LZCSH4Cond.Location = New System.Drawing.Point(75, 58)
        Me.LZCSH4Cond.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LZCSH4Cond.Name = "LZCSH4Cond"
        Me.LZCSH4Cond.Size = New System.Drawing.Size(62, 13)
        Me.LZCSH4Cond.TabIndex = 16
        Me.LZCSH4Cond.Text = "Cond. (% T)"
        '
        'LZCSH4HT
        '
        Me.LZCSH4HT.AutoSize = True
        Me.LZCSH4HT.Location = New System.Drawing.Point(5, 58)
        Me.LZCSH4HT.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LZCSH4HT.Name = "LZCSH4HT"
        Me.LZCSH4HT.Size = New System.Drawing.Size(55, 13)
        Me.LZCSH4HT.TabIndex = 15
        Me.LZCSH4HT.Text = "H.T. (% T)"
        '
        'TBZCSH4HT
        '
        Me.TBZCSH4HT.Location = New System.Drawing.Point(8, 74)
        Me.TBZCSH4HT.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TBZCSH4HT.Name = "TBZCSH4HT"
        Me.TBZCSH4HT.Size = New System.Drawing.Size(54, 20)
        Me.TBZCSH4HT.TabIndex = 4
        Me.TBZCSH4HT.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LZCSH4V
        '
        Me.LZCSH4V.AutoSize = True
        Me.LZCSH4V.Location = New System.Drawing.Point(51, 21)
        Me.LZCSH4V.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LZCSH4V.Name = "LZCSH4V"
        Me.LZCSH4V.Size = New System.Drawing.Size(37, 13)
        Me.LZCSH4V.TabIndex = 12
        Me.LZCSH4V.Text = "Viento"
        '
        'LZCSH4H
        '
        Me.LZCSH4H.AutoSize = True
        Me.LZCSH4H.Location = New System.Drawing.Point(98, 21)
        Me.LZCSH4H.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LZCSH4H.Name = "LZCSH4H"
        Me.LZCSH4H.Size = New System.Drawing.Size(31, 13)
        Me.LZCSH4H.TabIndex = 11
        Me.LZCSH4H.Text = "Hielo"
        '
        'LZCSH4T
        '
        Me.LZCSH4T.AutoSize = True
        Me.LZCSH4T.Location = New System.Drawing.Point(8, 21)
        Me.LZCSH4T.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LZCSH4T.Name = "LZCSH4T"
        Me.LZCSH4T.Size = New System.Drawing.Size(37, 13)
        Me.LZCSH4T.TabIndex = 10
        Me.LZCSH4T.Text = "Temp."
        '
        'TBZCSH4V
        '
        Me.TBZCSH4V.Location = New System.Drawing.Point(53, 37)
        Me.TBZCSH4V.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TBZCSH4V.Name = "TBZCSH4V"
        Me.TBZCSH4V.Size = New System.Drawing.Size(35, 20)
        Me.TBZCSH4V.TabIndex = 2
        Me.TBZCSH4V.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TBZCSH4H
        '
        Me.TBZCSH4H.Location = New System.Drawing.Point(98, 37)
        Me.TBZCSH4H.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TBZCSH4H.Name = "TBZCSH4H"
        Me.TBZCSH4H.Size = New System.Drawing.Size(35, 20)
        Me.TBZCSH4H.TabIndex = 3
        Me.TBZCSH4H.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TBZCSH4T
        '
        Me.TBZCSH4T.Location = New System.Drawing.Point(8, 37)
        Me.TBZCSH4T.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TBZCSH4T.Name = "TBZCSH4T"
        Me.TBZCSH4T.Size = New System.Drawing.Size(35, 20)
        Me.TBZCSH4T.TabIndex = 1
        Me.TBZCSH4T.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'CBZCSH4
        '
        Me.CBZCSH4.AutoSize = True
        Me.CBZCSH4.Checked = True
        Me.CBZCSH4.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CBZCSH4.Location = New System.Drawing.Point(10, 0)
        Me.CBZCSH4.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.CBZCSH4.Name = "CBZCSH4"
        Me.CBZCSH4.Size = New System.Drawing.Size(15, 14)
        Me.CBZCSH4.TabIndex = 0
        Me.CBZCSH4.UseVisualStyleBackColor = True
        '
        'GBZCSH3
        '
        Me.GBZCSH3.Controls.Add(Me.TBZCSH3Cond)
        Me.GBZCSH3.Controls.Add(Me.LZCSH3Cond)
        Me.GBZCSH3.Controls.Add(Me.LZCSH3HT)
        Me.GBZCSH3.Controls.Add(Me.TBZCSH3HT)
        Me.GBZCSH3.Controls.Add(Me.LZCSH3V)
        Me.GBZCSH3.Controls.Add(Me.LZCSH3H)
        Me.GBZCSH3.Controls.Add(Me.LZCSH3T)
        Me.GBZCSH3.Controls.Add(Me.TBZCSH3V)
        Me.GBZCSH3.Controls.Add(Me.TBZCSH3H)
        Me.GBZCSH3.Controls.Add(Me.TBZCSH3T)
        Me.GBZCSH3.Controls.Add(Me.CBZCSH3)
        Me.GBZCSH3.Location = New System.Drawing.Point(290, 23)
        Me.GBZCSH3.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.GBZCSH3.Name = "GBZCSH3"
        Me.GBZCSH3.Padding = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.GBZCSH3.Size = New System.Drawing.Size(138, 100)
        Me.GBZCSH3.TabIndex = 2
        Me.GBZCSH3.TabStop = False
        Me.GBZCSH3.Text = "      3º Hipótesis "
        '
        'TBZCSH3Cond
        '
        Me.TBZCSH3Cond.Location = New System.Drawing.Point(77, 74)
        Me.TBZCSH3Cond.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TBZCSH3Cond.Name = "TBZCSH3Cond"
        Me.TBZCSH3Cond.Size = New System.Drawing.Size(54, 20)
        Me.TBZCSH3Cond.TabIndex = 5
        Me.TBZCSH3Cond.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LZCSH3Cond
        '
        Me.LZCSH3Cond.AutoSize = True
        Me.LZCSH3Cond.Location = New System.Drawing.Point(75, 58)
        Me.LZCSH3Cond.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LZCSH3Cond.Name = "LZCSH3Cond"
        Me.LZCSH3Cond.Size = New System.Drawing.Size(62, 13)
        Me.LZCSH3Cond.TabIndex = 16
        Me.LZCSH3Cond.Text = "Cond. (% T)"
        '
        'LZCSH3HT
        '
        Me.LZCSH3HT.AutoSize = True
        Me.LZCSH3HT.Location = New System.Drawing.Point(5, 58)
        Me.LZCSH3HT.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LZCSH3HT.Name = "LZCSH3HT"
        Me.LZCSH3HT.Size = New System.Drawing.Size(55, 13)
        Me.LZCSH3HT.TabIndex = 15
        Me.LZCSH3HT.Text = "H.T. (% T)"
        '
        'TBZCSH3HT
        '
        Me.TBZCSH3HT.Location = New System.Drawing.Point(8, 74)
        Me.TBZCSH3HT.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TBZCSH3HT.Name = "TBZCSH3HT"
        Me.TBZCSH3HT.Size = New System.Drawing.Size(54, 20)
        Me.TBZCSH3HT.TabIndex = 4
        Me.TBZCSH3HT.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LZCSH3V
        '
        Me.LZCSH3V.AutoSize = True
        Me.LZCSH3V.Location = New System.Drawing.Point(51, 21)
        Me.LZCSH3V.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LZCSH3V.Name = "LZCSH3V"
        Me.LZCSH3V.Size = New System.Drawing.Size(37, 13)
        Me.LZCSH3V.TabIndex = 12
        Me.LZCSH3V.Text = "Viento"
        '
        'LZCSH3H
        '
        Me.LZCSH3H.AutoSize = True
        Me.LZCSH3H.Location = New System.Drawing.Point(98, 21)
        Me.LZCSH3H.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LZCSH3H.Name = "LZCSH3H"
        Me.LZCSH3H.Size = New System.Drawing.Size(31, 13)
        Me.LZCSH3H.TabIndex = 11
        Me.LZCSH3H.Text = "Hielo"
        '
        'LZCSH3T
        '
        Me.LZCSH3T.AutoSize = True
        Me.LZCSH3T.Location = New System.Drawing.Point(8, 21)
        Me.LZCSH3T.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LZCSH3T.Name = "LZCSH3T"
        Me.LZCSH3T.Size = New System.Drawing.Size(37, 13)
        Me.LZCSH3T.TabIndex = 10
        Me.LZCSH3T.Text = "Temp."
        '
        'TBZCSH3V
        '
        Me.TBZCSH3V.Location = New System.Drawing.Point(53, 37)
        Me.TBZCSH3V.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TBZCSH3V.Name = "TBZCSH3V"
        Me.TBZCSH3V.Size = New System.Drawing.Size(35, 20)
        Me.TBZCSH3V.TabIndex = 2
        Me.TBZCSH3V.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TBZCSH3H
        '
        Me.TBZCSH3H.Location = New System.Drawing.Point(98, 37)
        Me.TBZCSH3H.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TBZCSH3H.Name = "TBZCSH3H"
        Me.TBZCSH3H.Size = New System.Drawing.Size(35, 20)
        Me.TBZCSH3H.TabIndex = 3
        Me.TBZCSH3H.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TBZCSH3T
        '
        Me.TBZCSH3T.Location = New System.Drawing.Point(8, 37)
        Me.TBZCSH3T.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TBZCSH3T.Name = "TBZCSH3T"
        Me.TBZCSH3T.Size = New System.Drawing.Size(35, 20)
        Me.TBZCSH3T.TabIndex = 1
        Me.TBZCSH3T.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'CBZCSH3
        '
        Me.CBZCSH3.AutoSize = True
        Me.CBZCSH3.Checked = True
        Me.CBZCSH3.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CBZCSH3.Location = New System.Drawing.Point(10, 0)
        Me.CBZCSH3.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.CBZCSH3.Name = "CBZCSH3"
        Me.CBZCSH3.Size = New System.Drawing.Size(15, 14)
        Me.CBZCSH3.TabIndex = 0
        Me.CBZCSH3.UseVisualStyleBackColor = True
        '
        'GBZCSH2
        '
        Me.GBZCSH2.Controls.Add(Me.LZCSH2V)
        Me.GBZCSH2.Controls.Add(Me.CBZCSH2)
        Me.GBZCSH2.Controls.Add(Me.LZCSH2H)
        Me.GBZCSH2.Controls.Add(Me.LZCSH2T)
        Me.GBZCSH2.Controls.Add(Me.TBZCSH2T)
        Me.GBZCSH2.Controls.Add(Me.TBZCSH2V)
        Me.GBZCSH2.Controls.Add(Me.TBZCSH2H)
        Me.GBZCSH2.Location = New System.Drawing.Point(147, 23)
        Me.GBZCSH2.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.GBZCSH2.Name = "GBZCSH2"
        Me.GBZCSH2.Padding = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.GBZCSH2.Size = New System.Drawing.Size(138, 100)
        Me.GBZCSH2.TabIndex = 1
        Me.GBZCSH2.TabStop = False
        Me.GBZCSH2.Text = "      2º Hipótesis "
        '
        'LZCSH2V
        '
        Me.LZCSH2V.AutoSize = True
        Me.LZCSH2V.Location = New System.Drawing.Point(51, 21)
        Me.LZCSH2V.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LZCSH2V.Name = "LZCSH2V"
        Me.LZCSH2V.Size = New System.Drawing.Size(37, 13)
        Me.LZCSH2V.TabIndex = 12
        Me.LZCSH2V.Text = "Viento"
        '
        'CBZCSH2
        '
        Me.CBZCSH2.AutoSize = True
        Me.CBZCSH2.Checked = True
        Me.CBZCSH2.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CBZCSH2.Location = New System.Drawing.Point(10, 0)
        Me.CBZCSH2.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.CBZCSH2.Name = "CBZCSH2"
        Me.CBZCSH2.Size = New System.Drawing.Size(15, 14)
        Me.CBZCSH2.TabIndex = 0
        Me.CBZCSH2.UseVisualStyleBackColor = True
        '
        'LZCSH2H
        '
        Me.LZCSH2H.AutoSize = True
        Me.LZCSH2H.Location = New System.Drawing.Point(98, 21)
        Me.LZCSH2H.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LZCSH2H.Name = "LZCSH2H"
        Me.LZCSH2H.Size = New System.Drawing.Size(31, 13)
        Me.LZCSH2H.TabIndex = 11
        Me.LZCSH2H.Text = "Hielo"
        '
        'LZCSH2T
        '
        Me.LZCSH2T.AutoSize = True
        Me.LZCSH2T.Location = New System.Drawing.Point(8, 21)
        Me.LZCSH2T.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LZCSH2T.Name = "LZCSH2T"
        Me.LZCSH2T.Size = New System.Drawing.Size(37, 13)
        Me.LZCSH2T.TabIndex = 10
        Me.LZCSH2T.Text = "Temp."
        '
        'TBZCSH2T
        '
        Me.TBZCSH2T.Location = New System.Drawing.Point(8, 42)
        Me.TBZCSH2T.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TBZCSH2T.Name = "TBZCSH2T"
        Me.TBZCSH2T.Size = New System.Drawing.Size(35, 20)
        Me.TBZCSH2T.TabIndex = 1
        Me.TBZCSH2T.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TBZCSH2V
        '
        Me.TBZCSH2V.Location = New System.Drawing.Point(52, 42)
        Me.TBZCSH2V.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TBZCSH2V.Name = "TBZCSH2V"
        Me.TBZCSH2V.Size = New System.Drawing.Size(35, 20)
        Me.TBZCSH2V.TabIndex = 2
        Me.TBZCSH2V.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TBZCSH2H
        '
        Me.TBZCSH2H.Location = New System.Drawing.Point(98, 42)
        Me.TBZCSH2H.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TBZCSH2H.Name = "TBZCSH2H"
        Me.TBZCSH2H.Size = New System.Drawing.Size(35, 20)
        Me.TBZCSH2H.TabIndex = 3
        Me.TBZCSH2H.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'GBZCSH1
        '
        Me.GBZCSH1.Controls.Add(Me.LZCSH1V)
        Me.GBZCSH1.Controls.Add(Me.LZCSH1H)
        Me.GBZCSH1.Controls.Add(Me.LZCSH1T)
        Me.GBZCSH1.Controls.Add(Me.TBZCSH1V)
        Me.GBZCSH1.Controls.Add(Me.TBZCSH1H)
        Me.GBZCSH1.Controls.Add(Me.TBZCSH1T)
        Me.GBZCSH1.Controls.Add(Me.CBZCSH1)
        Me.GBZCSH1.Location = New System.Drawing.Point(4, 23)
        Me.GBZCSH1.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.GBZCSH1.Name = "GBZCSH1"
        Me.GBZCSH1.Padding = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.GBZCSH1.Size = New System.Drawing.Size(138, 100)
        Me.GBZCSH1.TabIndex = 0
        Me.GBZCSH1.TabStop = False
        Me.GBZCSH1.Text = "      1º Hipótesis "
        '
        'LZCSH1V
        '
        Me.LZCSH1V.AutoSize = True
        Me.LZCSH1V.Location = New System.Drawing.Point(51, 21)
        Me.LZCSH1V.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LZCSH1V.Name = "LZCSH1V"
        Me.LZCSH1V.Size = New System.Drawing.Size(37, 13)
        Me.LZCSH1V.TabIndex = 12
        Me.LZCSH1V.Text = "Viento"
        '
        'LZCSH1H
        '
        Me.LZCSH1H.AutoSize = True
        Me.LZCSH1H.Location = New System.Drawing.Point(98, 21)
        Me.LZCSH1H.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LZCSH1H.Name = "LZCSH1H"
        Me.LZCSH1H.Size = New System.Drawing.Size(31, 13)
        Me.LZCSH1H.TabIndex = 11
        Me.LZCSH1H.Text = "Hielo"
        '
        'LZCSH1T
        '
        Me.LZCSH1T.AutoSize = True
        Me.LZCSH1T.Location = New System.Drawing.Point(8, 21)
        Me.LZCSH1T.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LZCSH1T.Name = "LZCSH1T"
        Me.LZCSH1T.Size = New System.Drawing.Size(37, 13)
        Me.LZCSH1T.TabIndex = 10
        Me.LZCSH1T.Text = "Temp."
        '
        'TBZCSH1V
        '
        Me.TBZCSH1V.Location = New System.Drawing.Point(52, 42)
        Me.TBZCSH1V.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TBZCSH1V.Name = "TBZCSH1V"
        Me.TBZCSH1V.Size = New System.Drawing.Size(35, 20)
        Me.TBZCSH1V.TabIndex = 2
        Me.TBZCSH1V.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TBZCSH1H
        '
        Me.TBZCSH1H.Location = New System.Drawing.Point(98, 42)
        Me.TBZCSH1H.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TBZCSH1H.Name = "TBZCSH1H"
        Me.TBZCSH1H.Size = New System.Drawing.Size(35, 20)
        Me.TBZCSH1H.TabIndex = 3
        Me.TBZCSH1H.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TBZCSH1T
        '
        Me.TBZCSH1T.Location = New System.Drawing.Point(8, 42)
        Me.TBZCSH1T.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TBZCSH1T.Name = "TBZCSH1T"
        Me.TBZCSH1T.Size = New System.Drawing.Size(35, 20)
        Me.TBZCSH1T.TabIndex = 1
        Me.TBZCSH1T.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'CBZCSH1
        '
        Me.CBZCSH1.AutoSize = True
        Me.CBZCSH1.Checked = True
        Me.CBZCSH1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CBZCSH1.Location = New System.Drawing.Point(10, 0)
        Me.CBZCSH1.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.CBZCSH1.Name = "CBZCSH1"
        Me.CBZCSH1.Size = New System.Drawing.Size(15, 14)
        Me.CBZCSH1.TabIndex = 0
        Me.CBZCSH1.UseVisualStyleBackColor = True
        '
        'TabZonaU
        '
        Me.TabZonaU.Controls.Add(Me.GBFinDeLineaZonaU)
        Me.TabZonaU.Controls.Add(Me.GBAnclajeZonaU)
        Me.TabZonaU.Controls.Add(Me.GBAmarreZonaU)
        Me.TabZonaU.Controls.Add(Me.GBSuspensionZonaU)
        Me.TabZonaU.Location = New System.Drawing.Point(4, 22)
        Me.TabZonaU.Name = "TabZonaU"
        Me.TabZonaU.Size = New System.Drawing.Size(602, 549)
        Me.TabZonaU.TabIndex = 3
        Me.TabZonaU.Text = "Zona Usuario"
        Me.TabZonaU.UseVisualStyleBackColor = True
        '
        'GBFinDeLineaZonaU
        '
        Me.GBFinDeLineaZonaU.Controls.Add(Me.GBZUFLH4)
        Me.GBFinDeLineaZonaU.Controls.Add(Me.GBZUFLH3)
        Me.GBFinDeLineaZonaU.Controls.Add(Me.GBZUFLH2)
        Me.GBFinDeLineaZonaU.Controls.Add(Me.GBZUFLH1)
        Me.GBFinDeLineaZonaU.Location = New System.Drawing.Point(7, 413)
        Me.GBFinDeLineaZonaU.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.GBFinDeLineaZonaU.Name = "GBFinDeLineaZonaU"
        Me.GBFinDeLineaZonaU.Padding = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.GBFinDeLineaZonaU.Size = New System.Drawing.Size(591, 130)
        Me.GBFinDeLineaZonaU.TabIndex = 3
        Me.GBFinDeLineaZonaU.TabStop = False
        Me.GBFinDeLineaZonaU.Text = " Fin de línea "
        '
        'GBZUFLH4
        '
        Me.GBZUFLH4.Controls.Add(Me.TBZUFLH4Cond)
        Me.GBZUFLH4.Controls.Add(Me.LZUFLH4Cond)
        Me.GBZUFLH4.Controls.Add(Me.LZUFLH4HT)
        Me.GBZUFLH4.Controls.Add(Me.TBZUFLH4HT)
        Me.GBZUFLH4.Controls.Add(Me.LZUFLH4V)
        Me.GBZUFLH4.Controls.Add(Me.LZUFLH4H)
        Me.GBZUFLH4.Controls.Add(Me.Label213)
        Me.GBZUFLH4.Controls.Add(Me.TBZUFLH4V)
        Me.GBZUFLH4.Controls.Add(Me.TBZUFLH4H)
        Me.GBZUFLH4.Controls.Add(Me.TBZUFLH4T)
        Me.GBZUFLH4.Controls.Add(Me.CBZUFLH4)
        Me.GBZUFLH4.Location = New System.Drawing.Point(432, 23)
        Me.GBZUFLH4.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.GBZUFLH4.Name = "GBZUFLH4"
        Me.GBZUFLH4.Padding = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.GBZUFLH4.Size = New System.Drawing.Size(138, 100)
        Me.GBZUFLH4.TabIndex = 3
        Me.GBZUFLH4.TabStop = False
        Me.GBZUFLH4.Text = "      4º Hipótesis "
        '
        'TBZUFLH4Cond
        '
        Me.TBZUFLH4Cond.Location = New System.Drawing.Point(77, 74)
        Me.TBZUFLH4Cond.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TBZUFLH4Cond.Name = "TBZUFLH4Cond"
        Me.TBZUFLH4Cond.Size = New System.Drawing.Size(54, 20)
        Me.TBZUFLH4Cond.TabIndex = 5
        Me.TBZUFLH4Cond.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LZUFLH4Cond
        '
        Me.LZUFLH4Cond.AutoSize = True
        Me.LZUFLH4Cond.Location = New System.Drawing.Point(75, 58)
        Me.LZUFLH4Cond.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LZUFLH4Cond.Name = "LZUFLH4Cond"
        Me.LZUFLH4Cond.Size = New System.Drawing.Size(62, 13)
        Me.LZUFLH4Cond.TabIndex = 16
        Me.LZUFLH4Cond.Text = "Cond. (% T)"
        '
        'LZUFLH4HT
        '
        Me.LZUFLH4HT.AutoSize = True
        Me.LZUFLH4HT.Location = New System.Drawing.Point(5, 58)
        Me.LZUFLH4HT.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LZUFLH4HT.Name = "LZUFLH4HT"
        Me.LZUFLH4HT.Size = New System.Drawing.Size(55, 13)
        Me.LZUFLH4HT.TabIndex = 15
        Me.LZUFLH4HT.Text = "H.T. (% T)"
        '
        'TBZUFLH4HT
        '
        Me.TBZUFLH4HT.Location = New System.Drawing.Point(8, 74)
        Me.TBZUFLH4HT.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TBZUFLH4HT.Name = "TBZUFLH4HT"
        Me.TBZUFLH4HT.Size = New System.Drawing.Size(54, 20)
        Me.TBZUFLH4HT.TabIndex = 4
        Me.TBZUFLH4HT.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LZUFLH4V
        '
        Me.LZUFLH4V.AutoSize = True
        Me.LZUFLH4V.Location = New System.Drawing.Point(51, 21)
        Me.LZUFLH4V.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LZUFLH4V.Name = "LZUFLH4V"
        Me.LZUFLH4V.Size = New System.Drawing.Size(37, 13)
        Me.LZUFLH4V.TabIndex = 12
        Me.LZUFLH4V.Text = "Viento"
        '
        'LZUFLH4H
        '
        Me.LZUFLH4H.AutoSize = True
        Me.LZUFLH4H.Location = New System.Drawing.Point(98, 21)
        Me.LZUFLH4H.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LZUFLH4H.Name = "LZUFLH4H"
        Me.LZUFLH4H.Size = New System.Drawing.Size(31, 13)
        Me.LZUFLH4H.TabIndex = 11
        Me.LZUFLH4H.Text = "Hielo"
        '
        'Label213
        '
        Me.Label213.AutoSize = True
        Me.Label213.Location = New System.Drawing.Point(8, 21)
        Me.Label213.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label213.Name = "Label213"
        Me.Label213.Size = New System.Drawing.Size(37, 13)
        Me.Label213.TabIndex = 10
        Me.Label213.Text = "Temp."
        '
        'TBZUFLH4V
        '
        Me.TBZUFLH4V.Location = New System.Drawing.Point(53, 37)
        Me.TBZUFLH4V.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TBZUFLH4V.Name = "TBZUFLH4V"
        Me.TBZUFLH4V.Size = New System.Drawing.Size(35, 20)
        Me.TBZUFLH4V.TabIndex = 2
        Me.TBZUFLH4V.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TBZUFLH4H
        '
        Me.TBZUFLH4H.Location = New System.Drawing.Point(98, 37)
        Me.TBZUFLH4H.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TBZUFLH4H.Name = "TBZUFLH4H"
        Me.TBZUFLH4H.Size = New System.Drawing.Size(35, 20)
        Me.TBZUFLH4H.TabIndex = 3
        Me.TBZUFLH4H.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TBZUFLH4T
        '
        Me.TBZUFLH4T.Location = New System.Drawing.Point(8, 37)
        Me.TBZUFLH4T.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TBZUFLH4T.Name = "TBZUFLH4T"
        Me.TBZUFLH4T.Size = New System.Drawing.Size(35, 20)
        Me.TBZUFLH4T.TabIndex = 1
        Me.TBZUFLH4T.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'CBZUFLH4
        '
        Me.CBZUFLH4.AutoSize = True
        Me.CBZUFLH4.Checked = True
        Me.CBZUFLH4.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CBZUFLH4.Location = New System.Drawing.Point(10, 0)
        Me.CBZUFLH4.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.CBZUFLH4.Name = "CBZUFLH4"
        Me.CBZUFLH4.Size = New System.Drawing.Size(15, 14)
        Me.CBZUFLH4.TabIndex = 0
        Me.CBZUFLH4.UseVisualStyleBackColor = True
        '
        'GBZUFLH3
        '
        Me.GBZUFLH3.Controls.Add(Me.TBZUFLH3Cond)
        Me.GBZUFLH3.Controls.Add(Me.LZUFLH3Cond)
        Me.GBZUFLH3.Controls.Add(Me.LZUFLH3HT)
        Me.GBZUFLH3.Controls.Add(Me.TBZUFLH3HT)
        Me.GBZUFLH3.Controls.Add(Me.LZUFLH3V)
        Me.GBZUFLH3.Controls.Add(Me.LZUFLH3H)
        Me.GBZUFLH3.Controls.Add(Me.LZUFLH3T)
        Me.GBZUFLH3.Controls.Add(Me.TBZUFLH3V)
        Me.GBZUFLH3.Controls.Add(Me.TBZUFLH3H)
        Me.GBZUFLH3.Controls.Add(Me.TBZUFLH3T)
        Me.GBZUFLH3.Controls.Add(Me.CBZUFLH3)
        Me.GBZUFLH3.Location = New System.Drawing.Point(290, 23)
        Me.GBZUFLH3.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.GBZUFLH3.Name = "GBZUFLH3"
        Me.GBZUFLH3.Padding = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.GBZUFLH3.Size = New System.Drawing.Size(138, 100)
        Me.GBZUFLH3.TabIndex = 2
        Me.GBZUFLH3.TabStop = False
        Me.GBZUFLH3.Text = "      3º Hipótesis "
        '
        'TBZUFLH3Cond
        '
        Me.TBZUFLH3Cond.Location = New System.Drawing.Point(77, 74)
        Me.TBZUFLH3Cond.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TBZUFLH3Cond.Name = "TBZUFLH3Cond"
        Me.TBZUFLH3Cond.Size = New System.Drawing.Size(54, 20)
        Me.TBZUFLH3Cond.TabIndex = 5
        Me.TBZUFLH3Cond.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LZUFLH3Cond
        '
        Me.LZUFLH3Cond.AutoSize = True
        Me.LZUFLH3Cond.Location = New System.Drawing.Point(75, 58)
        Me.LZUFLH3Cond.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LZUFLH3Cond.Name = "LZUFLH3Cond"
        Me.LZUFLH3Cond.Size = New System.Drawing.Size(62, 13)
        Me.LZUFLH3Cond.TabIndex = 16
        Me.LZUFLH3Cond.Text = "Cond. (% T)"
        '
        'LZUFLH3HT
        '
        Me.LZUFLH3HT.AutoSize = True
        Me.LZUFLH3HT.Location = New System.Drawing.Point(5, 58)
        Me.LZUFLH3HT.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LZUFLH3HT.Name = "LZUFLH3HT"
        Me.LZUFLH3HT.Size = New System.Drawing.Size(55, 13)
        Me.LZUFLH3HT.TabIndex = 15
        Me.LZUFLH3HT.Text = "H.T. (% T)"
        '
        'TBZUFLH3HT
        '
        Me.TBZUFLH3HT.Location = New System.Drawing.Point(8, 74)
        Me.TBZUFLH3HT.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TBZUFLH3HT.Name = "TBZUFLH3HT"
        Me.TBZUFLH3HT.Size = New System.Drawing.Size(54, 20)
        Me.TBZUFLH3HT.TabIndex = 4
        Me.TBZUFLH3HT.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LZUFLH3V
        '
        Me.LZUFLH3V.AutoSize = True
        Me.LZUFLH3V.Location = New System.Drawing.Point(51, 21)
        Me.LZUFLH3V.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LZUFLH3V.Name = "LZUFLH3V"
        Me.LZUFLH3V.Size = New System.Drawing.Size(37, 13)
        Me.LZUFLH3V.TabIndex = 12
        Me.LZUFLH3V.Text = "Viento"
        '
        'LZUFLH3H
        '
        Me.LZUFLH3H.AutoSize = True
        Me.LZUFLH3H.Location = New System.Drawing.Point(98, 21)
        Me.LZUFLH3H.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LZUFLH3H.Name = "LZUFLH3H"
        Me.LZUFLH3H.Size = New System.Drawing.Size(31, 13)
        Me.LZUFLH3H.TabIndex = 11
        Me.LZUFLH3H.Text = "Hielo"
        '
        'LZUFLH3T
        '
        Me.LZUFLH3T.AutoSize = True
        Me.LZUFLH3T.Location = New System.Drawing.Point(8, 21)
        Me.LZUFLH3T.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LZUFLH3T.Name = "LZUFLH3T"
        Me.LZUFLH3T.Size = New System.Drawing.Size(37, 13)
        Me.LZUFLH3T.TabIndex = 10
        Me.LZUFLH3T.Text = "Temp."
        '
        'TBZUFLH3V
        '
        Me.TBZUFLH3V.Location = New System.Drawing.Point(53, 37)
        Me.TBZUFLH3V.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TBZUFLH3V.Name = "TBZUFLH3V"
        Me.TBZUFLH3V.Size = New System.Drawing.Size(35, 20)
        Me.TBZUFLH3V.TabIndex = 2
        Me.TBZUFLH3V.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TBZUFLH3H
        '
        Me.TBZUFLH3H.Location = New System.Drawing.Point(98, 37)
        Me.TBZUFLH3H.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TBZUFLH3H.Name = "TBZUFLH3H"
        Me.TBZUFLH3H.Size = New System.Drawing.Size(35, 20)
        Me.TBZUFLH3H.TabIndex = 3
        Me.TBZUFLH3H.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TBZUFLH3T
        '
        Me.TBZUFLH3T.Location = New System.Drawing.Point(8, 37)
        Me.TBZUFLH3T.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TBZUFLH3T.Name = "TBZUFLH3T"
        Me.TBZUFLH3T.Size = New System.Drawing.Size(35, 20)
        Me.TBZUFLH3T.TabIndex = 1
        Me.TBZUFLH3T.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'CBZUFLH3
        '
        Me.CBZUFLH3.AutoSize = True
        Me.CBZUFLH3.Checked = True
        Me.CBZUFLH3.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CBZUFLH3.Location = New System.Drawing.Point(10, 0)
        Me.CBZUFLH3.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.CBZUFLH3.Name = "CBZUFLH3"
        Me.CBZUFLH3.Size = New System.Drawing.Size(15, 14)
        Me.CBZUFLH3.TabIndex = 0
        Me.CBZUFLH3.UseVisualStyleBackColor = True
        '
        'GBZUFLH2
        '
        Me.GBZUFLH2.Controls.Add(Me.LZUFLH2V)
        Me.GBZUFLH2.Controls.Add(Me.CBZUFLH2)
        Me.GBZUFLH2.Controls.Add(Me.LZUFLH2H)
        Me.GBZUFLH2.Controls.Add(Me.LZUFLH2T)
        Me.GBZUFLH2.Controls.Add(Me.TBZUFLH2T)
        Me.GBZUFLH2.Controls.Add(Me.TBZUFLH2V)
        Me.GBZUFLH2.Controls.Add(Me.TBZUFLH2H)
        Me.GBZUFLH2.Location = New System.Drawing.Point(147, 23)
        Me.GBZUFLH2.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.GBZUFLH2.Name = "GBZUFLH2"
        Me.GBZUFLH2.Padding = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.GBZUFLH2.Size = New System.Drawing.Size(138, 100)
        Me.GBZUFLH2.TabIndex = 1
        Me.GBZUFLH2.TabStop = False
        Me.GBZUFLH2.Text = "      2º Hipótesis "
        '
        'LZUFLH2V
        '
        Me.LZUFLH2V.AutoSize = True
        Me.LZUFLH2V.Location = New System.Drawing.Point(51, 21)
        Me.LZUFLH2V.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LZUFLH2V.Name = "LZUFLH2V"
        Me.LZUFLH2V.Size = New System.Drawing.Size(37, 13)
        Me.LZUFLH2V.TabIndex = 12
        Me.LZUFLH2V.Text = "Viento"
        '
        'CBZUFLH2
        '
        Me.CBZUFLH2.AutoSize = True
        Me.CBZUFLH2.Checked = True
        Me.CBZUFLH2.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CBZUFLH2.Location = New System.Drawing.Point(10, 0)
        Me.CBZUFLH2.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.CBZUFLH2.Name = "CBZUFLH2"
        Me.CBZUFLH2.Size = New System.Drawing.Size(15, 14)
        Me.CBZUFLH2.TabIndex = 0
        Me.CBZUFLH2.UseVisualStyleBackColor = True
        '
        'LZUFLH2H
        '
        Me.LZUFLH2H.AutoSize = True
        Me.LZUFLH2H.Location = New System.Drawing.Point(98, 21)
        Me.LZUFLH2H.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LZUFLH2H.Name = "LZUFLH2H"
        Me.LZUFLH2H.Size = New System.Drawing.Size(31, 13)
        Me.LZUFLH2H.TabIndex = 11
        Me.LZUFLH2H.Text = "Hielo"
        '
        'LZUFLH2T
        '
        Me.LZUFLH2T.AutoSize = True
        Me.LZUFLH2T.Location = New System.Drawing.Point(8, 21)
        Me.LZUFLH2T.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LZUFLH2T.Name = "LZUFLH2T"
        Me.LZUFLH2T.Size = New System.Drawing.Size(37, 13)
        Me.LZUFLH2T.TabIndex = 10
        Me.LZUFLH2T.Text = "Temp."
        '
        'TBZUFLH2T
        '
        Me.TBZUFLH2T.Location = New System.Drawing.Point(8, 42)
        Me.TBZUFLH2T.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TBZUFLH2T.Name = "TBZUFLH2T"
        Me.TBZUFLH2T.Size = New System.Drawing.Size(35, 20)
        Me.TBZUFLH2T.TabIndex = 1
        Me.TBZUFLH2T.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TBZUFLH2V
        '
        Me.TBZUFLH2V.Location = New System.Drawing.Point(52, 42)
        Me.TBZUFLH2V.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TBZUFLH2V.Name = "TBZUFLH2V"
        Me.TBZUFLH2V.Size = New System.Drawing.Size(35, 20)
        Me.TBZUFLH2V.TabIndex = 2
        Me.TBZUFLH2V.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TBZUFLH2H
        '
        Me.TBZUFLH2H.Location = New System.Drawing.Point(98, 42)
        Me.TBZUFLH2H.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TBZUFLH2H.Name = "TBZUFLH2H"
        Me.TBZUFLH2H.Size = New System.Drawing.Size(35, 20)
        Me.TBZUFLH2H.TabIndex = 3
        Me.TBZUFLH2H.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'GBZUFLH1
        '
        Me.GBZUFLH1.Controls.Add(Me.LZUFLH1V)
        Me.GBZUFLH1.Controls.Add(Me.LZUFLH1H)
        Me.GBZUFLH1.Controls.Add(Me.LZUFLH1T)
        Me.GBZUFLH1.Controls.Add(Me.TBZUFLH1V)
        Me.GBZUFLH1.Controls.Add(Me.TBZUFLH1H)
        Me.GBZUFLH1.Controls.Add(Me.TBZUFLH1T)
        Me.GBZUFLH1.Controls.Add(Me.CBZUFLH1)
        Me.GBZUFLH1.Location = New System.Drawing.Point(4, 23)
        Me.GBZUFLH1.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.GBZUFLH1.Name = "GBZUFLH1"
        Me.GBZUFLH1.Padding = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.GBZUFLH1.Size = New System.Drawing.Size(138, 100)
        Me.GBZUFLH1.TabIndex = 0
        Me.GBZUFLH1.TabStop = False
        Me.GBZUFLH1.Text = "      1º Hipótesis "
        '
        'LZUFLH1V
        '
        Me.LZUFLH1V.AutoSize = True
        Me.LZUFLH1V.Location = New System.Drawing.Point(51, 21)
        Me.LZUFLH1V.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LZUFLH1V.Name = "LZUFLH1V"
        Me.LZUFLH1V.Size = New System.Drawing.Size(37, 13)
        Me.LZUFLH1V.TabIndex = 12
        Me.LZUFLH1V.Text = "Viento"
        '
        'LZUFLH1H
        '
        Me.LZUFLH1H.AutoSize = True
        Me.LZUFLH1H.Location = New System.Drawing.Point(98, 21)
        Me.LZUFLH1H.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LZUFLH1H.Name = "LZUFLH1H"
        Me.LZUFLH1H.Size = New System.Drawing.Size(31, 13)
        Me.LZUFLH1H.TabIndex = 11
        Me.LZUFLH1H.Text = "Hielo"
        '
        'LZUFLH1T
        '
        Me.LZUFLH1T.AutoSize = True
        Me.LZUFLH1T.Location = New System.Drawing.Point(8, 21)
        Me.LZUFLH1T.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LZUFLH1T.Name = "LZUFLH1T"
        Me.LZUFLH1T.Size = New System.Drawing.Size(37, 13)
        Me.LZUFLH1T.TabIndex = 10
        Me.LZUFLH1T.Text = "Temp."
        '
        'TBZUFLH1V
        '
        Me.TBZUFLH1V.Location = New System.Drawing.Point(52, 42)
        Me.TBZUFLH1V.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TBZUFLH1V.Name = "TBZUFLH1V"
        Me.TBZUFLH1V.Size = New System.Drawing.Size(35, 20)
        Me.TBZUFLH1V.TabIndex = 2
        Me.TBZUFLH1V.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TBZUFLH1H
        '
        Me.TBZUFLH1H.Location = New System.Drawing.Point(98, 42)
        Me.TBZUFLH1H.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TBZUFLH1H.Name = "TBZUFLH1H"
        Me.TBZUFLH1H.Size = New System.Drawing.Size(35, 20)
        Me.TBZUFLH1H.TabIndex = 3
        Me.TBZUFLH1H.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
    End Sub

End Class
