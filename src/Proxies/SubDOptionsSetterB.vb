''' <summary>
''' Sets how interior mesh edges become creases when the SubD is created.
''' </summary>
Friend NotInheritable Class SubDOptionsSetterB
    Friend Shared Sub SetValue(options As Rhino.Geometry.SubDCreationOptions, value As Rhino.Geometry.SubDCreationOptions.InteriorCreaseOption)
        options.InteriorCreaseTest = value
    End Sub
End Class
