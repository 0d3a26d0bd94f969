''' <summary>
''' Returns the Bottom's BodyMainSubD SubD field without changing it.
''' </summary>
Friend NotInheritable Class ModelSubDSource
    Friend Shared Function GetSubD(o As Bottom) As Rhino.Geometry.SubD
        Return o.BodyMainSubD
    End Function
End Class
