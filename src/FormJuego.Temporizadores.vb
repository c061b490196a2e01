' Runs the game's per-tick logic on two timers: TempGAME handles animation, gravity, wall and
' floor resolution, tile effects and enemy behaviour for Bruce, the ninja and the sumo, and
' TOBJETOS handles background objects, lantern reflections, score, music and the game-over
' countdown. Each character is a pair of left and top coordinates (Lbruce/Tbruce and so on).
' Estado.Pared, Estado.Suelo and Estado.Objetos read these coordinates against the current screen
' FASE, so each tick pushes everyone down by 2 and the screen geometry then pulls them back.
' ObjetosSuelos and ObjetosTecho paint extra floor or ceiling art once, guarded by
' objetospintados, and clamp the same coordinates. AnimarObjetos and ObjetoPuente both step the
' shared TimeObjArray and Pestadopuente counters, so a value one leaves behind carries into the
' other's cycle.
Partial Public Class FormJuego
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Main game tick. The order matters: animation and tile effects come first, then gravity and
    ''' collision for every character, then the air flags built from the before and after snapshots,
    ''' then hits and enemy AI, and Bruce's own punch and mix routines run last on the settled
    ''' positions.
    ''' </summary>
    Private Sub TempGAME_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TempGAME.Tick
        ' With Resume Next, a runtime error in any statement below skips only that statement, so
        ' one failing call does not abort the rest of the tick.
        On Error Resume Next
        If Err.Number <> 0 Then Err.Clear()

        '[[  EJECUTO SUBRUTINAS DE ANIMACION [[[
        Call animaBruce()
        Call animaNinja()
        Call animaSumo()
        Call Refresco()

        '//  COMPRUEBO LA BARRA Y LAS ESCALERAS ///
BarraProforma:
        ' The flag is cleared on every tick, so it holds only while the tile at Bruce's position
        ' reads BARRA, and BruceSalta is forced to 33 on each of those ticks.
        BruceenBarra = False
        If Estado.Objetos(FASE, Lbruce, Tbruce) = "BARRA" Then BruceenBarra = 1
        If BruceenBarra = True Then BruceSalta = 33

        '//  COMPRUEBO EL ACTUAL ESTADO DEL OBJETO ///
        If Estado.Objetos(FASE, Lbruce, Tbruce) = "PINCHOS" Then
            ' Spike damage is applied on every tick that Bruce's point stays on a PINCHOS tile,
            ' not once per touch.
            Call damagePINCHOS()
        End If
keys:
        ' The enemy-only PINCHOSx tile knocks the ninja or sumo down with energy set to 10 and the
        ' energy bar width at 3 pixels per point, giving 30. The KO branches further down then
        ' play the knockback.
        If Estado.Objetos(FASE, Lninja, Tninja) = "PINCHOSx" Then
            EnergyNinja = 10
            NinjaEnergia.Width = EnergyNinja * 3
            KOninja = True
            NinjaResucitar = 0
            If EnergyNinja <= 0 Then NinjaMuerto = 1
        End If
        If Estado.Objetos(FASE, Lsumo, Tsumo) = "PINCHOSx" Then
            EnergySumo = 10
            SumoEnergia.Width = EnergySumo * 3
            KOsumo = True
            SumoImage = SpriteSumo.Images(5)    'DEAD 1
            If SumoFlip = True Then SumoImage.RotateFlip(RotateFlipType.RotateNoneFlipX)
        End If

