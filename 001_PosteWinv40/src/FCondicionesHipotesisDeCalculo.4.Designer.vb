Partial Class FCondicionesHipotesisDeCalculo
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        '
        'TBZBFLH3H
        '
        Me.TBZBFLH3H.Size = New System.Drawing.Size(35, 20)
        Me.TBZBFLH3H.TabIndex = 3
        Me.TBZBFLH3H.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TBZBFLH3T
        '
        Me.TBZBFLH3T.Location = New System.Drawing.Point(8, 37)
        Me.TBZBFLH3T.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TBZBFLH3T.Name = "TBZBFLH3T"
        Me.TBZBFLH3T.Size = New System.Drawing.Size(35, 20)
        Me.TBZBFLH3T.TabIndex = 1
        Me.TBZBFLH3T.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'CBZBFLH3
        '
        Me.CBZBFLH3.AutoSize = True
        Me.CBZBFLH3.Checked = True
        Me.CBZBFLH3.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CBZBFLH3.Location = New System.Drawing.Point(10, 0)
        Me.CBZBFLH3.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.CBZBFLH3.Name = "CBZBFLH3"
        Me.CBZBFLH3.Size = New System.Drawing.Size(15, 14)
        Me.CBZBFLH3.TabIndex = 0
        Me.CBZBFLH3.UseVisualStyleBackColor = True
        '
        'GBZBFLH2
        '
        Me.GBZBFLH2.Controls.Add(Me.LZBFLH2V)
        Me.GBZBFLH2.Controls.Add(Me.CBZBFLH2)
        Me.GBZBFLH2.Controls.Add(Me.LZBFLH2H)
        Me.GBZBFLH2.Controls.Add(Me.LZBFLH2T)
        Me.GBZBFLH2.Controls.Add(Me.TBZBFLH2T)
        Me.GBZBFLH2.Controls.Add(Me.TBZBFLH2V)
        Me.GBZBFLH2.Controls.Add(Me.TBZBFLH2H)
        Me.GBZBFLH2.Location = New System.Drawing.Point(147, 23)
        Me.GBZBFLH2.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.GBZBFLH2.Name = "GBZBFLH2"
        Me.GBZBFLH2.Padding = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.GBZBFLH2.Size = New System.Drawing.Size(138, 100)
        Me.GBZBFLH2.TabIndex = 1
        Me.GBZBFLH2.TabStop = False
        Me.GBZBFLH2.Text = "      2º Hipótesis "
        '
        'LZBFLH2V
        '
        Me.LZBFLH2V.AutoSize = True
        Me.LZBFLH2V.Location = New System.Drawing.Point(51, 21)
        Me.LZBFLH2V.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LZBFLH2V.Name = "LZBFLH2V"
        Me.LZBFLH2V.Size = New System.Drawing.Size(37, 13)
        Me.LZBFLH2V.TabIndex = 12
        Me.LZBFLH2V.Text = "Viento"
        '
        'CBZBFLH2
        '
        Me.CBZBFLH2.AutoSize = True
        Me.CBZBFLH2.Checked = True
        Me.CBZBFLH2.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CBZBFLH2.Location = New System.Drawing.Point(10, 0)
        Me.CBZBFLH2.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.CBZBFLH2.Name = "CBZBFLH2"
        Me.CBZBFLH2.Size = New System.Drawing.Size(15, 14)
        Me.CBZBFLH2.TabIndex = 0
        Me.CBZBFLH2.UseVisualStyleBackColor = True
        '
        'LZBFLH2H
        '
        Me.LZBFLH2H.AutoSize = True
        Me.LZBFLH2H.Location = New System.Drawing.Point(98, 21)
        Me.LZBFLH2H.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LZBFLH2H.Name = "LZBFLH2H"
        Me.LZBFLH2H.Size = New System.Drawing.Size(31, 13)
        Me.LZBFLH2H.TabIndex = 11
        Me.LZBFLH2H.Text = "Hielo"
        '
        'LZBFLH2T
        '
        Me.LZBFLH2T.AutoSize = True
        Me.LZBFLH2T.Location = New System.Drawing.Point(8, 21)
        Me.LZBFLH2T.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LZBFLH2T.Name = "LZBFLH2T"
        Me.LZBFLH2T.Size = New System.Drawing.Size(37, 13)
        Me.LZBFLH2T.TabIndex = 10
        Me.LZBFLH2T.Text = "Temp."
        '
        'TBZBFLH2T
        '
        Me.TBZBFLH2T.Location = New System.Drawing.Point(8, 42)
        Me.TBZBFLH2T.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TBZBFLH2T.Name = "TBZBFLH2T"
        Me.TBZBFLH2T.Size = New System.Drawing.Size(35, 20)
        Me.TBZBFLH2T.TabIndex = 1
        Me.TBZBFLH2T.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TBZBFLH2V
        '
        Me.TBZBFLH2V.Location = New System.Drawing.Point(52, 42)
        Me.TBZBFLH2V.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TBZBFLH2V.Name = "TBZBFLH2V"
        Me.TBZBFLH2V.Size = New System.Drawing.Size(35, 20)
        Me.TBZBFLH2V.TabIndex = 2
        Me.TBZBFLH2V.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TBZBFLH2H
        '
        Me.TBZBFLH2H.Location = New System.Drawing.Point(98, 42)
        Me.TBZBFLH2H.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TBZBFLH2H.Name = "TBZBFLH2H"
        Me.TBZBFLH2H.Size = New System.Drawing.Size(35, 20)
        Me.TBZBFLH2H.TabIndex = 3
        Me.TBZBFLH2H.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'GBZBFLH1
        '
        Me.GBZBFLH1.Controls.Add(Me.LZBFLH1V)
        Me.GBZBFLH1.Controls.Add(Me.LZBFLH1H)
        Me.GBZBFLH1.Controls.Add(Me.LZBFLH1T)
        Me.GBZBFLH1.Controls.Add(Me.TBZBFLH1V)
        Me.GBZBFLH1.Controls.Add(Me.TBZBFLH1H)
        Me.GBZBFLH1.Controls.Add(Me.TBZBFLH1T)
        Me.GBZBFLH1.Controls.Add(Me.CBZBFLH1)
        Me.GBZBFLH1.Location = New System.Drawing.Point(4, 23)
        Me.GBZBFLH1.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.GBZBFLH1.Name = "GBZBFLH1"
        Me.GBZBFLH1.Padding = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.GBZBFLH1.Size = New System.Drawing.Size(138, 100)
        Me.GBZBFLH1.TabIndex = 0
        Me.GBZBFLH1.TabStop = False
        Me.GBZBFLH1.Text = "      1º Hipótesis"
        '
        'LZBFLH1V
        '
        Me.LZBFLH1V.AutoSize = True
        Me.LZBFLH1V.Location = New System.Drawing.Point(51, 21)
        Me.LZBFLH1V.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LZBFLH1V.Name = "LZBFLH1V"
        Me.LZBFLH1V.Size = New System.Drawing.Size(37, 13)
        Me.LZBFLH1V.TabIndex = 12
        Me.LZBFLH1V.Text = "Viento"
        '
        'LZBFLH1H
        '
        Me.LZBFLH1H.AutoSize = True
        Me.LZBFLH1H.Location = New System.Drawing.Point(98, 21)
        Me.LZBFLH1H.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LZBFLH1H.Name = "LZBFLH1H"
        Me.LZBFLH1H.Size = New System.Drawing.Size(31, 13)
        Me.LZBFLH1H.TabIndex = 11
        Me.LZBFLH1H.Text = "Hielo"
        '
        'LZBFLH1T
        '
        Me.LZBFLH1T.AutoSize = True
        Me.LZBFLH1T.Location = New System.Drawing.Point(8, 21)
        Me.LZBFLH1T.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LZBFLH1T.Name = "LZBFLH1T"
        Me.LZBFLH1T.Size = New System.Drawing.Size(37, 13)
        Me.LZBFLH1T.TabIndex = 10
        Me.LZBFLH1T.Text = "Temp."
        '
        'TBZBFLH1V
        '
        Me.TBZBFLH1V.Location = New System.Drawing.Point(52, 42)
        Me.TBZBFLH1V.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TBZBFLH1V.Name = "TBZBFLH1V"
        Me.TBZBFLH1V.Size = New System.Drawing.Size(35, 20)
        Me.TBZBFLH1V.TabIndex = 2
        Me.TBZBFLH1V.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TBZBFLH1H
        '
        Me.TBZBFLH1H.Location = New System.Drawing.Point(98, 42)
        Me.TBZBFLH1H.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TBZBFLH1H.Name = "TBZBFLH1H"
        Me.TBZBFLH1H.Size = New System.Drawing.Size(35, 20)
        Me.TBZBFLH1H.TabIndex = 3
        Me.TBZBFLH1H.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TBZBFLH1T
        '
        Me.TBZBFLH1T.Location = New System.Drawing.Point(8, 42)
        Me.TBZBFLH1T.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TBZBFLH1T.Name = "TBZBFLH1T"
        Me.TBZBFLH1T.Size = New System.Drawing.Size(35, 20)
        Me.TBZBFLH1T.TabIndex = 1
        Me.TBZBFLH1T.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'CBZBFLH1
        '
        Me.CBZBFLH1.AutoSize = True
        Me.CBZBFLH1.Checked = True
        Me.CBZBFLH1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CBZBFLH1.Location = New System.Drawing.Point(10, 0)
        Me.CBZBFLH1.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.CBZBFLH1.Name = "CBZBFLH1"
        Me.CBZBFLH1.Size = New System.Drawing.Size(15, 14)
        Me.CBZBFLH1.TabIndex = 0
        Me.CBZBFLH1.UseVisualStyleBackColor = True
        '
        'GBAnclajeZonaB
        '
        Me.GBAnclajeZonaB.Controls.Add(Me.GBZBANH4)
        Me.GBAnclajeZonaB.Controls.Add(Me.GBZBANH3)
        Me.GBAnclajeZonaB.Controls.Add(Me.GBZBANH2)
        Me.GBAnclajeZonaB.Controls.Add(Me.GBZBANH1)
        Me.GBAnclajeZonaB.Location = New System.Drawing.Point(7, 278)
        Me.GBAnclajeZonaB.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.GBAnclajeZonaB.Name = "GBAnclajeZonaB"
        Me.GBAnclajeZonaB.Padding = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.GBAnclajeZonaB.Size = New System.Drawing.Size(591, 130)
        Me.GBAnclajeZonaB.TabIndex = 2
        Me.GBAnclajeZonaB.TabStop = False
        Me.GBAnclajeZonaB.Text = " Anclaje "
        '
        'GBZBANH4
        '
        Me.GBZBANH4.Controls.Add(Me.TBZBANH4Cond)
        Me.GBZBANH4.Controls.Add(Me.LZBANH4Cond)
        Me.GBZBANH4.Controls.Add(Me.LZBANH4HT)
        Me.GBZBANH4.Controls.Add(Me.TBZBANH4HT)
        Me.GBZBANH4.Controls.Add(Me.LZBANH4V)
        Me.GBZBANH4.Controls.Add(Me.LZBANH4H)
        Me.GBZBANH4.Controls.Add(Me.LZBANH4T)
        Me.GBZBANH4.Controls.Add(Me.TBZBANH4V)
        Me.GBZBANH4.Controls.Add(Me.TBZBANH4H)
        Me.GBZBANH4.Controls.Add(Me.TBZBANH4T)
        Me.GBZBANH4.Controls.Add(Me.CBZBANH4)
        Me.GBZBANH4.Location = New System.Drawing.Point(432, 23)
        Me.GBZBANH4.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.GBZBANH4.Name = "GBZBANH4"
        Me.GBZBANH4.Padding = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.GBZBANH4.Size = New System.Drawing.Size(138, 100)
        Me.GBZBANH4.TabIndex = 3
        Me.GBZBANH4.TabStop = False
        Me.GBZBANH4.Text = "      4º Hipótesis "
        '
        'TBZBANH4Cond
        '
        Me.TBZBANH4Cond.Location = New System.Drawing.Point(77, 74)
        Me.TBZBANH4Cond.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TBZBANH4Cond.Name = "TBZBANH4Cond"
        Me.TBZBANH4Cond.Size = New System.Drawing.Size(54, 20)
        Me.TBZBANH4Cond.TabIndex = 5
        Me.TBZBANH4Cond.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LZBANH4Cond
        '
        Me.LZBANH4Cond.AutoSize = True
        Me.LZBANH4Cond.Location = New System.Drawing.Point(75, 58)
        Me.LZBANH4Cond.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LZBANH4Cond.Name = "LZBANH4Cond"
        Me.LZBANH4Cond.Size = New System.Drawing.Size(62, 13)
        Me.LZBANH4Cond.TabIndex = 16
        Me.LZBANH4Cond.Text = "Cond. (% T)"
        '
        'LZBANH4HT
        '
        Me.LZBANH4HT.AutoSize = True
        Me.LZBANH4HT.Location = New System.Drawing.Point(5, 58)
        Me.LZBANH4HT.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LZBANH4HT.Name = "LZBANH4HT"
        Me.LZBANH4HT.Size = New System.Drawing.Size(55, 13)
        Me.LZBANH4HT.TabIndex = 15
        Me.LZBANH4HT.Text = "H.T. (% T)"
        '
        'TBZBANH4HT
        '
        Me.TBZBANH4HT.Location = New System.Drawing.Point(8, 74)
        Me.TBZBANH4HT.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TBZBANH4HT.Name = "TBZBANH4HT"
        Me.TBZBANH4HT.Size = New System.Drawing.Size(54, 20)
        Me.TBZBANH4HT.TabIndex = 4
        Me.TBZBANH4HT.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LZBANH4V
        '
        Me.LZBANH4V.AutoSize = True
        Me.LZBANH4V.Location = New System.Drawing.Point(51, 21)
        Me.LZBANH4V.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LZBANH4V.Name = "LZBANH4V"
        Me.LZBANH4V.Size = New System.Drawing.Size(37, 13)
        Me.LZBANH4V.TabIndex = 12
        Me.LZBANH4V.Text = "Viento"
        '
        'LZBANH4H
        '
        Me.LZBANH4H.AutoSize = True
        Me.LZBANH4H.Location = New System.Drawing.Point(98, 21)
        Me.LZBANH4H.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LZBANH4H.Name = "LZBANH4H"
        Me.LZBANH4H.Size = New System.Drawing.Size(31, 13)
        Me.LZBANH4H.TabIndex = 11
        Me.LZBANH4H.Text = "Hielo"
        '
        'LZBANH4T
        '
        Me.LZBANH4T.AutoSize = True
        Me.LZBANH4T.Location = New System.Drawing.Point(8, 21)
        Me.LZBANH4T.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LZBANH4T.Name = "LZBANH4T"
        Me.LZBANH4T.Size = New System.Drawing.Size(37, 13)
        Me.LZBANH4T.TabIndex = 10
        Me.LZBANH4T.Text = "Temp."
        '
        'TBZBANH4V
        '
        Me.TBZBANH4V.Location = New System.Drawing.Point(53, 37)
        Me.TBZBANH4V.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TBZBANH4V.Name = "TBZBANH4V"
        Me.TBZBANH4V.Size = New System.Drawing.Size(35, 20)
        Me.TBZBANH4V.TabIndex = 2
        Me.TBZBANH4V.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TBZBANH4H
        '
        Me.TBZBANH4H.Location = New System.Drawing.Point(98, 37)
        Me.TBZBANH4H.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TBZBANH4H.Name = "TBZBANH4H"
        Me.TBZBANH4H.Size = New System.Drawing.Size(35, 20)
        Me.TBZBANH4H.TabIndex = 3
        Me.TBZBANH4H.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TBZBANH4T
        '
        Me.TBZBANH4T.Location = New System.Drawing.Point(8, 37)
        Me.TBZBANH4T.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TBZBANH4T.Name = "TBZBANH4T"
        Me.TBZBANH4T.Size = New System.Drawing.Size(35, 20)
        Me.TBZBANH4T.TabIndex = 1
        Me.TBZBANH4T.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'CBZBANH4
        '
        Me.CBZBANH4.AutoSize = True
        Me.CBZBANH4.Checked = True
        Me.CBZBANH4.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CBZBANH4.Location = New System.Drawing.Point(10, 0)
        Me.CBZBANH4.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.CBZBANH4.Name = "CBZBANH4"
        Me.CBZBANH4.Size = New System.Drawing.Size(15, 14)
        Me.CBZBANH4.TabIndex = 0
        Me.CBZBANH4.UseVisualStyleBackColor = True
        '
        'GBZBANH3
        '
        Me.GBZBANH3.Controls.Add(Me.TBZBANH3Cond)
        Me.GBZBANH3.Controls.Add(Me.LZBANH3Cond)
        Me.GBZBANH3.Controls.Add(Me.LZBANH3HT)
        Me.GBZBANH3.Controls.Add(Me.TBZBANH3HT)
        Me.GBZBANH3.Controls.Add(Me.LZBANH3V)
        Me.GBZBANH3.Controls.Add(Me.LZBANH3H)
        Me.GBZBANH3.Controls.Add(Me.LZBANH3T)
        Me.GBZBANH3.Controls.Add(Me.TBZBANH3V)
        Me.GBZBANH3.Controls.Add(Me.TBZBANH3H)
        Me.GBZBANH3.Controls.Add(Me.TBZBANH3T)
        Me.GBZBANH3.Controls.Add(Me.CBZBANH3)
        Me.GBZBANH3.Location = New System.Drawing.Point(290, 23)
        Me.GBZBANH3.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.GBZBANH3.Name = "GBZBANH3"
        Me.GBZBANH3.Padding = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.GBZBANH3.Size = New System.Drawing.Size(138, 100)
        Me.GBZBANH3.TabIndex = 2
        Me.GBZBANH3.TabStop = False
        Me.GBZBANH3.Text = "      3º Hipótesis "
        '
        'TBZBANH3Cond
        '
        Me.TBZBANH3Cond.Location = New System.Drawing.Point(77, 74)
        Me.TBZBANH3Cond.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TBZBANH3Cond.Name = "TBZBANH3Cond"
        Me.TBZBANH3Cond.Size = New System.Drawing.Size(54, 20)
        Me.TBZBANH3Cond.TabIndex = 5
        Me.TBZBANH3Cond.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LZBANH3Cond
        '
        Me.LZBANH3Cond.AutoSize = True
        Me.LZBANH3Cond.Location = New System.Drawing.Point(75, 58)
        Me.LZBANH3Cond.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LZBANH3Cond.Name = "LZBANH3Cond"
        Me.LZBANH3Cond.Size = New System.Drawing.Size(62, 13)
        Me.LZBANH3Cond.TabIndex = 16
        Me.LZBANH3Cond.Text = "Cond. (% T)"
        '
        'LZBANH3HT
        '
        Me.LZBANH3HT.AutoSize = True
        Me.LZBANH3HT.Location = New System.Drawing.Point(5, 58)
        Me.LZBANH3HT.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LZBANH3HT.Name = "LZBANH3HT"
        Me.LZBANH3HT.Size = New System.Drawing.Size(55, 13)
        Me.LZBANH3HT.TabIndex = 15
        Me.LZBANH3HT.Text = "H.T. (% T)"
        '
        'TBZBANH3HT
        '
        Me.TBZBANH3HT.Location = New System.Drawing.Point(8, 74)
        Me.TBZBANH3HT.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TBZBANH3HT.Name = "TBZBANH3HT"
        Me.TBZBANH3HT.Size = New System.Drawing.Size(54, 20)
        Me.TBZBANH3HT.TabIndex = 4
        Me.TBZBANH3HT.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LZBANH3V
        '
        Me.LZBANH3V.AutoSize = True
        Me.LZBANH3V.Location = New System.Drawing.Point(51, 21)
        Me.LZBANH3V.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LZBANH3V.Name = "LZBANH3V"
        Me.LZBANH3V.Size = New System.Drawing.Size(37, 13)
        Me.LZBANH3V.TabIndex = 12
        Me.LZBANH3V.Text = "Viento"
        '
        'LZBANH3H
        '
        Me.LZBANH3H.AutoSize = True
        Me.LZBANH3H.Location = New System.Drawing.Point(98, 21)
        Me.LZBANH3H.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LZBANH3H.Name = "LZBANH3H"
        Me.LZBANH3H.Size = New System.Drawing.Size(31, 13)
        Me.LZBANH3H.TabIndex = 11
        Me.LZBANH3H.Text = "Hielo"
        '
        'LZBANH3T
        '
        Me.LZBANH3T.AutoSize = True
        Me.LZBANH3T.Location = New System.Drawing.Point(8, 21)
        Me.LZBANH3T.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LZBANH3T.Name = "LZBANH3T"
        Me.LZBANH3T.Size = New System.Drawing.Size(37, 13)
        Me.LZBANH3T.TabIndex = 10
        Me.LZBANH3T.Text = "Temp."
        '
        'TBZBANH3V
        '
        Me.TBZBANH3V.Location = New System.Drawing.Point(53, 37)
        Me.TBZBANH3V.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TBZBANH3V.Name = "TBZBANH3V"
        Me.TBZBANH3V.Size = New System.Drawing.Size(35, 20)
        Me.TBZBANH3V.TabIndex = 2
        Me.TBZBANH3V.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TBZBANH3H
        '
        Me.TBZBANH3H.Location = New System.Drawing.Point(98, 37)
        Me.TBZBANH3H.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TBZBANH3H.Name = "TBZBANH3H"
        Me.TBZBANH3H.Size = New System.Drawing.Size(35, 20)
        Me.TBZBANH3H.TabIndex = 3
        Me.TBZBANH3H.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TBZBANH3T
        '
        Me.TBZBANH3T.Location = New System.Drawing.Point(8, 37)
        Me.TBZBANH3T.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TBZBANH3T.Name = "TBZBANH3T"
        Me.TBZBANH3T.Size = New System.Drawing.Size(35, 20)
        Me.TBZBANH3T.TabIndex = 1
        Me.TBZBANH3T.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'CBZBANH3
        '
        Me.CBZBANH3.AutoSize = True
        Me.CBZBANH3.Checked = True
        Me.CBZBANH3.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CBZBANH3.Location = New System.Drawing.Point(10, 0)
        Me.CBZBANH3.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.CBZBANH3.Name = "CBZBANH3"
        Me.CBZBANH3.Size = New System.Drawing.Size(15, 14)
        Me.CBZBANH3.TabIndex = 0
        Me.CBZBANH3.UseVisualStyleBackColor = True
        '
        'GBZBANH2
        '
        Me.GBZBANH2.Controls.Add(Me.LZBANH2V)
        Me.GBZBANH2.Controls.Add(Me.CBZBANH2)
        Me.GBZBANH2.Controls.Add(Me.LZBANH2H)
        Me.GBZBANH2.Controls.Add(Me.LZBANH2T)
        Me.GBZBANH2.Controls.Add(Me.TBZBANH2T)
        Me.GBZBANH2.Controls.Add(Me.TBZBANH2V)
        Me.GBZBANH2.Controls.Add(Me.TBZBANH2H)
        Me.GBZBANH2.Location = New System.Drawing.Point(147, 23)
        Me.GBZBANH2.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.GBZBANH2.Name = "GBZBANH2"
        Me.GBZBANH2.Padding = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.GBZBANH2.Size = New System.Drawing.Size(138, 100)
        Me.GBZBANH2.TabIndex = 1
        Me.GBZBANH2.TabStop = False
        Me.GBZBANH2.Text = "      2º Hipótesis "
        '
        'LZBANH2V
        '
        Me.LZBANH2V.AutoSize = True
        Me.LZBANH2V.Location = New System.Drawing.Point(51, 21)
        Me.LZBANH2V.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LZBANH2V.Name = "LZBANH2V"
        Me.LZBANH2V.Size = New System.Drawing.Size(37, 13)
        Me.LZBANH2V.TabIndex = 12
        Me.LZBANH2V.Text = "Viento"
        '
        'CBZBANH2
        '
        Me.CBZBANH2.AutoSize = True
        Me.CBZBANH2.Checked = True
        Me.CBZBANH2.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CBZBANH2.Location = New System.Drawing.Point(10, 0)
        Me.CBZBANH2.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.CBZBANH2.Name = "CBZBANH2"
        Me.CBZBANH2.Size = New System.Drawing.Size(15, 14)
        Me.CBZBANH2.TabIndex = 0
        Me.CBZBANH2.UseVisualStyleBackColor = True
        '
        'LZBANH2H
        '
        Me.LZBANH2H.AutoSize = True
        Me.LZBANH2H.Location = New System.Drawing.Point(98, 21)
        Me.LZBANH2H.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LZBANH2H.Name = "LZBANH2H"
        Me.LZBANH2H.Size = New System.Drawing.Size(31, 13)
        Me.LZBANH2H.TabIndex = 11
        Me.LZBANH2H.Text = "Hielo"
        '
        'LZBANH2T
        '
        Me.LZBANH2T.AutoSize = True
        Me.LZBANH2T.Location = New System.Drawing.Point(8, 21)
        Me.LZBANH2T.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LZBANH2T.Name = "LZBANH2T"
        Me.LZBANH2T.Size = New System.Drawing.Size(37, 13)
        Me.LZBANH2T.TabIndex = 10
        Me.LZBANH2T.Text = "Temp."
        '
        'TBZBANH2T
        '
        Me.TBZBANH2T.Location = New System.Drawing.Point(8, 42)
        Me.TBZBANH2T.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TBZBANH2T.Name = "TBZBANH2T"
        Me.TBZBANH2T.Size = New System.Drawing.Size(35, 20)
        Me.TBZBANH2T.TabIndex = 1
        Me.TBZBANH2T.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TBZBANH2V
        '
        Me.TBZBANH2V.Location = New System.Drawing.Point(52, 42)
        Me.TBZBANH2V.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TBZBANH2V.Name = "TBZBANH2V"
        Me.TBZBANH2V.Size = New System.Drawing.Size(35, 20)
        Me.TBZBANH2V.TabIndex = 2
        Me.TBZBANH2V.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TBZBANH2H
        '
        Me.TBZBANH2H.Location = New System.Drawing.Point(98, 42)
        Me.TBZBANH2H.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TBZBANH2H.Name = "TBZBANH2H"
        Me.TBZBANH2H.Size = New System.Drawing.Size(35, 20)
        Me.TBZBANH2H.TabIndex = 3
        Me.TBZBANH2H.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'GBZBANH1
        '
        Me.GBZBANH1.Controls.Add(Me.LZBANH1V)
        Me.GBZBANH1.Controls.Add(Me.LZBANH1H)
        Me.GBZBANH1.Controls.Add(Me.LZBANH1T)
        Me.GBZBANH1.Controls.Add(Me.TBZBANH1V)
        Me.GBZBANH1.Controls.Add(Me.TBZBANH1H)
        Me.GBZBANH1.Controls.Add(Me.TBZBANH1T)
        Me.GBZBANH1.Controls.Add(Me.CBZBANH1)
        Me.GBZBANH1.Location = New System.Drawing.Point(4, 23)
        Me.GBZBANH1.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.GBZBANH1.Name = "GBZBANH1"
        Me.GBZBANH1.Padding = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.GBZBANH1.Size = New System.Drawing.Size(138, 100)
        Me.GBZBANH1.TabIndex = 0
        Me.GBZBANH1.TabStop = False
        Me.GBZBANH1.Text = "      1º Hipótesis"
        '
        'LZBANH1V
        '
        Me.LZBANH1V.AutoSize = True
        Me.LZBANH1V.Location = New System.Drawing.Point(51, 21)
        Me.LZBANH1V.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LZBANH1V.Name = "LZBANH1V"
        Me.LZBANH1V.Size = New System.Drawing.Size(37, 13)
        Me.LZBANH1V.TabIndex = 12
        Me.LZBANH1V.Text = "Viento"
        '
        'LZBANH1H
        '
        Me.LZBANH1H.AutoSize = True
        Me.LZBANH1H.Location = New System.Drawing.Point(98, 21)
        Me.LZBANH1H.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LZBANH1H.Name = "LZBANH1H"
        Me.LZBANH1H.Size = New System.Drawing.Size(31, 13)
        Me.LZBANH1H.TabIndex = 11
        Me.LZBANH1H.Text = "Hielo"
        '
        'LZBANH1T
        '
        Me.LZBANH1T.AutoSize = True
        Me.LZBANH1T.Location = New System.Drawing.Point(8, 21)
        Me.LZBANH1T.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LZBANH1T.Name = "LZBANH1T"
        Me.LZBANH1T.Size = New System.Drawing.Size(37, 13)
        Me.LZBANH1T.TabIndex = 10
        Me.LZBANH1T.Text = "Temp."
        '
        'TBZBANH1V
        '
        Me.TBZBANH1V.Location = New System.Drawing.Point(52, 42)
        Me.TBZBANH1V.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TBZBANH1V.Name = "TBZBANH1V"
        Me.TBZBANH1V.Size = New System.Drawing.Size(35, 20)
        Me.TBZBANH1V.TabIndex = 2
        Me.TBZBANH1V.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TBZBANH1H
        '
        Me.TBZBANH1H.Location = New System.Drawing.Point(98, 42)
        Me.TBZBANH1H.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TBZBANH1H.Name = "TBZBANH1H"
        Me.TBZBANH1H.Size = New System.Drawing.Size(35, 20)
        Me.TBZBANH1H.TabIndex = 3
        Me.TBZBANH1H.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TBZBANH1T
        '
        Me.TBZBANH1T.Location = New System.Drawing.Point(8, 42)
        Me.TBZBANH1T.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TBZBANH1T.Name = "TBZBANH1T"
        Me.TBZBANH1T.Size = New System.Drawing.Size(35, 20)
        Me.TBZBANH1T.TabIndex = 1
        Me.TBZBANH1T.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'CBZBANH1
        '
        Me.CBZBANH1.AutoSize = True
        Me.CBZBANH1.Checked = True
        Me.CBZBANH1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CBZBANH1.Location = New System.Drawing.Point(10, 0)
        Me.CBZBANH1.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.CBZBANH1.Name = "CBZBANH1"
        Me.CBZBANH1.Size = New System.Drawing.Size(15, 14)
        Me.CBZBANH1.TabIndex = 0
        Me.CBZBANH1.UseVisualStyleBackColor = True
        '
        'GBAmarreZonaB
        '
        Me.GBAmarreZonaB.Controls.Add(Me.GBZBAMH4)
        Me.GBAmarreZonaB.Controls.Add(Me.GBZBAMH3)
        Me.GBAmarreZonaB.Controls.Add(Me.GBZBAMH2)
        Me.GBAmarreZonaB.Controls.Add(Me.GBZBAMH1)
        Me.GBAmarreZonaB.Location = New System.Drawing.Point(7, 143)
        Me.GBAmarreZonaB.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.GBAmarreZonaB.Name = "GBAmarreZonaB"
        Me.GBAmarreZonaB.Padding = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.GBAmarreZonaB.Size = New System.Drawing.Size(591, 130)
        Me.GBAmarreZonaB.TabIndex = 1
        Me.GBAmarreZonaB.TabStop = False
        Me.GBAmarreZonaB.Text = " Amarre "
        '
        'GBZBAMH4
        '
        Me.GBZBAMH4.Controls.Add(Me.TBZBAMH4Cond)
        Me.GBZBAMH4.Controls.Add(Me.LZBAMH4Cond)
        Me.GBZBAMH4.Controls.Add(Me.LZBAMH4HT)
        Me.GBZBAMH4.Controls.Add(Me.TBZBAMH4HT)
        Me.GBZBAMH4.Controls.Add(Me.LZBAMH4V)
        Me.GBZBAMH4.Controls.Add(Me.LZBAMH4H)
        Me.GBZBAMH4.Controls.Add(Me.LZBAMH4T)
        Me.GBZBAMH4.Controls.Add(Me.TBZBAMH4V)
        Me.GBZBAMH4.Controls.Add(Me.TBZBAMH4H)
        Me.GBZBAMH4.Controls.Add(Me.TBZBAMH4T)
        Me.GBZBAMH4.Controls.Add(Me.CBZBAMH4)
        Me.GBZBAMH4.Location = New System.Drawing.Point(432, 23)
        Me.GBZBAMH4.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.GBZBAMH4.Name = "GBZBAMH4"
        Me.GBZBAMH4.Padding = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.GBZBAMH4.Size = New System.Drawing.Size(138, 100)
        Me.GBZBAMH4.TabIndex = 3
        Me.GBZBAMH4.TabStop = False
        Me.GBZBAMH4.Text = "      4º Hipótesis "
        '
        'TBZBAMH4Cond
        '
        Me.TBZBAMH4Cond.Location = New System.Drawing.Point(77, 74)
        Me.TBZBAMH4Cond.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TBZBAMH4Cond.Name = "TBZBAMH4Cond"
        Me.TBZBAMH4Cond.Size = New System.Drawing.Size(54, 20)
        Me.TBZBAMH4Cond.TabIndex = 5
        Me.TBZBAMH4Cond.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LZBAMH4Cond
        '
        Me.LZBAMH4Cond.AutoSize = True
        Me.LZBAMH4Cond.Location = New System.Drawing.Point(75, 58)
        Me.LZBAMH4Cond.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LZBAMH4Cond.Name = "LZBAMH4Cond"
        Me.LZBAMH4Cond.Size = New System.Drawing.Size(62, 13)
        Me.LZBAMH4Cond.TabIndex = 16
        Me.LZBAMH4Cond.Text = "Cond. (% T)"
        '
        'LZBAMH4HT
        '
        Me.LZBAMH4HT.AutoSize = True
        Me.LZBAMH4HT.Location = New System.Drawing.Point(5, 58)
        Me.LZBAMH4HT.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LZBAMH4HT.Name = "LZBAMH4HT"
        Me.LZBAMH4HT.Size = New System.Drawing.Size(55, 13)
        Me.LZBAMH4HT.TabIndex = 15
        Me.LZBAMH4HT.Text = "H.T. (% T)"
        '
        'TBZBAMH4HT
        '
        Me.TBZBAMH4HT.Location = New System.Drawing.Point(8, 74)
        Me.TBZBAMH4HT.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TBZBAMH4HT.Name = "TBZBAMH4HT"
        Me.TBZBAMH4HT.Size = New System.Drawing.Size(54, 20)
        Me.TBZBAMH4HT.TabIndex = 4
        Me.TBZBAMH4HT.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LZBAMH4V
        '
        Me.LZBAMH4V.AutoSize = True
        Me.LZBAMH4V.Location = New System.Drawing.Point(51, 21)
        Me.LZBAMH4V.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LZBAMH4V.Name = "LZBAMH4V"
        Me.LZBAMH4V.Size = New System.Drawing.Size(37, 13)
        Me.LZBAMH4V.TabIndex = 12
        Me.LZBAMH4V.Text = "Viento"
        '
        'LZBAMH4H
        '
        Me.LZBAMH4H.AutoSize = True
        Me.LZBAMH4H.Location = New System.Drawing.Point(98, 21)
        Me.LZBAMH4H.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LZBAMH4H.Name = "LZBAMH4H"
        Me.LZBAMH4H.Size = New System.Drawing.Size(31, 13)
        Me.LZBAMH4H.TabIndex = 11
        Me.LZBAMH4H.Text = "Hielo"
        '
        'LZBAMH4T
        '
        Me.LZBAMH4T.AutoSize = True
        Me.LZBAMH4T.Location = New System.Drawing.Point(8, 21)
        Me.LZBAMH4T.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LZBAMH4T.Name = "LZBAMH4T"
        Me.LZBAMH4T.Size = New System.Drawing.Size(37, 13)
        Me.LZBAMH4T.TabIndex = 10
        Me.LZBAMH4T.Text = "Temp."
        '
        'TBZBAMH4V
        '
        Me.TBZBAMH4V.Location = New System.Drawing.Point(53, 37)
        Me.TBZBAMH4V.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TBZBAMH4V.Name = "TBZBAMH4V"
        Me.TBZBAMH4V.Size = New System.Drawing.Size(35, 20)
        Me.TBZBAMH4V.TabIndex = 2
        Me.TBZBAMH4V.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TBZBAMH4H
        '
        Me.TBZBAMH4H.Location = New System.Drawing.Point(98, 37)
        Me.TBZBAMH4H.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TBZBAMH4H.Name = "TBZBAMH4H"
        Me.TBZBAMH4H.Size = New System.Drawing.Size(35, 20)
        Me.TBZBAMH4H.TabIndex = 3
        Me.TBZBAMH4H.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TBZBAMH4T
        '
        Me.TBZBAMH4T.Location = New System.Drawing.Point(8, 37)
        Me.TBZBAMH4T.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TBZBAMH4T.Name = "TBZBAMH4T"
        Me.TBZBAMH4T.Size = New System.Drawing.Size(35, 20)
        Me.TBZBAMH4T.TabIndex = 1
        Me.TBZBAMH4T.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'CBZBAMH4
        '
        Me.CBZBAMH4.AutoSize = True
        Me.CBZBAMH4.Checked = True
        Me.CBZBAMH4.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CBZBAMH4.Location = New System.Drawing.Point(10, 0)
        Me.CBZBAMH4.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.CBZBAMH4.Name = "CBZBAMH4"
        Me.CBZBAMH4.Size = New System.Drawing.Size(15, 14)
        Me.CBZBAMH4.TabIndex = 0
        Me.CBZBAMH4.UseVisualStyleBackColor = True
        '
        'GBZBAMH3
        '
        Me.GBZBAMH3.Controls.Add(Me.TBZBAMH3Cond)
        Me.GBZBAMH3.Controls.Add(Me.LZBAMH3Cond)
        Me.GBZBAMH3.Controls.Add(Me.LZBAMH3HT)
        Me.GBZBAMH3.Controls.Add(Me.TBZBAMH3HT)
        Me.GBZBAMH3.Controls.Add(Me.LZBAMH3V)
        Me.GBZBAMH3.Controls.Add(Me.LZBAMH3H)
        Me.GBZBAMH3.Controls.Add(Me.LZBAMH3T)
        Me.GBZBAMH3.Controls.Add(Me.TBZBAMH3V)
        Me.GBZBAMH3.Controls.Add(Me.TBZBAMH3H)
        Me.GBZBAMH3.Controls.Add(Me.TBZBAMH3T)
        Me.GBZBAMH3.Controls.Add(Me.CBZBAMH3)
        Me.GBZBAMH3.Location = New System.Drawing.Point(290, 23)
        Me.GBZBAMH3.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.GBZBAMH3.Name = "GBZBAMH3"
        Me.GBZBAMH3.Padding = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.GBZBAMH3.Size = New System.Drawing.Size(138, 100)
        Me.GBZBAMH3.TabIndex = 2
        Me.GBZBAMH3.TabStop = False
        Me.GBZBAMH3.Text = "      3º Hipótesis "
        '
        'TBZBAMH3Cond
        '
        Me.TBZBAMH3Cond.Location = New System.Drawing.Point(77, 74)
        Me.TBZBAMH3Cond.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TBZBAMH3Cond.Name = "TBZBAMH3Cond"
        Me.TBZBAMH3Cond.Size = New System.Drawing.Size(54, 20)
        Me.TBZBAMH3Cond.TabIndex = 5
        Me.TBZBAMH3Cond.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LZBAMH3Cond
        '
        Me.LZBAMH3Cond.AutoSize = True
        Me.LZBAMH3Cond.Location = New System.Drawing.Point(75, 58)
        Me.LZBAMH3Cond.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LZBAMH3Cond.Name = "LZBAMH3Cond"
        Me.LZBAMH3Cond.Size = New System.Drawing.Size(62, 13)
        Me.LZBAMH3Cond.TabIndex = 16
        Me.LZBAMH3Cond.Text = "Cond. (% T)"
        '
        'LZBAMH3HT
        '
        Me.LZBAMH3HT.AutoSize = True
        Me.LZBAMH3HT.Location = New System.Drawing.Point(5, 58)
        Me.LZBAMH3HT.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LZBAMH3HT.Name = "LZBAMH3HT"
        Me.LZBAMH3HT.Size = New System.Drawing.Size(55, 13)
        Me.LZBAMH3HT.TabIndex = 15
        Me.LZBAMH3HT.Text = "H.T. (% T)"
        '
        'TBZBAMH3HT
        '
        Me.TBZBAMH3HT.Location = New System.Drawing.Point(8, 74)
        Me.TBZBAMH3HT.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TBZBAMH3HT.Name = "TBZBAMH3HT"
        Me.TBZBAMH3HT.Size = New System.Drawing.Size(54, 20)
        Me.TBZBAMH3HT.TabIndex = 4
        Me.TBZBAMH3HT.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LZBAMH3V
        '
        Me.LZBAMH3V.AutoSize = True
        Me.LZBAMH3V.Location = New System.Drawing.Point(51, 21)
        Me.LZBAMH3V.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LZBAMH3V.Name = "LZBAMH3V"
        Me.LZBAMH3V.Size = New System.Drawing.Size(37, 13)
        Me.LZBAMH3V.TabIndex = 12
        Me.LZBAMH3V.Text = "Viento"
        '
        'LZBAMH3H
        '
        Me.LZBAMH3H.AutoSize = True
        Me.LZBAMH3H.Location = New System.Drawing.Point(98, 21)
        Me.LZBAMH3H.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LZBAMH3H.Name = "LZBAMH3H"
        Me.LZBAMH3H.Size = New System.Drawing.Size(31, 13)
        Me.LZBAMH3H.TabIndex = 11
        Me.LZBAMH3H.Text = "Hielo"
        '
        'LZBAMH3T
        '
        Me.LZBAMH3T.AutoSize = True
        Me.LZBAMH3T.Location = New System.Drawing.Point(8, 21)
        Me.LZBAMH3T.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LZBAMH3T.Name = "LZBAMH3T"
        Me.LZBAMH3T.Size = New System.Drawing.Size(37, 13)
        Me.LZBAMH3T.TabIndex = 10
        Me.LZBAMH3T.Text = "Temp."
        '
        'TBZBAMH3V
        '
        Me.TBZBAMH3V.Location = New System.Drawing.Point(53, 37)
        Me.TBZBAMH3V.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TBZBAMH3V.Name = "TBZBAMH3V"
        Me.TBZBAMH3V.Size = New System.Drawing.Size(35, 20)
        Me.TBZBAMH3V.TabIndex = 2
        Me.TBZBAMH3V.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TBZBAMH3H
        '
        Me.TBZBAMH3H.Location = New System.Drawing.Point(98, 37)
        Me.TBZBAMH3H.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TBZBAMH3H.Name = "TBZBAMH3H"
        Me.TBZBAMH3H.Size = New System.Drawing.Size(35, 20)
        Me.TBZBAMH3H.TabIndex = 3
        Me.TBZBAMH3H.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TBZBAMH3T
        '
        Me.TBZBAMH3T.Location = New System.Drawing.Point(8, 37)
        Me.TBZBAMH3T.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TBZBAMH3T.Name = "TBZBAMH3T"
        Me.TBZBAMH3T.Size = New System.Drawing.Size(35, 20)
        Me.TBZBAMH3T.TabIndex = 1
        Me.TBZBAMH3T.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'CBZBAMH3
        '
        Me.CBZBAMH3.AutoSize = True
        Me.CBZBAMH3.Checked = True
        Me.CBZBAMH3.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CBZBAMH3.Location = New System.Drawing.Point(10, 0)
        Me.CBZBAMH3.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.CBZBAMH3.Name = "CBZBAMH3"
        Me.CBZBAMH3.Size = New System.Drawing.Size(15, 14)
        Me.CBZBAMH3.TabIndex = 0
        Me.CBZBAMH3.UseVisualStyleBackColor = True
        '
        'GBZBAMH2
        '
        Me.GBZBAMH2.Controls.Add(Me.LZBAMH2V)
        Me.GBZBAMH2.Controls.Add(Me.CBZBAMH2)
        Me.GBZBAMH2.Controls.Add(Me.LZBAMH2H)
        Me.GBZBAMH2.Controls.Add(Me.LZBAMH2T)
        Me.GBZBAMH2.Controls.Add(Me.TBZBAMH2T)
        Me.GBZBAMH2.Controls.Add(Me.TBZBAMH2V)
        Me.GBZBAMH2.Controls.Add(Me.TBZBAMH2H)
        Me.GBZBAMH2.Location = New System.Drawing.Point(147, 23)
        Me.GBZBAMH2.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.GBZBAMH2.Name = "GBZBAMH2"
        Me.GBZBAMH2.Padding = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.GBZBAMH2.Size = New System.Drawing.Size(138, 100)
        Me.GBZBAMH2.TabIndex = 1
        Me.GBZBAMH2.TabStop = False
        Me.GBZBAMH2.Text = "      2º Hipótesis "
        '
        'LZBAMH2V
        '
        Me.LZBAMH2V.AutoSize = True
        Me.LZBAMH2V.Location = New System.Drawing.Point(51, 21)
    End Sub

End Class
