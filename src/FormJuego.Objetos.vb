' Builds the decorative sprite objects for one game phase on this form. iniciarObjetos first
' empties the shared MyControlArrayObjetos collection. It then picks a phase case, loads one
' bitmap from the graficos folder under APPpath, makes its magenta pixels transparent, and appends
' a fixed list of objects, each tied to one DecoradoN. After each AddObjeto call the code reaches
' the new object by its position, so every index depends on the collection starting empty and on
' the order of the calls. All objects created in a phase share one bitmap instance. Only objects
' added with last argument 2 get their Name set to 0.
Partial Public Class FormJuego
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds the object set for the given phase. Phases 2, 15, 16 and 17, negative phases and
    ''' phases above 20 match no case, so for them the call only clears the old objects and leaves
    ''' none. In every AddObjeto call, the sixth argument repeats the number of the DecoradoN passed
    ''' third. The last argument follows the bitmap: 0 goes with pajaros1.bmp, 1 with laser2.bmp, 2
    ''' with fuego1.bmp and 10 with puente.bmp. Keep both pairings when adding or editing an entry.
    ''' </summary>
    Private Sub iniciarObjetos(ByVal fase As Short)
        ' Holds the bitmap loaded for the current phase. The same instance is assigned as
        ' BackgroundImage to every object of that phase, so any later change to its pixels shows
        ' on all of them at once.
        Dim F As System.Drawing.Bitmap
        Dim APPo As String

        ' Borramos el anterior arrayObjetos
        BorrarArrayObjetos()

        ' Según las fases, creamos unos objetos u otros
        Select Case fase
            ' Each label is a numeric string, and VB converts it to a number to compare it with
            ' the Short fase, so phase 0 matches "0". Phases 0 and 1 build the same single object:
            ' the pajaros1 bitmap on Decorado25, with the values 0 and 20.
            Case "0"
                ' Creación de los pájaros
                APPo = APPpath & "graficos/pajaros1.bmp"
                ' APPpath is joined to the folder name with no separator, so it must end in a
                ' path separator for the path to resolve. CargarImagen throws if the file is missing or
                ' is not a valid image, and by then the old objects are already cleared. It returns
                ' an in-memory copy, which is the image MakeTransparent then changes.
                F = CargarImagen(APPo)
                ' Keying out magenta happens once, before any object receives the bitmap. Because
                ' all objects share F, every one of them gets the transparent version.
                F.MakeTransparent(System.Drawing.Color.Magenta)
                MyControlArrayObjetos.AddObjeto(0, 20, Decorado25, Me, True, 25, 0)
                ' Index 0 refers to the object just added only because BorrarArrayObjetos ran
                ' first. If the collection still held older objects, this line would set the image
                ' on one of those instead.
                MyControlArrayObjetos(0).BackgroundImage = F

            ' Identical to phase 0, line for line: one bird object on Decorado25 with the pajaros1
            ' bitmap.
            Case "1"
                ' Creación de los pájaros
                APPo = APPpath & "graficos/pajaros1.bmp"
                F = CargarImagen(APPo)
                F.MakeTransparent(System.Drawing.Color.Magenta)
                MyControlArrayObjetos.AddObjeto(0, 20, Decorado25, Me, True, 25, 0)
                MyControlArrayObjetos(0).BackgroundImage = F

            ' Phase 3 adds all four bird objects first and assigns the bitmap afterwards. Indices
            ' 0 to 3 follow the call order: Decorado31 twice, then Decorado30, then Decorado28.
            Case "3"
                APPo = APPpath & "graficos/pajaros1.bmp"
                F = CargarImagen(APPo)
                F.MakeTransparent(System.Drawing.Color.Magenta)
                MyControlArrayObjetos.AddObjeto(0, 10, Decorado31, Me, True, 31, 0)
                ' Decorado31 is passed a second time with different values (10 and 25 instead of 0
                ' and 10). It therefore backs two objects, at indices 0 and 1.
                MyControlArrayObjetos.AddObjeto(10, 25, Decorado31, Me, True, 31, 0)

                MyControlArrayObjetos.AddObjeto(0, 15, Decorado30, Me, True, 30, 0)
                MyControlArrayObjetos.AddObjeto(0, 10, Decorado28, Me, True, 28, 0)
                ' These four assignments must stay after the four AddObjeto calls above. Moving
                ' one before its matching add would index an object that does not exist yet.
                MyControlArrayObjetos(0).BackgroundImage = F
                MyControlArrayObjetos(1).BackgroundImage = F
                MyControlArrayObjetos(2).BackgroundImage = F
                MyControlArrayObjetos(3).BackgroundImage = F
                ' This clears only the local variable. It does not dispose the bitmap, and the
                ' four objects keep their BackgroundImage.
                F = Nothing
            ' Phases 4 to 8 place laser objects (last argument 1) using laser2.bmp. Each AddObjeto
            ' is followed at once by the image assignment on the index it just created, so the nth
            ' call is index n-1. For example, in this phase the fifth call, Decorado11 with 0 and
            ' 65, is index 4.
            Case "4"
                ' Creación de laser
                APPo = APPpath & "graficos/laser2.bmp"
                F = CargarImagen(APPo)
                F.MakeTransparent(System.Drawing.Color.Magenta)
                MyControlArrayObjetos.AddObjeto(17, 106, Decorado17, Me, True, 17, 1)
                MyControlArrayObjetos(0).BackgroundImage = F
                MyControlArrayObjetos.AddObjeto(-27, 106, Decorado18, Me, True, 18, 1)
                MyControlArrayObjetos(1).BackgroundImage = F
                ' Decorado11 and Decorado12 each get two objects in this phase, one with 38 and
                ' one with 65 as second value. So one DecoradoN can sit at more than one index
                ' (Decorado11 at 2 and 4, Decorado12 at 3 and 5).
                MyControlArrayObjetos.AddObjeto(27, 38, Decorado11, Me, True, 11, 1)
                MyControlArrayObjetos(2).BackgroundImage = F
                MyControlArrayObjetos.AddObjeto(-3, 38, Decorado12, Me, True, 12, 1)
                MyControlArrayObjetos(3).BackgroundImage = F
                MyControlArrayObjetos.AddObjeto(0, 65, Decorado11, Me, True, 11, 1)
                MyControlArrayObjetos(4).BackgroundImage = F
                MyControlArrayObjetos.AddObjeto(0, 65, Decorado12, Me, True, 12, 1)
                MyControlArrayObjetos(5).BackgroundImage = F
                ' The last laser of phase 4 is index 6, which makes seven objects in all.
                MyControlArrayObjetos.AddObjeto(-34, 65, Decorado13, Me, True, 13, 1)
                MyControlArrayObjetos(6).BackgroundImage = F
                F = Nothing
            ' Phase 5 adds three pairs of laser objects. Within each pair the second value is the
            ' same (120, 27, 138) and the first values have opposite signs. The pairs use
            ' Decorado28/27, Decorado5/6 and Decorado2/1, at indices 0 to 5.
            Case "5"
                ' Creación de laser
                APPo = APPpath & "graficos/laser2.bmp"
                F = CargarImagen(APPo)
                F.MakeTransparent(System.Drawing.Color.Magenta)
                MyControlArrayObjetos.AddObjeto(-20, 120, Decorado28, Me, True, 28, 1)
                MyControlArrayObjetos(0).BackgroundImage = F
                MyControlArrayObjetos.AddObjeto(29, 120, Decorado27, Me, True, 27, 1)
                MyControlArrayObjetos(1).BackgroundImage = F

                MyControlArrayObjetos.AddObjeto(16, 27, Decorado5, Me, True, 5, 1)
                MyControlArrayObjetos(2).BackgroundImage = F
                MyControlArrayObjetos.AddObjeto(-6, 27, Decorado6, Me, True, 6, 1)
                MyControlArrayObjetos(3).BackgroundImage = F

                MyControlArrayObjetos.AddObjeto(-5, 138, Decorado2, Me, True, 2, 1)
                MyControlArrayObjetos(4).BackgroundImage = F
                MyControlArrayObjetos.AddObjeto(18, 138, Decorado1, Me, True, 1, 1)
                MyControlArrayObjetos(5).BackgroundImage = F
                F = Nothing
            ' Phase 6 is the one case that mixes two bitmaps. Three laser objects at indices 0 to
            ' 2 use laser2.bmp, then one fire object at index 3 uses fuego1.bmp.
            Case "6"
                ' Creación de laser
                APPo = APPpath & "graficos/laser2.bmp"
                F = CargarImagen(APPo)
                F.MakeTransparent(System.Drawing.Color.Magenta)
                MyControlArrayObjetos.AddObjeto(32, 88, Decorado30, Me, True, 30, 1)
                MyControlArrayObjetos(0).BackgroundImage = F
                MyControlArrayObjetos.AddObjeto(0, 88, Decorado31, Me, True, 31, 1)
                MyControlArrayObjetos(1).BackgroundImage = F
                MyControlArrayObjetos.AddObjeto(-25, 88, Decorado32, Me, True, 32, 1)
                MyControlArrayObjetos(2).BackgroundImage = F
                ' F is reused for the second bitmap. Loading a new image into it below does not
                ' affect the three laser objects, which still hold laser2.
                F = Nothing

                ' Creación de la luz de disparo1 del puño
                APPo = APPpath & "graficos/fuego1.bmp"
                F = CargarImagen(APPo)
                F.MakeTransparent(System.Drawing.Color.Magenta)
                ' The fire object is the fourth call, so it is index 3, not 0. Moving it before
                ' the lasers would shift every index used in this case.
                MyControlArrayObjetos.AddObjeto(0, 7, Decorado21, Me, True, 21, 2)
                MyControlArrayObjetos(3).BackgroundImage = F
                ' Every object added with last argument 2 in this method gets Name set to 0.
                ' Laser, bird and bridge objects are not given a Name here.
                MyControlArrayObjetos(3).Name = 0

            ' Phase 7 adds seven laser objects in two groups. Four use 88 as second value, on
            ' Decorado19 to 22 (indices 0 to 3). Three use 90, on Decorado28 to 30 (indices 4 to
            ' 6).
            Case "7"
                ' Creación de laser
                APPo = APPpath & "graficos/laser2.bmp"
                F = CargarImagen(APPo)
                F.MakeTransparent(System.Drawing.Color.Magenta)
                MyControlArrayObjetos.AddObjeto(25, 88, Decorado19, Me, True, 19, 1)
                MyControlArrayObjetos(0).BackgroundImage = F
                MyControlArrayObjetos.AddObjeto(0, 88, Decorado20, Me, True, 20, 1)
                MyControlArrayObjetos(1).BackgroundImage = F
                ' Decorado20 and Decorado21 both get 0 as first value, while the outer objects get
                ' 25 and -24.
                MyControlArrayObjetos.AddObjeto(0, 88, Decorado21, Me, True, 21, 1)
                MyControlArrayObjetos(2).BackgroundImage = F
                MyControlArrayObjetos.AddObjeto(-24, 88, Decorado22, Me, True, 22, 1)
                MyControlArrayObjetos(3).BackgroundImage = F

                MyControlArrayObjetos.AddObjeto(0, 90, Decorado28, Me, True, 28, 1)
                MyControlArrayObjetos(4).BackgroundImage = F
                MyControlArrayObjetos.AddObjeto(0, 90, Decorado29, Me, True, 29, 1)
                MyControlArrayObjetos(5).BackgroundImage = F
                MyControlArrayObjetos.AddObjeto(-14, 90, Decorado30, Me, True, 30, 1)
                MyControlArrayObjetos(6).BackgroundImage = F
                F = Nothing
            ' Phase 8 adds three laser objects with 115 as second value, on Decorado23, 24 and 25,
            ' at indices 0 to 2.
            Case "8"
                ' Creación de laser
                APPo = APPpath & "graficos/laser2.bmp"
                F = CargarImagen(APPo)
                F.MakeTransparent(System.Drawing.Color.Magenta)
                MyControlArrayObjetos.AddObjeto(28, 115, Decorado23, Me, True, 23, 1)
                MyControlArrayObjetos(0).BackgroundImage = F
                MyControlArrayObjetos.AddObjeto(0, 115, Decorado24, Me, True, 24, 1)
                MyControlArrayObjetos(1).BackgroundImage = F
                MyControlArrayObjetos.AddObjeto(-7, 115, Decorado25, Me, True, 25, 1)
                MyControlArrayObjetos(2).BackgroundImage = F
                F = Nothing
            ' Phase 9 adds a single fire object on Decorado14, with the values 0 and 65, at index
            ' 0. Its Name is set to 0 like every last-argument-2 object.
            Case "9"
                ' Creación de la luz de disparo1 de la pierna izquierda
                APPo = APPpath & "graficos/fuego1.bmp"
                F = CargarImagen(APPo)
                F.MakeTransparent(System.Drawing.Color.Magenta)
                MyControlArrayObjetos.AddObjeto(0, 65, Decorado14, Me, True, 14, 2)
                MyControlArrayObjetos(0).BackgroundImage = F
                MyControlArrayObjetos(0).Name = 0
                F = Nothing
            ' Phase 10 uses puente.bmp and last argument 10 for eight objects, all with 0 and 150.
            ' They go on Decorado20 through Decorado27 in order, so index i belongs to Decorado(20
            ' + i); index 7, for example, is Decorado27.
            Case "10"
                ' Trampolìn 5
                APPo = APPpath & "graficos/puente.bmp"
                F = CargarImagen(APPo)
                F.MakeTransparent(System.Drawing.Color.Magenta)
                MyControlArrayObjetos.AddObjeto(0, 150, Decorado20, Me, True, 20, 10)
                MyControlArrayObjetos(0).BackgroundImage = F
                MyControlArrayObjetos.AddObjeto(0, 150, Decorado21, Me, True, 21, 10)
                MyControlArrayObjetos(1).BackgroundImage = F
                MyControlArrayObjetos.AddObjeto(0, 150, Decorado22, Me, True, 22, 10)
                MyControlArrayObjetos(2).BackgroundImage = F
                MyControlArrayObjetos.AddObjeto(0, 150, Decorado23, Me, True, 23, 10)
                MyControlArrayObjetos(3).BackgroundImage = F
                MyControlArrayObjetos.AddObjeto(0, 150, Decorado24, Me, True, 24, 10)
                MyControlArrayObjetos(4).BackgroundImage = F
                MyControlArrayObjetos.AddObjeto(0, 150, Decorado25, Me, True, 25, 10)
                MyControlArrayObjetos(5).BackgroundImage = F
                MyControlArrayObjetos.AddObjeto(0, 150, Decorado26, Me, True, 26, 10)
                MyControlArrayObjetos(6).BackgroundImage = F
                MyControlArrayObjetos.AddObjeto(0, 150, Decorado27, Me, True, 27, 10)
                MyControlArrayObjetos(7).BackgroundImage = F
                F = Nothing

            ' Phases 11 to 14 and 18 to 20 add only fire objects from fuego1.bmp, all with first
            ' value 0. Phase 11 has nine objects, at indices 0 to 8: Decorado3, 8 and 13 with 85;
            ' Decorado5 and 12 with -10; and Decorado19, 22, 23 and 30 with 65.
            Case "11"
                ' Creación de las luces de disparo
                APPo = APPpath & "graficos/fuego1.bmp"
                F = CargarImagen(APPo)
                F.MakeTransparent(System.Drawing.Color.Magenta)
                MyControlArrayObjetos.AddObjeto(0, 85, Decorado3, Me, True, 3, 2)
                MyControlArrayObjetos(0).BackgroundImage = F
                MyControlArrayObjetos.AddObjeto(0, 85, Decorado8, Me, True, 8, 2)
                MyControlArrayObjetos(1).BackgroundImage = F
                MyControlArrayObjetos.AddObjeto(0, 85, Decorado13, Me, True, 13, 2)
                MyControlArrayObjetos(2).BackgroundImage = F
                ' In this phase the second value varies by group (85, -10, 65), while the first
                ' value is 0 throughout.
                MyControlArrayObjetos.AddObjeto(0, -10, Decorado5, Me, True, 5, 2)
                MyControlArrayObjetos(3).BackgroundImage = F
                MyControlArrayObjetos.AddObjeto(0, -10, Decorado12, Me, True, 12, 2)
                MyControlArrayObjetos(4).BackgroundImage = F
                MyControlArrayObjetos.AddObjeto(0, 65, Decorado19, Me, True, 19, 2)
                MyControlArrayObjetos(5).BackgroundImage = F
                MyControlArrayObjetos.AddObjeto(0, 65, Decorado22, Me, True, 22, 2)
                MyControlArrayObjetos(6).BackgroundImage = F
                MyControlArrayObjetos.AddObjeto(0, 65, Decorado23, Me, True, 23, 2)
                MyControlArrayObjetos(7).BackgroundImage = F
                MyControlArrayObjetos.AddObjeto(0, 65, Decorado30, Me, True, 30, 2)
                MyControlArrayObjetos(8).BackgroundImage = F
                ' The Name assignments come after all nine adds and cover indices 0 to 8. If an
                ' object is added to or removed from the list above, this block must be changed to
                ' the same count. Otherwise an object misses the assignment or an index points
                ' past the last object.
                MyControlArrayObjetos(0).Name = 0
                MyControlArrayObjetos(1).Name = 0
                MyControlArrayObjetos(2).Name = 0
                MyControlArrayObjetos(3).Name = 0
                MyControlArrayObjetos(4).Name = 0
                MyControlArrayObjetos(5).Name = 0
                MyControlArrayObjetos(6).Name = 0
                MyControlArrayObjetos(7).Name = 0
                MyControlArrayObjetos(8).Name = 0
                F = Nothing

            ' Phase 12 has nine fire objects, at indices 0 to 8. Decorado7 and 12 use 73,
            ' Decorado21 to 26 use 20, and Decorado29 uses 17.
            Case "12"
                ' Creación de las luces de disparo
                APPo = APPpath & "graficos/fuego1.bmp"
                F = CargarImagen(APPo)
                F.MakeTransparent(System.Drawing.Color.Magenta)

                MyControlArrayObjetos.AddObjeto(0, 73, Decorado7, Me, True, 7, 2)
                MyControlArrayObjetos(0).BackgroundImage = F
                MyControlArrayObjetos.AddObjeto(0, 73, Decorado12, Me, True, 12, 2)
                MyControlArrayObjetos(1).BackgroundImage = F

                ' Here the six consecutive controls Decorado21 to Decorado26 take indices 2 to 7,
                ' so index i belongs to Decorado(i + 19).
                MyControlArrayObjetos.AddObjeto(0, 20, Decorado21, Me, True, 21, 2)
                MyControlArrayObjetos(2).BackgroundImage = F
                MyControlArrayObjetos.AddObjeto(0, 20, Decorado22, Me, True, 22, 2)
                MyControlArrayObjetos(3).BackgroundImage = F
                MyControlArrayObjetos.AddObjeto(0, 20, Decorado23, Me, True, 23, 2)
                MyControlArrayObjetos(4).BackgroundImage = F
                MyControlArrayObjetos.AddObjeto(0, 20, Decorado24, Me, True, 24, 2)
                MyControlArrayObjetos(5).BackgroundImage = F
                MyControlArrayObjetos.AddObjeto(0, 20, Decorado25, Me, True, 25, 2)
                MyControlArrayObjetos(6).BackgroundImage = F
                MyControlArrayObjetos.AddObjeto(0, 20, Decorado26, Me, True, 26, 2)
                MyControlArrayObjetos(7).BackgroundImage = F

                MyControlArrayObjetos.AddObjeto(0, 17, Decorado29, Me, True, 29, 2)
                MyControlArrayObjetos(8).BackgroundImage = F
                ' Nine Name assignments, matching the nine adds above.
                MyControlArrayObjetos(0).Name = 0
                MyControlArrayObjetos(1).Name = 0
                MyControlArrayObjetos(2).Name = 0
                MyControlArrayObjetos(3).Name = 0
                MyControlArrayObjetos(4).Name = 0
                MyControlArrayObjetos(5).Name = 0
                MyControlArrayObjetos(6).Name = 0
                MyControlArrayObjetos(7).Name = 0
                MyControlArrayObjetos(8).Name = 0
                F = Nothing

            ' Phase 13 has six fire objects. Decorado8 and Decorado11 each get two: with -12 at
            ' indices 0 and 1, and with 84 at indices 2 and 3. Decorado21 and Decorado28 then use
            ' 65 at indices 4 and 5.
            Case "13"
                ' Creación de las luces de disparo
                APPo = APPpath & "graficos/fuego1.bmp"
                F = CargarImagen(APPo)
                F.MakeTransparent(System.Drawing.Color.Magenta)

                MyControlArrayObjetos.AddObjeto(0, -12, Decorado8, Me, True, 8, 2)
                MyControlArrayObjetos(0).BackgroundImage = F
                MyControlArrayObjetos.AddObjeto(0, -12, Decorado11, Me, True, 11, 2)
                MyControlArrayObjetos(1).BackgroundImage = F

                MyControlArrayObjetos.AddObjeto(0, 84, Decorado8, Me, True, 8, 2)
                MyControlArrayObjetos(2).BackgroundImage = F
                MyControlArrayObjetos.AddObjeto(0, 84, Decorado11, Me, True, 11, 2)
                MyControlArrayObjetos(3).BackgroundImage = F

                MyControlArrayObjetos.AddObjeto(0, 65, Decorado21, Me, True, 21, 2)
                MyControlArrayObjetos(4).BackgroundImage = F
                MyControlArrayObjetos.AddObjeto(0, 65, Decorado28, Me, True, 28, 2)
                MyControlArrayObjetos(5).BackgroundImage = F

                ' Only six Names are set because this phase adds six objects. Copying the
                ' nine-line block from a neighbouring phase would index past the end.
                MyControlArrayObjetos(0).Name = 0
                MyControlArrayObjetos(1).Name = 0
                MyControlArrayObjetos(2).Name = 0
                MyControlArrayObjetos(3).Name = 0
                MyControlArrayObjetos(4).Name = 0
                MyControlArrayObjetos(5).Name = 0
                F = Nothing
            ' Phase 14 has nine fire objects. Decorado7 and 11 use -12, then Decorado6 through 12
            ' use 84. Decorado7 therefore appears at indices 0 and 3, and Decorado11 at indices 1
            ' and 7.
            Case "14"
                ' Creación de las luces de disparo
                APPo = APPpath & "graficos/fuego1.bmp"
                F = CargarImagen(APPo)
                F.MakeTransparent(System.Drawing.Color.Magenta)

                MyControlArrayObjetos.AddObjeto(0, -12, Decorado7, Me, True, 7, 2)
                MyControlArrayObjetos(0).BackgroundImage = F
                MyControlArrayObjetos.AddObjeto(0, -12, Decorado11, Me, True, 11, 2)
                MyControlArrayObjetos(1).BackgroundImage = F

                MyControlArrayObjetos.AddObjeto(0, 84, Decorado6, Me, True, 6, 2)
                MyControlArrayObjetos(2).BackgroundImage = F
                MyControlArrayObjetos.AddObjeto(0, 84, Decorado7, Me, True, 7, 2)
                MyControlArrayObjetos(3).BackgroundImage = F
                MyControlArrayObjetos.AddObjeto(0, 84, Decorado8, Me, True, 8, 2)
                MyControlArrayObjetos(4).BackgroundImage = F
                MyControlArrayObjetos.AddObjeto(0, 84, Decorado9, Me, True, 9, 2)
                MyControlArrayObjetos(5).BackgroundImage = F
                MyControlArrayObjetos.AddObjeto(0, 84, Decorado10, Me, True, 10, 2)
                MyControlArrayObjetos(6).BackgroundImage = F
                MyControlArrayObjetos.AddObjeto(0, 84, Decorado11, Me, True, 11, 2)
                MyControlArrayObjetos(7).BackgroundImage = F
                MyControlArrayObjetos.AddObjeto(0, 84, Decorado12, Me, True, 12, 2)
                MyControlArrayObjetos(8).BackgroundImage = F

                ' Names are set for indices 0 to 8, one per add above.
                MyControlArrayObjetos(0).Name = 0
                MyControlArrayObjetos(1).Name = 0
                MyControlArrayObjetos(2).Name = 0
                MyControlArrayObjetos(3).Name = 0
                MyControlArrayObjetos(4).Name = 0
                MyControlArrayObjetos(5).Name = 0
                MyControlArrayObjetos(6).Name = 0
                MyControlArrayObjetos(7).Name = 0
                MyControlArrayObjetos(8).Name = 0
                F = Nothing

            ' Phase 18 has sixteen fire objects, all with 0 and 95, on Decorado1 through
            ' Decorado16 in order. So index i belongs to Decorado(i + 1); index 15, for example,
            ' is Decorado16.
            Case "18"
                ' Creación de las luces de disparo
                APPo = APPpath & "graficos/fuego1.bmp"
                F = CargarImagen(APPo)
                F.MakeTransparent(System.Drawing.Color.Magenta)

                MyControlArrayObjetos.AddObjeto(0, 95, Decorado1, Me, True, 1, 2)
                MyControlArrayObjetos(0).BackgroundImage = F
                MyControlArrayObjetos.AddObjeto(0, 95, Decorado2, Me, True, 2, 2)
                MyControlArrayObjetos(1).BackgroundImage = F
                MyControlArrayObjetos.AddObjeto(0, 95, Decorado3, Me, True, 3, 2)
                MyControlArrayObjetos(2).BackgroundImage = F
                MyControlArrayObjetos.AddObjeto(0, 95, Decorado4, Me, True, 4, 2)
                MyControlArrayObjetos(3).BackgroundImage = F
                MyControlArrayObjetos.AddObjeto(0, 95, Decorado5, Me, True, 5, 2)
                MyControlArrayObjetos(4).BackgroundImage = F
                MyControlArrayObjetos.AddObjeto(0, 95, Decorado6, Me, True, 6, 2)
                MyControlArrayObjetos(5).BackgroundImage = F
                MyControlArrayObjetos.AddObjeto(0, 95, Decorado7, Me, True, 7, 2)
                MyControlArrayObjetos(6).BackgroundImage = F
                MyControlArrayObjetos.AddObjeto(0, 95, Decorado8, Me, True, 8, 2)
                MyControlArrayObjetos(7).BackgroundImage = F

                MyControlArrayObjetos.AddObjeto(0, 95, Decorado9, Me, True, 9, 2)
                MyControlArrayObjetos(8).BackgroundImage = F
                MyControlArrayObjetos.AddObjeto(0, 95, Decorado10, Me, True, 10, 2)
                MyControlArrayObjetos(9).BackgroundImage = F
                MyControlArrayObjetos.AddObjeto(0, 95, Decorado11, Me, True, 11, 2)
                MyControlArrayObjetos(10).BackgroundImage = F
                MyControlArrayObjetos.AddObjeto(0, 95, Decorado12, Me, True, 12, 2)
                MyControlArrayObjetos(11).BackgroundImage = F
                MyControlArrayObjetos.AddObjeto(0, 95, Decorado13, Me, True, 13, 2)
                MyControlArrayObjetos(12).BackgroundImage = F
                MyControlArrayObjetos.AddObjeto(0, 95, Decorado14, Me, True, 14, 2)
                MyControlArrayObjetos(13).BackgroundImage = F
                MyControlArrayObjetos.AddObjeto(0, 95, Decorado15, Me, True, 15, 2)
                MyControlArrayObjetos(14).BackgroundImage = F
                MyControlArrayObjetos.AddObjeto(0, 95, Decorado16, Me, True, 16, 2)
                MyControlArrayObjetos(15).BackgroundImage = F

                ' All sixteen objects get Name 0, for indices 0 to 15.
                MyControlArrayObjetos(0).Name = 0
                MyControlArrayObjetos(1).Name = 0
                MyControlArrayObjetos(2).Name = 0
                MyControlArrayObjetos(3).Name = 0
                MyControlArrayObjetos(4).Name = 0
                MyControlArrayObjetos(5).Name = 0
                MyControlArrayObjetos(6).Name = 0
                MyControlArrayObjetos(7).Name = 0
                MyControlArrayObjetos(8).Name = 0
                MyControlArrayObjetos(9).Name = 0
                MyControlArrayObjetos(10).Name = 0
                MyControlArrayObjetos(11).Name = 0
                MyControlArrayObjetos(12).Name = 0
                MyControlArrayObjetos(13).Name = 0
                MyControlArrayObjetos(14).Name = 0
                MyControlArrayObjetos(15).Name = 0

            ' Phase 19 is phase 18 without Decorado8, fifteen objects in all. From Decorado9 on,
            ' each index is two below its Decorado number: index 7 is Decorado9 and index 14 is
            ' Decorado16.
            Case "19"
                ' Creación de las luces de disparo
                APPo = APPpath & "graficos/fuego1.bmp"
                F = CargarImagen(APPo)
                F.MakeTransparent(System.Drawing.Color.Magenta)

                MyControlArrayObjetos.AddObjeto(0, 95, Decorado1, Me, True, 1, 2)
                MyControlArrayObjetos(0).BackgroundImage = F
                MyControlArrayObjetos.AddObjeto(0, 95, Decorado2, Me, True, 2, 2)
                MyControlArrayObjetos(1).BackgroundImage = F
                MyControlArrayObjetos.AddObjeto(0, 95, Decorado3, Me, True, 3, 2)
                MyControlArrayObjetos(2).BackgroundImage = F
                MyControlArrayObjetos.AddObjeto(0, 95, Decorado4, Me, True, 4, 2)
                MyControlArrayObjetos(3).BackgroundImage = F
                MyControlArrayObjetos.AddObjeto(0, 95, Decorado5, Me, True, 5, 2)
                MyControlArrayObjetos(4).BackgroundImage = F
                MyControlArrayObjetos.AddObjeto(0, 95, Decorado6, Me, True, 6, 2)
                MyControlArrayObjetos(5).BackgroundImage = F
                MyControlArrayObjetos.AddObjeto(0, 95, Decorado7, Me, True, 7, 2)
                MyControlArrayObjetos(6).BackgroundImage = F
                ' Decorado8 is skipped, so Decorado9 takes index 7 here, where in phase 18 it is
                ' index 8.
                MyControlArrayObjetos.AddObjeto(0, 95, Decorado9, Me, True, 9, 2)
                MyControlArrayObjetos(7).BackgroundImage = F

                MyControlArrayObjetos.AddObjeto(0, 95, Decorado10, Me, True, 10, 2)
                MyControlArrayObjetos(8).BackgroundImage = F
                MyControlArrayObjetos.AddObjeto(0, 95, Decorado11, Me, True, 11, 2)
                MyControlArrayObjetos(9).BackgroundImage = F
                MyControlArrayObjetos.AddObjeto(0, 95, Decorado12, Me, True, 12, 2)
                MyControlArrayObjetos(10).BackgroundImage = F
                MyControlArrayObjetos.AddObjeto(0, 95, Decorado13, Me, True, 13, 2)
                MyControlArrayObjetos(11).BackgroundImage = F
                MyControlArrayObjetos.AddObjeto(0, 95, Decorado14, Me, True, 14, 2)
                MyControlArrayObjetos(12).BackgroundImage = F
                MyControlArrayObjetos.AddObjeto(0, 95, Decorado15, Me, True, 15, 2)
                MyControlArrayObjetos(13).BackgroundImage = F
                MyControlArrayObjetos.AddObjeto(0, 95, Decorado16, Me, True, 16, 2)
                MyControlArrayObjetos(14).BackgroundImage = F

                ' The Name block stops at index 14 because this phase has one object fewer than
                ' phase 18.
                MyControlArrayObjetos(0).Name = 0
                MyControlArrayObjetos(1).Name = 0
                MyControlArrayObjetos(2).Name = 0
                MyControlArrayObjetos(3).Name = 0
                MyControlArrayObjetos(4).Name = 0
                MyControlArrayObjetos(5).Name = 0
                MyControlArrayObjetos(6).Name = 0
                MyControlArrayObjetos(7).Name = 0
                MyControlArrayObjetos(8).Name = 0
                MyControlArrayObjetos(9).Name = 0
                MyControlArrayObjetos(10).Name = 0
                MyControlArrayObjetos(11).Name = 0
                MyControlArrayObjetos(12).Name = 0
                MyControlArrayObjetos(13).Name = 0
                MyControlArrayObjetos(14).Name = 0

            ' Phase 20 has eight fire objects, all with 0 and 95, taken from phase 18's list. They
            ' use Decorado2, 3, 5, 7, 9, 11, 13 and 16, at indices 0 to 7.
            Case "20"
                ' Creación de las luces de disparo
                APPo = APPpath & "graficos/fuego1.bmp"
                F = CargarImagen(APPo)
                F.MakeTransparent(System.Drawing.Color.Magenta)

                MyControlArrayObjetos.AddObjeto(0, 95, Decorado2, Me, True, 2, 2)
                MyControlArrayObjetos(0).BackgroundImage = F
                MyControlArrayObjetos.AddObjeto(0, 95, Decorado3, Me, True, 3, 2)
                MyControlArrayObjetos(1).BackgroundImage = F
                MyControlArrayObjetos.AddObjeto(0, 95, Decorado5, Me, True, 5, 2)
                MyControlArrayObjetos(2).BackgroundImage = F
                MyControlArrayObjetos.AddObjeto(0, 95, Decorado7, Me, True, 7, 2)
                MyControlArrayObjetos(3).BackgroundImage = F

                MyControlArrayObjetos.AddObjeto(0, 95, Decorado9, Me, True, 9, 2)
                MyControlArrayObjetos(4).BackgroundImage = F
                MyControlArrayObjetos.AddObjeto(0, 95, Decorado11, Me, True, 11, 2)
                MyControlArrayObjetos(5).BackgroundImage = F
                MyControlArrayObjetos.AddObjeto(0, 95, Decorado13, Me, True, 13, 2)
                MyControlArrayObjetos(6).BackgroundImage = F

                ' Decorado16 is the last add, at index 7, so the Name block below ends at 7.
                MyControlArrayObjetos.AddObjeto(0, 95, Decorado16, Me, True, 16, 2)
                MyControlArrayObjetos(7).BackgroundImage = F

                ' Names are set for indices 0 to 7, matching the eight adds.
                MyControlArrayObjetos(0).Name = 0
                MyControlArrayObjetos(1).Name = 0
                MyControlArrayObjetos(2).Name = 0
                MyControlArrayObjetos(3).Name = 0
                MyControlArrayObjetos(4).Name = 0
                MyControlArrayObjetos(5).Name = 0
                MyControlArrayObjetos(6).Name = 0
                MyControlArrayObjetos(7).Name = 0

        End Select
    End Sub

End Class