ENERGIA:
        ' While Bruce is on an energy tube he is frozen: his movement counter and punch timer are
        ' zeroed and frame 17 is shown.
        If Estado.Objetos(FASE, Lbruce, Tbruce) = "ENERGIA" Then
            moveBruce = 0
            TempPunho = 0
            BruceImage = SpriteBruce.Images(17)
            If bruceFlip = True Then
                BruceImage.RotateFlip(RotateFlipType.RotateNoneFlipX)
            End If
            ' TEmpTuboEnergia is one counter shared by all three characters. It resets to 1 and
            ' the sound plays every 7 increments (2 to 8), so with two characters on tubes it
            ' reaches 8 twice as fast.
            TEmpTuboEnergia = TEmpTuboEnergia + 1
            If TEmpTuboEnergia >= 8 Then playsonido(9) : TEmpTuboEnergia = 1
        End If
        If Estado.Objetos(FASE, Lsumo, Tsumo) = "ENERGIA" Then
            MoveSumo = -12
            SumoImage = SpriteSumo.Images(12)
            If SumoFlip = True Then
                SumoImage.RotateFlip(RotateFlipType.RotateNoneFlipX)
            End If
            TEmpTuboEnergia = TEmpTuboEnergia + 1
            If TEmpTuboEnergia >= 8 Then playsonido(9) : TEmpTuboEnergia = 1
        End If
        If Estado.Objetos(FASE, Lninja, Tninja) = "ENERGIA" Then
            MoveNinja = -12
            NinjaImage = SpriteNinja.Images(13)
            If NinjaFlip = True Then
                NinjaImage.RotateFlip(RotateFlipType.RotateNoneFlipX)
            End If
            TEmpTuboEnergia = TEmpTuboEnergia + 1
            If TEmpTuboEnergia >= 8 Then playsonido(9) : TEmpTuboEnergia = 1
        End If

        ' Dead enemies are parked at a top coordinate of -500 on every tick, and their later floor
        ' and wall checks run from there.
        If NinjaMuerto = True Then Tninja = -500
        If SumoMuerto = True Then Tsumo = -500

        ' The punch timer climbs by 1 per tick and is capped at 100. While it reads 10 to 20 the
        ' punch is switched off, so a punch lasts about 10 ticks after TempPunho is reset to 0.
        TempPunho = TempPunho + 1
        If TempPunho >= 100 Then TempPunho = 100
        If TempPunho >= 10 And TempPunho <= 20 Then
            punho = 0
            punhoOFF = 1
        End If
        ' These snapshots, taken before gravity, are compared after collision to decide whether
        ' each character moved sideways or is in the air.
        Dim LbruceTemp, TbruceTemp, LsumoAntes, TsumoTemp, LninjaAntes, TninjaTemp As Short
        LbruceTemp = Lbruce
        TbruceTemp = Tbruce
        LsumoAntes = Lsumo
        TsumoTemp = Tsumo
        LninjaAntes = Lninja
        TninjaTemp = Tninja
        ' Gravity is 2 pixels per tick for all three characters. If Estado.Suelo hands back the
        ' old top value the character is standing; otherwise the character is falling.
        Tbruce = Tbruce + 2
