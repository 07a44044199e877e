<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FParametrosDeCalculo
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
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

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FParametrosDeCalculo))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.PanelContenido = New System.Windows.Forms.Panel()
        Me.BCondTablaTendPlanos = New System.Windows.Forms.Button()
        Me.GBOtrasOpciones = New System.Windows.Forms.GroupBox()
        Me.LDistMinRangoCondTerreno = New System.Windows.Forms.Label()
        Me.TBVelocidadViento = New System.Windows.Forms.TextBox()
        Me.LVelocidadVientoMedida = New System.Windows.Forms.Label()
        Me.LVelocidadViento = New System.Windows.Forms.Label()
        Me.LDistMinCondTerrenoMedida = New System.Windows.Forms.Label()
        Me.CBRLAT = New System.Windows.Forms.CheckBox()
        Me.TBDistMinCondTerreno = New System.Windows.Forms.TextBox()
        Me.LDistMinCondTerreno = New System.Windows.Forms.Label()
        Me.GBConfOpcionesCalculo = New System.Windows.Forms.GroupBox()
        Me.BContraPeso = New System.Windows.Forms.Button()
        Me.BCondicionesAngDesvPlanta = New System.Windows.Forms.Button()
        Me.BCondicionesFlechaMinima = New System.Windows.Forms.Button()
        Me.BCoeficienteSeguridadApoyos = New System.Windows.Forms.Button()
        Me.BHipotesisCalculoApoyos = New System.Windows.Forms.Button()
        Me.BDistanciasEntreFases = New System.Windows.Forms.Button()
        Me.BCondicionesAngDesvCadena = New System.Windows.Forms.Button()
        Me.BCondicionesTendidos = New System.Windows.Forms.Button()
        Me.BCondicionesFlechaMaxim = New System.Windows.Forms.Button()
        Me.BCondicionesTraccionMaxima = New System.Windows.Forms.Button()
        Me.BCondicionesViento = New System.Windows.Forms.Button()
        Me.BCondicionesHielo = New System.Windows.Forms.Button()
        Me.BCondicionesLimTense = New System.Windows.Forms.Button()
        Me.PanelBotones = New System.Windows.Forms.Panel()
        Me.BAceptar = New System.Windows.Forms.Button()
        Me.ListaImagenes = New System.Windows.Forms.ImageList(Me.components)
        Me.BCancelar = New System.Windows.Forms.Button()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PanelContenido.SuspendLayout()
        Me.GBOtrasOpciones.SuspendLayout()
        Me.GBConfOpcionesCalculo.SuspendLayout()
        Me.PanelBotones.SuspendLayout()
        Me.SuspendLayout()
        '
        'PanelContenido
        '
        Me.PanelContenido.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.PanelContenido.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelContenido.Controls.Add(Me.BCondTablaTendPlanos)
        Me.PanelContenido.Controls.Add(Me.GBOtrasOpciones)
        Me.PanelContenido.Controls.Add(Me.GBConfOpcionesCalculo)
        Me.PanelContenido.Location = New System.Drawing.Point(0, 0)
        Me.PanelContenido.Margin = New System.Windows.Forms.Padding(4)
        Me.PanelContenido.Name = "PanelContenido"
        Me.PanelContenido.Size = New System.Drawing.Size(841, 516)
        Me.PanelContenido.TabIndex = 0
        '
        'BCondTablaTendPlanos
        '
        Me.BCondTablaTendPlanos.Location = New System.Drawing.Point(412, 181)
        Me.BCondTablaTendPlanos.Margin = New System.Windows.Forms.Padding(4)
        Me.BCondTablaTendPlanos.Name = "BCondTablaTendPlanos"
        Me.BCondTablaTendPlanos.Size = New System.Drawing.Size(289, 28)
        Me.BCondTablaTendPlanos.TabIndex = 2
        Me.BCondTablaTendPlanos.Text = " Condiciones tabla tendidos planos"
        Me.BCondTablaTendPlanos.UseVisualStyleBackColor = True
        '
        'GBOtrasOpciones
        '
        Me.GBOtrasOpciones.Controls.Add(Me.LDistMinRangoCondTerreno)
        Me.GBOtrasOpciones.Controls.Add(Me.TBVelocidadViento)
        Me.GBOtrasOpciones.Controls.Add(Me.LVelocidadVientoMedida)
        Me.GBOtrasOpciones.Controls.Add(Me.LVelocidadViento)
        Me.GBOtrasOpciones.Controls.Add(Me.LDistMinCondTerrenoMedida)
        Me.GBOtrasOpciones.Controls.Add(Me.CBRLAT)
        Me.GBOtrasOpciones.Controls.Add(Me.TBDistMinCondTerreno)
        Me.GBOtrasOpciones.Controls.Add(Me.LDistMinCondTerreno)
        Me.GBOtrasOpciones.Location = New System.Drawing.Point(412, 6)
        Me.GBOtrasOpciones.Margin = New System.Windows.Forms.Padding(4)
        Me.GBOtrasOpciones.Name = "GBOtrasOpciones"
        Me.GBOtrasOpciones.Padding = New System.Windows.Forms.Padding(4)
        Me.GBOtrasOpciones.Size = New System.Drawing.Size(413, 155)
        Me.GBOtrasOpciones.TabIndex = 1
        Me.GBOtrasOpciones.TabStop = False
        Me.GBOtrasOpciones.Text = " Otras opciones "
        '
        'LDistMinRangoCondTerreno
        '
        Me.LDistMinRangoCondTerreno.AutoSize = True
        Me.LDistMinRangoCondTerreno.Location = New System.Drawing.Point(9, 131)
        Me.LDistMinRangoCondTerreno.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LDistMinRangoCondTerreno.Name = "LDistMinRangoCondTerreno"
        Me.LDistMinRangoCondTerreno.Size = New System.Drawing.Size(0, 17)
        Me.LDistMinRangoCondTerreno.TabIndex = 7
        '
        'TBVelocidadViento
        '
        Me.TBVelocidadViento.Location = New System.Drawing.Point(249, 66)
        Me.TBVelocidadViento.Margin = New System.Windows.Forms.Padding(4)
        Me.TBVelocidadViento.Name = "TBVelocidadViento"
        Me.TBVelocidadViento.Size = New System.Drawing.Size(93, 22)
        Me.TBVelocidadViento.TabIndex = 2
        Me.TBVelocidadViento.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LVelocidadVientoMedida
        '
        Me.LVelocidadVientoMedida.AutoSize = True
        Me.LVelocidadVientoMedida.Location = New System.Drawing.Point(350, 69)
        Me.LVelocidadVientoMedida.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LVelocidadVientoMedida.Name = "LVelocidadVientoMedida"
        Me.LVelocidadVientoMedida.Size = New System.Drawing.Size(56, 17)
        Me.LVelocidadVientoMedida.TabIndex = 3
        Me.LVelocidadVientoMedida.Text = "  Km / h"
        '
        'LVelocidadViento
        '
        Me.LVelocidadViento.AutoSize = True
        Me.LVelocidadViento.Location = New System.Drawing.Point(9, 69)
        Me.LVelocidadViento.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LVelocidadViento.Name = "LVelocidadViento"
        Me.LVelocidadViento.Size = New System.Drawing.Size(112, 17)
        Me.LVelocidadViento.TabIndex = 1
        Me.LVelocidadViento.Text = "Velocidad viento"
        '
        'LDistMinCondTerrenoMedida
        '
        Me.LDistMinCondTerrenoMedida.AutoSize = True
        Me.LDistMinCondTerrenoMedida.Location = New System.Drawing.Point(361, 104)
        Me.LDistMinCondTerrenoMedida.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LDistMinCondTerrenoMedida.Name = "LDistMinCondTerrenoMedida"
        Me.LDistMinCondTerrenoMedida.Size = New System.Drawing.Size(23, 17)
        Me.LDistMinCondTerrenoMedida.TabIndex = 6
        Me.LDistMinCondTerrenoMedida.Text = " m"
        '
        'CBRLAT
        '
        Me.CBRLAT.AutoSize = True
        Me.CBRLAT.Location = New System.Drawing.Point(12, 32)
        Me.CBRLAT.Margin = New System.Windows.Forms.Padding(4)
        Me.CBRLAT.Name = "CBRLAT"
        Me.CBRLAT.Size = New System.Drawing.Size(210, 21)
        Me.CBRLAT.TabIndex = 0
        Me.CBRLAT.Text = "Aplicar apartado 3.5.3 RLAT"
        Me.CBRLAT.UseVisualStyleBackColor = True
        '
        'TBDistMinCondTerreno
        '
        Me.TBDistMinCondTerreno.Location = New System.Drawing.Point(249, 104)
        Me.TBDistMinCondTerreno.Margin = New System.Windows.Forms.Padding(4)
        Me.TBDistMinCondTerreno.Name = "TBDistMinCondTerreno"
        Me.TBDistMinCondTerreno.Size = New System.Drawing.Size(93, 22)
        Me.TBDistMinCondTerreno.TabIndex = 5
        Me.TBDistMinCondTerreno.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LDistMinCondTerreno
        '
        Me.LDistMinCondTerreno.AutoSize = True
        Me.LDistMinCondTerreno.Location = New System.Drawing.Point(9, 104)
        Me.LDistMinCondTerreno.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LDistMinCondTerreno.Name = "LDistMinCondTerreno"
        Me.LDistMinCondTerreno.Size = New System.Drawing.Size(231, 17)
        Me.LDistMinCondTerreno.TabIndex = 4
        Me.LDistMinCondTerreno.Text = "Distancia mínima conductor terreno"
        '
        'GBConfOpcionesCalculo
        '
        Me.GBConfOpcionesCalculo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.GBConfOpcionesCalculo.Controls.Add(Me.BContraPeso)
        Me.GBConfOpcionesCalculo.Controls.Add(Me.BCondicionesAngDesvPlanta)
        Me.GBConfOpcionesCalculo.Controls.Add(Me.BCondicionesFlechaMinima)
        Me.GBConfOpcionesCalculo.Controls.Add(Me.BCoeficienteSeguridadApoyos)
        Me.GBConfOpcionesCalculo.Controls.Add(Me.BHipotesisCalculoApoyos)
        Me.GBConfOpcionesCalculo.Controls.Add(Me.BDistanciasEntreFases)
        Me.GBConfOpcionesCalculo.Controls.Add(Me.BCondicionesAngDesvCadena)
        Me.GBConfOpcionesCalculo.Controls.Add(Me.BCondicionesTendidos)
        Me.GBConfOpcionesCalculo.Controls.Add(Me.BCondicionesFlechaMaxim)
        Me.GBConfOpcionesCalculo.Controls.Add(Me.BCondicionesTraccionMaxima)
        Me.GBConfOpcionesCalculo.Controls.Add(Me.BCondicionesViento)
        Me.GBConfOpcionesCalculo.Controls.Add(Me.BCondicionesHielo)
        Me.GBConfOpcionesCalculo.Controls.Add(Me.BCondicionesLimTense)
        Me.GBConfOpcionesCalculo.Location = New System.Drawing.Point(13, 6)
        Me.GBConfOpcionesCalculo.Margin = New System.Windows.Forms.Padding(4)
        Me.GBConfOpcionesCalculo.Name = "GBConfOpcionesCalculo"
        Me.GBConfOpcionesCalculo.Padding = New System.Windows.Forms.Padding(4)
        Me.GBConfOpcionesCalculo.Size = New System.Drawing.Size(391, 499)
        Me.GBConfOpcionesCalculo.TabIndex = 0
        Me.GBConfOpcionesCalculo.TabStop = False
        Me.GBConfOpcionesCalculo.Text = " Configuración de las opciones de cálculo "
        '
        'BContraPeso
        '
        Me.BContraPeso.Location = New System.Drawing.Point(29, 458)
        Me.BContraPeso.Name = "BContraPeso"
        Me.BContraPeso.Size = New System.Drawing.Size(321, 28)
        Me.BContraPeso.TabIndex = 12
        Me.BContraPeso.Text = "Contrapeso"
        Me.BContraPeso.UseVisualStyleBackColor = True
        '
        'BCondicionesAngDesvPlanta
        '
        Me.BCondicionesAngDesvPlanta.Location = New System.Drawing.Point(29, 321)
        Me.BCondicionesAngDesvPlanta.Margin = New System.Windows.Forms.Padding(4)
        Me.BCondicionesAngDesvPlanta.Name = "BCondicionesAngDesvPlanta"
        Me.BCondicionesAngDesvPlanta.Size = New System.Drawing.Size(321, 28)
        Me.BCondicionesAngDesvPlanta.TabIndex = 8
        Me.BCondicionesAngDesvPlanta.Text = "Condiciones del ángulo de desvío en planta"
        Me.BCondicionesAngDesvPlanta.UseVisualStyleBackColor = True
        '
        'BCondicionesFlechaMinima
        '
        Me.BCondicionesFlechaMinima.Location = New System.Drawing.Point(29, 213)
        Me.BCondicionesFlechaMinima.Margin = New System.Windows.Forms.Padding(4)
        Me.BCondicionesFlechaMinima.Name = "BCondicionesFlechaMinima"
        Me.BCondicionesFlechaMinima.Size = New System.Drawing.Size(321, 28)
        Me.BCondicionesFlechaMinima.TabIndex = 5
        Me.BCondicionesFlechaMinima.Text = "Condiciones flecha mínima"
        Me.BCondicionesFlechaMinima.UseVisualStyleBackColor = True
        '
        'BCoeficienteSeguridadApoyos
        '
        Me.BCoeficienteSeguridadApoyos.Location = New System.Drawing.Point(29, 356)
        Me.BCoeficienteSeguridadApoyos.Name = "BCoeficienteSeguridadApoyos"
        Me.BCoeficienteSeguridadApoyos.Size = New System.Drawing.Size(321, 28)
        Me.BCoeficienteSeguridadApoyos.TabIndex = 9
        Me.BCoeficienteSeguridadApoyos.Text = "Coeficiente de seguridad de los apoyos"
        Me.BCoeficienteSeguridadApoyos.UseVisualStyleBackColor = True
        '
        'BHipotesisCalculoApoyos
        '
        Me.BHipotesisCalculoApoyos.Location = New System.Drawing.Point(29, 390)
        Me.BHipotesisCalculoApoyos.Name = "BHipotesisCalculoApoyos"
        Me.BHipotesisCalculoApoyos.Size = New System.Drawing.Size(321, 28)
        Me.BHipotesisCalculoApoyos.TabIndex = 10
        Me.BHipotesisCalculoApoyos.Text = "Hipótesis de cálculo de los apoyos"
        Me.BHipotesisCalculoApoyos.UseVisualStyleBackColor = True
        '
        'BDistanciasEntreFases
        '
        Me.BDistanciasEntreFases.Location = New System.Drawing.Point(29, 424)
        Me.BDistanciasEntreFases.Name = "BDistanciasEntreFases"
        Me.BDistanciasEntreFases.Size = New System.Drawing.Size(321, 28)
        Me.BDistanciasEntreFases.TabIndex = 11
        Me.BDistanciasEntreFases.Text = "Distancias entre fases"
        Me.BDistanciasEntreFases.UseVisualStyleBackColor = True
        '
        'BCondicionesAngDesvCadena
        '
        Me.BCondicionesAngDesvCadena.Location = New System.Drawing.Point(29, 285)
        Me.BCondicionesAngDesvCadena.Margin = New System.Windows.Forms.Padding(4)
        Me.BCondicionesAngDesvCadena.Name = "BCondicionesAngDesvCadena"
        Me.BCondicionesAngDesvCadena.Size = New System.Drawing.Size(321, 28)
        Me.BCondicionesAngDesvCadena.TabIndex = 7
        Me.BCondicionesAngDesvCadena.Text = "Condiciones del ángulo de desvío de la cadena"
        Me.BCondicionesAngDesvCadena.UseVisualStyleBackColor = True
        '
        'BCondicionesTendidos
        '
        Me.BCondicionesTendidos.Location = New System.Drawing.Point(29, 249)
        Me.BCondicionesTendidos.Margin = New System.Windows.Forms.Padding(4)
        Me.BCondicionesTendidos.Name = "BCondicionesTendidos"
        Me.BCondicionesTendidos.Size = New System.Drawing.Size(321, 28)
        Me.BCondicionesTendidos.TabIndex = 6
        Me.BCondicionesTendidos.Text = "Condiciones tendidos"
        Me.BCondicionesTendidos.UseVisualStyleBackColor = True
        '
        'BCondicionesFlechaMaxim
        '
        Me.BCondicionesFlechaMaxim.Location = New System.Drawing.Point(29, 175)
        Me.BCondicionesFlechaMaxim.Margin = New System.Windows.Forms.Padding(4)
        Me.BCondicionesFlechaMaxim.Name = "BCondicionesFlechaMaxim"
        Me.BCondicionesFlechaMaxim.Size = New System.Drawing.Size(321, 28)
        Me.BCondicionesFlechaMaxim.TabIndex = 4
        Me.BCondicionesFlechaMaxim.Text = "Condiciones flecha máxima"
        Me.BCondicionesFlechaMaxim.UseVisualStyleBackColor = True
        '
        'BCondicionesTraccionMaxima
        '
        Me.BCondicionesTraccionMaxima.Location = New System.Drawing.Point(29, 139)
        Me.BCondicionesTraccionMaxima.Margin = New System.Windows.Forms.Padding(4)
        Me.BCondicionesTraccionMaxima.Name = "BCondicionesTraccionMaxima"
        Me.BCondicionesTraccionMaxima.Size = New System.Drawing.Size(321, 28)
        Me.BCondicionesTraccionMaxima.TabIndex = 3
        Me.BCondicionesTraccionMaxima.Text = "Condiciones tracción máxima"
        Me.BCondicionesTraccionMaxima.UseVisualStyleBackColor = True
        '
        'BCondicionesViento
        '
        Me.BCondicionesViento.Location = New System.Drawing.Point(29, 68)
        Me.BCondicionesViento.Margin = New System.Windows.Forms.Padding(4)
        Me.BCondicionesViento.Name = "BCondicionesViento"
        Me.BCondicionesViento.Size = New System.Drawing.Size(321, 28)
        Me.BCondicionesViento.TabIndex = 1
        Me.BCondicionesViento.Text = " Condiciones viento"
        Me.BCondicionesViento.UseVisualStyleBackColor = True
        '
        'BCondicionesHielo
        '
        Me.BCondicionesHielo.Location = New System.Drawing.Point(29, 32)
        Me.BCondicionesHielo.Margin = New System.Windows.Forms.Padding(4)
        Me.BCondicionesHielo.Name = "BCondicionesHielo"
        Me.BCondicionesHielo.Size = New System.Drawing.Size(321, 28)
        Me.BCondicionesHielo.TabIndex = 0
        Me.BCondicionesHielo.Text = " Condiciones hielo"
        Me.BCondicionesHielo.UseVisualStyleBackColor = True
        '
        'BCondicionesLimTense
        '
        Me.BCondicionesLimTense.Location = New System.Drawing.Point(29, 103)
        Me.BCondicionesLimTense.Margin = New System.Windows.Forms.Padding(4)
        Me.BCondicionesLimTense.Name = "BCondicionesLimTense"
        Me.BCondicionesLimTense.Size = New System.Drawing.Size(321, 28)
        Me.BCondicionesLimTense.TabIndex = 2
        Me.BCondicionesLimTense.Text = "Condiciones limitantes del tense"
        Me.BCondicionesLimTense.UseVisualStyleBackColor = True
        '
        'PanelBotones
        '
        Me.PanelBotones.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelBotones.Controls.Add(Me.BAceptar)
        Me.PanelBotones.Controls.Add(Me.BCancelar)
        Me.PanelBotones.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelBotones.Location = New System.Drawing.Point(0, 515)
        Me.PanelBotones.Margin = New System.Windows.Forms.Padding(4)
        Me.PanelBotones.Name = "PanelBotones"
        Me.PanelBotones.Size = New System.Drawing.Size(841, 51)
        Me.PanelBotones.TabIndex = 1
        '
        'BAceptar
        '
        Me.BAceptar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BAceptar.BackColor = System.Drawing.SystemColors.Control
        Me.BAceptar.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.BAceptar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BAceptar.ImageIndex = 0
        Me.BAceptar.ImageList = Me.ListaImagenes
        Me.BAceptar.Location = New System.Drawing.Point(617, 10)
        Me.BAceptar.Margin = New System.Windows.Forms.Padding(4)
        Me.BAceptar.Name = "BAceptar"
        Me.BAceptar.Size = New System.Drawing.Size(100, 28)
        Me.BAceptar.TabIndex = 0
        Me.BAceptar.Text = "Aceptar"
        Me.BAceptar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BAceptar.UseVisualStyleBackColor = False
        '
        'ListaImagenes
        '
        Me.ListaImagenes.ImageStream = CType(resources.GetObject("ListaImagenes.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ListaImagenes.TransparentColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ListaImagenes.Images.SetKeyName(0, "Ok.bmp")
        Me.ListaImagenes.Images.SetKeyName(1, "Cancelar.bmp")
        '
        'BCancelar
        '
        Me.BCancelar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BCancelar.BackColor = System.Drawing.SystemColors.Control
        Me.BCancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BCancelar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BCancelar.ImageIndex = 1
        Me.BCancelar.ImageList = Me.ListaImagenes
        Me.BCancelar.Location = New System.Drawing.Point(725, 10)
        Me.BCancelar.Margin = New System.Windows.Forms.Padding(4)
        Me.BCancelar.Name = "BCancelar"
        Me.BCancelar.Size = New System.Drawing.Size(100, 28)
        Me.BCancelar.TabIndex = 1
        Me.BCancelar.Text = "Cancelar"
        Me.BCancelar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BCancelar.UseVisualStyleBackColor = False
        '
        'DataGridViewTextBoxColumn1
        '
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.DataGridViewTextBoxColumn1.DefaultCellStyle = DataGridViewCellStyle1
        Me.DataGridViewTextBoxColumn1.HeaderText = "Temperatura (ºC)"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn1.Width = 123
        '
        'DataGridViewTextBoxColumn2
        '
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.DataGridViewTextBoxColumn2.DefaultCellStyle = DataGridViewCellStyle2
        Me.DataGridViewTextBoxColumn2.HeaderText = "Velocidad viento (>=0)"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn2.Width = 122
        '
        'DataGridViewTextBoxColumn3
        '
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.DataGridViewTextBoxColumn3.DefaultCellStyle = DataGridViewCellStyle3
        Me.DataGridViewTextBoxColumn3.HeaderText = "Hielo (>=0)"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn3.Width = 123
        '
        'FParametrosDeCalculo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.BCancelar
        Me.ClientSize = New System.Drawing.Size(841, 566)
        Me.Controls.Add(Me.PanelContenido)
        Me.Controls.Add(Me.PanelBotones)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FParametrosDeCalculo"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = " Parámetros de calculo"
        Me.PanelContenido.ResumeLayout(False)
        Me.GBOtrasOpciones.ResumeLayout(False)
        Me.GBOtrasOpciones.PerformLayout()
        Me.GBConfOpcionesCalculo.ResumeLayout(False)
        Me.PanelBotones.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PanelContenido As System.Windows.Forms.Panel
    Friend WithEvents PanelBotones As System.Windows.Forms.Panel
    Friend WithEvents GBConfOpcionesCalculo As System.Windows.Forms.GroupBox
    Friend WithEvents GBOtrasOpciones As System.Windows.Forms.GroupBox
    Friend WithEvents TBDistMinCondTerreno As System.Windows.Forms.TextBox
    Friend WithEvents LDistMinCondTerreno As System.Windows.Forms.Label
    Friend WithEvents BAceptar As System.Windows.Forms.Button
    Friend WithEvents BCancelar As System.Windows.Forms.Button
    Friend WithEvents ListaImagenes As System.Windows.Forms.ImageList
    Friend WithEvents BCondicionesLimTense As System.Windows.Forms.Button
    Friend WithEvents BCondicionesHielo As System.Windows.Forms.Button
    Friend WithEvents TBVelocidadViento As System.Windows.Forms.TextBox
    Friend WithEvents LVelocidadVientoMedida As System.Windows.Forms.Label
    Friend WithEvents LVelocidadViento As System.Windows.Forms.Label
    Friend WithEvents LDistMinCondTerrenoMedida As System.Windows.Forms.Label
    Friend WithEvents CBRLAT As System.Windows.Forms.CheckBox
    Friend WithEvents BCondicionesTraccionMaxima As System.Windows.Forms.Button
    Friend WithEvents BCondicionesViento As System.Windows.Forms.Button
    Friend WithEvents BCondicionesFlechaMaxim As System.Windows.Forms.Button
    Friend WithEvents BCondicionesTendidos As System.Windows.Forms.Button
    Friend WithEvents BCondicionesAngDesvCadena As System.Windows.Forms.Button
    Friend WithEvents BDistanciasEntreFases As System.Windows.Forms.Button
    Friend WithEvents BHipotesisCalculoApoyos As System.Windows.Forms.Button
    Friend WithEvents BCoeficienteSeguridadApoyos As System.Windows.Forms.Button
    Friend WithEvents BCondicionesFlechaMinima As System.Windows.Forms.Button
    Friend WithEvents BCondicionesAngDesvPlanta As System.Windows.Forms.Button
    Friend WithEvents BContraPeso As System.Windows.Forms.Button
    Friend WithEvents LDistMinRangoCondTerreno As System.Windows.Forms.Label
    Friend WithEvents DataGridViewTextBoxColumn1 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As DataGridViewTextBoxColumn
    Friend WithEvents BCondTablaTendPlanos As Button
End Class
