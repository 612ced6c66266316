' Does with one row what a game's window does: 8 slots 80 pixels apart, one slot's width as the gap.
Module Example
  Sub Main()
    Dim Bild As New Bitmap(731, 116)
    Dim qc As New QCard32Pool(Graphics.FromImage(Bild))
    Dim Ablage As New Ablage48(qc, 8, 80, 10, 10, 1)
    Ablage.AddCard(New Card With {.CardNr = 1}, 0)
    Ablage.AddCard(New Card With {.CardNr = 27}, 4)
    Ablage.AddCard(New Card With {.CardNr = 20}, 4)
    Console.WriteLine("CardCount: " & Ablage.CardCount)
    Dim Col As Integer = Ablage.XToCol(450)
    Console.WriteLine("XToCol(450): " & Col & ", top card: " & Ablage(Col).CardNr)
    Bild.Save("ablage.png", Imaging.ImageFormat.Png)
  End Sub
End Module
