Public Class ObjetosTests
    ''' <summary>
    ''' On screen 1 Bruce reaches the lantern on box 2 (left 0, top 90): it is taken, with its bell,
    ''' and the score grows by 100.
    ''' </summary>
    <Fact>
    Public Sub BruceCogeUnFarolillo()
        Using juego As Juego = Juego.Partida()
            Dim farolas As FormJuego.AddFarolas = CType(juego("MyControlArray"), FormJuego.AddFarolas)
            Dim farol As PictureBox = farolas(0)
            Assert.Same(juego("Decorado2"), farol.Parent)
            Assert.True(farol.Visible)
            Dim cuantas As Integer = farolas.contador()
            juego("Lbruce") = 50
            juego("Tbruce") = 92
            juego.Tick()
            juego.TickObjetos()
            Assert.False(farol.Visible)
            Assert.DoesNotContain(farol, Enumerable.Range(0, farolas.contador()).Select(Function(i) farolas(i)))
            Assert.Equal(cuantas - 1, farolas.contador())
            Assert.Equal(1S, juego("FarolasCogidas"))
            Assert.Equal(100100, juego("Spuntos"))
        End Using
    End Sub

    ''' <summary>
    ''' Screen 4 shows its lasers; the first, on box 17 at left 17, top 106, hurts Bruce there.
    ''' </summary>
    <Fact>
    Public Sub UnLaserHiereABruce()
        Using juego As Juego = Juego.Partida()
            juego("FASE") = 3
            juego.Tecla(Keys.Back)
            Dim objetos As FormJuego.ObjetosMovi = CType(juego("MyControlArrayObjetos"), FormJuego.ObjetosMovi)
            Assert.Equal(7, objetos.contador())
            Assert.Same(juego("Decorado17"), objetos(0).Parent)
            Assert.Equal(New Point(17, 106), objetos(0).Location)
            Assert.True(objetos(0).Visible)
            juego("Lbruce") = 40
            juego("Tbruce") = -80
            juego.Tick()
            Assert.True(CShort(juego("EnergyBruce")) < 232)
            Assert.Equal(CInt(juego("EnergyBruce")), juego.Form.BruceEnergia.Width)
        End Using
    End Sub
End Class
