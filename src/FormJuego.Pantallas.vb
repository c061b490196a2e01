' Builds and switches the game's screens. NuevaPantalla loads the scenery for a screen number and
' places Bruce, the ninja and the sumo, often depending on which screen was left. On the first
' pass through a screen it also calls IniciarFarolas, which adds that screen's lanterns through
' MyControlArray.AddFarolilla. SFASE is the shared state that gates this: a screen's case creates
' lanterns only while SFASE equals its number, then moves SFASE on. After the per-screen block,
' the final positions are copied into the PosX/PosY fields, the moving objects are set up and
' ActivarFarolas runs. The rest plays sounds by number, keeps the lives and their icons in step,
' and loads and disposes images.
Partial Public Class FormJuego
    Inherits System.Windows.Forms.Form

#Region "Control Array para las farolas"
    ''' <summary>
    ''' A lantern: a picture on a Decorado box whose Image the timers change.
    ''' </summary>
    Public Class Farolas
        Inherits PictureBox

        ''' <summary>
        ''' AutoSize lets the box take the size of whatever Image is given to it later, so lanterns
        ''' need no fixed size. The transparent background lets the Decorado box's picture show
        ''' around the lamp.
        ''' </summary>
        Public Sub New()
            SizeMode = PictureBoxSizeMode.AutoSize
            BackColor = Color.Transparent
        End Sub
    End Class

    ''' <summary>
    ''' The lanterns of the screens, each shown on its Decorado box. Left and Top are the position in
    ''' the box. AccessibleName holds the box's own offset in Bruce's coordinates, 40 per box; boxes 17
    ''' to 32 form the row 174 px above and add 2000 to mark it. AccessibleDescription holds the last
    ''' argument: the screen of a lantern, the kind of a moving object.
    ''' </summary>
    Public Class AddFarolas
        Inherits System.Collections.CollectionBase

        ''' <summary>
        ''' The form is the one that shows the boxes; nothing of it is read, since its controls do not
        ''' exist yet.
        ''' </summary>
        Public Sub New(ByVal formulario As Form)
        End Sub

        ''' <summary>
        ''' Each lantern is a new Farolas, so it sizes itself to its image; all placement is done by
        ''' Poner.
        ''' </summary>
        Public Sub AddFarolilla(ByVal x As Short, ByVal y As Short, ByVal decorado As PictureBox, ByVal formulario As Form, ByVal visible As Boolean, ByVal numero As Short, ByVal descripcion As Short)
            Poner(New Farolas(), x, y, decorado, visible, numero, descripcion)
        End Sub

        ''' <summary>
        ''' This is the one place where lanterns and moving objects are positioned, tagged and
        ''' registered, so both kinds share the same AccessibleName and AccessibleDescription
        ''' encoding.
        ''' </summary>
        Protected Sub Poner(ByVal control As PictureBox, ByVal x As Short, ByVal y As Short, ByVal decorado As PictureBox, ByVal visible As Boolean, ByVal numero As Short, ByVal descripcion As Short)
            ' Left and Top are relative to decorado, because the control is added to decorado's
            ' Controls below, not to the form.
            control.Left = x
            control.Top = y
            control.Visible = visible
            ' Worked values: numero 2 gives 40 and numero 16 gives 600. Numero 17 gives 2000 and
            ' numero 29 gives 2000 + 40 * 12 = 2480. The Integer result is stored in a String
            ' property, so readers get it back as text.
            control.AccessibleName = If(numero > 16, 2000 + 40 * (numero - 17), 40 * (numero - 1))
            control.AccessibleDescription = descripcion
            ' A control belongs to one parent, so this is what makes the lantern draw inside that
            ' box and move with it.
            decorado.Controls.Add(control)
            ' The same control is also kept here, so Item and contador reach every lantern or
            ' object in the order it was added, whatever box it sits in.
            List.Add(control)
        End Sub

        ''' <summary>
        ''' The index counts across all boxes in insertion order, starting at 0. An index outside 0
        ''' to Count - 1 throws ArgumentOutOfRangeException from the underlying list.
        ''' </summary>
        Default Public ReadOnly Property Item(ByVal indice As Integer) As PictureBox
            Get
                Return CType(List.Item(indice), PictureBox)
            End Get
        End Property

        ''' <summary>
        ''' Returns the number of controls added so far; nothing is ever removed here, so the count
        ''' only grows.
        ''' </summary>
        Public Function contador() As Integer
            Return Count
        End Function
    End Class

    ''' <summary>
    ''' The moving objects of a screen (birds, lasers, fires, the bridge), placed as the lanterns are.
    ''' The callers set each one's BackgroundImage.
    ''' </summary>
    Public Class ObjetosMovi
        Inherits AddFarolas

        ''' <summary>
        ''' The form is only passed on to the base constructor.
        ''' </summary>
        Public Sub New(ByVal formulario As Form)
            MyBase.New(formulario)
        End Sub

        ''' <summary>
        ''' Unlike a lantern, an object keeps a fixed 40 by 24 box rather than sizing itself to an
        ''' image. The tipo value ends up in AccessibleDescription.
        ''' </summary>
        Public Sub AddObjeto(ByVal x As Short, ByVal y As Short, ByVal decorado As PictureBox, ByVal formulario As Form, ByVal visible As Boolean, ByVal numero As Short, ByVal tipo As Short)
            Dim objeto As New PictureBox()
            objeto.Size = New Size(40, 24)
            objeto.BackColor = Color.Transparent
            Poner(objeto, x, y, decorado, visible, numero, tipo)
        End Sub
    End Class
