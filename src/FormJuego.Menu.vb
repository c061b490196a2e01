' Switches the form between its menu, story and ending screens by loading 32 bitmaps into the
' Decorado controls and choosing background music. It also holds the score display and the
' position rules applied on each call to Posicionamientos. CargarMenu resets the game flags and
' timers and starts the menu song before loading its images. CargarHistoria and CargarFinal only
' swap images, and CargarFinal ends on song 7. Canciones maps a number to a MIDI file, which
' SonarMusica plays after stopping the previous one, and records the number in UltCancion. puntos
' adds to Spuntos and redraws six digit images, while Posicionamientos adjusts fighter positions,
' KO flags and energy according to FASE and the defeat state.
Partial Public Class FormJuego
    Inherits System.Windows.Forms.Form

    Private Sub CargarMenu()

        HistoriaCargada = False
        ' UltCancion is reset here but ends as 5, since Canciones(5) below records whatever number
        ' it was given.
        UltCancion = 0
        TestCancion = 0
        IniciandoJuego = False
        FASE = 0
        TempGAME.Stop()
        TOBJETOS.Stop()
        GameOverActivo = False
        GameOver = False
        Me.Cursor.Dispose()
        BorrarArrayObjetos()
        BorrarArrayFarolas()
        Canciones(5)
        Dim DecImang As Int16 = 1

        Do

            ' The index is joined to the prefix as text, so ini1.bmp goes to Decorado17. The
            ' second loop sends ini17.bmp to Decorado1. Any missing file makes CargarImagen
            ' throw and stops the load midway. APPpath must end in a path separator.
            Dim DirAct As String = APPpath & "graficos/ini" & DecImang & ".bmp"
            Dim imagen As Bitmap = CargarImagen(DirAct)
            LoadDecorado(DecImang + 16, imagen)
            DecImang = DecImang + 1

        Loop Until DecImang > 16
        DecImang = 1
        Do

            ' The + binds tighter than &, so the index is added before joining: DecImang = 2
            ' builds ini18.bmp, not ini216.bmp.
            Dim DirAct As String = APPpath & "graficos/ini" & DecImang + 16 & ".bmp"
            Dim imagen As Bitmap = CargarImagen(DirAct)
            LoadDecorado(DecImang, imagen)
            DecImang = DecImang + 1

        Loop Until DecImang > 16


    End Sub

    Private Sub CargarHistoria()
        ' Same two-pass swap as the menu, using the inl prefix; it calls neither Canciones nor any
        ' reset, so the current song keeps playing and the game flags keep their values.
        Dim DecImang As Int16 = 1
        Do

            Dim DirAct As String = APPpath & "graficos/inl" & DecImang & ".bmp"
            Dim imagen As Bitmap = CargarImagen(DirAct)
            LoadDecorado(DecImang + 16, imagen)
            DecImang = DecImang + 1

        Loop Until DecImang > 16
        DecImang = 1
        Do

            Dim DirAct As String = APPpath & "graficos/inl" & DecImang + 16 & ".bmp"
            Dim imagen As Bitmap = CargarImagen(DirAct)
            LoadDecorado(DecImang, imagen)
            DecImang = DecImang + 1

        Loop Until DecImang > 16

    End Sub

    Private Sub CargarFinal()
        Dim DecImang As Int16 = 1

        Do

            ' The digit 1 in the prefix runs into the index: DecImang = 3 gives in13.bmp for
            ' Decorado19, and the second pass loads in117.bmp to in132.bmp into Decorado1 to
            ' Decorado16.
            Dim DirAct As String = APPpath & "graficos/in1" & DecImang & ".bmp"
            Dim imagen As Bitmap = CargarImagen(DirAct)
            LoadDecorado(DecImang + 16, imagen)
            DecImang = DecImang + 1

        Loop Until DecImang > 16
        DecImang = 1
        Do

            Dim DirAct As String = APPpath & "graficos/in1" & DecImang + 16 & ".bmp"
            Dim imagen As Bitmap = CargarImagen(DirAct)
            LoadDecorado(DecImang, imagen)
            DecImang = DecImang + 1

        Loop Until DecImang > 16
        ' The song changes only after all 32 images have loaded, so a missing file leaves the
        ' previous song playing.
        Canciones(7)
    End Sub

    ''' <summary>
    ''' Each test is a separate If, so all 32 comparisons run on every call; a number outside 1 to
    ''' 32 sets nothing and raises no error.
    ''' </summary>
    Private Sub LoadDecorado(ByVal decorado As Int16, ByVal imagen As Image)

        If decorado = 1 Then Decorado1.BackgroundImage = imagen

        If decorado = 2 Then Decorado2.BackgroundImage = imagen

        If decorado = 3 Then Decorado3.BackgroundImage = imagen

        If decorado = 4 Then Decorado4.BackgroundImage = imagen

        If decorado = 5 Then Decorado5.BackgroundImage = imagen

        If decorado = 6 Then Decorado6.BackgroundImage = imagen
        If decorado = 7 Then Decorado7.BackgroundImage = imagen
        If decorado = 8 Then Decorado8.BackgroundImage = imagen
        If decorado = 9 Then Decorado9.BackgroundImage = imagen
        If decorado = 10 Then Decorado10.BackgroundImage = imagen

        If decorado = 11 Then Decorado11.BackgroundImage = imagen

        If decorado = 12 Then Decorado12.BackgroundImage = imagen

        If decorado = 13 Then Decorado13.BackgroundImage = imagen

        If decorado = 14 Then Decorado14.BackgroundImage = imagen

        If decorado = 15 Then Decorado15.BackgroundImage = imagen

        If decorado = 16 Then Decorado16.BackgroundImage = imagen

        If decorado = 17 Then Decorado17.BackgroundImage = imagen

        If decorado = 18 Then Decorado18.BackgroundImage = imagen

        If decorado = 19 Then Decorado19.BackgroundImage = imagen

        If decorado = 20 Then Decorado20.BackgroundImage = imagen

        If decorado = 21 Then Decorado21.BackgroundImage = imagen

        If decorado = 22 Then Decorado22.BackgroundImage = imagen

        If decorado = 23 Then Decorado23.BackgroundImage = imagen

        If decorado = 24 Then Decorado24.BackgroundImage = imagen

        If decorado = 25 Then Decorado25.BackgroundImage = imagen

        If decorado = 26 Then Decorado26.BackgroundImage = imagen
        If decorado = 27 Then Decorado27.BackgroundImage = imagen
        If decorado = 28 Then Decorado28.BackgroundImage = imagen
        If decorado = 29 Then Decorado29.BackgroundImage = imagen
        If decorado = 30 Then Decorado30.BackgroundImage = imagen
        If decorado = 31 Then Decorado31.BackgroundImage = imagen
        If decorado = 32 Then Decorado32.BackgroundImage = imagen


    End Sub

    Private Sub Canciones(ByVal cancioncillas As Int16)

        Dim Midi As String
        ' The cases are string literals compared against an Int16, and the comparison converts
        ' them to numbers, so Canciones(5) matches "5". Any other value plays nothing, yet
        ' UltCancion still stores it.
        Select Case cancioncillas
            Case "1"

                SonarCancion = 0
                Midi = "DOS-bruce1.mid"
                SonarMusica(Midi)

            Case "2"

                SonarCancion = 0
                Midi = "DOS-bruce2.mid"
                SonarMusica(Midi)

            Case "3"

                SonarCancion = 0
                Midi = "DOS-bruce3.mid"
                SonarMusica(Midi)

            Case "4"

                SonarCancion = 0
                Midi = "gameover.mid"
                SonarMusica(Midi)

            Case "5"

                SonarCancion = 0
                Midi = "ValdazaMenu.mid"
                SonarMusica(Midi)

            Case "6"

                SonarCancion = 0
                Midi = "ValdazaJefe.mid"
                SonarMusica(Midi)
            Case "7"

                SonarCancion = 0
                Midi = "ValdazaFinal.mid"
                SonarMusica(Midi)
        End Select

        UltCancion = cancioncillas
    End Sub

    Private Sub SonarMusica(ByVal cancionsonando As String)
        ' The Length check skips StopPlay for a loaded file of zero length; a new MidiFile is
        ' built on every call, even when the same song is requested again.
        If Not cancion Is Nothing AndAlso cancion.Length <> 0 Then
            cancion.StopPlay()
        End If
        cancion = New MidiFile(APPpath & cancionsonando)

        If Not cancion.Playing Then
            cancion.Play()
        End If

    End Sub

    Private Sub puntos(ByVal numero As Int32)

        ' The threshold is tested before numero is added, so the extra life comes on the first
        ' call after the score passes 109999, not on the call that crosses it.
        If (Spuntos > 109999) And (miVidaExtra = False) Then

            VidaExtra()

        End If

        Spuntos = Spuntos + numero

        ' Adding zero to a score that is already drawn returns here and leaves the digit images
        ' untouched.
        If ultimospuntos = Spuntos Then
            Exit Sub
        End If

        ultimospuntos = Spuntos

        Dim cpunt1, cpunt2, cpunt3, cpunt4, cpunt5, cpunt6, fantasma As String
        Dim mensa As String
        mensa = Spuntos.ToString
        ' The Substring indexes assume exactly six digits, with index 5 as the units digit for
        ' Puntos1 and index 0 as the leading digit; a score below 100000 makes Substring throw.
        cpunt1 = mensa.Substring(5, 1)
        cpunt2 = mensa.Substring(4, 1)
        cpunt3 = mensa.Substring(3, 1)
        cpunt4 = mensa.Substring(2, 1)
        cpunt5 = mensa.Substring(1, 1)
        cpunt6 = mensa.Substring(0, 1)
        ' The leading digit is shown one lower, so the stored 100000 counts as zero: Spuntos =
        ' 112345 draws 0,1,2,3,4,5 across Puntos6 to Puntos1, and the extra-life threshold 110000
        ' shows as 010000.
        fantasma = cpunt6 - 1
        ' Each digit character is converted to a byte and used directly as the index into numeros,
        ' so digit d draws the image at position d.
        Puntos1.Image = numeros.Images(CByte(cpunt1))
        Puntos2.Image = numeros.Images(CByte(cpunt2))
        Puntos3.Image = numeros.Images(CByte(cpunt3))
        Puntos4.Image = numeros.Images(CByte(cpunt4))
        Puntos5.Image = numeros.Images(CByte(cpunt5))
        Puntos6.Image = numeros.Images(CByte(fantasma))
        GrabaPuntos = 0
    End Sub

    Private Sub Posicionamientos()

        ' Phase 21 parks both enemies at 1000,1000 and marks all three fighters KO, Bruce
        ' included.
        If FASE = 21 Then
            Lsumo = 1000
            Tsumo = 1000
            KOsumo = True

            Lninja = 1000
            Tninja = 1000
            KOninja = True
            KoBruce = True

        End If

        If FASE = 15 Then
            Lsumo = 1000
            Tsumo = 1000
            KOsumo = True

            Lninja = 1000
            Tninja = 1000
            KOninja = True

            ' The four Tbruce bands do not overlap, so at most one nudge applies per call. It
            ' moves Lbruce one unit right, or one unit left in the 42 to 52 band, only while
            ' Lbruce is inside that band's range.
            If (Tbruce >= -45) And (Tbruce <= -35) And (Lbruce >= 35) And (Lbruce <= 474) Then
                Lbruce += 1
            End If
            If (Tbruce >= -115) And (Tbruce <= -105) And (Lbruce >= 61) And (Lbruce <= 508) Then
                Lbruce += 1
            End If
            If (Tbruce >= 42) And (Tbruce <= 52) And (Lbruce >= 61) And (Lbruce <= 508) Then
                Lbruce -= 1
            End If
            If (Tbruce >= 120) And (Lbruce >= 57) And (Lbruce <= 573) Then
                Lbruce += 1
            End If

        End If

        ' A pending revival restores Bruce to 232 energy, resets both energy bars and returns him
        ' to BrucePosX, BrucePosY. It then clears the flag so this runs once per revival.
        If BruceResucitado = True Then
            KoBruce = False
            GameOver = False
            EnergyBruce = 232
            NinjaEnergia.Width = 125
            BruceEnergia.Width = EnergyBruce
            Lbruce = BrucePosX
            Tbruce = BrucePosY

            BruceResucitado = False
        End If

        ' Tninja drops by 5 on each call while energy stays at or below zero, with no limit here.
        ' The defeated sprite is fetched again each time and mirrored when NinjaFlip is set.
        If EnergyNinja <= 0 Then
            Tninja -= 5
            NinjaImage = SpriteNinja.Images(14)
            If NinjaFlip Then
                NinjaImage.RotateFlip(RotateFlipType.RotateNoneFlipX)
            End If
        End If
        ' The sumo follows the same rule using sprite 13 and SumoFlip.
        If EnergySumo <= 0 Then
            Tsumo -= 5
            SumoImage = SpriteSumo.Images(13)
            If SumoFlip Then
                SumoImage.RotateFlip(RotateFlipType.RotateNoneFlipX)
            End If

        End If


    End Sub

End Class