AjusteNinja:
        Tninja = Tninja + 2
        Tsumo = Tsumo + 2
        '//////////////////////////////////////////////////////////
        Lbruce = Estado.Pared(FASE, Lbruce, Tbruce)
        ' Bruce is resolved before ObjetosFASES runs, and the ninja and sumo after it, so anything
        ' ObjetosFASES does to the coordinates falls between the two.
        Tbruce = Estado.Suelo(FASE, Lbruce, Tbruce)

        '/// USO LA VARIABLE Tbruce YA QUE SOLO USO SUELO DE BRUCE PARA TECHOS ///
        Call ObjetosFASES(FASE) 'ajusta las posiciones de los objetos pintados en el fondo!
        '//////////////////////////////////////////////////////////////
        Lninja = Estado.Pared(FASE, Lninja, Tninja)
        Tninja = Estado.Suelo(FASE, Lninja, Tninja)
        Lsumo = Estado.Pared(FASE, Lsumo, Tsumo)
        Tsumo = Estado.Suelo(FASE, Lsumo, Tsumo)

        ' A nonzero value from Estado.Salidas at Bruce's position names the screen to switch to.
        FaseSalida = Estado.Salidas(FASE, Lbruce, Tbruce)
        If FaseSalida <> 0 Then NuevaPantalla(FaseSalida)

        ' Killing the final boss always jumps to screen 21, whatever exit was taken above on the
        ' same tick.
        If BichoFinalMuerto = True Then FASE = 21 : NuevaPantalla(21)
        ' Randomize reseeds VB's Rnd from the system timer on every game tick.
        Randomize()
        '/// SI NINJA ESTA LIBRE SE MUEVE ///
        If LninjaAntes <> Lninja Then
            NinjaImage = SpriteNinja.Images(1)
            If NinjaFlip = True Then
                NinjaImage.RotateFlip(RotateFlipType.RotateNoneFlipX)
            End If
        End If
        If LbruceTemp <> Lbruce Then
            BruceImage = SpriteBruce.Images(0)
            If bruceFlip = True Then
                BruceImage.RotateFlip(RotateFlipType.RotateNoneFlipX)
            End If
        End If

        '/// COMPRUEBO SI LOS PERSONAJES ESTAN EN EL AIRE ///
        If TbruceTemp = Tbruce Then BruceenAire = 0 Else BruceenAire = 1
        If TninjaTemp = Tninja Then NinjaenAire = 0 Else NinjaenAire = 1
        If TsumoTemp = Tsumo Then SumoenAire = 0 Else SumoenAire = 1

        ' Hit checks run after collision and the air flags are set, but before the chase code
        ' moves the enemies again.
        Call GolpeaNinja()
        Call GolpeaSumo()
        '///// SI NINJA NO ESTA DANYADO PERSIGUE A BRUCE //////
        If KOninja = False Then
            ' lninjaTEMP is a knockback counter shared with the KO branch below. Resetting it
            ' here, while the ninja is not knocked out, makes every KO start from 0.
            lninjaTEMP = 0
            '/// SI ESTA PARADO EN DIRECCIONES OPUESTAS ///
            If Tbruce >= Tninja Then
                If Lninja < (Lbruce - 40) Then
                    Lninja = Lninja + 2
                    If NinjaenAire = True Then Lninja = Lninja - 2
                    MoveNinja = MoveNinja + 1
                    NinjaFlip = 0
                End If
            ElseIf Lninja < Lbruce And NinjaGolpe = False Then
                NinjaImage = SpriteNinja.Images(0)
            End If
            '/// SI ESTA PARADO EN DIRECCIONES OPUESTAS ///
            If Tbruce >= Tninja Then
                If Lninja > (Lbruce + 40) Then
                    Lninja = Lninja - 2
                    If NinjaenAire = True Then Lninja = Lninja + 2
                    MoveNinja = MoveNinja + 1
                    NinjaFlip = 1
                End If
            ElseIf Lninja >= Lbruce And NinjaGolpe = False Then
                NinjaImage = SpriteNinja.Images(0)
                NinjaImage.RotateFlip(RotateFlipType.RotateNoneFlipX)
            End If

        Else
            ' Knockback path: the tick's +2 gravity and -3 here give a net rise of 1 per tick
            ' while lninjaTEMP is below 30. From 30 the +2 makes it a net fall of 1, and from 60 a
            ' fall of 2, with Estado.Suelo clamping on the next tick.
            Tninja = Tninja - 3
            ' lninjaTEMP goes up in steps of 2 from 0, so it equals 20 on exactly one tick of each
            ' KO, and a dead ninja scores 100 only once.
            If lninjaTEMP = 20 Then
                If EnergyNinja <= 0 Then playsonido(10) : GrabaPuntos = GrabaPuntos + 100
            End If
            ' Facing flag set: the ninja slides 4 pixels right per tick and is drawn mirrored.
            ' From lninjaTEMP 60 the -4 cancels the slide. Frame 6 is the early knockback frame, 7
            ' the later one, and 8 is used whenever energy is gone.
            If NinjaFlip = True Then
                Lninja = Lninja + 4
                lninjaTEMP = lninjaTEMP + 2
                NinjaImage = SpriteNinja.Images(6)
                If EnergyNinja <= 0 Then NinjaImage = SpriteNinja.Images(8)    'DEAD 1
                NinjaImage.RotateFlip(RotateFlipType.RotateNoneFlipX)
                If lninjaTEMP >= 30 Then
                    NinjaImage = SpriteNinja.Images(7)
                    If EnergyNinja <= 0 Then NinjaImage = SpriteNinja.Images(8)    'DEAD 1
                    NinjaImage.RotateFlip(RotateFlipType.RotateNoneFlipX)
                    Tninja = Tninja + 2
                    If lninjaTEMP >= 60 Then
                        ' A dead ninja's counter gains only a net 1 per tick from 60 on, so
                        ' reaching 150 takes 90 more ticks instead of 45, and the body stays down
                        ' longer.
                        If EnergyNinja <= 0 Then lninjaTEMP = lninjaTEMP - 1
                        Tninja = Tninja + 1
                        Lninja = Lninja - 4
                    End If
                End If
                ' In this single-line If, all three statements depend on the counter reaching 150.
                ' The ninja recovers, and it is marked dead only if its energy is 0 or less.
                If lninjaTEMP >= 150 Then KOninja = 0 : NinjaResucitar = 0 : If EnergyNinja <= 0 Then NinjaMuerto = 1
            Else
                ' Mirror of the branch above for the other facing: the slide is 4 pixels left,
                ' undone from 60 on, with the same frames and the same end at 150.
                Lninja = Lninja - 4
                lninjaTEMP = lninjaTEMP + 2
                NinjaImage = SpriteNinja.Images(6)
                If EnergyNinja <= 0 Then NinjaImage = SpriteNinja.Images(8)    'DEAD 1
                If lninjaTEMP >= 30 Then
                    NinjaImage = SpriteNinja.Images(7)
                    If EnergyNinja <= 0 Then NinjaImage = SpriteNinja.Images(8)    'DEAD 1
                    Tninja = Tninja + 2
                    If lninjaTEMP >= 60 Then
                        If EnergyNinja <= 0 Then lninjaTEMP = lninjaTEMP - 1
                        Tninja = Tninja + 1
                        Lninja = Lninja + 4
                    End If
                End If
                If lninjaTEMP >= 150 Then KOninja = 0 : NinjaResucitar = 0 : If EnergyNinja <= 0 Then NinjaMuerto = 1
            End If
        End If


