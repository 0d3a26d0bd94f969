''' <summary>
''' Returns InsertTopSubDExtended, a separate SubD property from InsertTopSubD.
''' </summary>
Friend NotInheritable Class InsertSoleReader
    Friend Shared Function GetSole(o As Insert) As Rhino.Geometry.SubD
        Return o.InsertTopSubDExtended
    End Function
End Class
