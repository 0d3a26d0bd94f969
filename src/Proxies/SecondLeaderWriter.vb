''' <summary>
''' Assigns a LinearDimension to the DCAlaxyCpa property of a Last.
''' </summary>
Friend NotInheritable Class SecondLeaderWriter
    Friend Shared Sub SetValue(o As Last, value As Rhino.Geometry.LinearDimension)
        o.DCAlaxyCpa = value
    End Sub
End Class
