' Card holds one card's number, area, picture coordinates, column and row, plus a Disabled flag;
' CardPos carries the same fields without the flag.
Option Strict On
Option Explicit On

Public Structure CardPos
  Dim CardNr As Integer
  Dim Area As AreaCode
  Dim PicX As Integer
  Dim PicY As Integer
  Dim PosC As Integer
  Dim PosR As Integer
End Structure
Public Class Card
  Public CardNr As Integer
  Public Area As AreaCode
  Public PicX As Integer
  Public PicY As Integer
  Public PosC As Integer
  Public PosR As Integer
  Public Disabled As Boolean
End Class
Public Enum AreaCode
  none
  Ablage
  Auslage
  Keller
  Talon
End Enum
