Option Explicit On

''' <summary>
''' The default colour of each kind of tile in the designer.
''' </summary>
Public Class cColorACAD
    ''' <summary>
    ''' These are ReadOnly instance fields, not Shared or Const, so a caller must create a
    ''' cColorACAD to read them, and no colour can be reassigned once that object is built.
    ''' </summary>
    Public ReadOnly tileColorNone As Color = Color.Gainsboro
    Public ReadOnly tileColorTackable As Color = Color.LightSteelBlue
    Public ReadOnly tileColorSteel As Color = Color.Silver
    Public ReadOnly tileColorLaminate As Color = Color.Tan
    Public ReadOnly tileColorGlazed As Color = Color.LightCyan
    Public ReadOnly tileColorOpen As Color = Color.White
    Public ReadOnly tileColorWhiteboard As Color = Color.WhiteSmoke
    Public ReadOnly tileColorPerforated As Color = Color.DarkGray
    Public ReadOnly tileColorSpecial As Color = Color.Khaki
    Public ReadOnly tileColorWood As Color = Color.Peru
End Class
