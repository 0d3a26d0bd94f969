Friend NotInheritable Class ViewUpgrader
    ''' <summary>
    ''' Calls CreateDimensions2 on the Last, passing the target Rhino document.
    ''' </summary>
    Friend Shared Sub lineout_scale(o As Last, doc As Rhino.RhinoDoc)
        o.CreateDimensions2(doc)
    End Sub
End Class
