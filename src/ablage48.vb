' Shows a row of up to eight card slots at a fixed position, keeping only the latest card put on
' each slot. The constructor sets the geometry, then calls Clear, which empties every slot and
' paints placeholders. AddCard places and deals cards, while ColToX and XToCol map slots to pixels
' around a gap of NrEmpty slot widths.
Option Strict Off
Option Explicit On 

Public Class Ablage48 ' Keller & Ablage
  Dim qc As QCard32Pool
  ''' <summary>
  ''' Per slot, -1 when the slot is empty, otherwise one less than the number of cards placed there.
  ''' </summary>
  Dim actCard(7) As Integer
  Dim NrCols As Integer
  Dim NrEmpty As Integer
  Dim Cards(7) As Card
  Dim XBasis, YBasis As Object
  Dim XBreite, CWidth, i, FCount As Integer
  Public Sub New(ByVal QCard As QCard32Pool, ByVal NrCols As Integer, ByVal CardWidth As Integer, ByVal Left As Integer, ByVal Top As Integer, Optional ByVal NrEmpty As Integer = 0)
    qc = QCard
    Me.NrCols = NrCols
    XBasis = Left
    YBasis = Top
    CWidth = CardWidth
    Me.NrEmpty = NrEmpty
    ' Example: CWidth 80, 8 columns and NrEmpty 1 give 720 - 9 = 711 pixels.
    XBreite = CWidth * (NrCols + NrEmpty) - (CWidth - 71)
    Clear()
  End Sub
  Private Function ColToX(ByVal Col As Integer) As Integer
    ' Slots 4 and up shift right past the gap; with CWidth 80 and NrEmpty 1, slot 4 lies 400
    ' pixels right of XBasis.
    Return IIf(Col > 3, Col + NrEmpty, Col) * CWidth + XBasis
  End Function
  Public Sub Clear()
    For i = 0 To 7
      actCard(i) = -1
    Next
    FCount = 0
    Paint()
  End Sub
  Public ReadOnly Property CardCount() As Integer
    Get
      Return FCount
    End Get
  End Property
  Public ReadOnly Property Left() As Integer
    Get
      Return CInt(XBasis)
    End Get
  End Property
  Public ReadOnly Property Top() As Integer
    Get
      Return CInt(YBasis)
    End Get
  End Property
  Public ReadOnly Property Range() As Rectangle
    Get
      Return New Rectangle(CInt(XBasis), CInt(YBasis), XBreite, 96)
    End Get
  End Property
  Public ReadOnly Property XToCol(ByVal X As Integer) As Integer
    Get
      XToCol = CInt(X - XBasis)
      If XToCol > NrCols / 2 * CWidth Then XToCol = XToCol - NrEmpty * CWidth
      XToCol = CInt(Int(XToCol / CWidth))
    End Get
  End Property


  Default Public ReadOnly Property TopMostCard(ByVal SrcCol As Integer) As Card
    Get
      If actCard(SrcCol) < 0 Then
        Return Nothing
      Else
        Return Cards(SrcCol)
      End If
    End Get
  End Property
  Public Sub AddCard(ByVal SrcCard As Card, ByVal DestCol As Integer)
    actCard(DestCol) += 1
    ' Overwrites the slot's previous card, so only the newest one stays reachable.
    Cards(DestCol) = SrcCard
    SrcCard.PicX = ColToX(DestCol)
    SrcCard.PicY = CInt(YBasis)
    SrcCard.Area = AreaCode.Ablage
    SrcCard.PosC = DestCol
    SrcCard.PosR = 0
    qc.DealCard(SrcCard.CardNr, ColToX(DestCol), CInt(YBasis))
    SrcCard.Disabled = True
    FCount += 1
  End Sub
  Public Sub Paint()
    For i = 0 To NrCols - 1
      If actCard(i) < 0 Then
        qc.DrawSymbol(3, ColToX(i), CInt(YBasis))
      Else
        qc.DrawCard(Cards(i).CardNr, Cards(i).PicX, CInt(YBasis))
      End If
    Next
  End Sub
End Class
