''' <summary>
''' Offset only calls the Insert's OffsetLiftTop for doc.
''' </summary>
Friend NotInheritable Class LiftTopOffsetter
    Friend Shared Sub Offset(o As Insert, doc As Rhino.RhinoDoc)
        o.OffsetLiftTop(doc)
    End Sub
End Class
