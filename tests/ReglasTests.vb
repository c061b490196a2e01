''' <summary>
''' The rules of src/estado.vb and of the score and lives display that the other tests do not
''' already reach through play.
''' </summary>
Public Class ReglasTests
    <Fact>
    Public Sub Paredes()
        ' Every screen keeps x within -32 to 680, even one with no walls of its own.
        Assert.Equal(680S, Estado.Pared(18, 700, 0))
        Assert.Equal(-32S, Estado.Pared(18, -40, 0))
        ' Screen 2 stops x at 562 only below y -70.
        Assert.Equal(562S, Estado.Pared(2, 580, 0))
        Assert.Equal(580S, Estado.Pared(2, 580, -80))
    End Sub

    <Fact>
    Public Sub Suelos()
        Assert.Equal(500S, Estado.Suelo(21, 0, 600))
        Assert.Equal(-500S, Estado.Suelo(21, 0, -600))
        ' A platform catches y only a few units below its top: screen 1's corridor at 22.
        Assert.Equal(22S, Estado.Suelo(1, 400, 24))
        Assert.Equal(28S, Estado.Suelo(1, 400, 28))
    End Sub

    <Fact>
    Public Sub Salidas()
        Assert.Equal(4S, Estado.Salidas(2, 300, 162))
        Assert.Equal(1S, Estado.Salidas(2, -32, 0))
        Assert.Equal(0S, Estado.Salidas(2, 300, 0))
    End Sub

    <Fact>
    Public Sub Objetos()
        ' The last rule that matches wins: spikes over the energy column of screen 5.
        Assert.Equal("PINCHOS", Estado.Objetos(5, 280, 90))
        Assert.Equal("ENERGIA", Estado.Objetos(5, 280, 0))
        Assert.Equal("FAROLILLO", Estado.Objetos(2, 390, 92))
    End Sub

    ''' <summary>
    ''' The six digits show the score with its leading 1 taken off: 100250 shows 000250.
    ''' </summary>
    <Fact>
    Public Sub ElMarcadorMuestraLosPuntos()
        Using juego As New Juego()
            juego.Llamar("puntos", 250)
            Dim cifras() As PictureBox = {juego.Form.Puntos6, juego.Form.Puntos5, juego.Form.Puntos4, juego.Form.Puntos3, juego.Form.Puntos2, juego.Form.Puntos1}
            Dim esperadas() As Integer = {0, 0, 0, 2, 5, 0}
            For i As Integer = 0 To 5
                Dim color As Integer = CType(juego.Form.numeros.Images(esperadas(i)), Bitmap).GetPixel(7, 7).ToArgb()
                Assert.Equal(color, CType(cifras(i).Image, Bitmap).GetPixel(7, 7).ToArgb())
            Next
        End Using
    End Sub

    ''' <summary>
    ''' Seven icons at most show the lives beyond the current one; none shows at no lives.
    ''' </summary>
    <Fact>
    Public Sub IconosDeVidas()
        Using juego As New Juego()
            Dim iconos() As PictureBox = {juego.Form.vida1, juego.Form.vida2, juego.Form.vida3, juego.Form.vida4, juego.Form.vida5, juego.Form.vida6, juego.Form.vida7}
            juego("Vidas") = 9
            juego.Llamar("ImagenesVidas")
            Assert.All(iconos, Sub(i) Assert.True(i.Visible))
            juego("Vidas") = 0
            juego.Llamar("ImagenesVidas")
            Assert.All(iconos, Sub(i) Assert.False(i.Visible))
        End Using
    End Sub
End Class
