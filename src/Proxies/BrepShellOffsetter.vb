''' <summary>
''' Offsets a brep into a solid at the document's absolute tolerance and returns only the first
''' result, or Nothing when the offset yields no pieces. BrepShellOffsetter2 has exactly the same
''' body.
''' </summary>
Friend NotInheritable Class BrepShellOffsetter
    Friend Shared Function Offset(doc As Rhino.RhinoDoc, distance As Double, brep As Rhino.Geometry.Brep) As Rhino.Geometry.Brep
        Dim blends As Rhino.Geometry.Brep() = Nothing, walls As Rhino.Geometry.Brep() = Nothing
        ' Passing solid True connects the original and offset surfaces into one solid, and passing
        ' extend False asks for no extension. The blend and wall outputs are gathered but never
        ' used.
        Dim offsets As Rhino.Geometry.Brep() = Rhino.Geometry.Brep.CreateOffsetBrep(brep, distance, True, False, doc.ModelAbsoluteTolerance, blends, walls)
        ' When several pieces come back, every piece after the first is dropped.
        Return If(offsets IsNot Nothing AndAlso offsets.Length > 0, offsets(0), Nothing)
    End Function
End Class
Friend NotInheritable Class BrepShellOffsetter2
    Friend Shared Function Offset(doc As Rhino.RhinoDoc, distance As Double, brep As Rhino.Geometry.Brep) As Rhino.Geometry.Brep
        Dim blends As Rhino.Geometry.Brep() = Nothing, walls As Rhino.Geometry.Brep() = Nothing
        Dim offsets As Rhino.Geometry.Brep() = Rhino.Geometry.Brep.CreateOffsetBrep(brep, distance, True, False, doc.ModelAbsoluteTolerance, blends, walls)
        Return If(offsets IsNot Nothing AndAlso offsets.Length > 0, offsets(0), Nothing)
    End Function
End Class
