''' <summary>
''' Assigns the Last's DLastTopLength linear dimension, which NegativeSecondBoxKeyResolver reads
''' back.
''' </summary>
Friend NotInheritable Class NegativeSecondBoxLeaderWriter
    Friend Shared Sub SetValue(o As Last, value As Rhino.Geometry.LinearDimension)
        o.DLastTopLength = value
    End Sub
End Class
