''' <summary>
''' Returns the face at which a BrepFace enumerator currently stands.
''' </summary>
Friend NotInheritable Class FaceEnumeratorCurrent
    Friend Shared Function GetCurrent(e As IEnumerator(Of Rhino.Geometry.BrepFace)) As Rhino.Geometry.BrepFace
        Return e.Current
    End Function
End Class
