''' <summary>
''' Advances a BrepFace enumerator and returns False once every face has been passed.
''' </summary>
Friend NotInheritable Class EnumeratorMoveNext
    Friend Shared Function MoveNext(e As IEnumerator(Of Rhino.Geometry.BrepFace)) As Boolean
        Return e.MoveNext()
    End Function
End Class
