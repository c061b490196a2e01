''' <summary>
''' Tests that drive a Juego from startup through the menu keys: opening on screen 0, F2's story and
''' back, Tab out of a game, Space starting one, and F1 toggling full screen. Song and display-mode
''' changes are checked in the text that ErrorEstandar.Capturar returns for the action it runs,
''' while the screen is checked by comparing all 32 Decorado tiles with a bitmap's color through
''' TodasLasCajas.
''' </summary>
Public Class ArranqueTests
    Private Shared Sub TodasLasCajas(ByVal juego As Juego, ByVal archivo As String)
        For caja As Integer = 1 To 32
            Assert.Equal(Juego.ColorDe(archivo), juego.Fondo("Decorado" & caja).ToArgb())
        Next
    End Sub

    ''' <summary>
    ''' Shown as Sub Main shows it, the game opens on the menu: screen 0, the 32 menu tiles from
    ''' graficos and the menu song.
    ''' </summary>
    <Fact>
    Public Sub AbreEnElMenu()
        ' Declared outside the lambda so the constructor runs inside the capture while the
        ' instance stays available to the Using block.
        Dim juego As Juego = Nothing
        Dim salida As String = ErrorEstandar.Capturar(Sub() juego = New Juego())
        Using juego
            Assert.Equal(0S, juego("FASE"))
            TodasLasCajas(juego, "graficos/ini1.bmp")
            ' TrimEnd drops a trailing slash, so a base directory of "/app/" gives
            ' "/app/ValdazaMenu.mid" rather than "//ValdazaMenu.mid".
            Assert.Contains("playing " & AppDomain.CurrentDomain.BaseDirectory.TrimEnd("/"c) & "/ValdazaMenu.mid", salida)
        End Using
    End Sub

    <Fact>
    Public Sub F2MuestraLaHistoriaYVuelveAlMenu_TabVuelveDeLaPartida()
        Using juego As New Juego()
            juego.Tecla(Keys.F2)
            TodasLasCajas(juego, "graficos/inl1.bmp")
            juego.Tecla(Keys.F2)
            TodasLasCajas(juego, "graficos/ini1.bmp")

            ' Space starts a game and Tab leaves it; the asserts then expect screen 0, the game
            ' timer stopped and no Farolas left.
            juego.Tecla(Keys.Space)
            juego.Tecla(Keys.Tab)
            Assert.Equal(0S, juego("FASE"))
            Assert.False(CType(juego("TempGAME"), Timer).Enabled)
            Assert.Equal(0, CType(juego("MyControlArray"), FormJuego.AddFarolas).contador())
            TodasLasCajas(juego, "graficos/ini1.bmp")
        End Using
    End Sub

    ''' <summary>
    ''' Space on the menu starts a game on screen 1 with six lives (five icons), 100000 points shown
    ''' as 000000, and song 1.
    ''' </summary>
    <Fact>
    Public Sub EspacioEmpiezaLaPartida()
        Using juego As New Juego()
            Dim salida As String = ErrorEstandar.Capturar(Sub() juego.Tecla(Keys.Space))
            ' The capture covers only the key press; one object tick then runs before lives and
            ' score are checked.
            juego.TickObjetos()
            Assert.Equal(1S, juego("FASE"))
            Assert.Equal(6S, juego("Vidas"))
            Dim iconos() As PictureBox = {juego.Form.vida1, juego.Form.vida2, juego.Form.vida3, juego.Form.vida4, juego.Form.vida5, juego.Form.vida6, juego.Form.vida7}
            Assert.Equal({True, True, True, True, True, False, False}, iconos.Select(Function(i) i.Visible).ToArray())
            Assert.Equal(100000, juego("Spuntos"))
            ' Pixel (7,7) of numeros image 0 stands for the digit zero, and each of the six score
            ' digits must match it.
            Dim cero As Integer = CType(juego.Form.numeros.Images(0), Bitmap).GetPixel(7, 7).ToArgb()
            For Each cifra As PictureBox In {juego.Form.Puntos1, juego.Form.Puntos2, juego.Form.Puntos3, juego.Form.Puntos4, juego.Form.Puntos5, juego.Form.Puntos6}
                Assert.Equal(cero, CType(cifra.Image, Bitmap).GetPixel(7, 7).ToArgb())
            Next
            Assert.Contains("/DOS-bruce1.mid", salida)
        End Using
    End Sub

    ''' <summary>
    ''' F1 switches to full screen at 800x600 and back to the window at the saved size.
    ''' </summary>
    <Fact>
    Public Sub F1CambiaAPantallaCompletaYVuelve()
        Using juego As New Juego()
            Dim salida As String = ErrorEstandar.Capturar(Sub() juego.Tecla(Keys.F1))
            Assert.Equal(FormBorderStyle.None, juego.Form.FormBorderStyle)
            Assert.Contains("display mode 800x600", salida)

            salida = ErrorEstandar.Capturar(Sub() juego.Tecla(Keys.F1))
            Assert.Equal(FormBorderStyle.FixedSingle, juego.Form.FormBorderStyle)
            ' Leaving full screen must restore the primary screen's own width and height.
            Assert.Contains("display mode " & Screen.PrimaryScreen.Bounds.Width & "x" & Screen.PrimaryScreen.Bounds.Height, salida)
        End Using
    End Sub
End Class
