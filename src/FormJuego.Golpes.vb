' Runs the enemy attacks and the fire hazard damage for the fight screen, all through fields
' shared with the rest of FormJuego. GolpeaNinja and GolpeaSumo are state machines: while idle
' they roll whether to start an attack, then step a tick counter through phases that swap sprites,
' move the enemy and may knock Bruce out. Both use Radio for box proximity tests, and each Radio
' call also runs CogeFarolas, DanoLaser and DanoFuego. DanoFuego steps a counter kept in each fire
' object's Name and, once it passes 49, damages any character standing over it.
Partial Public Class FormJuego
    Inherits System.Windows.Forms.Form

    'Ninja
    '---------------------
    Private Sub GolpeaNinja()
        ' While idle, the counter is reset and a new attack is rolled. Once NinjaGolpe is True
        ' this block is skipped, so TempoNinja keeps counting across calls.
        If NinjaGolpe = False Then
            TempoNinja = 0
            Dim Personaje01, Personaje02 As Int16
            'Generador de golpes aleatorios
            Personaje01 = FormatNumber(Rnd() * 30, 0)
            ' FormatNumber rounds to a whole number that is converted to Int16. Personaje01 lands
            ' in 0 to 30 and Personaje02 in 0 to 200, each equal to 1 roughly one time in 30 and
            ' one in 200.
            Personaje02 = FormatNumber(Rnd() * 200, 0)

            ' Radio runs before the rolls are applied, so its fire, laser and CogeFarolas side
            ' effects happen on every idle call whatever the dice give.
            If Radio(Lbruce, Tbruce, Lninja, Tninja, 70, 70) = True Then
                NinjaGolpe = True
            End If

            ' Being within 70 px on both axes only allows the attack; it starts only if the
            ' 1-in-30 roll also hits.
            If NinjaGolpe = True And Personaje01 <> 1 Then
                NinjaGolpe = False
            End If
            ' This roll ignores distance, so the ninja now and then attacks from anywhere on
            ' screen.
            If Personaje02 = 1 Then
                NinjaGolpe = True
            End If

            ' No new attack starts while Bruce is knocked out.
            If KoBruce = True Then
                NinjaGolpe = False
            End If
        End If

        ' This test sits outside the idle block, so a knocked-out ninja drops even an attack in
        ' progress. TempoNinja keeps its value until the next idle call resets it.
        If KOninja = True Then
            NinjaGolpe = False
        End If

        If NinjaGolpe = True Then
            'Si es energia no golpea porque es una imagen nada más
            If Estado.Objetos(FASE, Lninja, Tninja) = "ENERGIA" Then
                NinjaGolpe = False
            End If
        End If

        If NinjaGolpe = True Then
            ' TempoNinja is 1 on the first attacking call, because the idle block has just set it
            ' to 0.
            TempoNinja = TempoNinja + 1

            ' Ticks 1 to 10 hold sprite 9 without moving. NinjaFlip is read on every tick, so the
            ' ninja can still turn during the attack.
            If TempoNinja < 11 Then
                NinjaImage = SpriteNinja.Images.Item(9)
            End If

            If NinjaFlip = True Then
                NinjaImage.RotateFlip(RotateFlipType.RotateNoneFlipX)
            End If
            MoveNinja = 0

            ' Ticks 11 to 20 show sprite 11 and play sound 6 on tick 15. The ninja moves 2 px per
            ' tick toward the side it faces (20 px in total) and rises 3 px per tick unless abj is
            ' True (30 px in total).
            If TempoNinja > 10 And TempoNinja < 21 Then
                NinjaImage = SpriteNinja.Images.Item(11)
                If TempoNinja = 15 Then playsonido(6)
                If abj = False Then
                    Tninja = Tninja - 3 : ctarodillo = 0
                End If

                If NinjaFlip = True Then
                    NinjaImage.RotateFlip(RotateFlipType.RotateNoneFlipX)
                    Lninja = Lninja - 2
                Else
                    Lninja = Lninja + 2
                End If
                MoveNinja = 0
            End If
            ' From tick 21 the ninja keeps sliding 2 px per tick without rising. By tick 51 that
            ' adds 62 px, which makes 82 px for the whole attack.
            If TempoNinja > 20 Then
                NinjaImage = SpriteNinja.Images.Item(12)

                If NinjaFlip = True Then
                    NinjaImage.RotateFlip(RotateFlipType.RotateNoneFlipX)
                    Lninja = Lninja - 2
                Else
                    Lninja = Lninja + 2
                End If
                MoveNinja = 0
                ' The hit box is 30 px tall instead of the 70 px trigger box. Damage can land only
                ' on tick 21, so if Bruce is out of range on that tick, the rest of the move
                ' cannot hurt him.
                If Radio(Lbruce, Tbruce, Lninja, Tninja, 70, 30) = True And TempoNinja > 20 = True Then
                    If TempoNinja = 21 And abj = False Then
                        playsonido(14)
                        ' Setting KoBruce also stops both enemies from starting a new attack until
                        ' the flag is cleared.
                        KoBruce = True
                        BruceResucitar = 0
                        BruceDano(32)
                    End If
                End If

                ' Tick 51 ends the attack, and the next call is idle again.
                If TempoNinja > 50 Then
                    TempoNinja = 0
                    NinjaGolpe = False
                End If
            End If
        Else
            NinjaGolpe = False
        End If
    End Sub

    'Sumo
    '-----------------
    Private Sub GolpeaSumo()
        ' The start rules match GolpeaNinja: about 1 in 30 when within 70 px, about 1 in 200 from
        ' anywhere, and none while Bruce is knocked out.
        If SumoGolpe = False Then
            TempoSumo = 0
            Dim Personaje01, Personaje02 As Int16

            'Generador de golpes aleatorios
            Personaje01 = FormatNumber(Rnd() * 30, 0)
            Personaje02 = FormatNumber(Rnd() * 200, 0)
            ' Facing is captured on each idle call and frozen for the whole attack. The ninja
            ' reads NinjaFlip on every tick, but the sumo cannot turn mid-charge.
            TempSumoFlip = SumoFlip

            If Radio(Lbruce, Tbruce, Lsumo, Tsumo, 70, 70) = True Then
                SumoGolpe = True
            End If

            If SumoGolpe = True And Personaje01 <> 1 Then
                SumoGolpe = False
            End If
            If Personaje02 = 1 Then
                SumoGolpe = True
            End If

            If KoBruce = True Then
                SumoGolpe = False
            End If
        End If

        ' As with the ninja, a knockout cancels even an attack in progress.
        If KOsumo = True Then SumoGolpe = False

        If SumoGolpe = True Then
            'Si es energia no golpea porque es una imagen nada más
            If Estado.Objetos(FASE, Lsumo, Tsumo) = "ENERGIA" Then SumoGolpe = False
        End If

        If SumoGolpe = True Then
            TempoSumo = TempoSumo + 1

            ' Ticks 1 to 10 use sprite 3. Ticks 11 to 27 jump with sprite 9, 2 px forward per tick
            ' and 4 px up unless abj is True (68 px over 17 ticks). Tick 28 matches neither range
            ' and keeps the sprite of tick 27.
            ' From 29 the sumo charges 5 px per tick, 160 px by tick 60.
            If TempoSumo < 11 Then
                SumoImage = SpriteSumo.Images.Item(3)
            End If
            If TempSumoFlip = True And TempoSumo < 11 Then
                SumoImage.RotateFlip(RotateFlipType.RotateNoneFlipX)
            End If
            MoveSumo = 0
            If TempoSumo > 10 And TempoSumo < 28 Then
                If TempoSumo = 11 Then playsonido(4)
                SumoImage = SpriteSumo.Images.Item(9)
                If abj = False Then Tsumo = Tsumo - 4

                If TempSumoFlip = True Then
                    SumoImage.RotateFlip(RotateFlipType.RotateNoneFlipX)
                    Lsumo = Lsumo - 2
                Else
                    Lsumo = Lsumo + 2
                End If
                MoveSumo = 0
            End If
            If TempoSumo > 28 Then

                If TempSumoFlip = True Then
                    SumoImage.RotateFlip(RotateFlipType.RotateNoneFlipX)
                    Lsumo = Lsumo - 2
                Else
                    Lsumo = Lsumo + 2
                End If
                MoveSumo = 0

                ' TempoSumo is above 28 here, so the > 25 test always holds. Later tests overwrite
                ' earlier ones, which gives sprite 10 for ticks 29 to 35, sprite 11 for 36 to 45,
                ' sprite 10 for 46 to 55 and sprite 11 from 56 on. Sound 5 plays on ticks 40 and
                ' 50.
                If TempoSumo > 25 Then SumoImage = SpriteSumo.Images.Item(10)
                If TempoSumo = 40 Then playsonido(5)
                If TempoSumo > 35 Then SumoImage = SpriteSumo.Images.Item(11)
                If TempoSumo > 45 Then SumoImage = SpriteSumo.Images.Item(10)
                If TempoSumo = 50 Then playsonido(5)
                If TempoSumo > 55 Then SumoImage = SpriteSumo.Images.Item(11)

                If TempSumoFlip = True Then
                    SumoImage.RotateFlip(RotateFlipType.RotateNoneFlipX)
                    Lsumo = Lsumo - 3
                Else
                    Lsumo = Lsumo + 3
                End If
                MoveSumo = 0

                ' The sumo's hit can land on any tick from 29 to 60, unlike the ninja's single
                ' tick. The KoBruce test limits it to one hit per knockout.
                If Radio(Lbruce, Tbruce, Lsumo, Tsumo, 70, 30) = True And TempoSumo > 28 = True Then
                    If abj = False And KoBruce = False Then
                        playsonido(14)
                        KoBruce = True
                        BruceResucitar = 0
                        BruceDano(32)
                    End If
                End If
                ' Tick 61 ends the charge, and the next call is idle again.
                If TempoSumo > 60 Then
                    TempoSumo = 0
                    SumoGolpe = False
                End If
            End If
        Else
            SumoGolpe = False
        End If
    End Sub


    '-----------------------MODULO DE RADIO---------------------
    Private Function Radio(ByVal Lpersonaje1 As Int16, ByVal Tpersonaje1 As Int16, ByVal Lpersonaje2 As Int16, ByVal Tpersonaje2 As Int16, ByVal LRSTDistancia As Int16, ByVal TRSTDistancia As Int16)

        ' Box with edges included: LRSTDistancia bounds the horizontal offset and TRSTDistancia
        ' the vertical one. Example: (100,200) against (160,220) is inside at 70, 30.
        Radio = False
        ' The function has no declared type, so it returns an untyped True or False. Edge check
        ' with 70, 30: (100,200) against (170,230) is still inside, but (100,200) against
        ' (171,200) is not.
        If Lpersonaje1 - LRSTDistancia <= Lpersonaje2 And Lpersonaje1 + LRSTDistancia >= Lpersonaje2 And Tpersonaje1 - TRSTDistancia <= Tpersonaje2 And Tpersonaje1 + TRSTDistancia >= Tpersonaje2 Then Radio = True
        ' These three calls run on every Radio call, whatever the result, so the fire counters in
        ' DanoFuego advance once per proximity test. Each GolpeaNinja or GolpeaSumo call makes at
        ' most one test, and neither makes any during ticks 1 to 20 (ninja) or 1 to 28 (sumo).
        CogeFarolas()
        DanoLaser()
        DanoFuego()
    End Function

    '--------------------MODULO DE FUEGO--------------------
    Private Sub DanoFuego()
        'Vemos si hay objetos hay objetos que realizan observación
        If MyControlArrayObjetos.contador <= 0 Then Exit Sub

        ' Objects whose AccessibleDescription is 2 are fire hazards, and their Name stores a
        ' counter as text. 0 means idle; a character stepping in sets it to 1, and it then climbs
        ' by one per call. CInt reads AccessibleDescription and AccessibleName of every object, so
        ' each must hold numeric text.
        For i As Int16 = 0 To MyControlArrayObjetos.contador - 1
            If CInt(MyControlArrayObjetos(i).AccessibleDescription) = 2 Then
                If CInt(MyControlArrayObjetos(i).Name) > 0 Then
                    ' Adding an Integer to a String here is numeric addition, so "12" becomes 13
                    ' and is stored back as text.
                    MyControlArrayObjetos(i).Name = MyControlArrayObjetos(i).Name + 1
                End If

                ' Frame schedule: fuego2 at 50, fuego3 at 55, fuego4 at 60, fuego3 at 65, fuego2
                ' at 69 and fuego1 at 75. The range checks below set fuego0 at 3.
                If CInt(MyControlArrayObjetos(i).Name) = 50 Or CInt(MyControlArrayObjetos(i).Name) = 69 Then
                    MyControlArrayObjetos(i).BackgroundImage = fuego2
                End If
                If CInt(MyControlArrayObjetos(i).Name) = 55 Or CInt(MyControlArrayObjetos(i).Name) = 65 Then
                    MyControlArrayObjetos(i).BackgroundImage = fuego3
                End If
                If CInt(MyControlArrayObjetos(i).Name) = 60 Then
                    MyControlArrayObjetos(i).BackgroundImage = fuego4
                End If
                If CInt(MyControlArrayObjetos(i).Name) = 75 Then
                    MyControlArrayObjetos(i).BackgroundImage = fuego1
                End If
                ' After 75 the counter wraps to 0, so the fire stays dormant until someone is in
                ' range again, which restarts it at 1 in the same call.
                If CInt(MyControlArrayObjetos(i).Name) > 75 Then MyControlArrayObjetos(i).Name = 0

                'Sonido de fuego
                If CInt(MyControlArrayObjetos(i).Name) = 55 Then playsonido(15)

                'Vemos si hay objetos hay objetos que realizan observación
                If MyControlArrayObjetos.contador <= 0 Then Exit For

                ' AccessibleName holds the flame's horizontal offset from Left. A value of 1500 or
                ' more means the offset plus 2000, with the test point 174 px above Top.
                If CInt(MyControlArrayObjetos(i).AccessibleName) < 1500 Then
                    ' Bruce is in range when Lbruce is from Left plus the offset to 44 px beyond
                    ' it, and Top is at most 40 px above and 30 px below Tbruce. Example: Left 100
                    ' with AccessibleName 50 covers Lbruce 150 to 194.
                    If CInt(MyControlArrayObjetos(i).AccessibleDescription) = 2 And CInt(MyControlArrayObjetos(i).AccessibleName) <= Lbruce - MyControlArrayObjetos(i).Left And CInt(MyControlArrayObjetos(i).AccessibleName) >= (Lbruce - 44 - MyControlArrayObjetos(i).Left) And MyControlArrayObjetos(i).Top <= Tbruce + 30 And MyControlArrayObjetos(i).Top >= Tbruce - 40 And MyControlArrayObjetos(i).Visible Then
                        If CInt(MyControlArrayObjetos(i).Name) = 0 Then MyControlArrayObjetos(i).Name = 1

                        If CInt(MyControlArrayObjetos(i).Name) = 3 Then MyControlArrayObjetos(i).BackgroundImage = fuego0
                        ' Damage repeats on each call while the counter is 50 to 75 and Bruce
                        ' stays in range, up to 26 calls per cycle. When FASE is 20 each call
                        ' costs 1 point instead of 10.
                        If CInt(MyControlArrayObjetos(i).Name) > 49 Then
                            If FASE = 20 Then BruceDano(1) Else BruceDano(10)
                            BruceImage = SpriteBruce.Images.Item(22)
                            ' Rnd(2) gives the next number in [0,1), and CInt rounds it to 0 or 1,
                            ' so the hurt sprite is mirrored about half the time.
                            Dim flip As Int16 = CInt(Rnd(2))
                            If flip = 1 Then BruceImage.RotateFlip(RotateFlipType.RotateNoneFlipX)
                            patada = False
                        End If
                    End If
                Else
                    ' This is the same test for offsets stored as 2000 plus the offset, comparing
                    ' Top - 174 with Tbruce. FASE does not change the damage in this branch.
                    If CInt(MyControlArrayObjetos(i).AccessibleDescription) = 2 And CInt(MyControlArrayObjetos(i).AccessibleName - 2000) <= Lbruce - MyControlArrayObjetos(i).Left And CInt(MyControlArrayObjetos(i).AccessibleName - 2000) >= (Lbruce - 44 - MyControlArrayObjetos(i).Left) And (MyControlArrayObjetos(i).Top - 174) <= Tbruce + 30 And (MyControlArrayObjetos(i).Top - 174) >= Tbruce - 40 And MyControlArrayObjetos(i).Visible Then
                        If CInt(MyControlArrayObjetos(i).Name) = 0 Then MyControlArrayObjetos(i).Name = 1
                        If CInt(MyControlArrayObjetos(i).Name) = 3 Then MyControlArrayObjetos(i).BackgroundImage = fuego0
                        If CInt(MyControlArrayObjetos(i).Name) > 49 Then
                            BruceDano(10)
                            BruceImage = SpriteBruce.Images.Item(22)
                            Dim flip As Int16 = CInt(Rnd(2))
                            If flip = 1 Then BruceImage.RotateFlip(RotateFlipType.RotateNoneFlipX)
                            patada = False
                        End If
                    End If
                End If

                ' The ninja uses the same 44 px window. Each call in range costs 17 energy and
                ' sets KOninja, which also cancels any ninja attack in GolpeaNinja.
                If CInt(MyControlArrayObjetos(i).AccessibleName) < 1500 Then
                    If CInt(MyControlArrayObjetos(i).AccessibleDescription) = 2 And CInt(MyControlArrayObjetos(i).AccessibleName) <= Lninja - MyControlArrayObjetos(i).Left And CInt(MyControlArrayObjetos(i).AccessibleName) >= (Lninja - 44 - MyControlArrayObjetos(i).Left) And MyControlArrayObjetos(i).Top <= Tninja + 30 And MyControlArrayObjetos(i).Top >= Tninja - 40 And MyControlArrayObjetos(i).Visible Then
                        If CInt(MyControlArrayObjetos(i).Name) = 0 Then MyControlArrayObjetos(i).Name = 1
                        If CInt(MyControlArrayObjetos(i).Name) = 3 Then MyControlArrayObjetos(i).BackgroundImage = fuego0
                        If CInt(MyControlArrayObjetos(i).Name) > 49 Then
                            EnergyNinja = EnergyNinja - 17
                            KOninja = True
                            NinjaImage = SpriteNinja.Images.Item(6)
                            Dim flip As Int16 = CInt(Rnd(2))
                            If flip = 1 Then NinjaImage.RotateFlip(RotateFlipType.RotateNoneFlipX)
                            patada = False
                        End If
                    End If
                Else
                    If CInt(MyControlArrayObjetos(i).AccessibleDescription) = 2 And CInt(MyControlArrayObjetos(i).AccessibleName - 2000) <= Lninja - MyControlArrayObjetos(i).Left And CInt(MyControlArrayObjetos(i).AccessibleName - 2000) >= (Lninja - 44 - MyControlArrayObjetos(i).Left) And (MyControlArrayObjetos(i).Top - 174) <= Tninja + 30 And (MyControlArrayObjetos(i).Top - 174) >= Tninja - 40 And MyControlArrayObjetos(i).Visible Then
                        If CInt(MyControlArrayObjetos(i).Name) = 0 Then MyControlArrayObjetos(i).Name = 1
                        If CInt(MyControlArrayObjetos(i).Name) = 3 Then MyControlArrayObjetos(i).BackgroundImage = fuego0
                        If CInt(MyControlArrayObjetos(i).Name) > 49 Then
                            EnergyNinja = EnergyNinja - 17
                            KOninja = True
                            NinjaImage = SpriteNinja.Images.Item(6)
                            Dim flip As Int16 = CInt(Rnd(2))
                            If flip = 1 Then NinjaImage.RotateFlip(RotateFlipType.RotateNoneFlipX)
                            patada = False
                        End If
                    End If
                End If

            End If

            ' The sumo checks sit outside the AccessibleDescription = 2 block, but their
            ' conditions repeat that test, so they still act only on fire objects.
            If CInt(MyControlArrayObjetos(i).AccessibleName) < 1500 Then
                If CInt(MyControlArrayObjetos(i).AccessibleDescription) = 2 And CInt(MyControlArrayObjetos(i).AccessibleName) <= Lsumo - MyControlArrayObjetos(i).Left And CInt(MyControlArrayObjetos(i).AccessibleName) >= (Lsumo - 44 - MyControlArrayObjetos(i).Left) And MyControlArrayObjetos(i).Top <= Tsumo + 30 And MyControlArrayObjetos(i).Top >= Tsumo - 40 And MyControlArrayObjetos(i).Visible Then
                    If CInt(MyControlArrayObjetos(i).Name) = 0 Then MyControlArrayObjetos(i).Name = 1
                    If CInt(MyControlArrayObjetos(i).Name) = 3 Then MyControlArrayObjetos(i).BackgroundImage = fuego0
                    ' Each call costs 5 energy, so a full 50-to-75 window can take up to 130.
                    If CInt(MyControlArrayObjetos(i).Name) > 49 Then
                        EnergySumo = EnergySumo - 5
                        KOsumo = True
                        SumoImage = SpriteSumo.Images.Item(6)
                        Dim flip As Int16 = CInt(Rnd(2))
                        If flip = 1 Then SumoImage.RotateFlip(RotateFlipType.RotateNoneFlipX)
                        patada = False
                    End If
                End If
            Else
                If CInt(MyControlArrayObjetos(i).AccessibleDescription) = 2 And CInt(MyControlArrayObjetos(i).AccessibleName - 2000) <= Lsumo - MyControlArrayObjetos(i).Left And CInt(MyControlArrayObjetos(i).AccessibleName - 2000) >= (Lsumo - 44 - MyControlArrayObjetos(i).Left) And (MyControlArrayObjetos(i).Top - 174) <= Tsumo + 30 And (MyControlArrayObjetos(i).Top - 174) >= Tsumo - 40 And MyControlArrayObjetos(i).Visible Then
                    If CInt(MyControlArrayObjetos(i).Name) = 0 Then MyControlArrayObjetos(i).Name = 1
                    If CInt(MyControlArrayObjetos(i).Name) = 3 Then MyControlArrayObjetos(i).BackgroundImage = fuego0
                    If CInt(MyControlArrayObjetos(i).Name) > 49 Then
                        EnergySumo = EnergySumo - 5
                        KOsumo = True
                        SumoImage = SpriteSumo.Images.Item(6)
                        Dim flip As Int16 = CInt(Rnd(2))
                        If flip = 1 Then SumoImage.RotateFlip(RotateFlipType.RotateNoneFlipX)
                        patada = False
                    End If
                End If
            End If
        Next i
    End Sub


End Class
