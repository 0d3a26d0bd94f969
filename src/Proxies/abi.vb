Friend NotInheritable Class abi
    ''' <summary>
    ''' Returns the BLIATrimmedByOrthotic Brep stored on the given Last object.
    ''' </summary>
    Friend Shared Function uzh(o As Last) As Rhino.Geometry.Brep
        Return o.BLIATrimmedByOrthotic
    End Function
End Class
