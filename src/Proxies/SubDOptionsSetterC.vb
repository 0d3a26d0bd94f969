''' <summary>
''' Sets how convex mesh corners are treated during SubD creation.
''' </summary>
Friend NotInheritable Class SubDOptionsSetterC
    Friend Shared Sub SetValue(options As Rhino.Geometry.SubDCreationOptions, value As Rhino.Geometry.SubDCreationOptions.ConvexCornerOption)
        options.ConvexCornerTest = value
    End Sub
End Class
