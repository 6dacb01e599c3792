Partial Class listart
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart9()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(listart))
        '
        'TextBox224
        '
        Me.TextBox224.Location = New System.Drawing.Point(105, 26)
        Me.TextBox224.Name = "TextBox224"
        Me.TextBox224.Size = New System.Drawing.Size(50, 20)
        Me.TextBox224.TabIndex = 47
        Me.TextBox224.Text = "0"
        '
        'Label275
        '
        Me.Label275.AutoSize = True
        Me.Label275.Location = New System.Drawing.Point(190, 5)
        Me.Label275.Name = "Label275"
        Me.Label275.Size = New System.Drawing.Size(95, 13)
        Me.Label275.TabIndex = 46
        Me.Label275.Text = "Precio Iva Incluido"
        '
        'Label276
        '
        Me.Label276.AutoSize = True
        Me.Label276.Location = New System.Drawing.Point(96, 5)
        Me.Label276.Name = "Label276"
        Me.Label276.Size = New System.Drawing.Size(73, 13)
        Me.Label276.TabIndex = 45
        Me.Label276.Text = "Precio sin IVA"
        '
        'Label277
        '
        Me.Label277.AutoSize = True
        Me.Label277.Location = New System.Drawing.Point(15, 5)
        Me.Label277.Name = "Label277"
        Me.Label277.Size = New System.Drawing.Size(34, 13)
        Me.Label277.TabIndex = 44
        Me.Label277.Text = "Tarifa"
        '
        'TabPage24
        '
        Me.TabPage24.Controls.Add(Me.Label278)
        Me.TabPage24.Controls.Add(Me.Label279)
        Me.TabPage24.Controls.Add(Me.TextBox225)
        Me.TabPage24.Controls.Add(Me.RadioButton7)
        Me.TabPage24.Controls.Add(Me.RadioButton8)
        Me.TabPage24.Controls.Add(Me.RadioButton9)
        Me.TabPage24.Controls.Add(Me.Button25)
        Me.TabPage24.Controls.Add(Me.TextBox226)
        Me.TabPage24.Controls.Add(Me.Label280)
        Me.TabPage24.Controls.Add(Me.Label281)
        Me.TabPage24.Controls.Add(Me.ComboBox73)
        Me.TabPage24.Location = New System.Drawing.Point(4, 22)
        Me.TabPage24.Name = "TabPage24"
        Me.TabPage24.Size = New System.Drawing.Size(651, 273)
        Me.TabPage24.TabIndex = 4
        Me.TabPage24.Text = "Ingrediente / Medidas"
        Me.TabPage24.UseVisualStyleBackColor = True
        '
        'Label278
        '
        Me.Label278.AutoSize = True
        Me.Label278.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label278.ForeColor = System.Drawing.Color.DarkRed
        Me.Label278.Location = New System.Drawing.Point(8, 126)
        Me.Label278.Name = "Label278"
        Me.Label278.Size = New System.Drawing.Size(452, 24)
        Me.Label278.TabIndex = 89
        Me.Label278.Text = "No Usar, Automatizado: Se Creara Automaticamente."
        Me.Label278.Visible = False
        '
        'Label279
        '
        Me.Label279.AutoSize = True
        Me.Label279.Location = New System.Drawing.Point(468, 6)
        Me.Label279.Name = "Label279"
        Me.Label279.Size = New System.Drawing.Size(50, 13)
        Me.Label279.TabIndex = 88
        Me.Label279.Text = "Medidas:"
        '
        'TextBox225
        '
        Me.TextBox225.Location = New System.Drawing.Point(474, 26)
        Me.TextBox225.Name = "TextBox225"
        Me.TextBox225.Size = New System.Drawing.Size(73, 20)
        Me.TextBox225.TabIndex = 87
        Me.TextBox225.Text = "1"
        '
        'RadioButton7
        '
        Me.RadioButton7.AutoSize = True
        Me.RadioButton7.Checked = True
        Me.RadioButton7.Location = New System.Drawing.Point(471, 52)
        Me.RadioButton7.Name = "RadioButton7"
        Me.RadioButton7.Size = New System.Drawing.Size(90, 17)
        Me.RadioButton7.TabIndex = 7
        Me.RadioButton7.TabStop = True
        Me.RadioButton7.Text = "RadioButton7"
        Me.RadioButton7.UseVisualStyleBackColor = True
        '
        'RadioButton8
        '
        Me.RadioButton8.AutoSize = True
        Me.RadioButton8.Location = New System.Drawing.Point(471, 75)
        Me.RadioButton8.Name = "RadioButton8"
        Me.RadioButton8.Size = New System.Drawing.Size(50, 17)
        Me.RadioButton8.TabIndex = 6
        Me.RadioButton8.Text = "Litros"
        Me.RadioButton8.UseVisualStyleBackColor = True
        '
        'RadioButton9
        '
        Me.RadioButton9.AutoSize = True
        Me.RadioButton9.Location = New System.Drawing.Point(471, 98)
        Me.RadioButton9.Name = "RadioButton9"
        Me.RadioButton9.Size = New System.Drawing.Size(76, 17)
        Me.RadioButton9.TabIndex = 5
        Me.RadioButton9.Text = "Kilogramos"
        Me.RadioButton9.UseVisualStyleBackColor = True
        '
        'Button25
        '
        Me.Button25.Location = New System.Drawing.Point(18, 231)
        Me.Button25.Name = "Button25"
        Me.Button25.Size = New System.Drawing.Size(161, 23)
        Me.Button25.TabIndex = 4
        Me.Button25.Text = "Crear Nuevo Ingrediente"
        Me.Button25.UseVisualStyleBackColor = True
        '
        'TextBox226
        '
        Me.TextBox226.Location = New System.Drawing.Point(12, 72)
        Me.TextBox226.Name = "TextBox226"
        Me.TextBox226.Size = New System.Drawing.Size(59, 20)
        Me.TextBox226.TabIndex = 3
        '
        'Label280
        '
        Me.Label280.AutoSize = True
        Me.Label280.Location = New System.Drawing.Point(12, 56)
        Me.Label280.Name = "Label280"
        Me.Label280.Size = New System.Drawing.Size(227, 13)
        Me.Label280.TabIndex = 2
        Me.Label280.Text = "Descuento de stock del Ingrediente por venta:"
        '
        'Label281
        '
        Me.Label281.AutoSize = True
        Me.Label281.Location = New System.Drawing.Point(12, 6)
        Me.Label281.Name = "Label281"
        Me.Label281.Size = New System.Drawing.Size(63, 13)
        Me.Label281.TabIndex = 1
        Me.Label281.Text = "Ingrediente:"
        '
        'ComboBox73
        '
        Me.ComboBox73.FormattingEnabled = True
        Me.ComboBox73.Location = New System.Drawing.Point(15, 32)
        Me.ComboBox73.Name = "ComboBox73"
        Me.ComboBox73.Size = New System.Drawing.Size(294, 21)
        Me.ComboBox73.TabIndex = 0
        '
        'TabPage25
        '
        Me.TabPage25.Controls.Add(Me.Button26)
        Me.TabPage25.Controls.Add(Me.CheckBox15)
        Me.TabPage25.Controls.Add(Me.Label282)
        Me.TabPage25.Controls.Add(Me.Label283)
        Me.TabPage25.Controls.Add(Me.TextBox227)
        Me.TabPage25.Controls.Add(Me.Label284)
        Me.TabPage25.Controls.Add(Me.Label285)
        Me.TabPage25.Controls.Add(Me.Label286)
        Me.TabPage25.Controls.Add(Me.PictureBox4)
        Me.TabPage25.Location = New System.Drawing.Point(4, 22)
        Me.TabPage25.Name = "TabPage25"
        Me.TabPage25.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage25.Size = New System.Drawing.Size(651, 273)
        Me.TabPage25.TabIndex = 5
        Me.TabPage25.Text = "Datos Carta Virtual"
        Me.TabPage25.UseVisualStyleBackColor = True
        '
        'Button26
        '
        Me.Button26.Location = New System.Drawing.Point(269, 211)
        Me.Button26.Name = "Button26"
        Me.Button26.Size = New System.Drawing.Size(192, 29)
        Me.Button26.TabIndex = 44
        Me.Button26.Text = "Seleccionar Imagen"
        Me.Button26.UseVisualStyleBackColor = True
        '
        'CheckBox15
        '
        Me.CheckBox15.AutoSize = True
        Me.CheckBox15.Location = New System.Drawing.Point(507, 2)
        Me.CheckBox15.Name = "CheckBox15"
        Me.CheckBox15.Size = New System.Drawing.Size(136, 17)
        Me.CheckBox15.TabIndex = 53
        Me.CheckBox15.Text = "Mostrar en Carta Virtual"
        Me.CheckBox15.UseVisualStyleBackColor = True
        '
        'Label282
        '
        Me.Label282.AutoSize = True
        Me.Label282.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label282.Location = New System.Drawing.Point(538, 216)
        Me.Label282.Name = "Label282"
        Me.Label282.Size = New System.Drawing.Size(105, 13)
        Me.Label282.TabIndex = 52
        Me.Label282.Text = "Max. 800 Caracteres"
        '
        'Label283
        '
        Me.Label283.AutoSize = True
        Me.Label283.Location = New System.Drawing.Point(266, 6)
        Me.Label283.Name = "Label283"
        Me.Label283.Size = New System.Drawing.Size(138, 13)
        Me.Label283.TabIndex = 51
        Me.Label283.Text = "Descripcion en Carta Virtual"
        '
        'TextBox227
        '
        Me.TextBox227.Location = New System.Drawing.Point(271, 22)
        Me.TextBox227.MaxLength = 800
        Me.TextBox227.Multiline = True
        Me.TextBox227.Name = "TextBox227"
        Me.TextBox227.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TextBox227.Size = New System.Drawing.Size(372, 183)
        Me.TextBox227.TabIndex = 50
        '
        'Label284
        '
        Me.Label284.AutoSize = True
        Me.Label284.BackColor = System.Drawing.Color.Transparent
        Me.Label284.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label284.ForeColor = System.Drawing.Color.Black
        Me.Label284.Location = New System.Drawing.Point(268, 243)
        Me.Label284.Name = "Label284"
        Me.Label284.Size = New System.Drawing.Size(71, 13)
        Me.Label284.TabIndex = 47
        Me.Label284.Text = "Ruta Imagen:"
        '
        'Label285
        '
        Me.Label285.AutoSize = True
        Me.Label285.Location = New System.Drawing.Point(275, 241)
        Me.Label285.Name = "Label285"
        Me.Label285.Size = New System.Drawing.Size(16, 13)
        Me.Label285.TabIndex = 49
        Me.Label285.Text = "---"
        Me.Label285.Visible = False
        '
        'Label286
        '
        Me.Label286.AutoSize = True
        Me.Label286.BackColor = System.Drawing.Color.Transparent
        Me.Label286.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label286.ForeColor = System.Drawing.Color.Black
        Me.Label286.Location = New System.Drawing.Point(335, 243)
        Me.Label286.Name = "Label286"
        Me.Label286.Size = New System.Drawing.Size(16, 13)
        Me.Label286.TabIndex = 46
        Me.Label286.Text = "---"
        '
        'PictureBox4
        '
        Me.PictureBox4.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PictureBox4.Location = New System.Drawing.Point(6, 6)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(250, 250)
        Me.PictureBox4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox4.TabIndex = 45
        Me.PictureBox4.TabStop = False
        '
        'TabPage26
        '
        Me.TabPage26.Controls.Add(Me.TextBox228)
        Me.TabPage26.Controls.Add(Me.TextBox229)
        Me.TabPage26.Controls.Add(Me.Label287)
        Me.TabPage26.Controls.Add(Me.Label288)
        Me.TabPage26.Controls.Add(Me.Label289)
        Me.TabPage26.Controls.Add(Me.TextBox230)
        Me.TabPage26.Location = New System.Drawing.Point(4, 22)
        Me.TabPage26.Name = "TabPage26"
        Me.TabPage26.Size = New System.Drawing.Size(651, 273)
        Me.TabPage26.TabIndex = 6
        Me.TabPage26.Text = "Precio Compra"
        Me.TabPage26.UseVisualStyleBackColor = True
        '
        'TextBox228
        '
        Me.TextBox228.Location = New System.Drawing.Point(147, 88)
        Me.TextBox228.Name = "TextBox228"
        Me.TextBox228.Size = New System.Drawing.Size(50, 20)
        Me.TextBox228.TabIndex = 42
        Me.TextBox228.Text = "0"
        '
        'TextBox229
        '
        Me.TextBox229.Location = New System.Drawing.Point(147, 56)
        Me.TextBox229.Name = "TextBox229"
        Me.TextBox229.Size = New System.Drawing.Size(50, 20)
        Me.TextBox229.TabIndex = 41
        Me.TextBox229.Text = "0"
        '
        'Label287
        '
        Me.Label287.AutoSize = True
        Me.Label287.Location = New System.Drawing.Point(17, 91)
        Me.Label287.Name = "Label287"
        Me.Label287.Size = New System.Drawing.Size(95, 13)
        Me.Label287.TabIndex = 39
        Me.Label287.Text = "Precio Iva Incluido"
        '
        'Label288
        '
        Me.Label288.AutoSize = True
        Me.Label288.Location = New System.Drawing.Point(17, 59)
        Me.Label288.Name = "Label288"
        Me.Label288.Size = New System.Drawing.Size(73, 13)
        Me.Label288.TabIndex = 38
        Me.Label288.Text = "Precio sin IVA"
        '
        'Label289
        '
        Me.Label289.AutoSize = True
        Me.Label289.BackColor = System.Drawing.Color.Transparent
        Me.Label289.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label289.ForeColor = System.Drawing.Color.Black
        Me.Label289.Location = New System.Drawing.Point(17, 27)
        Me.Label289.Name = "Label289"
        Me.Label289.Size = New System.Drawing.Size(129, 13)
        Me.Label289.TabIndex = 28
        Me.Label289.Text = "Referencia de Proveedor:"
        '
        'TextBox230
        '
        Me.TextBox230.Location = New System.Drawing.Point(147, 24)
        Me.TextBox230.MaxLength = 20
        Me.TextBox230.Name = "TextBox230"
        Me.TextBox230.Size = New System.Drawing.Size(112, 20)
        Me.TextBox230.TabIndex = 27
        '
        'iva
        '
        Me.iva.FormattingEnabled = True
        Me.iva.Items.AddRange(New Object() {"21", "10", "4", "21", "22", "0", "5"})
        Me.iva.Location = New System.Drawing.Point(288, 198)
        Me.iva.Name = "iva"
        Me.iva.Size = New System.Drawing.Size(42, 21)
        Me.iva.TabIndex = 205
        Me.iva.Text = "21"
        '
        'Button27
        '
        Me.Button27.Image = CType(resources.GetObject("Button27.Image"), System.Drawing.Image)
        Me.Button27.Location = New System.Drawing.Point(333, 197)
        Me.Button27.Name = "Button27"
        Me.Button27.Size = New System.Drawing.Size(22, 22)
        Me.Button27.TabIndex = 206
        Me.Button27.UseVisualStyleBackColor = True
        '
        'listart
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(864, 612)
        Me.Controls.Add(Me.Button27)
        Me.Controls.Add(Me.iva)
        Me.Controls.Add(Me.CheckBox1)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.cod_prove)
        Me.Controls.Add(Me.prove)
        Me.Controls.Add(Me.Label143)
        Me.Controls.Add(Me.rf1)
        Me.Controls.Add(Me.imagen_Calidad)
        Me.Controls.Add(Me.Fabricante)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.pos10)
        Me.Controls.Add(Me.pag10)
        Me.Controls.Add(Me.pos9)
        Me.Controls.Add(Me.pag9)
        Me.Controls.Add(Me.pos8)
        Me.Controls.Add(Me.pag8)
        Me.Controls.Add(Me.pos7)
        Me.Controls.Add(Me.pag7)
        Me.Controls.Add(Me.pos6)
        Me.Controls.Add(Me.pag6)
        Me.Controls.Add(Me.pos5)
        Me.Controls.Add(Me.pag5)
        Me.Controls.Add(Me.pos4)
        Me.Controls.Add(Me.pag4)
        Me.Controls.Add(Me.pos3)
        Me.Controls.Add(Me.pag3)
        Me.Controls.Add(Me.pos2)
        Me.Controls.Add(Me.pag2)
        Me.Controls.Add(Me.nfam)
        Me.Controls.Add(Me.Label72)
        Me.Controls.Add(Me.codigo_de_barras)
        Me.Controls.Add(Me.Button15)
        Me.Controls.Add(Me.fam10)
        Me.Controls.Add(Me.Button12)
        Me.Controls.Add(Me.Button13)
        Me.Controls.Add(Me.Button14)
        Me.Controls.Add(Me.Button9)
        Me.Controls.Add(Me.Button10)
        Me.Controls.Add(Me.Button11)
        Me.Controls.Add(Me.Button8)
        Me.Controls.Add(Me.Button7)
        Me.Controls.Add(Me.Button16)
        Me.Controls.Add(Me.fam9)
        Me.Controls.Add(Me.fam8)
        Me.Controls.Add(Me.fam7)
        Me.Controls.Add(Me.fam6)
        Me.Controls.Add(Me.fam5)
        Me.Controls.Add(Me.fam4)
        Me.Controls.Add(Me.fam3)
        Me.Controls.Add(Me.fam2)
        Me.Controls.Add(Me.fam1)
        Me.Controls.Add(Me.Label73)
        Me.Controls.Add(Me.POS)
        Me.Controls.Add(Me.PAG)
        Me.Controls.Add(Me.nom2)
        Me.Controls.Add(Me.imagenred)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.Button6)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Precio)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.referencia)
        Me.Controls.Add(Me.desc)
        Me.Controls.Add(Me.cod)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Label1)
        Me.DoubleBuffered = True
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.Black
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "listart"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "     Edicion de Articulo"
        Me.TabPage5.ResumeLayout(False)
        Me.TabPage5.PerformLayout()
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage4.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.Precio.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.TabPage12.ResumeLayout(False)
        Me.TabPage12.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage27.ResumeLayout(False)
        Me.TabPage27.PerformLayout()
        Me.TabPage28.ResumeLayout(False)
        Me.TabPage28.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage29.ResumeLayout(False)
        Me.TabPage29.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.TabPage30.ResumeLayout(False)
        Me.TabPage30.PerformLayout()
        Me.TabPage31.ResumeLayout(False)
        Me.TabPage31.PerformLayout()
        CType(Me.DataGrid4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imagenred, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage6.ResumeLayout(False)
        Me.TabPage6.PerformLayout()
        Me.TabPage7.ResumeLayout(False)
        Me.TabPage7.PerformLayout()
        Me.TabPage8.ResumeLayout(False)
        Me.TabPage8.PerformLayout()
        Me.TabPage9.ResumeLayout(False)
        Me.TabPage9.PerformLayout()
        Me.TabPage10.ResumeLayout(False)
        Me.TabPage10.PerformLayout()
        Me.TabPage11.ResumeLayout(False)
        Me.TabPage11.PerformLayout()
        CType(Me.imagen_calidad_red, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imagen_Calidad, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage13.ResumeLayout(False)
        Me.TabPage13.PerformLayout()
        Me.TabPage14.ResumeLayout(False)
        Me.TabPage14.PerformLayout()
        Me.TabPage15.ResumeLayout(False)
        Me.TabPage15.PerformLayout()
        Me.TabPage16.ResumeLayout(False)
        Me.TabPage16.PerformLayout()
        Me.TabPage17.ResumeLayout(False)
        Me.TabPage17.PerformLayout()
        Me.TabPage18.ResumeLayout(False)
        Me.TabPage18.PerformLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage19.ResumeLayout(False)
        Me.TabPage19.PerformLayout()
        Me.TabPage20.ResumeLayout(False)
        Me.TabPage20.PerformLayout()
        Me.TabPage21.ResumeLayout(False)
        Me.TabPage21.PerformLayout()
        Me.TabPage22.ResumeLayout(False)
        Me.TabPage22.PerformLayout()
        Me.TabPage23.ResumeLayout(False)
        Me.TabPage23.PerformLayout()
        Me.TabPage24.ResumeLayout(False)
        Me.TabPage24.PerformLayout()
        Me.TabPage25.ResumeLayout(False)
        Me.TabPage25.PerformLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage26.ResumeLayout(False)
        Me.TabPage26.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
