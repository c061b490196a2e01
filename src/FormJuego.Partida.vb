' Runs a game session on the form: it starts a new game, loads stage artwork into the 32 Decorado
' tiles, turns key presses into movement and attack flags, and animates ladder climbing and spike
' hits. iniciarJUEGO resets the shared counters and flags, lazily loads the sprite bitmaps, moves
' to stage 1 through NuevaPantalla, snapshots the tile images, and only then starts the TempGAME
' and TOBJETOS timers. cargarFase and CargarHostimage work as a pair: the HostImage fields keep
' the backgrounds from the previous load so they can be disposed after new ones replace them. FASE
' decides the stage path: below 18 the stage comes from an ImageList, 18 to 20 load bitmaps from
' disk, and 21 loads the ending.
Partial Public Class FormJuego
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Sets up the tiles, the objects and the snapshot for the current FASE; FaseX is stored in
    ''' ultimaFaseCargada for later use.
    ''' </summary>
    Private Sub cargarFase(ByVal FaseX As ImageList)
        ultimaFaseCargada = FaseX
        ' Ordinary stages need at least 32 images in FaseX. Decorado1 to 16 take images 16 to 31,
        ' and Decorado17 to 32 take images 0 to 15, so the list's second half fills the first tile
        ' block. For example, Decorado1 gets image 16 and Decorado17 gets image 0.
        If FASE < 18 Then
            Decorado1.BackgroundImage = FaseX.Images(16)
            Decorado2.BackgroundImage = FaseX.Images(17)
            Decorado3.BackgroundImage = FaseX.Images(18)
            Decorado4.BackgroundImage = FaseX.Images(19)
            Decorado5.BackgroundImage = FaseX.Images(20)
            Decorado6.BackgroundImage = FaseX.Images(21)
            Decorado7.BackgroundImage = FaseX.Images(22)
            Decorado8.BackgroundImage = FaseX.Images(23)
            Decorado9.BackgroundImage = FaseX.Images(24)
            Decorado10.BackgroundImage = FaseX.Images(25)
            Decorado11.BackgroundImage = FaseX.Images(26)
            Decorado12.BackgroundImage = FaseX.Images(27)
            Decorado13.BackgroundImage = FaseX.Images(28)
            Decorado14.BackgroundImage = FaseX.Images(29)
            Decorado15.BackgroundImage = FaseX.Images(30)
            Decorado16.BackgroundImage = FaseX.Images(31)

            Decorado17.BackgroundImage = FaseX.Images(0)
            Decorado18.BackgroundImage = FaseX.Images(1)
            Decorado19.BackgroundImage = FaseX.Images(2)
            Decorado20.BackgroundImage = FaseX.Images(3)
            Decorado21.BackgroundImage = FaseX.Images(4)
            Decorado22.BackgroundImage = FaseX.Images(5)
            Decorado23.BackgroundImage = FaseX.Images(6)
            Decorado24.BackgroundImage = FaseX.Images(7)
            Decorado25.BackgroundImage = FaseX.Images(8)
            Decorado26.BackgroundImage = FaseX.Images(9)
            Decorado27.BackgroundImage = FaseX.Images(10)
            Decorado28.BackgroundImage = FaseX.Images(11)
            Decorado29.BackgroundImage = FaseX.Images(12)
            Decorado30.BackgroundImage = FaseX.Images(13)
            Decorado31.BackgroundImage = FaseX.Images(14)
            Decorado32.BackgroundImage = FaseX.Images(15)
            ' The old backgrounds are disposed only after every tile has its new image, so no tile
            ' still shows a disposed bitmap. The HostImage fields still point at the previous
            ' stage's images here, because CargarHostimage runs further down. Stages 18 and above
            ' skip this disposal.
            If Not hostimage Is Nothing Then hostimage.Dispose()
            If Not HostImage2 Is Nothing Then HostImage2.Dispose()
            If Not HostImage3 Is Nothing Then HostImage3.Dispose()
            If Not HostImage4 Is Nothing Then HostImage4.Dispose()
            If Not HostImage5 Is Nothing Then HostImage5.Dispose()
            If Not HostImage6 Is Nothing Then HostImage6.Dispose()
            If Not HostImage7 Is Nothing Then HostImage7.Dispose()
            If Not HostImage8 Is Nothing Then HostImage8.Dispose()
            If Not HostImage9 Is Nothing Then HostImage9.Dispose()
            If Not HostImage10 Is Nothing Then HostImage10.Dispose()
            If Not HostImage11 Is Nothing Then HostImage11.Dispose()
            If Not HostImage12 Is Nothing Then HostImage12.Dispose()
            If Not HostImage13 Is Nothing Then HostImage13.Dispose()
            If Not HostImage14 Is Nothing Then HostImage14.Dispose()
            If Not HostImage15 Is Nothing Then HostImage15.Dispose()
            If Not HostImage16 Is Nothing Then HostImage16.Dispose()
            If Not HostImage17 Is Nothing Then HostImage17.Dispose()
            If Not HostImage18 Is Nothing Then HostImage18.Dispose()
            If Not HostImage19 Is Nothing Then HostImage19.Dispose()
            If Not HostImage20 Is Nothing Then HostImage20.Dispose()
            If Not HostImage21 Is Nothing Then HostImage21.Dispose()
            If Not HostImage22 Is Nothing Then HostImage22.Dispose()
            If Not HostImage23 Is Nothing Then HostImage23.Dispose()
            If Not HostImage24 Is Nothing Then HostImage24.Dispose()
            If Not HostImage25 Is Nothing Then HostImage25.Dispose()
            If Not HostImage26 Is Nothing Then HostImage26.Dispose()
            If Not HostImage27 Is Nothing Then HostImage27.Dispose()
            If Not HostImage28 Is Nothing Then HostImage28.Dispose()
            If Not HostImage29 Is Nothing Then HostImage29.Dispose()
            If Not HostImage30 Is Nothing Then HostImage30.Dispose()
            If Not HostImage31 Is Nothing Then HostImage31.Dispose()
            If Not HostImage32 Is Nothing Then HostImage32.Dispose()
        End If
        ' Lbichofinal is reset before the final stages load their artwork from disk instead of
        ' from an ImageList.
        If FASE = 18 Or FASE = 19 Or FASE = 20 Then
            Lbichofinal = 0
            CargarFaseFinales()
        End If
        If FASE = 21 Then
            CargarFinal()
        End If
        ' The object counters are cleared before ObjetosFASES fills in the objects for this FASE.
        ObjetosaPintar = 0
        objetospintados = False
        ObjetosFASES(FASE)
        ' The snapshot must come after every path above has set the tile backgrounds, so that the
        ' next cargarFase disposes exactly the images shown now.
        CargarHostimage()
        ' Stage 21 still loads its artwork and objects, then stops the TempGAME timer.
        If FASE = 21 Then TempGAME.Stop()

        pantallascargadas = pantallascargadas + 1
    End Sub

    ''' <summary>
    ''' Loads the final-stage tiles from bitmap files, reading each file again for each tile instead
    ''' of sharing one Image.
    ''' </summary>
    Private Sub CargarFaseFinales()

        ' Only stage 18 switches the music, to song 6; stages 19 and 20 keep the song already
        ' playing.
        If FASE = 18 Then Canciones(6)
        Dim imageCoord As Short

        ' Fills tile slots 17 to 32 (imageCoord + 16) with ini02. On stage 18 only, slots 17, 18
        ' and 19 get ini01 instead.
        For imageCoord = 1 To 16
            Dim ImagenCargar As String = "graficos/ini02.bmp"
            If FASE = 18 And imageCoord = 1 Then ImagenCargar = "graficos/ini01.bmp"
            If FASE = 18 And imageCoord = 2 Then ImagenCargar = "graficos/ini01.bmp"
            If FASE = 18 And imageCoord = 3 Then ImagenCargar = "graficos/ini01.bmp"
            Dim rutaImagen As String = APPpath & ImagenCargar
            Dim DecoImage As Image = CargarImagen(rutaImagen)
            LoadDecorado(imageCoord + 16, DecoImage)
        Next
        ' Slots 1 to 16 always get ini01, whatever the final stage is.
        For imageCoord = 1 To 16
            Dim rutaImagen As String = APPpath & "graficos/ini01.bmp"

            Dim DecoImage As Image = CargarImagen(rutaImagen)
            LoadDecorado(imageCoord, DecoImage)
        Next
    End Sub


    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        CargarMenu()
        x.Visible = False
        y.Visible = False
    End Sub

    ''' <summary>
    ''' Loads the sprite bitmaps once and keeps them across games. Each group is guarded only by its
    ''' first field, so a group whose first bitmap is already set is skipped whole. Magenta pixels
    ''' are made transparent so the sprites can be drawn over the scenery.
    ''' </summary>
    Private Sub CargarGraficos()
        If corte1 Is Nothing Then
            Dim rutaImagen As String = APPpath & "graficos/corte1.bmp"
            corte1 = CargarImagen(rutaImagen)
            rutaImagen = APPpath & "graficos/corte2.bmp"
            corte2 = CargarImagen(rutaImagen)
            corte1.MakeTransparent(Color.Magenta)
            corte2.MakeTransparent(Color.Magenta)
        End If
        If bichos1 Is Nothing Then
            Dim rutaImagen As String = APPpath & "graficos/bicho1.bmp"
            bichos1 = CargarImagen(rutaImagen)
            rutaImagen = APPpath & "graficos/bicho2.bmp"
            bichos2 = CargarImagen(rutaImagen)
            bichos1.MakeTransparent(Color.Magenta)
            bichos2.MakeTransparent(Color.Magenta)
        End If
        If bola1 Is Nothing Then
            Dim rutaImagen As String = APPpath & "graficos/bola1.bmp"
            bola1 = CargarImagen(rutaImagen)
            rutaImagen = APPpath & "graficos/bola2.bmp"
            bola2 = CargarImagen(rutaImagen)
            bola1.MakeTransparent(Color.Magenta)
            bola2.MakeTransparent(Color.Magenta)
        End If
        If fuego0 Is Nothing Then
            Dim rutaImagen As String = APPpath & "graficos/fuego0.bmp"
            fuego0 = CargarImagen(rutaImagen)
            fuego0.MakeTransparent(Color.Magenta)
            rutaImagen = APPpath & "graficos/fuego1.bmp"
            fuego1 = CargarImagen(rutaImagen)
            fuego1.MakeTransparent(Color.Magenta)
            rutaImagen = APPpath & "graficos/fuego2.bmp"
            fuego2 = CargarImagen(rutaImagen)
            fuego2.MakeTransparent(Color.Magenta)
            rutaImagen = APPpath & "graficos/fuego3.bmp"
            fuego3 = CargarImagen(rutaImagen)
            fuego3.MakeTransparent(Color.Magenta)
            rutaImagen = APPpath & "graficos/fuego4.bmp"
            fuego4 = CargarImagen(rutaImagen)
            fuego4.MakeTransparent(Color.Magenta)
        End If
        If laser1 Is Nothing Then
            Dim rutaImagen As String = APPpath & "graficos/laser1.bmp"
            laser1 = CargarImagen(rutaImagen)
            laser1.MakeTransparent(Color.Magenta)
            rutaImagen = APPpath & "graficos/laser2.bmp"
            laser2 = CargarImagen(rutaImagen)
            laser2.MakeTransparent(Color.Magenta)
            rutaImagen = APPpath & "graficos/laser3.bmp"
            laser3 = CargarImagen(rutaImagen)
            laser3.MakeTransparent(Color.Magenta)
        End If
    End Sub

    ''' <summary>
    ''' Resets everything a new game needs and starts the timers last, after the state, stage 1 and
    ''' the tile snapshot are ready.
    ''' </summary>
    Private Sub iniciarJUEGO()
        BichoFinalMuerto = False
        KObichofinal = False
        VidaBichoFinal = 5
        miVidaExtra = False
        BruceResucitado = False
        ' The game starts with 6 lives; ImagenesVidas is called right after, presumably to show
        ' them.
        Vidas = 6
        ImagenesVidas()
        ' CargarGraficos can run on every new game because it skips bitmaps that are already
        ' loaded.
        CargarGraficos()
        ' Clears the two control collections so nothing carries over from a previous game.
        MyControlArray.Clear()
        MyControlArrayObjetos.Clear()
        objetospintados = False
        ActivarFuego = 0
        FarolasCogidas = 0
        SFASE = 0
        Spuntos = 100000
        GameOverActivo = False
        GameOver = False
        FaseSalida = 0
        ' Bruce's energy bar width is set from EnergyBruce, so the bar starts 232 pixels wide. The
        ' ninja's bar starts at 125.
        EnergyBruce = 232
        NinjaEnergia.Width = 125
        BruceEnergia.Width = EnergyBruce
        TodaPantalla = False
        ' FASE must be 1 before NuevaPantalla so the first stage is loaded. The Tbruce and Lbruce
        ' values below are set only after that call.
        FASE = 1
        NuevaPantalla(FASE)
        Tbruce = 120
        Lbruce = 0
        ctObjeto = 0
        Dim MostrarBordes As Boolean
        If MostrarBordes Then
            Decorado1.BorderStyle = BorderStyle.FixedSingle
            Decorado2.BorderStyle = BorderStyle.FixedSingle
            Decorado3.BorderStyle = BorderStyle.FixedSingle
            Decorado4.BorderStyle = BorderStyle.FixedSingle
            Decorado5.BorderStyle = BorderStyle.FixedSingle
            Decorado6.BorderStyle = BorderStyle.FixedSingle
            Decorado7.BorderStyle = BorderStyle.FixedSingle
            Decorado8.BorderStyle = BorderStyle.FixedSingle
            Decorado9.BorderStyle = BorderStyle.FixedSingle

            Decorado10.BorderStyle = BorderStyle.FixedSingle
            Decorado11.BorderStyle = BorderStyle.FixedSingle
            Decorado12.BorderStyle = BorderStyle.FixedSingle
            Decorado13.BorderStyle = BorderStyle.FixedSingle
            Decorado14.BorderStyle = BorderStyle.FixedSingle
            Decorado15.BorderStyle = BorderStyle.FixedSingle
            Decorado16.BorderStyle = BorderStyle.FixedSingle

            Decorado17.BorderStyle = BorderStyle.FixedSingle
            Decorado18.BorderStyle = BorderStyle.FixedSingle
            Decorado19.BorderStyle = BorderStyle.FixedSingle
            Decorado20.BorderStyle = BorderStyle.FixedSingle
            Decorado21.BorderStyle = BorderStyle.FixedSingle
            Decorado22.BorderStyle = BorderStyle.FixedSingle
            Decorado23.BorderStyle = BorderStyle.FixedSingle
            Decorado24.BorderStyle = BorderStyle.FixedSingle

            Decorado25.BorderStyle = BorderStyle.FixedSingle
            Decorado26.BorderStyle = BorderStyle.FixedSingle
            Decorado27.BorderStyle = BorderStyle.FixedSingle
            Decorado28.BorderStyle = BorderStyle.FixedSingle
            Decorado29.BorderStyle = BorderStyle.FixedSingle
            Decorado30.BorderStyle = BorderStyle.FixedSingle
            Decorado31.BorderStyle = BorderStyle.FixedSingle
            Decorado32.BorderStyle = BorderStyle.FixedSingle
        End If
        If TodaPantalla Then
            resChanger.changeRes(800, 600)
            FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
            WindowState = FormWindowState.Maximized
        End If
        BruceenAire = False

        Me.Cursor.Dispose()
        CargarHostimage()
        bruceFlip = False
        dondeestaba = 0
        ' The timers start only after all the state above is in place.
        TempGAME.Start()
        TOBJETOS.Start()
    End Sub

    Private Sub FinalizarJuego()
        TempGAME.Stop()
    End Sub

    Private Sub fullscreen()

        ' Switches the screen to 800 by 600 and shows the form borderless and maximized. F1 in
        ' KeyDown detects this mode by the border style being None.
        resChanger.changeRes(800, 600)
        FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        WindowState = FormWindowState.Maximized

    End Sub

    Private Sub NOfullscreen()
        ' Restores the resolution kept in ResolucionWidth and ResolucionHeight, and puts back a
        ' fixed border and the normal window state.
        resChanger.changeRes(ResolucionWidth, ResolucionHeight)
        FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        WindowState = FormWindowState.Normal
    End Sub

    ''' <summary>
    ''' Saves the current background of each of the 32 tiles, in matching order, so the next
    ''' cargarFase can dispose them after replacing them.
    ''' </summary>
    Private Sub CargarHostimage()

        hostimage = Decorado1.BackgroundImage
        HostImage2 = Decorado2.BackgroundImage
        HostImage3 = Decorado3.BackgroundImage
        HostImage4 = Decorado4.BackgroundImage
        HostImage5 = Decorado5.BackgroundImage
        HostImage6 = Decorado6.BackgroundImage
        HostImage7 = Decorado7.BackgroundImage
        HostImage8 = Decorado8.BackgroundImage
        HostImage9 = Decorado9.BackgroundImage
        HostImage10 = Decorado10.BackgroundImage
        HostImage11 = Decorado11.BackgroundImage
        HostImage12 = Decorado12.BackgroundImage
        HostImage13 = Decorado13.BackgroundImage
        HostImage14 = Decorado14.BackgroundImage
        HostImage15 = Decorado15.BackgroundImage
        HostImage16 = Decorado16.BackgroundImage
        HostImage17 = Decorado17.BackgroundImage
        HostImage18 = Decorado18.BackgroundImage
        HostImage19 = Decorado19.BackgroundImage
        HostImage20 = Decorado20.BackgroundImage
        HostImage21 = Decorado21.BackgroundImage
        HostImage22 = Decorado22.BackgroundImage
        HostImage23 = Decorado23.BackgroundImage
        HostImage24 = Decorado24.BackgroundImage
        HostImage25 = Decorado25.BackgroundImage
        HostImage26 = Decorado26.BackgroundImage
        HostImage27 = Decorado27.BackgroundImage
        HostImage28 = Decorado28.BackgroundImage
        HostImage29 = Decorado29.BackgroundImage
        HostImage30 = Decorado30.BackgroundImage
        HostImage31 = Decorado31.BackgroundImage
        HostImage32 = Decorado32.BackgroundImage
    End Sub

    ''' <summary>
    ''' Handles menu, display, music and game-start keys first, then movement and attack keys, which
    ''' are ignored while KoBruce is set.
    ''' </summary>
    Private Sub Form1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Tab Then
            CargarMenu()
        End If

        If e.KeyCode = Keys.F1 Then
            If FormBorderStyle = System.Windows.Forms.FormBorderStyle.None Then
                NOfullscreen()
            Else
                fullscreen()
            End If
        End If
        ' F2 works only while FASE is 0. The first press loads the story and sets HistoriaCargada;
        ' once it is set, F2 goes back to the menu.
        If FASE = 0 Then
            If e.KeyCode = Keys.F2 Then
                If Not HistoriaCargada Then
                    CargarHistoria()
                    HistoriaCargada = True
                Else
                    CargarMenu()
                End If
            End If
        End If


        If e.KeyCode = Keys.F3 Then
            ' Cycles through songs 1 to 8: at 8 the value is reset to 0 and then raised to 1, so
            ' the next press plays song 1 again.
            If TestCancion >= 8 Then
                TestCancion = 0
            End If
            TestCancion = TestCancion + 1
            Canciones(TestCancion)
        End If
        ' Space or Control starts a game only from FASE 0. Because iniciarJUEGO sets FASE to 1,
        ' the same key press can then reach the attack block below, unless KoBruce is set.
        If e.KeyCode = Keys.Space Or e.KeyCode = Keys.ControlKey Then
            If FASE = 0 Then
                Canciones(1)
                playsonido(19)
                iniciarJUEGO()
                IniciandoJuego = True
            End If
        End If

        ' While KoBruce is set, movement, attack, Escape and Backspace are all ignored on key
        ' down. Escape still closes the form on key up.
        If KoBruce Then Exit Sub

        ' Up starts a move only on the ground and off the bar. moveBruce is reset to 0 at the same
        ' time.
        If e.KeyCode = Keys.Q Or e.KeyCode = Keys.Up Then
            If Not BruceenAire And Not BruceenBarra Then
                arr = True
                moveBruce = 0
            End If
        End If
        ' Right and left set the direction flag and also the facing: bruceFlip is True when facing
        ' left.
        If e.KeyCode = Keys.P Or e.KeyCode = Keys.Right Then
            der = True
            bruceFlip = False
        End If
        If e.KeyCode = Keys.O Or e.KeyCode = Keys.Left Then
            izq = True
            bruceFlip = True
        End If
        If e.KeyCode = Keys.A Or e.KeyCode = Keys.Down Then
            If Not BruceenAire And Not BruceenBarra Then
                abj = True
            End If

        End If
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If

        ' Backspace moves straight to the next stage through NuevaPantalla and sets FarolasCogidas
        ' to 356 first.
        If e.KeyCode = Keys.Back Then
            FASE = FASE + 1
            FarolasCogidas = 356
            NuevaPantalla(FASE)
        End If

        If e.KeyCode = Keys.Space Or e.KeyCode = Keys.ControlKey Then
            If FASE > 0 Then
                ' No new attack starts during a kick or while on the bar. Moving left or right
                ' makes it a kick; standing still makes it a punch.
                If Not patada And Not BruceenBarra Then
                    If der Or izq Then
                        patada = True
                        playsonido(7)
                    Else
                        ' A punch needs punhoOFF set, no punch in progress and TempPunho at 30 or
                        ' more. TempPunho is then reset to 0, so the next punch needs it to reach
                        ' 30 again.
                        If punhoOFF Then
                            If Not punho Then
                                If Not BruceenBarra Then
                                    If TempPunho >= 30 Then
                                        TempPunho = TempPunho + 1
                                        punho = True
                                        TempPunho = 0
                                        playsonido(2)
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If
            End If

        End If
    End Sub

    ''' <summary>
    ''' Clears the flags that KeyDown set. Releasing the attack key ends a punch unless Bruce is on
    ''' the bar.
    ''' </summary>
    Private Sub Form1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp

        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If

        If e.KeyCode = Keys.Space Or e.KeyCode = Keys.ControlKey Then
            If FASE > 0 Then
                If Not BruceenBarra Then
                    punho = False
                End If
            End If
        End If
        If (e.KeyCode = Keys.Q Or e.KeyCode = Keys.Up) And Not BruceenAire And Not BruceenBarra Then
            ' Releasing up on the ground ends a climb step, but not a jump that has begun.
            If BruceSalta = 0 Then arr = False
        ElseIf (e.KeyCode = Keys.A Or e.KeyCode = Keys.Down) And Not BruceenAire And Not BruceenBarra Then
            ' Releasing down clears abj only when Bruce is on the ground and off the bar.
            abj = False
        End If

        ' Releasing a direction clears only its own flag; bruceFlip keeps the last facing.
        If e.KeyCode = Keys.P Or e.KeyCode = Keys.Right Then
            der = False
        End If
        If e.KeyCode = Keys.O Or e.KeyCode = Keys.Left Then
            izq = False
        End If
    End Sub

    ''' <summary>
    ''' Moves Bruce one step on a ladder and animates him. Movement and jump state are zeroed so
    ''' climbing does not mix with walking or jumping.
    ''' </summary>
    Private Sub BruceEscalera(ByVal bajar As Boolean)
        moveBruce = 0
        BruceSalta = 0
        BruceImage = SpriteBruce.Images(11)
        ' After the increment the counter runs from 1 to 11. Values 6 to 11 draw the sprite
        ' mirrored, and at 11 it wraps to 0, so the climbing frame flips back and forth in a
        ' regular cycle.
        BruceMEscalera = BruceMEscalera + 1
        If BruceMEscalera > 5 Then
            BruceImage.RotateFlip(RotateFlipType.RotateNoneFlipX)
        End If
        If BruceMEscalera > 10 Then
            BruceMEscalera = 0
        End If
        ' Going down adds 4 to Tbruce and going up subtracts 6, so Bruce climbs up faster than he
        ' goes down.
        If bajar Then
            Tbruce = Tbruce + 4
        Else
            Tbruce = Tbruce - 6
        End If
    End Sub

    ''' <summary>
    ''' Does the same ladder step for the sumo with a slower cycle. The counter runs from 1 to 23,
    ''' and values 16 to 23 draw mirrored.
    ''' </summary>
    Private Sub SumoEscalera(ByVal Sumobajar As Boolean)
        MoveSumo = 0
        SumoImage = SpriteSumo.Images(4)
        SumoMEscalera = SumoMEscalera + 1
        If SumoMEscalera > 15 Then
            SumoImage.RotateFlip(RotateFlipType.RotateNoneFlipX)
        End If
        If SumoMEscalera > 22 Then
            SumoMEscalera = 0
        End If
        ' The sumo moves 2 down or 3 up per call, so he is slower on ladders than Bruce.
        If Sumobajar Then
            Tsumo = Tsumo + 2
        Else
            Tsumo = Tsumo - 3
        End If
    End Sub

    ''' <summary>
    ''' Applies a spike hit unless EnergyBruce is already below 0, so a dead Bruce is not hit again.
    ''' </summary>
    Private Sub damagePINCHOS()
        If EnergyBruce < 0 Then
            Exit Sub
        End If

        BruceDano(80)
        BruceImage = SpriteBruce.Images(13)
        ' Pushes Bruce back against his facing. Facing right, Lbruce drops by 2; facing left, the
        ' sprite is mirrored and the net change is +2 (−2 then +4).
        Lbruce = Lbruce - 2
        If bruceFlip = True Then
            BruceImage.RotateFlip(RotateFlipType.RotateNoneFlipX)
            Lbruce = Lbruce + 4
        End If
        ' Cancels any kick, starts the energy-tube timer at 1 and sets KoBruce, which blocks
        ' movement and attack input in KeyDown.
        patada = False
        playsonido(8)
        TEmpTuboEnergia = 1
        KoBruce = True
    End Sub

End Class
