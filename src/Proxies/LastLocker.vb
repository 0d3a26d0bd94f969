''' <summary>
''' Forwards the document and lock flag to the last's ApplyLayer01, returning nothing.
''' </summary>
Friend NotInheritable Class LastLocker
    Friend Shared Sub Apply(o As Last, doc As Rhino.RhinoDoc, locked As Boolean)
        o.ApplyLayer01(doc, locked)
    End Sub
End Class
