' Paints sprites onto the background bitmaps of the level's PictureBoxes and runs the game logic
' tied to them. ObjetosFASES picks, from the level number and the FarolasCogidas counter, which
' walls and gates to draw with ObjetosParedes, which also pushes characters out of them. It also
' picks when to remove them through borrarpared, which sets a new FarolasCogidas and reloads the
' stage. The objetospintados flag and the ObjetosaPintar counter are shared by ObjetosParedes and
' ObjetosFinal so a level's pieces are painted only until the requested count is reached. The
' remaining functions compose animated overlays each call: the boss, the banner, the game-over
' text and the moving hazard.
Option Strict Off
Option Explicit On
Partial Public Class FormJuego
	Inherits System.Windows.Forms.Form
	'************************************************************************************************************
	'*************************************   DECORADOS   *********************************************************
	'************************************************************************************************************
	'*****************************************************
	'*              PINTAR OBJETOS FINAL                 *
	' *****************************************************
	' *     IMAGEN1 = IMAGEN A PINTAR                     *
	' *****************************************************
	Private Sub ObjetosFinal(ByVal imagen1 As String, ByVal posicionX As Short, ByVal posicionY As Short, ByVal OBJdeco1 As System.Windows.Forms.PictureBox, ByVal ObjetoPintado As Short, ByVal espejo As Boolean)
		'IMAGEN A PINTAR
		Dim direccionImagen1 As String

		' The objetospintados gate stops repeated calls from stacking the same sprite onto a
		' background that already contains it; once it is True, nothing is drawn until borrarpared
		' clears it.
		If Not objetospintados Then

			'CARGA LAS DIRECCIONES DE LAS IMAGENES
			direccionImagen1 = APPpath & "graficos/" & imagen1

			'CARGAR LAS IMAGENES NUEVAS

			Dim imagennueva1 As System.Drawing.Bitmap = CargarImagen(direccionImagen1)
			' Magenta pixels in the sprite become transparent, so only the shape itself covers the
			' background.
			imagennueva1.MakeTransparent(System.Drawing.Color.Magenta)
			' When espejo is True the sprite is flipped horizontally before drawing, so one file
			' serves both left- and right-facing pieces.
			If espejo Then
				imagennueva1.RotateFlip(System.Drawing.RotateFlipType.RotateNoneFlipX)
			End If

			' PASA LA IMAGEN EXISTENTE A BIT MAP
			'*************************************************
			Dim OBJimagenBITMAP1 As New System.Drawing.Bitmap(OBJdeco1.BackgroundImage)
			' The copied background also gets its magenta made transparent before the sprite is
			' drawn over it.
			OBJimagenBITMAP1.MakeTransparent(System.Drawing.Color.Magenta)
			Dim GO1 As Graphics
			GO1 = Graphics.FromImage(OBJimagenBITMAP1)
			' The sprite always goes at x 0 of the given PictureBox; posicionX does not affect
			' drawing here, so the horizontal place comes from which PictureBox is passed.
			GO1.DrawImage(imagennueva1, 0, posicionY)
			GO1.Dispose() : imagennueva1.Dispose()
			OBJdeco1.BackgroundImage = OBJimagenBITMAP1

			'*************************************************
			ObjetosaPintar = ObjetosaPintar + 1
			' ObjetoPintado is the count at which the gate closes; level 18 passes 8 on each of
			' its eight calls, so all eight pieces are painted before objetospintados turns True.
			If ObjetosaPintar >= ObjetoPintado Then objetospintados = True

		End If
	End Sub

	'*****************************************************
	'*              PINTAR BICHO FINAL                   *
	' *****************************************************
	Private Function BichoFinal(ByVal hostimagen As System.Drawing.Image, ByVal decoradoRefresco As System.Windows.Forms.PictureBox)
		' The body runs only in levels below 21.
		If FASE < 21 Then
			'CARGA LA DIRECCION DE LA IMAGENES

			ContBichoFinal = ContBichoFinal + 1
			' ContBichoFinal is incremented first, so it runs 1 to 30. Values 1–14 show in1.bmp
			' and 15–30 show in0.bmp, and at 30 it resets, so the next call shows 1 again. This
			' gives a two-frame animation.
			Dim imagen1 As String
			If ContBichoFinal >= 15 Then imagen1 = "in0.bmp"
			If ContBichoFinal < 15 Then imagen1 = "in1.bmp"
			If ContBichoFinal >= 30 Then ContBichoFinal = 0
			' imagen1 is always set by one of the two tests above, since every count is either
			' below 15 or at least 15.
			Dim direccionImagen1 As String = APPpath & "graficos/" & imagen1

			'CARGAR LAS IMAGENES NUEVAS
			Dim imagennueva1 As System.Drawing.Bitmap = CargarImagen(direccionImagen1)
			' Magenta in the boss sprite is made transparent so the host background shows around
			' it.
			imagennueva1.MakeTransparent(System.Drawing.Color.Magenta)

			' PASA LA IMAGEN EXISTENTE A BIT MAP
			Dim OBJimagenBITMAP1 As New System.Drawing.Bitmap(hostimagen)
			OBJimagenBITMAP1.MakeTransparent(System.Drawing.Color.Magenta)
			Dim GO1 As Graphics
			GO1 = Graphics.FromImage(OBJimagenBITMAP1)
			' The boss is drawn at its current offsets before they are updated below, so each
			' returned frame shows the position from the previous call.
			GO1.DrawImage(imagennueva1, 0 + Lbichofinal, 40 + Tbichofinal)
			GO1.Dispose() : imagennueva1.Dispose()


			' This is the entry phase. In levels 18 and 19, once Bruce reaches x 400 and SFASE is
			' not 19, the boss slides right 1 per call and stops at 100.
			If (FASE = 18 Or FASE = 19) And Lbruce >= 400 And SFASE <> 19 Then
				Lbichofinal = Lbichofinal + 1
				If Lbichofinal >= 100 Then Lbichofinal = 100
			Else

				' A hit needs Bruce between Lbichofinal+540 and +580 horizontally and between
				' Tbichofinal and +48 vertically while patada is set. KObichofinal is checked too,
				' so one kick takes only one life until the boss recovers.
				If Lbruce >= Lbichofinal + 540 And Lbruce <= Lbichofinal + 580 And Tbruce >= Tbichofinal And Tbruce <= Tbichofinal + 48 And patada And KObichofinal = False Then
					playsonido(14)
					VidaBichoFinal = VidaBichoFinal - 1
					KObichofinal = True
				End If

				' While knocked back with life left, the boss moves right 5 per call. The sound
				' plays in the 40–45 band, and the boss recovers at 60 or beyond once patada is
				' released. With no life left it sinks instead.
				If KObichofinal = True Then
					If VidaBichoFinal > 0 Then
						Lbichofinal = Lbichofinal + 5
						If Lbichofinal >= 40 And Lbichofinal <= 45 Then playsonido(20)
						If Lbichofinal >= 60 And patada = False Then KObichofinal = False
					Else
						' During the fall the sound plays each time the vertical offset lands on
						' one of these listed values, 30 through 110 in steps of 10.
						If Tbichofinal = 80 Or Tbichofinal = 90 Or Tbichofinal = 100 Or Tbichofinal = 110 Or Tbichofinal = 40 Or Tbichofinal = 30 Or Tbichofinal = 50 Or Tbichofinal = 60 Or Tbichofinal = 70 Then playsonido(20)
						Tbichofinal = Tbichofinal + 1
						' After 150 downward steps from its position, the boss is flagged dead
						' through BichoFinalMuerto.
						If Tbichofinal >= 150 Then BichoFinalMuerto = True
					End If
				Else
					' This is patrol. Vertically it bounces between 0 and 50. Horizontally,
					' Ltopebichofinal turns True at 0 or below and False at 10 or above, so the
					' boss sways roughly between 0 and 10.
					If Lbichofinal >= 10 Then Ltopebichofinal = False
					If Ttopebichofinal = True Then Tbichofinal = Tbichofinal + 1
					If Ttopebichofinal = False Then Tbichofinal = Tbichofinal - 1
					If Tbichofinal >= 50 Then Ttopebichofinal = False
					If Tbichofinal <= 0 Then Ttopebichofinal = True

					If Ltopebichofinal = True Then Lbichofinal = Lbichofinal + 1
					If Ltopebichofinal = False Then Lbichofinal = Lbichofinal - 1
					If Lbichofinal <= 0 Then Ltopebichofinal = True
				End If
			End If

			' The returned bitmap is a new composite. The host image passed in is left unchanged.
			Return OBJimagenBITMAP1
		End If
	End Function

	'*****************************************************
	'*              PINTAR OBJETOS EN PARED              *
	' *****************************************************
	' *     IMAGEN1 = IMAGEN A PINTAR                     *
	' *****************************************************
	Private Sub ObjetosParedes(ByVal imagen1 As String, ByVal posicionX As Short, ByVal posicionY As Short, ByVal OBJdeco1 As System.Windows.Forms.PictureBox, ByVal ObjetoPintado As Short)
		'IMAGEN A PINTAR
		Dim direccionImagen1 As String

		' The same drawing gate as ObjetosFinal applies, and it shares the same counter and flag.
		If Not objetospintados Then

			'CARGA LAS DIRECCIONES DE LAS IMAGENES
			direccionImagen1 = APPpath & "graficos/" & imagen1

			'CARGAR LAS IMAGENES NUEVAS

			Dim imagennueva1 As System.Drawing.Bitmap = CargarImagen(direccionImagen1)
			imagennueva1.MakeTransparent(System.Drawing.Color.Magenta)

			' PASA LA IMAGEN EXISTENTE A BIT MAP
			'*************************************************
			Dim OBJimagenBITMAP1 As New System.Drawing.Bitmap(OBJdeco1.BackgroundImage)
			OBJimagenBITMAP1.MakeTransparent(System.Drawing.Color.Magenta)
			Dim GO1 As Graphics
			GO1 = Graphics.FromImage(OBJimagenBITMAP1)
			' The sprite is drawn at the original posicionY; the adjustment below only affects the
			' collision test that follows.
			GO1.DrawImage(imagennueva1, 0, posicionY)
			GO1.Dispose() : imagennueva1.Dispose()
			OBJdeco1.BackgroundImage = OBJimagenBITMAP1

			'*************************************************
			ObjetosaPintar = ObjetosaPintar + 1
			If ObjetosaPintar >= ObjetoPintado Then objetospintados = True
		End If

		' Values above 16 refer to the second block of PictureBoxes. The column is brought back to
		' 0–16 and y is shifted by 174 for the collision test. For example, (31, 40) becomes (15,
		' -134), giving a wall edge at x 600.
		If posicionX > 16 Then
			posicionY = posicionY - 174
			posicionX = posicionX - 16
		End If

		' Each wall has two 10-pixel bands around x = posicionX*40. A character inside the right
		' band is snapped to edge-2, and one inside the left band is snapped to edge-50. Only
		' characters whose y lies within posicionY-40 to +90 are affected. For posicionX 9 and
		' posicionY 60, Bruce at x 350 and y 100 is moved to 358. This runs even when drawing is
		' gated off, so walls keep blocking every call.
		If Lbruce >= (posicionX * 40) - 12 And Lbruce <= (posicionX * 40) - 2 And Tbruce >= posicionY - 40 And Tbruce <= posicionY + 90 Then Lbruce = (posicionX * 40) - 2
		If Lbruce >= (posicionX * 40) - 50 And Lbruce <= (posicionX * 40) - 40 And Tbruce >= posicionY - 40 And Tbruce <= posicionY + 90 Then Lbruce = (posicionX * 40) - 50
		' The same blocking is applied to the Lsumo/Tsumo and Lninja/Tninja positions.
		If Lsumo >= (posicionX * 40) - 12 And Lsumo <= (posicionX * 40) - 2 And Tsumo >= posicionY - 40 And Tsumo <= posicionY + 90 Then Lsumo = (posicionX * 40) - 2
		If Lsumo >= (posicionX * 40) - 50 And Lsumo <= (posicionX * 40) - 40 And Tsumo >= posicionY - 40 And Tsumo <= posicionY + 90 Then Lsumo = (posicionX * 40) - 50
		If Lninja >= (posicionX * 40) - 12 And Lninja <= (posicionX * 40) - 2 And Tninja >= posicionY - 40 And Tninja <= posicionY + 90 Then Lninja = (posicionX * 40) - 2
		If Lninja >= (posicionX * 40) - 50 And Lninja <= (posicionX * 40) - 40 And Tninja >= posicionY - 40 And Tninja <= posicionY + 90 Then Lninja = (posicionX * 40) - 50
	End Sub

	'*****************************************************
	'*              BORRAR OBJETOS EN PARED              *
	' *****************************************************
	Private Sub borrarpared(ByVal Num_Farolas As Short, ByVal Fase_ACT As System.Windows.Forms.ImageList)
		' Setting FarolasCogidas past the trigger value stops the equality test in ObjetosFASES
		' from firing again, and it drops any wall whose "<" threshold is now passed.
		FarolasCogidas = Num_Farolas
		' Each wall removal adds 500 to GrabaPuntos.
		GrabaPuntos = GrabaPuntos + 500
		' Clearing the gate before cargarFase lets the walls that still remain be painted again
		' onto the freshly loaded stage images.
		objetospintados = False
		Call cargarFase(Fase_ACT)
		playsonido(12)
	End Sub

	'*****************************************************
	'*              CARGADO DE IMAGENES DECORADOS        *
	' *****************************************************
	Private Sub ObjetosFASES(ByVal numFase As Short)
		' ReciclarMemoria is called before every level's decoration pass.
		ReciclarMemoria()
		Select Case numFase

			' Level 1 has no decorations. The Short level number is compared against string
			' labels, which works because Option Strict is Off.
			Case "1"
			Case "2"
				If FarolasCogidas < 22 Then ObjetosSuelos("cuerda1.bmp", "cuerda2.bmp", "cuerda3.bmp", 700, 120, Decorado7, Decorado8, Decorado9)
				' A trigger value calls borrarpared, which jumps the counter forward so the walls
				' whose threshold it passes stop being drawn. In level 2, reaching 22 jumps the
				' counter to 100.
				If FarolasCogidas = 22 Then Call borrarpared(100, Fase2)
			Case "3"
				If FarolasCogidas < 358 Then ObjetosParedes("cancilla.bmp", 15, 63, Decorado16, 1)
				' Any of 358, 359 or 360 opens the level 3 gate by moving the counter to 400.
				If FarolasCogidas = 358 Then Call borrarpared(400, Fase3)
				If FarolasCogidas = 359 Then Call borrarpared(400, Fase3)
				If FarolasCogidas = 360 Then Call borrarpared(400, Fase3)
			Case "4"
				If FarolasCogidas < 106 Then ObjetosParedes("murocueva.bmp", 9, 60, Decorado10, 2)
				If FarolasCogidas < 110 Then ObjetosParedes("murocueva.bmp", 0, 60, Decorado1, 2)
				' Level 4 example: at 106 the counter jumps to 107. That fails "< 106", so the
				' Decorado10 wall goes, but 107 is still below 110, so the Decorado1 wall stays.
				' At 109 the counter jumps to 200 and removes both.
				If FarolasCogidas = 106 Then Call borrarpared(107, Fase4)
				If FarolasCogidas = 109 Then Call borrarpared(200, Fase4)
			Case "5"
				If FarolasCogidas < 202 Then ObjetosParedes("murocueva.bmp", 4, 40, Decorado5, 1)
				If FarolasCogidas = 202 Then Call borrarpared(300, Fase5)
			Case "6"
				' Level 6 passes 4 as the gate count for each of its four walls.
				If FarolasCogidas < 305 Then ObjetosParedes("murocueva.bmp", 29, -7, Decorado30, 4)
				If FarolasCogidas < 312 Then ObjetosParedes("murocueva.bmp", 31, 40, Decorado32, 4)
				If FarolasCogidas < 312 Then ObjetosParedes("murocueva.bmp", 31, 90, Decorado32, 4)
				If FarolasCogidas < 312 Then ObjetosParedes("murocueva.bmp", 15, -80, Decorado16, 4)
				If FarolasCogidas = 305 Then Call borrarpared(306, Fase6)
				If FarolasCogidas = 312 Then Call borrarpared(320, Fase6)
			Case "7"
				If FarolasCogidas < 322 Then ObjetosParedes("murocueva.bmp", 0, 70, Decorado1, 5)
				If FarolasCogidas < 324 Then ObjetosParedes("murocueva.bmp", 6, -35, Decorado7, 5)
				If FarolasCogidas < 327 Then ObjetosParedes("murocueva.bmp", 10, -35, Decorado11, 5)
				If FarolasCogidas < 329 Then ObjetosParedes("murocueva2.bmp", 15, 70, Decorado16, 5)
				If FarolasCogidas < 334 Then ObjetosParedes("murocueva.bmp", 31, 0, Decorado32, 5)
				' Until 334 is reached, Bruce is held at x 550 or less whenever his y is at -80 or
				' above it on screen.
				If FarolasCogidas < 334 And Lbruce >= 550 And Tbruce <= -80 Then Lbruce = 550
				If FarolasCogidas = 322 Then Call borrarpared(323, Fase7)
				If FarolasCogidas = 324 Then Call borrarpared(325, Fase7)
				If FarolasCogidas = 327 Then Call borrarpared(328, Fase7)
				If FarolasCogidas = 329 Then Call borrarpared(330, Fase7)
				If FarolasCogidas = 334 Then Call borrarpared(335, Fase7)
			Case "8"
				If FarolasCogidas < 336 Then ObjetosParedes("murocueva.bmp", 9, -46, Decorado10, 2)
				If FarolasCogidas = 336 Then Call borrarpared(337, Fase8)
				' Level 8 also places a hazard drawn by ObjetosTecho until the counter reaches
				' 339.
				If FarolasCogidas < 339 Then ObjetosTecho("pinchos.bmp", "pinchos.bmp", -170, Decorado31, Decorado32)
				If FarolasCogidas = 339 Then Call borrarpared(350, Fase8)
			Case "9"
				If FarolasCogidas < 357 Then ObjetosParedes("murocueva.bmp", 16, 100, Decorado17, 2)
				If FarolasCogidas < 357 Then ObjetosParedes("murocueva.bmp", 0, -80, Decorado1, 2)
				If FarolasCogidas = 357 Then Call borrarpared(358, Fase9)
			Case "10"
				If FarolasCogidas < 401 Then ObjetosParedes("cancilla.bmp", 15, 63, Decorado16, 3)
				If FarolasCogidas < 401 Then ObjetosParedes("cancilla.bmp", 15, 0, Decorado16, 3)
				If FarolasCogidas < 401 Then ObjetosParedes("cancilla.bmp", 31, 160, Decorado32, 3)
				If FarolasCogidas = 401 Then Call borrarpared(402, Fase10)
				' ObjetoPuente runs on every level 10 pass regardless of the counter.
				Call ObjetoPuente()
			Case "11"
				If FarolasCogidas < 405 Then ObjetosParedes("paloscastillo.bmp", 31, 36, Decorado32, 1)
				If FarolasCogidas = 405 Then Call borrarpared(406, Fase11)
			Case "12"
				If FarolasCogidas < 415 Then ObjetosParedes("paloscastillou.bmp", 6, 0, Decorado7, 2)
				If FarolasCogidas < 415 Then ObjetosParedes("paloscastillou.bmp", 6, 45, Decorado7, 2)
				If FarolasCogidas = 415 Then Call borrarpared(500, Fase12)
			Case "13"
				If FarolasCogidas < 410 Then ObjetosParedes("paloscastillou.bmp", 0, -38, Decorado1, 2)
				If FarolasCogidas < 410 Then ObjetosParedes("paloscastillou.bmp", 16, 125, Decorado17, 2)
				If FarolasCogidas = 410 Then Call borrarpared(411, Fase13)

			Case "14"
				If FarolasCogidas < 503 Then ObjetosParedes("paloscastillou.bmp", 0, -38, Decorado1, 2)
				If FarolasCogidas < 503 Then ObjetosParedes("paloscastillou.bmp", 17, 125, Decorado17, 2)
				If FarolasCogidas = 503 Then Call borrarpared(504, Fase14)
			Case "15"
				' Level 15 draws nothing; it sets the counter to 600 so level 16 begins below its
				' 602/605/608 triggers.
				FarolasCogidas = 600
			Case "16"
				If FarolasCogidas < 602 Then ObjetosParedes("palotorre.bmp", 22, 0, Decorado23, 5)
				If FarolasCogidas < 605 Then ObjetosParedes("palotorre.bmp", 25, 0, Decorado26, 5)
				If FarolasCogidas < 608 Then ObjetosParedes("palotorre.bmp", 15, -10, Decorado16, 5)
				If FarolasCogidas < 608 Then ObjetosParedes("palotorre.bmp", 31, 75, Decorado32, 5)
				If FarolasCogidas < 608 Then ObjetosParedes("palotorre.bmp", 31, 120, Decorado32, 5)

				If FarolasCogidas = 602 Then Call borrarpared(603, Fase16)
				If FarolasCogidas = 605 Then Call borrarpared(606, Fase16)
				If FarolasCogidas = 608 Then Call borrarpared(609, Fase16)
			Case "18"
				' Levels 18–20 use ObjetosFinal, which has no counter thresholds. Everything is
				' drawn once, and the gate closes after the stated count.
				Call ObjetosFinal("vidriera.bmp", 4, 30, Decorado28, 8, True)
				Call ObjetosFinal("vidriera.bmp", 4, 30, Decorado26, 8, False)

				Call ObjetosFinal("colum.bmp", 0, -36, Decorado6, 8, False)
				Call ObjetosFinal("colum.bmp", 0, 0, Decorado22, 8, False)
				Call ObjetosFinal("colum.bmp", 0, -36, Decorado14, 8, False)
				Call ObjetosFinal("colum.bmp", 0, 0, Decorado30, 8, False)
				Call ObjetosFinal("colum.bmp", 0, -36, Decorado16, 8, False)
				Call ObjetosFinal("colum.bmp", 0, 0, Decorado32, 8, False)
			Case "19"
				Call ObjetosFinal("vidriera.bmp", 4, 30, Decorado30, 15, True)
				Call ObjetosFinal("vidriera.bmp", 4, 30, Decorado25, 15, False)
				Call ObjetosFinal("vidriera.bmp", 4, 30, Decorado20, 15, False)

				Call ObjetosFinal("colum.bmp", 0, -36, Decorado6, 15, False)
				Call ObjetosFinal("colum.bmp", 0, 0, Decorado22, 15, False)

				Call ObjetosFinal("colum.bmp", 0, -36, Decorado12, 15, False)
				Call ObjetosFinal("colum.bmp", 0, 0, Decorado28, 15, False)

				Call ObjetosFinal("colum.bmp", 0, -36, Decorado14, 15, False)
				Call ObjetosFinal("colum.bmp", 0, 0, Decorado30, 15, False)

				Call ObjetosFinal("colum.bmp", 0, -36, Decorado16, 15, False)
				Call ObjetosFinal("colum.bmp", 0, 0, Decorado32, 15, False)

				Call ObjetosFinal("colum.bmp", 0, -36, Decorado2, 15, False)
				Call ObjetosFinal("colum.bmp", 0, 0, Decorado18, 15, False)

				Call ObjetosFinal("colum.bmp", 0, -36, Decorado4, 15, False)
				Call ObjetosFinal("colum.bmp", 0, 0, Decorado20, 15, False)
			Case "20"
				Call ObjetosFinal("vidriera.bmp", 4, 30, Decorado29, 12, False)
				Call ObjetosFinal("vidriera.bmp", 4, 30, Decorado28, 12, True)

				Call ObjetosFinal("cancilla.bmp", 5, 30, Decorado21, 12, False)

				Call ObjetosFinal("vidriera.bmp", 4, 30, Decorado25, 12, False)
				Call ObjetosFinal("vidriera.bmp", 4, 30, Decorado24, 12, True)

				Call ObjetosFinal("colum.bmp", 0, -36, Decorado2, 12, False)
				Call ObjetosFinal("colum.bmp", 0, 0, Decorado18, 12, False)

				Call ObjetosFinal("colum.bmp", 0, -36, Decorado4, 12, False)
				Call ObjetosFinal("colum.bmp", 0, 0, Decorado20, 12, False)

				Call ObjetosFinal("colum.bmp", 0, -36, Decorado16, 12, False)
				Call ObjetosFinal("colum.bmp", 0, 0, Decorado32, 12, False)
		End Select
	End Sub

	'*****************************************************
	'*              ANIMAR EL CARTER DEL JUEGO           *
	' *****************************************************
	Private Function ObjetoGO(ByVal OBJdecorado As System.Drawing.Image, ByVal PictureBoxRefresco As System.Windows.Forms.PictureBox)
		' ctObjeto cycles 1–20 with one step per call.
		ctObjeto = ctObjeto + 1
		' On calls 5 through 15 the banner is overlaid on a copy of the given image. The sound
		' plays only on the first of them.
		If ctObjeto >= 5 And ctObjeto <= 15 Then
			'CARGA LA DIRECCION DE LA IMAGENES
			Dim imagen1 As String = APPpath & "graficos/goo.bmp"

			'CARGAR LAS IMAGENES NUEVAS
			Dim imagennueva1 As System.Drawing.Bitmap = CargarImagen(imagen1)
			imagennueva1.MakeTransparent(System.Drawing.Color.Magenta)

			' PASA LA IMAGEN EXISTENTE A BIT MAP
			Dim OBJimagenBITMAP1 As New System.Drawing.Bitmap(OBJdecorado)
			Dim backg As System.Drawing.Image
			' Here white, not magenta, is made transparent on the copied background.
			OBJimagenBITMAP1.MakeTransparent(System.Drawing.Color.White)
			Dim GO1 As Graphics
			GO1 = Graphics.FromImage(OBJimagenBITMAP1)
			GO1.DrawImage(imagennueva1, 0, 0)
			backg = OBJimagenBITMAP1

			GO1.Dispose()
			imagen1 = Nothing
			imagennueva1.Dispose()

			' Only the local parameter is replaced, so the caller's image is untouched and the
			' overlay exists only in the return value.
			OBJdecorado = backg
			If ctObjeto = 5 Then playsonido(13)
		End If

		If (ctObjeto = 16) Then
			' On call 16 the parameter still holds the image passed in, unchanged, so the
			' PictureBox is reset to the plain background that ends the flash.
			PictureBoxRefresco.BackgroundImage = OBJdecorado
		End If
		' At 20 the counter resets to 0, so the next call counts from 1 and the 20-call blink
		' cycle repeats.
		If ctObjeto >= 20 Then ctObjeto = 0
		Return OBJdecorado
	End Function
	'*****************************************************
	'*              ANIMAR EL CARTER DEL JUEGO GAME OVER *
	' *****************************************************
	Private Sub ObjetoGAMEOVER()
		' The whole game-over sequence runs only when RestarVida returns True. Otherwise nothing
		' happens.
		If RestarVida() = True Then
			'TEXTO ANIMAR
			Call BorrarArrayObjetos()
			' The object and farola arrays are cleared and the game is finalized before the text
			' is painted.
			Call BorrarArrayFarolas()
			GameOverActivo = True
			Call FinalizarJuego()
			'CARGA LA DIRECCION DE LA IMAGENES
			Dim imagen1 As String = APPpath & "graficos/G_O1.bmp"

			'CARGAR LAS IMAGENES NUEVAS
			Dim imagennueva1 As System.Drawing.Bitmap = CargarImagen(imagen1)
			imagennueva1.MakeTransparent(System.Drawing.Color.Magenta)

			' PASA LA IMAGEN EXISTENTE A BIT MAP
			Dim OBJimagenBITMAP1 As New System.Drawing.Bitmap(Decorado22.BackgroundImage)
			OBJimagenBITMAP1.MakeTransparent(System.Drawing.Color.White)
			Dim GO1 As Graphics
			GO1 = Graphics.FromImage(OBJimagenBITMAP1)
			GO1.DrawImage(imagennueva1, 0, 120)
			Decorado22.BackgroundImage = OBJimagenBITMAP1

			GO1.Dispose()
			imagen1 = Nothing
			'CARGA LA DIRECCION DE LA IMAGENES
			Dim imagen2 As String = APPpath & "graficos/G_O2.bmp"

			'CARGAR LAS IMAGENES NUEVAS
			Dim imagennueva2 As System.Drawing.Bitmap = CargarImagen(imagen2)
			imagennueva2.MakeTransparent(System.Drawing.Color.Magenta)

			' PASA LA IMAGEN EXISTENTE A BIT MAP
			Dim OBJimagenBITMAP2 As New System.Drawing.Bitmap(Decorado23.BackgroundImage)
			OBJimagenBITMAP2.MakeTransparent(System.Drawing.Color.White)
			Dim GO2 As Graphics
			GO2 = Graphics.FromImage(OBJimagenBITMAP2)
			GO2.DrawImage(imagennueva2, 0, 120)
			Decorado23.BackgroundImage = OBJimagenBITMAP2

			GO2.Dispose()
			imagen2 = Nothing
			'CARGA LA DIRECCION DE LA IMAGENES
			Dim imagen3 As String = APPpath & "graficos/G_O3.bmp"

			'CARGAR LAS IMAGENES NUEVAS
			Dim imagennueva3 As System.Drawing.Bitmap = CargarImagen(imagen3)
			imagennueva3.MakeTransparent(System.Drawing.Color.Magenta)

			' PASA LA IMAGEN EXISTENTE A BIT MAP
			Dim OBJimagenBITMAP3 As New System.Drawing.Bitmap(Decorado24.BackgroundImage)
			OBJimagenBITMAP3.MakeTransparent(System.Drawing.Color.White)
			Dim GO3 As Graphics
			GO3 = Graphics.FromImage(OBJimagenBITMAP3)
			GO3.DrawImage(imagennueva3, 0, 120)
			Decorado24.BackgroundImage = OBJimagenBITMAP3

			GO3.Dispose()
			imagen3 = Nothing
			'CARGA LA DIRECCION DE LA IMAGENES
			Dim imagen4 As String = APPpath & "graficos/G_O4.bmp"

			'CARGAR LAS IMAGENES NUEVAS
			Dim imagennueva4 As System.Drawing.Bitmap = CargarImagen(imagen4)
			imagennueva4.MakeTransparent(System.Drawing.Color.Magenta)

			' PASA LA IMAGEN EXISTENTE A BIT MAP
			Dim OBJimagenBITMAP4 As New System.Drawing.Bitmap(Decorado25.BackgroundImage)
			OBJimagenBITMAP4.MakeTransparent(System.Drawing.Color.White)
			Dim GO4 As Graphics
			GO4 = Graphics.FromImage(OBJimagenBITMAP4)
			GO4.DrawImage(imagennueva4, 0, 120)
			Decorado25.BackgroundImage = OBJimagenBITMAP4

			GO4.Dispose()
			imagen4 = Nothing
			'CARGA LA DIRECCION DE LA IMAGENES
			Dim imagen5 As String = APPpath & "graficos/G_O5.bmp"

			'CARGAR LAS IMAGENES NUEVAS
			Dim imagennueva5 As System.Drawing.Bitmap = CargarImagen(imagen5)
			imagennueva5.MakeTransparent(System.Drawing.Color.Magenta)

			' PASA LA IMAGEN EXISTENTE A BIT MAP
			Dim OBJimagenBITMAP5 As New System.Drawing.Bitmap(Decorado26.BackgroundImage)
			OBJimagenBITMAP5.MakeTransparent(System.Drawing.Color.White)
			Dim GO5 As Graphics
			GO5 = Graphics.FromImage(OBJimagenBITMAP5)
			GO5.DrawImage(imagennueva5, 0, 120)
			Decorado26.BackgroundImage = OBJimagenBITMAP5

			GO5.Dispose()
			imagen5 = Nothing
			'CARGA LA DIRECCION DE LA IMAGENES
			Dim imagen6 As String = APPpath & "graficos/G_O6.bmp"

			'CARGAR LAS IMAGENES NUEVAS
			Dim imagennueva6 As System.Drawing.Bitmap = CargarImagen(imagen6)
			imagennueva6.MakeTransparent(System.Drawing.Color.Magenta)

			' PASA LA IMAGEN EXISTENTE A BIT MAP
			Dim OBJimagenBITMAP6 As New System.Drawing.Bitmap(Decorado27.BackgroundImage)
			OBJimagenBITMAP6.MakeTransparent(System.Drawing.Color.White)
			Dim GO6 As Graphics
			GO6 = Graphics.FromImage(OBJimagenBITMAP6)
			GO6.DrawImage(imagennueva6, 0, 120)
			Decorado27.BackgroundImage = OBJimagenBITMAP6

			GO6.Dispose()
			imagen6 = Nothing
			'CARGA LA DIRECCION DE LA IMAGENES
			Dim imagen7 As String = APPpath & "graficos/G_O7.bmp"

			'CARGAR LAS IMAGENES NUEVAS
			Dim imagennueva7 As System.Drawing.Bitmap = CargarImagen(imagen7)
			imagennueva7.MakeTransparent(System.Drawing.Color.Magenta)

			' PASA LA IMAGEN EXISTENTE A BIT MAP
			Dim OBJimagenBITMAP7 As New System.Drawing.Bitmap(Decorado28.BackgroundImage)
			OBJimagenBITMAP7.MakeTransparent(System.Drawing.Color.White)
			Dim GO7 As Graphics
			GO7 = Graphics.FromImage(OBJimagenBITMAP7)
			GO7.DrawImage(imagennueva7, 0, 120)
			Decorado28.BackgroundImage = OBJimagenBITMAP7

			GO7.Dispose()
			imagen7 = Nothing

			Dim imagen_GOBR As Image
			imagen_GOBR = Nothing
			' After the text is drawn, Canciones(4) is called.
			Call Canciones(4)
			Dim ii1 As Short
			' The empty nested loop runs 10000 × 10000 iterations, holding the calling thread for
			' a while before returning.
			For ii1 = 1 To 10000
				Dim i2 As Short
				For i2 = 1 To 10000
				Next i2
			Next ii1
		End If
	End Sub
	'*****************************************************
	'* ANIMAR EL CARTER DEL JUEGO GAME OVER RODILLO     *
	' *****************************************************
	Private Function RodilloOBJ(ByVal TempDecoradoX As System.Drawing.Image, ByVal xN As Short) As Object
		Dim imagenx As System.Drawing.Bitmap

		Dim pasox As Short = 0

		' The hazard moves left in level 8 once the counter reaches 334, and in level 20. Level 20
		' moves 0.25 per call and level 8 moves 1, wrapping from 0 to 620. Elsewhere it moves
		' right by 1, or 1.4 in level 15, wrapping from 620 to 0.
		If (FASE = 8 And FarolasCogidas >= 334) Or FASE = 20 Then

			If FASE = 20 Then
				lrodillo = lrodillo - 0.25
			Else
				lrodillo = lrodillo - 1
			End If
			If lrodillo <= 0 Then lrodillo = 620
		Else
			lrodillo = lrodillo + 1

			If FASE = 15 Then
				lrodillo = lrodillo + 0.4
			End If
			If lrodillo >= 620 Then lrodillo = 0
		End If

		' Level 17 falls in the rightward branch, so its net step is 1 − 0.7 = 0.3 per call.
		If FASE = 17 Then
			lrodillo = lrodillo - 0.7
		End If

		' pasox is this tile's left edge in pixels, 40 per tile index.
		pasox = 40 * xN
		' The ladder gives ctarodillo = xN + 1 for xN 0 to 14, and caps it at 15 beyond that. For
		' example, xN 3 gives pasox 120, which gives 4. A negative xN leaves ctarodillo unchanged.
		If pasox >= 0 Then ctarodillo = 1
		If pasox >= 40 Then ctarodillo = 2
		If pasox >= 80 Then ctarodillo = 3
		If pasox >= 120 Then ctarodillo = 4
		If pasox >= 160 Then ctarodillo = 5
		If pasox >= 200 Then ctarodillo = 6
		If pasox >= 240 Then ctarodillo = 7
		If pasox >= 280 Then ctarodillo = 8
		If pasox >= 320 Then ctarodillo = 9
		If pasox >= 360 Then ctarodillo = 10
		If pasox >= 400 Then ctarodillo = 11
		If pasox >= 440 Then ctarodillo = 12
		If pasox >= 480 Then ctarodillo = 13
		If pasox >= 520 Then ctarodillo = 14
		If pasox >= 560 Then ctarodillo = 15

		' TR is the hazard's y on screen and LR the right end of its damaging range. The defaults
		' are 98 and 585, and levels 8, 15 and 20 override them.
		Dim TR As Short = 98
		Dim TRA As Short = 0
		Dim LR As Short = 585

		If FASE = 8 Then
			TR = 120
			LR = 410
		End If


		If FASE = 15 Then TR = 127
		If FASE = 20 Then TR = 95
		' Damage needs the hazard between x 130 and LR, with Bruce between lrodillo-60 and
		' lrodillo-40. For example, lrodillo 200 hits Bruce at x 140–160.
		If (lrodillo >= 130 And lrodillo <= LR) And (lrodillo - 40 >= Lbruce And lrodillo - 40 <= Lbruce + 20) Then


			' TRA is 0, so Bruce must be within TR-15 to TR+9 vertically. For the default 98, that
			' is 83 to 107.
			If Tbruce - TRA >= TR - 15 And Tbruce - TRA <= TR + 9 Then
				' In level 20, Bruce takes no damage while abj is True.
				If FASE = 20 And abj = True Then
				Else
					KoBruce = True
					If FASE = 20 Then
						Tbruce = Tbruce - 4
					End If
					BruceDano(10)


					' Level 17 deals an extra 50 on top of the 10 applied to every hit.
					If FASE = 17 Then BruceDano(50)

				End If

			End If

		End If

		' The hazard is drawn only on tiles it overlaps, where its offset from this tile's left
		' edge is between -30 and 60. For example, xN 3 with lrodillo 150 gives offset 30, so it
		' is drawn at x 30.
		If (lrodillo - pasox > -30) And (lrodillo - pasox < 60) Then
			If RodilloAni < 5 Then
				If FASE = 20 Then
					imagenx = bola1
				Else
					imagenx = corte1
				End If
				Rodillo_EST = False
			End If
			If RodilloAni >= 5 Then
				If FASE = 20 Then
					imagenx = bola2
				Else
					imagenx = corte2
				End If
				Rodillo_EST = True
			End If

			' RodilloAni advances once per tile drawn, not once per game step. Offsets 0–4 use the
			' first frame and 5–9 the second, and Rodillo_EST records which frame is showing.
			RodilloAni = RodilloAni + 1
			If RodilloAni >= 10 Then RodilloAni = 0

			imagenx.MakeTransparent(Color.Magenta)
			Dim RRR As Image
			' The hazard is drawn on a new bitmap copy, so the tile image passed in keeps its
			' plain background.
			RRR = New Bitmap(TempDecoradoX)


			Dim G As Graphics = Graphics.FromImage(RRR)
			G.DrawImage(imagenx, lrodillo - pasox, TR)
			G.Dispose()
			Return RRR
		Else
			' Tiles the hazard does not touch get back the same image object they passed in.
			Return TempDecoradoX
		End If


	End Function
	'************************************************************************************************************
End Class
