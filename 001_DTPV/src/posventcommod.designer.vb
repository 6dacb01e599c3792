<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class posventcommod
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
        Me.ingpos17 = New System.Windows.Forms.TextBox()
        Me.ingpos16 = New System.Windows.Forms.TextBox()
        Me.ingpos15 = New System.Windows.Forms.TextBox()
        Me.ingpos14 = New System.Windows.Forms.TextBox()
        Me.ingpos13 = New System.Windows.Forms.TextBox()
        Me.ingpos12 = New System.Windows.Forms.TextBox()
        Me.ingpos11 = New System.Windows.Forms.TextBox()
        Me.ingpos10 = New System.Windows.Forms.TextBox()
        Me.ingpos9 = New System.Windows.Forms.TextBox()
        Me.ingpos8 = New System.Windows.Forms.TextBox()
        Me.ingpos7 = New System.Windows.Forms.TextBox()
        Me.ingpos6 = New System.Windows.Forms.TextBox()
        Me.ingpos5 = New System.Windows.Forms.TextBox()
        Me.ingpos4 = New System.Windows.Forms.TextBox()
        Me.ingpos3 = New System.Windows.Forms.TextBox()
        Me.ingpos2 = New System.Windows.Forms.TextBox()
        Me.ingpos1 = New System.Windows.Forms.TextBox()
        Me.idart = New System.Windows.Forms.TextBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.pos = New System.Windows.Forms.TextBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.art34 = New System.Windows.Forms.Button()
        Me.art17 = New System.Windows.Forms.Button()
        Me.art16 = New System.Windows.Forms.Button()
        Me.art31 = New System.Windows.Forms.Button()
        Me.art30 = New System.Windows.Forms.Button()
        Me.art15 = New System.Windows.Forms.Button()
        Me.art14 = New System.Windows.Forms.Button()
        Me.art13 = New System.Windows.Forms.Button()
        Me.art12 = New System.Windows.Forms.Button()
        Me.art11 = New System.Windows.Forms.Button()
        Me.art10 = New System.Windows.Forms.Button()
        Me.art9 = New System.Windows.Forms.Button()
        Me.art8 = New System.Windows.Forms.Button()
        Me.art7 = New System.Windows.Forms.Button()
        Me.art6 = New System.Windows.Forms.Button()
        Me.art5 = New System.Windows.Forms.Button()
        Me.art4 = New System.Windows.Forms.Button()
        Me.art3 = New System.Windows.Forms.Button()
        Me.art2 = New System.Windows.Forms.Button()
        Me.art1 = New System.Windows.Forms.Button()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ingpos17
        '
        Me.ingpos17.Location = New System.Drawing.Point(71, 487)
        Me.ingpos17.Name = "ingpos17"
        Me.ingpos17.Size = New System.Drawing.Size(46, 20)
        Me.ingpos17.TabIndex = 204
        '
        'ingpos16
        '
        Me.ingpos16.Location = New System.Drawing.Point(23, 487)
        Me.ingpos16.Name = "ingpos16"
        Me.ingpos16.Size = New System.Drawing.Size(46, 20)
        Me.ingpos16.TabIndex = 203
        '
        'ingpos15
        '
        Me.ingpos15.Location = New System.Drawing.Point(232, 461)
        Me.ingpos15.Name = "ingpos15"
        Me.ingpos15.Size = New System.Drawing.Size(46, 20)
        Me.ingpos15.TabIndex = 202
        '
        'ingpos14
        '
        Me.ingpos14.Location = New System.Drawing.Point(184, 461)
        Me.ingpos14.Name = "ingpos14"
        Me.ingpos14.Size = New System.Drawing.Size(46, 20)
        Me.ingpos14.TabIndex = 201
        '
        'ingpos13
        '
        Me.ingpos13.Location = New System.Drawing.Point(132, 461)
        Me.ingpos13.Name = "ingpos13"
        Me.ingpos13.Size = New System.Drawing.Size(46, 20)
        Me.ingpos13.TabIndex = 200
        '
        'ingpos12
        '
        Me.ingpos12.Location = New System.Drawing.Point(80, 461)
        Me.ingpos12.Name = "ingpos12"
        Me.ingpos12.Size = New System.Drawing.Size(46, 20)
        Me.ingpos12.TabIndex = 199
        '
        'ingpos11
        '
        Me.ingpos11.Location = New System.Drawing.Point(22, 461)
        Me.ingpos11.Name = "ingpos11"
        Me.ingpos11.Size = New System.Drawing.Size(52, 20)
        Me.ingpos11.TabIndex = 198
        '
        'ingpos10
        '
        Me.ingpos10.Location = New System.Drawing.Point(232, 435)
        Me.ingpos10.Name = "ingpos10"
        Me.ingpos10.Size = New System.Drawing.Size(46, 20)
        Me.ingpos10.TabIndex = 197
        '
        'ingpos9
        '
        Me.ingpos9.Location = New System.Drawing.Point(184, 435)
        Me.ingpos9.Name = "ingpos9"
        Me.ingpos9.Size = New System.Drawing.Size(46, 20)
        Me.ingpos9.TabIndex = 196
        '
        'ingpos8
        '
        Me.ingpos8.Location = New System.Drawing.Point(132, 435)
        Me.ingpos8.Name = "ingpos8"
        Me.ingpos8.Size = New System.Drawing.Size(46, 20)
        Me.ingpos8.TabIndex = 195
        '
        'ingpos7
        '
        Me.ingpos7.Location = New System.Drawing.Point(80, 435)
        Me.ingpos7.Name = "ingpos7"
        Me.ingpos7.Size = New System.Drawing.Size(46, 20)
        Me.ingpos7.TabIndex = 194
        '
        'ingpos6
        '
        Me.ingpos6.Location = New System.Drawing.Point(22, 435)
        Me.ingpos6.Name = "ingpos6"
        Me.ingpos6.Size = New System.Drawing.Size(52, 20)
        Me.ingpos6.TabIndex = 193
        '
        'ingpos5
        '
        Me.ingpos5.Location = New System.Drawing.Point(232, 409)
        Me.ingpos5.Name = "ingpos5"
        Me.ingpos5.Size = New System.Drawing.Size(46, 20)
        Me.ingpos5.TabIndex = 192
        '
        'ingpos4
        '
        Me.ingpos4.Location = New System.Drawing.Point(184, 409)
        Me.ingpos4.Name = "ingpos4"
        Me.ingpos4.Size = New System.Drawing.Size(46, 20)
        Me.ingpos4.TabIndex = 191
        '
        'ingpos3
        '
        Me.ingpos3.Location = New System.Drawing.Point(132, 409)
        Me.ingpos3.Name = "ingpos3"
        Me.ingpos3.Size = New System.Drawing.Size(46, 20)
        Me.ingpos3.TabIndex = 190
        '
        'ingpos2
        '
        Me.ingpos2.Location = New System.Drawing.Point(80, 409)
        Me.ingpos2.Name = "ingpos2"
        Me.ingpos2.Size = New System.Drawing.Size(46, 20)
        Me.ingpos2.TabIndex = 189
        '
        'ingpos1
        '
        Me.ingpos1.Location = New System.Drawing.Point(22, 409)
        Me.ingpos1.Name = "ingpos1"
        Me.ingpos1.Size = New System.Drawing.Size(52, 20)
        Me.ingpos1.TabIndex = 188
        '
        'idart
        '
        Me.idart.Location = New System.Drawing.Point(52, 376)
        Me.idart.Name = "idart"
        Me.idart.Size = New System.Drawing.Size(100, 20)
        Me.idart.TabIndex = 187
        '
        'PictureBox1
        '
        Me.PictureBox1.Location = New System.Drawing.Point(357, 312)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(35, 28)
        Me.PictureBox1.TabIndex = 186
        Me.PictureBox1.TabStop = False
        Me.PictureBox1.Visible = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(24, 318)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(50, 13)
        Me.Label1.TabIndex = 185
        Me.Label1.Text = "Posicion:"
        '
        'pos
        '
        Me.pos.Location = New System.Drawing.Point(86, 316)
        Me.pos.Name = "pos"
        Me.pos.Size = New System.Drawing.Size(46, 20)
        Me.pos.TabIndex = 184
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(245, 313)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(84, 24)
        Me.Button1.TabIndex = 183
        Me.Button1.Text = "Aceptar"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'art34
        '
        Me.art34.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.art34.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.art34.Location = New System.Drawing.Point(308, 236)
        Me.art34.Name = "art34"
        Me.art34.Size = New System.Drawing.Size(70, 70)
        Me.art34.TabIndex = 182
        Me.art34.Text = "Cancelar"
        Me.art34.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.art34.UseVisualStyleBackColor = True
        '
        'art17
        '
        Me.art17.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.art17.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.art17.Location = New System.Drawing.Point(232, 236)
        Me.art17.Name = "art17"
        Me.art17.Size = New System.Drawing.Size(70, 70)
        Me.art17.TabIndex = 181
        Me.art17.Text = "Posicion 17"
        Me.art17.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.art17.UseVisualStyleBackColor = True
        '
        'art16
        '
        Me.art16.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.art16.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.art16.Location = New System.Drawing.Point(156, 236)
        Me.art16.Name = "art16"
        Me.art16.Size = New System.Drawing.Size(70, 70)
        Me.art16.TabIndex = 180
        Me.art16.Text = "Posicion 16"
        Me.art16.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.art16.UseVisualStyleBackColor = True
        '
        'art31
        '
        Me.art31.Enabled = False
        Me.art31.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.art31.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.art31.Location = New System.Drawing.Point(80, 236)
        Me.art31.Name = "art31"
        Me.art31.Size = New System.Drawing.Size(70, 70)
        Me.art31.TabIndex = 179
        Me.art31.Text = "Copa"
        Me.art31.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.art31.UseVisualStyleBackColor = True
        Me.art31.Visible = False
        '
        'art30
        '
        Me.art30.Enabled = False
        Me.art30.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.art30.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.art30.Location = New System.Drawing.Point(4, 236)
        Me.art30.Name = "art30"
        Me.art30.Size = New System.Drawing.Size(70, 70)
        Me.art30.TabIndex = 178
        Me.art30.Text = "Chupito"
        Me.art30.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.art30.UseVisualStyleBackColor = True
        Me.art30.Visible = False
        '
        'art15
        '
        Me.art15.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.art15.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.art15.Location = New System.Drawing.Point(308, 157)
        Me.art15.Name = "art15"
        Me.art15.Size = New System.Drawing.Size(70, 70)
        Me.art15.TabIndex = 177
        Me.art15.Text = "Posicion 15"
        Me.art15.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.art15.UseVisualStyleBackColor = True
        '
        'art14
        '
        Me.art14.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.art14.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.art14.Location = New System.Drawing.Point(232, 157)
        Me.art14.Name = "art14"
        Me.art14.Size = New System.Drawing.Size(70, 70)
        Me.art14.TabIndex = 176
        Me.art14.Text = "Posicion 14"
        Me.art14.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.art14.UseVisualStyleBackColor = True
        '
        'art13
        '
        Me.art13.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.art13.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.art13.Location = New System.Drawing.Point(156, 157)
        Me.art13.Name = "art13"
        Me.art13.Size = New System.Drawing.Size(70, 70)
        Me.art13.TabIndex = 175
        Me.art13.Text = "Posicion 13"
        Me.art13.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.art13.UseVisualStyleBackColor = True
        '
        'art12
        '
        Me.art12.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.art12.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.art12.Location = New System.Drawing.Point(80, 157)
        Me.art12.Name = "art12"
        Me.art12.Size = New System.Drawing.Size(70, 70)
        Me.art12.TabIndex = 174
        Me.art12.Text = "Posicion 12"
        Me.art12.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.art12.UseVisualStyleBackColor = True
        '
        'art11
        '
        Me.art11.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.art11.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.art11.Location = New System.Drawing.Point(4, 157)
        Me.art11.Name = "art11"
        Me.art11.Size = New System.Drawing.Size(70, 70)
        Me.art11.TabIndex = 173
        Me.art11.Text = "Posicion 11"
        Me.art11.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.art11.UseVisualStyleBackColor = True
        '
        'art10
        '
        Me.art10.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.art10.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.art10.Location = New System.Drawing.Point(308, 81)
        Me.art10.Name = "art10"
        Me.art10.Size = New System.Drawing.Size(70, 70)
        Me.art10.TabIndex = 172
        Me.art10.Text = "Posicion 10"
        Me.art10.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.art10.UseVisualStyleBackColor = True
        '
        'art9
        '
        Me.art9.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.art9.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.art9.Location = New System.Drawing.Point(232, 81)
        Me.art9.Name = "art9"
        Me.art9.Size = New System.Drawing.Size(70, 70)
        Me.art9.TabIndex = 171
        Me.art9.Text = "Posicion 9"
        Me.art9.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.art9.UseVisualStyleBackColor = True
        '
        'art8
        '
        Me.art8.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.art8.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.art8.Location = New System.Drawing.Point(156, 81)
        Me.art8.Name = "art8"
        Me.art8.Size = New System.Drawing.Size(70, 70)
        Me.art8.TabIndex = 170
        Me.art8.Text = "Posicion 8"
        Me.art8.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.art8.UseVisualStyleBackColor = True
        '
        'art7
        '
        Me.art7.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.art7.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.art7.Location = New System.Drawing.Point(80, 81)
        Me.art7.Name = "art7"
        Me.art7.Size = New System.Drawing.Size(70, 70)
        Me.art7.TabIndex = 169
        Me.art7.Text = "Posicion 7"
        Me.art7.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.art7.UseVisualStyleBackColor = True
        '
        'art6
        '
        Me.art6.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.art6.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.art6.Location = New System.Drawing.Point(4, 81)
        Me.art6.Name = "art6"
        Me.art6.Size = New System.Drawing.Size(70, 70)
        Me.art6.TabIndex = 168
        Me.art6.Text = "Posicion 6"
        Me.art6.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.art6.UseVisualStyleBackColor = True
        '
        'art5
        '
        Me.art5.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.art5.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.art5.Location = New System.Drawing.Point(308, 5)
        Me.art5.Name = "art5"
        Me.art5.Size = New System.Drawing.Size(70, 70)
        Me.art5.TabIndex = 167
        Me.art5.Text = "Posicion 5"
        Me.art5.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.art5.UseVisualStyleBackColor = True
        '
        'art4
        '
        Me.art4.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.art4.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.art4.Location = New System.Drawing.Point(232, 5)
        Me.art4.Name = "art4"
        Me.art4.Size = New System.Drawing.Size(70, 70)
        Me.art4.TabIndex = 166
        Me.art4.Text = "Posicion 4"
        Me.art4.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.art4.UseVisualStyleBackColor = True
        '
        'art3
        '
        Me.art3.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.art3.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.art3.Location = New System.Drawing.Point(156, 5)
        Me.art3.Name = "art3"
        Me.art3.Size = New System.Drawing.Size(70, 70)
        Me.art3.TabIndex = 165
        Me.art3.Text = "Posicion 3"
        Me.art3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.art3.UseVisualStyleBackColor = True
        '
        'art2
        '
        Me.art2.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.art2.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.art2.Location = New System.Drawing.Point(80, 5)
        Me.art2.Name = "art2"
        Me.art2.Size = New System.Drawing.Size(70, 70)
        Me.art2.TabIndex = 164
        Me.art2.Text = "Posicion 2"
        Me.art2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.art2.UseVisualStyleBackColor = True
        '
        'art1
        '
        Me.art1.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.art1.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.art1.Location = New System.Drawing.Point(4, 5)
        Me.art1.Name = "art1"
        Me.art1.Size = New System.Drawing.Size(70, 70)
        Me.art1.TabIndex = 163
        Me.art1.Text = "Posicion 1"
        Me.art1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.art1.UseVisualStyleBackColor = True
        '
        'posventcommod
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(381, 339)
        Me.Controls.Add(Me.ingpos17)
        Me.Controls.Add(Me.ingpos16)
        Me.Controls.Add(Me.ingpos15)
        Me.Controls.Add(Me.ingpos14)
        Me.Controls.Add(Me.ingpos13)
        Me.Controls.Add(Me.ingpos12)
        Me.Controls.Add(Me.ingpos11)
        Me.Controls.Add(Me.ingpos10)
        Me.Controls.Add(Me.ingpos9)
        Me.Controls.Add(Me.ingpos8)
        Me.Controls.Add(Me.ingpos7)
        Me.Controls.Add(Me.ingpos6)
        Me.Controls.Add(Me.ingpos5)
        Me.Controls.Add(Me.ingpos4)
        Me.Controls.Add(Me.ingpos3)
        Me.Controls.Add(Me.ingpos2)
        Me.Controls.Add(Me.ingpos1)
        Me.Controls.Add(Me.idart)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.pos)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.art34)
        Me.Controls.Add(Me.art17)
        Me.Controls.Add(Me.art16)
        Me.Controls.Add(Me.art31)
        Me.Controls.Add(Me.art30)
        Me.Controls.Add(Me.art15)
        Me.Controls.Add(Me.art14)
        Me.Controls.Add(Me.art13)
        Me.Controls.Add(Me.art12)
        Me.Controls.Add(Me.art11)
        Me.Controls.Add(Me.art10)
        Me.Controls.Add(Me.art9)
        Me.Controls.Add(Me.art8)
        Me.Controls.Add(Me.art7)
        Me.Controls.Add(Me.art6)
        Me.Controls.Add(Me.art5)
        Me.Controls.Add(Me.art4)
        Me.Controls.Add(Me.art3)
        Me.Controls.Add(Me.art2)
        Me.Controls.Add(Me.art1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "posventcommod"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "     Posicion en ventana Combinacion"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ingpos17 As System.Windows.Forms.TextBox
    Friend WithEvents ingpos16 As System.Windows.Forms.TextBox
    Friend WithEvents ingpos15 As System.Windows.Forms.TextBox
    Friend WithEvents ingpos14 As System.Windows.Forms.TextBox
    Friend WithEvents ingpos13 As System.Windows.Forms.TextBox
    Friend WithEvents ingpos12 As System.Windows.Forms.TextBox
    Friend WithEvents ingpos11 As System.Windows.Forms.TextBox
    Friend WithEvents ingpos10 As System.Windows.Forms.TextBox
    Friend WithEvents ingpos9 As System.Windows.Forms.TextBox
    Friend WithEvents ingpos8 As System.Windows.Forms.TextBox
    Friend WithEvents ingpos7 As System.Windows.Forms.TextBox
    Friend WithEvents ingpos6 As System.Windows.Forms.TextBox
    Friend WithEvents ingpos5 As System.Windows.Forms.TextBox
    Friend WithEvents ingpos4 As System.Windows.Forms.TextBox
    Friend WithEvents ingpos3 As System.Windows.Forms.TextBox
    Friend WithEvents ingpos2 As System.Windows.Forms.TextBox
    Friend WithEvents ingpos1 As System.Windows.Forms.TextBox
    Friend WithEvents idart As System.Windows.Forms.TextBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents pos As System.Windows.Forms.TextBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents art34 As System.Windows.Forms.Button
    Friend WithEvents art17 As System.Windows.Forms.Button
    Friend WithEvents art16 As System.Windows.Forms.Button
    Friend WithEvents art31 As System.Windows.Forms.Button
    Friend WithEvents art30 As System.Windows.Forms.Button
    Friend WithEvents art15 As System.Windows.Forms.Button
    Friend WithEvents art14 As System.Windows.Forms.Button
    Friend WithEvents art13 As System.Windows.Forms.Button
    Friend WithEvents art12 As System.Windows.Forms.Button
    Friend WithEvents art11 As System.Windows.Forms.Button
    Friend WithEvents art10 As System.Windows.Forms.Button
    Friend WithEvents art9 As System.Windows.Forms.Button
    Friend WithEvents art8 As System.Windows.Forms.Button
    Friend WithEvents art7 As System.Windows.Forms.Button
    Friend WithEvents art6 As System.Windows.Forms.Button
    Friend WithEvents art5 As System.Windows.Forms.Button
    Friend WithEvents art4 As System.Windows.Forms.Button
    Friend WithEvents art3 As System.Windows.Forms.Button
    Friend WithEvents art2 As System.Windows.Forms.Button
    Friend WithEvents art1 As System.Windows.Forms.Button
End Class
