' Stand-in for the QCard32 card library, a Windows DLL that draws playing cards on a window.
' It draws plain 71 x 96 cards and empty slots on a System.Drawing Graphics.
Public Class QCard32Pool
  Dim Surface As Graphics
  Public Sub New(ByVal Surface As Graphics)
    Me.Surface = Surface
  End Sub
  Public Sub DrawCard(ByVal CardNr As Integer, ByVal X As Integer, ByVal Y As Integer)
    Dim Suit As SuitCode = CType((CardNr - 1) \ 13 Mod 4 + 1, SuitCode)
    Dim Value As ValueCode = CType((CardNr - 1) Mod 13 + 1, ValueCode)
    Surface.FillRectangle(Brushes.White, X, Y, 71, 96)
    Surface.DrawRectangle(Pens.Black, X, Y, 70, 95)
    Surface.DrawString(Value.ToString() & vbLf & Suit.ToString(), SystemFonts.DefaultFont, _
      IIf(Suit = SuitCode.Karo Or Suit = SuitCode.Herz, Brushes.Red, Brushes.Black), X + 3, Y + 3)
  End Sub
  Public Sub DealCard(ByVal CardNr As Integer, ByVal X As Integer, ByVal Y As Integer)
    DrawCard(CardNr, X, Y)
  End Sub
  Public Sub DrawSymbol(ByVal Symbol As Integer, ByVal X As Integer, ByVal Y As Integer)
    Surface.FillRectangle(Brushes.DarkGreen, X, Y, 71, 96)
    Surface.DrawRectangle(Pens.LightGreen, X, Y, 70, 95)
  End Sub
End Class
