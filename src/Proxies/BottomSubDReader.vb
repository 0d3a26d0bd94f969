''' <summary>
''' All three members return the Bottom's BodyMainSubD; BottomSubDWriter stores it.
''' </summary>
Friend NotInheritable Class BottomSubDReader
    Friend Shared Function Invoke(o As Bottom) As Rhino.Geometry.SubD
        Return o.BodyMainSubD
    End Function
    ''' <summary>
    ''' Same read as Invoke under another name.
    ''' </summary>
    Friend Shared Function GetSubD(o As Bottom) As Rhino.Geometry.SubD
        Return o.BodyMainSubD
    End Function
    Friend Shared Function [Get](o As Bottom) As Rhino.Geometry.SubD
        Return o.BodyMainSubD
    End Function
End Class
