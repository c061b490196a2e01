Imports System.Reflection

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' The game as Sub Main starts it: FormJuego created and shown. Keys go through the form's key
''' handlers and ticks through its timers' handlers; its private state is read and set by name.
''' </summary>
Public Class Juego
    Implements IDisposable

    Public ReadOnly Form As FormJuego

    Public Sub New()
        Form = New FormJuego()
        Form.Show()
    End Sub

    ''' <summary>
    ''' A game started from the menu with Space, as a player starts it.
    ''' </summary>
    Public Shared Function Partida() As Juego
        Dim juego As New Juego()
        juego.Tecla(Keys.Space)
        juego.Soltar(Keys.Space)
        Return juego
    End Function

    Public Sub Tecla(ByVal tecla As Keys)
        Llamar("Form1_KeyDown", Form, New KeyEventArgs(tecla))
    End Sub

    Public Sub Soltar(ByVal tecla As Keys)
        Llamar("Form1_KeyUp", Form, New KeyEventArgs(tecla))
    End Sub

    ''' <summary>
    ''' Ticks of TempGAME, the timer that moves the fighters.
    ''' </summary>
    Public Sub Tick(Optional ByVal veces As Integer = 1)
        For i As Integer = 1 To veces
            Llamar("TempGAME_Tick", Form, EventArgs.Empty)
        Next
    End Sub

    ''' <summary>
    ''' Ticks of TOBJETOS, the timer of lanterns, objects, score and songs.
    ''' </summary>
    Public Sub TickObjetos(Optional ByVal veces As Integer = 1)
        For i As Integer = 1 To veces
            Llamar("TOBJETOS_Tick", Form, EventArgs.Empty)
        Next
    End Sub

    Public Function Llamar(ByVal metodo As String, ByVal ParamArray argumentos() As Object) As Object
        Return GetType(FormJuego).GetMethod(metodo, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Form, argumentos)
    End Function

    Default Public Property Campo(ByVal nombre As String) As Object
        Get
            Return Miembro(nombre).GetValue(Form)
        End Get
        Set(ByVal valor As Object)
            Dim f As FieldInfo = Miembro(nombre)
            f.SetValue(Form, Convert.ChangeType(valor, f.FieldType))
        End Set
    End Property

    ''' <summary>
    ''' A field by name; a WithEvents control is kept in a field named with a leading underscore.
    ''' </summary>
    Private Function Miembro(ByVal nombre As String) As FieldInfo
        Dim banderas As BindingFlags = BindingFlags.NonPublic Or BindingFlags.Instance Or BindingFlags.IgnoreCase
        Return If(GetType(FormJuego).GetField(nombre, banderas), GetType(FormJuego).GetField("_" & nombre, banderas))
    End Function

    ''' <summary>
    ''' The colour at the middle of a picture box's background.
    ''' </summary>
    Public Function Fondo(ByVal caja As String) As Color
        Dim imagen As Bitmap = CType(CType(Campo(caja), PictureBox).BackgroundImage, Bitmap)
        Return imagen.GetPixel(imagen.Width \ 2, imagen.Height \ 2)
    End Function

    ''' <summary>
    ''' The colour, as ARGB, of a one-colour placeholder picture beside the program.
    ''' </summary>
    Public Shared Function ColorDe(ByVal archivo As String) As Integer
        Using imagen As New Bitmap(archivo)
            Return imagen.GetPixel(0, 0).ToArgb()
        End Using
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        Form.Dispose()
    End Sub
End Class

''' <summary>
''' What the stand-ins under stubs/ write to the process's standard error while an action runs.
''' </summary>
Public Module ErrorEstandar
    <DllImport("libc")> Private Function dup(ByVal fd As Integer) As Integer
    End Function
    <DllImport("libc")> Private Function dup2(ByVal fd As Integer, ByVal fd2 As Integer) As Integer
    End Function
    <DllImport("libc")> Private Function close(ByVal fd As Integer) As Integer
    End Function

    Public Function Capturar(ByVal accion As Action) As String
        Dim ruta As String = IO.Path.GetTempFileName()
        Dim copia As Integer = dup(2)
        Using archivo As New IO.FileStream(ruta, IO.FileMode.Create)
            dup2(archivo.SafeFileHandle.DangerousGetHandle().ToInt32(), 2)
            Try
                accion()
            Finally
                dup2(copia, 2)
                close(copia)
            End Try
        End Using
        Dim texto As String = IO.File.ReadAllText(ruta)
        IO.File.Delete(ruta)
        Return texto
    End Function
End Module
