''' <summary>
''' Plays one sound effect for playsonido. The file is named relative to the program's folder, and
''' SoundPlayer plays it without holding up the game.
''' </summary>
Public Class cSound
    Public Sub playSound(ByVal archivo As String)
        Dim ruta As String = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, archivo.Replace("\"c, IO.Path.DirectorySeparatorChar))
        Call New System.Media.SoundPlayer(ruta).Play()
    End Sub
End Class
