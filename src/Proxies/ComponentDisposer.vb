''' <summary>
''' Calls Dispose on the given enumerator over Brep faces.
''' </summary>
Friend NotInheritable Class ComponentDisposer
    Friend Shared Sub Dispose(e As IEnumerator(Of Rhino.Geometry.BrepFace))
        e.Dispose()
    End Sub
End Class
