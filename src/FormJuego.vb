' Defines the main game window as a Windows Forms form and keeps all of its state in instance
' fields: image lists, bitmaps and images, designer picture boxes and labels, and parallel sets of
' position, facing, airborne, knockout and energy values for Bruce, Ninja and Sumo. Main starts
' the program by running the form's default instance, which constructs it. Construction runs the
' base form and the field initializers first, then builds the two helper objects with a reference
' to this form, and only then calls InitializeComponent to create the designer controls. Dispose
' releases the designer's component container.
Partial Public Class FormJuego
  Inherits System.Windows.Forms.Form
  ''' <summary>
  ''' Created in the constructor with this form passed in, before InitializeComponent runs, so any
  ''' designer control field it reads at that moment is still Nothing.
  ''' </summary>
  Private MyControlArray As AddFarolas
  Private MyControlArrayObjetos As ObjetosMovi
  Private pantallascargadas As Short = 0
  Private Lbichofinal As Short
  Private VidaBichoFinal As Short
  Private Tbichofinal As Short
  Private KObichofinal As Boolean
  Private Ltopebichofinal As Boolean
  Private Ttopebichofinal As Boolean
  Private miVidaExtra As Boolean
  Private ContBichoFinal As Short
  ''' <summary>
  ''' Five groups with the same five-field layout, one per numbered roller. In each group the first
  ''' field is a Single and can hold fractional amounts, while the Short fields hold whole numbers
  ''' from -32768 to 32767.
  ''' </summary>
  Private lrodillo As Single = 0
  Private ltrodillo As Short = 0
  Private ctarodillo As Short = 0
  Private Rodillo_EST As Boolean
  Private RodilloAni As Short
  Private lrodillo2 As Single = 0
  Private ltrodillo2 As Short = 0
  Private ctarodillo2 As Short = 0
  Private rodillo2_EST As Boolean
  Private rodillo2Ani As Short
  Private lRodillo3 As Single = 0
  Private ltRodillo3 As Short = 0
  Private ctaRodillo3 As Short = 0
  Private Rodillo3_EST As Boolean
  Private Rodillo3Ani As Short
  Private lRodillo4 As Single = 0
  Private ltRodillo4 As Short = 0
  Private ctaRodillo4 As Short = 0
  Private Rodillo4_EST As Boolean
  Private Rodillo4Ani As Short
  Private lrodillo5 As Single = 0
  Private ltrodillo5 As Short = 0
  Private ctarodillo5 As Short = 0
  Private rodillo5_EST As Boolean
  Private rodillo5Ani As Short
  Private BichoFinalMuerto As Boolean
  Private corte1 As Bitmap
  Private corte2 As Bitmap
  Private fuego0 As Bitmap
  Private fuego1 As Bitmap
  Private fuego2 As Bitmap
  Private fuego3 As Bitmap
  Private fuego4 As Bitmap
  Private laser1 As Bitmap
  Private laser2 As Bitmap
  Private laser3 As Bitmap
  Private bichos1 As Bitmap
  Private bichos2 As Bitmap
  Private bola1 As Bitmap
  Friend WithEvents vida4 As System.Windows.Forms.PictureBox
  Friend WithEvents vida5 As System.Windows.Forms.PictureBox
  Friend WithEvents vida6 As System.Windows.Forms.PictureBox
  Friend WithEvents vida7 As System.Windows.Forms.PictureBox
  Private bola2 As Bitmap
  Friend WithEvents Label1 As System.Windows.Forms.Label
  ''' <summary>
  ''' Integer rather than Short, so it can hold values above 32767 without overflowing.
  ''' </summary>
  Private TimeRelay As Integer

  ''' <summary>
  ''' Windows Forms needs a single-threaded apartment on the UI thread, for the clipboard, drag and
  ''' drop and common dialogs such as the FontDialog declared below.
  ''' </summary>
  <STAThread()> _
  Public Shared Sub Main()
    ' Reading My.Forms.FormJuego creates the default instance the first time, which runs New.
    ' Application.Run then blocks until that form closes.
    Application.Run(My.Forms.FormJuego)
  End Sub

