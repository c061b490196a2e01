''' <summary>
''' Collision and room-change rules for a character moving through numbered rooms, written as
''' hard-coded coordinate boxes keyed by room number. Pared takes a proposed x and corrects it
''' against walls. Suelo takes a proposed y, corrects it against surfaces and applies fixed per-call
''' shifts inside certain zones. Salidas reports which room to switch to once the corrected position
''' crosses an edge, and Objetos names the item or hazard zone the position lies in. No function
''' keeps state: each sees only room, x and y, and all parameters are ByVal, so callers must use the
''' returned values. Salidas's edge values -32 and 615 are the same limits Pared leaves x at, so an
''' exit can fire only where Pared lets x reach them.
''' </summary>
Module Estado

    ''' <summary>
    ''' Returns the corrected x as Object, since no return type is declared. The global clamp runs
    ''' first. Then every rule of the matching room runs in source order, each seeing the x left by
    ''' the one before, so a later rule can override an earlier one. Rules are either edge clamps or
    ''' thin bands about ten units wide. A band that snaps to its low bound pushes x toward smaller
    ''' values, and one that snaps to its high bound pushes it toward larger values. A step that
    ''' carries x fully across a band in one call is not corrected.
    ''' </summary>
    Public Function Pared(ByVal numero As Short, ByVal x As Short, ByVal y As Short)
        ' -32 and 680 are the widest limits any room allows. Because of this clamp, Salidas's x <=
        ' -32 tests can only ever be met at exactly -32.
        If x >= 680 Then : x = 680 : End If
        If x <= -32 Then : x = -32 : End If

        ' The case labels are strings, but numero is a Short, so each comparison is numeric and
        ' "1" matches room 1. Rooms with no case here keep only the global clamp.
        Select Case numero

            ' Room 1 holds the left edge at 0, so its only exit is on the right. Example: x = 650,
            ' y = 100 is cut to 580 by the y > 90 rule, and the 615 rule then leaves it there.
            ' With y = 50 the 580 rule fails and x ends at 615, the value Salidas needs for the
            ' exit to room 2.
            Case "1"

                If x <= 0 Then : x = 0
                End If
                If x >= 580 And y > 90 Then
                    x = 580
                End If
                If x >= 615 Then
                    x = 615
                End If
                ' Only at y <= -64 does the left edge move in to 42.
                If (x <= 42) And (y <= -64) Then
                    x = 42
                End If

            ' The left edge holds at 0 only while y > 90, so x can reach -32 and leave for room 1
            ' only at y <= 90.
            Case "2"
                If x <= 0 And y > 90 Then
                    x = 0
                End If
                ' For y > -70 the right limit is 562, so x reaches 615 only at y <= -70, and the
                ' exit to room 3 further needs y <= -74.
                If x >= 562 And y > -70 Then
                    x = 562
                End If
                If x >= 615 Then
                    x = 615
                End If

            ' The left edge holds at 0 for y > -20, so the exit to room 2 needs y <= -20. On the
            ' right, the limit is 615 for y > -70 and 645 below that. Both values satisfy
            ' Salidas's x >= 615 test for room 10.
            Case "3"
                If x <= 0 And y > -20 Then
                    x = 0
                End If
                If x >= 615 And y > -70 Then
                    x = 615
                End If
                If x >= 645 Then
                    x = 645
                End If
                ' Two thin walls each snap x back to their low bound: band 501–512 below y = -64,
                ' and band 451–461 for y from -64 up to 89.
                If (x >= 501) And (x <= 512) And (y <= -64) Then
                    x = 501
                End If
                If (x >= 451) And (x <= 461) And (y >= -64) And (y < 90) Then
                    x = 451
                End If


            Case "4"
                ' Room 4 has no general left clamp. x is held at 0 only for y <= -10; at other
                ' heights x can reach -32 and Salidas sends it to room 5.
                If (x <= 0) And (y <= -10) Then
                    x = 0
                End If

                '**
                If (x > 485) And (x < 505) And (y >= -9) Then
                    ' Above y = -10, the band 486–504 pushes x to 505 and the band 439–449 pushes
                    ' it to 438. Together they bound a block from 438 to 505, but only its faces
                    ' are tested, so positions from 450 to 485 are left alone.
                    x = 505
                End If
                If (x > 438) And (x < 450) And (y >= -9) Then
                    x = 438
                End If
                '*
                If (x > 568) And (x < 578) And (y >= -8) Then
                    x = 568
                End If

                '****
                If (x >= 10) And (x <= 30) And (y >= -107) And (y <= -60) Then
                    ' Between y -107 and -60, a band just inside the left edge pushes x back to
                    ' 10.
                    x = 10
                End If

                '*
                'salida Shadow
                If (x >= 385) And (x <= 408) And (y >= -14) And (y <= 50) Then
                    x = 408
                End If
                'pasillo escalera
                If (x >= 422) And (x <= 432) And (y <= -106) Then
                    ' Below y = -106 the stair corridor has faces at 422 and 470.
                    x = 422
                End If
                If (x >= 460) And (x <= 470) And (y <= -106) Then
                    x = 470
                End If
                'base escaleras
                If (x >= 468) And (x <= 480) And (y >= -106) And (y <= -10) Then
                    ' Between y -106 and -10 the stair base has faces at 468 and 505. At y = -106
                    ' both this rule and the corridor rule apply: x = 469 is first set to 470 and
                    ' then to 468, because the later rule wins.
                    x = 468
                End If
                If (x >= 495) And (x <= 505) And (y >= -106) And (y <= -10) Then
                    x = 505
                End If

                '*
                If (x >= 615) Then
                    ' Right edge 615, the value at which Salidas sends room 4 to room 9.
                    x = 615
                End If


            ' Room 5's only exit in Salidas depends on y. x is capped at 575 for y >= -97; below
            ' that only the global 680 limits it.
            Case "5"

                '*** (subir balcon)
                If (x >= 536) And (x <= 546) And (y >= -99) And (y <= 44) Then
                    ' These bands pair up into blocks: 490–546, 412–460 and 112–162, each within
                    ' its own y range, and from y -95 upward 176–248 and 26–76. A position
                    ' strictly between a pair's two bands is not corrected.
                    x = 546
                End If
                If (x >= 490) And (x <= 500) And (y >= -99) And (y <= 44) Then
                    x = 490
                End If
                If (x <= 460) And (x >= 450) And (y <= 49) Then
                    x = 460
                End If
                If (x >= 412) And (x <= 422) And (y <= 49) Then
                    x = 412
                End If
                If ((x <= 162) And (x >= 152)) And (y <= 45) Then
                    x = 162
                End If
                If ((x >= 112) And (x <= 122)) And (y <= 45) Then
                    x = 112
                End If
                If (y >= -95) And ((x >= 176) And (x <= 186)) Then
                    x = 176
                End If
                If (y >= -95) And ((x >= 238) And (x <= 248)) Then
                    x = 248
                End If
                If (y >= -95) And ((x <= 76) And (x >= 66)) Then
                    x = 76
                End If
                If (y >= -95) And ((x <= 36) And (x >= 26)) Then
                    x = 26
                End If
                ' Left edge held at 0 at every height; Salidas has no left exit for this room.
                If x <= 0 Then
                    x = 0
                End If
                If (x >= 575) And (y >= -97) Then
                    x = 575
                End If

            Case "6"
                ' x never drops below 12, and once y > -18 the limit rises to 22. No rule here
                ' caps the right side, so x can reach 615 for the exit to room 7.
                If x < 12 Then
                    x = 12
                End If
                If ((y > -18) And (x <= 22)) Then
                    x = 22
                End If
                ' A thin wall face at 574, only for y below -73.
                If (y < -73) And (((x >= 574) And (x <= 584))) Then
                    x = 574
                End If


            Case "7"
                ' Room 7 is a row of thin walls. Pairs such as 37–47 → 37 with 72–82 → 82 frame a
                ' block from 37 to 82 across y -128 to 38.
                If ((x >= 37) And (x <= 47)) And (y >= -128) And (y <= 38) Then
                    x = 37
                End If

                If ((x >= 72) And (x <= 82)) And (y >= -128) And (y <= 38) Then
                    x = 82
                End If

                If ((x >= 4) And (x <= 14)) And (y >= -128) And (y <= 38) Then
                    ' This band pushes x right to 14 for y -128 to 38. Outside that range x can
                    ' fall to -32 and exit to room 6.
                    x = 14
                End If

                If ((x >= 113) And (x <= 123)) And (y <= -115) Then
                    x = 113
                End If

                If ((x >= 169) And (x <= 179)) And (y <= -7) Then
                    x = 169
                End If

                If ((x <= 218) And (x >= 208)) And (y <= -24) Then
                    x = 218
                End If

                If (x >= 153) And (x <= 163) And (y > 22) Then
                    x = 153
                End If
                If (x >= 207) And (x <= 217) And (y > 22) Then
                    x = 217
                End If
                ' This band is 27 units wide, unlike its ten-unit neighbours, so it catches larger
                ' steps into the block from 376 to 425 above y = 22.
                If (x >= 376) And (x <= 402) And (y > 22) Then
                    x = 376
                End If
                If (x >= 415) And (x <= 425) And (y > 22) Then
                    x = 425
                End If
                ' At lower heights the faces shift to 414 and 369. For example, x = 410 at y = -40
                ' passes the earlier rules and lands on 414.
                If ((x >= 404) And (x <= 414)) And (y < -32) Then
                    x = 414
                End If
                If ((x >= 369) And (x <= 379)) And (y < -20) Then
                    x = 369
                End If

                '*
                If ((x >= 506) And (x <= 516)) And (y >= -128) And (y <= 25) Then
                    x = 506
                End If
                If ((x >= 536) And (x <= 546)) And (y >= -128) And (y <= 25) Then
                    x = 546
                End If
                ' Right edge 566 only for y -128 to 74. Outside that range x can reach the 615
                ' needed for the exit to room 8.
                If (x >= 566) And (y >= -128) And (y <= 74) Then
                    x = 566
                End If

            Case "8"
                '*
                If ((y >= -94) And (y <= 16)) And (x <= 23) Then
                    ' The left face at 23 applies only for y -94 to 16. Elsewhere x can reach -32
                    ' and exit to room 7.
                    x = 23
                End If
                'salida a windows
                If ((y >= -40) And (y <= 25)) And ((x >= 190) And (x <= 202)) Then
                    ' Between y -40 and 25, the bands at 154–164 and 190–202 frame a block from
                    ' 154 to 202.
                    x = 202
                End If
                If ((y >= -40) And (y <= 25)) And ((x >= 154) And (x <= 164)) Then
                    x = 154
                End If

                'salida a kontrol
                If y >= 25 And (x >= 426) And (x <= 446) Then
                    ' From y = 25 upward, two bands frame a block from 426 to 481.
                    x = 426
                End If
                If y >= 25 And (x >= 461) And (x <= 481) Then
                    x = 481
                End If

                'salida terminal
                If y <= -31 And (x >= 332) And (x <= 352) Then
                    ' Below y -31 and y -65 two more pairs frame blocks from 307 to 352 and from
                    ' 500 to 548.
                    x = 352
                End If
                If y <= -31 And (x >= 307) And (x <= 327) Then
                    x = 307
                End If
                If y <= -65 And (x >= 500) And (x <= 520) Then
                    x = 500
                End If
                If y <= -65 And (x >= 528) And (x <= 548) Then
                    x = 548
                End If

                ' Right edge 572. This room's exits use the left edge and y <= -208 instead.
                If (x >= 572) Then
                    x = 572
                End If

            Case "9"
                ' Right edge 574, so room 9 has no right exit. The left edge holds at 30 for y >=
                ' -7, so the exit to room 4 needs y below -7.
                If (x >= 574) Then
                    x = 574
                End If
                If (x <= 30) And (y >= -7) Then
                    x = 30
                End If

            Case "10"
                '*
                If (x >= 410) And (x <= 420) And (y >= -56) Then
                    x = 410
                End If
                If (x >= 445) And (x <= 455) And (y >= -56) Then
                    x = 455
                End If
                If (x >= 582) And (y <= 85) Then
                    x = 582
                End If

            Case "11"
                ' Right edge 576 for y >= -69, so the exit to room 12 needs y below -69. Left edge
                ' -4 for y <= 30: x = -40, y = 10 is clamped to -32 and then to -4, so the exit to
                ' room 10 works only for y > 30.
                If (x >= 576) And (y >= -69) Then
                    x = 576
                End If
                If (x <= -4) And (y <= 30) Then
                    x = -4
                End If

            Case "12"
                ' The left edge holds at 34 for y <= 77, so the exit to room 11 needs y > 77.
                If (x <= 34) And (y <= 77) Then
                    x = 34
                End If
                If (x >= 55) And (x <= 65) And (y >= -116) Then
                    x = 55
                End If
                If (x >= 91) And (x <= 101) And (y >= -116) Then
                    x = 101
                End If
                '*
                If (x >= 555) Then
                    ' The right edge is 555 at every height, so room 12's other exits are the
                    ' y-band tests in Salidas.
                    x = 555
                End If
                '*
                If ((x >= 484) And (x <= 494)) And (y >= -99) And (y <= 40) Then
                    x = 484
                End If
                '*
                If ((x >= 520) And (x <= 530)) And (y >= -99) And (y <= 40) Then
                    x = 530
                End If

            Case "13"
                ' Right edge 583 at every height. The left edge holds at -6 only for y <= -64,
                ' leaving Salidas's left exits open at y -10 to 28 and at y >= 58.
                If (x >= 583) Then
                    x = 583
                End If
                If ((x <= -6) And (y <= -64)) Then
                    x = -6
                End If

            Case "14"
                '*
                If ((x >= 583) And (y >= -64) And (y <= 34)) Then
                    x = 583
                End If
                If ((x <= -6) And (y <= -64)) Then
                    x = -6
                End If

            Case "15"
                ' Left edge 10 at every height. The right edge is 550 only for y -105 to 52, so
                ' the exit to room 16 (x >= 615, y >= 58) stays open.
                If (x <= 10) Then
                    x = 10
                End If
                If (x >= 550) And (y >= -105) And (y <= 52) Then
                    x = 550
                End If

            Case "16"
                ' Blocks from 165 to 219 and from 326 to 382 for y -140 to 22. The 200–219 band is
                ' about twice the usual width.
                If ((x <= 219) And (x >= 200)) And (y <= 22) And (y >= -140) Then
                    x = 219
                End If
                If ((x >= 165) And (x <= 175)) And (y <= 22) And (y >= -140) Then
                    x = 165
                End If
                If ((x >= 326) And (x <= 336)) And (y <= 22) And (y >= -140) Then
                    x = 326
                End If
                If ((x >= 372) And (x <= 382)) And (y <= 22) And (y >= -140) Then
                    x = 382
                End If
                ' Left edge 10 only for y <= 22. Salidas's left exit needs y >= 58, where x is
                ' free to reach -32.
                If (x <= 10) And (y <= 22) Then
                    x = 10
                End If

            Case "17"
                ' Room 17 stacks several faces around x 424 to 515 at different heights, and each
                ' rule sees the previous result. Example: x = 440, y = -2 is moved to 432, then
                ' caught by the 424–434 band and ends at 424.
                If (x <= 102) And (y >= 101) Then
                    x = 102
                End If
                If ((y >= 38) And (x >= 424) And (x <= 434)) Then
                    x = 424
                End If
                If y >= -148 And (x >= 466) And (x <= 476) Then
                    x = 476
                End If
                If (y >= -4) And (x >= 432) And (x <= 442) Then
                    x = 432
                End If
                If ((y >= -148) And (y <= 0)) And (x >= 424) And (x <= 434) Then
                    x = 424
                End If

                If (x <= -14) And (y <= 21) Then
                    x = -14
                End If
                If ((y <= -156) And (x >= 481) And (x <= 491)) Then
                    x = 481
                End If
                If ((y <= -133) And (x >= 488) And (x <= 498)) Then
                    x = 488
                End If
                If ((y <= -105) And (x >= 502) And (x <= 512)) Then
                    x = 502
                End If
                ' Order matters here. x = 514, y = 0 snaps to 505, and the 513–546 rule below then
                ' no longer matches. x = 520 skips this rule and goes to 546.
                If ((x >= 505) And (x <= 515)) And (y <= 71) Then
                    x = 505
                End If
                ' Right edge 570 for y >= -125, so the exit to room 18 at x >= 615 needs y below
                ' -125.
                If y >= -125 And x >= 570 Then
                    x = 570
                End If
                If ((x >= 513) And (x <= 546)) And (y <= 71) Then
                    x = 546
                End If

        End Select


        Return (x)
    End Function
    ''' <summary>
    ''' Maps the room number and position to the room to enter. salida is a Short that is only
    ''' assigned on a match, so the result is 0 when no exit applies. Tests in a room run in order
    ''' and the last true one wins.
    ''' </summary>
    Public Function Salidas(ByVal numero As Short, ByVal x As Short, ByVal y As Short)
        Dim salida As Short
        Select Case numero

            Case "1"

                ' Room 1's only exit. It needs x at the 615 limit Pared allows here and y <= 22.
                If (x >= 615) And (y <= 22) Then
                    salida = 2
                End If

            Case "2"
                If (x >= 615) And (y <= -74) Then
                    salida = 3
                End If
                ' Reachable only when y <= 90, since Pared holds x at 0 above that in room 2.
                If x <= -32 Then
                    salida = 1
                End If
                ' y passes 162 only where Suelo leaves it uncapped in room 2, which is x from 245
                ' to 309.
                If y >= 162 Then
                    salida = 4
                End If

            Case "3"
                If x <= -32 Then
                    ' Pared holds x at 0 for y > -20 here, so this exit needs y <= -20.
                    salida = 2
                End If
                If x >= 615 Then
                    salida = 10
                End If

            Case "4"

                If x <= -32 Then
                    salida = 5
                End If
                If x >= 615 Then
                    salida = 9
                End If
                ' This test is checked last, so x = 615 with y = -210 returns 1, not 9. Suelo's y
                ' - 6 column at x 514–550 is what carries y down to -200.
                If y <= -200 Then
                    salida = 1
                End If

            Case "5"
                ' The only exit from room 5. Suelo caps y at 86 only for x >= 60, so y can reach
                ' 162 only with x below 60.
                If y >= 162 Then
                    salida = 6
                End If

            Case "6"
                If x >= 615 Then
                    salida = 7
                End If

            Case "7"
                If x <= -32 Then
                    salida = 6
                End If
                If x >= 615 Then
                    salida = 8
                End If

            Case "8"
                If x <= -32 Then
                    salida = 7
                End If
                ' Suelo's y - 6 zone at x 544–575 keeps lowering y while it is above -228, so it
                ' passes -208 and triggers this exit.
                If y <= -208 Then
                    salida = 9
                End If

            Case "9"
                If x <= -32 Then
                    salida = 4
                End If

            Case "10"
                If x <= -32 Then
                    salida = 3
                End If
                If x >= 615 Then
                    salida = 11
                End If

            Case "11"

                If x <= -32 Then
                    salida = 10
                End If
                If x >= 615 Then
                    salida = 12
                End If

            Case "12"
                If x <= -32 Then
                    salida = 11
                End If
                ' Three x bands lead to room 14 or 13 when y is between 0 and 5. In these same
                ' bands Suelo lowers y by 2 per call from y >= 5, so y = 5 or 6 becomes 3 or 4,
                ' which this test catches.
                If (x >= 138) And (x < 168) And (y >= 0) And (y <= 5) Then
                    salida = 14
                End If
                If (x >= 274) And (x < 314) And (y >= 0) And (y <= 5) Then
                    salida = 14
                End If

                If (x >= 426) And (x < 466) And (y >= 0) And (y <= 5) Then
                    salida = 13
                End If

            Case "13"
                ' The left exits split by height: y -10 to 28 goes back to 12, and y >= 58 goes to
                ' 14. Heights in between return 0.
                If x <= -32 And y <= 28 And y >= -10 Then
                    salida = 12
                End If
                If x <= -32 And y >= 58 Then
                    salida = 14
                End If

            Case "14"
                If x <= -32 And y <= 28 And y >= -10 Then
                    salida = 15
                End If
                If x <= -32 And y >= 58 Then
                    salida = 12
                End If
                ' For x >= 615 and y from 58 to 77, both this test and the next hold. The later
                ' one wins, so y = 60 returns 12 and y = 80 returns 13.
                If x >= 615 And y >= 58 Then
                    salida = 13
                End If
                If x >= 615 And y < 78 Then
                    salida = 12
                End If

            Case "15"

                ' Room 15's only exit. It is reachable because Pared caps x at 550 only for y -105
                ' to 52.
                If x >= 615 And y >= 58 Then
                    salida = 16
                End If

            Case "16"

                ' Pared's left edge of 10 applies only at y <= 22, so x can reach -32 here at y >=
                ' 58.
                If x <= -32 And y >= 58 Then
                    salida = 15
                End If
                If x >= 615 And y <= 25 Then
                    salida = 17
                End If
            Case "17"
                ' Rooms 17 to 20 form a chain using the x edges alone. Room 18 has no left exit
                ' and room 20 no right exit. Pared has no cases for rooms 18 to 20, so only the
                ' global clamp applies there.
                If x >= 615 Then
                    salida = 18
                End If

            Case "18"
                If x >= 615 Then
                    salida = 19
                End If
            Case "19"
                If x >= 615 Then
                    salida = 20
                End If
                If x <= -32 Then
                    salida = 18
                End If
            Case "20"
                If x <= -32 Then
                    salida = 19
                End If

        End Select

        Return salida
    End Function
    ''' <summary>
    ''' Returns the corrected y for a room. After a global clamp, each room's rules run in order on
    ''' the updated y. Thin bands a few units wide snap y back to a surface value, and caps set an
    ''' upper limit. Some zones change y by a fixed amount on every call (-2, -6, -1 or +2) whatever
    ''' its value. Those zones largely match Objetos's ESCALERA and ENERGIA boxes, so repeated calls
    ''' move the position through them.
    ''' </summary>
    Public Function Suelo(ByVal numero As Short, ByVal x As Short, ByVal y As Short)
        ' Broad limits for every room; the room rules below only tighten them.
        If y <= -500 Then
            y = -500
        End If
        If y >= 500 Then
            y = 500
        End If

        ' Every room from 1 to 20 has a case here, unlike in Pared.
        Select Case numero
            Case "1"
                ' Cap at 120 for every x; room 1 has no y-based exit in Salidas.
                If y >= 120 Then
                    y = 120
                End If
                'pasillo escaleras
                If (x >= 364) And (y >= 22) And (y <= 26) Then
                    ' A y that lands up to 4 units past 22 on the right-hand corridor is pulled
                    ' back to 22, so small steps cannot pass the surface.
                    y = 22
                End If
                'escaleras
                If ((x < 396) And (y >= -66) And (y <= -64)) Then
                    y = -66
                End If
                'habitacion flecha
                If ((x >= 462) And (y >= -74) And (y <= -70)) Then
                    y = -74
                End If

                ' This is the same box Objetos reports as ladder in room 1, and y drops by 2 per
                ' call inside it. Example: at x = 280, y = -63 becomes -65. On the next call the
                ' -66 to -64 band above snaps it to -66, which this test's y > -66 excludes, so
                ' the movement stops there.
                If (x > 259) And (x < 309) And (y < 100) And (y > -66) Then
                    y = y - 2
                End If

                'TORNILLOS
                'griA
                If ((x >= 332) And (x <= 368)) And ((y >= -78) And (y <= -74)) Then
                    ' Three platforms at x 332–368, 204–264 and 56–116 share the surface -78, each
                    ' with a 4-unit catch band.
                    y = -78
                End If
                'griM
                If ((x >= 204) And (x <= 264)) And ((y >= -78) And (y <= -74)) Then
                    y = -78
                End If
                'griZ
                If ((x >= 56) And (x <= 116)) And ((y >= -78) And (y <= -74)) Then
                    y = -78
                End If

            ' Room 2 repeats room 1's ladder and platform rules at the same coordinates, plus its
            ' own stair, corridor and window surfaces.
            Case "2"
                'escaleras
                If (x < 148) And ((y >= -74) And (y <= -70)) Then
                    y = -74
                End If
                If ((x > 186) And (x < 380)) And ((y >= -66) And (y <= -64)) Then
                    y = -66
                End If
                'salida desconexion
                If (x > 445) And ((y >= -74) And (y <= -70)) Then
                    y = -74
                End If
                'barra suelo pasillo superior
                If ((x >= -64) And (x <= 230)) And ((y >= 22) And (y <= 26)) Then
                    y = 22
                End If
                'ventana
                If ((x >= 346)) And ((y >= 22) And (y <= 26)) Then
                    y = 22
                End If
                'escaleras
                If (y >= 120) And (x <= 244) Then
                    ' y is capped at 120 except for x 245 to 309. That gap is where y can reach
                    ' 162 and exit to room 4.
                    y = 120
                End If
                If (y >= 120) And (x >= 310) Then
                    y = 120
                End If


                If (x > 259) And (x < 309) And (y < 100) And (y > -66) Then
                    y = y - 2
                End If

                'TORNILLOS
                'griA
                If ((x >= 332) And (x <= 368)) And ((y >= -78) And (y <= -74)) Then
                    y = -78
                End If
                'griM
                If ((x >= 204) And (x <= 264)) And ((y >= -78) And (y <= -74)) Then
                    y = -78
                End If
                'griZ
                If ((x >= 56) And (x <= 116)) And ((y >= -78) And (y <= -74)) Then
                    y = -78
                End If

            Case "3"

                If (x < 132) And ((y >= -74) And (y <= -64)) Then
                    y = -74
                End If

                If (x >= 236) And (x < 288) And (y >= -66) And (y <= -64) Then
                    y = -66
                End If

                If (x >= 312) And (x < 410) And (y >= -74) And (y <= -70) Then
                    y = -74
                End If

                ' Three stepped surfaces at -70, -66 and -60 run across x 455 and up, applied in
                ' order. x = 489, y = -65 first snaps to -70, and the later -66 band then no
                ' longer matches.
                If (x >= 455) And (x <= 489) And y >= -70 And (y <= -63) Then
                    y = -70
                End If
                If (x >= 489) And (x <= 508) And y >= -66 And (y <= -62) Then
                    y = -66
                End If
                If (x >= 508) And y >= -60 And (y <= -56) Then
                    y = -60
                End If

                If (x < 76) And (y >= 16) And (y <= 20) Then
                    y = 16
                End If
                If (x > 97) And (x < 195) And (y >= 16) And (y <= 20) Then
                    y = 16
                End If
                If (x > 314) And (x < 403) And (y >= 16) And (y <= 20) Then
                    y = 16
                End If


                If (y >= 120) Then
                    y = 120
                End If

                ' Room 3's ladder sits at x 241 to 289, matching Objetos's box, with the same -2
                ' per call as rooms 1 and 2.
                If (x > 240) And (x < 290) And (y < 100) And (y > -66) Then
                    y = y - 2
                End If

            Case "4"
                ' Cap at 114 for the whole room.
                If (y >= 114) Then
                    y = 114
                End If
                If ((x > 12) And (x < 518) And ((y >= -110) And (y <= -105))) Then
                    y = -110
                End If
                If ((x > 565) And (x < 620) And ((y >= -110) And (y <= -105))) Then
                    y = -110
                End If
                'plataforma
                If ((x < 405) And ((y >= -17) And (y <= -12))) Then
                    y = -17
                End If
                'escaleras
                If ((x > 433) And (x < 513) And ((y >= -13) And (y <= -10))) Then
                    y = -13
                End If
                If ((x > 565) And (x < 629) And ((y >= -11) And (y <= -8))) Then
                    y = -11
                End If
                ' Every call with x between 514 and 550 lowers y by 6, with no limit but the
                ' global -500. Objetos calls this column ENERGIA above y -180, and Salidas sends
                ' the room to 1 once y <= -200.
                If x > 513 And x < 551 Then
                    y = y - 6
                End If


            Case "5"
                ' The cap of 86 applies only for x >= 60. Below that, only the global 500 limits
                ' y, so y can reach 162, the exit to room 6.
                If y >= 86 And (x >= 60) Then
                    y = 86
                End If
                ' Beyond x 620 y is not allowed below -108.
                If (x > 620) And (y <= -108) Then
                    y = -108
                End If
                If (x > 588) And (y >= -106) And (y <= -100) Then
                    y = -106
                End If

                If (x >= 530) And (x <= 552) And (y >= -102) And (y <= -98) Then
                    y = -102
                End If

                If (x >= 493) And (x <= 529) And (y >= -114) And (y <= -98) Then
                    y = -114
                End If

                If (x >= 302) And (y >= -100) And (y <= -94) And (x <= 402) Then
                    y = -100
                End If

                If (x >= 395) And (y >= -11) And (y <= -7) And (x <= 418) Then
                    y = -11
                End If

                If (x >= 180) And (y >= -102) And (y <= -98) And (x <= 256) Then
                    y = -102
                End If

                If (x >= 38) And (y >= -100) And (y <= -96) And (x <= 72) Then
                    y = -100
                End If

                ' Two ladder columns, at x 456–489 and 78–115, lower y by 2 per call within their
                ' y ranges.
                If (x >= 456) And (y >= -137) And (y <= 59) And (x <= 489) Then
                    y = y - 2
                End If

                If (x >= 78) And (y >= -122) And (y <= 59) And (x <= 115) Then
                    y = y - 2
                End If

                ' x 268 to 304 lowers y by 6 per call above -135. This lies inside the ENERGIA box
                ' Objetos reports for x 266 to 306 at any y.
                If (x >= 268) And (x <= 304) And (y >= -135) Then
                    y = y - 6
                End If

            Case "6"
                ' Room 6 has surfaces at -129, -27, 103, 91 and 87. The -27 band applies at every
                ' x.
                If (y >= -129) And (y <= -123) And (x < 521) Then
                    y = -129
                End If
                If (y >= -27) And (y <= -21) Then
                    y = -27
                End If
                If (y >= 103) And (x >= 549) Then
                    y = 103
                End If
                If (x <= 549) And (x >= 60) And (y > 91) And (y < 110) Then
                    y = 91
                End If
                If (x < 60) And (y >= 87) And (y < 110) Then
                    y = 87
                End If
                If (y < -80) And (x >= 584) Then
                    ' For x >= 584, any y below -80 jumps straight to -27 in one call rather than
                    ' moving gradually.
                    y = -27
                End If

            Case "7"

                If y >= 112 Then
                    ' Cap at 112 for the whole room.
                    y = 112
                End If

                If ((y >= -131) And (y <= -128)) And (x < 78) Then
                    y = -131
                End If
                If ((y >= -131) And (y <= -128)) And (x > 504) Then
                    y = -131
                End If

                If ((y >= -99) And (y <= -96)) And (x > 335) And (x < 385) Then
                    y = -99
                End If
                If ((y >= -99) And (y <= -96)) And (x > 195) And (x < 246) Then
                    y = -99
                End If

                If ((y >= 16) And (y <= 19)) And (x > 135) And (x < 246) Then
                    y = 16
                End If
                If ((y >= 16) And (y <= 19)) And (x > 344) And (x < 454) Then
                    y = 16
                End If

                If ((y >= -65) And (y <= -62)) And (x > 79) And (x < 100) Then
                    y = -65
                End If
                If ((y >= -69) And (y <= -66)) And (x > 484) And (x < 508) Then
                    y = -69
                End If

                If (x <= 6) And y >= -128 And y <= -20 Then
                    ' At x <= 6, any y from -128 to -20 is set to -128 at once.
                    y = -128
                End If
                If y < -220 Then
                    ' The y - 6 rule for x 247–290 runs after this clamp, so y there settles at
                    ' -226. Each call raises y to -220 and then subtracts 6, which keeps it in the
                    ' area Objetos reports as PINCHOS (y below -210).
                    y = -220
                End If

                If x > 2 And x < 48 And y > -128 Then
                    y = y - 6
                End If

                If x > 246 And x < 291 Then
                    y = y - 6
                End If
                ' x 304 to 344 lowers y by only 1 per call, across the second ENERGIA column
                ' Objetos reports in room 7.
                If x > 303 And x < 345 Then
                    y = y - 1
                End If

                If x > 543 And x < 576 And y > -128 Then
                    y = y - 6
                End If

            Case "8"
                ' Room 8 has stepped caps: 125 overall, then 114, 108 and 106 over narrowing x
                ' ranges.
                If y >= 125 Then : y = 125
                End If
                If y >= 114 And x > 48 And x < 480 Then : y = 114
                End If
                If y >= 108 And x >= 375 And x <= 416 Then : y = 108
                End If
                If ((x >= 466) And (x <= 547)) And (y >= 106) Then
                    y = 106
                End If
                ' These three bands chain. Example: x = 400, y = 22 becomes 20, then 12, then 4.
                ' At x = 450 the last band no longer matches, so y ends at 12.
                If ((x >= 305) And (x <= 531)) And ((y >= 20) And (y <= 24)) Then
                    y = 20
                End If
                If ((x >= 305) And (x <= 458)) And ((y >= 12) And (y <= 24)) Then
                    y = 12
                End If
                If ((x >= 305) And (x <= 441)) And ((y >= 4) And (y <= 24)) Then
                    y = 4
                End If
                If ((x >= 0) And (x <= 254)) And ((y >= 21) And (y <= 30)) Then
                    y = 21
                End If


                If x <= 9 And y >= -98 And y <= -90 Then : y = -98
                End If


                If ((x >= 132) And (x <= 170)) And ((y >= -56) And (y <= -45)) Then
                    y = -56
                End If

                If ((x >= 120) And (x <= 234)) And ((y >= -165) And (y <= -160)) Then
                    y = -165
                End If
                If ((x >= 431) And (x <= 491)) And ((y >= -165) And (y <= -160)) Then
                    y = -165
                End If
                'TORNILLO AZUL
                If ((x >= 343) And (x <= 367)) And ((y >= -84) And (y <= -80)) Then
                    y = -84
                End If

                '*
                If (x > 20) And (x < 65) And ((y >= -80) And (y <= 21)) Then
                    ' Energy columns at x 21–64, 77–115 and 125–163, plus a lower one at 176–216,
                    ' each lower y by 6 per call within their y ranges.
                    y = y - 6
                End If
                If (x > 76) And (x < 116) And ((y >= -115) And (y <= 21)) Then
                    y = y - 6
                End If
                If (x > 124) And (x < 164) And ((y >= -164) And (y <= 21)) Then
                    y = y - 6
                End If
                If ((x >= 176) And (x < 217)) And ((y >= -164) And (y <= -85)) Then
                    y = y - 6
                End If
                'plat salida rojo
                If x > 543 And x < 576 And y > -228 Then
                    ' The column at x 544 to 575 lowers y by 6 per call while y > -228, carrying
                    ' it past Salidas's -208 exit to room 9.
                    y = y - 6
                End If
                'plat salida azul
                If x > 368 And x < 397 And y >= -85 And y <= 8 Then
                    y = y - 6
                End If
                If x > 415 And x < 455 And y >= -123 And y <= 8 Then
                    ' The only zone in this function that adds to y: x 416 to 454 raises it by 2
                    ' per call between y -123 and 8. Objetos calls nearly the same box ENERGIA.
                    y = y + 2
                End If
                If x >= 470 And x <= 503 And y >= -163 And y <= -14 Then
                    y = y - 2
                End If

            Case "9"
                ' Cap at 102 only for x <= 543, leaving the exit column at 544–575 free.
                If y >= 102 And x <= 543 Then
                    y = 102
                End If
                If ((y >= -28) And (y <= -24)) And (x <= 498) Then
                    y = -28
                End If

                If ((y >= -31) And (y <= -24)) And (x >= 308) And (x <= 498) Then
                    y = -31
                End If
                If x <= 11 And y >= -127 And y <= -98 Then
                    y = -127
                End If
                If x < -8 And y >= -13 And y <= -9 Then
                    ' For x below -8, y from -13 to -9 jumps to -28.
                    y = -28
                End If
                'plat salida
                If x > 543 And x < 576 And y > -150 Then
                    ' The exit column lowers y by 6 per call while y > -150.
                    y = y - 6
                End If
                If x >= 28 And x <= 48 And y <= 102 And y >= -28 Then
                    y = y - 2
                End If

            Case "10"
                ' Cap at 120, a -62 surface in three x ranges, and two ladders at x 38–74 and
                ' 462–496 that lower y by 2.
                If y >= 120 Then : y = 120
                End If
                If ((y >= -62) And (y <= -58)) And ((x >= 10) And (x <= 79)) Then
                    y = -62
                End If
                If ((x >= 414) And (x <= 502)) And ((y >= -62) And (y <= -58)) Then
                    y = -62
                End If
                If x >= 546 And y >= -62 And y <= -58 Then : y = -62
                End If
                If x >= 38 And x <= 74 And y <= 102 And y >= -61 Then
                    y = y - 2
                End If
                If x >= 462 And x <= 496 And y <= 102 And y >= -61 Then
                    y = y - 2
                End If

            Case "11"
                ' Cap at 121, a 24 surface on both sides of x 63 to 89, and a ladder in that gap.
                If y >= 121 Then : y = 121
                End If
                If (x <= 62) And ((y >= 24) And (y <= 29)) Then
                    y = 24
                End If
                If ((x >= 90)) And ((y >= 24) And (y <= 29)) Then
                    y = 24
                End If

                If x >= 28 And y >= -73 And y <= -66 Then : y = -73
                End If

                If x >= 62 And x <= 90 And y <= 110 And y >= -68 Then
                    y = y - 2
                End If

            Case "12"
                ' Cap at 124 overall but 108 for x >= 87. For example, x = 100, y = 130 is cut to
                ' 124 and then to 108.
                If y >= 124 Then : y = 124
                End If
                If y >= 108 And x >= 87 Then : y = 108
                End If
                If ((y >= -119) And (y <= -110)) And (x >= 67) And (x <= 525) Then
                    y = -119
                End If
                If ((x >= 32) And (x <= 55)) And (y <= -168) Then
                    y = -168
                End If
                ' The ladder at x 32 to 55 lowers y by 2 at any y up to 120. The rule above first
                ' resets y at or below -168 to -168, so y settles at -170 there.
                If ((x >= 32) And (x <= 55)) And (y <= 120) Then
                    y = y - 2
                End If
                '*
                '*
                If (x >= 138) And (x < 168) And (y <= 102) And (y >= 5) Then
                    ' These three ladder bands are the ones Salidas watches for y between 0 and 5.
                    y = y - 2
                End If
                If (x >= 274) And (x < 314) And (y <= 102) And (y >= 5) Then
                    y = y - 2
                End If
                If (x >= 426) And (x < 466) And (y <= 102) And (y >= 5) Then
                    y = y - 2
                End If


            Case "13"
                If y >= 120 Then : y = 120
                End If
                ' In rooms 13 and 14 the 24 band applies at every x.
                If ((y >= 24) And (y <= 33)) Then
                    y = 24
                End If
                If (y >= -74) And (y <= -68) And (x <= 490) Then
                    y = -74
                End If

            Case "14"
                If y >= 120 Then : y = 120
                End If
                If ((y >= 24) And (y <= 33)) Then
                    y = 24
                End If
                If (y >= -74) And (y <= -68) And (x <= 204) Then
                    y = -74
                End If
                If (y >= -74) And (y <= -68) And (x >= 427) Then
                    y = -74
                End If
                ' Two mirrored staircases: each step snaps y to its tread over a 16- or 32-unit x
                ' span. Example: x = 140, y = -8 matches the second step and becomes -13. The
                ' third step's x range then excludes 140.
                If ((y >= -4) And (y <= 0)) And ((x >= 148) And (x < 178)) Then
                    y = -4
                End If
                If ((y >= -13) And (y <= -4)) And ((x >= 132) And (x < 148)) Then
                    y = -13
                End If
                If ((y >= -19) And (y <= -13)) And ((x >= 116) And (x < 132)) Then
                    y = -19
                End If
                If ((y >= -33) And (y <= -19)) And ((x >= 100) And (x < 116)) Then
                    y = -33
                End If
                If ((y >= -45) And (y <= -33)) And ((x >= 84) And (x < 100)) Then
                    y = -45
                End If
                If ((y >= -57) And (y <= -45)) And ((x >= 52) And (x < 84)) Then
                    y = -57
                End If
                If ((y >= -4) And (y <= 0)) And ((x >= 460) And (x < 476)) Then
                    y = -4
                End If
                If ((y >= -13) And (y <= -4)) And ((x >= 476) And (x < 492)) Then
                    y = -13
                End If
                If ((y >= -19) And (y <= -13)) And ((x >= 492) And (x < 508)) Then
                    y = -19
                End If
                If ((y >= -33) And (y <= -19)) And ((x >= 508) And (x < 524)) Then
                    y = -33
                End If
                If ((y >= -45) And (y <= -33)) And ((x >= 524) And (x < 540)) Then
                    y = -45
                End If
                If ((y >= -57) And (y <= -45)) And ((x >= 540) And (x < 556)) Then
                    y = -57
                End If

            Case "15"
                ' Surfaces at -115, -45 and 42, each with a 10-unit catch band, and a cap at 120.
                If y >= -115 And y <= -105 And x >= 61 Then
                    y = -115
                End If
                If y >= -45 And y <= -35 And x <= 474 Then
                    y = -45
                End If
                If y >= 42 And y <= 52 And x >= 61 Then
                    y = 42
                End If
                If y >= 120 Then
                    y = 120
                End If

            Case "16"
                ' Cap at 122, plus surfaces at 19, -65, -147 and -3 over separate x ranges.
                If y >= 122 Then : y = 122
                End If
                If ((y >= 19) And (y <= 26)) And ((x >= 130) And (x <= 388)) Then
                    y = 19
                End If

                If ((y >= 19) And (y <= 26)) And ((x >= 534)) Then
                    y = 19
                End If

                If ((y >= 19) And (y <= 26)) And ((x <= 34)) Then
                    y = 19
                End If

                If ((y >= -65) And (y <= -58)) And ((x <= 383) And (x >= 248)) Then
                    y = -65
                End If

                If ((y >= -65) And (y <= -58)) And ((x <= 183) And (x >= 159)) Then
                    y = -65
                End If

                If ((y >= -147) And (y <= -140)) And ((x <= 371) And (x >= 175)) Then
                    y = -147
                End If

                If ((y >= -3) And (y <= 3)) And ((x >= 375) And (x <= 389)) Then
                    y = -3
                End If


                ' Three ladders at x 208–235, 297–326 and 254–284 lower y by 2 per call, matching
                ' Objetos's ESCALERA boxes for room 16.
                If (x >= 208) And (x <= 235) And (y >= 24) And (y <= 108) Then
                    y = y - 2
                End If


                If (x >= 297) And (x <= 326) And (y <= 16) And (y >= -64) Then
                    y = y - 2
                End If

                If (x >= 254) And (x <= 284) And (y <= -75) And (y >= -146) Then
                    y = y - 2
                End If

            Case "17"
                ' Room 17 has many surfaces and five ladders. Each ladder's y range here is
                ' slightly wider than the matching ESCALERA box in Objetos.
                If x <= 95 And y >= 97 And y <= 107 Then
                    y = 97
                End If
                If x >= 63 And x <= 467 And y >= 127 Then
                    y = 127
                End If
                If x >= 468 And y >= 95 And y <= 106 Then
                    y = 95
                End If
                If x <= 412 And x >= 307 And y >= 5 And y <= 10 Then
                    y = 5
                End If
                If x <= 257 And x >= 146 And y >= 5 And y <= 10 Then
                    y = 5
                End If
                If x <= 77 And y >= 5 And y <= 10 Then
                    y = 5
                End If
                If x <= 455 And y >= -96 And y <= -85 Then
                    y = -96
                End If
                If x >= 513 And y >= -130 And y <= -127 Then
                    y = -130
                End If
                If x >= 428 And x <= 461 And y >= -147 And y <= -140 Then
                    y = -147
                End If
                If x >= 454 And x <= 486 And y >= -16 And y <= -6 Then
                    y = -16
                End If
                If x >= 344 And x <= 380 And y <= 99 And y >= 11 Then
                    y = y - 2
                End If
                If x >= -4 And x <= 34 And y <= -5 And y >= -45 Then
                    y = y - 2
                End If
                If x >= -4 And x <= 34 And y >= -203 And y <= -120 Then
                    ' This ladder runs down to y -203, while Objetos reports ESCALERA only down to
                    ' -170, so below -170 the position keeps moving but is no longer labelled.
                    y = y - 2
                End If
                If x >= 374 And y <= -39 And y >= -97 And x <= 415 Then
                    y = y - 2
                End If
                If x >= 543 And x <= 573 And y >= -128 And y <= 89 Then
                    y = y - 2
                End If
                If ((x >= 45) And (x <= 371)) And ((y >= -47) And (y <= -43)) Then
                    y = -47
                End If
                'Barra HIPER
                If ((y <= -47) And (y >= -57) And (x <= 362)) Then
                    ' Together with the rule above, any y from -57 to -43 at x 45 to 362 becomes
                    ' -47. Objetos reports BARRA for x 45–362 at y -47 to -35.
                    y = -47
                End If
                'Tornillo azul
                If ((x >= 48) And (x <= 459)) And ((y <= -165) And (y >= -169)) Then
                    ' y from -169 to -165 over x 48 to 459 becomes -169, the same box Objetos
                    ' calls BARRA.
                    y = -169
                End If


                If y <= -174 And y >= -184 Then
                    ' Any y from -184 to -174 becomes -174 at every x. The ladder at x -4 to 34
                    ' subtracts 2 before this runs, so y there settles at -174.
                    y = -174
                End If

            Case "18"
                ' Rooms 18 to 20 only cap y at 95, and room 18 adds one surface at -79 for x <=
                ' 100.
                If y >= 95 Then : y = 95
                End If
                If y >= -79 And y <= -70 And x <= 100 Then
                    y = -79
                End If

            Case "19"
                If y >= 95 Then : y = 95
                End If

            Case "20"
                If y >= 95 Then : y = 95
                End If

        End Select


        Return (y)

    End Function
    '*
    Public Function Objetos(ByVal numero As Short, ByVal x As Short, ByVal y As Short)

        ' Names the zone the position falls in for the given room by assigning to the function's
        ' own name. Tests run in order and the last match wins, so a later hazard box overrides an
        ' earlier one. The label is upper-cased on return, so Escalera and Farolillo from rooms 1
        ' and 2 come back as ESCALERA and FAROLILLO. Rooms 6, 13 to 15 and 18 to 20 have no case,
        ' so no label is assigned for them.
        Select Case numero
            Case "1"
                If (x > 259) And (x < 309) And (y < 100) And (y > -66) Then
                    Objetos = "Escalera"
                End If
                If (x > 378) And (x < 405) And (y > 90) And (y < 95) Then
                    ' The lantern zone is only a y band of 91 to 94 at x 379 to 404.
                    Objetos = "Farolillo"

                End If
            Case "2"
                If (x > 259) And (x < 309) And (y < 100) And (y > -66) Then
                    Objetos = "Escalera"
                End If
                If (x > 378) And (x < 405) And (y > 90) And (y < 95) Then
                    Objetos = "Farolillo"
                End If
            Case "3"
                If (x > 240) And (x < 290) And (y < 100) And (y > -66) Then
                    Objetos = "ESCALERA"
                End If
            Case "4"
                If x > 513 And x < 551 And y > -180 Then
                    Objetos = "ENERGIA"
                End If
            Case "5"
                ' ENERGIA covers the x 266 to 306 column at every y. The PINCHOS box for y >= 82
                ' and x 245 to 329 comes later, so x = 280, y = 90 yields PINCHOS.
                If x >= 266 And x <= 306 Then
                    Objetos = "ENERGIA"
                End If
                If x >= 456 And y >= -147 And y <= 59 And x <= 489 Then
                    Objetos = "ESCALERA"
                End If
                If x >= 78 And y >= -132 And y <= 59 And x <= 115 Then
                    Objetos = "ESCALERA"
                End If


                If (y >= 82) And (x < 330) And (x > 244) Then
                    Objetos = "PINCHOS"
                End If
                If (y <= -15) And (y >= -83) And (x < 361) And (x > 309) Then
                    Objetos = "PINCHOS"
                End If
                If (y <= -15) And (y >= -83) And (x < 270) And (x > 209) Then
                    Objetos = "PINCHOS"
                End If
                If (y <= -142) And (x > 230) And (x < 360) Then
                    Objetos = "PINCHOS"
                End If
                If (y >= 58) And (x <= 188) And (x > 140) Then
                    Objetos = "PINCHOS"
                End If

            Case "7"
                If x > 2 And x < 48 And y > -128 Then
                    Objetos = "ENERGIA"
                End If
                ' The two columns at x 247–290 and 304–343 are ENERGIA down to y -210 and PINCHOS
                ' below it. Suelo settles the first column at -226, which falls in the PINCHOS
                ' part.
                If x > 246 And x < 291 And y >= -210 Then
                    Objetos = "ENERGIA"
                End If
                If x > 303 And x < 344 And y >= -210 Then
                    Objetos = "ENERGIA"
                End If
                If x > 543 And x < 576 And y > -128 Then
                    Objetos = "ENERGIA"
                End If


                If (y > 4) And (y < 70) And (x > 38) And (x < 74) Then
                    Objetos = "PINCHOS"
                End If
                If (y < -103) And (x > 92) And (x < 173) Then
                    Objetos = "PINCHOS"
                End If
                If (y >= -46) And (y <= 8) And (x >= 76) And (x <= 126) Then
                    Objetos = "PINCHOS"
                End If
                If (y < -161) And (x >= 200) And (x <= 236) Then
                    Objetos = "PINCHOS"
                End If
                If (y < -161) And (x >= 343) And (x <= 373) Then
                    Objetos = "PINCHOS"
                End If
                If x > 246 And x < 291 And y < -210 Then
                    Objetos = "PINCHOS"
                End If
                If x > 303 And x < 344 And y < -210 Then
                    Objetos = "PINCHOS"
                End If
                If (y >= -69) And (y <= -5) And (x >= 214) And (x <= 255) Then
                    Objetos = "PINCHOS"
                End If
                If (y >= -69) And (y <= -5) And (x >= 331) And (x <= 372) Then
                    Objetos = "PINCHOS"
                End If
                If (y >= 100) And (x >= 97) And (x <= 158) Then
                    Objetos = "PINCHOS"
                End If
                If (y >= 100) And (x >= 230) And (x <= 352) Then
                    Objetos = "PINCHOS"
                End If
                If (y >= 100) And (x >= 416) And (x <= 479) Then
                    Objetos = "PINCHOS"
                End If
                If (y >= 35) And (y <= 73) And (x >= 500) And (x <= 547) Then
                    Objetos = "PINCHOS"
                End If

            Case "8"
                If x > 543 And x < 576 And y > -208 Then
                    Objetos = "ENERGIA"
                End If
                If x > 368 And x < 397 And y >= -75 And y <= 8 Then
                    Objetos = "ENERGIA"
                End If
                If x > 415 And x < 454 And y >= -113 And y <= 8 Then
                    Objetos = "ENERGIA"
                End If
                If x > 20 And x < 65 And y >= -70 And y <= 21 Then
                    Objetos = "ENERGIA"
                End If
                If x > 76 And x < 116 And y >= -105 And y <= 21 Then
                    Objetos = "ENERGIA"
                End If
                If x > 124 And x < 164 And y >= -154 And y <= 21 Then
                    Objetos = "ENERGIA"
                End If

                If x >= 470 And x <= 503 And y >= -163 And y <= -14 Then
                    Objetos = "ESCALERA"
                End If

                ' These hazard boxes overlap the earlier energy columns. For example, x = 100, y =
                ' 0 first matches ENERGIA and then PINCHOS, so it returns PINCHOS.
                If (y >= -25) And (y <= 14) And (x >= 83) And (x <= 152) Then
                    Objetos = "PINCHOS"
                End If
                If (y >= -61) And (y <= 14) And (x >= 107) And (x <= 143) Then
                    Objetos = "PINCHOS"
                End If
                If (y >= -88) And (y <= 14) And (x >= 129) And (x <= 165) Then
                    Objetos = "PINCHOS"
                End If
                If (y >= -90) And (y <= -44) And (x >= 129) And (x <= 227) Then
                    Objetos = "PINCHOS"
                End If
                If (y >= -17) And (y <= 25) And (x >= 428) And (x <= 468) Then
                    Objetos = "PINCHOS"
                End If
                If (y >= -90) And (y <= -30) And (x >= 504) And (x <= 543) Then
                    Objetos = "PINCHOS"
                End If

            Case "9"
                If x > 543 And x < 576 And y > -175 Then
                    Objetos = "ENERGIA"
                End If
                If x >= 28 And x <= 48 And y <= 102 And y >= -28 Then
                    Objetos = "ESCALERA"
                End If
                ' The whole lower right of room 9, y <= -150 and x >= 450, is a hazard.
                If y <= -150 And x >= 450 Then
                    Objetos = "PINCHOS"
                End If

            Case "10"
                If x >= 38 And x <= 74 And y <= 102 And y >= -61 Then
                    Objetos = "ESCALERA"
                End If
                If x >= 462 And x <= 496 And y <= 102 And y >= -61 Then
                    Objetos = "ESCALERA"
                End If
                ' Hazard floor along y >= 100 between the two ladders, from x 95 to 420.
                If y >= 100 And x > 94 And x <= 420 Then
                    Objetos = "PINCHOS"
                End If

            Case "11"
                If x >= 62 And x <= 90 And y <= 110 And y >= -68 Then
                    Objetos = "ESCALERA"
                End If

            Case "12"
                If x >= 32 And x <= 55 And y <= 120 Then
                    Objetos = "ESCALERA"
                End If
                '*
                If (x >= 138) And (x < 168) And (y <= 102) And (y >= 5) Then
                    Objetos = "ESCALERA"
                End If
                If (x >= 274) And (x < 314) And (y <= 102) And (y >= 5) Then
                    Objetos = "ESCALERA"
                End If
                If (x >= 426) And (x < 466) And (y <= 102) And (y >= 5) Then
                    Objetos = "ESCALERA"
                End If

                ' Three hazard strips: along the bottom (y below -141), and two near the right
                ' edge at different heights.
                If y < -141 And x >= 30 And x <= 382 Then
                    Objetos = "PINCHOS"
                End If
                If y > -106 And y < -16 And x >= 527 And x <= 554 Then
                    Objetos = "PINCHOS"
                End If
                If y > 29 And y < 119 And x >= 535 Then
                    Objetos = "PINCHOS"
                End If

            Case "16"
                ' These three ladder boxes match Suelo's -2 zones for room 16 exactly.
                If x >= 208 And x <= 235 And y >= 24 And y <= 108 Then
                    Objetos = "ESCALERA"
                End If
                If x >= 297 And x <= 326 And y <= 16 And y >= -64 Then
                    Objetos = "ESCALERA"
                End If
                If x >= 254 And x <= 284 And y <= -75 And y >= -146 Then
                    Objetos = "ESCALERA"
                End If

            Case "17"

                If x >= 344 And x <= 380 And y >= 11 And y <= 99 Then
                    Objetos = "ESCALERA"
                End If

                If x >= -4 And x <= 31 And y <= -5 And y >= -45 Then
                    Objetos = "ESCALERA"
                End If
                If x >= -4 And x <= 31 And y >= -170 And y <= -120 Then
                    Objetos = "ESCALERA"
                End If
                If x >= 374 And y <= -39 And y >= -97 And x <= 415 Then
                    Objetos = "ESCALERA"
                End If
                If x >= 543 And x <= 573 And y >= -124 And y <= 89 Then
                    Objetos = "ESCALERA"
                End If
                'Barra Hiper
                If ((x >= 45) And (x <= 362)) And ((y >= -47) And (y <= -35)) Then
                    ' Two BARRA boxes match the surfaces Suelo snaps to -47 and -169 in room 17.
                    Objetos = "BARRA"
                End If
                If ((x >= 48) And (x <= 459)) And ((y <= -165) And (y >= -169)) Then
                    Objetos = "BARRA"
                End If

        End Select

        Return (UCase(Objetos))
    End Function
End Module
