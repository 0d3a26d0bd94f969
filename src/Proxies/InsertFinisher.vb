''' <summary>
''' Calls the insert's ApplyOptions with the document and the applyAll flag, then returns its
''' Boolean result.
''' </summary>
Friend NotInheritable Class InsertFinisher
    Friend Shared Function Finish(o As Insert, doc As Rhino.RhinoDoc, applyAll As Boolean) As Boolean
        Return o.ApplyOptions(doc, applyAll)
    End Function
End Class
