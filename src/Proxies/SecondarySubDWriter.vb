''' <summary>
''' Assigns a SubD to a Last's BLIASubD, which SecondarySubDReader reads back.
''' </summary>
Friend NotInheritable Class SecondarySubDWriter
    Friend Shared Sub Invoke(o As Last, value As Rhino.Geometry.SubD)
        o.BLIASubD = value
    End Sub
End Class
