Option Strict Off
Option Explicit On
Partial Class FormJuego
    Inherits System.Windows.Forms.Form
#Region "Código generado por el Diseñador de Windows Forms "
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormJuego))
        Me.SpriteBruce = New System.Windows.Forms.ImageList(components)
        Me.TempGAME = New System.Windows.Forms.Timer(components)
        Me.SpriteNinja = New System.Windows.Forms.ImageList(components)
        Me.Decorado1 = New System.Windows.Forms.PictureBox
        Me.farolillos = New System.Windows.Forms.ImageList(components)
        Me.Decorado2 = New System.Windows.Forms.PictureBox
        Me.Decorado3 = New System.Windows.Forms.PictureBox
        Me.Decorado4 = New System.Windows.Forms.PictureBox
        Me.Decorado5 = New System.Windows.Forms.PictureBox
        Me.Decorado7 = New System.Windows.Forms.PictureBox
        Me.Decorado8 = New System.Windows.Forms.PictureBox
        Me.SpriteSumo = New System.Windows.Forms.ImageList(components)
        Me.Decorado6 = New System.Windows.Forms.PictureBox
        Me.Fase1 = New System.Windows.Forms.ImageList(components)
        Me.Decorado9 = New System.Windows.Forms.PictureBox
        Me.Decorado16 = New System.Windows.Forms.PictureBox
        Me.Decorado15 = New System.Windows.Forms.PictureBox
        Me.Decorado14 = New System.Windows.Forms.PictureBox
        Me.Decorado10 = New System.Windows.Forms.PictureBox
        Me.Decorado11 = New System.Windows.Forms.PictureBox
        Me.Decorado12 = New System.Windows.Forms.PictureBox
        Me.Decorado13 = New System.Windows.Forms.PictureBox
        Me.Decorado32 = New System.Windows.Forms.PictureBox
        Me.Decorado31 = New System.Windows.Forms.PictureBox
        Me.Decorado30 = New System.Windows.Forms.PictureBox
        Me.Decorado26 = New System.Windows.Forms.PictureBox
        Me.Decorado27 = New System.Windows.Forms.PictureBox
        Me.Decorado28 = New System.Windows.Forms.PictureBox
        Me.Decorado29 = New System.Windows.Forms.PictureBox
        Me.Decorado25 = New System.Windows.Forms.PictureBox
        Me.Decorado24 = New System.Windows.Forms.PictureBox
        Me.Decorado23 = New System.Windows.Forms.PictureBox
        Me.Decorado22 = New System.Windows.Forms.PictureBox
        Me.Decorado21 = New System.Windows.Forms.PictureBox
        Me.Decorado17 = New System.Windows.Forms.PictureBox
        Me.Decorado18 = New System.Windows.Forms.PictureBox
        Me.Decorado19 = New System.Windows.Forms.PictureBox
        Me.Decorado20 = New System.Windows.Forms.PictureBox
        Me.TOBJETOS = New System.Windows.Forms.Timer(components)
        Me.NinjaEnergia = New System.Windows.Forms.PictureBox
        Me.SumoEnergia = New System.Windows.Forms.PictureBox
        Me.BruceEnergia = New System.Windows.Forms.PictureBox
        Me.y = New System.Windows.Forms.Label
        Me.x = New System.Windows.Forms.Label
        Me.txtobjeto = New System.Windows.Forms.Label
        Me.INTERFACE1 = New System.Windows.Forms.PictureBox
        Me.interface2 = New System.Windows.Forms.PictureBox
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.PictureBox3 = New System.Windows.Forms.PictureBox
        Me.PictureBox4 = New System.Windows.Forms.PictureBox
        Me.PictureBox5 = New System.Windows.Forms.PictureBox
        Me.PictureBox6 = New System.Windows.Forms.PictureBox
        Me.PictureBox7 = New System.Windows.Forms.PictureBox
        Me.PictureBox8 = New System.Windows.Forms.PictureBox
        Me.PictureBox9 = New System.Windows.Forms.PictureBox
        Me.PictureBox10 = New System.Windows.Forms.PictureBox
        Me.vida1 = New System.Windows.Forms.PictureBox
        Me.vida2 = New System.Windows.Forms.PictureBox
        Me.vida3 = New System.Windows.Forms.PictureBox
        Me.Fase2 = New System.Windows.Forms.ImageList(components)
        Me.Fase3 = New System.Windows.Forms.ImageList(components)
        Me.Fase4 = New System.Windows.Forms.ImageList(components)
        Me.FontDialog1 = New System.Windows.Forms.FontDialog
        Me.Fase5 = New System.Windows.Forms.ImageList(components)
        Me.Fase6 = New System.Windows.Forms.ImageList(components)
        Me.Fase7 = New System.Windows.Forms.ImageList(components)
        Me.Fase8 = New System.Windows.Forms.ImageList(components)
        Me.Fase9 = New System.Windows.Forms.ImageList(components)
        Me.Fase10 = New System.Windows.Forms.ImageList(components)
        Me.Fase11 = New System.Windows.Forms.ImageList(components)
        Me.Fase12 = New System.Windows.Forms.ImageList(components)
        Me.Fase13 = New System.Windows.Forms.ImageList(components)
        Me.Fase14 = New System.Windows.Forms.ImageList(components)
        Me.Fase15 = New System.Windows.Forms.ImageList(components)
        Me.Fase16 = New System.Windows.Forms.ImageList(components)
        Me.Fase17 = New System.Windows.Forms.ImageList(components)
        Me.Puntos1 = New System.Windows.Forms.PictureBox
        Me.Puntos2 = New System.Windows.Forms.PictureBox
        Me.Puntos4 = New System.Windows.Forms.PictureBox
        Me.Puntos3 = New System.Windows.Forms.PictureBox
        Me.Puntos5 = New System.Windows.Forms.PictureBox
        Me.Puntos6 = New System.Windows.Forms.PictureBox
        Me.numeros = New System.Windows.Forms.ImageList(components)
        Me.vida4 = New System.Windows.Forms.PictureBox
        Me.vida5 = New System.Windows.Forms.PictureBox
        Me.vida6 = New System.Windows.Forms.PictureBox
        Me.vida7 = New System.Windows.Forms.PictureBox
        Me.Label1 = New System.Windows.Forms.Label
        CType(Me.Decorado1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Decorado2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Decorado3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Decorado4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Decorado5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Decorado7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Decorado8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Decorado6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Decorado9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Decorado16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Decorado15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Decorado14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Decorado10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Decorado11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Decorado12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Decorado13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Decorado32, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Decorado31, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Decorado30, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Decorado26, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Decorado27, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Decorado28, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Decorado29, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Decorado25, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Decorado24, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Decorado23, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Decorado22, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Decorado21, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Decorado17, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Decorado18, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Decorado19, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Decorado20, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NinjaEnergia, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SumoEnergia, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BruceEnergia, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.INTERFACE1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.interface2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.vida1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.vida2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.vida3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Puntos1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Puntos2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Puntos4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Puntos3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Puntos5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Puntos6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.vida4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.vida5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.vida6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.vida7, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'SpriteBruce
        '
        Me.SpriteBruce.ImageStream = CType(resources.GetObject("SpriteBruce.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.SpriteBruce.TransparentColor = System.Drawing.Color.White
        Me.SpriteBruce.Images.SetKeyName(0, "")
        Me.SpriteBruce.Images.SetKeyName(1, "")
        Me.SpriteBruce.Images.SetKeyName(2, "")
        Me.SpriteBruce.Images.SetKeyName(3, "")
        Me.SpriteBruce.Images.SetKeyName(4, "")
        Me.SpriteBruce.Images.SetKeyName(5, "")
        Me.SpriteBruce.Images.SetKeyName(6, "")
        Me.SpriteBruce.Images.SetKeyName(7, "")
        Me.SpriteBruce.Images.SetKeyName(8, "")
        Me.SpriteBruce.Images.SetKeyName(9, "")
        Me.SpriteBruce.Images.SetKeyName(10, "")
        Me.SpriteBruce.Images.SetKeyName(11, "")
        Me.SpriteBruce.Images.SetKeyName(12, "")
        Me.SpriteBruce.Images.SetKeyName(13, "")
        Me.SpriteBruce.Images.SetKeyName(14, "")
        Me.SpriteBruce.Images.SetKeyName(15, "")
        Me.SpriteBruce.Images.SetKeyName(16, "")
        Me.SpriteBruce.Images.SetKeyName(17, "")
        Me.SpriteBruce.Images.SetKeyName(18, "")
        Me.SpriteBruce.Images.SetKeyName(19, "")
        Me.SpriteBruce.Images.SetKeyName(20, "")
        Me.SpriteBruce.Images.SetKeyName(21, "")
        Me.SpriteBruce.Images.SetKeyName(22, "")
        Me.SpriteBruce.Images.SetKeyName(23, "")
        '
        'TempGAME
        '
        Me.TempGAME.Interval = 25
        '
        'SpriteNinja
        '
        Me.SpriteNinja.ImageStream = CType(resources.GetObject("SpriteNinja.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.SpriteNinja.TransparentColor = System.Drawing.Color.White
        Me.SpriteNinja.Images.SetKeyName(0, "")
        Me.SpriteNinja.Images.SetKeyName(1, "")
        Me.SpriteNinja.Images.SetKeyName(2, "")
        Me.SpriteNinja.Images.SetKeyName(3, "")
        Me.SpriteNinja.Images.SetKeyName(4, "")
        Me.SpriteNinja.Images.SetKeyName(5, "")
        Me.SpriteNinja.Images.SetKeyName(6, "")
        Me.SpriteNinja.Images.SetKeyName(7, "")
        Me.SpriteNinja.Images.SetKeyName(8, "")
        Me.SpriteNinja.Images.SetKeyName(9, "")
        Me.SpriteNinja.Images.SetKeyName(10, "")
        Me.SpriteNinja.Images.SetKeyName(11, "")
        Me.SpriteNinja.Images.SetKeyName(12, "")
        Me.SpriteNinja.Images.SetKeyName(13, "")
        Me.SpriteNinja.Images.SetKeyName(14, "")
        '
        'Decorado1
        '
        Me.Decorado1.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        Me.Decorado1.CausesValidation = False
        Me.Decorado1.Enabled = False
        Me.Decorado1.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.Decorado1.Location = New System.Drawing.Point(72, 288)
        Me.Decorado1.Name = "Decorado1"
        Me.Decorado1.Size = New System.Drawing.Size(40, 174)
        Me.Decorado1.TabIndex = 4
        Me.Decorado1.TabStop = False
        '
        'farolillos
        '
        Me.farolillos.ImageStream = CType(resources.GetObject("farolillos.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.farolillos.TransparentColor = System.Drawing.Color.White
        Me.farolillos.Images.SetKeyName(0, "")
        Me.farolillos.Images.SetKeyName(1, "")
        Me.farolillos.Images.SetKeyName(2, "")
        Me.farolillos.Images.SetKeyName(3, "")
        Me.farolillos.Images.SetKeyName(4, "")
        Me.farolillos.Images.SetKeyName(5, "")
        Me.farolillos.Images.SetKeyName(6, "")
        Me.farolillos.Images.SetKeyName(7, "")
        '
        'Decorado2
        '
        Me.Decorado2.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        Me.Decorado2.CausesValidation = False
        Me.Decorado2.Enabled = False
        Me.Decorado2.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.Decorado2.Location = New System.Drawing.Point(112, 288)
        Me.Decorado2.Name = "Decorado2"
        Me.Decorado2.Size = New System.Drawing.Size(40, 174)
        Me.Decorado2.TabIndex = 4
        Me.Decorado2.TabStop = False
        '
        'Decorado3
        '
        Me.Decorado3.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        Me.Decorado3.CausesValidation = False
        Me.Decorado3.Enabled = False
        Me.Decorado3.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.Decorado3.Location = New System.Drawing.Point(152, 288)
        Me.Decorado3.Name = "Decorado3"
        Me.Decorado3.Size = New System.Drawing.Size(40, 174)
        Me.Decorado3.TabIndex = 4
        Me.Decorado3.TabStop = False
        '
        'Decorado4
        '
        Me.Decorado4.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        Me.Decorado4.CausesValidation = False
        Me.Decorado4.Enabled = False
        Me.Decorado4.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.Decorado4.Location = New System.Drawing.Point(192, 288)
        Me.Decorado4.Name = "Decorado4"
        Me.Decorado4.Size = New System.Drawing.Size(40, 174)
        Me.Decorado4.TabIndex = 4
        Me.Decorado4.TabStop = False
        '
        'Decorado5
        '
        Me.Decorado5.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        Me.Decorado5.CausesValidation = False
        Me.Decorado5.Enabled = False
        Me.Decorado5.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.Decorado5.Location = New System.Drawing.Point(232, 288)
        Me.Decorado5.Name = "Decorado5"
        Me.Decorado5.Size = New System.Drawing.Size(40, 174)
        Me.Decorado5.TabIndex = 21
        Me.Decorado5.TabStop = False
        '
        'Decorado7
        '
        Me.Decorado7.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        Me.Decorado7.CausesValidation = False
        Me.Decorado7.Enabled = False
        Me.Decorado7.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.Decorado7.Location = New System.Drawing.Point(312, 288)
        Me.Decorado7.Name = "Decorado7"
        Me.Decorado7.Size = New System.Drawing.Size(40, 174)
        Me.Decorado7.TabIndex = 23
        Me.Decorado7.TabStop = False
        '
        'Decorado8
        '
        Me.Decorado8.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        Me.Decorado8.CausesValidation = False
        Me.Decorado8.Enabled = False
        Me.Decorado8.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.Decorado8.Location = New System.Drawing.Point(352, 288)
        Me.Decorado8.Name = "Decorado8"
        Me.Decorado8.Size = New System.Drawing.Size(40, 174)
        Me.Decorado8.TabIndex = 25
        Me.Decorado8.TabStop = False
        '
        'SpriteSumo
        '
        Me.SpriteSumo.ImageStream = CType(resources.GetObject("SpriteSumo.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.SpriteSumo.TransparentColor = System.Drawing.Color.White
        Me.SpriteSumo.Images.SetKeyName(0, "")
        Me.SpriteSumo.Images.SetKeyName(1, "")
        Me.SpriteSumo.Images.SetKeyName(2, "")
        Me.SpriteSumo.Images.SetKeyName(3, "")
        Me.SpriteSumo.Images.SetKeyName(4, "")
        Me.SpriteSumo.Images.SetKeyName(5, "")
        Me.SpriteSumo.Images.SetKeyName(6, "")
        Me.SpriteSumo.Images.SetKeyName(7, "")
        Me.SpriteSumo.Images.SetKeyName(8, "")
        Me.SpriteSumo.Images.SetKeyName(9, "")
        Me.SpriteSumo.Images.SetKeyName(10, "")
        Me.SpriteSumo.Images.SetKeyName(11, "")
        Me.SpriteSumo.Images.SetKeyName(12, "")
        Me.SpriteSumo.Images.SetKeyName(13, "")
        '
        'Decorado6
        '
        Me.Decorado6.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        Me.Decorado6.BackColor = System.Drawing.Color.Black
        Me.Decorado6.CausesValidation = False
        Me.Decorado6.Cursor = System.Windows.Forms.Cursors.No
        Me.Decorado6.Enabled = False
        Me.Decorado6.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.Decorado6.Location = New System.Drawing.Point(272, 288)
        Me.Decorado6.Name = "Decorado6"
        Me.Decorado6.Size = New System.Drawing.Size(40, 174)
        Me.Decorado6.TabIndex = 22
        Me.Decorado6.TabStop = False
        '
        'Fase1
        '
        Me.Fase1.ImageStream = CType(resources.GetObject("Fase1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.Fase1.TransparentColor = System.Drawing.Color.Transparent
        Me.Fase1.Images.SetKeyName(0, "")
        Me.Fase1.Images.SetKeyName(1, "")
        Me.Fase1.Images.SetKeyName(2, "")
        Me.Fase1.Images.SetKeyName(3, "")
        Me.Fase1.Images.SetKeyName(4, "")
        Me.Fase1.Images.SetKeyName(5, "")
        Me.Fase1.Images.SetKeyName(6, "")
        Me.Fase1.Images.SetKeyName(7, "")
        Me.Fase1.Images.SetKeyName(8, "")
        Me.Fase1.Images.SetKeyName(9, "")
        Me.Fase1.Images.SetKeyName(10, "")
        Me.Fase1.Images.SetKeyName(11, "")
        Me.Fase1.Images.SetKeyName(12, "")
        Me.Fase1.Images.SetKeyName(13, "")
        Me.Fase1.Images.SetKeyName(14, "")
        Me.Fase1.Images.SetKeyName(15, "")
        Me.Fase1.Images.SetKeyName(16, "")
        Me.Fase1.Images.SetKeyName(17, "")
        Me.Fase1.Images.SetKeyName(18, "")
        Me.Fase1.Images.SetKeyName(19, "")
        Me.Fase1.Images.SetKeyName(20, "")
        Me.Fase1.Images.SetKeyName(21, "")
        Me.Fase1.Images.SetKeyName(22, "")
        Me.Fase1.Images.SetKeyName(23, "")
        Me.Fase1.Images.SetKeyName(24, "")
        Me.Fase1.Images.SetKeyName(25, "")
        Me.Fase1.Images.SetKeyName(26, "")
        Me.Fase1.Images.SetKeyName(27, "")
        Me.Fase1.Images.SetKeyName(28, "")
        Me.Fase1.Images.SetKeyName(29, "")
        Me.Fase1.Images.SetKeyName(30, "")
        Me.Fase1.Images.SetKeyName(31, "")
        '
        'Decorado9
        '
        Me.Decorado9.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        Me.Decorado9.CausesValidation = False
        Me.Decorado9.Enabled = False
        Me.Decorado9.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.Decorado9.Location = New System.Drawing.Point(392, 288)
        Me.Decorado9.Name = "Decorado9"
        Me.Decorado9.Size = New System.Drawing.Size(40, 174)
        Me.Decorado9.TabIndex = 35
        Me.Decorado9.TabStop = False
        '
        'Decorado16
        '
        Me.Decorado16.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        Me.Decorado16.CausesValidation = False
        Me.Decorado16.Enabled = False
        Me.Decorado16.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.Decorado16.Location = New System.Drawing.Point(672, 288)
        Me.Decorado16.Name = "Decorado16"
        Me.Decorado16.Size = New System.Drawing.Size(40, 174)
        Me.Decorado16.TabIndex = 42
        Me.Decorado16.TabStop = False
        '
        'Decorado15
        '
        Me.Decorado15.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        Me.Decorado15.BackColor = System.Drawing.Color.Black
        Me.Decorado15.CausesValidation = False
        Me.Decorado15.Cursor = System.Windows.Forms.Cursors.No
        Me.Decorado15.Enabled = False
        Me.Decorado15.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.Decorado15.Location = New System.Drawing.Point(632, 288)
        Me.Decorado15.Name = "Decorado15"
        Me.Decorado15.Size = New System.Drawing.Size(40, 174)
        Me.Decorado15.TabIndex = 41
        Me.Decorado15.TabStop = False
        '
        'Decorado14
        '
        Me.Decorado14.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        Me.Decorado14.CausesValidation = False
        Me.Decorado14.Enabled = False
        Me.Decorado14.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.Decorado14.Location = New System.Drawing.Point(592, 288)
        Me.Decorado14.Name = "Decorado14"
        Me.Decorado14.Size = New System.Drawing.Size(40, 174)
        Me.Decorado14.TabIndex = 40
        Me.Decorado14.TabStop = False
        '
        'Decorado10
        '
        Me.Decorado10.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        Me.Decorado10.CausesValidation = False
        Me.Decorado10.Enabled = False
        Me.Decorado10.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.Decorado10.Location = New System.Drawing.Point(432, 288)
        Me.Decorado10.Name = "Decorado10"
        Me.Decorado10.Size = New System.Drawing.Size(40, 174)
        Me.Decorado10.TabIndex = 37
        Me.Decorado10.TabStop = False
        '
        'Decorado11
        '
        Me.Decorado11.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        Me.Decorado11.CausesValidation = False
        Me.Decorado11.Enabled = False
        Me.Decorado11.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.Decorado11.Location = New System.Drawing.Point(472, 288)
        Me.Decorado11.Name = "Decorado11"
        Me.Decorado11.Size = New System.Drawing.Size(40, 174)
        Me.Decorado11.TabIndex = 36
        Me.Decorado11.TabStop = False
        '
        'Decorado12
        '
        Me.Decorado12.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        Me.Decorado12.CausesValidation = False
        Me.Decorado12.Enabled = False
        Me.Decorado12.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.Decorado12.Location = New System.Drawing.Point(512, 288)
        Me.Decorado12.Name = "Decorado12"
        Me.Decorado12.Size = New System.Drawing.Size(40, 174)
        Me.Decorado12.TabIndex = 39
        Me.Decorado12.TabStop = False
        '
        'Decorado13
        '
        Me.Decorado13.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        Me.Decorado13.CausesValidation = False
        Me.Decorado13.Enabled = False
        Me.Decorado13.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.Decorado13.Location = New System.Drawing.Point(552, 288)
        Me.Decorado13.Name = "Decorado13"
        Me.Decorado13.Size = New System.Drawing.Size(40, 174)
        Me.Decorado13.TabIndex = 38
        Me.Decorado13.TabStop = False
        '
        'Decorado32
        '
        Me.Decorado32.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        Me.Decorado32.CausesValidation = False
        Me.Decorado32.Enabled = False
        Me.Decorado32.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.Decorado32.Location = New System.Drawing.Point(672, 114)
        Me.Decorado32.Name = "Decorado32"
        Me.Decorado32.Size = New System.Drawing.Size(40, 174)
        Me.Decorado32.TabIndex = 58
        Me.Decorado32.TabStop = False
        '
        'Decorado31
        '
        Me.Decorado31.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        Me.Decorado31.BackColor = System.Drawing.Color.Black
        Me.Decorado31.CausesValidation = False
        Me.Decorado31.Cursor = System.Windows.Forms.Cursors.No
        Me.Decorado31.Enabled = False
        Me.Decorado31.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.Decorado31.Location = New System.Drawing.Point(632, 114)
        Me.Decorado31.Name = "Decorado31"
        Me.Decorado31.Size = New System.Drawing.Size(40, 174)
        Me.Decorado31.TabIndex = 57
        Me.Decorado31.TabStop = False
        '
        'Decorado30
        '
        Me.Decorado30.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        Me.Decorado30.CausesValidation = False
        Me.Decorado30.Enabled = False
        Me.Decorado30.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.Decorado30.Location = New System.Drawing.Point(592, 114)
        Me.Decorado30.Name = "Decorado30"
        Me.Decorado30.Size = New System.Drawing.Size(40, 174)
        Me.Decorado30.TabIndex = 56
        Me.Decorado30.TabStop = False
        '
        'Decorado26
        '
        Me.Decorado26.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        Me.Decorado26.CausesValidation = False
        Me.Decorado26.Enabled = False
        Me.Decorado26.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.Decorado26.Location = New System.Drawing.Point(432, 114)
        Me.Decorado26.Name = "Decorado26"
        Me.Decorado26.Size = New System.Drawing.Size(40, 174)
        Me.Decorado26.TabIndex = 53
        Me.Decorado26.TabStop = False
        '
        'Decorado27
        '
        Me.Decorado27.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        Me.Decorado27.CausesValidation = False
        Me.Decorado27.Enabled = False
        Me.Decorado27.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.Decorado27.Location = New System.Drawing.Point(472, 114)
        Me.Decorado27.Name = "Decorado27"
        Me.Decorado27.Size = New System.Drawing.Size(40, 174)
        Me.Decorado27.TabIndex = 52
        Me.Decorado27.TabStop = False
        '
        'Decorado28
        '
        Me.Decorado28.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        Me.Decorado28.CausesValidation = False
        Me.Decorado28.Enabled = False
        Me.Decorado28.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.Decorado28.Location = New System.Drawing.Point(512, 114)
        Me.Decorado28.Name = "Decorado28"
        Me.Decorado28.Size = New System.Drawing.Size(40, 174)
        Me.Decorado28.TabIndex = 55
        Me.Decorado28.TabStop = False
        '
        'Decorado29
        '
        Me.Decorado29.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        Me.Decorado29.CausesValidation = False
        Me.Decorado29.Enabled = False
        Me.Decorado29.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.Decorado29.Location = New System.Drawing.Point(552, 114)
        Me.Decorado29.Name = "Decorado29"
        Me.Decorado29.Size = New System.Drawing.Size(40, 174)
        Me.Decorado29.TabIndex = 54
        Me.Decorado29.TabStop = False
        '
        'Decorado25
        '
        Me.Decorado25.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        Me.Decorado25.CausesValidation = False
        Me.Decorado25.Enabled = False
        Me.Decorado25.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.Decorado25.Location = New System.Drawing.Point(392, 114)
        Me.Decorado25.Name = "Decorado25"
        Me.Decorado25.Size = New System.Drawing.Size(40, 174)
        Me.Decorado25.TabIndex = 51
        Me.Decorado25.TabStop = False
        '
        'Decorado24
        '
        Me.Decorado24.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        Me.Decorado24.CausesValidation = False
        Me.Decorado24.Enabled = False
        Me.Decorado24.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.Decorado24.Location = New System.Drawing.Point(352, 114)
        Me.Decorado24.Name = "Decorado24"
        Me.Decorado24.Size = New System.Drawing.Size(40, 174)
        Me.Decorado24.TabIndex = 50
        Me.Decorado24.TabStop = False
        '
        'Decorado23
        '
        Me.Decorado23.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        Me.Decorado23.CausesValidation = False
        Me.Decorado23.Enabled = False
        Me.Decorado23.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.Decorado23.Location = New System.Drawing.Point(312, 114)
        Me.Decorado23.Name = "Decorado23"
        Me.Decorado23.Size = New System.Drawing.Size(40, 174)
        Me.Decorado23.TabIndex = 49
        Me.Decorado23.TabStop = False
        '
        'Decorado22
        '
        Me.Decorado22.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        Me.Decorado22.BackColor = System.Drawing.Color.Black
        Me.Decorado22.CausesValidation = False
        Me.Decorado22.Cursor = System.Windows.Forms.Cursors.No
        Me.Decorado22.Enabled = False
        Me.Decorado22.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.Decorado22.Location = New System.Drawing.Point(272, 114)
        Me.Decorado22.Name = "Decorado22"
        Me.Decorado22.Size = New System.Drawing.Size(40, 174)
        Me.Decorado22.TabIndex = 48
        Me.Decorado22.TabStop = False
        '
        'Decorado21
        '
        Me.Decorado21.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        Me.Decorado21.CausesValidation = False
        Me.Decorado21.Enabled = False
        Me.Decorado21.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.Decorado21.Location = New System.Drawing.Point(232, 114)
        Me.Decorado21.Name = "Decorado21"
        Me.Decorado21.Size = New System.Drawing.Size(40, 174)
        Me.Decorado21.TabIndex = 47
        Me.Decorado21.TabStop = False
        '
        'Decorado17
        '
        Me.Decorado17.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        Me.Decorado17.CausesValidation = False
        Me.Decorado17.Enabled = False
        Me.Decorado17.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.Decorado17.Location = New System.Drawing.Point(72, 114)
        Me.Decorado17.Name = "Decorado17"
        Me.Decorado17.Size = New System.Drawing.Size(40, 174)
        Me.Decorado17.TabIndex = 44
        Me.Decorado17.TabStop = False
        '
        'Decorado18
        '
        Me.Decorado18.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        Me.Decorado18.CausesValidation = False
        Me.Decorado18.Enabled = False
        Me.Decorado18.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.Decorado18.Location = New System.Drawing.Point(112, 114)
        Me.Decorado18.Name = "Decorado18"
        Me.Decorado18.Size = New System.Drawing.Size(40, 174)
        Me.Decorado18.TabIndex = 43
        Me.Decorado18.TabStop = False
        '
        'Decorado19
        '
        Me.Decorado19.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        Me.Decorado19.CausesValidation = False
        Me.Decorado19.Enabled = False
        Me.Decorado19.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.Decorado19.Location = New System.Drawing.Point(152, 114)
        Me.Decorado19.Name = "Decorado19"
        Me.Decorado19.Size = New System.Drawing.Size(40, 174)
        Me.Decorado19.TabIndex = 46
        Me.Decorado19.TabStop = False
        '
        'Decorado20
        '
        Me.Decorado20.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        Me.Decorado20.CausesValidation = False
        Me.Decorado20.Enabled = False
        Me.Decorado20.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.Decorado20.Location = New System.Drawing.Point(192, 114)
        Me.Decorado20.Name = "Decorado20"
        Me.Decorado20.Size = New System.Drawing.Size(40, 174)
        Me.Decorado20.TabIndex = 45
        Me.Decorado20.TabStop = False
        '
        'NinjaEnergia
        '
        Me.NinjaEnergia.BackColor = System.Drawing.Color.White
        Me.NinjaEnergia.Image = CType(resources.GetObject("NinjaEnergia.Image"), System.Drawing.Image)
        Me.NinjaEnergia.Location = New System.Drawing.Point(101, 70)
        Me.NinjaEnergia.Name = "NinjaEnergia"
        Me.NinjaEnergia.Size = New System.Drawing.Size(151, 10)
        Me.NinjaEnergia.TabIndex = 65
        Me.NinjaEnergia.TabStop = False
        '
        'SumoEnergia
        '
        Me.SumoEnergia.BackColor = System.Drawing.Color.White
        Me.SumoEnergia.Image = CType(resources.GetObject("SumoEnergia.Image"), System.Drawing.Image)
        Me.SumoEnergia.Location = New System.Drawing.Point(101, 27)
        Me.SumoEnergia.Name = "SumoEnergia"
        Me.SumoEnergia.Size = New System.Drawing.Size(152, 10)
        Me.SumoEnergia.TabIndex = 70
        Me.SumoEnergia.TabStop = False
        '
        'BruceEnergia
        '
        Me.BruceEnergia.BackColor = System.Drawing.Color.White
        Me.BruceEnergia.Image = CType(resources.GetObject("BruceEnergia.Image"), System.Drawing.Image)
        Me.BruceEnergia.Location = New System.Drawing.Point(482, 67)
        Me.BruceEnergia.Name = "BruceEnergia"
        Me.BruceEnergia.Size = New System.Drawing.Size(232, 10)
        Me.BruceEnergia.TabIndex = 71
        Me.BruceEnergia.TabStop = False
        '
        'y
        '
        Me.y.BackColor = System.Drawing.Color.White
        Me.y.Location = New System.Drawing.Point(288, 0)
        Me.y.Name = "y"
        Me.y.Size = New System.Drawing.Size(100, 23)
        Me.y.TabIndex = 72
        Me.y.Text = "y"
        Me.y.Visible = False
        '
        'x
        '
        Me.x.BackColor = System.Drawing.Color.White
        Me.x.Location = New System.Drawing.Point(392, 0)
        Me.x.Name = "x"
        Me.x.Size = New System.Drawing.Size(100, 23)
        Me.x.TabIndex = 72
        Me.x.Text = "x"
        Me.x.Visible = False
        '
        'txtobjeto
        '
        Me.txtobjeto.BackColor = System.Drawing.Color.White
        Me.txtobjeto.Location = New System.Drawing.Point(288, 80)
        Me.txtobjeto.Name = "txtobjeto"
        Me.txtobjeto.Size = New System.Drawing.Size(100, 23)
        Me.txtobjeto.TabIndex = 73
        Me.txtobjeto.Text = "0"
        Me.txtobjeto.Visible = False
        '
        'INTERFACE1
        '
        Me.INTERFACE1.Image = CType(resources.GetObject("INTERFACE1.Image"), System.Drawing.Image)
        Me.INTERFACE1.Location = New System.Drawing.Point(0, 472)
        Me.INTERFACE1.Name = "INTERFACE1"
        Me.INTERFACE1.Size = New System.Drawing.Size(794, 103)
        Me.INTERFACE1.TabIndex = 74
        Me.INTERFACE1.TabStop = False
        '
        'interface2
        '
        Me.interface2.Enabled = False
        Me.interface2.Image = CType(resources.GetObject("interface2.Image"), System.Drawing.Image)
        Me.interface2.Location = New System.Drawing.Point(0, 0)
        Me.interface2.Name = "interface2"
        Me.interface2.Size = New System.Drawing.Size(30, 473)
        Me.interface2.TabIndex = 75
        Me.interface2.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Enabled = False
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(763, 2)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(30, 473)
        Me.PictureBox1.TabIndex = 76
        Me.PictureBox1.TabStop = False
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(84, 469)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(612, 5)
        Me.PictureBox2.TabIndex = 77
        Me.PictureBox2.TabStop = False
        '
        'PictureBox3
        '
        Me.PictureBox3.Image = CType(resources.GetObject("PictureBox3.Image"), System.Drawing.Image)
        Me.PictureBox3.Location = New System.Drawing.Point(86, 101)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(612, 5)
        Me.PictureBox3.TabIndex = 78
        Me.PictureBox3.TabStop = False
        '
        'PictureBox4
        '
        Me.PictureBox4.Image = CType(resources.GetObject("PictureBox4.Image"), System.Drawing.Image)
        Me.PictureBox4.Location = New System.Drawing.Point(59, 107)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(5, 356)
        Me.PictureBox4.TabIndex = 79
        Me.PictureBox4.TabStop = False
        '
        'PictureBox5
        '
        Me.PictureBox5.Image = CType(resources.GetObject("PictureBox5.Image"), System.Drawing.Image)
        Me.PictureBox5.Location = New System.Drawing.Point(720, 109)
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.Size = New System.Drawing.Size(5, 356)
        Me.PictureBox5.TabIndex = 80
        Me.PictureBox5.TabStop = False
        '
        'PictureBox6
        '
        Me.PictureBox6.Image = CType(resources.GetObject("PictureBox6.Image"), System.Drawing.Image)
        Me.PictureBox6.Location = New System.Drawing.Point(93, 8)
        Me.PictureBox6.Name = "PictureBox6"
        Me.PictureBox6.Size = New System.Drawing.Size(167, 36)
        Me.PictureBox6.TabIndex = 81
        Me.PictureBox6.TabStop = False
        '
        'PictureBox7
        '
        Me.PictureBox7.Image = CType(resources.GetObject("PictureBox7.Image"), System.Drawing.Image)
        Me.PictureBox7.Location = New System.Drawing.Point(93, 51)
        Me.PictureBox7.Name = "PictureBox7"
        Me.PictureBox7.Size = New System.Drawing.Size(167, 36)
        Me.PictureBox7.TabIndex = 82
        Me.PictureBox7.TabStop = False
        '
        'PictureBox8
        '
        Me.PictureBox8.Enabled = False
        Me.PictureBox8.Image = CType(resources.GetObject("PictureBox8.Image"), System.Drawing.Image)
        Me.PictureBox8.Location = New System.Drawing.Point(312, 27)
        Me.PictureBox8.Name = "PictureBox8"
        Me.PictureBox8.Size = New System.Drawing.Size(111, 36)
        Me.PictureBox8.TabIndex = 83
        Me.PictureBox8.TabStop = False
        '
        'PictureBox9
        '
        Me.PictureBox9.Image = CType(resources.GetObject("PictureBox9.Image"), System.Drawing.Image)
        Me.PictureBox9.Location = New System.Drawing.Point(468, 62)
        Me.PictureBox9.Name = "PictureBox9"
        Me.PictureBox9.Size = New System.Drawing.Size(258, 22)
        Me.PictureBox9.TabIndex = 84
        Me.PictureBox9.TabStop = False
        '
        'PictureBox10
        '
        Me.PictureBox10.Image = CType(resources.GetObject("PictureBox10.Image"), System.Drawing.Image)
        Me.PictureBox10.Location = New System.Drawing.Point(472, 27)
        Me.PictureBox10.Name = "PictureBox10"
        Me.PictureBox10.Size = New System.Drawing.Size(23, 24)
        Me.PictureBox10.TabIndex = 85
        Me.PictureBox10.TabStop = False
        '
        'vida1
        '
        Me.vida1.Image = CType(resources.GetObject("vida1.Image"), System.Drawing.Image)
        Me.vida1.Location = New System.Drawing.Point(504, 31)
        Me.vida1.Name = "vida1"
        Me.vida1.Size = New System.Drawing.Size(15, 16)
        Me.vida1.TabIndex = 86
        Me.vida1.TabStop = False
        '
        'vida2
        '
        Me.vida2.Image = CType(resources.GetObject("vida2.Image"), System.Drawing.Image)
        Me.vida2.Location = New System.Drawing.Point(528, 31)
        Me.vida2.Name = "vida2"
        Me.vida2.Size = New System.Drawing.Size(15, 16)
        Me.vida2.TabIndex = 87
        Me.vida2.TabStop = False
        Me.vida2.Visible = False
        '
        'vida3
        '
        Me.vida3.Image = CType(resources.GetObject("vida3.Image"), System.Drawing.Image)
        Me.vida3.Location = New System.Drawing.Point(552, 31)
        Me.vida3.Name = "vida3"
        Me.vida3.Size = New System.Drawing.Size(15, 16)
        Me.vida3.TabIndex = 88
        Me.vida3.TabStop = False
        Me.vida3.Visible = False
        '
        'Fase2
        '
        Me.Fase2.ImageStream = CType(resources.GetObject("Fase2.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.Fase2.TransparentColor = System.Drawing.Color.Transparent
        Me.Fase2.Images.SetKeyName(0, "")
        Me.Fase2.Images.SetKeyName(1, "")
        Me.Fase2.Images.SetKeyName(2, "")
        Me.Fase2.Images.SetKeyName(3, "")
        Me.Fase2.Images.SetKeyName(4, "")
        Me.Fase2.Images.SetKeyName(5, "")
        Me.Fase2.Images.SetKeyName(6, "")
        Me.Fase2.Images.SetKeyName(7, "")
        Me.Fase2.Images.SetKeyName(8, "")
        Me.Fase2.Images.SetKeyName(9, "")
        Me.Fase2.Images.SetKeyName(10, "")
        Me.Fase2.Images.SetKeyName(11, "")
        Me.Fase2.Images.SetKeyName(12, "")
        Me.Fase2.Images.SetKeyName(13, "")
        Me.Fase2.Images.SetKeyName(14, "")
        Me.Fase2.Images.SetKeyName(15, "")
        Me.Fase2.Images.SetKeyName(16, "")
        Me.Fase2.Images.SetKeyName(17, "")
        Me.Fase2.Images.SetKeyName(18, "")
        Me.Fase2.Images.SetKeyName(19, "")
        Me.Fase2.Images.SetKeyName(20, "")
        Me.Fase2.Images.SetKeyName(21, "")
        Me.Fase2.Images.SetKeyName(22, "")
        Me.Fase2.Images.SetKeyName(23, "")
        Me.Fase2.Images.SetKeyName(24, "")
        Me.Fase2.Images.SetKeyName(25, "")
        Me.Fase2.Images.SetKeyName(26, "")
        Me.Fase2.Images.SetKeyName(27, "")
        Me.Fase2.Images.SetKeyName(28, "")
        Me.Fase2.Images.SetKeyName(29, "")
        Me.Fase2.Images.SetKeyName(30, "")
        Me.Fase2.Images.SetKeyName(31, "")
        '
        'Fase3
        '
        Me.Fase3.ImageStream = CType(resources.GetObject("Fase3.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.Fase3.TransparentColor = System.Drawing.Color.Transparent
        Me.Fase3.Images.SetKeyName(0, "")
        Me.Fase3.Images.SetKeyName(1, "")
        Me.Fase3.Images.SetKeyName(2, "")
        Me.Fase3.Images.SetKeyName(3, "")
        Me.Fase3.Images.SetKeyName(4, "")
        Me.Fase3.Images.SetKeyName(5, "")
        Me.Fase3.Images.SetKeyName(6, "")
        Me.Fase3.Images.SetKeyName(7, "")
        Me.Fase3.Images.SetKeyName(8, "")
        Me.Fase3.Images.SetKeyName(9, "")
        Me.Fase3.Images.SetKeyName(10, "")
        Me.Fase3.Images.SetKeyName(11, "")
        Me.Fase3.Images.SetKeyName(12, "")
        Me.Fase3.Images.SetKeyName(13, "")
        Me.Fase3.Images.SetKeyName(14, "")
        Me.Fase3.Images.SetKeyName(15, "")
        Me.Fase3.Images.SetKeyName(16, "")
        Me.Fase3.Images.SetKeyName(17, "")
        Me.Fase3.Images.SetKeyName(18, "")
        Me.Fase3.Images.SetKeyName(19, "")
        Me.Fase3.Images.SetKeyName(20, "")
        Me.Fase3.Images.SetKeyName(21, "")
        Me.Fase3.Images.SetKeyName(22, "")
        Me.Fase3.Images.SetKeyName(23, "")
        Me.Fase3.Images.SetKeyName(24, "")
        Me.Fase3.Images.SetKeyName(25, "")
        Me.Fase3.Images.SetKeyName(26, "")
        Me.Fase3.Images.SetKeyName(27, "")
        Me.Fase3.Images.SetKeyName(28, "")
        Me.Fase3.Images.SetKeyName(29, "")
        Me.Fase3.Images.SetKeyName(30, "")
        Me.Fase3.Images.SetKeyName(31, "")
        '
        'Fase4
        '
        Me.Fase4.ImageStream = CType(resources.GetObject("Fase4.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.Fase4.TransparentColor = System.Drawing.Color.Transparent
        Me.Fase4.Images.SetKeyName(0, "")
        Me.Fase4.Images.SetKeyName(1, "")
        Me.Fase4.Images.SetKeyName(2, "")
        Me.Fase4.Images.SetKeyName(3, "")
        Me.Fase4.Images.SetKeyName(4, "")
        Me.Fase4.Images.SetKeyName(5, "")
        Me.Fase4.Images.SetKeyName(6, "")
        Me.Fase4.Images.SetKeyName(7, "")
        Me.Fase4.Images.SetKeyName(8, "")
        Me.Fase4.Images.SetKeyName(9, "")
        Me.Fase4.Images.SetKeyName(10, "")
        Me.Fase4.Images.SetKeyName(11, "")
        Me.Fase4.Images.SetKeyName(12, "")
        Me.Fase4.Images.SetKeyName(13, "")
        Me.Fase4.Images.SetKeyName(14, "")
        Me.Fase4.Images.SetKeyName(15, "")
        Me.Fase4.Images.SetKeyName(16, "")
        Me.Fase4.Images.SetKeyName(17, "")
        Me.Fase4.Images.SetKeyName(18, "")
        Me.Fase4.Images.SetKeyName(19, "")
        Me.Fase4.Images.SetKeyName(20, "")
        Me.Fase4.Images.SetKeyName(21, "")
        Me.Fase4.Images.SetKeyName(22, "")
        Me.Fase4.Images.SetKeyName(23, "")
        Me.Fase4.Images.SetKeyName(24, "")
        Me.Fase4.Images.SetKeyName(25, "")
        Me.Fase4.Images.SetKeyName(26, "")
        Me.Fase4.Images.SetKeyName(27, "")
        Me.Fase4.Images.SetKeyName(28, "")
        Me.Fase4.Images.SetKeyName(29, "")
        Me.Fase4.Images.SetKeyName(30, "")
        Me.Fase4.Images.SetKeyName(31, "")
        '
        'Fase5
        '
        Me.Fase5.ImageStream = CType(resources.GetObject("Fase5.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.Fase5.TransparentColor = System.Drawing.Color.Transparent
        Me.Fase5.Images.SetKeyName(0, "")
        Me.Fase5.Images.SetKeyName(1, "")
        Me.Fase5.Images.SetKeyName(2, "")
        Me.Fase5.Images.SetKeyName(3, "")
        Me.Fase5.Images.SetKeyName(4, "")
        Me.Fase5.Images.SetKeyName(5, "")
        Me.Fase5.Images.SetKeyName(6, "")
        Me.Fase5.Images.SetKeyName(7, "")
        Me.Fase5.Images.SetKeyName(8, "")
        Me.Fase5.Images.SetKeyName(9, "")
        Me.Fase5.Images.SetKeyName(10, "")
        Me.Fase5.Images.SetKeyName(11, "")
        Me.Fase5.Images.SetKeyName(12, "")
        Me.Fase5.Images.SetKeyName(13, "")
        Me.Fase5.Images.SetKeyName(14, "")
        Me.Fase5.Images.SetKeyName(15, "")
        Me.Fase5.Images.SetKeyName(16, "")
        Me.Fase5.Images.SetKeyName(17, "")
        Me.Fase5.Images.SetKeyName(18, "")
        Me.Fase5.Images.SetKeyName(19, "")
        Me.Fase5.Images.SetKeyName(20, "")
        Me.Fase5.Images.SetKeyName(21, "")
        Me.Fase5.Images.SetKeyName(22, "")
        Me.Fase5.Images.SetKeyName(23, "")
        Me.Fase5.Images.SetKeyName(24, "")
        Me.Fase5.Images.SetKeyName(25, "")
        Me.Fase5.Images.SetKeyName(26, "")
        Me.Fase5.Images.SetKeyName(27, "")
        Me.Fase5.Images.SetKeyName(28, "")
        Me.Fase5.Images.SetKeyName(29, "")
        Me.Fase5.Images.SetKeyName(30, "")
        Me.Fase5.Images.SetKeyName(31, "")
        '
        'Fase6
        '
        Me.Fase6.ImageStream = CType(resources.GetObject("Fase6.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.Fase6.TransparentColor = System.Drawing.Color.Transparent
        Me.Fase6.Images.SetKeyName(0, "")
        Me.Fase6.Images.SetKeyName(1, "")
        Me.Fase6.Images.SetKeyName(2, "")
        Me.Fase6.Images.SetKeyName(3, "")
        Me.Fase6.Images.SetKeyName(4, "")
        Me.Fase6.Images.SetKeyName(5, "")
        Me.Fase6.Images.SetKeyName(6, "")
        Me.Fase6.Images.SetKeyName(7, "")
        Me.Fase6.Images.SetKeyName(8, "")
        Me.Fase6.Images.SetKeyName(9, "")
        Me.Fase6.Images.SetKeyName(10, "")
        Me.Fase6.Images.SetKeyName(11, "")
        Me.Fase6.Images.SetKeyName(12, "")
        Me.Fase6.Images.SetKeyName(13, "")
        Me.Fase6.Images.SetKeyName(14, "")
        Me.Fase6.Images.SetKeyName(15, "")
        Me.Fase6.Images.SetKeyName(16, "")
        Me.Fase6.Images.SetKeyName(17, "")
        Me.Fase6.Images.SetKeyName(18, "")
        Me.Fase6.Images.SetKeyName(19, "")
        Me.Fase6.Images.SetKeyName(20, "")
        Me.Fase6.Images.SetKeyName(21, "")
        Me.Fase6.Images.SetKeyName(22, "")
        Me.Fase6.Images.SetKeyName(23, "")
        Me.Fase6.Images.SetKeyName(24, "")
        Me.Fase6.Images.SetKeyName(25, "")
        Me.Fase6.Images.SetKeyName(26, "")
        Me.Fase6.Images.SetKeyName(27, "")
        Me.Fase6.Images.SetKeyName(28, "")
        Me.Fase6.Images.SetKeyName(29, "")
        Me.Fase6.Images.SetKeyName(30, "")
        Me.Fase6.Images.SetKeyName(31, "")
        '
        'Fase7
        '
        Me.Fase7.ImageStream = CType(resources.GetObject("Fase7.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.Fase7.TransparentColor = System.Drawing.Color.Transparent
        Me.Fase7.Images.SetKeyName(0, "")
        Me.Fase7.Images.SetKeyName(1, "")
        Me.Fase7.Images.SetKeyName(2, "")
        Me.Fase7.Images.SetKeyName(3, "")
        Me.Fase7.Images.SetKeyName(4, "")
        Me.Fase7.Images.SetKeyName(5, "")
        Me.Fase7.Images.SetKeyName(6, "")
        Me.Fase7.Images.SetKeyName(7, "")
        Me.Fase7.Images.SetKeyName(8, "")
        Me.Fase7.Images.SetKeyName(9, "")
        Me.Fase7.Images.SetKeyName(10, "")
        Me.Fase7.Images.SetKeyName(11, "")
        Me.Fase7.Images.SetKeyName(12, "")
        Me.Fase7.Images.SetKeyName(13, "")
        Me.Fase7.Images.SetKeyName(14, "")
        Me.Fase7.Images.SetKeyName(15, "")
        Me.Fase7.Images.SetKeyName(16, "")
        Me.Fase7.Images.SetKeyName(17, "")
        Me.Fase7.Images.SetKeyName(18, "")
        Me.Fase7.Images.SetKeyName(19, "")
        Me.Fase7.Images.SetKeyName(20, "")
        Me.Fase7.Images.SetKeyName(21, "")
        Me.Fase7.Images.SetKeyName(22, "")
        Me.Fase7.Images.SetKeyName(23, "")
        Me.Fase7.Images.SetKeyName(24, "")
        Me.Fase7.Images.SetKeyName(25, "")
        Me.Fase7.Images.SetKeyName(26, "")
        Me.Fase7.Images.SetKeyName(27, "")
        Me.Fase7.Images.SetKeyName(28, "")
        Me.Fase7.Images.SetKeyName(29, "")
        Me.Fase7.Images.SetKeyName(30, "")
        Me.Fase7.Images.SetKeyName(31, "")
        '
        'Fase8
        '
        Me.Fase8.ImageStream = CType(resources.GetObject("Fase8.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.Fase8.TransparentColor = System.Drawing.Color.Transparent
        Me.Fase8.Images.SetKeyName(0, "")
        Me.Fase8.Images.SetKeyName(1, "")
        Me.Fase8.Images.SetKeyName(2, "")
        Me.Fase8.Images.SetKeyName(3, "")
        Me.Fase8.Images.SetKeyName(4, "")
        Me.Fase8.Images.SetKeyName(5, "")
        Me.Fase8.Images.SetKeyName(6, "")
        Me.Fase8.Images.SetKeyName(7, "")
        Me.Fase8.Images.SetKeyName(8, "")
        Me.Fase8.Images.SetKeyName(9, "")
        Me.Fase8.Images.SetKeyName(10, "")
        Me.Fase8.Images.SetKeyName(11, "")
        Me.Fase8.Images.SetKeyName(12, "")
        Me.Fase8.Images.SetKeyName(13, "")
        Me.Fase8.Images.SetKeyName(14, "")
        Me.Fase8.Images.SetKeyName(15, "")
        Me.Fase8.Images.SetKeyName(16, "")
        Me.Fase8.Images.SetKeyName(17, "")
        Me.Fase8.Images.SetKeyName(18, "")
        Me.Fase8.Images.SetKeyName(19, "")
        Me.Fase8.Images.SetKeyName(20, "")
        Me.Fase8.Images.SetKeyName(21, "")
        Me.Fase8.Images.SetKeyName(22, "")
        Me.Fase8.Images.SetKeyName(23, "")
        Me.Fase8.Images.SetKeyName(24, "")
        Me.Fase8.Images.SetKeyName(25, "")
        Me.Fase8.Images.SetKeyName(26, "")
        Me.Fase8.Images.SetKeyName(27, "")
        Me.Fase8.Images.SetKeyName(28, "")
        Me.Fase8.Images.SetKeyName(29, "")
        Me.Fase8.Images.SetKeyName(30, "")
        Me.Fase8.Images.SetKeyName(31, "")
        '
        'Fase9
        '
        Me.Fase9.ImageStream = CType(resources.GetObject("Fase9.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.Fase9.TransparentColor = System.Drawing.Color.Transparent
        Me.Fase9.Images.SetKeyName(0, "")
        Me.Fase9.Images.SetKeyName(1, "")
        Me.Fase9.Images.SetKeyName(2, "")
        Me.Fase9.Images.SetKeyName(3, "")
        Me.Fase9.Images.SetKeyName(4, "")
        Me.Fase9.Images.SetKeyName(5, "")
        Me.Fase9.Images.SetKeyName(6, "")
        Me.Fase9.Images.SetKeyName(7, "")
        Me.Fase9.Images.SetKeyName(8, "")
        Me.Fase9.Images.SetKeyName(9, "")
        Me.Fase9.Images.SetKeyName(10, "")
        Me.Fase9.Images.SetKeyName(11, "")
        Me.Fase9.Images.SetKeyName(12, "")
        Me.Fase9.Images.SetKeyName(13, "")
        Me.Fase9.Images.SetKeyName(14, "")
        Me.Fase9.Images.SetKeyName(15, "")
        Me.Fase9.Images.SetKeyName(16, "")
        Me.Fase9.Images.SetKeyName(17, "")
        Me.Fase9.Images.SetKeyName(18, "")
        Me.Fase9.Images.SetKeyName(19, "")
        Me.Fase9.Images.SetKeyName(20, "")
        Me.Fase9.Images.SetKeyName(21, "")
        Me.Fase9.Images.SetKeyName(22, "")
        Me.Fase9.Images.SetKeyName(23, "")
        Me.Fase9.Images.SetKeyName(24, "")
        Me.Fase9.Images.SetKeyName(25, "")
        Me.Fase9.Images.SetKeyName(26, "")
        Me.Fase9.Images.SetKeyName(27, "")
        Me.Fase9.Images.SetKeyName(28, "")
        Me.Fase9.Images.SetKeyName(29, "")
        Me.Fase9.Images.SetKeyName(30, "")
        Me.Fase9.Images.SetKeyName(31, "")
        '
        'Fase10
        '
        Me.Fase10.ImageStream = CType(resources.GetObject("Fase10.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.Fase10.TransparentColor = System.Drawing.Color.Transparent
        Me.Fase10.Images.SetKeyName(0, "")
        Me.Fase10.Images.SetKeyName(1, "")
        Me.Fase10.Images.SetKeyName(2, "")
        Me.Fase10.Images.SetKeyName(3, "")
        Me.Fase10.Images.SetKeyName(4, "")
        Me.Fase10.Images.SetKeyName(5, "")
        Me.Fase10.Images.SetKeyName(6, "")
        Me.Fase10.Images.SetKeyName(7, "")
        Me.Fase10.Images.SetKeyName(8, "")
        Me.Fase10.Images.SetKeyName(9, "")
        Me.Fase10.Images.SetKeyName(10, "")
        Me.Fase10.Images.SetKeyName(11, "")
        Me.Fase10.Images.SetKeyName(12, "")
        Me.Fase10.Images.SetKeyName(13, "")
        Me.Fase10.Images.SetKeyName(14, "")
        Me.Fase10.Images.SetKeyName(15, "")
        Me.Fase10.Images.SetKeyName(16, "")
        Me.Fase10.Images.SetKeyName(17, "")
        Me.Fase10.Images.SetKeyName(18, "")
        Me.Fase10.Images.SetKeyName(19, "")
        Me.Fase10.Images.SetKeyName(20, "")
        Me.Fase10.Images.SetKeyName(21, "")
        Me.Fase10.Images.SetKeyName(22, "")
        Me.Fase10.Images.SetKeyName(23, "")
        Me.Fase10.Images.SetKeyName(24, "")
        Me.Fase10.Images.SetKeyName(25, "")
        Me.Fase10.Images.SetKeyName(26, "")
        Me.Fase10.Images.SetKeyName(27, "")
        Me.Fase10.Images.SetKeyName(28, "")
        Me.Fase10.Images.SetKeyName(29, "")
        Me.Fase10.Images.SetKeyName(30, "")
        Me.Fase10.Images.SetKeyName(31, "")
        '
        'Fase11
        '
        Me.Fase11.ImageStream = CType(resources.GetObject("Fase11.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.Fase11.TransparentColor = System.Drawing.Color.Transparent
        Me.Fase11.Images.SetKeyName(0, "")
        Me.Fase11.Images.SetKeyName(1, "")
        Me.Fase11.Images.SetKeyName(2, "")
        Me.Fase11.Images.SetKeyName(3, "")
        Me.Fase11.Images.SetKeyName(4, "")
        Me.Fase11.Images.SetKeyName(5, "")
        Me.Fase11.Images.SetKeyName(6, "")
        Me.Fase11.Images.SetKeyName(7, "")
        Me.Fase11.Images.SetKeyName(8, "")
        Me.Fase11.Images.SetKeyName(9, "")
        Me.Fase11.Images.SetKeyName(10, "")
        Me.Fase11.Images.SetKeyName(11, "")
        Me.Fase11.Images.SetKeyName(12, "")
        Me.Fase11.Images.SetKeyName(13, "")
        Me.Fase11.Images.SetKeyName(14, "")
        Me.Fase11.Images.SetKeyName(15, "")
        Me.Fase11.Images.SetKeyName(16, "")
        Me.Fase11.Images.SetKeyName(17, "")
        Me.Fase11.Images.SetKeyName(18, "")
        Me.Fase11.Images.SetKeyName(19, "")
        Me.Fase11.Images.SetKeyName(20, "")
        Me.Fase11.Images.SetKeyName(21, "")
        Me.Fase11.Images.SetKeyName(22, "")
        Me.Fase11.Images.SetKeyName(23, "")
        Me.Fase11.Images.SetKeyName(24, "")
        Me.Fase11.Images.SetKeyName(25, "")
        Me.Fase11.Images.SetKeyName(26, "")
        Me.Fase11.Images.SetKeyName(27, "")
        Me.Fase11.Images.SetKeyName(28, "")
        Me.Fase11.Images.SetKeyName(29, "")
        Me.Fase11.Images.SetKeyName(30, "")
        Me.Fase11.Images.SetKeyName(31, "")
        '
        'Fase12
        '
        Me.Fase12.ImageStream = CType(resources.GetObject("Fase12.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.Fase12.TransparentColor = System.Drawing.Color.Transparent
        Me.Fase12.Images.SetKeyName(0, "")
        Me.Fase12.Images.SetKeyName(1, "")
        Me.Fase12.Images.SetKeyName(2, "")
        Me.Fase12.Images.SetKeyName(3, "")
        Me.Fase12.Images.SetKeyName(4, "")
        Me.Fase12.Images.SetKeyName(5, "")
        Me.Fase12.Images.SetKeyName(6, "")
        Me.Fase12.Images.SetKeyName(7, "")
        Me.Fase12.Images.SetKeyName(8, "")
        Me.Fase12.Images.SetKeyName(9, "")
        Me.Fase12.Images.SetKeyName(10, "")
        Me.Fase12.Images.SetKeyName(11, "")
        Me.Fase12.Images.SetKeyName(12, "")
        Me.Fase12.Images.SetKeyName(13, "")
        Me.Fase12.Images.SetKeyName(14, "")
        Me.Fase12.Images.SetKeyName(15, "")
        Me.Fase12.Images.SetKeyName(16, "")
        Me.Fase12.Images.SetKeyName(17, "")
        Me.Fase12.Images.SetKeyName(18, "")
        Me.Fase12.Images.SetKeyName(19, "")
        Me.Fase12.Images.SetKeyName(20, "")
        Me.Fase12.Images.SetKeyName(21, "")
        Me.Fase12.Images.SetKeyName(22, "")
        Me.Fase12.Images.SetKeyName(23, "")
        Me.Fase12.Images.SetKeyName(24, "")
        Me.Fase12.Images.SetKeyName(25, "")
        Me.Fase12.Images.SetKeyName(26, "")
        Me.Fase12.Images.SetKeyName(27, "")
        Me.Fase12.Images.SetKeyName(28, "")
        Me.Fase12.Images.SetKeyName(29, "")
        Me.Fase12.Images.SetKeyName(30, "")
        Me.Fase12.Images.SetKeyName(31, "")
        '
        'Fase13
        '
        Me.Fase13.ImageStream = CType(resources.GetObject("Fase13.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.Fase13.TransparentColor = System.Drawing.Color.Transparent
        Me.Fase13.Images.SetKeyName(0, "")
        Me.Fase13.Images.SetKeyName(1, "")
        Me.Fase13.Images.SetKeyName(2, "")
        Me.Fase13.Images.SetKeyName(3, "")
        Me.Fase13.Images.SetKeyName(4, "")
        Me.Fase13.Images.SetKeyName(5, "")
        Me.Fase13.Images.SetKeyName(6, "")
        Me.Fase13.Images.SetKeyName(7, "")
        Me.Fase13.Images.SetKeyName(8, "")
        Me.Fase13.Images.SetKeyName(9, "")
        Me.Fase13.Images.SetKeyName(10, "")
        Me.Fase13.Images.SetKeyName(11, "")
        Me.Fase13.Images.SetKeyName(12, "")
        Me.Fase13.Images.SetKeyName(13, "")
        Me.Fase13.Images.SetKeyName(14, "")
        Me.Fase13.Images.SetKeyName(15, "")
        Me.Fase13.Images.SetKeyName(16, "")
        Me.Fase13.Images.SetKeyName(17, "")
        Me.Fase13.Images.SetKeyName(18, "")
        Me.Fase13.Images.SetKeyName(19, "")
        Me.Fase13.Images.SetKeyName(20, "")
        Me.Fase13.Images.SetKeyName(21, "")
        Me.Fase13.Images.SetKeyName(22, "")
        Me.Fase13.Images.SetKeyName(23, "")
        Me.Fase13.Images.SetKeyName(24, "")
        Me.Fase13.Images.SetKeyName(25, "")
        Me.Fase13.Images.SetKeyName(26, "")
        Me.Fase13.Images.SetKeyName(27, "")
        Me.Fase13.Images.SetKeyName(28, "")
        Me.Fase13.Images.SetKeyName(29, "")
        Me.Fase13.Images.SetKeyName(30, "")
        Me.Fase13.Images.SetKeyName(31, "")
        '
        'Fase14
        '
        Me.Fase14.ImageStream = CType(resources.GetObject("Fase14.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.Fase14.TransparentColor = System.Drawing.Color.Transparent
        Me.Fase14.Images.SetKeyName(0, "")
        Me.Fase14.Images.SetKeyName(1, "")
        Me.Fase14.Images.SetKeyName(2, "")
        Me.Fase14.Images.SetKeyName(3, "")
        Me.Fase14.Images.SetKeyName(4, "")
        Me.Fase14.Images.SetKeyName(5, "")
        Me.Fase14.Images.SetKeyName(6, "")
        Me.Fase14.Images.SetKeyName(7, "")
        Me.Fase14.Images.SetKeyName(8, "")
        Me.Fase14.Images.SetKeyName(9, "")
        Me.Fase14.Images.SetKeyName(10, "")
        Me.Fase14.Images.SetKeyName(11, "")
        Me.Fase14.Images.SetKeyName(12, "")
        Me.Fase14.Images.SetKeyName(13, "")
        Me.Fase14.Images.SetKeyName(14, "")
        Me.Fase14.Images.SetKeyName(15, "")
        Me.Fase14.Images.SetKeyName(16, "")
        Me.Fase14.Images.SetKeyName(17, "")
        Me.Fase14.Images.SetKeyName(18, "")
        Me.Fase14.Images.SetKeyName(19, "")
        Me.Fase14.Images.SetKeyName(20, "")
        Me.Fase14.Images.SetKeyName(21, "")
        Me.Fase14.Images.SetKeyName(22, "")
        Me.Fase14.Images.SetKeyName(23, "")
        Me.Fase14.Images.SetKeyName(24, "")
        Me.Fase14.Images.SetKeyName(25, "")
        Me.Fase14.Images.SetKeyName(26, "")
        Me.Fase14.Images.SetKeyName(27, "")
        Me.Fase14.Images.SetKeyName(28, "")
        Me.Fase14.Images.SetKeyName(29, "")
        Me.Fase14.Images.SetKeyName(30, "")
        Me.Fase14.Images.SetKeyName(31, "")
        '
        'Fase15
        '
        Me.Fase15.ImageStream = CType(resources.GetObject("Fase15.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.Fase15.TransparentColor = System.Drawing.Color.Transparent
        Me.Fase15.Images.SetKeyName(0, "")
        Me.Fase15.Images.SetKeyName(1, "")
        Me.Fase15.Images.SetKeyName(2, "")
        Me.Fase15.Images.SetKeyName(3, "")
        Me.Fase15.Images.SetKeyName(4, "")
        Me.Fase15.Images.SetKeyName(5, "")
        Me.Fase15.Images.SetKeyName(6, "")
        Me.Fase15.Images.SetKeyName(7, "")
        Me.Fase15.Images.SetKeyName(8, "")
        Me.Fase15.Images.SetKeyName(9, "")
        Me.Fase15.Images.SetKeyName(10, "")
        Me.Fase15.Images.SetKeyName(11, "")
        Me.Fase15.Images.SetKeyName(12, "")
        Me.Fase15.Images.SetKeyName(13, "")
        Me.Fase15.Images.SetKeyName(14, "")
        Me.Fase15.Images.SetKeyName(15, "")
        Me.Fase15.Images.SetKeyName(16, "")
        Me.Fase15.Images.SetKeyName(17, "")
        Me.Fase15.Images.SetKeyName(18, "")
        Me.Fase15.Images.SetKeyName(19, "")
        Me.Fase15.Images.SetKeyName(20, "")
        Me.Fase15.Images.SetKeyName(21, "")
        Me.Fase15.Images.SetKeyName(22, "")
        Me.Fase15.Images.SetKeyName(23, "")
        Me.Fase15.Images.SetKeyName(24, "")
        Me.Fase15.Images.SetKeyName(25, "")
        Me.Fase15.Images.SetKeyName(26, "")
        Me.Fase15.Images.SetKeyName(27, "")
        Me.Fase15.Images.SetKeyName(28, "")
        Me.Fase15.Images.SetKeyName(29, "")
        Me.Fase15.Images.SetKeyName(30, "")
        Me.Fase15.Images.SetKeyName(31, "")
        '
        'Fase16
        '
        Me.Fase16.ImageStream = CType(resources.GetObject("Fase16.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.Fase16.TransparentColor = System.Drawing.Color.Transparent
        Me.Fase16.Images.SetKeyName(0, "")
        Me.Fase16.Images.SetKeyName(1, "")
        Me.Fase16.Images.SetKeyName(2, "")
        Me.Fase16.Images.SetKeyName(3, "")
        Me.Fase16.Images.SetKeyName(4, "")
        Me.Fase16.Images.SetKeyName(5, "")
        Me.Fase16.Images.SetKeyName(6, "")
        Me.Fase16.Images.SetKeyName(7, "")
        Me.Fase16.Images.SetKeyName(8, "")
        Me.Fase16.Images.SetKeyName(9, "")
        Me.Fase16.Images.SetKeyName(10, "")
        Me.Fase16.Images.SetKeyName(11, "")
        Me.Fase16.Images.SetKeyName(12, "")
        Me.Fase16.Images.SetKeyName(13, "")
        Me.Fase16.Images.SetKeyName(14, "")
        Me.Fase16.Images.SetKeyName(15, "")
        Me.Fase16.Images.SetKeyName(16, "")
        Me.Fase16.Images.SetKeyName(17, "")
        Me.Fase16.Images.SetKeyName(18, "")
        Me.Fase16.Images.SetKeyName(19, "")
        Me.Fase16.Images.SetKeyName(20, "")
        Me.Fase16.Images.SetKeyName(21, "")
        Me.Fase16.Images.SetKeyName(22, "")
        Me.Fase16.Images.SetKeyName(23, "")
        Me.Fase16.Images.SetKeyName(24, "")
        Me.Fase16.Images.SetKeyName(25, "")
        Me.Fase16.Images.SetKeyName(26, "")
        Me.Fase16.Images.SetKeyName(27, "")
        Me.Fase16.Images.SetKeyName(28, "")
        Me.Fase16.Images.SetKeyName(29, "")
        Me.Fase16.Images.SetKeyName(30, "")
        Me.Fase16.Images.SetKeyName(31, "")
        '
        'Fase17
        '
        Me.Fase17.ImageStream = CType(resources.GetObject("Fase17.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.Fase17.TransparentColor = System.Drawing.Color.Transparent
        Me.Fase17.Images.SetKeyName(0, "")
        Me.Fase17.Images.SetKeyName(1, "")
        Me.Fase17.Images.SetKeyName(2, "")
        Me.Fase17.Images.SetKeyName(3, "")
        Me.Fase17.Images.SetKeyName(4, "")
        Me.Fase17.Images.SetKeyName(5, "")
        Me.Fase17.Images.SetKeyName(6, "")
        Me.Fase17.Images.SetKeyName(7, "")
        Me.Fase17.Images.SetKeyName(8, "")
        Me.Fase17.Images.SetKeyName(9, "")
        Me.Fase17.Images.SetKeyName(10, "")
        Me.Fase17.Images.SetKeyName(11, "")
        Me.Fase17.Images.SetKeyName(12, "")
        Me.Fase17.Images.SetKeyName(13, "")
        Me.Fase17.Images.SetKeyName(14, "")
        Me.Fase17.Images.SetKeyName(15, "")
        Me.Fase17.Images.SetKeyName(16, "")
        Me.Fase17.Images.SetKeyName(17, "")
        Me.Fase17.Images.SetKeyName(18, "")
        Me.Fase17.Images.SetKeyName(19, "")
        Me.Fase17.Images.SetKeyName(20, "")
        Me.Fase17.Images.SetKeyName(21, "")
        Me.Fase17.Images.SetKeyName(22, "")
        Me.Fase17.Images.SetKeyName(23, "")
        Me.Fase17.Images.SetKeyName(24, "")
        Me.Fase17.Images.SetKeyName(25, "")
        Me.Fase17.Images.SetKeyName(26, "")
        Me.Fase17.Images.SetKeyName(27, "")
        Me.Fase17.Images.SetKeyName(28, "")
        Me.Fase17.Images.SetKeyName(29, "")
        Me.Fase17.Images.SetKeyName(30, "")
        Me.Fase17.Images.SetKeyName(31, "")
        '
        'Puntos1
        '
        Me.Puntos1.BackColor = System.Drawing.Color.Black
        Me.Puntos1.Enabled = False
        Me.Puntos1.Location = New System.Drawing.Point(400, 43)
        Me.Puntos1.Name = "Puntos1"
        Me.Puntos1.Size = New System.Drawing.Size(15, 15)
        Me.Puntos1.TabIndex = 89
        Me.Puntos1.TabStop = False
        '
        'Puntos2
        '
        Me.Puntos2.BackColor = System.Drawing.Color.Black
        Me.Puntos2.Enabled = False
        Me.Puntos2.Location = New System.Drawing.Point(384, 43)
        Me.Puntos2.Name = "Puntos2"
        Me.Puntos2.Size = New System.Drawing.Size(15, 15)
        Me.Puntos2.TabIndex = 90
        Me.Puntos2.TabStop = False
        '
        'Puntos4
        '
        Me.Puntos4.BackColor = System.Drawing.Color.Black
        Me.Puntos4.Enabled = False
        Me.Puntos4.Location = New System.Drawing.Point(352, 43)
        Me.Puntos4.Name = "Puntos4"
        Me.Puntos4.Size = New System.Drawing.Size(15, 15)
        Me.Puntos4.TabIndex = 92
        Me.Puntos4.TabStop = False
        '
        'Puntos3
        '
        Me.Puntos3.BackColor = System.Drawing.Color.Black
        Me.Puntos3.Enabled = False
        Me.Puntos3.Location = New System.Drawing.Point(368, 43)
        Me.Puntos3.Name = "Puntos3"
        Me.Puntos3.Size = New System.Drawing.Size(15, 15)
        Me.Puntos3.TabIndex = 91
        Me.Puntos3.TabStop = False
        '
        'Puntos5
        '
        Me.Puntos5.BackColor = System.Drawing.Color.Black
        Me.Puntos5.Enabled = False
        Me.Puntos5.Location = New System.Drawing.Point(336, 43)
        Me.Puntos5.Name = "Puntos5"
        Me.Puntos5.Size = New System.Drawing.Size(15, 15)
        Me.Puntos5.TabIndex = 93
        Me.Puntos5.TabStop = False
        '
        'Puntos6
        '
        Me.Puntos6.BackColor = System.Drawing.Color.Black
        Me.Puntos6.Enabled = False
        Me.Puntos6.Location = New System.Drawing.Point(320, 43)
        Me.Puntos6.Name = "Puntos6"
        Me.Puntos6.Size = New System.Drawing.Size(15, 15)
        Me.Puntos6.TabIndex = 94
        Me.Puntos6.TabStop = False
        '
        'numeros
        '
        Me.numeros.ImageStream = CType(resources.GetObject("numeros.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.numeros.TransparentColor = System.Drawing.Color.Transparent
        Me.numeros.Images.SetKeyName(0, "")
        Me.numeros.Images.SetKeyName(1, "")
        Me.numeros.Images.SetKeyName(2, "")
        Me.numeros.Images.SetKeyName(3, "")
        Me.numeros.Images.SetKeyName(4, "")
        Me.numeros.Images.SetKeyName(5, "")
        Me.numeros.Images.SetKeyName(6, "")
        Me.numeros.Images.SetKeyName(7, "")
        Me.numeros.Images.SetKeyName(8, "")
        Me.numeros.Images.SetKeyName(9, "")
        '
        'vida4
        '
        Me.vida4.Image = CType(resources.GetObject("vida4.Image"), System.Drawing.Image)
        Me.vida4.Location = New System.Drawing.Point(577, 31)
        Me.vida4.Name = "vida4"
        Me.vida4.Size = New System.Drawing.Size(15, 16)
        Me.vida4.TabIndex = 95
        Me.vida4.TabStop = False
        Me.vida4.Visible = False
        '
        'vida5
        '
        Me.vida5.Image = CType(resources.GetObject("vida5.Image"), System.Drawing.Image)
        Me.vida5.Location = New System.Drawing.Point(602, 31)
        Me.vida5.Name = "vida5"
        Me.vida5.Size = New System.Drawing.Size(15, 16)
        Me.vida5.TabIndex = 96
        Me.vida5.TabStop = False
        Me.vida5.Visible = False
        '
        'vida6
        '
        Me.vida6.Image = CType(resources.GetObject("vida6.Image"), System.Drawing.Image)
        Me.vida6.Location = New System.Drawing.Point(626, 31)
        Me.vida6.Name = "vida6"
        Me.vida6.Size = New System.Drawing.Size(15, 16)
        Me.vida6.TabIndex = 97
        Me.vida6.TabStop = False
        Me.vida6.Visible = False
        '
        'vida7
        '
        Me.vida7.Image = CType(resources.GetObject("vida7.Image"), System.Drawing.Image)
        Me.vida7.Location = New System.Drawing.Point(650, 31)
        Me.vida7.Name = "vida7"
        Me.vida7.Size = New System.Drawing.Size(15, 16)
        Me.vida7.TabIndex = 98
        Me.vida7.TabStop = False
        Me.vida7.Visible = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.ForeColor = System.Drawing.Color.Coral
        Me.Label1.Location = New System.Drawing.Point(652, 5)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(106, 13)
        Me.Label1.TabIndex = 99
        Me.Label1.Text = "Revised March 2009"
        '
        'FormJuego
        '
        Me.BackColor = System.Drawing.Color.Black
        Me.CausesValidation = False
        Me.ClientSize = New System.Drawing.Size(794, 575)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.vida7)
        Me.Controls.Add(Me.vida6)
        Me.Controls.Add(Me.vida5)
        Me.Controls.Add(Me.vida4)
        Me.Controls.Add(Me.Puntos6)
        Me.Controls.Add(Me.Puntos5)
        Me.Controls.Add(Me.Puntos4)
        Me.Controls.Add(Me.Puntos3)
        Me.Controls.Add(Me.Puntos2)
        Me.Controls.Add(Me.Puntos1)
        Me.Controls.Add(Me.vida3)
        Me.Controls.Add(Me.vida2)
        Me.Controls.Add(Me.vida1)
        Me.Controls.Add(Me.PictureBox10)
        Me.Controls.Add(Me.PictureBox8)
        Me.Controls.Add(Me.PictureBox5)
        Me.Controls.Add(Me.PictureBox4)
        Me.Controls.Add(Me.PictureBox3)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.interface2)
        Me.Controls.Add(Me.INTERFACE1)
        Me.Controls.Add(Me.txtobjeto)
        Me.Controls.Add(Me.y)
        Me.Controls.Add(Me.BruceEnergia)
        Me.Controls.Add(Me.SumoEnergia)
        Me.Controls.Add(Me.NinjaEnergia)
        Me.Controls.Add(Me.Decorado32)
        Me.Controls.Add(Me.Decorado31)
        Me.Controls.Add(Me.Decorado30)
        Me.Controls.Add(Me.Decorado26)
        Me.Controls.Add(Me.Decorado27)
        Me.Controls.Add(Me.Decorado28)
        Me.Controls.Add(Me.Decorado29)
        Me.Controls.Add(Me.Decorado25)
        Me.Controls.Add(Me.Decorado24)
        Me.Controls.Add(Me.Decorado23)
        Me.Controls.Add(Me.Decorado22)
        Me.Controls.Add(Me.Decorado21)
        Me.Controls.Add(Me.Decorado17)
        Me.Controls.Add(Me.Decorado18)
        Me.Controls.Add(Me.Decorado19)
        Me.Controls.Add(Me.Decorado20)
        Me.Controls.Add(Me.Decorado16)
        Me.Controls.Add(Me.Decorado15)
        Me.Controls.Add(Me.Decorado14)
        Me.Controls.Add(Me.Decorado10)
        Me.Controls.Add(Me.Decorado11)
        Me.Controls.Add(Me.Decorado12)
        Me.Controls.Add(Me.Decorado13)
        Me.Controls.Add(Me.Decorado9)
        Me.Controls.Add(Me.Decorado8)
        Me.Controls.Add(Me.Decorado7)
        Me.Controls.Add(Me.Decorado6)
        Me.Controls.Add(Me.Decorado5)
        Me.Controls.Add(Me.Decorado1)
        Me.Controls.Add(Me.Decorado2)
        Me.Controls.Add(Me.Decorado3)
        Me.Controls.Add(Me.Decorado4)
        Me.Controls.Add(Me.x)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.PictureBox7)
        Me.Controls.Add(Me.PictureBox6)
        Me.Controls.Add(Me.PictureBox9)
        Me.Cursor = System.Windows.Forms.Cursors.No
        Me.Enabled = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimumSize = New System.Drawing.Size(640, 480)
        Me.Name = "FormJuego"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.Text = "Super Bruce Pc Remake by QuaraTra"
        Me.TopMost = True
        Me.TransparencyKey = System.Drawing.Color.Magenta
        CType(Me.Decorado1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Decorado2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Decorado3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Decorado4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Decorado5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Decorado7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Decorado8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Decorado6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Decorado9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Decorado16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Decorado15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Decorado14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Decorado10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Decorado11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Decorado12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Decorado13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Decorado32, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Decorado31, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Decorado30, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Decorado26, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Decorado27, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Decorado28, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Decorado29, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Decorado25, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Decorado24, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Decorado23, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Decorado22, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Decorado21, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Decorado17, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Decorado18, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Decorado19, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Decorado20, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NinjaEnergia, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SumoEnergia, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BruceEnergia, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.INTERFACE1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.interface2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.vida1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.vida2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.vida3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Puntos1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Puntos2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Puntos4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Puntos3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Puntos5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Puntos6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.vida4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.vida5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.vida6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.vida7, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region
End Class
