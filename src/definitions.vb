' Names suits, colours and ranks; ranks run from Ass as 1 to Koenig as 13, with Alle as 0.
Option Strict On
Option Explicit On 

Public Enum SuitCode
  Karo = 2
  Herz = 3
  Pik = 4
  Kreuz = 1
End Enum
Public Enum ColorCode
  Schwarz = 1
  Rot = 2
End Enum
Public Enum ValueCode
  Alle = 0
  Ass = 1
  Zwei = 2
  Drei = 3
  Vier = 4
  Fuenf = 5
  Sechs = 6
  Sieben = 7
  Acht = 8
  Neun = 9
  Zehn = 10
  Bube = 11
  Dame = 12
  Koenig = 13
End Enum