SUMO:
        If KOsumo = False Then
            ' The sumo's knockback counter restarts whenever it is not knocked out.
            lsumoTEMP = 0
            ' A ladder at the sumo's position, or 60 pixels above it, with Bruce higher up calls
            ' SumoEscalera(False). A ladder at its position with Bruce lower calls
            ' SumoEscalera(True). Either case cancels any attack in progress.
            If (Estado.Objetos(FASE, Lsumo, Tsumo - 60) = "ESCALERA" _
             Or Estado.Objetos(FASE, Lsumo, Tsumo) = "ESCALERA") And Tbruce < Tsumo Then SumoBajar = 0 : SumoEscalera(False) : SumoGolpe = 0
            If Estado.Objetos(FASE, Lsumo, Tsumo) = "ESCALERA" And Tbruce > Tsumo Then SumoBajar = 1 : SumoEscalera(True) : SumoGolpe = 0

            ' The test parses as (Objetos(...) = "ESCALERA") = False, so the sumo walks 3 pixels
            ' toward Bruce only when it is off a ladder, not attacking, and more than 50 pixels
            ' away.
            If SumoGolpe = False And Lsumo > (Lbruce + 50) And Estado.Objetos(FASE, Lsumo, Tsumo) = "ESCALERA" = False Then
                Lsumo = Lsumo - 3
                MoveSumo = MoveSumo + 1
                SumoFlip = 1
            End If
            If SumoGolpe = False And Lsumo < (Lbruce - 50) And Estado.Objetos(FASE, Lsumo, Tsumo) = "ESCALERA" = False Then
                Lsumo = Lsumo + 3
                MoveSumo = MoveSumo + 1
                SumoFlip = 0
            End If
            '******* golpe ********
            If Lsumo = Lbruce - 50 Then MoveSumo = 0
        Else
            If Lsumo = Lbruce - 50 Then MoveSumo = 0
            ' Sumo knockback works like the ninja's, with a 3-pixel slide undone from lsumoTEMP 60
            ' on, frames 5 then 6 from 30 on, and recovery at 200 (100 ticks). The counter
            ' advances only while SumoGolpe is False.
            Tsumo = Tsumo - 3
            If SumoFlip = True And SumoGolpe = False Then
                Lsumo = Lsumo + 3
                lsumoTEMP = lsumoTEMP + 2
                SumoImage = SpriteSumo.Images(5)    'DEAD 1
                SumoImage.RotateFlip(RotateFlipType.RotateNoneFlipX)
                If lsumoTEMP >= 30 Then
                    SumoImage = SpriteSumo.Images(6)    'DEAD 2
                    SumoImage.RotateFlip(RotateFlipType.RotateNoneFlipX)
                    Tsumo = Tsumo + 2
                    If lsumoTEMP >= 60 Then Lsumo = Lsumo - 3
                End If
                If lsumoTEMP >= 200 Then KOsumo = 0 : SumoResucitar = 0 : If EnergySumo <= 0 Then SumoMuerto = 1
            ElseIf SumoGolpe = False Then
                Lsumo = Lsumo - 3
                lsumoTEMP = lsumoTEMP + 2
                SumoImage = SpriteSumo.Images(5)    'DEAD 1
                If lsumoTEMP >= 30 Then
                    SumoImage = SpriteSumo.Images(6)    'DEAD 2
                    Tsumo = Tsumo + 2
                    If lsumoTEMP >= 60 Then Lsumo = Lsumo + 3
                End If
                If lsumoTEMP >= 200 Then KOsumo = 0 : SumoResucitar = 0 : If EnergySumo <= 0 Then SumoMuerto = 1
            End If
        End If
        ' Bruce's punch/kick and mix routines run last, so they see the final positions and images
        ' of this tick.
        Call BrucePunoPAtada()
        Call MezclaBruce()
    End Sub
    ''' <summary>
    ''' When the form closes, the stored ResolucionWidth and ResolucionHeight are passed to
    ''' resChanger.changeRes.
    ''' </summary>
    Private Sub FormJuego_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Closed
        Call resChanger.changeRes(ResolucionWidth, ResolucionHeight)
    End Sub
    ''' <summary>
    ''' Animates the moving scenery of the current screen: bird frames on screens 1 and 3, and the
    ''' laser bridge cycle on screens 4 to 8, which hides and shows pieces on a schedule kept in
    ''' Pestadopuente.
    ''' </summary>
    Private Sub AnimarObjetos()
        '/////   ANIMO (si los hay) LOS OBJETOS MOVILES SOLO AQUI !!!! /////
        If MyControlArrayObjetos.Count <= 0 Then Exit Sub
        Dim rr As Bitmap
        Dim temprr As String
        '/// PAJAROS EN LAS FASES 1 y 3 //////
        If FASE = 1 Or FASE = 3 Then
            ' The counter is read after the increment and wrapped after the file name is built, so
            ' the frames go pajaros1, pajaros2, pajaros1 and so on. The value 0 is never loaded.
            TimeObjArray = TimeObjArray + 1
            temprr = APPpath & "graficos/pajaros" & TimeObjArray & ".bmp"
            If TimeObjArray >= 2 Then TimeObjArray = 0
            rr = CargarImagen(temprr)
            'TRANSPARENCIA
            rr.MakeTransparent(Color.Magenta)
            ' Screen 1 needs one moving object and screen 3 needs four. They all share one bitmap,
            ' which is disposed once it is replaced.
            Dim anterior As Image = MyControlArrayObjetos.Item(0).BackgroundImage
            ' The bitmap is shared by every slot, so only the one previously in slot 0 is
            ' disposed, after all slots have moved to the new image.
            If FASE = 1 Then
                MyControlArrayObjetos.Item(0).BackgroundImage = rr
            End If
            If FASE = 3 Then
                MyControlArrayObjetos.Item(0).BackgroundImage = rr
                MyControlArrayObjetos.Item(1).BackgroundImage = rr
                MyControlArrayObjetos.Item(2).BackgroundImage = rr
                MyControlArrayObjetos.Item(3).BackgroundImage = rr
            End If
            anterior.Dispose()
            rr = Nothing
        End If
        '/// kARATELASER PUENTE4 EN LAS FASES  //////
        'veo cuantos objetos controlo
        If FASE >= 4 And FASE <= 8 Then
            ' Pestadopuente moves forward 1 per tick and drives the hide/show schedule below.
            ' TimeObjArray runs 1, 2, 3 and picks laser1, laser2, laser3 before wrapping to 0.
            Pestadopuente = Pestadopuente + 1
            Dim totalobjetos As Short
            Dim totalimagen As Image
            TimeObjArray = TimeObjArray + 1
            If TimeObjArray = 1 Then totalimagen = laser1
            If TimeObjArray = 2 Then totalimagen = laser2
            If TimeObjArray = 3 Then totalimagen = laser3
            If TimeObjArray >= 3 Then TimeObjArray = 0
            totalobjetos = MyControlArrayObjetos.contador()
            If totalobjetos >= 1 Then MyControlArrayObjetos.Item(0).BackgroundImage = totalimagen
            If totalobjetos >= 2 Then MyControlArrayObjetos.Item(1).BackgroundImage = totalimagen
            If totalobjetos >= 3 Then MyControlArrayObjetos.Item(2).BackgroundImage = totalimagen
            ' On screen 6 only pieces 0 to 2 get the laser frames; pieces 3 to 6 keep whatever
            ' image they have.
            If FASE <> 6 Then
                If totalobjetos >= 4 Then MyControlArrayObjetos.Item(3).BackgroundImage = totalimagen
                If totalobjetos >= 5 Then MyControlArrayObjetos.Item(4).BackgroundImage = totalimagen
                If totalobjetos >= 6 Then MyControlArrayObjetos.Item(5).BackgroundImage = totalimagen
                If totalobjetos >= 7 Then MyControlArrayObjetos.Item(6).BackgroundImage = totalimagen
            End If
            '/// ELIMINACION EN LAS DIFERENTES FASES MENOS EN LA 6 //////
            If Pestadopuente >= 50 And Pestadopuente <= 65 And TimeObjArray = 2 Then
                If totalobjetos >= 1 Then MyControlArrayObjetos.Item(0).Visible = False
                If totalobjetos >= 2 Then MyControlArrayObjetos.Item(1).Visible = False
                Pestadopuente = 66
                playsonido(11)    'KKRAAASSSS
            End If
            ' Screens 6 and 8 hide piece 2 and jump to 111, which skips the 70 to 80 and 85 to 110
            ' stages entirely.
            If FASE = 6 And Pestadopuente >= 66 And Pestadopuente <= 76 And TimeObjArray = 2 Then
                If totalobjetos >= 3 Then MyControlArrayObjetos.Item(2).Visible = False
                Pestadopuente = 111 'para la fase 6
            End If
            ' Screen 7 jumps straight to 81, so the 70 to 80 stage below does not fire for it and
            ' no extra crash sound plays there. It goes on to hide pieces 4 to 6 at the 85 to 110
            ' stage.
            If FASE = 7 And Pestadopuente >= 66 And Pestadopuente <= 76 And TimeObjArray = 2 Then
                If totalobjetos >= 3 Then MyControlArrayObjetos.Item(2).Visible = False
                If totalobjetos >= 4 Then MyControlArrayObjetos.Item(3).Visible = False
                Pestadopuente = 81 'para la fase 7
            End If
            If FASE = 8 And Pestadopuente >= 66 And Pestadopuente <= 76 And TimeObjArray = 2 Then
                If totalobjetos >= 3 Then MyControlArrayObjetos.Item(2).Visible = False
                Pestadopuente = 111 'para la fase 8
            End If
            '/// DIFERENTES ESTADOS PARA LA FASE 7 Y 8 ///////////////////////
            If Pestadopuente >= 70 And Pestadopuente <= 80 And TimeObjArray = 2 Then 'eliminacion 2 fases
                If totalobjetos >= 3 Then MyControlArrayObjetos.Item(2).Visible = False
                If totalobjetos >= 4 Then MyControlArrayObjetos.Item(3).Visible = False
                Pestadopuente = 81
                playsonido(11)    'KKRAAASSSS
            End If
            If Pestadopuente >= 85 And Pestadopuente <= 110 And TimeObjArray = 2 Then 'eliminacion 3 fases
                If totalobjetos >= 5 Then MyControlArrayObjetos.Item(4).Visible = False
                If totalobjetos >= 6 Then MyControlArrayObjetos.Item(5).Visible = False
                If totalobjetos >= 7 Then MyControlArrayObjetos.Item(6).Visible = False
                Pestadopuente = 111
                playsonido(11)    'KKRAAASSSS
            End If
            ' On screen 5, while Bruce stays left of 28 and below 86, the counter is pinned at 123
            ' once past 120. It never reaches 155 there, so the pieces do not reappear under him.
            If FASE = 5 And Lbruce < 28 And Tbruce > 86 And Pestadopuente > 120 Then Pestadopuente = 123
            '** DERECHA EN LAS DIFERENTES FASES **
            If Pestadopuente >= 155 Then 'derecha
                playsonido(11)    'KKRAAASSSS
                If totalobjetos >= 1 Then MyControlArrayObjetos.Item(0).Visible = True
                If totalobjetos >= 2 Then MyControlArrayObjetos.Item(1).Visible = True
                If totalobjetos >= 3 Then MyControlArrayObjetos.Item(2).Visible = True
                If totalobjetos >= 4 Then MyControlArrayObjetos.Item(3).Visible = True
                If totalobjetos >= 5 Then MyControlArrayObjetos.Item(4).Visible = True
                If totalobjetos >= 6 Then MyControlArrayObjetos.Item(5).Visible = True
                If totalobjetos >= 7 Then MyControlArrayObjetos.Item(6).Visible = True
                Pestadopuente = 0
            End If
            totalimagen = Nothing
        End If
        '/////////////////////////
    End Sub
    ''' <summary>
    ''' Second timer: it animates scenery and, until the game-over sequence is active, flickers
    ''' lantern reflections, redraws the score and keeps the selected song going.
    ''' </summary>
    Private Sub TOBJETOS_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TOBJETOS.Tick
        '// ANIMO LOS OBJETOS EN ARRAY ///////
        Call AnimarObjetos()
        '///////////////////////////////////
        If GameOverActivo = False Then
            If GameOver = True Then Call ObjetoGAMEOVER()
            If MyControlArray.contador() > 0 Then
                Dim REFELEJO1, REFELEJO2, REFELEJO3 As Short
                ' Rnd returns values in [0, 1). Assigning the product to a Short rounds it, so
                ' each index falls in 0 to count - 1. With 5 lanterns, Rnd 0.9 gives 3.6, which
                ' rounds to 4.
                REFELEJO1 = Rnd() * (MyControlArray.contador() - 1)  'OBTENGO ALEATORIO
                REFELEJO2 = Rnd() * (MyControlArray.contador() - 1)  'OBTENGO ALEATORIO
                REFELEJO3 = Rnd() * (MyControlArray.contador() - 1)  'OBTENGO ALEATORIO
                Dim RFAROL1, RFAROL2, RFAROL3 As Integer
                Dim TOTALfarolillos As Short = 0
                ' Rnd() * 3 rounds to 0 to 3, so screens below 10 use lantern images 0 to 3 and
                ' screens from 10 on use images 4 to 7.
                If FASE >= 10 Then TOTALfarolillos = 4
                RFAROL1 = Rnd() * 3 + TOTALfarolillos
                RFAROL2 = Rnd() * 3 + TOTALfarolillos
                RFAROL3 = Rnd() * 3 + TOTALfarolillos
                ' Hidden lanterns keep their image. Up to three random lanterns change per tick,
                ' and the same one may be picked more than once.
                If MyControlArray(REFELEJO1).Visible = True Then
                    MyControlArray(REFELEJO1).Image = farolillos.Images(RFAROL1)
                End If
                If MyControlArray(REFELEJO2).Visible = True Then
                    MyControlArray(REFELEJO2).Image = farolillos.Images(RFAROL2)
                End If
                If MyControlArray(REFELEJO3).Visible = True Then
                    MyControlArray(REFELEJO3).Image = farolillos.Images(RFAROL3)
                End If
            End If
            Call puntos(GrabaPuntos)
            ' Only SonarCancion values 1 to 5 start a song; any other value plays nothing on this
            ' tick.
            If SonarCancion = 1 Then Call Canciones(1)
            If SonarCancion = 2 Then Call Canciones(2)
            If SonarCancion = 3 Then Call Canciones(3)
            If SonarCancion = 4 Then Call Canciones(4)
            If SonarCancion = 5 Then Call Canciones(5)
        End If
        If GameOverActivo = True Then
            ' Once game over is active, this timer counts 100 of its own ticks and then clears
            ' GameOver and returns to the menu.
            Ctatemp = Ctatemp + 1
            If Ctatemp >= 100 Then
                GameOver = 0
                Ctatemp = 0
                CargarMenu()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Paints three floor overlays onto copies of the given PictureBox backgrounds, then clamps the
    ''' characters to a short floor that ends at xsuelo. Painting happens once until objetospintados
    ''' is cleared elsewhere.
    ''' </summary>
    Private Sub ObjetosSuelos(ByVal imagen1 As String, ByVal imagen2 As String, ByVal imagen3 As String, ByVal xsuelo As Short, ByVal ysuelo As Short, ByVal OBJdeco1 As PictureBox, ByVal OBJdeco2 As PictureBox, ByVal OBJdeco3 As PictureBox)
        '///// PINTO SUELOS Y EL TUBO /////////////////////////
        If objetospintados = False Then
            Dim RRR, RRR1, RRR2 As System.Drawing.Bitmap
            Dim temprr As String
            Dim gfx As System.Drawing.Graphics
            Dim RRRINTA, RRRINT1, RRRINT2 As System.Drawing.Bitmap
            temprr = APPpath & "graficos/" & imagen1
            RRRINTA = CargarImagen(temprr)
            RRRINTA.MakeTransparent(Color.Magenta)
            ' The PictureBox background is copied into a new Bitmap and drawn on, so the loaded
            ' file stays separate, and magenta is made transparent on both before the overlay is
            ' drawn at y 162.
            RRR = New System.Drawing.Bitmap(OBJdeco1.BackgroundImage)
            RRR.MakeTransparent(Color.Magenta)
            gfx = Graphics.FromImage(RRR)
            gfx.DrawImage(RRRINTA, 0, 162)
            gfx.Dispose() : RRRINTA.Dispose()
            OBJdeco1.BackgroundImage = RRR

            '----- tubo -------------------
            temprr = APPpath & "graficos/" & imagen2
            RRRINT1 = CargarImagen(temprr)
            'TRANSPARENCIA
            RRRINT1.MakeTransparent(Color.Magenta)
            RRR1 = New System.Drawing.Bitmap(OBJdeco2.BackgroundImage)
            'TRANSPARENCIA
            RRR1.MakeTransparent(Color.Magenta)
            gfx = Graphics.FromImage(RRR1)
            gfx.DrawImage(RRRINT1, 0, 162)
            gfx.Dispose() : RRRINT1.Dispose()
            OBJdeco2.BackgroundImage = RRR1

            ' ------------SUELO2---------------

            temprr = APPpath & "graficos/" & imagen3
            RRRINT2 = CargarImagen(temprr)
            'TRANSPARENCIA
            RRRINT2.MakeTransparent(Color.Magenta)
            RRR2 = New System.Drawing.Bitmap(OBJdeco3.BackgroundImage)
            'TRANSPARENCIA
            RRR2.MakeTransparent(Color.Magenta)
            gfx = Graphics.FromImage(RRR2)
            gfx.DrawImage(RRRINT2, 0, 162)
            gfx.Dispose() : RRRINT2.Dispose()
            OBJdeco3.BackgroundImage = RRR2
            objetospintados = 1
        End If
        '---------------------------------------
        'SI ES UN SUELO SI LO TIENE ....
        If ysuelo < 9999 Then
            '/// CAMBIO LAS COORDENADAS Tbruce Y Tninja POR MI SUELO CON POCA LONGITUD...
            If Tbruce >= ysuelo And Lbruce <= xsuelo Then Tbruce = ysuelo
            If Tninja >= ysuelo And Lninja <= xsuelo Then Tninja = ysuelo
            If Tsumo >= ysuelo And Lsumo <= xsuelo Then Tsumo = ysuelo
            '//////////////////////////////////////////////////////////////////
        End If
    End Sub
    ''' <summary>
    ''' Ceiling counterpart of ObjetosSuelos: it paints two overlays at the top-left corner (0, 0)
    ''' once, then treats a ceiling ending at ysuelo as spikes for Bruce only.
    ''' </summary>
    Private Sub ObjetosTecho(ByVal imagen1 As String, ByVal imagen2 As String, ByVal ysuelo As Short, ByVal OBJdeco1 As PictureBox, ByVal OBJdeco2 As PictureBox)
        '///// PINTO TECHOS Y EL TUBO /////////////////////////
        If objetospintados = False Then
            Dim RRR, RRR1 As System.Drawing.Bitmap
            Dim temprr As String
            Dim gfx As System.Drawing.Graphics
            Dim RRRINTA, RRRINT1 As System.Drawing.Bitmap
            temprr = APPpath & "graficos/" & imagen1
            RRRINTA = CargarImagen(temprr)
            RRRINTA.MakeTransparent(Color.Magenta)
            RRR = New System.Drawing.Bitmap(OBJdeco1.BackgroundImage)
            RRR.MakeTransparent(Color.Magenta)
            gfx = Graphics.FromImage(RRR)
            gfx.DrawImage(RRRINTA, 0, 0)
            gfx.Dispose() : RRRINTA.Dispose()
            OBJdeco1.BackgroundImage = RRR

            '----- tubo -------------------
            temprr = APPpath & "graficos/" & imagen2
            RRRINT1 = CargarImagen(temprr)
            'TRANSPARENCIA
            RRRINT1.MakeTransparent(Color.Magenta)
            RRR1 = New System.Drawing.Bitmap(OBJdeco2.BackgroundImage)
            'TRANSPARENCIA
            RRR1.MakeTransparent(Color.Magenta)
            gfx = Graphics.FromImage(RRR1)
            gfx.DrawImage(RRRINT1, 0, 0)
            gfx.Dispose() : RRRINT1.Dispose()
            OBJdeco2.BackgroundImage = RRR1
            objetospintados = 1
        End If
        '/// CAMBIO LAS COORDENADAS Tbruce Y Tninja POR MI SUELO CON POCA LONGITUD...
        If ysuelo < 9999 Then
            ' Right of 530, Bruce is held down at the ceiling line and takes spike damage on every
            ' tick he touches it. The ninja and sumo are never checked here.
            If Tbruce <= ysuelo And Lbruce > 530 Then Tbruce = ysuelo : Call damagePINCHOS()
        End If
    End Sub
    ''' <summary>
    ''' The bridge cycle shares TimeObjArray with AnimarObjetos. Below 60, every 6th tick
    ''' takes 3 back, so the counter climbs at half speed. The parts are hidden at 60, shown at 200,
    ''' and the counter wraps to 1 at 210.
    ''' </summary>
    Private Sub ObjetoPuente()
        ' The routine needs at least eight bridge pieces, because it addresses items 0 to 7
        ' directly.
        If MyControlArrayObjetos.contador() < 8 Then Exit Sub
        TimeRelay = TimeRelay + 1
        ' While the counter is below 60, the step-back makes values repeat: each step-back lands 2
        ' below the last value, so 2 and 50 can be hit more than once and trigger another image
        ' load.
        TimeObjArray = TimeObjArray + 1
        'PUENTE EXTRA
        If TimeObjArray < 60 AndAlso TimeRelay > 5 Then 'subo el puente extra
            TimeObjArray = TimeObjArray - 3
            TimeRelay = 0
        End If
        'BORRACION PUENTE EXTRA
        If TimeObjArray = 60 Then
            MyControlArrayObjetos.Item(0).Visible = False
            MyControlArrayObjetos.Item(1).Visible = False
            MyControlArrayObjetos.Item(2).Visible = False
            MyControlArrayObjetos.Item(3).Visible = False
            MyControlArrayObjetos.Item(4).Visible = False
            MyControlArrayObjetos.Item(5).Visible = False
            MyControlArrayObjetos.Item(6).Visible = False
            MyControlArrayObjetos.Item(7).Visible = False
        End If
        'KRAAAAASSS BORRO PUENTE
        If TimeObjArray = 2 Then Pestadopuente = 1
        If TimeObjArray = 50 Then Pestadopuente = 2
        ' While the bridge is up, Bruce is held at top -68 anywhere from 78 to 402 inside that
        ' 8-pixel band, which keeps him standing on it.
        If TimeObjArray < 60 And Tbruce >= -68 And Tbruce <= -60 And Lbruce >= 78 And Lbruce <= 402 Then
            Tbruce = -68
        End If
        ' After 60 the counter climbs 1 per tick, so the pieces stay hidden for 140 ticks before
        ' this reappearance with the second bridge image.
        If TimeObjArray = 200 Then
            Pestadopuente = 2 ' se oye otro kraaaash
            MyControlArrayObjetos.Item(0).Visible = True
            MyControlArrayObjetos.Item(1).Visible = True
            MyControlArrayObjetos.Item(2).Visible = True
            MyControlArrayObjetos.Item(3).Visible = True
            MyControlArrayObjetos.Item(4).Visible = True
            MyControlArrayObjetos.Item(5).Visible = True
            MyControlArrayObjetos.Item(6).Visible = True
            MyControlArrayObjetos.Item(7).Visible = True
        End If
        If TimeObjArray >= 210 Then TimeObjArray = 1
        'PINTANDO LAS PUENTES
        If Pestadopuente = 1 Or Pestadopuente = 2 Then 'de las dos maneras
            Dim RRR As Bitmap
            Dim temprr As String
            temprr = APPpath & "graficos/puente2.bmp"
            If Pestadopuente = 1 Then temprr = APPpath & "graficos/puente.bmp"
            RRR = CargarImagen(temprr)
            RRR.MakeTransparent(Color.Magenta)
            ' The image replaced is disposed unless pieces 6 and 7, which keep theirs, show it too.
            Dim anterior As Image = MyControlArrayObjetos.Item(0).BackgroundImage
            MyControlArrayObjetos.Item(0).BackgroundImage = RRR
            MyControlArrayObjetos.Item(1).BackgroundImage = RRR
            MyControlArrayObjetos.Item(2).BackgroundImage = RRR
            MyControlArrayObjetos.Item(3).BackgroundImage = RRR
            MyControlArrayObjetos.Item(4).BackgroundImage = RRR
            MyControlArrayObjetos.Item(5).BackgroundImage = RRR
            If anterior IsNot MyControlArrayObjetos.Item(6).BackgroundImage Then anterior.Dispose()
            RRR = Nothing
            Pestadopuente = 3
        End If
    End Sub
End Class
