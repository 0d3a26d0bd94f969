''' <summary>
''' Assigns a SubD to BLSubD, the property PrimarySubDReader returns.
''' </summary>
Friend NotInheritable Class PrimarySubDWriter
    Friend Shared Sub Invoke(o As Last, value As Rhino.Geometry.SubD)
        o.BLSubD = value
    End Sub
End Class
