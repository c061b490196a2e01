Public Class SonidoTests
    ''' <summary>
    ''' Reaching screen 18 asks for the boss song: it is opened and started.
    ''' </summary>
    <Fact>
    Public Sub ElCambioDePantallaPoneSuCancion()
        Using juego As Juego = Juego.Partida()
            juego("FASE") = 17
            Dim salida As String = ErrorEstandar.Capturar(Sub() juego.Tecla(Keys.Back))
            Assert.Equal(18S, juego("FASE"))
            Assert.Contains("playing " & AppDomain.CurrentDomain.BaseDirectory.TrimEnd("/"c) & "/ValdazaJefe.mid", salida)
            Assert.True(CType(juego("cancion"), MidiFile).Playing)
        End Using
    End Sub

    <Fact>
    Public Sub UnaCancionQueNoEstaLanzaMediaException()
        Assert.Throws(Of MediaException)(Function() New MidiFile(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "no-esta.mid")))
    End Sub

    ''' <summary>
    ''' Starting a game asks for the key sound, SONIDO/teclas.wav: the file is read. The stand-in
    ''' needs no display, so the read is seen in the file's access time, set far back beforehand.
    ''' </summary>
    <Fact>
    Public Sub EmpezarLaPartidaSuenaLasTeclas()
        Dim teclas As String = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "SONIDO", "teclas.wav")
        Dim campana As String = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "SONIDO", "campana.wav")
        Dim antes As New DateTime(2000, 1, 1, 0, 0, 0, DateTimeKind.Utc)
        Using juego As New Juego()
            IO.File.SetLastAccessTimeUtc(teclas, antes)
            IO.File.SetLastAccessTimeUtc(campana, antes)
            juego.Tecla(Keys.Space)
            Dim limite As DateTime = DateTime.Now.AddSeconds(10)
            While IO.File.GetLastAccessTimeUtc(teclas) = antes And DateTime.Now < limite
                Threading.Thread.Sleep(50)
            End While
            Assert.NotEqual(antes, IO.File.GetLastAccessTimeUtc(teclas))
            Assert.Equal(antes, IO.File.GetLastAccessTimeUtc(campana))
        End Using
    End Sub
End Class
