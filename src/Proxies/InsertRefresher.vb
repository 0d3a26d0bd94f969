''' <summary>
''' Makes three calls on one Insert, told apart by their arguments. Refresh with no document runs
''' CalculateLinearMeasurementsFromMults, Invoke returns the result of DesignSurfaces, and Refresh
''' with a document and a flag runs AddGeometryObjects.
''' </summary>
Friend NotInheritable Class InsertRefresher
    Friend Shared Sub Refresh(o As Insert)
        o.CalculateLinearMeasurementsFromMults()
    End Sub
    Friend Shared Function Invoke(o As Insert, doc As Rhino.RhinoDoc) As Boolean
        Return o.DesignSurfaces(doc)
    End Function
    Friend Shared Sub Refresh(o As Insert, doc As Rhino.RhinoDoc, flag As Boolean)
        o.AddGeometryObjects(doc, flag)
    End Sub
End Class
