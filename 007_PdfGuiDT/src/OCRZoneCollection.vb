' Wraps a Visual Basic Collection of OCR zone rectangles. Add builds each zone from four bounds,
' and Item, Count, Remove and For Each enumeration all work on that same inner collection, which
' the constructor creates.
Option Strict Off
Option Explicit On

Friend Class OCRZoneCollection
   Implements IEnumerable

   Private mCol As Collection

   Public Function Add(ByRef leftBound As Short, ByRef rightBound As Short, ByRef topBound As Short, ByRef bottomBound As Short, Optional ByRef sKey As String = "") As clsCVOcrZone
      Dim objNewMember As New clsCVOcrZone
      objNewMember.leftBound = leftBound
      objNewMember.rightBound = rightBound
      objNewMember.topBound = topBound
      objNewMember.bottomBound = bottomBound

      ' An empty key adds the zone without a key. A key that is already in use makes
      ' Collection.Add throw, and keys are compared case-insensitively.
      If Len(sKey) = 0 Then
         mCol.Add(objNewMember)
      Else
         mCol.Add(objNewMember, sKey)
      End If

      Add = objNewMember
      objNewMember = Nothing

   End Function

   Default Public ReadOnly Property Item(ByVal vntIndexKey As Object) As clsCVOcrZone
      Get
         ' Numeric indexes start at 1 and strings act as keys. The Object result converts to
         ' clsCVOcrZone implicitly because Option Strict is Off.
         Item = mCol.Item(vntIndexKey)
      End Get
   End Property

   Public ReadOnly Property Count() As Integer
      Get
         Count = mCol.Count
      End Get
   End Property


   Public Function GetEnumerator() As System.Collections.IEnumerator Implements IEnumerable.GetEnumerator
      GetEnumerator = mCol.GetEnumerator
   End Function

   Public Sub Remove(ByRef vntIndexKey As Object)
      mCol.Remove(vntIndexKey)
   End Sub


   Private Sub Class_Initialize_Renamed()
      mCol = New Collection
   End Sub
   Public Sub New()
      MyBase.New()
      Class_Initialize_Renamed()
   End Sub

   Private Sub Class_Terminate_Renamed()
      mCol = Nothing
   End Sub

End Class
