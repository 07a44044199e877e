Partial Class FCondicionesHipotesisDeCalculo
    Inherits System.Windows.Forms.Form

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart5()
        'LZBAMH2V
        Me.LZBAMH2V.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LZBAMH2V.Name = "LZBAMH2V"
        Me.LZBAMH2V.Size = New System.Drawing.Size(37, 13)
        Me.LZBAMH2V.TabIndex = 12
        Me.LZBAMH2V.Text = "Viento"
        '
        'CBZBAMH2
        '
        Me.CBZBAMH2.AutoSize = True
        Me.CBZBAMH2.Checked = True
        Me.CBZBAMH2.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CBZBAMH2.Location = New System.Drawing.Point(10, 0)
        Me.CBZBAMH2.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.CBZBAMH2.Name = "CBZBAMH2"
        Me.CBZBAMH2.Size = New System.Drawing.Size(15, 14)
        Me.CBZBAMH2.TabIndex = 0
        Me.CBZBAMH2.UseVisualStyleBackColor = True
        '
        'LZBAMH2H
        '
        Me.LZBAMH2H.AutoSize = True
        Me.LZBAMH2H.Location = New System.Drawing.Point(98, 21)
        Me.LZBAMH2H.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LZBAMH2H.Name = "LZBAMH2H"
        Me.LZBAMH2H.Size = New System.Drawing.Size(31, 13)
        Me.LZBAMH2H.TabIndex = 11
        Me.LZBAMH2H.Text = "Hielo"
        '
        'LZBAMH2T
        '
        Me.LZBAMH2T.AutoSize = True
        Me.LZBAMH2T.Location = New System.Drawing.Point(8, 21)
        Me.LZBAMH2T.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LZBAMH2T.Name = "LZBAMH2T"
        Me.LZBAMH2T.Size = New System.Drawing.Size(37, 13)
        Me.LZBAMH2T.TabIndex = 10
        Me.LZBAMH2T.Text = "Temp."
        '
        'TBZBAMH2T
        '
        Me.TBZBAMH2T.Location = New System.Drawing.Point(8, 42)
        Me.TBZBAMH2T.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TBZBAMH2T.Name = "TBZBAMH2T"
        Me.TBZBAMH2T.Size = New System.Drawing.Size(35, 20)
        Me.TBZBAMH2T.TabIndex = 1
        Me.TBZBAMH2T.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TBZBAMH2V
        '
        Me.TBZBAMH2V.Location = New System.Drawing.Point(52, 42)
        Me.TBZBAMH2V.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TBZBAMH2V.Name = "TBZBAMH2V"
        Me.TBZBAMH2V.Size = New System.Drawing.Size(35, 20)
        Me.TBZBAMH2V.TabIndex = 2
        Me.TBZBAMH2V.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TBZBAMH2H
        '
        Me.TBZBAMH2H.Location = New System.Drawing.Point(98, 42)
        Me.TBZBAMH2H.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TBZBAMH2H.Name = "TBZBAMH2H"
        Me.TBZBAMH2H.Size = New System.Drawing.Size(35, 20)
        Me.TBZBAMH2H.TabIndex = 3
        Me.TBZBAMH2H.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'GBZBAMH1
        '
        Me.GBZBAMH1.Controls.Add(Me.LZBAMH1V)
        Me.GBZBAMH1.Controls.Add(Me.LZBAMH1H)
        Me.GBZBAMH1.Controls.Add(Me.LZBAMH1T)
        Me.GBZBAMH1.Controls.Add(Me.TBZBAMH1V)
        Me.GBZBAMH1.Controls.Add(Me.TBZBAMH1H)
        Me.GBZBAMH1.Controls.Add(Me.TBZBAMH1T)
        Me.GBZBAMH1.Controls.Add(Me.CBZBAMH1)
        Me.GBZBAMH1.Location = New System.Drawing.Point(4, 23)
        Me.GBZBAMH1.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.GBZBAMH1.Name = "GBZBAMH1"
        Me.GBZBAMH1.Padding = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.GBZBAMH1.Size = New System.Drawing.Size(138, 100)
        Me.GBZBAMH1.TabIndex = 0
        Me.GBZBAMH1.TabStop = False
        Me.GBZBAMH1.Text = "      1º Hipótesis"
        '
        'LZBAMH1V
        '
        Me.LZBAMH1V.AutoSize = True
        Me.LZBAMH1V.Location = New System.Drawing.Point(51, 21)
        Me.LZBAMH1V.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LZBAMH1V.Name = "LZBAMH1V"
        Me.LZBAMH1V.Size = New System.Drawing.Size(37, 13)
        Me.LZBAMH1V.TabIndex = 12
        Me.LZBAMH1V.Text = "Viento"
        '
        'LZBAMH1H
        '
        Me.LZBAMH1H.AutoSize = True
        Me.LZBAMH1H.Location = New System.Drawing.Point(98, 21)
        Me.LZBAMH1H.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LZBAMH1H.Name = "LZBAMH1H"
        Me.LZBAMH1H.Size = New System.Drawing.Size(31, 13)
        Me.LZBAMH1H.TabIndex = 11
        Me.LZBAMH1H.Text = "Hielo"
        '
        'LZBAMH1T
        '
        Me.LZBAMH1T.AutoSize = True
        Me.LZBAMH1T.Location = New System.Drawing.Point(8, 21)
        Me.LZBAMH1T.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LZBAMH1T.Name = "LZBAMH1T"
        Me.LZBAMH1T.Size = New System.Drawing.Size(37, 13)
        Me.LZBAMH1T.TabIndex = 10
        Me.LZBAMH1T.Text = "Temp."
        '
        'TBZBAMH1V
        '
        Me.TBZBAMH1V.Location = New System.Drawing.Point(52, 42)
        Me.TBZBAMH1V.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TBZBAMH1V.Name = "TBZBAMH1V"
        Me.TBZBAMH1V.Size = New System.Drawing.Size(35, 20)
        Me.TBZBAMH1V.TabIndex = 2
        Me.TBZBAMH1V.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TBZBAMH1H
        '
        Me.TBZBAMH1H.Location = New System.Drawing.Point(98, 42)
        Me.TBZBAMH1H.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TBZBAMH1H.Name = "TBZBAMH1H"
        Me.TBZBAMH1H.Size = New System.Drawing.Size(35, 20)
        Me.TBZBAMH1H.TabIndex = 3
        Me.TBZBAMH1H.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TBZBAMH1T
        '
        Me.TBZBAMH1T.Location = New System.Drawing.Point(8, 42)
        Me.TBZBAMH1T.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TBZBAMH1T.Name = "TBZBAMH1T"
        Me.TBZBAMH1T.Size = New System.Drawing.Size(35, 20)
        Me.TBZBAMH1T.TabIndex = 1
        Me.TBZBAMH1T.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'CBZBAMH1
        '
        Me.CBZBAMH1.AutoSize = True
        Me.CBZBAMH1.Checked = True
        Me.CBZBAMH1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CBZBAMH1.Location = New System.Drawing.Point(10, 0)
        Me.CBZBAMH1.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.CBZBAMH1.Name = "CBZBAMH1"
        Me.CBZBAMH1.Size = New System.Drawing.Size(15, 14)
        Me.CBZBAMH1.TabIndex = 0
        Me.CBZBAMH1.UseVisualStyleBackColor = True
        '
        'GBSuspensiónZonaB
        '
        Me.GBSuspensiónZonaB.Controls.Add(Me.GBZBSH4)
        Me.GBSuspensiónZonaB.Controls.Add(Me.GBZBSH3)
        Me.GBSuspensiónZonaB.Controls.Add(Me.GBZBSH2)
        Me.GBSuspensiónZonaB.Controls.Add(Me.GBZBSH1)
        Me.GBSuspensiónZonaB.Location = New System.Drawing.Point(7, 8)
        Me.GBSuspensiónZonaB.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.GBSuspensiónZonaB.Name = "GBSuspensiónZonaB"
        Me.GBSuspensiónZonaB.Padding = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.GBSuspensiónZonaB.Size = New System.Drawing.Size(591, 130)
        Me.GBSuspensiónZonaB.TabIndex = 0
        Me.GBSuspensiónZonaB.TabStop = False
        Me.GBSuspensiónZonaB.Text = " Suspensión "
        '
        'GBZBSH4
        '
        Me.GBZBSH4.Controls.Add(Me.TBZBSH4Cond)
        Me.GBZBSH4.Controls.Add(Me.LZBSH4Cond)
        Me.GBZBSH4.Controls.Add(Me.LZBSH4HT)
        Me.GBZBSH4.Controls.Add(Me.TBZBSH4HT)
        Me.GBZBSH4.Controls.Add(Me.LZBSH4V)
        Me.GBZBSH4.Controls.Add(Me.LZBSH4H)
        Me.GBZBSH4.Controls.Add(Me.LZBSH4T)
        Me.GBZBSH4.Controls.Add(Me.TBZBSH4V)
        Me.GBZBSH4.Controls.Add(Me.TBZBSH4H)
        Me.GBZBSH4.Controls.Add(Me.TBZBSH4T)
        Me.GBZBSH4.Controls.Add(Me.CBZBSH4)
        Me.GBZBSH4.Location = New System.Drawing.Point(432, 23)
        Me.GBZBSH4.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.GBZBSH4.Name = "GBZBSH4"
        Me.GBZBSH4.Padding = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.GBZBSH4.Size = New System.Drawing.Size(138, 100)
        Me.GBZBSH4.TabIndex = 3
        Me.GBZBSH4.TabStop = False
        Me.GBZBSH4.Text = "      4º Hipótesis "
        '
        'TBZBSH4Cond
        '
        Me.TBZBSH4Cond.Location = New System.Drawing.Point(77, 74)
        Me.TBZBSH4Cond.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TBZBSH4Cond.Name = "TBZBSH4Cond"
        Me.TBZBSH4Cond.Size = New System.Drawing.Size(54, 20)
        Me.TBZBSH4Cond.TabIndex = 5
        Me.TBZBSH4Cond.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LZBSH4Cond
        '
        Me.LZBSH4Cond.AutoSize = True
        Me.LZBSH4Cond.Location = New System.Drawing.Point(75, 58)
        Me.LZBSH4Cond.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LZBSH4Cond.Name = "LZBSH4Cond"
        Me.LZBSH4Cond.Size = New System.Drawing.Size(62, 13)
        Me.LZBSH4Cond.TabIndex = 16
        Me.LZBSH4Cond.Text = "Cond. (% T)"
        '
        'LZBSH4HT
        '
        Me.LZBSH4HT.AutoSize = True
        Me.LZBSH4HT.Location = New System.Drawing.Point(5, 58)
        Me.LZBSH4HT.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LZBSH4HT.Name = "LZBSH4HT"
        Me.LZBSH4HT.Size = New System.Drawing.Size(55, 13)
        Me.LZBSH4HT.TabIndex = 15
        Me.LZBSH4HT.Text = "H.T. (% T)"
        '
        'TBZBSH4HT
        '
        Me.TBZBSH4HT.Location = New System.Drawing.Point(8, 74)
        Me.TBZBSH4HT.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TBZBSH4HT.Name = "TBZBSH4HT"
        Me.TBZBSH4HT.Size = New System.Drawing.Size(54, 20)
        Me.TBZBSH4HT.TabIndex = 4
        Me.TBZBSH4HT.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LZBSH4V
        '
        Me.LZBSH4V.AutoSize = True
        Me.LZBSH4V.Location = New System.Drawing.Point(51, 21)
        Me.LZBSH4V.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LZBSH4V.Name = "LZBSH4V"
        Me.LZBSH4V.Size = New System.Drawing.Size(37, 13)
        Me.LZBSH4V.TabIndex = 12
        Me.LZBSH4V.Text = "Viento"
        '
        'LZBSH4H
        '
        Me.LZBSH4H.AutoSize = True
        Me.LZBSH4H.Location = New System.Drawing.Point(98, 21)
        Me.LZBSH4H.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LZBSH4H.Name = "LZBSH4H"
        Me.LZBSH4H.Size = New System.Drawing.Size(31, 13)
        Me.LZBSH4H.TabIndex = 11
        Me.LZBSH4H.Text = "Hielo"
        '
        'LZBSH4T
        '
        Me.LZBSH4T.AutoSize = True
        Me.LZBSH4T.Location = New System.Drawing.Point(8, 21)
        Me.LZBSH4T.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LZBSH4T.Name = "LZBSH4T"
        Me.LZBSH4T.Size = New System.Drawing.Size(37, 13)
        Me.LZBSH4T.TabIndex = 10
        Me.LZBSH4T.Text = "Temp."
        '
        'TBZBSH4V
        '
        Me.TBZBSH4V.Location = New System.Drawing.Point(53, 37)
        Me.TBZBSH4V.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TBZBSH4V.Name = "TBZBSH4V"
        Me.TBZBSH4V.Size = New System.Drawing.Size(35, 20)
        Me.TBZBSH4V.TabIndex = 2
        Me.TBZBSH4V.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TBZBSH4H
        '
        Me.TBZBSH4H.Location = New System.Drawing.Point(98, 37)
        Me.TBZBSH4H.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TBZBSH4H.Name = "TBZBSH4H"
        Me.TBZBSH4H.Size = New System.Drawing.Size(35, 20)
        Me.TBZBSH4H.TabIndex = 3
        Me.TBZBSH4H.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TBZBSH4T
        '
        Me.TBZBSH4T.Location = New System.Drawing.Point(8, 37)
        Me.TBZBSH4T.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TBZBSH4T.Name = "TBZBSH4T"
        Me.TBZBSH4T.Size = New System.Drawing.Size(35, 20)
        Me.TBZBSH4T.TabIndex = 1
        Me.TBZBSH4T.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'CBZBSH4
        '
        Me.CBZBSH4.AutoSize = True
        Me.CBZBSH4.Checked = True
        Me.CBZBSH4.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CBZBSH4.Location = New System.Drawing.Point(10, 0)
        Me.CBZBSH4.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.CBZBSH4.Name = "CBZBSH4"
        Me.CBZBSH4.Size = New System.Drawing.Size(15, 14)
        Me.CBZBSH4.TabIndex = 0
        Me.CBZBSH4.UseVisualStyleBackColor = True
        '
        'GBZBSH3
        '
        Me.GBZBSH3.Controls.Add(Me.TBZBSH3Cond)
        Me.GBZBSH3.Controls.Add(Me.LZBSH3Cond)
        Me.GBZBSH3.Controls.Add(Me.LZBSH3HT)
        Me.GBZBSH3.Controls.Add(Me.TBZBSH3HT)
        Me.GBZBSH3.Controls.Add(Me.LZBSH3V)
        Me.GBZBSH3.Controls.Add(Me.LZBSH3H)
        Me.GBZBSH3.Controls.Add(Me.LZBSH3T)
        Me.GBZBSH3.Controls.Add(Me.TBZBSH3V)
        Me.GBZBSH3.Controls.Add(Me.TBZBSH3H)
        Me.GBZBSH3.Controls.Add(Me.TBZBSH3T)
        Me.GBZBSH3.Controls.Add(Me.CBZBSH3)
        Me.GBZBSH3.Location = New System.Drawing.Point(290, 23)
        Me.GBZBSH3.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.GBZBSH3.Name = "GBZBSH3"
        Me.GBZBSH3.Padding = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.GBZBSH3.Size = New System.Drawing.Size(138, 100)
        Me.GBZBSH3.TabIndex = 2
        Me.GBZBSH3.TabStop = False
        Me.GBZBSH3.Text = "      3º Hipótesis "
        '
        'TBZBSH3Cond
        '
        Me.TBZBSH3Cond.Location = New System.Drawing.Point(77, 74)
        Me.TBZBSH3Cond.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TBZBSH3Cond.Name = "TBZBSH3Cond"
        Me.TBZBSH3Cond.Size = New System.Drawing.Size(54, 20)
        Me.TBZBSH3Cond.TabIndex = 5
        Me.TBZBSH3Cond.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LZBSH3Cond
        '
        Me.LZBSH3Cond.AutoSize = True
        Me.LZBSH3Cond.Location = New System.Drawing.Point(75, 58)
        Me.LZBSH3Cond.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LZBSH3Cond.Name = "LZBSH3Cond"
        Me.LZBSH3Cond.Size = New System.Drawing.Size(62, 13)
        Me.LZBSH3Cond.TabIndex = 16
        Me.LZBSH3Cond.Text = "Cond. (% T)"
        '
        'LZBSH3HT
        '
        Me.LZBSH3HT.AutoSize = True
        Me.LZBSH3HT.Location = New System.Drawing.Point(5, 58)
        Me.LZBSH3HT.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LZBSH3HT.Name = "LZBSH3HT"
        Me.LZBSH3HT.Size = New System.Drawing.Size(55, 13)
        Me.LZBSH3HT.TabIndex = 15
        Me.LZBSH3HT.Text = "H.T. (% T)"
        '
        'TBZBSH3HT
        '
        Me.TBZBSH3HT.Location = New System.Drawing.Point(8, 74)
        Me.TBZBSH3HT.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TBZBSH3HT.Name = "TBZBSH3HT"
        Me.TBZBSH3HT.Size = New System.Drawing.Size(54, 20)
        Me.TBZBSH3HT.TabIndex = 4
        Me.TBZBSH3HT.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LZBSH3V
        '
        Me.LZBSH3V.AutoSize = True
        Me.LZBSH3V.Location = New System.Drawing.Point(51, 21)
        Me.LZBSH3V.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LZBSH3V.Name = "LZBSH3V"
        Me.LZBSH3V.Size = New System.Drawing.Size(37, 13)
        Me.LZBSH3V.TabIndex = 12
        Me.LZBSH3V.Text = "Viento"
        '
        'LZBSH3H
        '
        Me.LZBSH3H.AutoSize = True
        Me.LZBSH3H.Location = New System.Drawing.Point(98, 21)
        Me.LZBSH3H.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LZBSH3H.Name = "LZBSH3H"
        Me.LZBSH3H.Size = New System.Drawing.Size(31, 13)
        Me.LZBSH3H.TabIndex = 11
        Me.LZBSH3H.Text = "Hielo"
        '
        'LZBSH3T
        '
        Me.LZBSH3T.AutoSize = True
        Me.LZBSH3T.Location = New System.Drawing.Point(8, 21)
        Me.LZBSH3T.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LZBSH3T.Name = "LZBSH3T"
        Me.LZBSH3T.Size = New System.Drawing.Size(37, 13)
        Me.LZBSH3T.TabIndex = 10
        Me.LZBSH3T.Text = "Temp."
        '
        'TBZBSH3V
        '
        Me.TBZBSH3V.Location = New System.Drawing.Point(53, 37)
        Me.TBZBSH3V.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TBZBSH3V.Name = "TBZBSH3V"
        Me.TBZBSH3V.Size = New System.Drawing.Size(35, 20)
        Me.TBZBSH3V.TabIndex = 2
        Me.TBZBSH3V.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TBZBSH3H
        '
        Me.TBZBSH3H.Location = New System.Drawing.Point(98, 37)
        Me.TBZBSH3H.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TBZBSH3H.Name = "TBZBSH3H"
        Me.TBZBSH3H.Size = New System.Drawing.Size(35, 20)
        Me.TBZBSH3H.TabIndex = 3
        Me.TBZBSH3H.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TBZBSH3T
        '
        Me.TBZBSH3T.Location = New System.Drawing.Point(8, 37)
        Me.TBZBSH3T.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TBZBSH3T.Name = "TBZBSH3T"
        Me.TBZBSH3T.Size = New System.Drawing.Size(35, 20)
        Me.TBZBSH3T.TabIndex = 1
        Me.TBZBSH3T.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'CBZBSH3
        '
        Me.CBZBSH3.AutoSize = True
        Me.CBZBSH3.Checked = True
        Me.CBZBSH3.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CBZBSH3.Location = New System.Drawing.Point(10, 0)
        Me.CBZBSH3.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.CBZBSH3.Name = "CBZBSH3"
        Me.CBZBSH3.Size = New System.Drawing.Size(15, 14)
        Me.CBZBSH3.TabIndex = 0
        Me.CBZBSH3.UseVisualStyleBackColor = True
        '
        'GBZBSH2
        '
        Me.GBZBSH2.Controls.Add(Me.LZBSH2V)
        Me.GBZBSH2.Controls.Add(Me.CBZBSH2)
        Me.GBZBSH2.Controls.Add(Me.LZBSH2H)
        Me.GBZBSH2.Controls.Add(Me.LZBSH2T)
        Me.GBZBSH2.Controls.Add(Me.TBZBSH2T)
        Me.GBZBSH2.Controls.Add(Me.TBZBSH2V)
        Me.GBZBSH2.Controls.Add(Me.TBZBSH2H)
        Me.GBZBSH2.Location = New System.Drawing.Point(147, 23)
        Me.GBZBSH2.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.GBZBSH2.Name = "GBZBSH2"
        Me.GBZBSH2.Padding = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.GBZBSH2.Size = New System.Drawing.Size(138, 100)
        Me.GBZBSH2.TabIndex = 1
        Me.GBZBSH2.TabStop = False
        Me.GBZBSH2.Text = "      2º Hipótesis "
        '
        'LZBSH2V
        '
        Me.LZBSH2V.AutoSize = True
        Me.LZBSH2V.Location = New System.Drawing.Point(51, 21)
        Me.LZBSH2V.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LZBSH2V.Name = "LZBSH2V"
        Me.LZBSH2V.Size = New System.Drawing.Size(37, 13)
        Me.LZBSH2V.TabIndex = 12
        Me.LZBSH2V.Text = "Viento"
        '
        'CBZBSH2
        '
        Me.CBZBSH2.AutoSize = True
        Me.CBZBSH2.Checked = True
        Me.CBZBSH2.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CBZBSH2.Location = New System.Drawing.Point(10, 0)
        Me.CBZBSH2.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.CBZBSH2.Name = "CBZBSH2"
        Me.CBZBSH2.Size = New System.Drawing.Size(15, 14)
        Me.CBZBSH2.TabIndex = 0
        Me.CBZBSH2.UseVisualStyleBackColor = True
        '
        'LZBSH2H
        '
        Me.LZBSH2H.AutoSize = True
        Me.LZBSH2H.Location = New System.Drawing.Point(98, 21)
        Me.LZBSH2H.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LZBSH2H.Name = "LZBSH2H"
        Me.LZBSH2H.Size = New System.Drawing.Size(31, 13)
        Me.LZBSH2H.TabIndex = 11
        Me.LZBSH2H.Text = "Hielo"
        '
        'LZBSH2T
        '
        Me.LZBSH2T.AutoSize = True
        Me.LZBSH2T.Location = New System.Drawing.Point(8, 21)
        Me.LZBSH2T.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LZBSH2T.Name = "LZBSH2T"
        Me.LZBSH2T.Size = New System.Drawing.Size(37, 13)
        Me.LZBSH2T.TabIndex = 10
        Me.LZBSH2T.Text = "Temp."
        '
        'TBZBSH2T
        '
        Me.TBZBSH2T.Location = New System.Drawing.Point(8, 42)
        Me.TBZBSH2T.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TBZBSH2T.Name = "TBZBSH2T"
        Me.TBZBSH2T.Size = New System.Drawing.Size(35, 20)
        Me.TBZBSH2T.TabIndex = 1
        Me.TBZBSH2T.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TBZBSH2V
        '
        Me.TBZBSH2V.Location = New System.Drawing.Point(52, 42)
        Me.TBZBSH2V.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TBZBSH2V.Name = "TBZBSH2V"
        Me.TBZBSH2V.Size = New System.Drawing.Size(35, 20)
        Me.TBZBSH2V.TabIndex = 2
        Me.TBZBSH2V.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TBZBSH2H
        '
        Me.TBZBSH2H.Location = New System.Drawing.Point(98, 42)
        Me.TBZBSH2H.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TBZBSH2H.Name = "TBZBSH2H"
        Me.TBZBSH2H.Size = New System.Drawing.Size(35, 20)
        Me.TBZBSH2H.TabIndex = 3
        Me.TBZBSH2H.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'GBZBSH1
        '
        Me.GBZBSH1.Controls.Add(Me.LZBSH1V)
        Me.GBZBSH1.Controls.Add(Me.LZBSH1H)
        Me.GBZBSH1.Controls.Add(Me.LZBSH1T)
        Me.GBZBSH1.Controls.Add(Me.TBZBSH1V)
        Me.GBZBSH1.Controls.Add(Me.TBZBSH1H)
        Me.GBZBSH1.Controls.Add(Me.TBZBSH1T)
        Me.GBZBSH1.Controls.Add(Me.CBZBSH1)
        Me.GBZBSH1.Location = New System.Drawing.Point(4, 23)
        Me.GBZBSH1.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.GBZBSH1.Name = "GBZBSH1"
        Me.GBZBSH1.Padding = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.GBZBSH1.Size = New System.Drawing.Size(138, 100)
        Me.GBZBSH1.TabIndex = 0
        Me.GBZBSH1.TabStop = False
        Me.GBZBSH1.Text = "      1º Hipótesis"
        '
        'LZBSH1V
        '
        Me.LZBSH1V.AutoSize = True
        Me.LZBSH1V.Location = New System.Drawing.Point(51, 21)
        Me.LZBSH1V.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LZBSH1V.Name = "LZBSH1V"
        Me.LZBSH1V.Size = New System.Drawing.Size(37, 13)
        Me.LZBSH1V.TabIndex = 0
        Me.LZBSH1V.Text = "Viento"
        '
        'LZBSH1H
        '
        Me.LZBSH1H.AutoSize = True
        Me.LZBSH1H.Location = New System.Drawing.Point(98, 21)
        Me.LZBSH1H.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LZBSH1H.Name = "LZBSH1H"
        Me.LZBSH1H.Size = New System.Drawing.Size(31, 13)
        Me.LZBSH1H.TabIndex = 0
        Me.LZBSH1H.Text = "Hielo"
        '
        'LZBSH1T
        '
        Me.LZBSH1T.AutoSize = True
        Me.LZBSH1T.Location = New System.Drawing.Point(8, 21)
        Me.LZBSH1T.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LZBSH1T.Name = "LZBSH1T"
        Me.LZBSH1T.Size = New System.Drawing.Size(37, 13)
        Me.LZBSH1T.TabIndex = 0
        Me.LZBSH1T.Text = "Temp."
        '
        'TBZBSH1V
        '
        Me.TBZBSH1V.Location = New System.Drawing.Point(52, 42)
        Me.TBZBSH1V.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TBZBSH1V.Name = "TBZBSH1V"
        Me.TBZBSH1V.Size = New System.Drawing.Size(35, 20)
        Me.TBZBSH1V.TabIndex = 2
        Me.TBZBSH1V.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TBZBSH1H
        '
        Me.TBZBSH1H.Location = New System.Drawing.Point(98, 42)
        Me.TBZBSH1H.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TBZBSH1H.Name = "TBZBSH1H"
        Me.TBZBSH1H.Size = New System.Drawing.Size(35, 20)
        Me.TBZBSH1H.TabIndex = 3
        Me.TBZBSH1H.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TBZBSH1T
        '
        Me.TBZBSH1T.Location = New System.Drawing.Point(8, 42)
        Me.TBZBSH1T.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TBZBSH1T.Name = "TBZBSH1T"
        Me.TBZBSH1T.Size = New System.Drawing.Size(35, 20)
        Me.TBZBSH1T.TabIndex = 1
        Me.TBZBSH1T.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'CBZBSH1
        '
        Me.CBZBSH1.AutoSize = True
        Me.CBZBSH1.Checked = True
        Me.CBZBSH1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CBZBSH1.Location = New System.Drawing.Point(10, 0)
        Me.CBZBSH1.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.CBZBSH1.Name = "CBZBSH1"
        Me.CBZBSH1.Size = New System.Drawing.Size(15, 14)
        Me.CBZBSH1.TabIndex = 0
        Me.CBZBSH1.UseVisualStyleBackColor = True
        '
        'TabZonaC
        '
        Me.TabZonaC.Controls.Add(Me.GBFinDeLineaZonaC)
        Me.TabZonaC.Controls.Add(Me.GBAnclajeZonaC)
        Me.TabZonaC.Controls.Add(Me.GBAmarreZonaC)
        Me.TabZonaC.Controls.Add(Me.GBSuspensionZonaC)
        Me.TabZonaC.Location = New System.Drawing.Point(4, 22)
        Me.TabZonaC.Name = "TabZonaC"
        Me.TabZonaC.Size = New System.Drawing.Size(602, 549)
        Me.TabZonaC.TabIndex = 2
        Me.TabZonaC.Text = "Zona C"
        Me.TabZonaC.UseVisualStyleBackColor = True
        '
        'GBFinDeLineaZonaC
        '
        Me.GBFinDeLineaZonaC.Controls.Add(Me.GBZCFLH4)
        Me.GBFinDeLineaZonaC.Controls.Add(Me.GBZCFLH3)
        Me.GBFinDeLineaZonaC.Controls.Add(Me.GBZCFLH2)
        Me.GBFinDeLineaZonaC.Controls.Add(Me.GBZCFLH1)
        Me.GBFinDeLineaZonaC.Location = New System.Drawing.Point(7, 413)
        Me.GBFinDeLineaZonaC.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.GBFinDeLineaZonaC.Name = "GBFinDeLineaZonaC"
        Me.GBFinDeLineaZonaC.Padding = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.GBFinDeLineaZonaC.Size = New System.Drawing.Size(591, 130)
        Me.GBFinDeLineaZonaC.TabIndex = 3
        Me.GBFinDeLineaZonaC.TabStop = False
        Me.GBFinDeLineaZonaC.Text = " Fin de línea "
        '
        'GBZCFLH4
        '
        Me.GBZCFLH4.Controls.Add(Me.TBZCFLH4Cond)
        Me.GBZCFLH4.Controls.Add(Me.LZCFLH4Cond)
        Me.GBZCFLH4.Controls.Add(Me.LZCFLH4HT)
        Me.GBZCFLH4.Controls.Add(Me.TBZCFLH4HT)
        Me.GBZCFLH4.Controls.Add(Me.LZCFLH4V)
        Me.GBZCFLH4.Controls.Add(Me.LZCFLH4H)
        Me.GBZCFLH4.Controls.Add(Me.LZCFLH4T)
        Me.GBZCFLH4.Controls.Add(Me.TBZCFLH4V)
        Me.GBZCFLH4.Controls.Add(Me.TBZCFLH4H)
        Me.GBZCFLH4.Controls.Add(Me.TBZCFLH4T)
        Me.GBZCFLH4.Controls.Add(Me.CBZCFLH4)
        Me.GBZCFLH4.Location = New System.Drawing.Point(432, 23)
        Me.GBZCFLH4.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.GBZCFLH4.Name = "GBZCFLH4"
        Me.GBZCFLH4.Padding = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.GBZCFLH4.Size = New System.Drawing.Size(138, 100)
        Me.GBZCFLH4.TabIndex = 3
        Me.GBZCFLH4.TabStop = False
        Me.GBZCFLH4.Text = "      4º Hipótesis "
        '
        'TBZCFLH4Cond
        '
        Me.TBZCFLH4Cond.Location = New System.Drawing.Point(77, 74)
        Me.TBZCFLH4Cond.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TBZCFLH4Cond.Name = "TBZCFLH4Cond"
        Me.TBZCFLH4Cond.Size = New System.Drawing.Size(54, 20)
        Me.TBZCFLH4Cond.TabIndex = 5
        Me.TBZCFLH4Cond.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LZCFLH4Cond
        '
        Me.LZCFLH4Cond.AutoSize = True
        Me.LZCFLH4Cond.Location = New System.Drawing.Point(75, 58)
        Me.LZCFLH4Cond.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LZCFLH4Cond.Name = "LZCFLH4Cond"
        Me.LZCFLH4Cond.Size = New System.Drawing.Size(62, 13)
        Me.LZCFLH4Cond.TabIndex = 16
        Me.LZCFLH4Cond.Text = "Cond. (% T)"
        '
        'LZCFLH4HT
        '
        Me.LZCFLH4HT.AutoSize = True
        Me.LZCFLH4HT.Location = New System.Drawing.Point(5, 58)
        Me.LZCFLH4HT.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LZCFLH4HT.Name = "LZCFLH4HT"
        Me.LZCFLH4HT.Size = New System.Drawing.Size(55, 13)
        Me.LZCFLH4HT.TabIndex = 15
        Me.LZCFLH4HT.Text = "H.T. (% T)"
        '
        'TBZCFLH4HT
        '
        Me.TBZCFLH4HT.Location = New System.Drawing.Point(8, 74)
        Me.TBZCFLH4HT.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TBZCFLH4HT.Name = "TBZCFLH4HT"
        Me.TBZCFLH4HT.Size = New System.Drawing.Size(54, 20)
        Me.TBZCFLH4HT.TabIndex = 4
        Me.TBZCFLH4HT.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LZCFLH4V
        '
        Me.LZCFLH4V.AutoSize = True
        Me.LZCFLH4V.Location = New System.Drawing.Point(51, 21)
        Me.LZCFLH4V.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LZCFLH4V.Name = "LZCFLH4V"
        Me.LZCFLH4V.Size = New System.Drawing.Size(37, 13)
        Me.LZCFLH4V.TabIndex = 12
        Me.LZCFLH4V.Text = "Viento"
        '
        'LZCFLH4H
        '
        Me.LZCFLH4H.AutoSize = True
        Me.LZCFLH4H.Location = New System.Drawing.Point(98, 21)
        Me.LZCFLH4H.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LZCFLH4H.Name = "LZCFLH4H"
        Me.LZCFLH4H.Size = New System.Drawing.Size(31, 13)
        Me.LZCFLH4H.TabIndex = 11
        Me.LZCFLH4H.Text = "Hielo"
        '
        'LZCFLH4T
        '
        Me.LZCFLH4T.AutoSize = True
        Me.LZCFLH4T.Location = New System.Drawing.Point(8, 21)
        Me.LZCFLH4T.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LZCFLH4T.Name = "LZCFLH4T"
        Me.LZCFLH4T.Size = New System.Drawing.Size(37, 13)
        Me.LZCFLH4T.TabIndex = 10
        Me.LZCFLH4T.Text = "Temp."
        '
        'TBZCFLH4V
        '
        Me.TBZCFLH4V.Location = New System.Drawing.Point(53, 37)
        Me.TBZCFLH4V.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TBZCFLH4V.Name = "TBZCFLH4V"
        Me.TBZCFLH4V.Size = New System.Drawing.Size(35, 20)
        Me.TBZCFLH4V.TabIndex = 2
        Me.TBZCFLH4V.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TBZCFLH4H
        '
        Me.TBZCFLH4H.Location = New System.Drawing.Point(98, 37)
        Me.TBZCFLH4H.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TBZCFLH4H.Name = "TBZCFLH4H"
        Me.TBZCFLH4H.Size = New System.Drawing.Size(35, 20)
        Me.TBZCFLH4H.TabIndex = 3
        Me.TBZCFLH4H.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TBZCFLH4T
        '
        Me.TBZCFLH4T.Location = New System.Drawing.Point(8, 37)
        Me.TBZCFLH4T.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TBZCFLH4T.Name = "TBZCFLH4T"
        Me.TBZCFLH4T.Size = New System.Drawing.Size(35, 20)
        Me.TBZCFLH4T.TabIndex = 1
        Me.TBZCFLH4T.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'CBZCFLH4
        '
        Me.CBZCFLH4.AutoSize = True
        Me.CBZCFLH4.Checked = True
        Me.CBZCFLH4.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CBZCFLH4.Location = New System.Drawing.Point(10, 0)
        Me.CBZCFLH4.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.CBZCFLH4.Name = "CBZCFLH4"
        Me.CBZCFLH4.Size = New System.Drawing.Size(15, 14)
        Me.CBZCFLH4.TabIndex = 0
        Me.CBZCFLH4.UseVisualStyleBackColor = True
        '
        'GBZCFLH3
        '
        Me.GBZCFLH3.Controls.Add(Me.TBZCFLH3Cond)
        Me.GBZCFLH3.Controls.Add(Me.LZCFLH3Cond)
        Me.GBZCFLH3.Controls.Add(Me.LZCFLH3HT)
        Me.GBZCFLH3.Controls.Add(Me.TBZCFLH3HT)
        Me.GBZCFLH3.Controls.Add(Me.LZCFLH3V)
        Me.GBZCFLH3.Controls.Add(Me.LZCFLH3H)
        Me.GBZCFLH3.Controls.Add(Me.LZCFLH3T)
        Me.GBZCFLH3.Controls.Add(Me.TBZCFLH3V)
        Me.GBZCFLH3.Controls.Add(Me.TBZCFLH3H)
        Me.GBZCFLH3.Controls.Add(Me.TBZCFLH3T)
        Me.GBZCFLH3.Controls.Add(Me.CBZCFLH3)
        Me.GBZCFLH3.Location = New System.Drawing.Point(290, 23)
        Me.GBZCFLH3.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.GBZCFLH3.Name = "GBZCFLH3"
        Me.GBZCFLH3.Padding = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.GBZCFLH3.Size = New System.Drawing.Size(138, 100)
        Me.GBZCFLH3.TabIndex = 2
        Me.GBZCFLH3.TabStop = False
        Me.GBZCFLH3.Text = "      3º Hipótesis "
        '
        'TBZCFLH3Cond
        '
        Me.TBZCFLH3Cond.Location = New System.Drawing.Point(77, 74)
        Me.TBZCFLH3Cond.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TBZCFLH3Cond.Name = "TBZCFLH3Cond"
        Me.TBZCFLH3Cond.Size = New System.Drawing.Size(54, 20)
        Me.TBZCFLH3Cond.TabIndex = 5
        Me.TBZCFLH3Cond.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LZCFLH3Cond
        '
        Me.LZCFLH3Cond.AutoSize = True
        Me.LZCFLH3Cond.Location = New System.Drawing.Point(75, 58)
        Me.LZCFLH3Cond.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LZCFLH3Cond.Name = "LZCFLH3Cond"
        Me.LZCFLH3Cond.Size = New System.Drawing.Size(62, 13)
        Me.LZCFLH3Cond.TabIndex = 16
        Me.LZCFLH3Cond.Text = "Cond. (% T)"
        '
        'LZCFLH3HT
        '
        Me.LZCFLH3HT.AutoSize = True
        Me.LZCFLH3HT.Location = New System.Drawing.Point(5, 58)
        Me.LZCFLH3HT.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LZCFLH3HT.Name = "LZCFLH3HT"
        Me.LZCFLH3HT.Size = New System.Drawing.Size(55, 13)
        Me.LZCFLH3HT.TabIndex = 15
        Me.LZCFLH3HT.Text = "H.T. (% T)"
        '
        'TBZCFLH3HT
        '
        Me.TBZCFLH3HT.Location = New System.Drawing.Point(8, 74)
        Me.TBZCFLH3HT.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TBZCFLH3HT.Name = "TBZCFLH3HT"
        Me.TBZCFLH3HT.Size = New System.Drawing.Size(54, 20)
        Me.TBZCFLH3HT.TabIndex = 4
        Me.TBZCFLH3HT.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LZCFLH3V
        '
        Me.LZCFLH3V.AutoSize = True
        Me.LZCFLH3V.Location = New System.Drawing.Point(51, 21)
        Me.LZCFLH3V.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LZCFLH3V.Name = "LZCFLH3V"
        Me.LZCFLH3V.Size = New System.Drawing.Size(37, 13)
        Me.LZCFLH3V.TabIndex = 12
        Me.LZCFLH3V.Text = "Viento"
        '
        'LZCFLH3H
        '
        Me.LZCFLH3H.AutoSize = True
        Me.LZCFLH3H.Location = New System.Drawing.Point(98, 21)
        Me.LZCFLH3H.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LZCFLH3H.Name = "LZCFLH3H"
        Me.LZCFLH3H.Size = New System.Drawing.Size(31, 13)
        Me.LZCFLH3H.TabIndex = 11
        Me.LZCFLH3H.Text = "Hielo"
        '
        'LZCFLH3T
        '
        Me.LZCFLH3T.AutoSize = True
        Me.LZCFLH3T.Location = New System.Drawing.Point(8, 21)
        Me.LZCFLH3T.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LZCFLH3T.Name = "LZCFLH3T"
        Me.LZCFLH3T.Size = New System.Drawing.Size(37, 13)
        Me.LZCFLH3T.TabIndex = 10
        Me.LZCFLH3T.Text = "Temp."
        '
        'TBZCFLH3V
        '
        Me.TBZCFLH3V.Location = New System.Drawing.Point(53, 37)
        Me.TBZCFLH3V.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TBZCFLH3V.Name = "TBZCFLH3V"
        Me.TBZCFLH3V.Size = New System.Drawing.Size(35, 20)
        Me.TBZCFLH3V.TabIndex = 2
        Me.TBZCFLH3V.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TBZCFLH3H
        '
        Me.TBZCFLH3H.Location = New System.Drawing.Point(98, 37)
        Me.TBZCFLH3H.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TBZCFLH3H.Name = "TBZCFLH3H"
        Me.TBZCFLH3H.Size = New System.Drawing.Size(35, 20)
        Me.TBZCFLH3H.TabIndex = 3
        Me.TBZCFLH3H.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TBZCFLH3T
        '
        Me.TBZCFLH3T.Location = New System.Drawing.Point(8, 37)
        Me.TBZCFLH3T.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TBZCFLH3T.Name = "TBZCFLH3T"
        Me.TBZCFLH3T.Size = New System.Drawing.Size(35, 20)
        Me.TBZCFLH3T.TabIndex = 1
        Me.TBZCFLH3T.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'CBZCFLH3
        '
        Me.CBZCFLH3.AutoSize = True
        Me.CBZCFLH3.Checked = True
        Me.CBZCFLH3.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CBZCFLH3.Location = New System.Drawing.Point(10, 0)
        Me.CBZCFLH3.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.CBZCFLH3.Name = "CBZCFLH3"
        Me.CBZCFLH3.Size = New System.Drawing.Size(15, 14)
        Me.CBZCFLH3.TabIndex = 0
        Me.CBZCFLH3.UseVisualStyleBackColor = True
        '
        'GBZCFLH2
        '
        Me.GBZCFLH2.Controls.Add(Me.LZCFLH2V)
        Me.GBZCFLH2.Controls.Add(Me.CBZCFLH2)
        Me.GBZCFLH2.Controls.Add(Me.LZCFLH2H)
        Me.GBZCFLH2.Controls.Add(Me.LZCFLH2T)
        Me.GBZCFLH2.Controls.Add(Me.TBZCFLH2T)
        Me.GBZCFLH2.Controls.Add(Me.TBZCFLH2V)
        Me.GBZCFLH2.Controls.Add(Me.TBZCFLH2H)
        Me.GBZCFLH2.Location = New System.Drawing.Point(147, 23)
        Me.GBZCFLH2.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.GBZCFLH2.Name = "GBZCFLH2"
        Me.GBZCFLH2.Padding = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.GBZCFLH2.Size = New System.Drawing.Size(138, 100)
        Me.GBZCFLH2.TabIndex = 1
        Me.GBZCFLH2.TabStop = False
        Me.GBZCFLH2.Text = "      2º Hipótesis "
        '
        'LZCFLH2V
        '
        Me.LZCFLH2V.AutoSize = True
        Me.LZCFLH2V.Location = New System.Drawing.Point(51, 21)
        Me.LZCFLH2V.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LZCFLH2V.Name = "LZCFLH2V"
        Me.LZCFLH2V.Size = New System.Drawing.Size(37, 13)
        Me.LZCFLH2V.TabIndex = 12
        Me.LZCFLH2V.Text = "Viento"
        '
        'CBZCFLH2
        '
        Me.CBZCFLH2.AutoSize = True
        Me.CBZCFLH2.Checked = True
        Me.CBZCFLH2.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CBZCFLH2.Location = New System.Drawing.Point(10, 0)
        Me.CBZCFLH2.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.CBZCFLH2.Name = "CBZCFLH2"
        Me.CBZCFLH2.Size = New System.Drawing.Size(15, 14)
        Me.CBZCFLH2.TabIndex = 0
        Me.CBZCFLH2.UseVisualStyleBackColor = True
        '
        'LZCFLH2H
        '
        Me.LZCFLH2H.AutoSize = True
        Me.LZCFLH2H.Location = New System.Drawing.Point(98, 21)
        Me.LZCFLH2H.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LZCFLH2H.Name = "LZCFLH2H"
        Me.LZCFLH2H.Size = New System.Drawing.Size(31, 13)
        Me.LZCFLH2H.TabIndex = 11
        Me.LZCFLH2H.Text = "Hielo"
        '
        'LZCFLH2T
        '
        Me.LZCFLH2T.AutoSize = True
        Me.LZCFLH2T.Location = New System.Drawing.Point(8, 21)
        Me.LZCFLH2T.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LZCFLH2T.Name = "LZCFLH2T"
        Me.LZCFLH2T.Size = New System.Drawing.Size(37, 13)
        Me.LZCFLH2T.TabIndex = 10
        Me.LZCFLH2T.Text = "Temp."
        '
        'TBZCFLH2T
        '
        Me.TBZCFLH2T.Location = New System.Drawing.Point(8, 42)
        Me.TBZCFLH2T.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TBZCFLH2T.Name = "TBZCFLH2T"
    End Sub
End Class