#End Region

    ''' <summary>
    ''' SFases is matched against string labels. With a Short selector they compare as the numbers
    ''' they spell, so 10 matches "10". Numbers with no case (2, 3, 15, 17 and anything above 16)
    ''' add nothing.
    ''' </summary>
    Private Sub IniciarFarolas(ByVal SFases As Short)

        Select Case SFases
            ' Screen 1 registers lanterns for three groups at once. The last argument is 1, 2 or
            ' 3, and only the group of 1 starts visible. That is why screens 2 and 3 have no case
            ' here and why NuevaPantalla moves SFASE from 1 straight to 4.
            Case "1"
                'FARO1
                MyControlArray.AddFarolilla(0, 90, Decorado2, Me, True, 2, 1)
                MyControlArray.AddFarolilla(10, 90, Decorado11, Me, True, 11, 1)
                MyControlArray.AddFarolilla(10, 90, Decorado12, Me, True, 12, 1)
                MyControlArray.AddFarolilla(23, 2, Decorado13, Me, True, 13, 1)
                MyControlArray.AddFarolilla(0, 90, Decorado16, Me, True, 16, 1)
                ' Decorado16 gets two lanterns, one at the bottom and one at the top of the same
                ' box.
                MyControlArray.AddFarolilla(0, 0, Decorado16, Me, True, 16, 1)

                'FARO2
                MyControlArray.AddFarolilla(23, 90, Decorado3, Me, False, 3, 2)
                MyControlArray.AddFarolilla(0, 2, Decorado4, Me, False, 4, 2)
                MyControlArray.AddFarolilla(23, 90, Decorado6, Me, False, 6, 2)
                MyControlArray.AddFarolilla(0, 90, Decorado11, Me, False, 11, 2)
                MyControlArray.AddFarolilla(10, 2, Decorado13, Me, False, 13, 2)
                MyControlArray.AddFarolilla(0, 90, Decorado14, Me, False, 14, 2)

                'FARO3
                MyControlArray.AddFarolilla(0, 90, Decorado3, Me, False, 3, 3)
                MyControlArray.AddFarolilla(23, 2, Decorado3, Me, False, 3, 3)
                MyControlArray.AddFarolilla(23, 90, Decorado4, Me, False, 4, 3)
                MyControlArray.AddFarolilla(8, 90, Decorado6, Me, False, 6, 3)
                MyControlArray.AddFarolilla(0, 90, Decorado10, Me, False, 10, 3)
                MyControlArray.AddFarolilla(5, 2, Decorado10, Me, False, 10, 3)
                MyControlArray.AddFarolilla(5, 2, Decorado11, Me, False, 11, 3)
                MyControlArray.AddFarolilla(15, 90, Decorado11, Me, False, 11, 3)
                MyControlArray.AddFarolilla(23, 155, Decorado20, Me, False, 20, 3)
                MyControlArray.AddFarolilla(0, 155, Decorado29, Me, False, 29, 3)
            Case "4" 'FARO1
                ' These boxes are numbered 17 and above, so their AccessibleName carries the 2000
                ' mark. Box 17 gives 2000 and box 32 gives 2600.
                MyControlArray.AddFarolilla(12, 47, Decorado17, Me, True, 17, 4)
                MyControlArray.AddFarolilla(23, 47, Decorado18, Me, True, 18, 4)
                MyControlArray.AddFarolilla(12, 40, Decorado26, Me, True, 26, 4)
                MyControlArray.AddFarolilla(12, 47, Decorado29, Me, True, 29, 4)
                MyControlArray.AddFarolilla(12, 35, Decorado32, Me, True, 32, 4)
                MyControlArray.AddFarolilla(5, 135, Decorado29, Me, True, 29, 4)

                MyControlArray.AddFarolilla(23, 78, Decorado1, Me, True, 1, 4)
                MyControlArray.AddFarolilla(23, 104, Decorado12, Me, True, 12, 4)
                MyControlArray.AddFarolilla(24, 76, Decorado10, Me, True, 10, 4)
                MyControlArray.AddFarolilla(5, 78, Decorado9, Me, True, 9, 4)
            Case "5"
                MyControlArray.AddFarolilla(23, 38, Decorado21, Me, True, 21, 5)
                MyControlArray.AddFarolilla(0, 36, Decorado28, Me, True, 28, 5)
            Case "6"
                MyControlArray.AddFarolilla(2, 8, Decorado18, Me, True, 18, 6)
                MyControlArray.AddFarolilla(2, 8, Decorado23, Me, True, 23, 6)
                MyControlArray.AddFarolilla(18, 8, Decorado22, Me, True, 22, 6)
                MyControlArray.AddFarolilla(0, 8, Decorado25, Me, True, 25, 6)
                MyControlArray.AddFarolilla(23, 8, Decorado25, Me, True, 25, 6)

                MyControlArray.AddFarolilla(3, 109, Decorado22, Me, True, 22, 6)
                MyControlArray.AddFarolilla(24, 109, Decorado22, Me, True, 22, 6)
                MyControlArray.AddFarolilla(2, 109, Decorado30, Me, True, 30, 6)
                MyControlArray.AddFarolilla(24, 109, Decorado29, Me, True, 29, 6)
                MyControlArray.AddFarolilla(10, 109, Decorado18, Me, True, 18, 6)
                MyControlArray.AddFarolilla(0, 129, Decorado18, Me, True, 18, 6)

                MyControlArray.AddFarolilla(0, 65, Decorado2, Me, True, 2, 6)
            Case "7"
                MyControlArray.AddFarolilla(5, 75, Decorado1, Me, True, 1, 7)
                MyControlArray.AddFarolilla(8, 18, Decorado14, Me, True, 14, 7)
                MyControlArray.AddFarolilla(15, 0, Decorado6, Me, True, 6, 7)
                MyControlArray.AddFarolilla(0, 49, Decorado23, Me, True, 23, 7)
                MyControlArray.AddFarolilla(0, 49, Decorado27, Me, True, 27, 7)
            Case "8"
                MyControlArray.AddFarolilla(0, 93, Decorado11, Me, True, 11, 8)
                MyControlArray.AddFarolilla(21, 93, Decorado11, Me, True, 11, 8)
                MyControlArray.AddFarolilla(0, 103, Decorado12, Me, True, 12, 8)
                MyControlArray.AddFarolilla(21, 103, Decorado12, Me, True, 12, 8)

                'FARO2
                MyControlArray.AddFarolilla(23, 4, Decorado6, Me, True, 6, 8)
                MyControlArray.AddFarolilla(15, 0, Decorado29, Me, True, 29, 8)
                MyControlArray.AddFarolilla(10, 103, Decorado14, Me, True, 14, 8)
            Case "9"
                MyControlArray.AddFarolilla(16, 85, Decorado5, Me, True, 5, 9)
                MyControlArray.AddFarolilla(14, 84, Decorado12, Me, True, 12, 9)
                MyControlArray.AddFarolilla(4, 75, Decorado8, Me, True, 8, 9)
                MyControlArray.AddFarolilla(5, 75, Decorado9, Me, True, 9, 9)
                MyControlArray.AddFarolilla(15, 125, Decorado22, Me, True, 22, 9)
                MyControlArray.AddFarolilla(23, 125, Decorado26, Me, True, 26, 9)
                ' The negative x puts this lamp 2 px past the left edge of Decorado29, which clips
                ' that part of it.
                MyControlArray.AddFarolilla(-2, 100, Decorado29, Me, True, 29, 9)
            Case "10"
                MyControlArray.AddFarolilla(0, 100, Decorado15, Me, True, 15, 10)
            Case "11"
                MyControlArray.AddFarolilla(15, 100, Decorado14, Me, True, 14, 11)
                MyControlArray.AddFarolilla(15, 5, Decorado15, Me, True, 15, 11)
                MyControlArray.AddFarolilla(23, 65, Decorado17, Me, True, 17, 11)
            Case "12"
                MyControlArray.AddFarolilla(0, 25, Decorado27, Me, True, 27, 12)
                MyControlArray.AddFarolilla(23, 25, Decorado27, Me, True, 27, 12)
                MyControlArray.AddFarolilla(10, 70, Decorado4, Me, True, 4, 12)
            Case "13"
                MyControlArray.AddFarolilla(15, 75, Decorado29, Me, True, 29, 13)
                MyControlArray.AddFarolilla(15, 0, Decorado2, Me, True, 2, 13)
                MyControlArray.AddFarolilla(15, 100, Decorado16, Me, True, 16, 13)
                MyControlArray.AddFarolilla(15, 120, Decorado16, Me, True, 16, 13)
            Case "14"
                MyControlArray.AddFarolilla(15, 0, Decorado6, Me, True, 6, 14)
                MyControlArray.AddFarolilla(15, 93, Decorado5, Me, True, 5, 14)
                MyControlArray.AddFarolilla(15, 0, Decorado12, Me, True, 12, 14)
                MyControlArray.AddFarolilla(15, 93, Decorado13, Me, True, 13, 14)
            Case "16"
                MyControlArray.AddFarolilla(15, 73, Decorado15, Me, True, 15, 16)
                MyControlArray.AddFarolilla(15, 0, Decorado8, Me, True, 8, 16)
                MyControlArray.AddFarolilla(15, 80, Decorado21, Me, True, 21, 16)
                MyControlArray.AddFarolilla(15, 80, Decorado27, Me, True, 27, 16)
                MyControlArray.AddFarolilla(15, 0, Decorado23, Me, True, 23, 16)
                MyControlArray.AddFarolilla(15, 0, Decorado25, Me, True, 25, 16)
        End Select
    End Sub
    ''' <summary>
    ''' LBruceNueva is Bruce's horizontal entry point. Moving to a higher screen enters at -30 on
    ''' the left; moving to a lower or the same screen enters at 614 on the right. Example: from
    ''' screen 3 to 4 gives -30, and from 5 to 4 gives 614.
    ''' </summary>
    Private Sub NuevaPantalla(ByVal Numero As Short)
        Dim LBruceNueva As Short
        ' FASE is overwritten below, so the screen being left is saved first; many cases place
        ' Bruce by it.
        Dim FaseAnterior As Short = FASE
        If FASE < Numero Then
            LBruceNueva = -30
        Else
            LBruceNueva = 614
        End If

        FASE = Numero
        FaseSalida = 0
        ' The enemies are reset before the per-screen block; each case resets them again after its
        ' cargarFase and then sets their positions.
        Call IniciarNinja()
        Call IniciarSumo()

        Select Case FASE
            Case 1
                ' Screen 1's lanterns are created only when the previous FASE was also 1. SFASE
                ' then jumps to 4, because case "1" of IniciarFarolas has already covered screens
                ' 2 and 3.
                If FaseAnterior = 1 Then
                    SFASE = 1
                    If SFASE = 1 Then IniciarFarolas(FASE)
                    SFASE = 4
                End If
                cargarFase(Fase1)
                Call IniciarSumo()
                Call IniciarNinja()
                ' Only Lbruce is set for the direction. Tbruce keeps the height Bruce had on the
                ' screen he left, unless a branch below overrides it.
                Lbruce = LBruceNueva
                Tninja = -80
                Lninja = 570
                Tsumo = -80
                Lsumo = 620
                SumoResucitar = 300
                SumoMuerto = True
                ' Arriving from screen 4 ignores the direction rule. Bruce is placed at (42, -90),
                ' 500 points are added, GoActivo is turned on and song 1 starts.
                If FaseAnterior = 4 Then
                    Tbruce = -90
                    Lbruce = 42
                    GrabaPuntos = GrabaPuntos + 500
                    GoActivo = True
                    Call Canciones(1)
                End If
                BrucePosX = Lbruce
                BrucePosY = Tbruce

            Case 2
                cargarFase(Fase2)
                Call IniciarSumo()
                Call IniciarNinja()
                Lbruce = LBruceNueva
                Lninja = 670
                Tninja = -75
                Lsumo = 650
                SumoResucitar = 300
                SumoMuerto = True
            Case 3
                cargarFase(Fase3)
                Call IniciarSumo()
                Call IniciarNinja()
                Lbruce = LBruceNueva
                Lninja = 670
                Tninja = -75
                Lsumo = 650
                SumoResucitar = 400
                SumoMuerto = True
            Case 4
                ' Lanterns for screen 4 are added only while SFASE is 4. It then becomes 5, so
                ' returning to screen 4 (for example 4, 5, 4) does not add them a second time.
                If SFASE = 4 Then
                    IniciarFarolas(FASE)
                End If
                If SFASE = 4 Then SFASE = 5
                GoActivo = False

                cargarFase(Fase4)

                Call IniciarSumo()
                Call IniciarNinja()
                Lbruce = LBruceNueva
                Lninja = 386
                Tninja = -110
                Lsumo = 130
                Tsumo = -110
                ' Coming from screen 2 sets SonarCancion, moves Bruce to (100, -190) and adds 500
                ' points.
                If FaseAnterior = 2 Then
                    SonarCancion = 2

                    Tbruce = -190
                    Lbruce = 100
                    GrabaPuntos = GrabaPuntos + 500
                End If
            Case 5
                If SFASE = 5 Then IniciarFarolas(FASE)
                If SFASE = 5 Then SFASE = 6

                cargarFase(Fase5)

                Call IniciarSumo()
                Call IniciarNinja()
                Lbruce = LBruceNueva
                Lninja = 500
                Tninja = 110
                Lsumo = 518
                Tsumo = -115
                ' These two lines overwrite the position just set, so screen 5 is always entered
                ' at (610, -110) whatever the direction.
                Tbruce = -110
                Lbruce = 610
            Case 6
                If SFASE = 6 Then IniciarFarolas(FASE)
                If SFASE = 6 Then SFASE = 7

                cargarFase(Fase6)

                Call IniciarSumo()
                Call IniciarNinja()
                Lbruce = LBruceNueva
                Lninja = 110
                Tninja = -130
                Lsumo = 110
                Tsumo = -130

                ' From screen 5 Bruce starts at (60, -200).
                If FaseAnterior = 5 Then
                    Tbruce = -200
                    Lbruce = 60
                End If
                SumoResucitar = 400
                ' From screen 7, a height above -120 is pulled down to -27. For example, -150
                ' becomes -27 while -100 is kept.
                If FaseAnterior = 7 Then
                    If Tbruce < -120 Then Tbruce = -27
                End If

            Case 7
                If SFASE = 7 Then IniciarFarolas(FASE)
                If SFASE = 7 Then SFASE = 8

                cargarFase(Fase7)

                Call IniciarSumo()
                Call IniciarNinja()
                Lbruce = LBruceNueva
                Lninja = 198
                Tninja = 16
                Lsumo = 424
                Tsumo = 16
                ' From screen 6, any negative height becomes -128, and heights of 0 or more are
                ' kept.
                If FaseAnterior = 6 Then
                    If Tbruce < 0 Then Tbruce = -128
                End If

            Case 8
                If SFASE = 8 Then IniciarFarolas(FASE)
                If SFASE = 8 Then SFASE = 9

                cargarFase(Fase8)

                Call IniciarSumo()
                Call IniciarNinja()
                Lbruce = LBruceNueva
                Lninja = 334
                Tninja = 4
                Lsumo = 195
                Tsumo = -165
            Case 9
                If SFASE = 9 Then IniciarFarolas(FASE)
                If SFASE = 9 Then SFASE = 10

                cargarFase(Fase9)

                Call IniciarSumo()
                Call IniciarNinja()
                Lninja = 498
                Tninja = 102
                Lsumo = 194
                Tsumo = -28
                ' From screen 8 the horizontal position is kept and only the height is set, to
                ' 130, with 1000 points added. Any other origin uses the direction rule.
                If FaseAnterior = 8 Then
                    Tbruce = 130
                    Lbruce = Lbruce
                    GrabaPuntos = GrabaPuntos + 1000
                Else
                    Lbruce = LBruceNueva

                End If
            Case 10
                If SFASE = 10 Then IniciarFarolas(FASE)
                If SFASE = 10 Then SFASE = 11
                GoActivo = False

                cargarFase(Fase10)

                Call IniciarSumo()
                Call IniciarNinja()
                Lbruce = LBruceNueva
                Lninja = 34
                Tninja = -62
                Lsumo = 700
                Tsumo = 120
            Case 11
                ' SFASE still advances past screens that IniciarFarolas has no case for, such as
                ' 15 and 17, so the gate keeps moving one screen at a time.
                If SFASE = 11 Then IniciarFarolas(FASE)
                If SFASE = 11 Then SFASE = 12
                SonarCancion = 3

                cargarFase(Fase11)

                Call IniciarSumo()
                Call IniciarNinja()
                Lbruce = LBruceNueva
                Lninja = 560
                Tninja = -75
                Lsumo = 568
                Tsumo = 24
                If FaseAnterior = 12 Then
                    Tbruce = -73
                End If
            Case 12
                If SFASE = 12 Then IniciarFarolas(FASE)
                If SFASE = 12 Then SFASE = 13

                cargarFase(Fase12)

                Call IniciarSumo()
                Call IniciarNinja()
                Lbruce = LBruceNueva
                Lninja = 122
                Tninja = -119
                Lsumo = 108
                Tsumo = 108
                ' Screen 12 has three entries. From 11 the horizontal position is kept at height
                ' 124. From 13 it is (444, 8) and from 14 it is (295, 8); any other origin falls
                ' back to the direction rule.
                If FaseAnterior = 11 Then
                    Tbruce = 124
                    Lbruce = Lbruce
                ElseIf FaseAnterior = 13 Then
                    Tbruce = 8
                    Lbruce = 444
                ElseIf FaseAnterior = 14 Then
                    Tbruce = 8
                    Lbruce = 295
                Else
                    Lbruce = LBruceNueva
                End If

            Case 13
                If SFASE = 13 Then IniciarFarolas(FASE)
                If SFASE = 13 Then SFASE = 14

                cargarFase(Fase13)

                Call IniciarSumo()
                Call IniciarNinja()
                Lbruce = LBruceNueva
                Lninja = -2
                Tninja = -74
                Lsumo = 466
                Tsumo = -74

                If FaseAnterior = 12 Then
                    Tbruce = -74
                    Lbruce = 38
                ElseIf FaseAnterior = 14 Then
                    ' From 14 the direction rule would give 614, so this forces the left edge
                    ' instead.
                    Lbruce = -30
                End If
            Case 14
                If SFASE = 14 Then IniciarFarolas(FASE)
                If SFASE = 14 Then SFASE = 15

                cargarFase(Fase14)

                Call IniciarSumo()
                Call IniciarNinja()
                Lninja = 96
                Lsumo = 96

                ' Screen 14 never applies LBruceNueva. From 12, a Bruce between 250 and 350
                ' inclusive enters at (-20, 120); any other Bruce enters at (38, -74). For
                ' example, Lbruce 300 takes the first branch and 400 the second.
                If FaseAnterior = 12 Then
                    If Lbruce >= 250 And Lbruce <= 350 Then
                        Lbruce = -20
                        Tbruce = 120
                    Else
                        Tbruce = -74
                        Lbruce = 38
                    End If
                End If
                ' From 13 Bruce enters at the right edge. From any other screen he keeps both
                ' coordinates.
                If FaseAnterior = 13 Then
                    Lbruce = 610
                End If

                ' Both enemies are put on Bruce's final row, so this must come after every branch
                ' that moves him.
                Tsumo = Tbruce
                Tninja = Tbruce
                SumoResucitar = 400
                SumoMuerto = True
            Case 15
                If SFASE = 15 Then IniciarFarolas(FASE)
                If SFASE = 15 Then SFASE = 16

                cargarFase(Fase15)

                Call IniciarSumo()
                Call IniciarNinja()
                Lbruce = LBruceNueva
                Lninja = 18
                Tninja = -40
                Lsumo = 700
                Tsumo = 120
                ' From screen 14 Bruce is placed at (610, -115) and 1500 points are added.
                If FaseAnterior = 14 Then
                    Lbruce = 610
                    Tbruce = -115
                    GrabaPuntos = GrabaPuntos + 1500
                End If
            Case 16

                If SFASE = 16 Then IniciarFarolas(FASE)
                If SFASE = 16 Then SFASE = 17

                cargarFase(Fase16)

                Call IniciarSumo()
                Call IniciarNinja()
                Lbruce = LBruceNueva
                Lninja = 556
                Tninja = 122
                Lsumo = 157
                Tsumo = 19

                BrucePosX = Lbruce
                BrucePosY = Tbruce
            Case 17
                If SFASE = 17 Then IniciarFarolas(FASE)
                If SFASE = 17 Then SFASE = 18

                cargarFase(Fase17)

                Call IniciarSumo()
                Call IniciarNinja()
                Lbruce = LBruceNueva
                Lninja = 416
                Tninja = 127
                Lsumo = 358
                Tsumo = -96

                ' From screen 16 only the height changes, to 97.
                If FaseAnterior = 16 Then
                    Tbruce = 97

                End If
            Case 18

                ' Screens 18 to 20 reuse the Fase17 scenery and place both enemies on row 95 near
                ' the right side.
                cargarFase(Fase17)

                Call IniciarSumo()
                Call IniciarNinja()
                Lbruce = LBruceNueva
                Lninja = 610
                Tninja = 95
                Lsumo = 600
                Tsumo = 95
            Case 19

                cargarFase(Fase17)

                Call IniciarSumo()
                Call IniciarNinja()
                Lbruce = LBruceNueva
                Lninja = 610
                Tninja = 95
                Lsumo = 600
                Tsumo = 95
            Case 20

                cargarFase(Fase17)

                Call IniciarSumo()
                Call IniciarNinja()
                Lbruce = LBruceNueva
                Lninja = 610
                Tninja = 95
                Lsumo = 600
                Tsumo = 95
            Case 21


                ' Screen 21 also loads Fase17 and puts all three figures at (500, 500).
                cargarFase(Fase17)

                Call IniciarSumo()
                Call IniciarNinja()
                Lbruce = 500
                Tbruce = 500
                Lninja = 500
                Tninja = 500
                Lsumo = 500
                Tsumo = 500
        End Select
        ' These copies run after the Select, so every case's last override is the one stored. For
        ' a number outside 1 to 21 no case runs, and the values from the previous screen are
        ' copied unchanged.
        BrucePosX = Lbruce
        BrucePosY = Tbruce
        SumoPosX = Lsumo
        SumoPosY = Tsumo
        NinjaPosX = Lninja
        NinjaPosY = Tninja
        TimeObjArray = 0
        ' Objects and lantern activation follow the lantern creation above, so lanterns added
        ' during this call already exist when ActivarFarolas runs.
        Call iniciarObjetos(FASE)
        ActivarFarolas()
        objetospintados = False
        ObjetosaPintar = 0
    End Sub

    ''' <summary>
    ''' Each call creates its own cSound. The paths are relative, so they resolve against the
    ''' process's current directory. Numbers outside 1 to 20 play nothing.
    ''' </summary>
    Private Sub playsonido(ByVal nsonido As Short)
        Dim SND As New cSound()
        Select Case nsonido
            Case 1
                SND.playSound("SONIDO\saltobruce.wav")
            Case 2
                SND.playSound("SONIDO\oh.wav")
            Case 3
                SND.playSound("SONIDO\respiro.wav")
            Case 4
                SND.playSound("SONIDO\gritosumo.wav")
            Case 5
                SND.playSound("SONIDO\sumobe.wav")
            Case 6
                SND.playSound("SONIDO\chicaup.wav")
            Case 7
                SND.playSound("SONIDO\salto.wav")
            Case 8
                SND.playSound("SONIDO\bruceih.wav")
            Case 9
                SND.playSound("SONIDO\energia.wav")
            Case 10
                SND.playSound("SONIDO\chica.wav")
            Case 11
                SND.playSound("SONIDO\laser.wav")
            Case 12
                SND.playSound("SONIDO\abrir.wav")
            Case 13
                SND.playSound("SONIDO\go.wav")
            Case 14
                SND.playSound("SONIDO\golpe.wav")
            Case 15
                SND.playSound("SONIDO\fuego.wav")
            Case 16
                SND.playSound("SONIDO\laser2.wav")
            Case 17
                SND.playSound("SONIDO\campana.wav")
            Case 18
                SND.playSound("SONIDO\vidaextra.wav")
            Case 19
                SND.playSound("SONIDO\teclas.wav")
            Case 20
                SND.playSound("SONIDO\finalko.wav")
        End Select

        ' Dropping the reference leaves the player object to the garbage collector.
        SND = Nothing
    End Sub


    ''' <summary>
    ''' Every frame leaves behind the sprite bitmaps that each read of an ImageList's Images makes;
    ''' collecting them frees the memory that they hold outside the managed heap.
    ''' </summary>
    Private Sub ReciclarMemoria()
        ' With no arguments this collects every generation and blocks until it is done, so it
        ' costs time on each call.
        GC.Collect()
    End Sub

    ''' <summary>
    ''' A copy of the picture in the file at ruta; the image read from the file is disposed at once,
    ''' so that the file is not held open.
    ''' </summary>
    Private Function CargarImagen(ByVal ruta As String) As Bitmap
        ' False skips the colour management embedded in the file. A missing file throws
        ' FileNotFoundException.
        Using imagen As Image = Image.FromFile(ruta, False)
            ' The copy holds its own pixels, and the Using still disposes the image read from the
            ' file after the Return value is built.
            Return New Bitmap(imagen)
        End Using
    End Function

    ''' <summary>
    ''' Puts nueva in destino and disposes the image that it replaces, unless that is the same image
    ''' or the tile's host image, which the next frame starts from again.
    ''' </summary>
    Private Sub Reemplazar(ByRef destino As Image, ByVal nueva As Image, ByVal host As Image)
        ' destino is ByRef, so the caller's variable receives the new image. If destino is Nothing
        ' and neither nueva nor host is Nothing, the Dispose call raises NullReferenceException.
        Dim anterior As Image = destino
        destino = nueva
        If anterior IsNot nueva And anterior IsNot host Then anterior.Dispose()
    End Sub
    ''' <summary>
    ''' Returns True when the lost life was the last one. The last loaded screen is reloaded in both
    ''' cases, before that check.
    ''' </summary>
    Private Function RestarVida() As Boolean
        Vidas = Vidas - 1
        ImagenesVidas()
        cargarFase(ultimaFaseCargada)
        ' Example: with 1 life, Vidas becomes 0, every icon is hidden and True is returned. With 3
        ' lives, Vidas becomes 2, the last song restarts and BruceResucitado is raised.
        If Vidas <= 0 Then
            Return True
        Else
            Canciones(UltCancion)
            BruceResucitado = True
            Return False
        End If

    End Function
    ''' <summary>
    ''' Icon N is shown exactly when Vidas is at least N + 1, so the icons count the lives beyond
    ''' the current one. The hide test (Vidas &lt;= N) and show test (Vidas &gt;= N + 1) never both
    ''' hold for an icon. Example: Vidas 3 shows vida1 and vida2 and hides vida3 to vida7; 8 or more
    ''' shows all seven.
    ''' </summary>
    Private Sub ImagenesVidas()
        If Vidas <= 7 Then vida7.Visible = False
        If Vidas <= 6 Then vida6.Visible = False
        If Vidas <= 5 Then vida5.Visible = False
        If Vidas <= 4 Then vida4.Visible = False
        If Vidas <= 3 Then vida3.Visible = False
        If Vidas <= 2 Then vida2.Visible = False
        If Vidas <= 1 Then vida1.Visible = False
        If Vidas >= 8 Then vida7.Visible = True
        If Vidas >= 7 Then vida6.Visible = True
        If Vidas >= 6 Then vida5.Visible = True
        If Vidas >= 5 Then vida4.Visible = True
        If Vidas >= 4 Then vida3.Visible = True
        If Vidas >= 3 Then vida2.Visible = True
        If Vidas >= 2 Then vida1.Visible = True
    End Sub

    ''' <summary>
    ''' Vidas has no upper limit here, but the icons stop at seven. Sound 18 is the extra-life
    ''' sound.
    ''' </summary>
    Private Sub VidaExtra()
        miVidaExtra = True
        Vidas = Vidas + 1

        ImagenesVidas()
        playsonido(18)
    End Sub
End Class
''' <summary>
''' An exception that carries only a message.
''' </summary>
Public Class MediaException
    Inherits Exception
    Public Sub New(ByVal [Message] As String)
        MyBase.New([Message])
    End Sub

    ''' <summary>
    ''' StackTrace is Nothing until the exception has been thrown, and VB concatenates Nothing as an
    ''' empty string, so an unthrown instance ends in a trailing space.
    ''' </summary>
    Public Overrides Function ToString() As String
        Return "MediaException: " + MyBase.Message + " " + MyBase.StackTrace
    End Function
End Class
