Public Class CombateTests
    ''' <summary>
    ''' Space standing punches: the ninja within reach is knocked down, its bar empties and it
    ''' scores 100. Space while walking kicks: the sumo loses 20 of its 50 and it scores 15.
    ''' </summary>
    <Fact>
    Public Sub PunoYPatadaDerribanYPuntuan()
        Using juego As Juego = Juego.Partida()
            juego.Tick(30)
            ' The enemies roll their attacks at random; none is under way when Bruce strikes.
            juego("NinjaGolpe") = False
            juego("Lbruce") = 100
            juego("Tbruce") = 120
            juego("Lninja") = 140
            juego("Tninja") = 120
            juego.Tecla(Keys.Space)
            juego.Tick()
            Assert.True(CBool(juego("punho")))
            Assert.True(CBool(juego("KOninja")))
            Assert.Equal(0S, juego("EnergyNinja"))
            Assert.Equal(0, juego.Form.NinjaEnergia.Width)
            Assert.Equal(100, juego("GrabaPuntos"))
            juego.Soltar(Keys.Space)

            juego("SumoMuerto") = False
            juego("SumoGolpe") = False
            juego("Lbruce") = 300
            juego("Lsumo") = 345
            juego("Tsumo") = 120
            juego.Tecla(Keys.Right)
            juego.Tecla(Keys.Space)
            juego.Tick()
            Assert.True(CBool(juego("patada")))
            Assert.True(CBool(juego("KOsumo")))
            Assert.Equal(30S, juego("EnergySumo"))
            Assert.Equal(90, juego.Form.SumoEnergia.Width)
            Assert.Equal(115, juego("GrabaPuntos"))
        End Using
    End Sub

    ''' <summary>
    ''' Spikes on screen 5 take 80 of Bruce's energy and a ninja's blow, which reaches 70 px across,
    ''' 32; at no energy he loses a life and comes back with full energy where the screen starts him.
    ''' </summary>
    <Fact>
    Public Sub PinchosYGolpesQuitanEnergiaYSinEnergiaPierdeUnaVida()
        Using juego As Juego = Juego.Partida()
            juego("FASE") = 4
            juego.Tecla(Keys.Back)
            juego("Lbruce") = 280
            juego("Tbruce") = 90
            juego.Tick()
            Assert.Equal(152S, juego("EnergyBruce"))
            Assert.Equal(152, juego.Form.BruceEnergia.Width)
            Assert.True(CBool(juego("KoBruce")))

            juego("KoBruce") = False
            juego("Lbruce") = 100
            juego("Tbruce") = 100
            juego("Lninja") = 150
            juego("Tninja") = 100
            juego("NinjaGolpe") = True
            juego("TempoNinja") = 20
            juego.Tick()
            Assert.Equal(120S, juego("EnergyBruce"))

            juego("EnergyBruce") = -10
            juego("BruceResucitar") = 120
            juego.Tick()
            Assert.True(CBool(juego("GameOver")))
            juego.TickObjetos()
            Assert.Equal(5S, juego("Vidas"))
            Assert.False(juego.Form.vida5.Visible)
            juego.Tick()
            Assert.Equal(232S, juego("EnergyBruce"))
            Assert.False(CBool(juego("KoBruce")))
            Assert.Equal(juego("BrucePosX"), juego("Lbruce"))
        End Using
    End Sub

    ''' <summary>
    ''' With the last life lost the game-over panel shows on boxes 22 to 28, and the menu returns
    ''' 100 object ticks later.
    ''' </summary>
    <Fact>
    Public Sub SinVidasSaleGameOverYVuelveElMenu()
        Using juego As Juego = Juego.Partida()
            juego("Vidas") = 1
            juego("GameOver") = True
            juego.TickObjetos()
            Assert.True(CBool(juego("GameOverActivo")))
            Assert.False(CType(juego("TempGAME"), Timer).Enabled)
            For caja As Integer = 22 To 28
                Dim imagen As Bitmap = CType(CType(juego("Decorado" & caja), PictureBox).BackgroundImage, Bitmap)
                Assert.Equal(Juego.ColorDe("graficos/G_O1.bmp"), imagen.GetPixel(20, 140).ToArgb())
            Next
            juego.TickObjetos(100)
            Assert.Equal(0S, juego("FASE"))
        End Using
    End Sub

    ''' <summary>
    ''' Once the score is past 110000 the next score update gives a seventh life and its icon.
    ''' </summary>
    <Fact>
    Public Sub VidaExtraPasados110000()
        Using juego As Juego = Juego.Partida()
            juego("Spuntos") = 109990
            juego("GrabaPuntos") = 100
            juego.TickObjetos()
            Assert.Equal(6S, juego("Vidas"))
            juego.TickObjetos()
            Assert.Equal(7S, juego("Vidas"))
            Assert.True(juego.Form.vida6.Visible)
        End Using
    End Sub

    ''' <summary>
    ''' On screen 20 each kick that lands takes a life from the boss; with none left it falls, and
    ''' the ending, screen 21, follows with its song.
    ''' </summary>
    <Fact>
    Public Sub ElJefeCaeYLlegaElFinal()
        Using juego As Juego = Juego.Partida()
            juego("FASE") = 19
            juego.Tecla(Keys.Back)
            Assert.Equal(20S, juego("FASE"))
            Dim patada As Action =
                Sub()
                    juego.Tecla(Keys.Right)
                    juego.Tecla(Keys.Space)
                    juego("Lbruce") = CShort(juego("Lbichofinal")) + 550
                    juego("Tbruce") = CShort(juego("Tbichofinal")) + 20
                    juego.Tick()
                    juego.Soltar(Keys.Right)
                    juego.Soltar(Keys.Space)
                End Sub
            juego("VidaBichoFinal") = 2
            patada()
            Assert.Equal(1S, juego("VidaBichoFinal"))
            While CBool(juego("KObichofinal"))
                juego.Tick()
            End While
            patada()
            Assert.Equal(0S, juego("VidaBichoFinal"))

            Dim salida As String = ErrorEstandar.Capturar(
                Sub()
                    For i As Integer = 1 To 200
                        If CShort(juego("FASE")) = 21 Then Exit For
                        juego.Tick()
                    Next
                End Sub)
            Assert.Equal(21S, juego("FASE"))
            Assert.Contains("/ValdazaFinal.mid", salida)
            Assert.Equal(Juego.ColorDe("graficos/in11.bmp"), juego.Fondo("Decorado17").ToArgb())
        End Using
    End Sub
End Class
