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
Public Enum AreaCode
  ''' <summary>
  ''' none comes first, so an unset AreaCode is none.
  ''' </summary>
  none
  Ablage
  Auslage
  Keller
  Talon
End Enum
