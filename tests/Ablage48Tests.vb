' Each test draws on a Bitmap through a QCard32Pool, as a game's window does: 8 slots 80 apart, gap 1, Left 10, Top 10.
Public Class Ablage48Tests
  ''' <summary>
  ''' The bitmap fits the row with its margins: 10 + 711 + 10 = 731 wide and 10 + 96 + 10 = 116
  ''' high.
  ''' </summary>
  Dim Bild As New Bitmap(731, 116)
  Dim g As Graphics = Graphics.FromImage(Bild)
  ''' <summary>
  ''' xUnit builds a new instance for each Fact, so every test starts from an empty row on a fresh
  ''' bitmap.
  ''' </summary>
  Dim Ablage As New Ablage48(New QCard32Pool(g), 8, 80, 10, 10, 1)

  <Fact> Public Sub NewRowIsEmpty()
    For i = 0 To 7
      Assert.Null(Ablage(i))
    Next
    Assert.Equal(0, Ablage.CardCount)
    Assert.Equal(New Rectangle(10, 10, 711, 96), Ablage.Range)
  End Sub

  <Fact> Public Sub AddCardPlacesTheCardAndCountsEveryCard()
    Dim Links As New Card With {.CardNr = 1}, Rechts As New Card With {.CardNr = 27}, Oben As New Card With {.CardNr = 40}
    Ablage.AddCard(Links, 0)
    Ablage.AddCard(Rechts, 4)
    ' Slot 4 is expected at 10 + 4 × 80 = 410.
    Assert.Equal(10, Links.PicX)
    Assert.Equal(410, Rechts.PicX)
    Assert.Equal(10, Rechts.PicY)
    Assert.Equal(AreaCode.Ablage, Rechts.Area)
    Assert.Equal(4, Rechts.PosC)
    Assert.Equal(0, Rechts.PosR)
    Assert.True(Rechts.Disabled)
    ' A second card on slot 4 stacks: the indexer must give the newest, and CardCount counts both
    ' cards there.
    Ablage.AddCard(Oben, 4)
    Assert.Same(Oben, Ablage(4))
    Assert.Equal(3, Ablage.CardCount)
  End Sub

  <Fact> Public Sub XToColTakesOffTheGap()
    Assert.Equal(1, Ablage.XToCol(100))
    Assert.Equal(5, Ablage.XToCol(500))
  End Sub

  <Fact> Public Sub PaintDrawsTopCardsAndEmptySlots()
    Ablage.AddCard(New Card With {.CardNr = 1}, 4)
    ' The black background means white or green pixels can only come from Paint.
    g.Clear(Color.Black)
    Ablage.Paint()
    ' Pixel (445, 90) lies inside slot 4's 71 × 96 card spanning 410 to 480, and (45, 90) lies
    ' inside empty slot 0.
    Assert.Equal(Color.White.ToArgb(), Bild.GetPixel(445, 90).ToArgb())
    Assert.Equal(Color.DarkGreen.ToArgb(), Bild.GetPixel(45, 90).ToArgb())
  End Sub

  <Fact> Public Sub ClearEmptiesAndPaintsEverySlot()
    Ablage.AddCard(New Card With {.CardNr = 1}, 4)
    Ablage.Clear()
    Assert.Null(Ablage(4))
    Assert.Equal(0, Ablage.CardCount)
    ' Paint is not called here, so the green must come from Clear itself.
    Assert.Equal(Color.DarkGreen.ToArgb(), Bild.GetPixel(445, 90).ToArgb())
  End Sub
End Class
