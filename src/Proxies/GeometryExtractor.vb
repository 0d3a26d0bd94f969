''' <summary>
''' Pulls the geometry out of an object reference by calling its Geometry method.
''' </summary>
Friend NotInheritable Class GeometryExtractor
    Friend Shared Function GetGeometry(objref As Rhino.DocObjects.ObjRef) As Rhino.Geometry.GeometryBase
        Return objref.Geometry()
    End Function
End Class
