''' <summary>
''' Reads the current element of either a dictionary enumerator or a BrepFace enumerator. The
''' dictionary enumerator is taken ByRef, so no copy of the struct is made.
''' </summary>
Friend NotInheritable Class EnumeratorCurrent
    Friend Shared Function GetCurrent(Of TKey, TValue)(ByRef enumerator As Dictionary(Of TKey, TValue).Enumerator) As KeyValuePair(Of TKey, TValue)
        Return enumerator.Current
    End Function
    Friend Shared Function GetCurrent(e As IEnumerator(Of Rhino.Geometry.BrepFace)) As Rhino.Geometry.BrepFace
        Return e.Current
    End Function
End Class
