''' <summary>
''' Create and GetEnumerator both return a new enumerator over a brep's face list. The enumerator
''' starts before the first face, so MoveNext must be called before Current is read.
''' </summary>
Friend NotInheritable Class FaceEnumeratorFactory
    Friend Shared Function Create(faces As Rhino.Geometry.Collections.BrepFaceList) As IEnumerator(Of Rhino.Geometry.BrepFace)
        Return faces.GetEnumerator()
    End Function
    Friend Shared Function GetEnumerator(faces As Rhino.Geometry.Collections.BrepFaceList) As IEnumerator(Of Rhino.Geometry.BrepFace)
        Return faces.GetEnumerator()
    End Function
End Class
