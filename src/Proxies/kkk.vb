''' <summary>
''' Assigns the passed linear dimension to the Last's DCAmaxyCpa, whose name ends in lowercase pa.
''' </summary>
Friend NotInheritable Class kkk
    Friend Shared Sub apqu(o As Last, value As Rhino.Geometry.LinearDimension)
        o.DCAmaxyCpa = value
    End Sub
End Class
