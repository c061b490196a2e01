Partial Public Class FormJuego
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds this frame's 32 background tiles: 1–16 form the upper row and 17–32 the lower row,
    ''' each column 40 px wide. Each tile starts from its host image and is composed on top of it in
    ''' a fixed order: ObjetoGO and BichoFinal, then the hero (Bruce), the ninja, the wrestler
    ''' (Sumo), and last the rollers for the current FASE. Anything drawn later covers anything
    ''' drawn earlier where they overlap, so moving a block changes what shows on top. Only tiles
    ''' whose image object was replaced are handed to their controls.
    ''' </summary>
    Private Sub MezclaBruce()
        ' Called before anything else is read, so every test below uses the state it leaves.
        Posicionamientos()
        ' Each Temp tile starts as the very same object as its host image. The reference
        ' comparison at the end depends on this, so these assignments must not make copies.
        TempDecorado = hostimage
        ' TempDecorado2 to TempDecorado32 are paired with HostImage2 to HostImage32 by number, and
        ' the check at the end of the method compares exactly those pairs. If a Temp field were
        ' started from another tile's host image, the pair would differ from the start. That tile
        ' would then be passed to its control in every call, whether or not anything was drawn on
        ' it.
        TempDecorado2 = HostImage2
        TempDecorado3 = HostImage3
        TempDecorado4 = HostImage4
        TempDecorado5 = HostImage5
        TempDecorado6 = HostImage6
        TempDecorado7 = HostImage7
        TempDecorado8 = HostImage8
        TempDecorado9 = HostImage9
        TempDecorado10 = HostImage10
        TempDecorado11 = HostImage11
        TempDecorado12 = HostImage12
        TempDecorado13 = HostImage13
        TempDecorado14 = HostImage14
        TempDecorado15 = HostImage15
        ' Tile 16 closes the upper row. Tile 17 opens the lower row at the same left edge as tile
        ' 1, so tile n + 16 sits below tile n. The sprite tests below use the same column windows
        ' for both rows, except that tile 17's window differs from tile 1's.
        TempDecorado16 = HostImage16
        TempDecorado17 = HostImage17
        TempDecorado18 = HostImage18
        TempDecorado19 = HostImage19
        TempDecorado20 = HostImage20
        TempDecorado21 = HostImage21
        TempDecorado22 = HostImage22
        TempDecorado23 = HostImage23
        TempDecorado24 = HostImage24
        TempDecorado25 = HostImage25
        TempDecorado26 = HostImage26
        TempDecorado27 = HostImage27
        TempDecorado28 = HostImage28
        TempDecorado29 = HostImage29
        TempDecorado30 = HostImage30
        TempDecorado31 = HostImage31
        ' Every Temp field must be reset here in every call. A field still holding the copy built
        ' in the previous call would already differ from its host image. Its tile would then be
        ' reported as changed with nothing drawn on it, and new sprites would be stacked on the
        ' old frame's pixels.
        TempDecorado32 = HostImage32
        ' Runs before any sprite, so the sprites are drawn over its result. It reads HostImage31,
        ' which is still the same object as TempDecorado31 here. Tile 31 counts as changed only if
        ' the returned object differs from HostImage31.
        If GoActivo Then
            ' ObjetoGO is handed the host image of tile 31 and the Decorado31 control, and
            ' whatever it returns becomes the base for tile 31. The lower-row hero, ninja and
            ' wrestler copies of tile 31 start from it, and on FASE 17 the rodillo5 roller at
            ' counter 14 draws over it as well.
            TempDecorado31 = ObjetoGO(HostImage31, Decorado31)
        End If
        ' Only when FASE is strictly between 17 and 21. It is placed before the sprites for the
        ' same layering reason as above.
        If FASE > 17 And FASE < 21 Then
            ' BichoFinal is handed the host image of tile 16 and the Decorado16 control, and its
            ' return value is the base for tile 16 from here on. FASE 20 lies inside this range.
            ' So when the first roller later reaches tile 16 (ctarodillo 15 or 16), RodilloOBJ
            ' receives this BichoFinal result, with any upper-row sprites on it, rather than the
            ' bare host image.
            TempDecorado16 = BichoFinal(HostImage16, Decorado16)
        End If
        ' Tile 1 has no lower limit on Lbruce, so any position left of 40 is drawn here at its own
        ' coordinates. Every upper-row tile also needs Tbruce ≥ −48.
        If Lbruce < 40 And Tbruce >= -48 Then
            ' The sprite is drawn onto a new Bitmap copied from the tile as composed so far, never
            ' onto the tile itself. The host image stays untouched for the next frame, and the new
            ' reference is what marks the tile as changed at the end. Each later draw copies the
            ' previous result again, so the draws stack up.
            Dim aux As New Drawing.Bitmap(TempDecorado)
            ' Graphics.FromImage gives a drawing surface on aux only. DrawImage puts the sprite's
            ' top-left corner at (Lbruce, Tbruce), and GDI+ clips anything outside aux's bounds.
            ' With Lbruce = −30, only the part of the sprite from its own column 30 rightwards
            ' lands in the tile. With Tbruce = −48, the lowest value accepted, only the part from
            ' its own row 48 down is visible.
            Dim g1 As Graphics = Graphics.FromImage(aux)
            ' Tile 1 starts at x = 0, so the hero's own coordinates are used with no column
            ' offset. Example: Lbruce = 25 draws at x = 25 here. Because 25 also lies in the
            ' windows of tiles 2 (−24..80) and 3 (16..120), it is drawn at x = −15 and x = −55
            ' there too.
            g1.DrawImage(BruceImage, Lbruce, Tbruce)
            ' Reemplazar receives the tile field, the fresh copy and the host image. The ninja and
            ' wrestler blocks for tile 1 copy whatever TempDecorado refers to after this call. For
            ' the hero to stay visible under them, this field has to end up referring to aux.
            Reemplazar(TempDecorado, aux, hostimage)
            ' Disposing g1 ends drawing on aux but keeps its pixels, so the composed tile stays
            ' usable for later copies and for the control. Each block makes and disposes its own
            ' Graphics object, and none is shared between tiles.
            g1.Dispose()
        End If
        ' Upper-row tile n starts at x = 40·(n−1). A sprite is drawn into the tile when its left
        ' edge Lbruce lies from 64 px before the tile's start to 40 px after it, and it is drawn
        ' at Lbruce minus that start. Example: Lbruce = 100 passes for tiles 3, 4 and 5, and is
        ' drawn at x = 20, −20 and −60 in them.
        If Lbruce >= -24 And Lbruce <= 80 And Tbruce >= -48 Then
            ' Tile 2 starts at x = 40, so its window runs from −24 (40 − 64) to 80 (40 + 40). At
            ' those ends the sprite lands at x = −64 and x = 40 inside the tile. Lbruce = 40 puts
            ' its left edge exactly on the tile's left edge, at x = 0.
            Dim aux1 As New Drawing.Bitmap(TempDecorado2)
            Dim g2 As Graphics = Graphics.FromImage(aux1)
            g2.DrawImage(BruceImage, Lbruce - 40, Tbruce)
            Reemplazar(TempDecorado2, aux1, HostImage2)
            g2.Dispose()
        End If
        ' Tile 3 starts at x = 80. Example: Lbruce = 56 passes tiles 2, 3 and 4 (windows −24..80,
        ' 16..120 and 56..160) and is drawn at x = 16, −24 and −64. It fails tile 1, whose test
        ' needs Lbruce < 40.
        If Lbruce >= 16 And Lbruce <= 120 And Tbruce >= -48 Then
            Dim aux2 As New Drawing.Bitmap(TempDecorado3)
            Dim g3 As Graphics = Graphics.FromImage(aux2)
            g3.DrawImage(BruceImage, Lbruce - 80, Tbruce)
            Reemplazar(TempDecorado3, aux2, HostImage3)
            g3.Dispose()
        End If
        ' Away from the row's two ends, a position always passes two or three neighbouring tests,
        ' because each 104 px window is wider than two 40 px steps but narrower than three.
        ' Example: Lbruce = 130 passes only tiles 4 (56..160) and 5 (96..200), drawn at x = 10 and
        ' −30. Tile 3 stops at 120 and tile 6 starts at 136.
        If Lbruce >= 56 And Lbruce <= 160 And Tbruce >= -48 Then
            Dim aux3 As New Drawing.Bitmap(TempDecorado4)
            Dim g4 As Graphics = Graphics.FromImage(aux3)
            g4.DrawImage(BruceImage, Lbruce - 120, Tbruce)
            Reemplazar(TempDecorado4, aux3, HostImage4)
            g4.Dispose()
        End If
        If Lbruce >= 96 And Lbruce <= 200 And Tbruce >= -48 Then
            Dim aux4 As New Drawing.Bitmap(TempDecorado5)
            Dim g5 As Graphics = Graphics.FromImage(aux4)
            g5.DrawImage(BruceImage, Lbruce - 160, Tbruce)
            Reemplazar(TempDecorado5, aux4, HostImage5)
            g5.Dispose()
        End If
        ' VB's And evaluates all three comparisons every time. The test only decides whether tile
        ' 6 gets a draw, so the order of the comparisons does not change the result.
        If Lbruce >= 136 And Lbruce <= 240 And Tbruce >= -48 Then
            Dim aux5 As New Drawing.Bitmap(TempDecorado6)
            Dim g6 As Graphics = Graphics.FromImage(aux5)
            g6.DrawImage(BruceImage, Lbruce - 200, Tbruce)
            Reemplazar(TempDecorado6, aux5, HostImage6)
            g6.Dispose()
        End If
        If Lbruce >= 176 And Lbruce <= 280 And Tbruce >= -48 Then
            Dim aux6 As New Drawing.Bitmap(TempDecorado7)
            Dim g7 As Graphics = Graphics.FromImage(aux6)
            g7.DrawImage(BruceImage, Lbruce - 240, Tbruce)
            Reemplazar(TempDecorado7, aux6, HostImage7)
            g7.Dispose()
        End If
        If Lbruce >= 216 And Lbruce <= 320 And Tbruce >= -48 Then
            Dim aux7 As New Drawing.Bitmap(TempDecorado8)
            Dim g8 As Graphics = Graphics.FromImage(aux7)
            g8.DrawImage(BruceImage, Lbruce - 280, Tbruce)
            Reemplazar(TempDecorado8, aux7, HostImage8)
            g8.Dispose()
        End If
        If Lbruce >= 256 And Lbruce <= 360 And Tbruce >= -48 Then
            Dim aux8 As New Drawing.Bitmap(TempDecorado9)
            Dim g9 As Graphics = Graphics.FromImage(aux8)
            g9.DrawImage(BruceImage, Lbruce - 320, Tbruce)
            Reemplazar(TempDecorado9, aux8, HostImage9)
            g9.Dispose()
        End If
        If Lbruce >= 296 And Lbruce <= 400 And Tbruce >= -48 Then
            Dim aux9 As New Drawing.Bitmap(TempDecorado10)
            Dim g10 As Graphics = Graphics.FromImage(aux9)
            g10.DrawImage(BruceImage, Lbruce - 360, Tbruce)
            Reemplazar(TempDecorado10, aux9, HostImage10)
            g10.Dispose()
        End If
        If Lbruce >= 336 And Lbruce <= 440 And Tbruce >= -48 Then
            Dim aux10 As New Drawing.Bitmap(TempDecorado11)
            Dim g11 As Graphics = Graphics.FromImage(aux10)
            g11.DrawImage(BruceImage, Lbruce - 400, Tbruce)
            Reemplazar(TempDecorado11, aux10, HostImage11)
            g11.Dispose()
        End If
        If Lbruce >= 376 And Lbruce <= 480 And Tbruce >= -48 Then
            Dim aux11 As New Drawing.Bitmap(TempDecorado12)
            Dim g12 As Graphics = Graphics.FromImage(aux11)
            g12.DrawImage(BruceImage, Lbruce - 440, Tbruce)
            Reemplazar(TempDecorado12, aux11, HostImage12)
            g12.Dispose()
        End If
        ' Tile 13 starts at x = 480. Example: Lbruce = 456 passes tiles 12 (376..480), 13
        ' (416..520) and 14 (456..560), giving x = 16, −24 and −64, one tile each at the middle,
        ' low and high end of its window.
        If Lbruce >= 416 And Lbruce <= 520 And Tbruce >= -48 Then
            Dim aux12 As New Drawing.Bitmap(TempDecorado13)
            Dim g13 As Graphics = Graphics.FromImage(aux12)
            g13.DrawImage(BruceImage, Lbruce - 480, Tbruce)
            Reemplazar(TempDecorado13, aux12, HostImage13)
            g13.Dispose()
        End If
        If Lbruce >= 456 And Lbruce <= 560 And Tbruce >= -48 Then
            Dim aux13 As New Drawing.Bitmap(TempDecorado14)
            Dim g14 As Graphics = Graphics.FromImage(aux13)
            g14.DrawImage(BruceImage, Lbruce - 520, Tbruce)
            Reemplazar(TempDecorado14, aux13, HostImage14)
            g14.Dispose()
        End If
        If Lbruce >= 496 And Lbruce <= 600 And Tbruce >= -48 Then
            Dim aux14 As New Drawing.Bitmap(TempDecorado15)
            Dim g15 As Graphics = Graphics.FromImage(aux14)
            g15.DrawImage(BruceImage, Lbruce - 560, Tbruce)
            Reemplazar(TempDecorado15, aux14, HostImage15)
            g15.Dispose()
        End If
        ' Tile 16 is the last upper tile and, unlike tile 1, has an upper bound. A hero with
        ' Lbruce above 640 lands in no upper tile at all. One left of −24 still lands in tile 1,
        ' because tile 1's test has no lower limit.
        If Lbruce >= 536 And Lbruce <= 640 And Tbruce >= -48 Then
            Dim aux15 As New Drawing.Bitmap(TempDecorado16)
            Dim g16 As Graphics = Graphics.FromImage(aux15)
            g16.DrawImage(BruceImage, Lbruce - 600, Tbruce)
            Reemplazar(TempDecorado16, aux15, HostImage16)
            g16.Dispose()
        End If
        ' Lower row: the same 40 px columns, with the sprite moved down 174 px into the lower
        ' tile. Tbruce from −48 to 0 passes both this test and the upper-row test (≥ −48), so the
        ' sprite is drawn into both rows. Example: Tbruce = −30 lands at y = −30 in the upper tile
        ' and y = 144 in the lower one.
        If Lbruce >= -84 And Lbruce <= 50 And Tbruce <= 0 Then
            ' Tile 17's window, −84 to 50, is not tile 1's. Take Tbruce between −48 and 0, so that
            ' both rows are in play. Lbruce = 45 is drawn into tile 17 at x = 45 but not into tile
            ' 1, which needs < 40. Lbruce = −90 is drawn into tile 1 but not into tile 17.
            Dim aux16 As New Drawing.Bitmap(TempDecorado17)
            Dim g17 As Graphics = Graphics.FromImage(aux16)
            ' Only the y offset differs from tile 1. Tbruce = 0, the highest value this row
            ' accepts, gives y = 174. Tbruce = −100 gives y = 74 and fails the upper-row test
            ' (−100 < −48), so the sprite shows in the lower row only.
            g17.DrawImage(BruceImage, Lbruce, Tbruce + 174)
            Reemplazar(TempDecorado17, aux16, HostImage17)
            g17.Dispose()
        End If
        ' From tile 18 on, each lower tile uses the same column window and x offset as the upper
        ' tile 16 places before it. Tile 18 matches tile 2 (−24..80, Lbruce − 40), tile 19 matches
        ' tile 3, and so on, up to tile 32 matching tile 16.
        If Lbruce >= -24 And Lbruce <= 80 And Tbruce <= 0 Then
            Dim aux17 As New Drawing.Bitmap(TempDecorado18)
            Dim g18 As Graphics = Graphics.FromImage(aux17)
            g18.DrawImage(BruceImage, Lbruce - 40, Tbruce + 174)
            Reemplazar(TempDecorado18, aux17, HostImage18)
            g18.Dispose()
        End If
        If Lbruce >= 16 And Lbruce <= 120 And Tbruce <= 0 Then
            Dim aux18 As New Drawing.Bitmap(TempDecorado19)
            Dim g19 As Graphics = Graphics.FromImage(aux18)
            g19.DrawImage(BruceImage, Lbruce - 80, Tbruce + 174)
            Reemplazar(TempDecorado19, aux18, HostImage19)
            g19.Dispose()
        End If
        If Lbruce >= 56 And Lbruce <= 160 And Tbruce <= 0 Then
            Dim aux19 As New Drawing.Bitmap(TempDecorado20)
            Dim g20 As Graphics = Graphics.FromImage(aux19)
            g20.DrawImage(BruceImage, Lbruce - 120, Tbruce + 174)
            Reemplazar(TempDecorado20, aux19, HostImage20)
            g20.Dispose()
        End If
        If Lbruce >= 96 And Lbruce <= 200 And Tbruce <= 0 Then
            Dim aux20 As New Drawing.Bitmap(TempDecorado21)
            Dim g21 As Graphics = Graphics.FromImage(aux20)
            g21.DrawImage(BruceImage, Lbruce - 160, Tbruce + 174)
            Reemplazar(TempDecorado21, aux20, HostImage21)
            g21.Dispose()
        End If
        If Lbruce >= 136 And Lbruce <= 240 And Tbruce <= 0 Then
            Dim aux21 As New Drawing.Bitmap(TempDecorado22)
            Dim g22 As Graphics = Graphics.FromImage(aux21)
            g22.DrawImage(BruceImage, Lbruce - 200, Tbruce + 174)
            Reemplazar(TempDecorado22, aux21, HostImage22)
            g22.Dispose()
        End If
        If Lbruce >= 176 And Lbruce <= 280 And Tbruce <= 0 Then
            Dim aux22 As New Drawing.Bitmap(TempDecorado23)
            Dim g23 As Graphics = Graphics.FromImage(aux22)
            g23.DrawImage(BruceImage, Lbruce - 240, Tbruce + 174)
            Reemplazar(TempDecorado23, aux22, HostImage23)
            g23.Dispose()
        End If
        If Lbruce >= 216 And Lbruce <= 320 And Tbruce <= 0 Then
            Dim aux23 As New Drawing.Bitmap(TempDecorado24)
            Dim g24 As Graphics = Graphics.FromImage(aux23)
            g24.DrawImage(BruceImage, Lbruce - 280, Tbruce + 174)
            Reemplazar(TempDecorado24, aux23, HostImage24)
            g24.Dispose()
        End If
        If Lbruce >= 256 And Lbruce <= 360 And Tbruce <= 0 Then
            Dim aux24 As New Drawing.Bitmap(TempDecorado25)
            Dim g25 As Graphics = Graphics.FromImage(aux24)
            g25.DrawImage(BruceImage, Lbruce - 320, Tbruce + 174)
            Reemplazar(TempDecorado25, aux24, HostImage25)
            g25.Dispose()
        End If
        If Lbruce >= 296 And Lbruce <= 400 And Tbruce <= 0 Then
            Dim aux25 As New Drawing.Bitmap(TempDecorado26)
            Dim g26 As Graphics = Graphics.FromImage(aux25)
            g26.DrawImage(BruceImage, Lbruce - 360, Tbruce + 174)
            Reemplazar(TempDecorado26, aux25, HostImage26)
            g26.Dispose()
        End If
        If Lbruce >= 336 And Lbruce <= 440 And Tbruce <= 0 Then
            Dim aux26 As New Drawing.Bitmap(TempDecorado27)
            Dim g27 As Graphics = Graphics.FromImage(aux26)
            g27.DrawImage(BruceImage, Lbruce - 400, Tbruce + 174)
            Reemplazar(TempDecorado27, aux26, HostImage27)
            g27.Dispose()
        End If
        If Lbruce >= 376 And Lbruce <= 480 And Tbruce <= 0 Then
            Dim aux27 As New Drawing.Bitmap(TempDecorado28)
            Dim g28 As Graphics = Graphics.FromImage(aux27)
            g28.DrawImage(BruceImage, Lbruce - 440, Tbruce + 174)
            Reemplazar(TempDecorado28, aux27, HostImage28)
            g28.Dispose()
        End If
        If Lbruce >= 416 And Lbruce <= 520 And Tbruce <= 0 Then
            Dim aux28 As New Drawing.Bitmap(TempDecorado29)
            Dim g29 As Graphics = Graphics.FromImage(aux28)
            g29.DrawImage(BruceImage, Lbruce - 480, Tbruce + 174)
            Reemplazar(TempDecorado29, aux28, HostImage29)
            g29.Dispose()
        End If
        If Lbruce >= 456 And Lbruce <= 560 And Tbruce <= 0 Then
            Dim aux29 As New Drawing.Bitmap(TempDecorado30)
            Dim g30 As Graphics = Graphics.FromImage(aux29)
            g30.DrawImage(BruceImage, Lbruce - 520, Tbruce + 174)
            Reemplazar(TempDecorado30, aux29, HostImage30)
            g30.Dispose()
        End If
        If Lbruce >= 496 And Lbruce <= 600 And Tbruce <= 0 Then
            ' When GoActivo is set, TempDecorado31 already holds ObjetoGO's result here, so the
            ' copy starts from that and the hero is drawn over it. When GoActivo is not set, the
            ' field still refers to HostImage31, as for any other untouched tile.
            Dim aux30 As New Drawing.Bitmap(TempDecorado31)
            Dim g31 As Graphics = Graphics.FromImage(aux30)
            g31.DrawImage(BruceImage, Lbruce - 560, Tbruce + 174)
            Reemplazar(TempDecorado31, aux30, HostImage31)
            g31.Dispose()
        End If
        If Lbruce >= 536 And Lbruce <= 640 And Tbruce <= 0 Then
            ' Example: Lbruce = 600 with Tbruce = 0 passes tiles 31 (496..600) and 32 (536..640)
            ' of this row, at x = 40 and x = 0, both at y = 174. Above 640 the hero reaches no
            ' lower tile.
            Dim aux31 As New Drawing.Bitmap(TempDecorado32)
            Dim g32 As Graphics = Graphics.FromImage(aux31)
            g32.DrawImage(BruceImage, Lbruce - 600, Tbruce + 174)
            Reemplazar(TempDecorado32, aux31, HostImage32)
            g32.Dispose()
        End If
        ' The ninja is drawn after the hero, so it covers the hero where they overlap. Its tile 1
        ' test is inclusive (Lninja <= 40), so a ninja at exactly 40 is also drawn there, at x =
        ' 40.
        If Lninja <= 40 And Tninja >= -48 Then
            ' This copy is taken from TempDecorado, which already holds the hero's result when the
            ' hero also passed tile 1. The ninja is therefore stacked on top of the hero's pixels
            ' rather than on the bare host image.
            Dim aux32 As New Drawing.Bitmap(TempDecorado)
            Dim g33 As Graphics = Graphics.FromImage(aux32)
            g33.DrawImage(NinjaImage, Lninja, Tninja)
            Reemplazar(TempDecorado, aux32, hostimage)
            g33.Dispose()
        End If
        ' The ninja shares the hero's inclusive windows from tile 2 onwards. Example: Lninja = 80
        ' passes tiles 2, 3 and 4 and is drawn at x = 40, 0 and −40. It fails tile 1, which stops
        ' at 40.
        If Lninja >= -24 And Lninja <= 80 And Tninja >= -48 Then
            Dim aux33 As New Drawing.Bitmap(TempDecorado2)
            Dim g34 As Graphics = Graphics.FromImage(aux33)
            g34.DrawImage(NinjaImage, Lninja - 40, Tninja)
            Reemplazar(TempDecorado2, aux33, HostImage2)
            g34.Dispose()
        End If
        If Lninja >= 16 And Lninja <= 120 And Tninja >= -48 Then
            Dim aux34 As New Drawing.Bitmap(TempDecorado3)
            Dim g35 As Graphics = Graphics.FromImage(aux34)
            g35.DrawImage(NinjaImage, Lninja - 80, Tninja)
            Reemplazar(TempDecorado3, aux34, HostImage3)
            g35.Dispose()
        End If
        If Lninja >= 56 And Lninja <= 160 And Tninja >= -48 Then
            Dim aux35 As New Drawing.Bitmap(TempDecorado4)
            Dim g36 As Graphics = Graphics.FromImage(aux35)
            g36.DrawImage(NinjaImage, Lninja - 120, Tninja)
            Reemplazar(TempDecorado4, aux35, HostImage4)
            g36.Dispose()
        End If
        If Lninja >= 96 And Lninja <= 200 And Tninja >= -48 Then
            Dim aux36 As New Drawing.Bitmap(TempDecorado5)
            Dim g37 As Graphics = Graphics.FromImage(aux36)
            g37.DrawImage(NinjaImage, Lninja - 160, Tninja)
            Reemplazar(TempDecorado5, aux36, HostImage5)
            g37.Dispose()
        End If
        If Lninja >= 136 And Lninja <= 240 And Tninja >= -48 Then
            Dim aux37 As New Drawing.Bitmap(TempDecorado6)
            Dim g38 As Graphics = Graphics.FromImage(aux37)
            g38.DrawImage(NinjaImage, Lninja - 200, Tninja)
            Reemplazar(TempDecorado6, aux37, HostImage6)
            g38.Dispose()
        End If
        If Lninja >= 176 And Lninja <= 280 And Tninja >= -48 Then
            Dim aux38 As New Drawing.Bitmap(TempDecorado7)
            Dim g39 As Graphics = Graphics.FromImage(aux38)
            g39.DrawImage(NinjaImage, Lninja - 240, Tninja)
            Reemplazar(TempDecorado7, aux38, HostImage7)
            g39.Dispose()
        End If
        If Lninja >= 216 And Lninja <= 320 And Tninja >= -48 Then
            Dim aux39 As New Drawing.Bitmap(TempDecorado8)
            Dim g40 As Graphics = Graphics.FromImage(aux39)
            g40.DrawImage(NinjaImage, Lninja - 280, Tninja)
            Reemplazar(TempDecorado8, aux39, HostImage8)
            g40.Dispose()
        End If
        If Lninja >= 256 And Lninja <= 360 And Tninja >= -48 Then
            Dim aux40 As New Drawing.Bitmap(TempDecorado9)
            Dim g41 As Graphics = Graphics.FromImage(aux40)
            g41.DrawImage(NinjaImage, Lninja - 320, Tninja)
            Reemplazar(TempDecorado9, aux40, HostImage9)
            g41.Dispose()
        End If
        If Lninja >= 296 And Lninja <= 400 And Tninja >= -48 Then
            Dim aux41 As New Drawing.Bitmap(TempDecorado10)
            Dim g42 As Graphics = Graphics.FromImage(aux41)
            g42.DrawImage(NinjaImage, Lninja - 360, Tninja)
            Reemplazar(TempDecorado10, aux41, HostImage10)
            g42.Dispose()
        End If
        If Lninja >= 336 And Lninja <= 440 And Tninja >= -48 Then
            Dim aux42 As New Drawing.Bitmap(TempDecorado11)
            Dim g43 As Graphics = Graphics.FromImage(aux42)
            g43.DrawImage(NinjaImage, Lninja - 400, Tninja)
            Reemplazar(TempDecorado11, aux42, HostImage11)
            g43.Dispose()
        End If
        If Lninja >= 376 And Lninja <= 480 And Tninja >= -48 Then
            Dim aux43 As New Drawing.Bitmap(TempDecorado12)
            Dim g44 As Graphics = Graphics.FromImage(aux43)
            g44.DrawImage(NinjaImage, Lninja - 440, Tninja)
            Reemplazar(TempDecorado12, aux43, HostImage12)
            g44.Dispose()
        End If
        If Lninja >= 416 And Lninja <= 520 And Tninja >= -48 Then
            Dim aux44 As New Drawing.Bitmap(TempDecorado13)
            Dim g45 As Graphics = Graphics.FromImage(aux44)
            g45.DrawImage(NinjaImage, Lninja - 480, Tninja)
            Reemplazar(TempDecorado13, aux44, HostImage13)
            g45.Dispose()
        End If
        If Lninja >= 456 And Lninja <= 560 And Tninja >= -48 Then
            Dim aux45 As New Drawing.Bitmap(TempDecorado14)
            Dim g46 As Graphics = Graphics.FromImage(aux45)
            g46.DrawImage(NinjaImage, Lninja - 520, Tninja)
            Reemplazar(TempDecorado14, aux45, HostImage14)
            g46.Dispose()
        End If
        If Lninja >= 496 And Lninja <= 600 And Tninja >= -48 Then
            Dim aux46 As New Drawing.Bitmap(TempDecorado15)
            Dim g47 As Graphics = Graphics.FromImage(aux46)
            g47.DrawImage(NinjaImage, Lninja - 560, Tninja)
            Reemplazar(TempDecorado15, aux46, HostImage15)
            g47.Dispose()
        End If
        If Lninja >= 536 And Lninja <= 640 And Tninja >= -48 Then
            ' On FASE 18 to 20, TempDecorado16 holds BichoFinal's result plus any hero draw, and
            ' this copy starts from that. The ninja therefore covers both where they overlap.
            Dim aux47 As New Drawing.Bitmap(TempDecorado16)
            Dim g48 As Graphics = Graphics.FromImage(aux47)
            g48.DrawImage(NinjaImage, Lninja - 600, Tninja)
            Reemplazar(TempDecorado16, aux47, HostImage16)
            g48.Dispose()
        End If
        If Lninja >= -84 And Lninja <= 50 And Tninja <= 0 Then
            ' The ninja's lower tile 17 keeps the hero's bounds (−84..50) and vertical rule
            ' (Tninja ≤ 0, drawn at Tninja + 174). Its tile 1 test stops at 40, but this one
            ' reaches 50. So Lninja = 50 is drawn here at x = 50 and skipped in tile 1.
            Dim aux48 As New Drawing.Bitmap(TempDecorado17)
            Dim g49 As Graphics = Graphics.FromImage(aux48)
            g49.DrawImage(NinjaImage, Lninja, Tninja + 174)
            Reemplazar(TempDecorado17, aux48, HostImage17)
            g49.Dispose()
        End If
        If Lninja >= -24 And Lninja <= 80 And Tninja <= 0 Then
            Dim aux49 As New Drawing.Bitmap(TempDecorado18)
            Dim g50 As Graphics = Graphics.FromImage(aux49)
            g50.DrawImage(NinjaImage, Lninja - 40, Tninja + 174)
            Reemplazar(TempDecorado18, aux49, HostImage18)
            g50.Dispose()
        End If
        If Lninja >= 16 And Lninja <= 120 And Tninja <= 0 Then
            Dim aux50 As New Drawing.Bitmap(TempDecorado19)
            Dim g51 As Graphics = Graphics.FromImage(aux50)
            g51.DrawImage(NinjaImage, Lninja - 80, Tninja + 174)
            Reemplazar(TempDecorado19, aux50, HostImage19)
            g51.Dispose()
        End If
        If Lninja >= 56 And Lninja <= 160 And Tninja <= 0 Then
            Dim aux51 As New Drawing.Bitmap(TempDecorado20)
            Dim g52 As Graphics = Graphics.FromImage(aux51)
            g52.DrawImage(NinjaImage, Lninja - 120, Tninja + 174)
            Reemplazar(TempDecorado20, aux51, HostImage20)
            g52.Dispose()
        End If
        If Lninja >= 96 And Lninja <= 200 And Tninja <= 0 Then
            Dim aux52 As New Drawing.Bitmap(TempDecorado21)
            Dim g53 As Graphics = Graphics.FromImage(aux52)
            g53.DrawImage(NinjaImage, Lninja - 160, Tninja + 174)
            Reemplazar(TempDecorado21, aux52, HostImage21)
            g53.Dispose()
        End If
        If Lninja >= 136 And Lninja <= 240 And Tninja <= 0 Then
            Dim aux53 As New Drawing.Bitmap(TempDecorado22)
            Dim g54 As Graphics = Graphics.FromImage(aux53)
            g54.DrawImage(NinjaImage, Lninja - 200, Tninja + 174)
            Reemplazar(TempDecorado22, aux53, HostImage22)
            g54.Dispose()
        End If
        If Lninja >= 176 And Lninja <= 280 And Tninja <= 0 Then
            Dim aux54 As New Drawing.Bitmap(TempDecorado23)
            Dim g55 As Graphics = Graphics.FromImage(aux54)
            g55.DrawImage(NinjaImage, Lninja - 240, Tninja + 174)
            Reemplazar(TempDecorado23, aux54, HostImage23)
            g55.Dispose()
        End If
        If Lninja >= 216 And Lninja <= 320 And Tninja <= 0 Then
            Dim aux55 As New Drawing.Bitmap(TempDecorado24)
            Dim g56 As Graphics = Graphics.FromImage(aux55)
            g56.DrawImage(NinjaImage, Lninja - 280, Tninja + 174)
            Reemplazar(TempDecorado24, aux55, HostImage24)
            g56.Dispose()
        End If
        If Lninja >= 256 And Lninja <= 360 And Tninja <= 0 Then
            Dim aux56 As New Drawing.Bitmap(TempDecorado25)
            Dim g57 As Graphics = Graphics.FromImage(aux56)
            g57.DrawImage(NinjaImage, Lninja - 320, Tninja + 174)
            Reemplazar(TempDecorado25, aux56, HostImage25)
            g57.Dispose()
        End If
        If Lninja >= 296 And Lninja <= 400 And Tninja <= 0 Then
            Dim aux57 As New Drawing.Bitmap(TempDecorado26)
            Dim g58 As Graphics = Graphics.FromImage(aux57)
            g58.DrawImage(NinjaImage, Lninja - 360, Tninja + 174)
            Reemplazar(TempDecorado26, aux57, HostImage26)
            g58.Dispose()
        End If
        If Lninja >= 336 And Lninja <= 440 And Tninja <= 0 Then
            Dim aux58 As New Drawing.Bitmap(TempDecorado27)
            Dim g59 As Graphics = Graphics.FromImage(aux58)
            g59.DrawImage(NinjaImage, Lninja - 400, Tninja + 174)
            Reemplazar(TempDecorado27, aux58, HostImage27)
            g59.Dispose()
        End If
        If Lninja >= 376 And Lninja <= 480 And Tninja <= 0 Then
            Dim aux59 As New Drawing.Bitmap(TempDecorado28)
            Dim g60 As Graphics = Graphics.FromImage(aux59)
            g60.DrawImage(NinjaImage, Lninja - 440, Tninja + 174)
            Reemplazar(TempDecorado28, aux59, HostImage28)
            g60.Dispose()
        End If
        If Lninja >= 416 And Lninja <= 520 And Tninja <= 0 Then
            Dim aux60 As New Drawing.Bitmap(TempDecorado29)
            Dim g61 As Graphics = Graphics.FromImage(aux60)
            g61.DrawImage(NinjaImage, Lninja - 480, Tninja + 174)
            Reemplazar(TempDecorado29, aux60, HostImage29)
            g61.Dispose()
        End If
        If Lninja >= 456 And Lninja <= 560 And Tninja <= 0 Then
            Dim aux61 As New Drawing.Bitmap(TempDecorado30)
            Dim g62 As Graphics = Graphics.FromImage(aux61)
            g62.DrawImage(NinjaImage, Lninja - 520, Tninja + 174)
            Reemplazar(TempDecorado30, aux61, HostImage30)
            g62.Dispose()
        End If
        If Lninja >= 496 And Lninja <= 600 And Tninja <= 0 Then
            Dim aux62 As New Drawing.Bitmap(TempDecorado31)
            Dim g63 As Graphics = Graphics.FromImage(aux62)
            g63.DrawImage(NinjaImage, Lninja - 560, Tninja + 174)
            Reemplazar(TempDecorado31, aux62, HostImage31)
            g63.Dispose()
        End If
        ' At Lninja = 640 with Tninja ≤ 0, this is the only lower tile that passes, and the ninja
        ' is drawn at x = 40. A wrestler at the same spot is skipped here because its bound is
        ' exclusive.
        If Lninja >= 536 And Lninja <= 640 And Tninja <= 0 Then
            Dim aux63 As New Drawing.Bitmap(TempDecorado32)
            Dim g64 As Graphics = Graphics.FromImage(aux63)
            g64.DrawImage(NinjaImage, Lninja - 600, Tninja + 174)
            Reemplazar(TempDecorado32, aux63, HostImage32)
            g64.Dispose()
        End If
        ' The wrestler is drawn last of the three and covers both others. All its column bounds
        ' are exclusive. At an exact bound such as Lsumo = 80 it is not drawn into tile 2,
        ' although the hero or ninja at 80 would be.
        If Lsumo < 40 And Tsumo >= -48 Then
            ' The wrestler's tile 1 test matches the hero's: Lsumo < 40 with no lower limit. The
            ' exclusive bounds only make a difference from tile 2 onwards.
            Dim aux64 As New Drawing.Bitmap(TempDecorado)
            Dim g65 As Graphics = Graphics.FromImage(aux64)
            g65.DrawImage(SumoImage, Lsumo, Tsumo)
            Reemplazar(TempDecorado, aux64, hostimage)
            g65.Dispose()
        End If
        ' Example at the low bound: Lsumo = −24 fails this test, because −24 > −24 is false. With
        ' Tsumo ≥ −48 the wrestler shows in tile 1 only, at x = −24. A hero at −24 would also be
        ' drawn into tile 2, at x = −64.
        If Lsumo > -24 And Lsumo < 80 And Tsumo >= -48 Then
            Dim aux65 As New Drawing.Bitmap(TempDecorado2)
            Dim g66 As Graphics = Graphics.FromImage(aux65)
            g66.DrawImage(SumoImage, Lsumo - 40, Tsumo)
            Reemplazar(TempDecorado2, aux65, HostImage2)
            g66.Dispose()
        End If
        If Lsumo > 16 And Lsumo < 120 And Tsumo >= -48 Then
            Dim aux66 As New Drawing.Bitmap(TempDecorado3)
            Dim g67 As Graphics = Graphics.FromImage(aux66)
            g67.DrawImage(SumoImage, Lsumo - 80, Tsumo)
            Reemplazar(TempDecorado3, aux66, HostImage3)
            g67.Dispose()
        End If
        If Lsumo > 56 And Lsumo < 160 And Tsumo >= -48 Then
            Dim aux67 As New Drawing.Bitmap(TempDecorado4)
            Dim g68 As Graphics = Graphics.FromImage(aux67)
            g68.DrawImage(SumoImage, Lsumo - 120, Tsumo)
            Reemplazar(TempDecorado4, aux67, HostImage4)
            g68.Dispose()
        End If
        If Lsumo > 96 And Lsumo < 200 And Tsumo >= -48 Then
            Dim aux68 As New Drawing.Bitmap(TempDecorado5)
            Dim g69 As Graphics = Graphics.FromImage(aux68)
            g69.DrawImage(SumoImage, Lsumo - 160, Tsumo)
            Reemplazar(TempDecorado5, aux68, HostImage5)
            g69.Dispose()
        End If
        If Lsumo > 136 And Lsumo < 240 And Tsumo >= -48 Then
            Dim aux69 As New Drawing.Bitmap(TempDecorado6)
            Dim g70 As Graphics = Graphics.FromImage(aux69)
            g70.DrawImage(SumoImage, Lsumo - 200, Tsumo)
            Reemplazar(TempDecorado6, aux69, HostImage6)
            g70.Dispose()
        End If
        If Lsumo > 176 And Lsumo < 280 And Tsumo >= -48 Then
            Dim aux70 As New Drawing.Bitmap(TempDecorado7)
            Dim g71 As Graphics = Graphics.FromImage(aux70)
            g71.DrawImage(SumoImage, Lsumo - 240, Tsumo)
            Reemplazar(TempDecorado7, aux70, HostImage7)
            g71.Dispose()
        End If
        If Lsumo > 216 And Lsumo < 320 And Tsumo >= -48 Then
            Dim aux71 As New Drawing.Bitmap(TempDecorado8)
            Dim g72 As Graphics = Graphics.FromImage(aux71)
            g72.DrawImage(SumoImage, Lsumo - 280, Tsumo)
            Reemplazar(TempDecorado8, aux71, HostImage8)
            g72.Dispose()
        End If
        If Lsumo > 256 And Lsumo < 360 And Tsumo >= -48 Then
            Dim aux72 As New Drawing.Bitmap(TempDecorado9)
            Dim g73 As Graphics = Graphics.FromImage(aux72)
            g73.DrawImage(SumoImage, Lsumo - 320, Tsumo)
            Reemplazar(TempDecorado9, aux72, HostImage9)
            g73.Dispose()
        End If
        If Lsumo > 296 And Lsumo < 400 And Tsumo >= -48 Then
            Dim aux73 As New Drawing.Bitmap(TempDecorado10)
            Dim g74 As Graphics = Graphics.FromImage(aux73)
            g74.DrawImage(SumoImage, Lsumo - 360, Tsumo)
            Reemplazar(TempDecorado10, aux73, HostImage10)
            g74.Dispose()
        End If
        If Lsumo > 336 And Lsumo < 440 And Tsumo >= -48 Then
            Dim aux74 As New Drawing.Bitmap(TempDecorado11)
            Dim g75 As Graphics = Graphics.FromImage(aux74)
            g75.DrawImage(SumoImage, Lsumo - 400, Tsumo)
            Reemplazar(TempDecorado11, aux74, HostImage11)
            g75.Dispose()
        End If
        If Lsumo > 376 And Lsumo < 480 And Tsumo >= -48 Then
            Dim aux75 As New Drawing.Bitmap(TempDecorado12)
            Dim g76 As Graphics = Graphics.FromImage(aux75)
            g76.DrawImage(SumoImage, Lsumo - 440, Tsumo)
            Reemplazar(TempDecorado12, aux75, HostImage12)
            g76.Dispose()
        End If
        If Lsumo > 416 And Lsumo < 520 And Tsumo >= -48 Then
            Dim aux76 As New Drawing.Bitmap(TempDecorado13)
            Dim g77 As Graphics = Graphics.FromImage(aux76)
            g77.DrawImage(SumoImage, Lsumo - 480, Tsumo)
            Reemplazar(TempDecorado13, aux76, HostImage13)
            g77.Dispose()
        End If
        If Lsumo > 456 And Lsumo < 560 And Tsumo >= -48 Then
            Dim aux77 As New Drawing.Bitmap(TempDecorado14)
            Dim g78 As Graphics = Graphics.FromImage(aux77)
            g78.DrawImage(SumoImage, Lsumo - 520, Tsumo)
            Reemplazar(TempDecorado14, aux77, HostImage14)
            g78.Dispose()
        End If
        If Lsumo > 496 And Lsumo < 600 And Tsumo >= -48 Then
            Dim aux78 As New Drawing.Bitmap(TempDecorado15)
            Dim g79 As Graphics = Graphics.FromImage(aux78)
            g79.DrawImage(SumoImage, Lsumo - 560, Tsumo)
            Reemplazar(TempDecorado15, aux78, HostImage15)
            g79.Dispose()
        End If
        If Lsumo > 536 And Lsumo < 640 And Tsumo >= -48 Then
            Dim aux79 As New Drawing.Bitmap(TempDecorado16)
            Dim g80 As Graphics = Graphics.FromImage(aux79)
            g80.DrawImage(SumoImage, Lsumo - 600, Tsumo)
            Reemplazar(TempDecorado16, aux79, HostImage16)
            g80.Dispose()
        End If
        ' Only the column bounds are exclusive; the vertical tests keep ≥ −48 and ≤ 0. Example:
        ' Lsumo = 50 fails tile 17, which needs < 50. It passes tiles 18 (−24 < 50 < 80) and 19
        ' (16 < 50 < 120), drawn at x = 10 and −30, y = Tsumo + 174.
        If Lsumo > -84 And Lsumo < 50 And Tsumo <= 0 Then
            Dim aux80 As New Drawing.Bitmap(TempDecorado17)
            Dim g81 As Graphics = Graphics.FromImage(aux80)
            g81.DrawImage(SumoImage, Lsumo, Tsumo + 174)
            Reemplazar(TempDecorado17, aux80, HostImage17)
            g81.Dispose()
        End If
        If Lsumo > -24 And Lsumo < 80 And Tsumo <= 0 Then
            Dim aux81 As New Drawing.Bitmap(TempDecorado18)
            Dim g82 As Graphics = Graphics.FromImage(aux81)
            g82.DrawImage(SumoImage, Lsumo - 40, Tsumo + 174)
            Reemplazar(TempDecorado18, aux81, HostImage18)
            g82.Dispose()
        End If
        If Lsumo > 16 And Lsumo < 120 And Tsumo <= 0 Then
            Dim aux82 As New Drawing.Bitmap(TempDecorado19)
            Dim g83 As Graphics = Graphics.FromImage(aux82)
            g83.DrawImage(SumoImage, Lsumo - 80, Tsumo + 174)
            Reemplazar(TempDecorado19, aux82, HostImage19)
            g83.Dispose()
        End If
        If Lsumo > 56 And Lsumo < 160 And Tsumo <= 0 Then
            Dim aux83 As New Drawing.Bitmap(TempDecorado20)
            Dim g84 As Graphics = Graphics.FromImage(aux83)
            g84.DrawImage(SumoImage, Lsumo - 120, Tsumo + 174)
            Reemplazar(TempDecorado20, aux83, HostImage20)
            g84.Dispose()
        End If
        If Lsumo > 96 And Lsumo < 200 And Tsumo <= 0 Then
            Dim aux84 As New Drawing.Bitmap(TempDecorado21)
            Dim g85 As Graphics = Graphics.FromImage(aux84)
            g85.DrawImage(SumoImage, Lsumo - 160, Tsumo + 174)
            Reemplazar(TempDecorado21, aux84, HostImage21)
            g85.Dispose()
        End If
        If Lsumo > 136 And Lsumo < 240 And Tsumo <= 0 Then
            Dim aux85 As New Drawing.Bitmap(TempDecorado22)
            Dim g86 As Graphics = Graphics.FromImage(aux85)
            g86.DrawImage(SumoImage, Lsumo - 200, Tsumo + 174)
            Reemplazar(TempDecorado22, aux85, HostImage22)
            g86.Dispose()
        End If
        If Lsumo > 176 And Lsumo < 280 And Tsumo <= 0 Then
            Dim aux86 As New Drawing.Bitmap(TempDecorado23)
            Dim g87 As Graphics = Graphics.FromImage(aux86)
            g87.DrawImage(SumoImage, Lsumo - 240, Tsumo + 174)
            Reemplazar(TempDecorado23, aux86, HostImage23)
            g87.Dispose()
        End If
        If Lsumo > 216 And Lsumo < 320 And Tsumo <= 0 Then
            Dim aux87 As New Drawing.Bitmap(TempDecorado24)
            Dim g88 As Graphics = Graphics.FromImage(aux87)
            g88.DrawImage(SumoImage, Lsumo - 280, Tsumo + 174)
            Reemplazar(TempDecorado24, aux87, HostImage24)
            g88.Dispose()
        End If
        If Lsumo > 256 And Lsumo < 360 And Tsumo <= 0 Then
            Dim aux88 As New Drawing.Bitmap(TempDecorado25)
            Dim g89 As Graphics = Graphics.FromImage(aux88)
            g89.DrawImage(SumoImage, Lsumo - 320, Tsumo + 174)
            Reemplazar(TempDecorado25, aux88, HostImage25)
            g89.Dispose()
        End If
        If Lsumo > 296 And Lsumo < 400 And Tsumo <= 0 Then
            Dim aux89 As New Drawing.Bitmap(TempDecorado26)
            Dim g90 As Graphics = Graphics.FromImage(aux89)
            g90.DrawImage(SumoImage, Lsumo - 360, Tsumo + 174)
            Reemplazar(TempDecorado26, aux89, HostImage26)
            g90.Dispose()
        End If
        If Lsumo > 336 And Lsumo < 440 And Tsumo <= 0 Then
            Dim aux90 As New Drawing.Bitmap(TempDecorado27)
            Dim g91 As Graphics = Graphics.FromImage(aux90)
            g91.DrawImage(SumoImage, Lsumo - 400, Tsumo + 174)
            Reemplazar(TempDecorado27, aux90, HostImage27)
            g91.Dispose()
        End If
        If Lsumo > 376 And Lsumo < 480 And Tsumo <= 0 Then
            Dim aux91 As New Drawing.Bitmap(TempDecorado28)
            Dim g92 As Graphics = Graphics.FromImage(aux91)
            g92.DrawImage(SumoImage, Lsumo - 440, Tsumo + 174)
            Reemplazar(TempDecorado28, aux91, HostImage28)
            g92.Dispose()
        End If
        If Lsumo > 416 And Lsumo < 520 And Tsumo <= 0 Then
            Dim aux92 As New Drawing.Bitmap(TempDecorado29)
            Dim g93 As Graphics = Graphics.FromImage(aux92)
            g93.DrawImage(SumoImage, Lsumo - 480, Tsumo + 174)
            Reemplazar(TempDecorado29, aux92, HostImage29)
            g93.Dispose()
        End If
        If Lsumo > 456 And Lsumo < 560 And Tsumo <= 0 Then
            Dim aux93 As New Drawing.Bitmap(TempDecorado30)
            Dim g94 As Graphics = Graphics.FromImage(aux93)
            g94.DrawImage(SumoImage, Lsumo - 520, Tsumo + 174)
            Reemplazar(TempDecorado30, aux93, HostImage30)
            g94.Dispose()
        End If
        If Lsumo > 496 And Lsumo < 600 And Tsumo <= 0 Then
            Dim aux94 As New Drawing.Bitmap(TempDecorado31)
            Dim g95 As Graphics = Graphics.FromImage(aux94)
            g95.DrawImage(SumoImage, Lsumo - 560, Tsumo + 174)
            Reemplazar(TempDecorado31, aux94, HostImage31)
            g95.Dispose()
        End If
        If Lsumo > 536 And Lsumo < 640 And Tsumo <= 0 Then
            ' Example: Lsumo = 600 reaches only tile 32 of this row, at x = 0, because tile 31
            ' needs Lsumo < 600. A hero at 600 is drawn into both tiles, at x = 40 and 0.
            Dim aux95 As New Drawing.Bitmap(TempDecorado32)
            Dim g96 As Graphics = Graphics.FromImage(aux95)
            g96.DrawImage(SumoImage, Lsumo - 600, Tsumo + 174)
            Reemplazar(TempDecorado32, aux95, HostImage32)
            g96.Dispose()
        End If
        ' One roller on the upper row for FASE 8, 6, 15 and 20. At counter value c it is drawn
        ' into tiles c and c+1, except at c = 4, which gets tile 4 and tile 5. No line here
        ' increments ctarodillo. This block only lifts it to at least 4 and sets it to 0 at the
        ' end of the path, so the call after a reset starts it again at tiles 4–5. It runs after
        ' all sprites, so the roller covers them.
        If FASE = 8 Or FASE = 6 Or FASE = 15 Or FASE = 20 Then
            ' ctarodillo is not declared in this method, so the value left here carries into the
            ' next call. Any value from 0 to 3 is raised to 4 before the tile tests, including the
            ' 0 set by a reset at the end of a path.
            If ctarodillo < 4 Then
                ctarodillo = 4
            End If
            If ctarodillo = 4 Then
                ' Each roller call receives the tile as composed so far, and its return value
                ' replaces it. The second argument is the roller's step, which on the upper row
                ' equals the tile number.
                Reemplazar(TempDecorado4, RodilloOBJ(TempDecorado4, 4), HostImage4)
            End If
            ' RodilloOBJ is evaluated first and gets TempDecorado5 as it stands after all sprites,
            ' so the roller is composed over them. Its result goes to Reemplazar with HostImage5.
            ' Tile 5 is reported as changed only if the field then refers to an object other than
            ' HostImage5.
            If ctarodillo = 4 Or ctarodillo = 5 Then
                Reemplazar(TempDecorado5, RodilloOBJ(TempDecorado5, 5), HostImage5)
            End If
            ' Example: ctarodillo = 6 skips tiles 4 and 5. It passes tile 6 (5 or 6) and tile 7 (6
            ' or 7), so the roller is drawn with step 6 into tile 6 and step 7 into tile 7.
            If ctarodillo = 5 Or ctarodillo = 6 Then
                Reemplazar(TempDecorado6, RodilloOBJ(TempDecorado6, 6), HostImage6)
            End If
            If ctarodillo = 6 Or ctarodillo = 7 Then
                Reemplazar(TempDecorado7, RodilloOBJ(TempDecorado7, 7), HostImage7)
            End If
            If ctarodillo = 7 Or ctarodillo = 8 Then
                Reemplazar(TempDecorado8, RodilloOBJ(TempDecorado8, 8), HostImage8)
            End If
            If ctarodillo = 8 Or ctarodillo = 9 Then
                Reemplazar(TempDecorado9, RodilloOBJ(TempDecorado9, 9), HostImage9)
            End If
            If ctarodillo = 9 Or ctarodillo = 10 Then
                Reemplazar(TempDecorado10, RodilloOBJ(TempDecorado10, 10), HostImage10)
            End If
            ' On FASE 8 the path ends at tile 11. At c = 10, tiles 10 and 11 are drawn. At c = 11
            ' the counter is reset here, before tile 11's test, so nothing is drawn in that frame.
            If FASE = 8 And ctarodillo >= 11 Then
                ctarodillo = 0
            End If
            ' On FASE 6, 15 and 20 the counter passes this point unchanged. Example: c = 11 on
            ' FASE 6 draws tiles 11 and 12. The same c on FASE 8 was already reset above and draws
            ' nothing.
            If ctarodillo = 10 Or ctarodillo = 11 Then
                Reemplazar(TempDecorado11, RodilloOBJ(TempDecorado11, 11), HostImage11)
            End If
            If ctarodillo = 11 Or ctarodillo = 12 Then
                Reemplazar(TempDecorado12, RodilloOBJ(TempDecorado12, 12), HostImage12)
            End If
            If ctarodillo = 12 Or ctarodillo = 13 Then
                Reemplazar(TempDecorado13, RodilloOBJ(TempDecorado13, 13), HostImage13)
            End If
            If ctarodillo = 13 Or ctarodillo = 14 Then
                Reemplazar(TempDecorado14, RodilloOBJ(TempDecorado14, 14), HostImage14)
            End If
            ' Tiles 15 and 16 are reached only on FASE 20. On FASE 6 and 15 the frame at c = 14
            ' draws tile 14 alone, and c = 15 draws nothing before the reset below.
            If FASE = 20 AndAlso (ctarodillo = 14 Or ctarodillo = 15) Then
                ' AndAlso skips the counter test when FASE is not 20, so other levels never draw
                ' tile 15 here. Example on FASE 20: c = 14 draws tiles 14 and 15.
                Reemplazar(TempDecorado15, RodilloOBJ(TempDecorado15, 15), HostImage15)
            End If
            ' On FASE 20, c = 15 draws tiles 15 and 16 here before the reset below. Tile 16 may
            ' already carry BichoFinal's result on this level, and the roller is drawn over it.
            If FASE = 20 AndAlso (ctarodillo = 15 Or ctarodillo = 16) Then
                Reemplazar(TempDecorado16, RodilloOBJ(TempDecorado16, 16), HostImage16)
            End If
            ' On FASE 20 this reset comes after tile 16 is drawn, so the frame at c = 15 still
            ' shows tiles 15 and 16.
            If ctarodillo >= 15 Then
                ' This reset ends the path on FASE 6, 15 and 20. On FASE 8 the earlier reset has
                ' already turned any counter of 11 or more into 0, so that level never arrives
                ' here with 15 or more.
                ctarodillo = 0
            End If
        End If
        ' FASE 15 and 17 add more rollers. FASE 15 also ran the block above, so these draws land
        ' over the first roller wherever both use an upper-row tile.
        If FASE = 15 Or FASE = 17 Then
            ' ctarodillo2 runs along the upper row, tiles 1–14, and is drawn into tiles c and c+1
            ' with step = tile number. It starts at 4 on FASE 15 (tiles 4–5) and at 1 on FASE 17
            ' (tiles 1–2).
            If FASE = 15 AndAlso ctarodillo2 < 4 Then
                ' On FASE 15 this raises a counter below 4 to 4, which leaves the floor of 1 just
                ' below with nothing to do on that level.
                ctarodillo2 = 4
            End If
            ' On FASE 17 only this floor applies. A counter of 0, as after the reset further down,
            ' becomes 1, and the roller starts again at tiles 1 and 2.
            If ctarodillo2 < 1 Then
                ctarodillo2 = 1
            End If
            If ctarodillo2 = 1 Then
                ' Tile 1 has only one trigger value because the path has no step 0. ctarodillo2
                ' reaches 1 only on FASE 17, since FASE 15 raises it to at least 4.
                Reemplazar(TempDecorado, rodillo2OBJ(TempDecorado, 1), hostimage)
            End If
            ' Example on FASE 17: ctarodillo2 = 2 skips tile 1 and draws tiles 2 and 3 with steps
            ' 2 and 3.
            If ctarodillo2 = 1 Or ctarodillo2 = 2 Then
                Reemplazar(TempDecorado2, rodillo2OBJ(TempDecorado2, 2), HostImage2)
            End If
            If ctarodillo2 = 2 Or ctarodillo2 = 3 Then
                Reemplazar(TempDecorado3, rodillo2OBJ(TempDecorado3, 3), HostImage3)
            End If
            ' Tile 4 is the first tile that both upper rollers can reach. On FASE 15, with
            ' ctarodillo = 4 and ctarodillo2 = 4, TempDecorado4 already holds RodilloOBJ's result,
            ' and rodillo2OBJ is composed over it.
            If ctarodillo2 = 3 Or ctarodillo2 = 4 Then
                Reemplazar(TempDecorado4, rodillo2OBJ(TempDecorado4, 4), HostImage4)
            End If
            If ctarodillo2 = 4 Or ctarodillo2 = 5 Then
                Reemplazar(TempDecorado5, rodillo2OBJ(TempDecorado5, 5), HostImage5)
            End If
            If ctarodillo2 = 5 Or ctarodillo2 = 6 Then
                Reemplazar(TempDecorado6, rodillo2OBJ(TempDecorado6, 6), HostImage6)
            End If
            If ctarodillo2 = 6 Or ctarodillo2 = 7 Then
                Reemplazar(TempDecorado7, rodillo2OBJ(TempDecorado7, 7), HostImage7)
            End If
            If ctarodillo2 = 7 Or ctarodillo2 = 8 Then
                Reemplazar(TempDecorado8, rodillo2OBJ(TempDecorado8, 8), HostImage8)
            End If
            If ctarodillo2 = 8 Or ctarodillo2 = 9 Then
                Reemplazar(TempDecorado9, rodillo2OBJ(TempDecorado9, 9), HostImage9)
            End If
            If ctarodillo2 = 9 Or ctarodillo2 = 10 Then
                Reemplazar(TempDecorado10, rodillo2OBJ(TempDecorado10, 10), HostImage10)
            End If
            If ctarodillo2 = 10 Or ctarodillo2 = 11 Then
                Reemplazar(TempDecorado11, rodillo2OBJ(TempDecorado11, 11), HostImage11)
            End If
            If ctarodillo2 = 11 Or ctarodillo2 = 12 Then
                Reemplazar(TempDecorado12, rodillo2OBJ(TempDecorado12, 12), HostImage12)
            End If
            ' On FASE 17 the path ends at tile 12. The frame at c = 12 draws tile 12 alone, then
            ' resets here before tile 13's test.
            If FASE <> 15 AndAlso ctarodillo2 >= 12 Then
                ' Setting 0 here makes every later test for this roller fail in this call,
                ' including the FASE 15 reset below. On the next FASE 17 call the floor of 1
                ' restarts the path at tiles 1 and 2.
                ctarodillo2 = 0
            End If
            ' From here on only FASE 15 can still have a counter of 12 or more. On that level, c =
            ' 12 draws tiles 12 and 13.
            If ctarodillo2 = 12 Or ctarodillo2 = 13 Then
                Reemplazar(TempDecorado13, rodillo2OBJ(TempDecorado13, 13), HostImage13)
            End If
            ' On FASE 15 the reset waits until c = 14, so the frame at c = 13 draws tiles 13 and
            ' 14. At c = 14 nothing is drawn.
            If FASE = 15 AndAlso ctarodillo2 >= 14 Then
                ' After this reset tile 14's test fails. The next FASE 15 call raises 0 to 4,
                ' which takes the roller back to tiles 4 and 5.
                ctarodillo2 = 0
            End If
            If ctarodillo2 = 13 Or ctarodillo2 = 14 Then
                Reemplazar(TempDecorado14, rodillo2OBJ(TempDecorado14, 14), HostImage14)
            End If
            ' ctaRodillo3 runs along the lower row. It starts at step 3 on FASE 15 (tiles 19–20)
            ' and at step 4 on other levels (tiles 20–21).
            If FASE = 15 AndAlso ctaRodillo3 < 3 Then
                ' Step 3 puts this roller in tiles 19 and 20 first. The floor is checked in every
                ' call, so it also restarts the path after the reset below.
                ctaRodillo3 = 3
            End If
            ' The outer test admits only 15 and 17, so FASE <> 15 here means FASE 17. On that
            ' level the floor is 4, and the path first covers tiles 20 and 21.
            If FASE <> 15 AndAlso ctaRodillo3 < 4 Then
                ctaRodillo3 = 4
            End If
            ' On the lower row the step is the tile number minus 16. Step s draws into tiles 16 +
            ' s and 16 + s + 1, as on the upper row.
            If ctaRodillo3 = 1 Then
                Reemplazar(TempDecorado17, rodillo3OBJ(TempDecorado17, 1), HostImage17)
            End If
            If ctaRodillo3 = 1 Or ctaRodillo3 = 2 Then
                Reemplazar(TempDecorado18, rodillo3OBJ(TempDecorado18, 2), HostImage18)
            End If
            If ctaRodillo3 = 2 Or ctaRodillo3 = 3 Then
                Reemplazar(TempDecorado19, rodillo3OBJ(TempDecorado19, 3), HostImage19)
            End If
            ' Example: ctaRodillo3 = 3 passes tile 19 (2 or 3) and tile 20 (3 or 4) and calls
            ' rodillo3OBJ with steps 3 and 4. Step s always pairs with TempDecorado and HostImage
            ' number 16 + s.
            If ctaRodillo3 = 3 Or ctaRodillo3 = 4 Then
                Reemplazar(TempDecorado20, rodillo3OBJ(TempDecorado20, 4), HostImage20)
            End If
            If ctaRodillo3 = 4 Or ctaRodillo3 = 5 Then
                Reemplazar(TempDecorado21, rodillo3OBJ(TempDecorado21, 5), HostImage21)
            End If
            If ctaRodillo3 = 5 Or ctaRodillo3 = 6 Then
                Reemplazar(TempDecorado22, rodillo3OBJ(TempDecorado22, 6), HostImage22)
            End If
            If ctaRodillo3 = 6 Or ctaRodillo3 = 7 Then
                Reemplazar(TempDecorado23, rodillo3OBJ(TempDecorado23, 7), HostImage23)
            End If
            If ctaRodillo3 = 7 Or ctaRodillo3 = 8 Then
                Reemplazar(TempDecorado24, rodillo3OBJ(TempDecorado24, 8), HostImage24)
            End If
            If ctaRodillo3 = 8 Or ctaRodillo3 = 9 Then
                Reemplazar(TempDecorado25, rodillo3OBJ(TempDecorado25, 9), HostImage25)
            End If
            If ctaRodillo3 = 9 Or ctaRodillo3 = 10 Then
                Reemplazar(TempDecorado26, rodillo3OBJ(TempDecorado26, 10), HostImage26)
            End If
            ' Example: c = 10 draws tile 26 with step 10 and tile 27 with step 11.
            If ctaRodillo3 = 10 Or ctaRodillo3 = 11 Then
                Reemplazar(TempDecorado27, rodillo3OBJ(TempDecorado27, 11), HostImage27)
            End If
            If ctaRodillo3 = 11 Or ctaRodillo3 = 12 Then
                Reemplazar(TempDecorado28, rodillo3OBJ(TempDecorado28, 12), HostImage28)
            End If
            ' At c = 12 the roller covers tiles 28 and 29. Once c reaches 13, this reset runs
            ' before tile 29's test, so that frame draws nothing.
            If ctaRodillo3 >= 13 Then
                ctaRodillo3 = 0
            End If
            If ctaRodillo3 = 12 Or ctaRodillo3 = 13 Then
                Reemplazar(TempDecorado29, rodillo3OBJ(TempDecorado29, 13), HostImage29)
            End If
            If ctaRodillo3 = 13 Or ctaRodillo3 = 14 Then
                Reemplazar(TempDecorado30, rodillo3OBJ(TempDecorado30, 14), HostImage30)
            End If
            If ctaRodillo3 >= 15 Then
                ctaRodillo3 = 0
            End If
            ' ctaRodillo4 runs only on FASE 15, because the outer test admits only 15 and 17. It
            ' follows the same lower-row steps as ctaRodillo3, starting at step 3, and covers it
            ' wherever both land on one tile.
            If FASE <> 17 Then
                ' ctaRodillo4 has its own counter and a floor of 3, so it starts at tiles 19 and
                ' 20, as ctaRodillo3 does on this level. Whether the two rollers share tiles in a
                ' given call depends only on whether their counters are equal.
                If ctaRodillo4 < 3 Then
                    ctaRodillo4 = 3
                End If
                If ctaRodillo4 = 1 Then
                    Reemplazar(TempDecorado17, rodillo4OBJ(TempDecorado17, 1), HostImage17)
                End If
                If ctaRodillo4 = 1 Or ctaRodillo4 = 2 Then
                    Reemplazar(TempDecorado18, rodillo4OBJ(TempDecorado18, 2), HostImage18)
                End If
                If ctaRodillo4 = 2 Or ctaRodillo4 = 3 Then
                    Reemplazar(TempDecorado19, rodillo4OBJ(TempDecorado19, 3), HostImage19)
                End If
                If ctaRodillo4 = 3 Or ctaRodillo4 = 4 Then
                    Reemplazar(TempDecorado20, rodillo4OBJ(TempDecorado20, 4), HostImage20)
                End If
                If ctaRodillo4 = 4 Or ctaRodillo4 = 5 Then
                    Reemplazar(TempDecorado21, rodillo4OBJ(TempDecorado21, 5), HostImage21)
                End If
                If ctaRodillo4 = 5 Or ctaRodillo4 = 6 Then
                    Reemplazar(TempDecorado22, rodillo4OBJ(TempDecorado22, 6), HostImage22)
                End If
                If ctaRodillo4 = 6 Or ctaRodillo4 = 7 Then
                    Reemplazar(TempDecorado23, rodillo4OBJ(TempDecorado23, 7), HostImage23)
                End If
                If ctaRodillo4 = 7 Or ctaRodillo4 = 8 Then
                    Reemplazar(TempDecorado24, rodillo4OBJ(TempDecorado24, 8), HostImage24)
                End If
                If ctaRodillo4 = 8 Or ctaRodillo4 = 9 Then
                    Reemplazar(TempDecorado25, rodillo4OBJ(TempDecorado25, 9), HostImage25)
                End If
                If ctaRodillo4 = 9 Or ctaRodillo4 = 10 Then
                    Reemplazar(TempDecorado26, rodillo4OBJ(TempDecorado26, 10), HostImage26)
                End If
                If ctaRodillo4 = 10 Or ctaRodillo4 = 11 Then
                    Reemplazar(TempDecorado27, rodillo4OBJ(TempDecorado27, 11), HostImage27)
                End If
                If ctaRodillo4 = 11 Or ctaRodillo4 = 12 Then
                    Reemplazar(TempDecorado28, rodillo4OBJ(TempDecorado28, 12), HostImage28)
                End If
                If ctaRodillo4 >= 13 Then
                    ' As with ctaRodillo3, c = 13 resets to 0 before tile 29's test, so c = 12 is
                    ' the last value that draws, into tiles 28 and 29. The next call lifts 0 back
                    ' to 3.
                    ctaRodillo4 = 0
                End If
                If ctaRodillo4 = 12 Or ctaRodillo4 = 13 Then
                    Reemplazar(TempDecorado29, rodillo4OBJ(TempDecorado29, 13), HostImage29)
                End If
                If ctaRodillo4 = 13 Or ctaRodillo4 = 14 Then
                    Reemplazar(TempDecorado30, rodillo4OBJ(TempDecorado30, 14), HostImage30)
                End If
                If ctaRodillo4 >= 15 Then
                    ctaRodillo4 = 0
                End If
            End If
            ' ctarodillo5 is the longest lower-row path, with steps 1–15 for tiles 17–31. It
            ' starts at step 4 on FASE 15 (tiles 20–21) and at step 1 on FASE 17 (tiles 17–18). It
            ' is drawn last, over the other rollers and the sprites.
            If FASE = 15 AndAlso ctarodillo5 < 4 Then
                ctarodillo5 = 4
            End If
            ' On FASE 17 only this floor applies, so a 0 left by a reset restarts the path at step
            ' 1. On FASE 15 the floor of 4 above has already been applied.
            If ctarodillo5 < 1 Then
                ctarodillo5 = 1
            End If
            ' Step 1 targets tile 17, the lower tile under tile 1. On FASE 17 this is the only
            ' roller path that can start at tile 17, since ctaRodillo3 is held at 4 or more there.
            If ctarodillo5 = 1 Then
                Reemplazar(TempDecorado17, rodillo5OBJ(TempDecorado17, 1), HostImage17)
            End If
            If ctarodillo5 = 1 Or ctarodillo5 = 2 Then
                Reemplazar(TempDecorado18, rodillo5OBJ(TempDecorado18, 2), HostImage18)
            End If
            If ctarodillo5 = 2 Or ctarodillo5 = 3 Then
                Reemplazar(TempDecorado19, rodillo5OBJ(TempDecorado19, 3), HostImage19)
            End If
            If ctarodillo5 = 3 Or ctarodillo5 = 4 Then
                Reemplazar(TempDecorado20, rodillo5OBJ(TempDecorado20, 4), HostImage20)
            End If
            If ctarodillo5 = 4 Or ctarodillo5 = 5 Then
                Reemplazar(TempDecorado21, rodillo5OBJ(TempDecorado21, 5), HostImage21)
            End If
            If ctarodillo5 = 5 Or ctarodillo5 = 6 Then
                Reemplazar(TempDecorado22, rodillo5OBJ(TempDecorado22, 6), HostImage22)
            End If
            If ctarodillo5 = 6 Or ctarodillo5 = 7 Then
                Reemplazar(TempDecorado23, rodillo5OBJ(TempDecorado23, 7), HostImage23)
            End If
            If ctarodillo5 = 7 Or ctarodillo5 = 8 Then
                Reemplazar(TempDecorado24, rodillo5OBJ(TempDecorado24, 8), HostImage24)
            End If
            If ctarodillo5 = 8 Or ctarodillo5 = 9 Then
                Reemplazar(TempDecorado25, rodillo5OBJ(TempDecorado25, 9), HostImage25)
            End If
            If ctarodillo5 = 9 Or ctarodillo5 = 10 Then
                Reemplazar(TempDecorado26, rodillo5OBJ(TempDecorado26, 10), HostImage26)
            End If
            If ctarodillo5 = 10 Or ctarodillo5 = 11 Then
                Reemplazar(TempDecorado27, rodillo5OBJ(TempDecorado27, 11), HostImage27)
            End If
            If ctarodillo5 = 11 Or ctarodillo5 = 12 Then
                Reemplazar(TempDecorado28, rodillo5OBJ(TempDecorado28, 12), HostImage28)
            End If
            ' rodillo5OBJ is applied after ctaRodillo3 and ctaRodillo4, so wherever its counter
            ' lands on the same lower tile as theirs, its output covers theirs. Example: c = 12
            ' draws tiles 28 and 29.
            If ctarodillo5 = 12 Or ctarodillo5 = 13 Then
                Reemplazar(TempDecorado29, rodillo5OBJ(TempDecorado29, 13), HostImage29)
            End If
            ' On FASE 15 the path ends at tiles 29–30, reached at c = 13. At c = 14 the counter
            ' resets here, before tile 30's test, and nothing is drawn.
            If FASE = 15 AndAlso ctarodillo5 >= 14 Then
                ' A counter of 14 or more becomes 0 here on FASE 15, so both later tile tests
                ' fail. The next call raises it to 4, which means tiles 20 and 21.
                ctarodillo5 = 0
            End If
            ' Example on FASE 17: c = 13 draws tiles 29 (step 13) and 30 (step 14), and c = 14
            ' draws tiles 30 and 31.
            If ctarodillo5 = 13 Or ctarodillo5 = 14 Then
                Reemplazar(TempDecorado30, rodillo5OBJ(TempDecorado30, 14), HostImage30)
            End If
            ' On FASE 17 the frame at c = 14 draws tiles 30 and 31. At c = 15 this reset runs
            ' before tile 31's test, so that frame draws nothing.
            If ctarodillo5 >= 15 Then
                ctarodillo5 = 0
            End If
            ' This is tile 31's only roller. When GoActivo is set, TempDecorado31 holds ObjetoGO's
            ' result with any lower-row sprites over it, and rodillo5OBJ receives that.
            If ctarodillo5 = 14 Or ctarodillo5 = 15 Then
                Reemplazar(TempDecorado31, rodillo5OBJ(TempDecorado31, 15), HostImage31)
            End If
        End If
        ' Is compares object references, and (a Is b) = False reads as IsNot. A control gets a new
        ' image only when some step above replaced that tile's Temp reference with another object.
        ' A tile that no sprite, roller, ObjetoGO or BichoFinal touched still holds its host
        ' image, and its control is left alone. This is why every draw above works on a fresh
        ' Bitmap copy. Drawing straight onto the host image would change it for good and leave the
        ' reference equal, so the change would never be passed to the control.
        If hostimage Is TempDecorado = False Then
            ' Decorado1 is the tile 1 control. Every pair below follows the same numbering:
            ' control n with TempDecorado n and HostImage n. The control's BackgroundImage goes in
            ' the first position, where the tile fields go in the draws above, followed by the
            ' composed tile and then the host image.
            Reemplazar(Decorado1.BackgroundImage, TempDecorado, hostimage)
        End If
        ' A tile is judged only by reference, never by pixels. A composed copy that happens to
        ' look exactly like its host image still counts as changed and is passed on.
        If HostImage2 Is TempDecorado2 = False Then
            Reemplazar(Decorado2.BackgroundImage, TempDecorado2, HostImage2)
        End If
        If HostImage3 Is TempDecorado3 = False Then
            Reemplazar(Decorado3.BackgroundImage, TempDecorado3, HostImage3)
        End If
        ' Among the rollers, only ctarodillo2 on FASE 17 can reach tiles 1 to 3, since every other
        ' upper-row path starts at tile 4 at the earliest.
        If HostImage4 Is TempDecorado4 = False Then
            Reemplazar(Decorado4.BackgroundImage, TempDecorado4, HostImage4)
        End If
        If HostImage5 Is TempDecorado5 = False Then
            Reemplazar(Decorado5.BackgroundImage, TempDecorado5, HostImage5)
        End If
        If HostImage6 Is TempDecorado6 = False Then
            Reemplazar(Decorado6.BackgroundImage, TempDecorado6, HostImage6)
        End If
        If HostImage7 Is TempDecorado7 = False Then
            Reemplazar(Decorado7.BackgroundImage, TempDecorado7, HostImage7)
        End If
        If HostImage8 Is TempDecorado8 = False Then
            Reemplazar(Decorado8.BackgroundImage, TempDecorado8, HostImage8)
        End If
        If HostImage9 Is TempDecorado9 = False Then
            Reemplazar(Decorado9.BackgroundImage, TempDecorado9, HostImage9)
        End If
        If HostImage10 Is TempDecorado10 = False Then
            Reemplazar(Decorado10.BackgroundImage, TempDecorado10, HostImage10)
        End If
        If HostImage11 Is TempDecorado11 = False Then
            Reemplazar(Decorado11.BackgroundImage, TempDecorado11, HostImage11)
        End If
        If HostImage12 Is TempDecorado12 = False Then
            Reemplazar(Decorado12.BackgroundImage, TempDecorado12, HostImage12)
        End If
        If HostImage13 Is TempDecorado13 = False Then
            Reemplazar(Decorado13.BackgroundImage, TempDecorado13, HostImage13)
        End If
        If HostImage14 Is TempDecorado14 = False Then
            Reemplazar(Decorado14.BackgroundImage, TempDecorado14, HostImage14)
        End If
        If HostImage15 Is TempDecorado15 = False Then
            Reemplazar(Decorado15.BackgroundImage, TempDecorado15, HostImage15)
        End If
        ' Tile 16 is passed on in any FASE 18 to 20 call where BichoFinal returns an object other
        ' than HostImage16, even with no sprite near it.
        If HostImage16 Is TempDecorado16 = False Then
            Reemplazar(Decorado16.BackgroundImage, TempDecorado16, HostImage16)
        End If
        ' Lower-row controls Decorado17 to Decorado32 take tiles 17 to 32 in the same order. A
        ' sprite with its top from −48 to 0 changes tiles in both rows, so controls in both rows
        ' can get new images in one call.
        If HostImage17 Is TempDecorado17 = False Then
            Reemplazar(Decorado17.BackgroundImage, TempDecorado17, HostImage17)
        End If
        If HostImage18 Is TempDecorado18 = False Then
            Reemplazar(Decorado18.BackgroundImage, TempDecorado18, HostImage18)
        End If
        If HostImage19 Is TempDecorado19 = False Then
            Reemplazar(Decorado19.BackgroundImage, TempDecorado19, HostImage19)
        End If
        If HostImage20 Is TempDecorado20 = False Then
            Reemplazar(Decorado20.BackgroundImage, TempDecorado20, HostImage20)
        End If
        If HostImage21 Is TempDecorado21 = False Then
            Reemplazar(Decorado21.BackgroundImage, TempDecorado21, HostImage21)
        End If
        If HostImage22 Is TempDecorado22 = False Then
            Reemplazar(Decorado22.BackgroundImage, TempDecorado22, HostImage22)
        End If
        If HostImage23 Is TempDecorado23 = False Then
            Reemplazar(Decorado23.BackgroundImage, TempDecorado23, HostImage23)
        End If
        If HostImage24 Is TempDecorado24 = False Then
            Reemplazar(Decorado24.BackgroundImage, TempDecorado24, HostImage24)
        End If
        If HostImage25 Is TempDecorado25 = False Then
            Reemplazar(Decorado25.BackgroundImage, TempDecorado25, HostImage25)
        End If
        If HostImage26 Is TempDecorado26 = False Then
            Reemplazar(Decorado26.BackgroundImage, TempDecorado26, HostImage26)
        End If
        If HostImage27 Is TempDecorado27 = False Then
            Reemplazar(Decorado27.BackgroundImage, TempDecorado27, HostImage27)
        End If
        If HostImage28 Is TempDecorado28 = False Then
            Reemplazar(Decorado28.BackgroundImage, TempDecorado28, HostImage28)
        End If
        If HostImage29 Is TempDecorado29 = False Then
            Reemplazar(Decorado29.BackgroundImage, TempDecorado29, HostImage29)
        End If
        If HostImage30 Is TempDecorado30 = False Then
            Reemplazar(Decorado30.BackgroundImage, TempDecorado30, HostImage30)
        End If
        ' Tile 31 can be changed by ObjetoGO alone, with no sprite or roller on it, when GoActivo
        ' is set and ObjetoGO returns an object other than HostImage31.
        If HostImage31 Is TempDecorado31 = False Then
            Reemplazar(Decorado31.BackgroundImage, TempDecorado31, HostImage31)
        End If
        ' No roller path reaches tile 32. This control gets a new image only when the hero, ninja
        ' or wrestler is in the lower row (top ≤ 0) with a left edge inside that tile's window,
        ' 536 to 640, exclusive for the wrestler.
        If HostImage32 Is TempDecorado32 = False Then
            Reemplazar(Decorado32.BackgroundImage, TempDecorado32, HostImage32)
        End If
    End Sub

End Class
