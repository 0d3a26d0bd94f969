''' <summary>
''' Assigns InsertTopSubD, just as InsertSubDSetter.Invoke does.
''' </summary>
Friend NotInheritable Class InsertSubDWriter
    Friend Shared Sub Invoke(o As Insert, value As Rhino.Geometry.SubD)
        o.InsertTopSubD = value
    End Sub
End Class
