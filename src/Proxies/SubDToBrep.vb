''' <summary>
''' Converts the given SubD to a Brep and returns it.
''' </summary>
Friend NotInheritable Class SubDToBrep
    Friend Shared Function Convert(subd As Rhino.Geometry.SubD) As Rhino.Geometry.Brep
        Return subd.ToBrep()
    End Function
End Class
