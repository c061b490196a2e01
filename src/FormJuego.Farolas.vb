' Handles collisions between the fighters and two collections of on-screen controls,
' MyControlArrayObjetos and MyControlArray, and manages the lamp controls' visibility and
' disposal. Each control's horizontal offset is read from AccessibleName and a tag from
' AccessibleDescription. Names of 1500 or more carry an extra 2000 on the offset and have their
' Top checked 174 pixels higher. DanoLaser tests objects against Bruce, Sumo and Ninja and applies
' damage, a hurt sprite and a sound, while CogeFarolas lets Bruce pick up one lamp for points. All
' methods read the shared position fields (Lbruce, Tbruce and the rest) and write energy, image
' and score fields.
Partial Public Class FormJuego
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Stops after the first object that hits anyone, but that object is still checked against all
    ''' three fighters, so one object can hit Bruce, Sumo and Ninja in the same pass.
    ''' </summary>
    Private Sub DanoLaser()
        If MyControlArrayObjetos.contador <= 0 Then Exit Sub
        Dim salida As Boolean
        salida = False
        Dim x As Short
        Dim indice As Short
        ' The For bound is evaluated once at the start, and the check inside stops early if the
        ' collection has been emptied meanwhile.
        For x = 0 To MyControlArrayObjetos.contador - 1
            If MyControlArrayObjetos.contador <= 0 Then Exit For
            ' Objects named below 1500 use the name directly as the offset from Left and use Top
            ' as it is. Other objects have 2000 taken off the name and 174 off Top.
            If CInt(MyControlArrayObjetos(x).AccessibleName) < 1500 Then
                ' Only visible objects with description 1 count. Left plus offset must lie within
                ' Lbruce-56 to Lbruce, and Top within Tbruce-15 to Tbruce+40. For example, Lbruce
                ' 300, Left 200 and offset 80 give 280, which is inside 244 to 300, so it hits if
                ' Top is also in range.
                If CInt(MyControlArrayObjetos(x).AccessibleDescription) = 1 And _
                CInt(MyControlArrayObjetos(x).AccessibleName) <= (Lbruce - MyControlArrayObjetos(x).Left) And _
                CInt(MyControlArrayObjetos(x).AccessibleName) >= ((Lbruce - 56) - MyControlArrayObjetos(x).Left) And _
                MyControlArrayObjetos(x).Top <= (Tbruce + 40) And MyControlArrayObjetos(x).Top >= (Tbruce - 15) And _
                MyControlArrayObjetos(x).Visible = True Then
                    ' Bruce loses energy through BruceDano rather than having it set directly, as
                    ' Sumo and Ninja do below.
                    BruceDano(10)
                    BruceImage = Me.SpriteBruce.Images(21)
                    ' Rnd with a positive argument returns the next value from 0 up to but not
                    ' including 1. Storing it in a Short rounds it to 0 or 1, so the hurt sprite
                    ' is mirrored about half the time.
                    indice = Rnd(2)
                    If indice = 1 Then
                        BruceImage.RotateFlip(RotateFlipType.RotateNoneFlipX) 'enantimorfar la imagen
                    End If
                    patada = False
                    playsonido(16)
                    ' Once Bruce's energy is below 10, the hurt sprite is replaced by image 13,
                    ' which overrides any flip.
                    If EnergyBruce < 10 Then BruceImage = Me.SpriteBruce.Images(13)
                    ' Marks a hit so the loop ends after this object.
                    salida = True
                End If
            Else
                ' Same test for names of 1500 or more. For example, name 2080 becomes offset 80,
                ' and a Top of 400 is checked as 226.
                If CInt(MyControlArrayObjetos(x).AccessibleDescription) = 1 And _
                CInt(MyControlArrayObjetos(x).AccessibleName - 2000) <= (Lbruce - MyControlArrayObjetos(x).Left) And _
                CInt(MyControlArrayObjetos(x).AccessibleName - 2000) >= ((Lbruce - 56) - MyControlArrayObjetos(x).Left) And _
                (MyControlArrayObjetos(x).Top - 174) <= Tbruce + 40 And (MyControlArrayObjetos(x).Top - 174) >= (Tbruce - 15) And _
                MyControlArrayObjetos(x).Visible = True Then
                    BruceDano(10)
                    BruceImage = Me.SpriteBruce.Images(21)
                    indice = Rnd(2)
                    If indice = 1 Then
                        BruceImage.RotateFlip(RotateFlipType.RotateNoneFlipX) 'enantimorfar la imagen
                    End If
                    patada = False
                    playsonido(16)
                    If EnergyBruce < 10 Then BruceImage = Me.SpriteBruce.Images(13)
                    salida = True
                End If
            End If
            If CInt(MyControlArrayObjetos(x).AccessibleName) < 1500 Then
                If CInt(MyControlArrayObjetos(x).AccessibleDescription) = 1 And _
                CInt(MyControlArrayObjetos(x).AccessibleName) <= (Lsumo - MyControlArrayObjetos(x).Left) And _
                CInt(MyControlArrayObjetos(x).AccessibleName) >= ((Lsumo - 56) - MyControlArrayObjetos(x).Left) And _
                MyControlArrayObjetos(x).Top <= (Tsumo + 40) And MyControlArrayObjetos(x).Top >= (Tsumo - 15) And _
                MyControlArrayObjetos(x).Visible = True Then
                    ' Sumo's energy is set to -10 rather than reduced, and KOsumo is set, so a
                    ' single hit knocks him out.
                    EnergySumo = -10
                    KOsumo = True
                    SumoImage = SpriteSumo.Images(1)
                    indice = Rnd(2)
                    If indice = 1 Then
                        SumoImage.RotateFlip(RotateFlipType.RotateNoneFlipX) 'enantimorfar la imagen
                    End If
                    patada = False
                    playsonido(16)
                    ' Since energy is -10 at this point, image 1 is reloaded exactly when indice
                    ' is not 1, and the mirrored image is kept otherwise.
                    If EnergySumo < 10 And indice <> 1 Then SumoImage = SpriteSumo.Images(1)
                    salida = True
                End If
            Else
                If CInt(MyControlArrayObjetos(x).AccessibleDescription) = 1 And _
                CInt(MyControlArrayObjetos(x).AccessibleName - 2000) <= (Lsumo - MyControlArrayObjetos(x).Left) And _
                CInt(MyControlArrayObjetos(x).AccessibleName - 2000) >= ((Lsumo - 56) - MyControlArrayObjetos(x).Left) And _
                (MyControlArrayObjetos(x).Top - 174) <= Tsumo + 40 And (MyControlArrayObjetos(x).Top - 174) >= (Tsumo - 15) And _
                MyControlArrayObjetos(x).Visible = True Then
                    ' Same knockout for Sumo when the object uses the 2000 and 174 shifted
                    ' coordinates.
                    EnergySumo = -10
                    KOsumo = True
                    SumoImage = SpriteSumo.Images(1)
                    indice = Rnd(2)
                    If indice = 1 Then
                        SumoImage.RotateFlip(RotateFlipType.RotateNoneFlipX) 'enantimorfar la imagen
                    End If
                    patada = False
                    playsonido(16)
                    If EnergySumo < 10 And indice <> 1 Then SumoImage = SpriteSumo.Images(1)
                    salida = True
                End If
            End If
            If CInt(MyControlArrayObjetos(x).AccessibleName) < 1500 Then
                If CInt(MyControlArrayObjetos(x).AccessibleDescription) = 1 And _
                CInt(MyControlArrayObjetos(x).AccessibleName) <= (Lninja - MyControlArrayObjetos(x).Left) And _
                CInt(MyControlArrayObjetos(x).AccessibleName) >= ((Lninja - 56) - MyControlArrayObjetos(x).Left) And _
                MyControlArrayObjetos(x).Top <= (Tninja + 40) And MyControlArrayObjetos(x).Top >= (Tninja - 15) And _
                MyControlArrayObjetos(x).Visible = True Then
                    ' Ninja is handled like Sumo: energy is set to -10 and KOninja is set, a
                    ' one-hit knockout.
                    EnergyNinja = -10
                    KOninja = True
                    NinjaImage = SpriteNinja.Images(1)
                    indice = Rnd(2)
                    If indice = 1 Then
                        NinjaImage.RotateFlip(RotateFlipType.RotateNoneFlipX) 'enantimorfar la imagen
                    End If
                    patada = False
                    playsonido(16)
                    If EnergyNinja < 10 And indice <> 1 Then NinjaImage = SpriteNinja.Images(1)
                    salida = True
                End If
            Else
                If CInt(MyControlArrayObjetos(x).AccessibleDescription) = 1 And _
                CInt(MyControlArrayObjetos(x).AccessibleName - 2000) <= (Lninja - MyControlArrayObjetos(x).Left) And _
                CInt(MyControlArrayObjetos(x).AccessibleName - 2000) >= ((Lninja - 56) - MyControlArrayObjetos(x).Left) And _
                (MyControlArrayObjetos(x).Top - 174) <= Tninja + 40 And (MyControlArrayObjetos(x).Top - 174) >= (Tninja - 15) And _
                MyControlArrayObjetos(x).Visible = True Then
                    EnergyNinja = -10
                    KOninja = True
                    NinjaImage = SpriteNinja.Images(1)
                    indice = Rnd(2)
                    If indice = 1 Then
                        NinjaImage.RotateFlip(RotateFlipType.RotateNoneFlipX) 'enantimorfar la imagen
                    End If
                    patada = False
                    playsonido(16)
                    If EnergyNinja < 10 And indice <> 1 Then NinjaImage = SpriteNinja.Images(1)
                    salida = True
                End If
            End If
            ' Leaves after the first object that caused a hit in this pass.
            If salida = True Then Exit For
        Next
    End Sub

    ''' <summary>
    ''' Only Bruce picks up lamps, and the window is narrower than for damage: Left plus offset must
    ''' lie within Lbruce-36 to Lbruce, and Top within Tbruce-10 to Tbruce.
    ''' </summary>
    Private Sub CogeFarolas()
        If MyControlArray.contador <= 0 Then Exit Sub

        Dim x As Short
        For x = 0 To MyControlArray.contador - 1
            If MyControlArray.contador <= 0 Then Exit For
            ' Same 1500 threshold: larger names drop 2000 from the offset and 174 from Top.
            If CInt(MyControlArray(x).AccessibleName) < 1500 Then
                If CInt(MyControlArray(x).AccessibleName) <= (Lbruce - MyControlArray(x).Left) And _
                CInt(MyControlArray(x).AccessibleName) >= ((Lbruce - 36) - MyControlArray(x).Left) And _
                MyControlArray(x).Top <= (Tbruce) And MyControlArray(x).Top >= (Tbruce - 10) And _
                MyControlArray(x).Visible = True Then
                    ' Each pickup counts one lamp and adds 100 to GrabaPuntos.
                    FarolasCogidas += 1
                    playsonido(17)
                    MyControlArray(x).Visible = False
                    ' Removing shifts the later items down one index. Returning right after keeps
                    ' the loop from reading past the shortened collection, so at most one lamp is
                    ' taken per call.
                    MyControlArray.RemoveAt(x)
                    GrabaPuntos += 100
                    Exit Sub
                End If
            Else
                If CInt(MyControlArray(x).AccessibleName - 2000) <= (Lbruce - MyControlArray(x).Left) And _
                CInt(MyControlArray(x).AccessibleName - 2000) >= ((Lbruce - 36) - MyControlArray(x).Left) And _
                (MyControlArray(x).Top - 174) <= Tbruce And (MyControlArray(x).Top - 174) >= (Tbruce - 10) And _
                MyControlArray(x).Visible = True Then
                    FarolasCogidas += 1
                    playsonido(17)
                    MyControlArray(x).Visible = False
                    MyControlArray.RemoveAt(x)
                    GrabaPuntos += 100
                    Exit Sub
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' Hides every lamp first, then shows only those whose AccessibleDescription matches FASE, so
    ''' lamps from other phases disappear.
    ''' </summary>
    Private Sub ActivarFarolas()
        Dim x As Short
        Dim mas As Short
        For x = 0 To MyControlArray.contador - 1
            If MyControlArray.contador <= 0 Then Exit For
            MyControlArray(x).Visible = False
        Next
        For x = 0 To MyControlArray.contador - 1
            If MyControlArray.contador <= 0 Then Exit For
            mas = 0
            ' From phase 10 on, image 4 of farolillos is used instead of image 0. For example,
            ' FASE 12 shows Images(4).
            If FASE >= 10 Then
                mas = 4
            End If
            If MyControlArray(x).AccessibleDescription = FASE Then
                MyControlArray(x).Image = farolillos.Images(0 + mas)
            End If
            If MyControlArray(x).AccessibleDescription = FASE Then MyControlArray(x).Visible = True
        Next
    End Sub

    ''' <summary>
    ''' Each control is disposed before Clear drops the references, since Clear alone only empties
    ''' the collection.
    ''' </summary>
    Private Sub BorrarArrayObjetos()
        Dim x As Short
        For x = 0 To MyControlArrayObjetos.contador - 1
            MyControlArrayObjetos(x).Dispose()
        Next
        MyControlArrayObjetos.Clear()
    End Sub

    ''' <summary>
    ''' Lamps are disposed one by one for the same reason before the collection is cleared.
    ''' </summary>
    Private Sub BorrarArrayFarolas()
        Dim x As Short
        For x = 0 To MyControlArray.contador - 1
            MyControlArray(x).Dispose()
        Next
        MyControlArray.Clear()
    End Sub
End Class
