<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FParametrosDeCalculoNL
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FParametrosDeCalculoNL))
        Me.ListaImagenes = New System.Windows.Forms.ImageList(Me.components)
        Me.PanelBotones = New System.Windows.Forms.Panel()
        Me.BResetear = New System.Windows.Forms.Button()
        Me.BAceptar = New System.Windows.Forms.Button()
        Me.BCancelar = New System.Windows.Forms.Button()
        Me.GBConfOpcionesCalculo = New System.Windows.Forms.GroupBox()
        Me.BAnguloDesvioPlanta = New System.Windows.Forms.Button()
        Me.BAnguloProteccion = New System.Windows.Forms.Button()
        Me.BCalculoDistancias = New System.Windows.Forms.Button()
        Me.BAnguloDesvioCadena = New System.Windows.Forms.Button()
        Me.BCondFlechaMin = New System.Windows.Forms.Button()
        Me.BCondFlechaMax = New System.Windows.Forms.Button()
        Me.BContraPeso = New System.Windows.Forms.Button()
        Me.BTiposDeApoyosNL = New System.Windows.Forms.Button()
        Me.BCondicionesClimaNL = New System.Windows.Forms.Button()
        Me.BCondicionesDeClimaParaFluenciaYCargaNL = New System.Windows.Forms.Button()
        Me.BCriteriosCargasSobreEstructuras = New System.Windows.Forms.Button()
        Me.BZonasNL = New System.Windows.Forms.Button()
        Me.GBOtrasOpciones = New System.Windows.Forms.GroupBox()
        Me.LDistMinRangoCondTerreno = New System.Windows.Forms.Label()
        Me.LDistMinCondTerrenoMedida = New System.Windows.Forms.Label()
        Me.TBDistMinCondTerreno = New System.Windows.Forms.TextBox()
        Me.LDistMinCondTerreno = New System.Windows.Forms.Label()
        Me.BCondTablaTendPlanos = New System.Windows.Forms.Button()
        Me.PanelBotones.SuspendLayout()
        Me.GBConfOpcionesCalculo.SuspendLayout()
        Me.GBOtrasOpciones.SuspendLayout()
        Me.SuspendLayout()
        '
        'ListaImagenes
        '
        Me.ListaImagenes.ImageStream = CType(resources.GetObject("ListaImagenes.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ListaImagenes.TransparentColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ListaImagenes.Images.SetKeyName(0, "Ok.bmp")
        Me.ListaImagenes.Images.SetKeyName(1, "Cancelar.bmp")
        '
        'PanelBotones
        '
        Me.PanelBotones.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelBotones.Controls.Add(Me.BResetear)
        Me.PanelBotones.Controls.Add(Me.BAceptar)
        Me.PanelBotones.Controls.Add(Me.BCancelar)
        Me.PanelBotones.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelBotones.Location = New System.Drawing.Point(0, 473)
        Me.PanelBotones.Margin = New System.Windows.Forms.Padding(4)
        Me.PanelBotones.Name = "PanelBotones"
        Me.PanelBotones.Size = New System.Drawing.Size(742, 51)
        Me.PanelBotones.TabIndex = 3
        '
        'BResetear
        '
        Me.BResetear.Location = New System.Drawing.Point(19, 10)
        Me.BResetear.Margin = New System.Windows.Forms.Padding(4)
        Me.BResetear.Name = "BResetear"
        Me.BResetear.Size = New System.Drawing.Size(118, 28)
        Me.BResetear.TabIndex = 0
        Me.BResetear.Text = "Resetear"
        Me.BResetear.UseVisualStyleBackColor = True
        '
        'BAceptar
        '
        Me.BAceptar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BAceptar.BackColor = System.Drawing.SystemColors.Control
        Me.BAceptar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BAceptar.ImageIndex = 0
        Me.BAceptar.ImageList = Me.ListaImagenes
        Me.BAceptar.Location = New System.Drawing.Point(517, 10)
        Me.BAceptar.Margin = New System.Windows.Forms.Padding(4)
        Me.BAceptar.Name = "BAceptar"
        Me.BAceptar.Size = New System.Drawing.Size(100, 28)
        Me.BAceptar.TabIndex = 1
        Me.BAceptar.Text = "Aceptar"
        Me.BAceptar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BAceptar.UseVisualStyleBackColor = False
        '
        'BCancelar
        '
        Me.BCancelar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BCancelar.BackColor = System.Drawing.SystemColors.Control
        Me.BCancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BCancelar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BCancelar.ImageIndex = 1
        Me.BCancelar.ImageList = Me.ListaImagenes
        Me.BCancelar.Location = New System.Drawing.Point(625, 10)
        Me.BCancelar.Margin = New System.Windows.Forms.Padding(4)
        Me.BCancelar.Name = "BCancelar"
        Me.BCancelar.Size = New System.Drawing.Size(100, 28)
        Me.BCancelar.TabIndex = 2
        Me.BCancelar.Text = "Cancelar"
        Me.BCancelar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BCancelar.UseVisualStyleBackColor = False
        '
        'GBConfOpcionesCalculo
        '
        Me.GBConfOpcionesCalculo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.GBConfOpcionesCalculo.Controls.Add(Me.BAnguloDesvioPlanta)
        Me.GBConfOpcionesCalculo.Controls.Add(Me.BAnguloProteccion)
        Me.GBConfOpcionesCalculo.Controls.Add(Me.BCalculoDistancias)
        Me.GBConfOpcionesCalculo.Controls.Add(Me.BAnguloDesvioCadena)
        Me.GBConfOpcionesCalculo.Controls.Add(Me.BCondFlechaMin)
        Me.GBConfOpcionesCalculo.Controls.Add(Me.BCondFlechaMax)
        Me.GBConfOpcionesCalculo.Controls.Add(Me.BContraPeso)
        Me.GBConfOpcionesCalculo.Controls.Add(Me.BTiposDeApoyosNL)
        Me.GBConfOpcionesCalculo.Controls.Add(Me.BCondicionesClimaNL)
        Me.GBConfOpcionesCalculo.Controls.Add(Me.BCondicionesDeClimaParaFluenciaYCargaNL)
        Me.GBConfOpcionesCalculo.Controls.Add(Me.BCriteriosCargasSobreEstructuras)
        Me.GBConfOpcionesCalculo.Controls.Add(Me.BZonasNL)
        Me.GBConfOpcionesCalculo.Location = New System.Drawing.Point(13, 13)
        Me.GBConfOpcionesCalculo.Margin = New System.Windows.Forms.Padding(4)
        Me.GBConfOpcionesCalculo.Name = "GBConfOpcionesCalculo"
        Me.GBConfOpcionesCalculo.Padding = New System.Windows.Forms.Padding(4)
        Me.GBConfOpcionesCalculo.Size = New System.Drawing.Size(311, 452)
        Me.GBConfOpcionesCalculo.TabIndex = 0
        Me.GBConfOpcionesCalculo.TabStop = False
        Me.GBConfOpcionesCalculo.Text = " Configuración de las opciones de cálculo "
        '
        'BAnguloDesvioPlanta
        '
        Me.BAnguloDesvioPlanta.Location = New System.Drawing.Point(8, 375)
        Me.BAnguloDesvioPlanta.Margin = New System.Windows.Forms.Padding(4)
        Me.BAnguloDesvioPlanta.Name = "BAnguloDesvioPlanta"
        Me.BAnguloDesvioPlanta.Size = New System.Drawing.Size(289, 28)
        Me.BAnguloDesvioPlanta.TabIndex = 10
        Me.BAnguloDesvioPlanta.Text = "Ángulo desvío de la planta"
        Me.BAnguloDesvioPlanta.UseVisualStyleBackColor = True
        '
        'BAnguloProteccion
        '
        Me.BAnguloProteccion.Location = New System.Drawing.Point(8, 340)
        Me.BAnguloProteccion.Name = "BAnguloProteccion"
        Me.BAnguloProteccion.Size = New System.Drawing.Size(289, 28)
        Me.BAnguloProteccion.TabIndex = 9
        Me.BAnguloProteccion.Text = "Ángulo de protección"
        Me.BAnguloProteccion.UseVisualStyleBackColor = True
        '
        'BCalculoDistancias
        '
        Me.BCalculoDistancias.Location = New System.Drawing.Point(8, 410)
        Me.BCalculoDistancias.Name = "BCalculoDistancias"
        Me.BCalculoDistancias.Size = New System.Drawing.Size(289, 28)
        Me.BCalculoDistancias.TabIndex = 11
        Me.BCalculoDistancias.Text = "Cálculo de distancias"
        Me.BCalculoDistancias.UseVisualStyleBackColor = True
        '
        'BAnguloDesvioCadena
        '
        Me.BAnguloDesvioCadena.Location = New System.Drawing.Point(8, 238)
        Me.BAnguloDesvioCadena.Name = "BAnguloDesvioCadena"
        Me.BAnguloDesvioCadena.Size = New System.Drawing.Size(289, 28)
        Me.BAnguloDesvioCadena.TabIndex = 6
        Me.BAnguloDesvioCadena.Text = "Condiciones ángulo desvío de la cadena"
        Me.BAnguloDesvioCadena.UseVisualStyleBackColor = True
        '
        'BCondFlechaMin
        '
        Me.BCondFlechaMin.Location = New System.Drawing.Point(8, 306)
        Me.BCondFlechaMin.Name = "BCondFlechaMin"
        Me.BCondFlechaMin.Size = New System.Drawing.Size(289, 28)
        Me.BCondFlechaMin.TabIndex = 8
        Me.BCondFlechaMin.Text = "Condiciones de flecha mínima"
        Me.BCondFlechaMin.UseVisualStyleBackColor = True
        '
        'BCondFlechaMax
        '
        Me.BCondFlechaMax.Location = New System.Drawing.Point(8, 272)
        Me.BCondFlechaMax.Name = "BCondFlechaMax"
        Me.BCondFlechaMax.Size = New System.Drawing.Size(289, 28)
        Me.BCondFlechaMax.TabIndex = 7
        Me.BCondFlechaMax.Text = "Condiciones de flecha máxima"
        Me.BCondFlechaMax.UseVisualStyleBackColor = True
        '
        'BContraPeso
        '
        Me.BContraPeso.Location = New System.Drawing.Point(8, 204)
        Me.BContraPeso.Name = "BContraPeso"
        Me.BContraPeso.Size = New System.Drawing.Size(289, 28)
        Me.BContraPeso.TabIndex = 5
        Me.BContraPeso.Text = "Contrapeso"
        Me.BContraPeso.UseVisualStyleBackColor = True
        '
        'BTiposDeApoyosNL
        '
        Me.BTiposDeApoyosNL.Location = New System.Drawing.Point(8, 61)
        Me.BTiposDeApoyosNL.Margin = New System.Windows.Forms.Padding(4)
        Me.BTiposDeApoyosNL.Name = "BTiposDeApoyosNL"
        Me.BTiposDeApoyosNL.Size = New System.Drawing.Size(289, 28)
        Me.BTiposDeApoyosNL.TabIndex = 1
        Me.BTiposDeApoyosNL.Text = "Tipos de apoyos"
        Me.BTiposDeApoyosNL.UseVisualStyleBackColor = True
        '
        'BCondicionesClimaNL
        '
        Me.BCondicionesClimaNL.Location = New System.Drawing.Point(8, 97)
        Me.BCondicionesClimaNL.Margin = New System.Windows.Forms.Padding(4)
        Me.BCondicionesClimaNL.Name = "BCondicionesClimaNL"
        Me.BCondicionesClimaNL.Size = New System.Drawing.Size(289, 28)
        Me.BCondicionesClimaNL.TabIndex = 2
        Me.BCondicionesClimaNL.Text = "Condiciones clima"
        Me.BCondicionesClimaNL.UseVisualStyleBackColor = True
        '
        'BCondicionesDeClimaParaFluenciaYCargaNL
        '
        Me.BCondicionesDeClimaParaFluenciaYCargaNL.Location = New System.Drawing.Point(8, 133)
        Me.BCondicionesDeClimaParaFluenciaYCargaNL.Margin = New System.Windows.Forms.Padding(4)
        Me.BCondicionesDeClimaParaFluenciaYCargaNL.Name = "BCondicionesDeClimaParaFluenciaYCargaNL"
        Me.BCondicionesDeClimaParaFluenciaYCargaNL.Size = New System.Drawing.Size(289, 28)
        Me.BCondicionesDeClimaParaFluenciaYCargaNL.TabIndex = 3
        Me.BCondicionesDeClimaParaFluenciaYCargaNL.Text = "Condiciones de clima para fluencia y carga"
        Me.BCondicionesDeClimaParaFluenciaYCargaNL.UseVisualStyleBackColor = True
        '
        'BCriteriosCargasSobreEstructuras
        '
        Me.BCriteriosCargasSobreEstructuras.Location = New System.Drawing.Point(8, 169)
        Me.BCriteriosCargasSobreEstructuras.Margin = New System.Windows.Forms.Padding(4)
        Me.BCriteriosCargasSobreEstructuras.Name = "BCriteriosCargasSobreEstructuras"
        Me.BCriteriosCargasSobreEstructuras.Size = New System.Drawing.Size(289, 28)
        Me.BCriteriosCargasSobreEstructuras.TabIndex = 4
        Me.BCriteriosCargasSobreEstructuras.Text = "Criterios cargas sobre estructuras"
        Me.BCriteriosCargasSobreEstructuras.UseVisualStyleBackColor = True
        '
        'BZonasNL
        '
        Me.BZonasNL.Location = New System.Drawing.Point(8, 25)
        Me.BZonasNL.Margin = New System.Windows.Forms.Padding(4)
        Me.BZonasNL.Name = "BZonasNL"
        Me.BZonasNL.Size = New System.Drawing.Size(289, 28)
        Me.BZonasNL.TabIndex = 0
        Me.BZonasNL.Text = "Zonas"
        Me.BZonasNL.UseVisualStyleBackColor = True
        '
        'GBOtrasOpciones
        '
        Me.GBOtrasOpciones.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GBOtrasOpciones.Controls.Add(Me.LDistMinRangoCondTerreno)
        Me.GBOtrasOpciones.Controls.Add(Me.LDistMinCondTerrenoMedida)
        Me.GBOtrasOpciones.Controls.Add(Me.TBDistMinCondTerreno)
        Me.GBOtrasOpciones.Controls.Add(Me.LDistMinCondTerreno)
        Me.GBOtrasOpciones.Location = New System.Drawing.Point(332, 13)
        Me.GBOtrasOpciones.Margin = New System.Windows.Forms.Padding(4)
        Me.GBOtrasOpciones.Name = "GBOtrasOpciones"
        Me.GBOtrasOpciones.Padding = New System.Windows.Forms.Padding(4)
        Me.GBOtrasOpciones.Size = New System.Drawing.Size(395, 89)
        Me.GBOtrasOpciones.TabIndex = 1
        Me.GBOtrasOpciones.TabStop = False
        Me.GBOtrasOpciones.Text = " Otras opciones "
        '
        'LDistMinRangoCondTerreno
        '
        Me.LDistMinRangoCondTerreno.AutoSize = True
        Me.LDistMinRangoCondTerreno.Location = New System.Drawing.Point(8, 57)
        Me.LDistMinRangoCondTerreno.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LDistMinRangoCondTerreno.Name = "LDistMinRangoCondTerreno"
        Me.LDistMinRangoCondTerreno.Size = New System.Drawing.Size(0, 17)
        Me.LDistMinRangoCondTerreno.TabIndex = 7
        '
        'LDistMinCondTerrenoMedida
        '
        Me.LDistMinCondTerrenoMedida.AutoSize = True
        Me.LDistMinCondTerrenoMedida.Location = New System.Drawing.Point(364, 31)
        Me.LDistMinCondTerrenoMedida.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LDistMinCondTerrenoMedida.Name = "LDistMinCondTerrenoMedida"
        Me.LDistMinCondTerrenoMedida.Size = New System.Drawing.Size(23, 17)
        Me.LDistMinCondTerrenoMedida.TabIndex = 6
        Me.LDistMinCondTerrenoMedida.Text = " m"
        '
        'TBDistMinCondTerreno
        '
        Me.TBDistMinCondTerreno.Location = New System.Drawing.Point(263, 28)
        Me.TBDistMinCondTerreno.Margin = New System.Windows.Forms.Padding(4)
        Me.TBDistMinCondTerreno.Name = "TBDistMinCondTerreno"
        Me.TBDistMinCondTerreno.Size = New System.Drawing.Size(93, 22)
        Me.TBDistMinCondTerreno.TabIndex = 0
        Me.TBDistMinCondTerreno.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LDistMinCondTerreno
        '
        Me.LDistMinCondTerreno.AutoSize = True
        Me.LDistMinCondTerreno.Location = New System.Drawing.Point(8, 31)
        Me.LDistMinCondTerreno.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LDistMinCondTerreno.Name = "LDistMinCondTerreno"
        Me.LDistMinCondTerreno.Size = New System.Drawing.Size(231, 17)
        Me.LDistMinCondTerreno.TabIndex = 4
        Me.LDistMinCondTerreno.Text = "Distancia mínima conductor terreno"
        '
        'BCondTablaTendPlanos
        '
        Me.BCondTablaTendPlanos.Location = New System.Drawing.Point(386, 110)
        Me.BCondTablaTendPlanos.Margin = New System.Windows.Forms.Padding(4)
        Me.BCondTablaTendPlanos.Name = "BCondTablaTendPlanos"
        Me.BCondTablaTendPlanos.Size = New System.Drawing.Size(289, 28)
        Me.BCondTablaTendPlanos.TabIndex = 2
        Me.BCondTablaTendPlanos.Text = " Condiciones tabla tendidos planos"
        Me.BCondTablaTendPlanos.UseVisualStyleBackColor = True
        '
        'FParametrosDeCalculoNL
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(742, 524)
        Me.Controls.Add(Me.BCondTablaTendPlanos)
        Me.Controls.Add(Me.GBOtrasOpciones)
        Me.Controls.Add(Me.GBConfOpcionesCalculo)
        Me.Controls.Add(Me.PanelBotones)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FParametrosDeCalculoNL"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = " Parámetros de cálculo"
        Me.PanelBotones.ResumeLayout(False)
        Me.GBConfOpcionesCalculo.ResumeLayout(False)
        Me.GBOtrasOpciones.ResumeLayout(False)
        Me.GBOtrasOpciones.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ListaImagenes As System.Windows.Forms.ImageList
    Friend WithEvents PanelBotones As System.Windows.Forms.Panel
    Friend WithEvents BAceptar As System.Windows.Forms.Button
    Friend WithEvents BCancelar As System.Windows.Forms.Button
    Friend WithEvents GBConfOpcionesCalculo As System.Windows.Forms.GroupBox
    Friend WithEvents BZonasNL As System.Windows.Forms.Button
    Friend WithEvents BTiposDeApoyosNL As System.Windows.Forms.Button
    Friend WithEvents BCondicionesClimaNL As System.Windows.Forms.Button
    Friend WithEvents BCondicionesDeClimaParaFluenciaYCargaNL As System.Windows.Forms.Button
    Friend WithEvents BCriteriosCargasSobreEstructuras As System.Windows.Forms.Button
    Friend WithEvents GBOtrasOpciones As System.Windows.Forms.GroupBox
    Friend WithEvents LDistMinRangoCondTerreno As System.Windows.Forms.Label
    Friend WithEvents LDistMinCondTerrenoMedida As System.Windows.Forms.Label
    Friend WithEvents TBDistMinCondTerreno As System.Windows.Forms.TextBox
    Friend WithEvents LDistMinCondTerreno As System.Windows.Forms.Label
    Friend WithEvents BContraPeso As System.Windows.Forms.Button
    Friend WithEvents BCondFlechaMin As System.Windows.Forms.Button
    Friend WithEvents BCondFlechaMax As System.Windows.Forms.Button
    Friend WithEvents BAnguloDesvioCadena As System.Windows.Forms.Button
    Friend WithEvents BCalculoDistancias As System.Windows.Forms.Button
    Friend WithEvents BAnguloProteccion As System.Windows.Forms.Button
    Friend WithEvents BAnguloDesvioPlanta As System.Windows.Forms.Button
    Friend WithEvents BCondTablaTendPlanos As System.Windows.Forms.Button
    Friend WithEvents BResetear As System.Windows.Forms.Button
End Class
