''' <summary>
''' Assigns the given curve to the plug-in's LastCopyMeshUnrolledOutline property.
''' </summary>
Friend NotInheritable Class TopCurveSetter
    Friend Shared Sub SetCurve(p As BrariRex.BrariRexPlugIn, value As Rhino.Geometry.Curve)
        p.LastCopyMeshUnrolledOutline = value
    End Sub
End Class
