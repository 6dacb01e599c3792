<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class posarticulomod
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(posarticulomod))
        Me.sigart = New System.Windows.Forms.Button()
        Me.antart = New System.Windows.Forms.Button()
        Me.art39 = New System.Windows.Forms.Button()
        Me.art29 = New System.Windows.Forms.Button()
        Me.art19 = New System.Windows.Forms.Button()
        Me.art38 = New System.Windows.Forms.Button()
        Me.art37 = New System.Windows.Forms.Button()
        Me.art36 = New System.Windows.Forms.Button()
        Me.art35 = New System.Windows.Forms.Button()
        Me.art34 = New System.Windows.Forms.Button()
        Me.art33 = New System.Windows.Forms.Button()
        Me.art32 = New System.Windows.Forms.Button()
        Me.art31 = New System.Windows.Forms.Button()
        Me.art30 = New System.Windows.Forms.Button()
        Me.art28 = New System.Windows.Forms.Button()
        Me.art27 = New System.Windows.Forms.Button()
        Me.art26 = New System.Windows.Forms.Button()
        Me.art25 = New System.Windows.Forms.Button()
        Me.art24 = New System.Windows.Forms.Button()
        Me.art23 = New System.Windows.Forms.Button()
        Me.art22 = New System.Windows.Forms.Button()
        Me.art21 = New System.Windows.Forms.Button()
        Me.art20 = New System.Windows.Forms.Button()
        Me.art18 = New System.Windows.Forms.Button()
        Me.art17 = New System.Windows.Forms.Button()
        Me.art16 = New System.Windows.Forms.Button()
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
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.pos = New System.Windows.Forms.TextBox()
        Me.pag = New System.Windows.Forms.TextBox()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'sigart
        '
        Me.sigart.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sigart.Image = CType(resources.GetObject("sigart.Image"), System.Drawing.Image)
        Me.sigart.Location = New System.Drawing.Point(734, 41)
        Me.sigart.Name = "sigart"
        Me.sigart.Size = New System.Drawing.Size(35, 70)
        Me.sigart.TabIndex = 241
        Me.sigart.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.sigart.UseVisualStyleBackColor = True
        '
        'antart
        '
        Me.antart.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.antart.Image = CType(resources.GetObject("antart.Image"), System.Drawing.Image)
        Me.antart.Location = New System.Drawing.Point(694, 41)
        Me.antart.Name = "antart"
        Me.antart.Size = New System.Drawing.Size(35, 70)
        Me.antart.TabIndex = 240
        Me.antart.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.antart.UseVisualStyleBackColor = True
        '
        'art39
        '
        Me.art39.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.art39.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.art39.Location = New System.Drawing.Point(694, 272)
        Me.art39.Name = "art39"
        Me.art39.Size = New System.Drawing.Size(70, 70)
        Me.art39.TabIndex = 239
        Me.art39.Text = "Button63"
        Me.art39.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.art39.UseVisualStyleBackColor = True
        '
        'art29
        '
        Me.art29.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.art29.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.art29.Location = New System.Drawing.Point(694, 193)
        Me.art29.Name = "art29"
        Me.art29.Size = New System.Drawing.Size(70, 70)
        Me.art29.TabIndex = 238
        Me.art29.Text = "Button64"
        Me.art29.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.art29.UseVisualStyleBackColor = True
        '
        'art19
        '
        Me.art19.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.art19.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.art19.Location = New System.Drawing.Point(694, 117)
        Me.art19.Name = "art19"
        Me.art19.Size = New System.Drawing.Size(70, 70)
        Me.art19.TabIndex = 237
        Me.art19.Text = "Button65"
        Me.art19.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.art19.UseVisualStyleBackColor = True
        '
        'art38
        '
        Me.art38.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.art38.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.art38.Location = New System.Drawing.Point(618, 272)
        Me.art38.Name = "art38"
        Me.art38.Size = New System.Drawing.Size(70, 70)
        Me.art38.TabIndex = 236
        Me.art38.Text = "Button35"
        Me.art38.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.art38.UseVisualStyleBackColor = True
        '
        'art37
        '
        Me.art37.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.art37.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.art37.Location = New System.Drawing.Point(542, 272)
        Me.art37.Name = "art37"
        Me.art37.Size = New System.Drawing.Size(70, 70)
        Me.art37.TabIndex = 235
        Me.art37.Text = "Button36"
        Me.art37.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.art37.UseVisualStyleBackColor = True
        '
        'art36
        '
        Me.art36.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.art36.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.art36.Location = New System.Drawing.Point(466, 272)
        Me.art36.Name = "art36"
        Me.art36.Size = New System.Drawing.Size(70, 70)
        Me.art36.TabIndex = 234
        Me.art36.Text = "Button37"
        Me.art36.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.art36.UseVisualStyleBackColor = True
        '
        'art35
        '
        Me.art35.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.art35.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.art35.Location = New System.Drawing.Point(390, 272)
        Me.art35.Name = "art35"
        Me.art35.Size = New System.Drawing.Size(70, 70)
        Me.art35.TabIndex = 233
        Me.art35.Text = "Button57"
        Me.art35.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.art35.UseVisualStyleBackColor = True
        '
        'art34
        '
        Me.art34.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.art34.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.art34.Location = New System.Drawing.Point(314, 272)
        Me.art34.Name = "art34"
        Me.art34.Size = New System.Drawing.Size(70, 70)
        Me.art34.TabIndex = 232
        Me.art34.Text = "Button58"
        Me.art34.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.art34.UseVisualStyleBackColor = True
        '
        'art33
        '
        Me.art33.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.art33.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.art33.Location = New System.Drawing.Point(238, 272)
        Me.art33.Name = "art33"
        Me.art33.Size = New System.Drawing.Size(70, 70)
        Me.art33.TabIndex = 231
        Me.art33.Text = "Button59"
        Me.art33.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.art33.UseVisualStyleBackColor = True
        '
        'art32
        '
        Me.art32.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.art32.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.art32.Location = New System.Drawing.Point(162, 272)
        Me.art32.Name = "art32"
        Me.art32.Size = New System.Drawing.Size(70, 70)
        Me.art32.TabIndex = 230
        Me.art32.Text = "Button60"
        Me.art32.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.art32.UseVisualStyleBackColor = True
        '
        'art31
        '
        Me.art31.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.art31.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.art31.Location = New System.Drawing.Point(86, 272)
        Me.art31.Name = "art31"
        Me.art31.Size = New System.Drawing.Size(70, 70)
        Me.art31.TabIndex = 229
        Me.art31.Text = "Button61"
        Me.art31.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.art31.UseVisualStyleBackColor = True
        '
        'art30
        '
        Me.art30.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.art30.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.art30.Location = New System.Drawing.Point(10, 272)
        Me.art30.Name = "art30"
        Me.art30.Size = New System.Drawing.Size(70, 70)
        Me.art30.TabIndex = 228
        Me.art30.Text = "Button2"
        Me.art30.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.art30.UseVisualStyleBackColor = True
        '
        'art28
        '
        Me.art28.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.art28.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.art28.Location = New System.Drawing.Point(618, 193)
        Me.art28.Name = "art28"
        Me.art28.Size = New System.Drawing.Size(70, 70)
        Me.art28.TabIndex = 227
        Me.art28.Text = "Button25"
        Me.art28.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.art28.UseVisualStyleBackColor = True
        '
        'art27
        '
        Me.art27.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.art27.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.art27.Location = New System.Drawing.Point(542, 193)
        Me.art27.Name = "art27"
        Me.art27.Size = New System.Drawing.Size(70, 70)
        Me.art27.TabIndex = 226
        Me.art27.Text = "Button26"
        Me.art27.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.art27.UseVisualStyleBackColor = True
        '
        'art26
        '
        Me.art26.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.art26.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.art26.Location = New System.Drawing.Point(466, 193)
        Me.art26.Name = "art26"
        Me.art26.Size = New System.Drawing.Size(70, 70)
        Me.art26.TabIndex = 225
        Me.art26.Text = "Button27"
        Me.art26.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.art26.UseVisualStyleBackColor = True
        '
        'art25
        '
        Me.art25.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.art25.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.art25.Location = New System.Drawing.Point(390, 193)
        Me.art25.Name = "art25"
        Me.art25.Size = New System.Drawing.Size(70, 70)
        Me.art25.TabIndex = 224
        Me.art25.Text = "Button28"
        Me.art25.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.art25.UseVisualStyleBackColor = True
        '
        'art24
        '
        Me.art24.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.art24.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.art24.Location = New System.Drawing.Point(314, 193)
        Me.art24.Name = "art24"
        Me.art24.Size = New System.Drawing.Size(70, 70)
        Me.art24.TabIndex = 223
        Me.art24.Text = "Button29"
        Me.art24.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.art24.UseVisualStyleBackColor = True
        '
        'art23
        '
        Me.art23.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.art23.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.art23.Location = New System.Drawing.Point(238, 193)
        Me.art23.Name = "art23"
        Me.art23.Size = New System.Drawing.Size(70, 70)
        Me.art23.TabIndex = 222
        Me.art23.Text = "Button31"
        Me.art23.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.art23.UseVisualStyleBackColor = True
        '
        'art22
        '
        Me.art22.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.art22.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.art22.Location = New System.Drawing.Point(162, 193)
        Me.art22.Name = "art22"
        Me.art22.Size = New System.Drawing.Size(70, 70)
        Me.art22.TabIndex = 221
        Me.art22.Text = "Button32"
        Me.art22.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.art22.UseVisualStyleBackColor = True
        '
        'art21
        '
        Me.art21.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.art21.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.art21.Location = New System.Drawing.Point(86, 193)
        Me.art21.Name = "art21"
        Me.art21.Size = New System.Drawing.Size(70, 70)
        Me.art21.TabIndex = 220
        Me.art21.Text = "Button33"
        Me.art21.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.art21.UseVisualStyleBackColor = True
        '
        'art20
        '
        Me.art20.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.art20.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.art20.Location = New System.Drawing.Point(10, 193)
        Me.art20.Name = "art20"
        Me.art20.Size = New System.Drawing.Size(70, 70)
        Me.art20.TabIndex = 219
        Me.art20.Text = "Button2"
        Me.art20.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.art20.UseVisualStyleBackColor = True
        '
        'art18
        '
        Me.art18.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.art18.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.art18.Location = New System.Drawing.Point(618, 117)
        Me.art18.Name = "art18"
        Me.art18.Size = New System.Drawing.Size(70, 70)
        Me.art18.TabIndex = 218
        Me.art18.Text = "Button14"
        Me.art18.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.art18.UseVisualStyleBackColor = True
        '
        'art17
        '
        Me.art17.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.art17.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.art17.Location = New System.Drawing.Point(542, 117)
        Me.art17.Name = "art17"
        Me.art17.Size = New System.Drawing.Size(70, 70)
        Me.art17.TabIndex = 217
        Me.art17.Text = "Button15"
        Me.art17.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.art17.UseVisualStyleBackColor = True
        '
        'art16
        '
        Me.art16.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.art16.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.art16.Location = New System.Drawing.Point(466, 117)
        Me.art16.Name = "art16"
        Me.art16.Size = New System.Drawing.Size(70, 70)
        Me.art16.TabIndex = 216
        Me.art16.Text = "Button16"
        Me.art16.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.art16.UseVisualStyleBackColor = True
        '
        'art15
        '
        Me.art15.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.art15.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.art15.Location = New System.Drawing.Point(390, 117)
        Me.art15.Name = "art15"
        Me.art15.Size = New System.Drawing.Size(70, 70)
        Me.art15.TabIndex = 215
        Me.art15.Text = "Button17"
        Me.art15.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.art15.UseVisualStyleBackColor = True
        '
        'art14
        '
        Me.art14.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.art14.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.art14.Location = New System.Drawing.Point(314, 117)
        Me.art14.Name = "art14"
        Me.art14.Size = New System.Drawing.Size(70, 70)
        Me.art14.TabIndex = 214
        Me.art14.Text = "Button18"
        Me.art14.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.art14.UseVisualStyleBackColor = True
        '
        'art13
        '
        Me.art13.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.art13.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.art13.Location = New System.Drawing.Point(238, 117)
        Me.art13.Name = "art13"
        Me.art13.Size = New System.Drawing.Size(70, 70)
        Me.art13.TabIndex = 213
        Me.art13.Text = "Button19"
        Me.art13.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.art13.UseVisualStyleBackColor = True
        '
        'art12
        '
        Me.art12.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.art12.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.art12.Location = New System.Drawing.Point(162, 117)
        Me.art12.Name = "art12"
        Me.art12.Size = New System.Drawing.Size(70, 70)
        Me.art12.TabIndex = 212
        Me.art12.Text = "Button22"
        Me.art12.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.art12.UseVisualStyleBackColor = True
        '
        'art11
        '
        Me.art11.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.art11.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.art11.Location = New System.Drawing.Point(86, 117)
        Me.art11.Name = "art11"
        Me.art11.Size = New System.Drawing.Size(70, 70)
        Me.art11.TabIndex = 211
        Me.art11.Text = "Button23"
        Me.art11.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.art11.UseVisualStyleBackColor = True
        '
        'art10
        '
        Me.art10.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.art10.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.art10.Location = New System.Drawing.Point(10, 117)
        Me.art10.Name = "art10"
        Me.art10.Size = New System.Drawing.Size(70, 70)
        Me.art10.TabIndex = 210
        Me.art10.Text = "Button2"
        Me.art10.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.art10.UseVisualStyleBackColor = True
        '
        'art9
        '
        Me.art9.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.art9.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.art9.Location = New System.Drawing.Point(618, 41)
        Me.art9.Name = "art9"
        Me.art9.Size = New System.Drawing.Size(70, 70)
        Me.art9.TabIndex = 209
        Me.art9.Text = "Button3"
        Me.art9.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.art9.UseVisualStyleBackColor = True
        '
        'art8
        '
        Me.art8.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.art8.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.art8.Location = New System.Drawing.Point(542, 41)
        Me.art8.Name = "art8"
        Me.art8.Size = New System.Drawing.Size(70, 70)
        Me.art8.TabIndex = 208
        Me.art8.Text = "Button4"
        Me.art8.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.art8.UseVisualStyleBackColor = True
        '
        'art7
        '
        Me.art7.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.art7.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.art7.Location = New System.Drawing.Point(466, 41)
        Me.art7.Name = "art7"
        Me.art7.Size = New System.Drawing.Size(70, 70)
        Me.art7.TabIndex = 207
        Me.art7.Text = "Button5"
        Me.art7.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.art7.UseVisualStyleBackColor = True
        '
        'art6
        '
        Me.art6.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.art6.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.art6.Location = New System.Drawing.Point(390, 41)
        Me.art6.Name = "art6"
        Me.art6.Size = New System.Drawing.Size(70, 70)
        Me.art6.TabIndex = 206
        Me.art6.Text = "Button6"
        Me.art6.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.art6.UseVisualStyleBackColor = True
        '
        'art5
        '
        Me.art5.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.art5.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.art5.Location = New System.Drawing.Point(314, 41)
        Me.art5.Name = "art5"
        Me.art5.Size = New System.Drawing.Size(70, 70)
        Me.art5.TabIndex = 205
        Me.art5.Text = "Button7"
        Me.art5.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.art5.UseVisualStyleBackColor = True
        '
        'art4
        '
        Me.art4.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.art4.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.art4.Location = New System.Drawing.Point(238, 41)
        Me.art4.Name = "art4"
        Me.art4.Size = New System.Drawing.Size(70, 70)
        Me.art4.TabIndex = 204
        Me.art4.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.art4.UseVisualStyleBackColor = True
        '
        'art3
        '
        Me.art3.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.art3.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.art3.Location = New System.Drawing.Point(162, 41)
        Me.art3.Name = "art3"
        Me.art3.Size = New System.Drawing.Size(70, 70)
        Me.art3.TabIndex = 203
        Me.art3.Text = "Button9"
        Me.art3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.art3.UseVisualStyleBackColor = True
        '
        'art2
        '
        Me.art2.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.art2.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.art2.Location = New System.Drawing.Point(86, 41)
        Me.art2.Name = "art2"
        Me.art2.Size = New System.Drawing.Size(70, 70)
        Me.art2.TabIndex = 202
        Me.art2.Text = "Button10"
        Me.art2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.art2.UseVisualStyleBackColor = True
        '
        'art1
        '
        Me.art1.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.art1.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.art1.Location = New System.Drawing.Point(10, 41)
        Me.art1.Name = "art1"
        Me.art1.Size = New System.Drawing.Size(70, 70)
        Me.art1.TabIndex = 201
        Me.art1.Text = "Button2"
        Me.art1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.art1.UseVisualStyleBackColor = True
        '
        'PictureBox1
        '
        Me.PictureBox1.Location = New System.Drawing.Point(647, 377)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(35, 28)
        Me.PictureBox1.TabIndex = 200
        Me.PictureBox1.TabStop = False
        Me.PictureBox1.Visible = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(516, 5)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(50, 13)
        Me.Label2.TabIndex = 199
        Me.Label2.Text = "Posicion:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(425, 5)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(43, 13)
        Me.Label1.TabIndex = 198
        Me.Label1.Text = "Pagina:"
        '
        'pos
        '
        Me.pos.Location = New System.Drawing.Point(576, 2)
        Me.pos.Name = "pos"
        Me.pos.Size = New System.Drawing.Size(34, 20)
        Me.pos.TabIndex = 197
        '
        'pag
        '
        Me.pag.Location = New System.Drawing.Point(476, 2)
        Me.pag.Name = "pag"
        Me.pag.Size = New System.Drawing.Size(34, 20)
        Me.pag.TabIndex = 196
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(549, 377)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(92, 28)
        Me.Button2.TabIndex = 195
        Me.Button2.Text = "Cancelar"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(96, 377)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(92, 28)
        Me.Button1.TabIndex = 194
        Me.Button1.Text = "Aceptar"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'posarticulomod
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(778, 411)
        Me.Controls.Add(Me.sigart)
        Me.Controls.Add(Me.antart)
        Me.Controls.Add(Me.art39)
        Me.Controls.Add(Me.art29)
        Me.Controls.Add(Me.art19)
        Me.Controls.Add(Me.art38)
        Me.Controls.Add(Me.art37)
        Me.Controls.Add(Me.art36)
        Me.Controls.Add(Me.art35)
        Me.Controls.Add(Me.art34)
        Me.Controls.Add(Me.art33)
        Me.Controls.Add(Me.art32)
        Me.Controls.Add(Me.art31)
        Me.Controls.Add(Me.art30)
        Me.Controls.Add(Me.art28)
        Me.Controls.Add(Me.art27)
        Me.Controls.Add(Me.art26)
        Me.Controls.Add(Me.art25)
        Me.Controls.Add(Me.art24)
        Me.Controls.Add(Me.art23)
        Me.Controls.Add(Me.art22)
        Me.Controls.Add(Me.art21)
        Me.Controls.Add(Me.art20)
        Me.Controls.Add(Me.art18)
        Me.Controls.Add(Me.art17)
        Me.Controls.Add(Me.art16)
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
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.pos)
        Me.Controls.Add(Me.pag)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "posarticulomod"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "     Posicion de los Articulos"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents sigart As System.Windows.Forms.Button
    Friend WithEvents antart As System.Windows.Forms.Button
    Friend WithEvents art39 As System.Windows.Forms.Button
    Friend WithEvents art29 As System.Windows.Forms.Button
    Friend WithEvents art19 As System.Windows.Forms.Button
    Friend WithEvents art38 As System.Windows.Forms.Button
    Friend WithEvents art37 As System.Windows.Forms.Button
    Friend WithEvents art36 As System.Windows.Forms.Button
    Friend WithEvents art35 As System.Windows.Forms.Button
    Friend WithEvents art34 As System.Windows.Forms.Button
    Friend WithEvents art33 As System.Windows.Forms.Button
    Friend WithEvents art32 As System.Windows.Forms.Button
    Friend WithEvents art31 As System.Windows.Forms.Button
    Friend WithEvents art30 As System.Windows.Forms.Button
    Friend WithEvents art28 As System.Windows.Forms.Button
    Friend WithEvents art27 As System.Windows.Forms.Button
    Friend WithEvents art26 As System.Windows.Forms.Button
    Friend WithEvents art25 As System.Windows.Forms.Button
    Friend WithEvents art24 As System.Windows.Forms.Button
    Friend WithEvents art23 As System.Windows.Forms.Button
    Friend WithEvents art22 As System.Windows.Forms.Button
    Friend WithEvents art21 As System.Windows.Forms.Button
    Friend WithEvents art20 As System.Windows.Forms.Button
    Friend WithEvents art18 As System.Windows.Forms.Button
    Friend WithEvents art17 As System.Windows.Forms.Button
    Friend WithEvents art16 As System.Windows.Forms.Button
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
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents pos As System.Windows.Forms.TextBox
    Friend WithEvents pag As System.Windows.Forms.TextBox
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
End Class
