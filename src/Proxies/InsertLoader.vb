''' <summary>
''' Load has two overloads: given a document it calls ApplyLayerStates, and without one it returns
''' the insert's Clone.
''' </summary>
Friend NotInheritable Class InsertLoader
    Friend Shared Sub Load(o As Insert, doc As Rhino.RhinoDoc)
        o.ApplyLayerStates(doc)
    End Sub
    Friend Shared Function Load(o As Insert) As Insert
        Return o.Clone()
    End Function
End Class
