''' <summary>
''' Stores a ConvexCornerOption in ConvexCornerTest of a SubDCreationOptions object; the two subs
''' are interchangeable, and the option must be set before the options are used.
''' </summary>
Friend NotInheritable Class ConvexCornerSetter
    Friend Shared Sub Invoke(options As Rhino.Geometry.SubDCreationOptions, value As Rhino.Geometry.SubDCreationOptions.ConvexCornerOption)
        options.ConvexCornerTest = value
    End Sub
    Friend Shared Sub SetValue(options As Rhino.Geometry.SubDCreationOptions, value As Rhino.Geometry.SubDCreationOptions.ConvexCornerOption)
        options.ConvexCornerTest = value
    End Sub
End Class
