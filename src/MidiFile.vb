''' <summary>
''' One song for SonarMusica, played through winmm's MCI sequencer as a Windows program does. Each
''' instance opens its file under an alias of its own; any error that the device reports is raised
''' as MediaException.
''' </summary>
Public Class MidiFile
    Private Declare Ansi Function mciSendString Lib "winmm.dll" Alias "mciSendStringA" (ByVal comando As String, ByVal respuesta As System.Text.StringBuilder, ByVal longitud As Integer, ByVal ventana As IntPtr) As Integer

    Private Shared cancionesAbiertas As Integer
    Private ReadOnly nombre As String

    Public Sub New(ByVal ruta As String)
        cancionesAbiertas = cancionesAbiertas + 1
        nombre = "cancion" & cancionesAbiertas
        Mci("open """ & ruta & """ type sequencer alias " & nombre)
    End Sub

    ''' <summary>
    ''' The song's length in milliseconds, as the sequencer reads it from the file.
    ''' </summary>
    Public ReadOnly Property Length() As Integer
        Get
            Return CInt(Mci("status " & nombre & " length"))
        End Get
    End Property

    Public ReadOnly Property Playing() As Boolean
        Get
            Return Mci("status " & nombre & " mode") = "playing"
        End Get
    End Property

    Public Sub Play()
        Mci("play " & nombre)
    End Sub

    ''' <summary>
    ''' Stops the song and closes its device, so that the next song can open the sequencer.
    ''' </summary>
    Public Sub StopPlay()
        Mci("stop " & nombre)
        Mci("close " & nombre)
    End Sub

    Private Function Mci(ByVal comando As String) As String
        Dim respuesta As New System.Text.StringBuilder(128)
        Dim codigo As Integer = mciSendString(comando, respuesta, respuesta.Capacity, IntPtr.Zero)
        If codigo <> 0 Then Throw New MediaException("MCI error " & codigo & " on: " & comando)
        Return respuesta.ToString()
    End Function
End Class
