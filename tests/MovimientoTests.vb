Public Class MovimientoTests
    ''' <summary>
    ''' Right walks Bruce 4 px a tick until the wall of screen 1 at 580 holds him; Q jumps him off
    ''' the floor at 120 and he lands on it again. Each frame's tile replaces and frees the last.
    ''' </summary>
    <Fact>
    Public Sub AndaSaltaYLoParanParedYSuelo()
        Using juego As Juego = Juego.Partida()
            Assert.Equal(0S, juego("Lbruce"))
            juego.Tecla(Keys.Right)
            juego.Tick(5)
            Assert.Equal(20S, juego("Lbruce"))
            Dim cuadro As Image = CType(juego("Decorado1"), PictureBox).BackgroundImage
            juego.Tick()
            Assert.Throws(Of ArgumentException)(Function() cuadro.Width)
            Assert.Equal(CType(CType(juego("Fase1"), ImageList).Images(16), Bitmap).GetPixel(1, 1), juego.Fondo("Decorado1"))
            juego("Lbruce") = 560
            juego.Tick(10)
            Assert.Equal(580S, juego("Lbruce"))
            Assert.Equal(120S, juego("Tbruce"))
            juego.Soltar(Keys.Right)

            juego.Tecla(Keys.Q)
            juego.Tick(19)
            Assert.True(CShort(juego("Tbruce")) < 100)
            juego.Tick(40)
            Assert.Equal(120S, juego("Tbruce"))
        End Using
    End Sub

    ''' <summary>
    ''' On the ladder of screen 1 Bruce stays put; Up climbs him 6 px and Down takes him down 4 px a
    ''' tick.
    ''' </summary>
    <Fact>
    Public Sub SubeYBajaLaEscalera()
        Using juego As Juego = Juego.Partida()
            juego("Lbruce") = 280
            juego("Tbruce") = 60
            juego.Tick(3)
            Assert.Equal(60S, juego("Tbruce"))
            juego.Tecla(Keys.Up)
            juego.Tick()
            Assert.Equal(54S, juego("Tbruce"))
            juego.Tecla(Keys.Down)
            juego.Tick(2)
            Assert.Equal(62S, juego("Tbruce"))
        End Using
    End Sub

    ''' <summary>
    ''' On screen 17 the bar holds Bruce at -47 while he moves along it, and he cannot jump from it.
    ''' </summary>
    <Fact>
    Public Sub SeAgarraALaBarra()
        Using juego As Juego = Juego.Partida()
            juego("FASE") = 16
            juego.Tecla(Keys.Back)
            juego("Lbruce") = 200
            juego("Tbruce") = -47
            juego.Tick()
            Assert.True(CBool(juego("BruceenBarra")))
            juego.Tecla(Keys.Up)
            juego.Tecla(Keys.Left)
            juego.Tick(5)
            Assert.Equal(-47S, juego("Tbruce"))
            Assert.Equal(180S, juego("Lbruce"))
            Assert.False(CBool(juego("arr")))
        End Using
    End Sub

    ''' <summary>
    ''' The right exit of screen 1, high up, leads to screen 2 with its own start places; Backspace
    ''' skips on to screen 3, whose four birds share one picture, freed when the next replaces it.
    ''' </summary>
    <Fact>
    Public Sub LaSalidaLlevaALaPantallaSiguiente()
        Using juego As Juego = Juego.Partida()
            juego("Lbruce") = 612
            juego("Tbruce") = 20
            juego.Tecla(Keys.Right)
            juego.Tick()
            Assert.Equal(2S, juego("FASE"))
            Assert.Equal(-30S, juego("BrucePosX"))
            Assert.Equal(670S, juego("NinjaPosX"))
            Assert.Equal(-75S, juego("NinjaPosY"))
            Assert.Equal(650S, juego("SumoPosX"))
            Assert.Equal(CType(CType(juego("Fase2"), ImageList).Images(16), Bitmap).GetPixel(1, 1), juego.Fondo("Decorado1"))

            juego.Tecla(Keys.Back)
            Assert.Equal(3S, juego("FASE"))
            Assert.Equal(CType(CType(juego("Fase3"), ImageList).Images(16), Bitmap).GetPixel(1, 1), juego.Fondo("Decorado1"))
            Dim pajaros As FormJuego.ObjetosMovi = CType(juego("MyControlArrayObjetos"), FormJuego.ObjetosMovi)
            Dim pajaro As Image = pajaros(0).BackgroundImage
            Assert.All(Enumerable.Range(0, 4), Sub(i) Assert.Same(pajaro, pajaros(i).BackgroundImage))
            juego.TickObjetos()
            Assert.Throws(Of ArgumentException)(Function() pajaro.Width)
            Assert.All(Enumerable.Range(1, 3), Sub(i) Assert.Same(pajaros(0).BackgroundImage, pajaros(i).BackgroundImage))
        End Using
    End Sub
End Class
