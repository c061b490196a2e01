''' <summary>
''' Sets the display mode through user32's ChangeDisplaySettings, as F1 and FormJuego_Closed ask.
''' </summary>
Module resChanger
    ''' <summary>
    ''' DEVMODE as user32 reads it, 156 bytes, with only the members that changeRes sets.
    ''' </summary>
    <StructLayout(LayoutKind.Explicit, Size:=156)> _
    Private Structure DEVMODE
        <FieldOffset(36)> Public dmSize As Short
        <FieldOffset(40)> Public dmFields As Integer
        <FieldOffset(108)> Public dmPelsWidth As Integer
        <FieldOffset(112)> Public dmPelsHeight As Integer
    End Structure

    Private Const DM_PELSWIDTH As Integer = &H80000
    Private Const DM_PELSHEIGHT As Integer = &H100000

    Private Declare Ansi Function ChangeDisplaySettings Lib "user32.dll" Alias "ChangeDisplaySettingsA" (ByRef modo As DEVMODE, ByVal opciones As Integer) As Integer

    Public Sub changeRes(ByVal ancho As Integer, ByVal alto As Integer)
        Dim modo As New DEVMODE()
        modo.dmSize = 156
        modo.dmFields = DM_PELSWIDTH Or DM_PELSHEIGHT
        modo.dmPelsWidth = ancho
        modo.dmPelsHeight = alto
        ChangeDisplaySettings(modo, 0)
    End Sub
End Module
