' Declares the form's decoration picture boxes and its TempGAME timer, each WithEvents so the
' class can attach their event handlers with Handles clauses.
Imports System.Windows.Forms.Control
Imports System.Math
Partial Public Class FormJuego
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    ''' <summary>
    ''' WithEvents makes Visual Basic store each control in an underscore-prefixed backing field
    ''' behind a property of this name.
    ''' </summary>
    Private WithEvents Decorado18 As System.Windows.Forms.PictureBox
    Private WithEvents Decorado19 As System.Windows.Forms.PictureBox
    Private WithEvents Decorado20 As System.Windows.Forms.PictureBox
    Private WithEvents Decorado32 As System.Windows.Forms.PictureBox
    Private WithEvents Decorado31 As System.Windows.Forms.PictureBox
    Private WithEvents Decorado30 As System.Windows.Forms.PictureBox
    Private WithEvents Decorado29 As System.Windows.Forms.PictureBox
    Private WithEvents Decorado9 As System.Windows.Forms.PictureBox
    Private WithEvents TempGAME As System.Windows.Forms.Timer
#End Region
End Class
