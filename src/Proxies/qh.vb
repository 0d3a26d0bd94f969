''' <summary>
''' Stores the given Brep into the Last's BLIATrimmedByOrthotic property.
''' </summary>
Friend NotInheritable Class qh
    Friend Shared Sub udf(o As Last, value As Rhino.Geometry.Brep)
        o.BLIATrimmedByOrthotic = value
    End Sub
End Class
