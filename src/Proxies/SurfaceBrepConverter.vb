''' <summary>
''' Returns a duplicate of the Brep, so later edits leave the input unchanged.
''' </summary>
Friend NotInheritable Class SurfaceBrepConverter
    Friend Shared Function ToBrep(brep As Rhino.Geometry.Brep) As Rhino.Geometry.Brep
        Return brep.DuplicateBrep()
    End Function
End Class