#Region " Código generado por el Diseñador de Windows Forms "

  ''' <summary>
  ''' In Visual Basic, the field initializers run right after MyBase.New. So APPpath, the screen
  ''' size, the points and lives values and addfarola are already set before the two helper objects
  ''' are built here.
  ''' </summary>
  Public Sub New()
    MyBase.New()
    MyControlArray = New AddFarolas(Me)
    ' InitializeComponent comes after both helpers, so the helpers get the form before its
    ' controls and image lists exist.
    MyControlArrayObjetos = New ObjetosMovi(Me)
    InitializeComponent()
  End Sub

  ''' <summary>
  ''' Components are disposed only when disposing is True, meaning a call from Dispose() and not
  ''' from the finalizer. The base class is disposed in both cases.
  ''' </summary>
  Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
    If disposing Then
      If Not (components Is Nothing) Then
        components.Dispose()
      End If
    End If
    MyBase.Dispose(disposing)
  End Sub

  'Requerido por el Diseñador de Windows Forms
  Private components As System.ComponentModel.IContainer

  ''' <summary>
  ''' ImageLists declared WithEvents, so handlers can attach to them through a Handles clause.
  ''' </summary>
  Friend WithEvents SpriteNinja As System.Windows.Forms.ImageList
  Friend WithEvents SpriteBruce As System.Windows.Forms.ImageList
  Friend WithEvents farolillos As System.Windows.Forms.ImageList
  Friend WithEvents SpriteSumo As System.Windows.Forms.ImageList
  Friend WithEvents Fase1 As System.Windows.Forms.ImageList

  ''' <summary>
  ''' Decorado fields are declared out of order. Among those declared here, the numbering runs 1 to
  ''' 8, 10 to 17 and 21 to 28, and skips 9 and 18 to 20.
  ''' </summary>
  Private WithEvents Decorado2 As System.Windows.Forms.PictureBox
  Private WithEvents Decorado3 As System.Windows.Forms.PictureBox
  Private WithEvents Decorado4 As System.Windows.Forms.PictureBox
  Private WithEvents Decorado5 As System.Windows.Forms.PictureBox
  Private WithEvents Decorado7 As System.Windows.Forms.PictureBox
  Private WithEvents Decorado8 As System.Windows.Forms.PictureBox
  Private WithEvents Decorado6 As System.Windows.Forms.PictureBox
  Private WithEvents Decorado1 As System.Windows.Forms.PictureBox
  Private WithEvents Decorado16 As System.Windows.Forms.PictureBox
  Private WithEvents Decorado15 As System.Windows.Forms.PictureBox
  Private WithEvents Decorado14 As System.Windows.Forms.PictureBox
  Private WithEvents Decorado10 As System.Windows.Forms.PictureBox
  Private WithEvents Decorado11 As System.Windows.Forms.PictureBox
  Private WithEvents Decorado12 As System.Windows.Forms.PictureBox
  Private WithEvents Decorado13 As System.Windows.Forms.PictureBox
  Private WithEvents Decorado26 As System.Windows.Forms.PictureBox
  Private WithEvents Decorado27 As System.Windows.Forms.PictureBox
  Private WithEvents Decorado28 As System.Windows.Forms.PictureBox
  Private WithEvents Decorado25 As System.Windows.Forms.PictureBox
  Private WithEvents Decorado24 As System.Windows.Forms.PictureBox
  Private WithEvents Decorado23 As System.Windows.Forms.PictureBox
  Private WithEvents Decorado22 As System.Windows.Forms.PictureBox
  Private WithEvents Decorado21 As System.Windows.Forms.PictureBox
  Private WithEvents Decorado17 As System.Windows.Forms.PictureBox
  ''' <summary>
  ''' The only Timer declared here. Because it is WithEvents, a Tick handler can attach to it with
  ''' Handles TOBJETOS.Tick.
  ''' </summary>
  Friend WithEvents TOBJETOS As System.Windows.Forms.Timer

  ''' <summary>
  ''' Plain fields with no initializer start at 0 or False when the form is constructed.
  ''' </summary>
  Private CuentaFarolas As Short
  Private FASE As Short
  Private TimeObjArray As Short
  Private der As Boolean
  Private abj As Boolean
  Private arr As Boolean
  Private izq As Boolean
  Private keyoff As Boolean
  Private moveBruce As Short
  Private patada As Boolean
  Private dondeestaba As Short
  Friend WithEvents NinjaEnergia As System.Windows.Forms.PictureBox
  Friend WithEvents SumoEnergia As System.Windows.Forms.PictureBox
  ''' <summary>
  ''' Inside this class the names y and x refer to these two Labels, so a local variable named x or
  ''' y hides them within its method.
  ''' </summary>
  Friend WithEvents y As System.Windows.Forms.Label
  Friend WithEvents x As System.Windows.Forms.Label
  Friend WithEvents txtobjeto As System.Windows.Forms.Label
  Private Lbruce As Short
  Private Tbruce As Short
  Private Lninja As Short
  Private Tninja As Short
  Private Lsumo As Short
  Private Tsumo As Short
  Private BruceImage As Image
  Private NinjaImage As Image
  Private SumoImage As Image
  ''' <summary>
  ''' Long is 64-bit, unlike the surrounding Short fields.
  ''' </summary>
  Private zona As Long
  Private GoActivo As Boolean
  Private BruceSalta As Short
  Private BruceenAire As Boolean
  Friend WithEvents INTERFACE1 As System.Windows.Forms.PictureBox
  ''' <summary>
  ''' The program's folder with its trailing separator, so file names can be appended directly. For
  ''' example, "C:\Juego\" under Windows and "/juego/" under Mono.
  ''' </summary>
  Private APPpath As String = AppDomain.CurrentDomain.BaseDirectory.TrimEnd(IO.Path.DirectorySeparatorChar) & IO.Path.DirectorySeparatorChar
  Private ctObjeto As Short
  Private BruceenBarra As Boolean
  Private NinjaenAire As Boolean
  Private SumoenAire As Boolean
  Private BruceMEscalera As Short
  Private SumoMEscalera As Short
  Private MoveNinja As Short
  Private MoveSumo As Short
  Private KOsumo As Boolean
  Friend WithEvents interface2 As System.Windows.Forms.PictureBox
  Private bruceFlip As Boolean
  Private NinjaFlip As Boolean
  Private SumoFlip As Boolean
  Private SumoBajar As Boolean
  Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
  Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
  Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
  Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
  Friend WithEvents PictureBox5 As System.Windows.Forms.PictureBox
  Friend WithEvents PictureBox6 As System.Windows.Forms.PictureBox
  Friend WithEvents PictureBox7 As System.Windows.Forms.PictureBox
  Friend WithEvents PictureBox8 As System.Windows.Forms.PictureBox
  Friend WithEvents PictureBox9 As System.Windows.Forms.PictureBox
  ''' <summary>
  ''' hostimage and HostImage2 through HostImage32 make 32 image fields. Visual Basic is
  ''' case-insensitive, so the lowercase first name does not create a separate identifier.
  ''' </summary>
  Private hostimage As Image
  Private HostImage2 As Image
  Private HostImage3 As Image
  Private HostImage4 As Image
  Private HostImage5 As Image
  Private HostImage6 As Image
  Private HostImage7 As Image
  Private HostImage8 As Image
  Private HostImage9 As Image
  Private HostImage10 As Image
  Private HostImage11 As Image
  Private HostImage12 As Image
  Private HostImage13 As Image
  Private HostImage14 As Image
  Private HostImage15 As Image
  Private HostImage16 As Image
  Private HostImage17 As Image
  Private HostImage18 As Image
  Private HostImage19 As Image
  Private HostImage20 As Image
  Private HostImage21 As Image
  Private HostImage22 As Image
  Private HostImage23 As Image
  Private HostImage24 As Image
  Private HostImage25 As Image
  Private HostImage26 As Image
  Private HostImage27 As Image
  Private HostImage28 As Image
  Private HostImage29 As Image
  Private HostImage30 As Image
  Private HostImage31 As Image
  Private HostImage32 As Image
  ''' <summary>
  ''' Constructed by its initializer during object construction, before the constructor body runs.
  ''' It is separate from the two helpers built in New.
  ''' </summary>
  Private addfarola As New Farolas
  Friend WithEvents BruceEnergia As System.Windows.Forms.PictureBox
  Private TodaPantalla As Boolean
  Private punho As Boolean
  Private TempPunho As Short
  Private punhoOFF As Boolean
  Private lsumoTEMP As Short
  Private lninjaTEMP As Short
  Private KOninja As Boolean
  Private EnergyNinja As Short
  Private EnergySumo As Short
  Private EnergyBruce As Short
  Private NinjaMuerto As Boolean
  Private NinjaResucitar As Short
  Private SumoMuerto As Boolean
  Private SumoResucitar As Short
  Private TempoNinja As Short
  Private KoBruce As Boolean
  Private NinjaGolpe As Boolean
  Private BruceResucitar As Short
  Private TempoSumo As Short
  Private SumoGolpe As Boolean
  Private TempSumoFlip As Boolean
  Friend WithEvents PictureBox10 As System.Windows.Forms.PictureBox
  Friend WithEvents Fase2 As System.Windows.Forms.ImageList
  Friend WithEvents Fase3 As System.Windows.Forms.ImageList
  Friend WithEvents Fase4 As System.Windows.Forms.ImageList
  Private FaseSalida As Short
  ''' <summary>
  ''' Read once, when the form is constructed, so later display changes are not picked up. The
  ''' Integer bound is narrowed to Short: 1920 fits, but a width above 32767 would raise an
  ''' OverflowException and abort construction.
  ''' </summary>
  Private ResolucionWidth As Short = Screen.PrimaryScreen.Bounds.Width
  Private ResolucionHeight As Short = Screen.PrimaryScreen.Bounds.Height
  Private TEmpTuboEnergia As Short
  ''' <summary>
  ''' Starts at 100000, which is beyond the Short range, so this field and the two after it are
  ''' Integer.
  ''' </summary>
  Private Spuntos As Integer = 100000
  Private GrabaPuntos As Integer = 0
  Private ultimospuntos As Integer
  Friend WithEvents FontDialog1 As System.Windows.Forms.FontDialog
  ''' <summary>
  ''' Starts at 1 rather than 0.
  ''' </summary>
  Private SonarCancion As Short = 1
  Private GameOver As Boolean
  Private GameOverActivo As Boolean
  Private movepatada As Short
  Private Ctatemp As Short
  Friend WithEvents Fase5 As System.Windows.Forms.ImageList
  Friend WithEvents Fase6 As System.Windows.Forms.ImageList
  Friend WithEvents Fase7 As System.Windows.Forms.ImageList
  Friend WithEvents Fase8 As System.Windows.Forms.ImageList
  Friend WithEvents Fase9 As System.Windows.Forms.ImageList
  Friend WithEvents Fase10 As System.Windows.Forms.ImageList
  Friend WithEvents Fase11 As System.Windows.Forms.ImageList
  Friend WithEvents Fase12 As System.Windows.Forms.ImageList
  Friend WithEvents Fase13 As System.Windows.Forms.ImageList
  Friend WithEvents Fase14 As System.Windows.Forms.ImageList
  Friend WithEvents Fase15 As System.Windows.Forms.ImageList
  Friend WithEvents Fase16 As System.Windows.Forms.ImageList
  Friend WithEvents Fase17 As System.Windows.Forms.ImageList
  ''' <summary>
  ''' SFASE sits alongside FASE and FaseSalida. All three are Short and have no initializer.
  ''' </summary>
  Private SFASE As Short
  Private FarolasCogidas As Short
  Private objetospintados As Boolean
  Private ObjetosaPintar As Short
  Private Pestadopuente As Short
  Private ActivarFuego As Short
  Friend WithEvents Puntos1 As System.Windows.Forms.PictureBox
  Friend WithEvents Puntos2 As System.Windows.Forms.PictureBox
  Friend WithEvents Puntos4 As System.Windows.Forms.PictureBox
  Friend WithEvents Puntos3 As System.Windows.Forms.PictureBox
  Friend WithEvents Puntos5 As System.Windows.Forms.PictureBox
  Friend WithEvents Puntos6 As System.Windows.Forms.PictureBox
  Friend WithEvents numeros As System.Windows.Forms.ImageList
  Friend WithEvents vida1 As System.Windows.Forms.PictureBox
  Friend WithEvents vida2 As System.Windows.Forms.PictureBox
  Friend WithEvents vida3 As System.Windows.Forms.PictureBox
  ''' <summary>
  ''' Starts at 3. Seven vida picture boxes are declared in this class.
  ''' </summary>
  Private Vidas As Short = 3
  Private BrucePosX As Short
  Private BrucePosY As Short
  Private NinjaPosX As Short
  Private NinjaPosY As Short
  Private SumoPosX As Short
  Private SumoPosY As Short
  ''' <summary>
  ''' The explicit False matches the default a Boolean field would have anyway.
  ''' </summary>
  Private BruceResucitado As Boolean = False
  ''' <summary>
  ''' Typed as an ImageList, so it can refer to any one of the Fase image lists declared above, or
  ''' be Nothing.
  ''' </summary>
  Private ultimaFaseCargada As System.Windows.Forms.ImageList
  Private UltCancion As Short
  Private IniciandoJuego As Boolean
  Private cancion As MidiFile
  Private TestCancion As Short
  Private HistoriaCargada As Boolean
  ''' <summary>
  ''' TempDecorado and TempDecorado2 through TempDecorado32 make 32 image fields, the same count as
  ''' the hostimage set above.
  ''' </summary>
  Private TempDecorado As Image
  Private TempDecorado2 As Image
  Private TempDecorado3 As Image
  Private TempDecorado4 As Image
  Private TempDecorado5 As Image
  Private TempDecorado6 As Image
  Private TempDecorado7 As Image
  Private TempDecorado8 As Image
  Private TempDecorado9 As Image
  Private TempDecorado10 As Image
  Private TempDecorado11 As Image
  Private TempDecorado12 As Image
  Private TempDecorado13 As Image
  Private TempDecorado14 As Image
  Private TempDecorado15 As Image
  Private TempDecorado16 As Image
  Private TempDecorado17 As Image
  Private TempDecorado18 As Image
  Private TempDecorado19 As Image
  Private TempDecorado20 As Image
  Private TempDecorado21 As Image
  Private TempDecorado22 As Image
  Private TempDecorado23 As Image
  Private TempDecorado24 As Image
  Private TempDecorado25 As Image
  Private TempDecorado26 As Image
  Private TempDecorado27 As Image
  Private TempDecorado28 As Image
  Private TempDecorado29 As Image
  Private TempDecorado30 As Image
  Private TempDecorado31 As Image
  Private TempDecorado32 As Image
#End Region

End Class
