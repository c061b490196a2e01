' Runs the per-tick behaviour of the hero and two enemies in the game form. The rodillo functions
' move hazards along a 0–620 track, damage Bruce when he is inside their hit box, and draw the
' hazard onto a copy of a background tile. Bruce's walking, jumping, ladder use, punches, kicks
' and knockdown are handled here, along with enemy sprite cycling, energy regeneration and
' respawning. All of it shares form fields such as Lbruce/Tbruce, KoBruce, the energy values and
' the width of each energy bar. BrucePunoPAtada calls damage, the hazards call BruceDano, Refresco
' ends with BRUCEenKO, and animaBruce exits while KoBruce is set so that it does not overwrite the
' knockdown sprite.
Partial Public Class FormJuego
    Inherits System.Windows.Forms.Form



    ''' <summary>
    ''' Advances the hazard and applies any hit on every call, whatever xN is; only the drawing
    ''' depends on xN. It returns a new bitmap with the hazard drawn on it when the hazard falls
    ''' inside tile xN, otherwise the unchanged input image.
    ''' </summary>
    Private Function rodillo2OBJ(ByVal TempDecoradoX As Image, ByVal xN As Short)
        Dim alturaY, alturaY2 As Short
        Dim TempFondo As Image
        Dim ccX As Short = 0
        lrodillo2 = lrodillo2 + 1 'velocidad
        ' In phase 17 the step becomes 1 - 0.7 per call, so the hazard crawls; either way it wraps
        ' from 620 back to 0.
        If FASE = 17 Then lrodillo2 = lrodillo2 - 0.7
        If lrodillo2 >= 620 Then lrodillo2 = 0
        ccX = 40 * xN 'restar a rodillo1.posiX para saber donde buscar el fondo
        ' This ladder leaves ctarodillo2 = xN + 1 for xN 0 to 14 and 15 for anything larger, e.g.
        ' xN 3 gives ccX 120 and ctarodillo2 4. A negative xN matches no branch and keeps the
        ' previous value.
        If ccX >= 0 Then ctarodillo2 = 1
        If ccX >= 40 Then ctarodillo2 = 2
        If ccX >= 80 Then ctarodillo2 = 3
        If ccX >= 120 Then ctarodillo2 = 4
        If ccX >= 160 Then ctarodillo2 = 5
        If ccX >= 200 Then ctarodillo2 = 6
        If ccX >= 240 Then ctarodillo2 = 7
        If ccX >= 280 Then ctarodillo2 = 8
        If ccX >= 320 Then ctarodillo2 = 9
        If ccX >= 360 Then ctarodillo2 = 10
        If ccX >= 400 Then ctarodillo2 = 11
        If ccX >= 440 Then ctarodillo2 = 12
        If ccX >= 480 Then ctarodillo2 = 13
        If ccX >= 520 Then ctarodillo2 = 14
        If ccX >= 560 Then ctarodillo2 = 15

        ' alturaY is both the drawing row and the centre of the vertical hit band; alturaY3 is 0
        ' here, so Tbruce is compared directly with the band 35..59.
        alturaY = 50
        Dim alturaY3 As Short = 0
        Dim ancho As Short = 9

        alturaY2 = 545
        Dim alturaY2B As Short = 130

        ' Phase 17 moves the active stretch to 0..480 and widens the vertical band to 35..85.
        If FASE = 17 Then
            alturaY2B = 0
            ancho = 35
            alturaY2 = 480
        End If

        ' The hit needs lrodillo2 inside the active stretch and lrodillo2 between Lbruce + 40 and
        ' Lbruce + 60. For example, with Lbruce 200 a hit happens only while lrodillo2 is 240..260
        ' and Tbruce is in the band.
        If lrodillo2 >= alturaY2B And lrodillo2 <= alturaY2 And lrodillo2 - 40 >= Lbruce And lrodillo2 - 40 <= Lbruce + 20 _
        And Tbruce - alturaY3 >= alturaY - 15 And Tbruce - alturaY3 <= alturaY + ancho Then
            ' KoBruce is set even when energy remains; BruceDano only sets it again once energy
            ' reaches 0 or less.
            KoBruce = True 'activa pausa Bruce sufre daño
            ' Phase 17 adds a second call, so one contact costs 60 energy there instead of 10.
            BruceDano(10)
            If FASE = 17 Then BruceDano(50)
        End If

        ' Draws only while the hazard's offset inside this tile, lrodillo2 - ccX, lies in -20..59.
        ' For example, xN 3 and lrodillo2 150 give x 30.
        If lrodillo2 - ccX > -20 And lrodillo2 - ccX < 60 Then
            Dim TemObj As Bitmap
            ' Rodillo2Ani cycles 0..9: values 0–4 pick the first sprite with rodillo2_EST False,
            ' and 5–9 pick the second with rodillo2_EST True. Phase 17 swaps in the bichos
            ' sprites.
            If rodillo2Ani < 5 Then : TemObj = corte1
                If FASE = 17 Then : TemObj = bichos1
                End If
                rodillo2_EST = False
            End If
            If rodillo2Ani >= 5 Then : TemObj = corte2
                If FASE = 17 Then : TemObj = bichos2
                End If
                rodillo2_EST = True
            End If
            ' The frame counter advances only on calls that draw, so it depends on how often the
            ' hazard is on a drawn tile.
            rodillo2Ani = rodillo2Ani + 1
            If rodillo2Ani >= 10 Then rodillo2Ani = 0
            TemObj.MakeTransparent(Color.Magenta)
            ' The sprite is drawn on a new bitmap built from TempDecoradoX, so the caller's image
            ' itself is never drawn on.
            TempFondo = New Bitmap(TempDecoradoX)
            Dim g As Graphics = Graphics.FromImage(TempFondo)
            g.DrawImage(TemObj, lrodillo2 - ccX, alturaY)
            g.Dispose()
        Else
            ' When the hazard is outside the window, the same image object comes back without a
            ' copy.
            TempFondo = TempDecoradoX
        End If
        Return TempFondo
    End Function

    ''' <summary>
    ''' Works like rodillo2OBJ but draws at row 135 and tests Tbruce + 174 against the band. In
    ''' phase 17 its step is 1 - 0.4 per call.
    ''' </summary>
    Private Function rodillo3OBJ(ByVal TempDecoradoX As Image, ByVal xN As Short)
        Dim alturaY, alturaY2 As Short
        Dim TempFondo As Image
        Dim ccX As Short = 0
        lRodillo3 = lRodillo3 + 1 'velocidad
        If FASE = 17 Then lRodillo3 = lRodillo3 - 0.4
        If lRodillo3 >= 620 Then lRodillo3 = 0
        ccX = 40 * xN 'restar a rodillo1.posiX para saber donde buscar el fondo
        If ccX >= 0 Then ctaRodillo3 = 1
        If ccX >= 40 Then ctaRodillo3 = 2
        If ccX >= 80 Then ctaRodillo3 = 3
        If ccX >= 120 Then ctaRodillo3 = 4
        If ccX >= 160 Then ctaRodillo3 = 5
        If ccX >= 200 Then ctaRodillo3 = 6
        If ccX >= 240 Then ctaRodillo3 = 7
        If ccX >= 280 Then ctaRodillo3 = 8
        If ccX >= 320 Then ctaRodillo3 = 9
        If ccX >= 360 Then ctaRodillo3 = 10
        If ccX >= 400 Then ctaRodillo3 = 11
        If ccX >= 440 Then ctaRodillo3 = 12
        If ccX >= 480 Then ctaRodillo3 = 13
        If ccX >= 520 Then ctaRodillo3 = 14
        If ccX >= 560 Then ctaRodillo3 = 15

        alturaY = 135
        Dim alturaY3 As Short = 174
        Dim ancho As Short = 9

        alturaY2 = 505
        Dim alturaY2B As Short = 95

        If FASE = 17 Then
            alturaY2B = 145
            ancho = 35
            alturaY2 = 480
        End If

        ' With alturaY3 174, Tbruce + 174 must be 120..144, i.e. Tbruce -54..-30; phase 17 widens
        ' this to Tbruce -54..-4 and narrows the track stretch to 145..480.
        If lRodillo3 >= alturaY2B And lRodillo3 <= alturaY2 And lRodillo3 - 40 >= Lbruce And lRodillo3 - 40 <= Lbruce + 20 _
         And Tbruce + alturaY3 >= alturaY - 15 And Tbruce + alturaY3 <= alturaY + ancho Then
            KoBruce = True 'activa pausa Bruce sufre daño
            ' In phase 17 each hit also moves Bruce 2 down in Tbruce.
            If FASE = 17 Then Tbruce = Tbruce + 2
            BruceDano(10)
            If FASE = 17 Then BruceDano(50)

        End If

        If lRodillo3 - ccX > -20 And lRodillo3 - ccX < 60 Then
            Dim TemObj As Bitmap
            If Rodillo3Ani < 5 Then : TemObj = corte1
                If FASE = 17 Then : TemObj = bichos1
                End If
                Rodillo3_EST = False
            End If
            If Rodillo3Ani >= 5 Then : TemObj = corte2
                If FASE = 17 Then : TemObj = bichos2
                End If
                Rodillo3_EST = True
            End If
            Rodillo3Ani = Rodillo3Ani + 1
            If Rodillo3Ani >= 10 Then Rodillo3Ani = 0
            TemObj.MakeTransparent(Color.Magenta)
            TempFondo = New Bitmap(TempDecoradoX)
            Dim g As Graphics = Graphics.FromImage(TempFondo)
            g.DrawImage(TemObj, lRodillo3 - ccX, alturaY)
            g.Dispose()
        Else
            TempFondo = TempDecoradoX
        End If
        Return TempFondo
    End Function


    ''' <summary>
    ''' Same pattern, but this hazard moves left by 1 per call with no phase change to its speed,
    ''' and resets to 620 when it reaches 0 or below.
    ''' </summary>
    Private Function rodillo4OBJ(ByVal TempDecoradoX As Image, ByVal xN As Short)
        Dim alturaY, alturaY2 As Short
        Dim TempFondo As Image
        Dim ccX As Short = 0
        lRodillo4 = lRodillo4 - 1 'velocidad
        If lRodillo4 <= 0 Then lRodillo4 = 620

        ccX = 40 * xN 'restar a rodillo1.posiX para saber donde buscar el fondo
        If ccX >= 0 Then ctaRodillo4 = 1
        If ccX >= 40 Then ctaRodillo4 = 2
        If ccX >= 80 Then ctaRodillo4 = 3
        If ccX >= 120 Then ctaRodillo4 = 4
        If ccX >= 160 Then ctaRodillo4 = 5
        If ccX >= 200 Then ctaRodillo4 = 6
        If ccX >= 240 Then ctaRodillo4 = 7
        If ccX >= 280 Then ctaRodillo4 = 8
        If ccX >= 320 Then ctaRodillo4 = 9
        If ccX >= 360 Then ctaRodillo4 = 10
        If ccX >= 400 Then ctaRodillo4 = 11
        If ccX >= 440 Then ctaRodillo4 = 12
        If ccX >= 480 Then ctaRodillo4 = 13
        If ccX >= 520 Then ctaRodillo4 = 14
        If ccX >= 560 Then ctaRodillo4 = 15

        alturaY = 135
        Dim alturaY3 As Short = 174
        Dim ancho As Short = 9

        alturaY2 = 505
        Dim alturaY2B As Short = 95


        ' No phase 17 widening here: a hit needs lRodillo4 95..505 and Tbruce -54..-30.
        If lRodillo4 >= alturaY2B And lRodillo4 <= alturaY2 And lRodillo4 - 40 >= Lbruce And lRodillo4 - 40 <= Lbruce + 20 _
        And Tbruce + alturaY3 >= alturaY - 15 And Tbruce + alturaY3 <= alturaY + ancho Then
            KoBruce = True 'activa pausa Bruce sufre daño
            BruceDano(10)
            If FASE = 17 Then BruceDano(50)
        End If

        ' The drawing window starts at -30 rather than -20, so the sprite appears a little earlier
        ' as it enters the tile from the right.
        If lRodillo4 - ccX > -30 And lRodillo4 - ccX < 60 Then
            Dim TemObj As Bitmap
            If Rodillo4Ani < 5 Then : TemObj = corte1
                If FASE = 17 Then : TemObj = bichos1
                End If
                Rodillo4_EST = False
            End If
            If Rodillo4Ani >= 5 Then : TemObj = corte2
                If FASE = 17 Then : TemObj = bichos2
                End If
                Rodillo4_EST = True
            End If
            Rodillo4Ani = Rodillo4Ani + 1
            If Rodillo4Ani >= 10 Then Rodillo4Ani = 0
            TemObj.MakeTransparent(Color.Magenta)
            TempFondo = New Bitmap(TempDecoradoX)
            Dim g As Graphics = Graphics.FromImage(TempFondo)
            g.DrawImage(TemObj, lRodillo4 - ccX, alturaY)
            g.Dispose()
        Else
            TempFondo = TempDecoradoX
        End If
        Return TempFondo
    End Function

    ''' <summary>
    ''' Same pattern, with a direction and speed that depend on the phase.
    ''' </summary>
    Private Function rodillo5OBJ(ByVal TempDecoradoX As Image, ByVal xN As Short)
        Dim alturaY, alturaY2 As Short
        Dim TempFondo As Image
        Dim ccX As Short = 0
        ' Phase 17 moves it right by 0.15 per call, wrapping at 620 to 0; other phases move it
        ' left by 1.4 per call, wrapping at 0 to 620.
        If FASE = 17 Then
            lrodillo5 = lrodillo5 + 0.15
            If lrodillo5 >= 620 Then lrodillo5 = 0

        Else
            lrodillo5 = lrodillo5 - 1.4
            If lrodillo5 <= 0 Then lrodillo5 = 620
        End If



        ccX = 40 * xN 'restar a rodillo1.posiX para saber donde buscar el fondo
        If ccX >= 0 Then ctarodillo5 = 1
        If ccX >= 40 Then ctarodillo5 = 2
        If ccX >= 80 Then ctarodillo5 = 3
        If ccX >= 120 Then ctarodillo5 = 4
        If ccX >= 160 Then ctarodillo5 = 5
        If ccX >= 200 Then ctarodillo5 = 6
        If ccX >= 240 Then ctarodillo5 = 7
        If ccX >= 280 Then ctarodillo5 = 8
        If ccX >= 320 Then ctarodillo5 = 9
        If ccX >= 360 Then ctarodillo5 = 10
        If ccX >= 400 Then ctarodillo5 = 11
        If ccX >= 440 Then ctarodillo5 = 12
        If ccX >= 480 Then ctarodillo5 = 13
        If ccX >= 520 Then ctarodillo5 = 14
        If ccX >= 560 Then ctarodillo5 = 15

        ' The default band is Tbruce + 174 in 49..73, i.e. Tbruce -125..-101.
        alturaY = 64
        Dim alturaY3 As Short = 174
        Dim ancho As Short = 9

        alturaY2 = 545
        Dim alturaY2B As Short = 130

        ' Phase 17 raises the sprite to row 10 and widens the band to Tbruce -179..-129. A lower
        ' bound of -10 lets the whole 0..545 track count.
        If FASE = 17 Then
            alturaY2B = -10
            ancho = 35
            alturaY2 = 545
            alturaY = 10
        End If

        If lrodillo5 >= alturaY2B And lrodillo5 <= alturaY2 And lrodillo5 - 40 >= Lbruce And lrodillo5 - 40 <= Lbruce + 20 _
         And Tbruce + alturaY3 >= alturaY - 15 And Tbruce + alturaY3 <= alturaY + ancho Then
            KoBruce = True 'activa pausa Bruce sufre daño
            ' In phase 17 a hit also moves Bruce 1 down in Tbruce.
            If FASE = 17 Then Tbruce = Tbruce + 1
            BruceDano(10)
            If FASE = 17 Then BruceDano(50)
        End If

        ' The drawing window is widest here, starting at -35.
        If lrodillo5 - ccX > -35 And lrodillo5 - ccX < 60 Then
            Dim TemObj As Bitmap
            If rodillo5Ani < 5 Then
                TemObj = corte1
                If FASE = 17 Then TemObj = bichos1
                rodillo5_EST = False
            End If
            If rodillo5Ani >= 5 Then
                TemObj = corte2
                If FASE = 17 Then TemObj = bichos2
                rodillo5_EST = True
            End If
            rodillo5Ani = rodillo5Ani + 1
            If rodillo5Ani >= 10 Then rodillo5Ani = 0
            TemObj.MakeTransparent(Color.Magenta)
            TempFondo = New Bitmap(TempDecoradoX)
            Dim g As Graphics = Graphics.FromImage(TempFondo)
            g.DrawImage(TemObj, lrodillo5 - ccX, alturaY)
            g.Dispose()
        Else
            TempFondo = TempDecoradoX
        End If
        Return TempFondo
    End Function


    ''' <summary>
    ''' Applies the current kick or punch for one tick: it sets Bruce's sprite, moves him during a
    ''' kick, and calls damage to test hits on the enemies.
    ''' </summary>
    Private Sub BrucePunoPAtada()

        ' A knockdown cancels both attacks before anything else runs.
        If KoBruce Then patada = False
        If KoBruce Then punho = False

        ' The kick lasts 20 calls (movepatada 1..20). Each call lunges 5 px in the facing
        ' direction, so a full kick moves Bruce 100 px.
        If patada Then
            moveBruce = 0
            movepatada = movepatada + 1
            BruceImage = SpriteBruce.Images(5)
            If bruceFlip Then
                Lbruce = Lbruce - 5
                ' The sprite is mirrored after being picked because the sheet holds only the
                ' right-facing frames.
                BruceImage.RotateFlip(RotateFlipType.RotateNoneFlipX)
            Else
                Lbruce = Lbruce + 5
            End If
            damage()
            If movepatada >= 20 Then movepatada = 0 : patada = False
        End If

        ' The punch has no timer in this method; it clears the direction flags so Bruce stands
        ' still, and only KoBruce clears punho here.
        If punho Then
            moveBruce = 0
            der = False
            izq = False
            arr = False
            abj = False
            BruceImage = SpriteBruce.Images(12)
            If bruceFlip Then BruceImage.RotateFlip(RotateFlipType.RotateNoneFlipX)
            damage()
        End If

    End Sub
    ''' <summary>
    ''' Tests both enemies for a hit from the current punch and/or kick. Each hit lowers the enemy's
    ''' energy, adds points and sets its KO flag, so the same enemy cannot be hit again until that
    ''' flag is cleared.
    ''' </summary>
    Private Sub damage()

        If punho Then

            If bruceFlip Then 'golpe izq
                ' Facing left, the hit needs Lninja between Lbruce - 45 and Lbruce - 15 and Tninja
                ' within 10 of Tbruce. For example, Lbruce 300 hits a ninja at 255..285.
                If KOninja = False And Lbruce - 45 <= Lninja And Lbruce - 45 >= Lninja - 30 And Tbruce + 10 >= Tninja And Tbruce - 10 <= Tninja Then
                    playsonido(14)
                    KOninja = True
                    GrabaPuntos = GrabaPuntos + 100
                    EnergyNinja = EnergyNinja - 50
                    ' Bars are 3 px per energy point, so 50 energy shows as 150 px; a punch on a
                    ' ninja with 50 energy leaves 0.
                    NinjaEnergia.Width = EnergyNinja * 3
                End If
                If KOsumo = False And Lbruce - 45 <= Lsumo And Lbruce - 45 >= Lsumo - 30 And Tbruce + 10 >= Tsumo And Tbruce - 10 <= Tsumo Then
                    GrabaPuntos = GrabaPuntos + 50
                    EnergySumo = EnergySumo - 30
                    SumoEnergia.Width = EnergySumo * 3
                    playsonido(14)
                    KOsumo = True
                End If

            Else


                ' Facing right, the window mirrors: Lninja between Lbruce + 15 and Lbruce + 45.
                If KOninja = False And Lbruce + 45 >= Lninja And Lbruce + 45 <= Lninja + 30 And Tbruce + 10 >= Tninja And Tbruce - 10 <= Tninja Then
                    playsonido(14)
                    KOninja = True
                    EnergyNinja = EnergyNinja - 50
                    NinjaEnergia.Width = EnergyNinja * 3
                    GrabaPuntos = GrabaPuntos + 100
                End If
                If KOsumo = False And Lbruce + 45 >= Lsumo And Lbruce + 45 <= Lsumo + 30 And Tbruce + 10 >= Tsumo And Tbruce - 10 <= Tsumo Then
                    playsonido(14)
                    KOsumo = True
                    GrabaPuntos = GrabaPuntos + 50
                    EnergySumo = EnergySumo - 30
                    SumoEnergia.Width = EnergySumo * 3
                End If
            End If
        End If

        ' The kick uses the same hit boxes but does less: 30 energy and 25 points on the ninja, 20
        ' and 15 on the sumo. A punch does 50/100 and 30/50.
        If patada Then

            If bruceFlip Then 'golpe izq
                If KOninja = False And Lbruce - 45 <= Lninja And Lbruce - 45 >= Lninja - 30 And Tbruce + 10 >= Tninja And Tbruce - 10 <= Tninja Then
                    playsonido(14)
                    KOninja = True
                    EnergyNinja = EnergyNinja - 30
                    GrabaPuntos = GrabaPuntos + 25
                    NinjaEnergia.Width = EnergyNinja * 3
                End If
                If KOsumo = False And Lbruce - 45 <= Lsumo And Lbruce - 45 >= Lsumo - 30 And Tbruce + 10 >= Tsumo And Tbruce - 10 <= Tsumo Then
                    playsonido(14)
                    KOsumo = True
                    EnergySumo = EnergySumo - 20
                    GrabaPuntos = GrabaPuntos + 15
                    SumoEnergia.Width = EnergySumo * 3
                End If

            Else


                If KOninja = False And Lbruce + 45 >= Lninja And Lbruce + 45 <= Lninja + 30 And Tbruce + 10 >= Tninja And Tbruce - 10 <= Tninja Then
                    playsonido(14)
                    KOninja = True
                    EnergyNinja = EnergyNinja - 30
                    GrabaPuntos = GrabaPuntos + 25
                    NinjaEnergia.Width = EnergyNinja * 3
                End If
                If KOsumo = False And Lbruce + 45 >= Lsumo And Lbruce + 45 <= Lsumo + 30 And Tbruce + 10 >= Tsumo And Tbruce - 10 <= Tsumo Then
                    playsonido(14)

                    KOsumo = True
                    GrabaPuntos = GrabaPuntos + 15
                    EnergySumo = EnergySumo - 20
                    SumoEnergia.Width = EnergySumo * 3
                End If

            End If
        End If

    End Sub

    ''' <summary>
    ''' Moves Bruce and chooses his sprite from the direction flags. It returns at once during a
    ''' knockdown so that BRUCEenKO's sprites stay visible.
    ''' </summary>
    Private Sub animaBruce()
        If KoBruce Then Exit Sub

        If BruceenAire Then
            BruceImage = SpriteBruce.Images(10)
            moveBruce = 0
            If bruceFlip Then BruceImage.RotateFlip(RotateFlipType.RotateNoneFlipX)
        End If

        ' Walking moves 4 px per call and advances the walk-cycle counter; kicking or crouching
        ' blocks it.
        If patada = False And izq = True And abj = False Then
            Lbruce = Lbruce - 4
            moveBruce += 1
        End If

        If patada = False And der = True And abj = False Then
            Lbruce = Lbruce + 4
            moveBruce += 1
        End If

        ' Jumping clears crouch. If the object at Bruce's position is "ESCALERA", the up key
        ' climbs via BruceEscalera(False) and clears arr instead of jumping.
        If arr Then
            abj = False
            If Estado.Objetos(FASE, Lbruce, Tbruce) <> "ESCALERA" Then
                moveBruce = 0
                If izq = False And der = False Then
                    BruceImage = SpriteBruce.Images(7)
                Else : BruceImage = SpriteBruce.Images(9)
                    If bruceFlip Then BruceImage.RotateFlip(RotateFlipType.RotateNoneFlipX)

                End If
                ' A jump runs 33 calls. Calls with BruceSalta 0–4 show the crouch-off sprite, and
                ' these sprites replace the ones chosen just above.
                If BruceSalta <= 4 Then
                    moveBruce = 0
                    If izq = False And der = False Then
                        BruceImage = SpriteBruce.Images(8)
                    Else : BruceImage = SpriteBruce.Images(10)
                        If bruceFlip Then BruceImage.RotateFlip(RotateFlipType.RotateNoneFlipX)

                    End If
                    BruceSalta = BruceSalta + 1

                ElseIf BruceSalta >= 5 And BruceSalta <= 18 Then
                    BruceSalta = BruceSalta + 1
                    Tbruce = Tbruce - 4
                    If BruceSalta = 10 Then playsonido(1)
                Else : BruceSalta = BruceSalta + 1
                End If
                ' At 33 the jump ends and the counter resets for the next one.
                If BruceSalta >= 33 Then arr = False : BruceSalta = 0
            Else : BruceEscalera(False) : arr = False

            End If
        End If

        ' Off a ladder, down shows the crouch sprite; on a ladder it climbs down. abj is not
        ' cleared here, so this repeats each call while held.
        If abj Then
            If Estado.Objetos(FASE, Lbruce, Tbruce) <> "ESCALERA" Then
                moveBruce = 0
                BruceImage = SpriteBruce.Images(6)
                If bruceFlip Then BruceImage.RotateFlip(RotateFlipType.RotateNoneFlipX)

            Else : BruceEscalera(True)
            End If
        End If

        ' moveBruce steps through 4, 8, 12 and 16 while walking, giving four frames. On a bar it
        ' uses frames 18, 20, 19 and 20 instead.
        If moveBruce = 4 Then : BruceImage = SpriteBruce.Images(1)
            If bruceenBarra Then : BruceImage = SpriteBruce.Images(18)
            End If
            If bruceFlip Then BruceImage.RotateFlip(RotateFlipType.RotateNoneFlipX)
        End If

        If moveBruce = 8 Then : BruceImage = SpriteBruce.Images(2)
            If bruceenBarra Then : BruceImage = SpriteBruce.Images(20)
            End If

            If bruceFlip Then BruceImage.RotateFlip(RotateFlipType.RotateNoneFlipX)
        End If

        If moveBruce = 12 Then : BruceImage = SpriteBruce.Images(3)
            If bruceenBarra Then : BruceImage = SpriteBruce.Images(19)
            End If
            If bruceFlip Then BruceImage.RotateFlip(RotateFlipType.RotateNoneFlipX)
        End If

        If moveBruce = 16 Then : BruceImage = SpriteBruce.Images(4)
            If bruceenBarra Then : BruceImage = SpriteBruce.Images(20)
            End If

            If bruceFlip Then BruceImage.RotateFlip(RotateFlipType.RotateNoneFlipX)
        End If

        ' With no direction held and no ladder under him, Bruce shows the standing frame, or frame
        ' 18 on a bar.
        If izq = False And der = False And abj = False And arr = False And Estado.Objetos(FASE, Lbruce, Tbruce) <> "ESCALERA" Then
            If bruceenBarra Then : BruceImage = SpriteBruce.Images(18) : End If
            If bruceenBarra = False Then : BruceImage = SpriteBruce.Images(0) : End If

            If bruceFlip Then BruceImage.RotateFlip(RotateFlipType.RotateNoneFlipX)
        End If

        ' Wraps the walk cycle after frame 16 so the next step starts again at 1.
        If moveBruce >= 16 Then moveBruce = 0
    End Sub

    ''' <summary>
    ''' Chooses the ninja sprite from MoveNinja: 0–9 frame 1, 10–19 frame 2. Frame 5 is used in the
    ''' air, which also resets the counter. MoveNinja is advanced outside this method.
    ''' </summary>
    Private Sub animaNinja()
        If MoveNinja < 10 Then : NinjaImage = SpriteNinja.Images(1)
            If NinjaFlip Then NinjaImage.RotateFlip(RotateFlipType.RotateNoneFlipX)

        End If

        If MoveNinja > 9 Then
            NinjaImage = SpriteNinja.Images(2)
            If NinjaFlip Then NinjaImage.RotateFlip(RotateFlipType.RotateNoneFlipX)
        End If

        If NinjaenAire Then
            NinjaImage = SpriteNinja.Images(5) : MoveNinja = 0
            If NinjaFlip Then NinjaImage.RotateFlip(RotateFlipType.RotateNoneFlipX)
        End If

        ' Keeps the counter in 0..19 so the two walk frames keep alternating.
        If MoveNinja >= 20 Then MoveNinja = 0
    End Sub

    ''' <summary>
    ''' Chooses the sumo sprite from MoveSumo: 1–9 frame 1, 10–19 frame 3, 20–29 frame 2. It wraps
    ''' at 30.
    ''' </summary>
    Private Sub animaSumo()
        ' On a ladder the counter is forced to 0, which matches no range, so the current sprite is
        ' kept.
        If Estado.Objetos(FASE, Lsumo, Tsumo) = "ESCALERA" Then MoveSumo = 0
        If MoveSumo < 10 And MoveSumo > 0 Then
            SumoImage = SpriteSumo.Images(1)

            If SumoFlip Then SumoImage.RotateFlip(RotateFlipType.RotateNoneFlipX)
        End If

        If MoveSumo > 9 And MoveSumo < 20 Then : SumoImage = SpriteSumo.Images(3)
            If SumoFlip Then SumoImage.RotateFlip(RotateFlipType.RotateNoneFlipX)

        End If

        If MoveSumo > 19 And MoveSumo < 30 Then
            SumoImage = SpriteSumo.Images(2)
            If SumoFlip Then SumoImage.RotateFlip(RotateFlipType.RotateNoneFlipX)
        End If

        If MoveSumo > 49 And MoveSumo < 40 Then
            SumoImage = SpriteSumo.Images(3)
            If SumoFlip Then SumoImage.RotateFlip(RotateFlipType.RotateNoneFlipX)
        End If

        ' Frame 0 in the air overrides the walk frames and restarts the cycle.
        If SumoenAire Then
            SumoImage = SpriteSumo.Images(0) : MoveSumo = 0
            If SumoFlip Then SumoImage.RotateFlip(RotateFlipType.RotateNoneFlipX)
        End If

        If MoveSumo >= 30 Then MoveSumo = 0
    End Sub

    ''' <summary>
    ''' Runs once per tick. It drives regeneration and respawn for both enemies through their
    ''' counters, then advances Bruce's knockdown through BRUCEenKO.
    ''' </summary>
    Private Sub Refresco()

        NinjaResucitar = NinjaResucitar + 1
        ' A dead ninja respawns when the counter reaches 250; IniciarNinja also resets the
        ' counter.
        If NinjaResucitar = 250 And NinjaMuerto Then IniciarNinja()

        ' Keeps the counter in 0..249.
        If NinjaResucitar >= 250 Then NinjaResucitar = 0
        ' While the ninja is alive the counter resets every 50 calls, so it never reaches 250.
        ' Each reset gives +2 energy if it is not KO, capped at 50; for example, 20 up to 50 takes
        ' 15 resets, or 750 calls.
        If NinjaResucitar = 50 And NinjaMuerto = False Then
            NinjaResucitar = 0
            If KOninja = False Then EnergyNinja = EnergyNinja + 2
            If EnergyNinja >= 50 Then EnergyNinja = 50
            NinjaEnergia.Width = EnergyNinja * 3
        End If

        ' The sumo follows the same 250-call respawn and 50-call regeneration timing.
        SumoResucitar = SumoResucitar + 1
        If SumoResucitar = 250 And SumoMuerto Then IniciarSumo()

        If SumoResucitar >= 250 Then SumoResucitar = 0
        If SumoResucitar = 50 And SumoMuerto = False Then
            SumoResucitar = 0
            If KOsumo = False And SumoMuerto = False Then EnergySumo = EnergySumo + 2
            If EnergySumo >= 50 Then EnergySumo = 50
            SumoEnergia.Width = EnergySumo * 3
        End If


        ' Runs last, so its knockdown sprite replaces any sprite set earlier in the tick.
        BRUCEenKO()
    End Sub

    ''' <summary>
    ''' Restores the ninja to full energy (bar 150 px) at NinjaPosX/NinjaPosY and clears NinjaMuerto
    ''' so regeneration resumes. It then calls animaNinja to set the first walk sprite.
    ''' </summary>
    Private Sub IniciarNinja()
        NinjaResucitar = 0
        EnergyNinja = 50
        NinjaImage = SpriteNinja.Images(1)
        NinjaEnergia.Width = EnergyNinja * 3
        NinjaMuerto = False

        MoveNinja = 0
        ' lninjaTEMP is reset to 250 on every respawn.
        lninjaTEMP = 250

        Lninja = NinjaPosX
        Tninja = NinjaPosY
        animaNinja()
    End Sub

    ''' <summary>
    ''' Subtracts damage from Bruce's energy. His bar is 1 px per point, unlike the 3 px enemy bars.
    ''' </summary>
    Private Sub BruceDano(ByVal dano As Short)
        EnergyBruce = EnergyBruce - dano
        BruceEnergia.Width = EnergyBruce
        ' Once energy is 0 or less, BRUCEenKO never clears KoBruce, so the knockdown runs until
        ' GameOver.
        If EnergyBruce <= 0 Then KoBruce = True
    End Sub

    ''' <summary>
    ''' This counter runs on every call, not only while knocked out. Every 150 calls it wraps to 0
    ''' and clears KoBruce while he has energy left. Being hit does not reset it, so a knockdown
    ''' ends at the next wrap and can last anywhere from 1 to 150 calls.
    ''' </summary>
    Private Sub BRUCEenKO()
        BruceResucitar = BruceResucitar + 1
        If BruceResucitar >= 150 Then BruceResucitar = 0 : If EnergyBruce > 0 Then KoBruce = False

        ' The knockdown sprites depend on where the counter is: 0–25 frame 13, 26–39 frame 9,
        ' 40–45 frame 10, then frames 14 and 15 alternating every 10 calls up to 120, and frame 16
        ' after that.
        If KoBruce And BruceResucitar <= 25 Then
            BruceImage = SpriteBruce.Images(13)
            If bruceFlip Then BruceImage.RotateFlip(RotateFlipType.RotateNoneFlipX)

        ElseIf KoBruce And BruceResucitar > 25 And BruceResucitar < 40 Then
            BruceImage = SpriteBruce.Images(9)
            If bruceFlip Then BruceImage.RotateFlip(RotateFlipType.RotateNoneFlipX)

        ElseIf KoBruce And BruceResucitar > 39 And BruceResucitar < 46 Then
            BruceImage = SpriteBruce.Images(10)
            If bruceFlip Then BruceImage.RotateFlip(RotateFlipType.RotateNoneFlipX)

        ElseIf KoBruce And BruceResucitar > 45 And BruceResucitar < 50 Then
            BruceImage = SpriteBruce.Images(14)
            ' The sound plays only on counter value 46, so once per cycle.
            If BruceResucitar = 46 Then playsonido(3)
            If bruceFlip Then BruceImage.RotateFlip(RotateFlipType.RotateNoneFlipX)

        ElseIf KoBruce And BruceResucitar > 49 And BruceResucitar < 60 Then
            BruceImage = SpriteBruce.Images(15)
            If bruceFlip Then BruceImage.RotateFlip(RotateFlipType.RotateNoneFlipX)

        ElseIf KoBruce And BruceResucitar > 59 And BruceResucitar < 70 Then
            BruceImage = SpriteBruce.Images(14)
            If bruceFlip Then BruceImage.RotateFlip(RotateFlipType.RotateNoneFlipX)

        ElseIf KoBruce And BruceResucitar > 69 And BruceResucitar < 80 Then
            BruceImage = SpriteBruce.Images(15)
            If bruceFlip Then BruceImage.RotateFlip(RotateFlipType.RotateNoneFlipX)

        ElseIf KoBruce And BruceResucitar > 79 And BruceResucitar < 90 Then
            BruceImage = SpriteBruce.Images(14)
            If bruceFlip Then BruceImage.RotateFlip(RotateFlipType.RotateNoneFlipX)

        ElseIf KoBruce And BruceResucitar > 89 And BruceResucitar < 100 Then
            BruceImage = SpriteBruce.Images(15)
            If bruceFlip Then BruceImage.RotateFlip(RotateFlipType.RotateNoneFlipX)

        ElseIf KoBruce And BruceResucitar > 99 And BruceResucitar < 121 Then
            BruceImage = SpriteBruce.Images(14)
            If bruceFlip Then BruceImage.RotateFlip(RotateFlipType.RotateNoneFlipX)

        ElseIf KoBruce And BruceResucitar > 120 Then
            ' The final frame is also where a knockdown with no energy left sets GameOver.
            BruceImage = SpriteBruce.Images(16)
            If bruceFlip Then BruceImage.RotateFlip(RotateFlipType.RotateNoneFlipX)

            If EnergyBruce <= 0 Then GameOver = True

        End If

        ' Knockback: for counter values up to 40 Bruce slides 2 px per call away from the way he
        ' faces, and up to 25 he also moves 3 up, i.e. at most 78 when the knockdown starts at 0.
        If KoBruce And bruceFlip = False And BruceResucitar <= 40 Then Lbruce = Lbruce - 2
        If KoBruce And bruceFlip Then If BruceResucitar <= 40 Then Lbruce = Lbruce + 2
        If KoBruce Then If BruceResucitar <= 25 Then Tbruce = Tbruce - 3
    End Sub

    ''' <summary>
    ''' Respawns the sumo at full energy (bar 150 px) at SumoPosX/SumoPosY and clears SumoMuerto so
    ''' regeneration resumes.
    ''' </summary>
    Private Sub IniciarSumo()
        SumoImage = SpriteSumo.Images(0)
        SumoResucitar = 0
        EnergySumo = 50
        Lsumo = SumoPosX
        Tsumo = SumoPosY
        ' This replaces the frame 0 set at the start, so a respawned sumo shows frame 1.
        SumoImage = SpriteSumo.Images(1)
        SumoEnergia.Width = EnergySumo * 3
        SumoMuerto = False

        ' lsumoTEMP is reset to 500 on every respawn.
        lsumoTEMP = 500

    End Sub

End Class
