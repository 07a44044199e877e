Partial Class FCondicionesHipotesisDeCalculo
    Inherits System.Windows.Forms.Form

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart9()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FCondicionesHipotesisDeCalculo))
        '
        'GBZUSH4
        '
        Me.GBZUSH4.Controls.Add(Me.TBZUSH4H)
        Me.GBZUSH4.Controls.Add(Me.TBZUSH4T)
        Me.GBZUSH4.Controls.Add(Me.CBZUSH4)
        Me.GBZUSH4.Location = New System.Drawing.Point(432, 23)
        Me.GBZUSH4.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.GBZUSH4.Name = "GBZUSH4"
        Me.GBZUSH4.Padding = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.GBZUSH4.Size = New System.Drawing.Size(138, 100)
        Me.GBZUSH4.TabIndex = 3
        Me.GBZUSH4.TabStop = False
        Me.GBZUSH4.Text = "      4º Hipótesis "
        '
        'TBZUSH4Cond
        '
        Me.TBZUSH4Cond.Location = New System.Drawing.Point(77, 74)
        Me.TBZUSH4Cond.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TBZUSH4Cond.Name = "TBZUSH4Cond"
        Me.TBZUSH4Cond.Size = New System.Drawing.Size(54, 20)
        Me.TBZUSH4Cond.TabIndex = 5
        Me.TBZUSH4Cond.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LZUSH4Cond
        '
        Me.LZUSH4Cond.AutoSize = True
        Me.LZUSH4Cond.Location = New System.Drawing.Point(75, 58)
        Me.LZUSH4Cond.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LZUSH4Cond.Name = "LZUSH4Cond"
        Me.LZUSH4Cond.Size = New System.Drawing.Size(62, 13)
        Me.LZUSH4Cond.TabIndex = 16
        Me.LZUSH4Cond.Text = "Cond. (% T)"
        '
        'LZUSH4HT
        '
        Me.LZUSH4HT.AutoSize = True
        Me.LZUSH4HT.Location = New System.Drawing.Point(5, 58)
        Me.LZUSH4HT.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LZUSH4HT.Name = "LZUSH4HT"
        Me.LZUSH4HT.Size = New System.Drawing.Size(55, 13)
        Me.LZUSH4HT.TabIndex = 15
        Me.LZUSH4HT.Text = "H.T. (% T)"
        '
        'TBZUSH4HT
        '
        Me.TBZUSH4HT.Location = New System.Drawing.Point(8, 74)
        Me.TBZUSH4HT.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TBZUSH4HT.Name = "TBZUSH4HT"
        Me.TBZUSH4HT.Size = New System.Drawing.Size(54, 20)
        Me.TBZUSH4HT.TabIndex = 4
        Me.TBZUSH4HT.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LZUSH4V
        '
        Me.LZUSH4V.AutoSize = True
        Me.LZUSH4V.Location = New System.Drawing.Point(51, 21)
        Me.LZUSH4V.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LZUSH4V.Name = "LZUSH4V"
        Me.LZUSH4V.Size = New System.Drawing.Size(37, 13)
        Me.LZUSH4V.TabIndex = 12
        Me.LZUSH4V.Text = "Viento"
        '
        'LZUSH4H
        '
        Me.LZUSH4H.AutoSize = True
        Me.LZUSH4H.Location = New System.Drawing.Point(98, 21)
        Me.LZUSH4H.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LZUSH4H.Name = "LZUSH4H"
        Me.LZUSH4H.Size = New System.Drawing.Size(31, 13)
        Me.LZUSH4H.TabIndex = 11
        Me.LZUSH4H.Text = "Hielo"
        '
        'LZUSH4T
        '
        Me.LZUSH4T.AutoSize = True
        Me.LZUSH4T.Location = New System.Drawing.Point(8, 21)
        Me.LZUSH4T.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LZUSH4T.Name = "LZUSH4T"
        Me.LZUSH4T.Size = New System.Drawing.Size(37, 13)
        Me.LZUSH4T.TabIndex = 10
        Me.LZUSH4T.Text = "Temp."
        '
        'TBZUSH4V
        '
        Me.TBZUSH4V.Location = New System.Drawing.Point(53, 37)
        Me.TBZUSH4V.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TBZUSH4V.Name = "TBZUSH4V"
        Me.TBZUSH4V.Size = New System.Drawing.Size(35, 20)
        Me.TBZUSH4V.TabIndex = 2
        Me.TBZUSH4V.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TBZUSH4H
        '
        Me.TBZUSH4H.Location = New System.Drawing.Point(98, 37)
        Me.TBZUSH4H.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TBZUSH4H.Name = "TBZUSH4H"
        Me.TBZUSH4H.Size = New System.Drawing.Size(35, 20)
        Me.TBZUSH4H.TabIndex = 3
        Me.TBZUSH4H.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TBZUSH4T
        '
        Me.TBZUSH4T.Location = New System.Drawing.Point(8, 37)
        Me.TBZUSH4T.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TBZUSH4T.Name = "TBZUSH4T"
        Me.TBZUSH4T.Size = New System.Drawing.Size(35, 20)
        Me.TBZUSH4T.TabIndex = 1
        Me.TBZUSH4T.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'CBZUSH4
        '
        Me.CBZUSH4.AutoSize = True
        Me.CBZUSH4.Checked = True
        Me.CBZUSH4.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CBZUSH4.Location = New System.Drawing.Point(10, 0)
        Me.CBZUSH4.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.CBZUSH4.Name = "CBZUSH4"
        Me.CBZUSH4.Size = New System.Drawing.Size(15, 14)
        Me.CBZUSH4.TabIndex = 0
        Me.CBZUSH4.UseVisualStyleBackColor = True
        '
        'GBZUSH3
        '
        Me.GBZUSH3.Controls.Add(Me.TBZUSH3Cond)
        Me.GBZUSH3.Controls.Add(Me.LZUSH3Cond)
        Me.GBZUSH3.Controls.Add(Me.LZUSH3HT)
        Me.GBZUSH3.Controls.Add(Me.TBZUSH3HT)
        Me.GBZUSH3.Controls.Add(Me.LZUSH3V)
        Me.GBZUSH3.Controls.Add(Me.LZUSH3H)
        Me.GBZUSH3.Controls.Add(Me.LZUSH3T)
        Me.GBZUSH3.Controls.Add(Me.TBZUSH3V)
        Me.GBZUSH3.Controls.Add(Me.TBZUSH3H)
        Me.GBZUSH3.Controls.Add(Me.TBZUSH3T)
        Me.GBZUSH3.Controls.Add(Me.CBZUSH3)
        Me.GBZUSH3.Location = New System.Drawing.Point(290, 23)
        Me.GBZUSH3.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.GBZUSH3.Name = "GBZUSH3"
        Me.GBZUSH3.Padding = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.GBZUSH3.Size = New System.Drawing.Size(138, 100)
        Me.GBZUSH3.TabIndex = 2
        Me.GBZUSH3.TabStop = False
        Me.GBZUSH3.Text = "      3º Hipótesis "
        '
        'TBZUSH3Cond
        '
        Me.TBZUSH3Cond.Location = New System.Drawing.Point(77, 74)
        Me.TBZUSH3Cond.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TBZUSH3Cond.Name = "TBZUSH3Cond"
        Me.TBZUSH3Cond.Size = New System.Drawing.Size(54, 20)
        Me.TBZUSH3Cond.TabIndex = 5
        Me.TBZUSH3Cond.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LZUSH3Cond
        '
        Me.LZUSH3Cond.AutoSize = True
        Me.LZUSH3Cond.Location = New System.Drawing.Point(75, 58)
        Me.LZUSH3Cond.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LZUSH3Cond.Name = "LZUSH3Cond"
        Me.LZUSH3Cond.Size = New System.Drawing.Size(62, 13)
        Me.LZUSH3Cond.TabIndex = 16
        Me.LZUSH3Cond.Text = "Cond. (% T)"
        '
        'LZUSH3HT
        '
        Me.LZUSH3HT.AutoSize = True
        Me.LZUSH3HT.Location = New System.Drawing.Point(5, 58)
        Me.LZUSH3HT.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LZUSH3HT.Name = "LZUSH3HT"
        Me.LZUSH3HT.Size = New System.Drawing.Size(55, 13)
        Me.LZUSH3HT.TabIndex = 15
        Me.LZUSH3HT.Text = "H.T. (% T)"
        '
        'TBZUSH3HT
        '
        Me.TBZUSH3HT.Location = New System.Drawing.Point(8, 74)
        Me.TBZUSH3HT.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TBZUSH3HT.Name = "TBZUSH3HT"
        Me.TBZUSH3HT.Size = New System.Drawing.Size(54, 20)
        Me.TBZUSH3HT.TabIndex = 4
        Me.TBZUSH3HT.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LZUSH3V
        '
        Me.LZUSH3V.AutoSize = True
        Me.LZUSH3V.Location = New System.Drawing.Point(51, 21)
        Me.LZUSH3V.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LZUSH3V.Name = "LZUSH3V"
        Me.LZUSH3V.Size = New System.Drawing.Size(37, 13)
        Me.LZUSH3V.TabIndex = 12
        Me.LZUSH3V.Text = "Viento"
        '
        'LZUSH3H
        '
        Me.LZUSH3H.AutoSize = True
        Me.LZUSH3H.Location = New System.Drawing.Point(98, 21)
        Me.LZUSH3H.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LZUSH3H.Name = "LZUSH3H"
        Me.LZUSH3H.Size = New System.Drawing.Size(31, 13)
        Me.LZUSH3H.TabIndex = 11
        Me.LZUSH3H.Text = "Hielo"
        '
        'LZUSH3T
        '
        Me.LZUSH3T.AutoSize = True
        Me.LZUSH3T.Location = New System.Drawing.Point(8, 21)
        Me.LZUSH3T.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LZUSH3T.Name = "LZUSH3T"
        Me.LZUSH3T.Size = New System.Drawing.Size(37, 13)
        Me.LZUSH3T.TabIndex = 10
        Me.LZUSH3T.Text = "Temp."
        '
        'TBZUSH3V
        '
        Me.TBZUSH3V.Location = New System.Drawing.Point(53, 37)
        Me.TBZUSH3V.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TBZUSH3V.Name = "TBZUSH3V"
        Me.TBZUSH3V.Size = New System.Drawing.Size(35, 20)
        Me.TBZUSH3V.TabIndex = 2
        Me.TBZUSH3V.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TBZUSH3H
        '
        Me.TBZUSH3H.Location = New System.Drawing.Point(98, 37)
        Me.TBZUSH3H.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TBZUSH3H.Name = "TBZUSH3H"
        Me.TBZUSH3H.Size = New System.Drawing.Size(35, 20)
        Me.TBZUSH3H.TabIndex = 3
        Me.TBZUSH3H.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TBZUSH3T
        '
        Me.TBZUSH3T.Location = New System.Drawing.Point(8, 37)
        Me.TBZUSH3T.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TBZUSH3T.Name = "TBZUSH3T"
        Me.TBZUSH3T.Size = New System.Drawing.Size(35, 20)
        Me.TBZUSH3T.TabIndex = 1
        Me.TBZUSH3T.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'CBZUSH3
        '
        Me.CBZUSH3.AutoSize = True
        Me.CBZUSH3.Checked = True
        Me.CBZUSH3.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CBZUSH3.Location = New System.Drawing.Point(10, 0)
        Me.CBZUSH3.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.CBZUSH3.Name = "CBZUSH3"
        Me.CBZUSH3.Size = New System.Drawing.Size(15, 14)
        Me.CBZUSH3.TabIndex = 0
        Me.CBZUSH3.UseVisualStyleBackColor = True
        '
        'GBZUSH2
        '
        Me.GBZUSH2.Controls.Add(Me.LZUSH2V)
        Me.GBZUSH2.Controls.Add(Me.CBZUSH2)
        Me.GBZUSH2.Controls.Add(Me.LZUSH2H)
        Me.GBZUSH2.Controls.Add(Me.LZUSH2T)
        Me.GBZUSH2.Controls.Add(Me.TBZUSH2T)
        Me.GBZUSH2.Controls.Add(Me.TBZUSH2V)
        Me.GBZUSH2.Controls.Add(Me.TBZUSH2H)
        Me.GBZUSH2.Location = New System.Drawing.Point(147, 23)
        Me.GBZUSH2.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.GBZUSH2.Name = "GBZUSH2"
        Me.GBZUSH2.Padding = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.GBZUSH2.Size = New System.Drawing.Size(138, 100)
        Me.GBZUSH2.TabIndex = 1
        Me.GBZUSH2.TabStop = False
        Me.GBZUSH2.Text = "      2º Hipótesis "
        '
        'LZUSH2V
        '
        Me.LZUSH2V.AutoSize = True
        Me.LZUSH2V.Location = New System.Drawing.Point(51, 21)
        Me.LZUSH2V.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LZUSH2V.Name = "LZUSH2V"
        Me.LZUSH2V.Size = New System.Drawing.Size(37, 13)
        Me.LZUSH2V.TabIndex = 12
        Me.LZUSH2V.Text = "Viento"
        '
        'CBZUSH2
        '
        Me.CBZUSH2.AutoSize = True
        Me.CBZUSH2.Checked = True
        Me.CBZUSH2.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CBZUSH2.Location = New System.Drawing.Point(10, 0)
        Me.CBZUSH2.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.CBZUSH2.Name = "CBZUSH2"
        Me.CBZUSH2.Size = New System.Drawing.Size(15, 14)
        Me.CBZUSH2.TabIndex = 0
        Me.CBZUSH2.UseVisualStyleBackColor = True
        '
        'LZUSH2H
        '
        Me.LZUSH2H.AutoSize = True
        Me.LZUSH2H.Location = New System.Drawing.Point(98, 21)
        Me.LZUSH2H.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LZUSH2H.Name = "LZUSH2H"
        Me.LZUSH2H.Size = New System.Drawing.Size(31, 13)
        Me.LZUSH2H.TabIndex = 11
        Me.LZUSH2H.Text = "Hielo"
        '
        'LZUSH2T
        '
        Me.LZUSH2T.AutoSize = True
        Me.LZUSH2T.Location = New System.Drawing.Point(8, 21)
        Me.LZUSH2T.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LZUSH2T.Name = "LZUSH2T"
        Me.LZUSH2T.Size = New System.Drawing.Size(37, 13)
        Me.LZUSH2T.TabIndex = 10
        Me.LZUSH2T.Text = "Temp."
        '
        'TBZUSH2T
        '
        Me.TBZUSH2T.Location = New System.Drawing.Point(8, 42)
        Me.TBZUSH2T.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TBZUSH2T.Name = "TBZUSH2T"
        Me.TBZUSH2T.Size = New System.Drawing.Size(35, 20)
        Me.TBZUSH2T.TabIndex = 1
        Me.TBZUSH2T.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TBZUSH2V
        '
        Me.TBZUSH2V.Location = New System.Drawing.Point(52, 42)
        Me.TBZUSH2V.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TBZUSH2V.Name = "TBZUSH2V"
        Me.TBZUSH2V.Size = New System.Drawing.Size(35, 20)
        Me.TBZUSH2V.TabIndex = 2
        Me.TBZUSH2V.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TBZUSH2H
        '
        Me.TBZUSH2H.Location = New System.Drawing.Point(98, 42)
        Me.TBZUSH2H.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TBZUSH2H.Name = "TBZUSH2H"
        Me.TBZUSH2H.Size = New System.Drawing.Size(35, 20)
        Me.TBZUSH2H.TabIndex = 3
        Me.TBZUSH2H.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'GBZUSH1
        '
        Me.GBZUSH1.Controls.Add(Me.LZUSH1V)
        Me.GBZUSH1.Controls.Add(Me.LZUSH1H)
        Me.GBZUSH1.Controls.Add(Me.LZUSH1T)
        Me.GBZUSH1.Controls.Add(Me.TBZUSH1V)
        Me.GBZUSH1.Controls.Add(Me.TBZUSH1H)
        Me.GBZUSH1.Controls.Add(Me.TBZUSH1T)
        Me.GBZUSH1.Controls.Add(Me.CBZUSH1)
        Me.GBZUSH1.Location = New System.Drawing.Point(4, 23)
        Me.GBZUSH1.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.GBZUSH1.Name = "GBZUSH1"
        Me.GBZUSH1.Padding = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.GBZUSH1.Size = New System.Drawing.Size(138, 100)
        Me.GBZUSH1.TabIndex = 0
        Me.GBZUSH1.TabStop = False
        Me.GBZUSH1.Text = "      1º Hipótesis "
        '
        'LZUSH1V
        '
        Me.LZUSH1V.AutoSize = True
        Me.LZUSH1V.Location = New System.Drawing.Point(51, 21)
        Me.LZUSH1V.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LZUSH1V.Name = "LZUSH1V"
        Me.LZUSH1V.Size = New System.Drawing.Size(37, 13)
        Me.LZUSH1V.TabIndex = 12
        Me.LZUSH1V.Text = "Viento"
        '
        'LZUSH1H
        '
        Me.LZUSH1H.AutoSize = True
        Me.LZUSH1H.Location = New System.Drawing.Point(98, 21)
        Me.LZUSH1H.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LZUSH1H.Name = "LZUSH1H"
        Me.LZUSH1H.Size = New System.Drawing.Size(31, 13)
        Me.LZUSH1H.TabIndex = 11
        Me.LZUSH1H.Text = "Hielo"
        '
        'LZUSH1T
        '
        Me.LZUSH1T.AutoSize = True
        Me.LZUSH1T.Location = New System.Drawing.Point(8, 21)
        Me.LZUSH1T.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LZUSH1T.Name = "LZUSH1T"
        Me.LZUSH1T.Size = New System.Drawing.Size(37, 13)
        Me.LZUSH1T.TabIndex = 10
        Me.LZUSH1T.Text = "Temp."
        '
        'TBZUSH1V
        '
        Me.TBZUSH1V.Location = New System.Drawing.Point(52, 42)
        Me.TBZUSH1V.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TBZUSH1V.Name = "TBZUSH1V"
        Me.TBZUSH1V.Size = New System.Drawing.Size(35, 20)
        Me.TBZUSH1V.TabIndex = 2
        Me.TBZUSH1V.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TBZUSH1H
        '
        Me.TBZUSH1H.Location = New System.Drawing.Point(98, 42)
        Me.TBZUSH1H.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TBZUSH1H.Name = "TBZUSH1H"
        Me.TBZUSH1H.Size = New System.Drawing.Size(35, 20)
        Me.TBZUSH1H.TabIndex = 3
        Me.TBZUSH1H.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TBZUSH1T
        '
        Me.TBZUSH1T.Location = New System.Drawing.Point(8, 42)
        Me.TBZUSH1T.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.TBZUSH1T.Name = "TBZUSH1T"
        Me.TBZUSH1T.Size = New System.Drawing.Size(35, 20)
        Me.TBZUSH1T.TabIndex = 1
        Me.TBZUSH1T.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'CBZUSH1
        '
        Me.CBZUSH1.AutoSize = True
        Me.CBZUSH1.Checked = True
        Me.CBZUSH1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CBZUSH1.Location = New System.Drawing.Point(10, 0)
        Me.CBZUSH1.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.CBZUSH1.Name = "CBZUSH1"
        Me.CBZUSH1.Size = New System.Drawing.Size(15, 14)
        Me.CBZUSH1.TabIndex = 0
        Me.CBZUSH1.UseVisualStyleBackColor = True
        '
        'FCondicionesHipotesisDeCalculo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.BCancelar
        Me.ClientSize = New System.Drawing.Size(620, 619)
        Me.Controls.Add(Me.PanelContenido)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FCondicionesHipotesisDeCalculo"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Hipótesis de cálculo de los apoyos"
        Me.TopMost = True
        Me.PanelContenido.ResumeLayout(False)
        Me.PanelContenido.PerformLayout()
        Me.TaBZonas.ResumeLayout(False)
        Me.TabZonaA.ResumeLayout(False)
        Me.GBFinDeLineaZonaA.ResumeLayout(False)
        Me.GBZAFLH4.ResumeLayout(False)
        Me.GBZAFLH4.PerformLayout()
        Me.GBZAFLH3.ResumeLayout(False)
        Me.GBZAFLH3.PerformLayout()
        Me.GBZAFLH2.ResumeLayout(False)
        Me.GBZAFLH2.PerformLayout()
        Me.GBZAFLH1.ResumeLayout(False)
        Me.GBZAFLH1.PerformLayout()
        Me.GBAnclajeZonaA.ResumeLayout(False)
        Me.GBZAANH4.ResumeLayout(False)
        Me.GBZAANH4.PerformLayout()
        Me.GBZAANH3.ResumeLayout(False)
        Me.GBZAANH3.PerformLayout()
        Me.GBZAANH2.ResumeLayout(False)
        Me.GBZAANH2.PerformLayout()
        Me.GBZAANH1.ResumeLayout(False)
        Me.GBZAANH1.PerformLayout()
        Me.GBAmarreZonaA.ResumeLayout(False)
        Me.GBZAAMH4.ResumeLayout(False)
        Me.GBZAAMH4.PerformLayout()
        Me.GBZAAMH3.ResumeLayout(False)
        Me.GBZAAMH3.PerformLayout()
        Me.GBZAAMH2.ResumeLayout(False)
        Me.GBZAAMH2.PerformLayout()
        Me.GBZAAMH1.ResumeLayout(False)
        Me.GBZAAMH1.PerformLayout()
        Me.GBSuspensiónZonaA.ResumeLayout(False)
        Me.GBZASH4.ResumeLayout(False)
        Me.GBZASH4.PerformLayout()
        Me.GBZASH3.ResumeLayout(False)
        Me.GBZASH3.PerformLayout()
        Me.GBZASH2.ResumeLayout(False)
        Me.GBZASH2.PerformLayout()
        Me.GBZASH1.ResumeLayout(False)
        Me.GBZASH1.PerformLayout()
        Me.TabZonaB.ResumeLayout(False)
        Me.GBFinDeLineaZonaB.ResumeLayout(False)
        Me.GBZBFLH4.ResumeLayout(False)
        Me.GBZBFLH4.PerformLayout()
        Me.GBZBFLH3.ResumeLayout(False)
        Me.GBZBFLH3.PerformLayout()
        Me.GBZBFLH2.ResumeLayout(False)
        Me.GBZBFLH2.PerformLayout()
        Me.GBZBFLH1.ResumeLayout(False)
        Me.GBZBFLH1.PerformLayout()
        Me.GBAnclajeZonaB.ResumeLayout(False)
        Me.GBZBANH4.ResumeLayout(False)
        Me.GBZBANH4.PerformLayout()
        Me.GBZBANH3.ResumeLayout(False)
        Me.GBZBANH3.PerformLayout()
        Me.GBZBANH2.ResumeLayout(False)
        Me.GBZBANH2.PerformLayout()
        Me.GBZBANH1.ResumeLayout(False)
        Me.GBZBANH1.PerformLayout()
        Me.GBAmarreZonaB.ResumeLayout(False)
        Me.GBZBAMH4.ResumeLayout(False)
        Me.GBZBAMH4.PerformLayout()
        Me.GBZBAMH3.ResumeLayout(False)
        Me.GBZBAMH3.PerformLayout()
        Me.GBZBAMH2.ResumeLayout(False)
        Me.GBZBAMH2.PerformLayout()
        Me.GBZBAMH1.ResumeLayout(False)
        Me.GBZBAMH1.PerformLayout()
        Me.GBSuspensiónZonaB.ResumeLayout(False)
        Me.GBZBSH4.ResumeLayout(False)
        Me.GBZBSH4.PerformLayout()
        Me.GBZBSH3.ResumeLayout(False)
        Me.GBZBSH3.PerformLayout()
        Me.GBZBSH2.ResumeLayout(False)
        Me.GBZBSH2.PerformLayout()
        Me.GBZBSH1.ResumeLayout(False)
        Me.GBZBSH1.PerformLayout()
        Me.TabZonaC.ResumeLayout(False)
        Me.GBFinDeLineaZonaC.ResumeLayout(False)
        Me.GBZCFLH4.ResumeLayout(False)
        Me.GBZCFLH4.PerformLayout()
        Me.GBZCFLH3.ResumeLayout(False)
        Me.GBZCFLH3.PerformLayout()
        Me.GBZCFLH2.ResumeLayout(False)
        Me.GBZCFLH2.PerformLayout()
        Me.GBZCFLH1.ResumeLayout(False)
        Me.GBZCFLH1.PerformLayout()
        Me.GBAnclajeZonaC.ResumeLayout(False)
        Me.GBZCANH4.ResumeLayout(False)
        Me.GBZCANH4.PerformLayout()
        Me.GBZCANH3.ResumeLayout(False)
        Me.GBZCANH3.PerformLayout()
        Me.GBZCANH2.ResumeLayout(False)
        Me.GBZCANH2.PerformLayout()
        Me.GBZCANH1.ResumeLayout(False)
        Me.GBZCANH1.PerformLayout()
        Me.GBAmarreZonaC.ResumeLayout(False)
        Me.GBZCAMH4.ResumeLayout(False)
        Me.GBZCAMH4.PerformLayout()
        Me.GBZCAMH3.ResumeLayout(False)
        Me.GBZCAMH3.PerformLayout()
        Me.GBZCAMH2.ResumeLayout(False)
        Me.GBZCAMH2.PerformLayout()
        Me.GBZCAMH1.ResumeLayout(False)
        Me.GBZCAMH1.PerformLayout()
        Me.GBSuspensionZonaC.ResumeLayout(False)
        Me.GBZCSH4.ResumeLayout(False)
        Me.GBZCSH4.PerformLayout()
        Me.GBZCSH3.ResumeLayout(False)
        Me.GBZCSH3.PerformLayout()
        Me.GBZCSH2.ResumeLayout(False)
        Me.GBZCSH2.PerformLayout()
        Me.GBZCSH1.ResumeLayout(False)
        Me.GBZCSH1.PerformLayout()
        Me.TabZonaU.ResumeLayout(False)
        Me.GBFinDeLineaZonaU.ResumeLayout(False)
        Me.GBZUFLH4.ResumeLayout(False)
        Me.GBZUFLH4.PerformLayout()
        Me.GBZUFLH3.ResumeLayout(False)
        Me.GBZUFLH3.PerformLayout()
        Me.GBZUFLH2.ResumeLayout(False)
        Me.GBZUFLH2.PerformLayout()
        Me.GBZUFLH1.ResumeLayout(False)
        Me.GBZUFLH1.PerformLayout()
        Me.GBAnclajeZonaU.ResumeLayout(False)
        Me.GBZUANH4.ResumeLayout(False)
        Me.GBZUANH4.PerformLayout()
        Me.GBZUANH3.ResumeLayout(False)
        Me.GBZUANH3.PerformLayout()
        Me.GBZUANH2.ResumeLayout(False)
        Me.GBZUANH2.PerformLayout()
        Me.GBZUANH1.ResumeLayout(False)
        Me.GBZUANH1.PerformLayout()
        Me.GBAmarreZonaU.ResumeLayout(False)
        Me.GBZUAMH4.ResumeLayout(False)
        Me.GBZUAMH4.PerformLayout()
        Me.GBZUAMH3.ResumeLayout(False)
        Me.GBZUAMH3.PerformLayout()
        Me.GBZUAMH2.ResumeLayout(False)
        Me.GBZUAMH2.PerformLayout()
        Me.GBZUAMH1.ResumeLayout(False)
        Me.GBZUAMH1.PerformLayout()
        Me.GBSuspensionZonaU.ResumeLayout(False)
        Me.GBZUSH4.ResumeLayout(False)
        Me.GBZUSH4.PerformLayout()
        Me.GBZUSH3.ResumeLayout(False)
        Me.GBZUSH3.PerformLayout()
        Me.GBZUSH2.ResumeLayout(False)
        Me.GBZUSH2.PerformLayout()
        Me.GBZUSH1.ResumeLayout(False)
        Me.GBZUSH1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
