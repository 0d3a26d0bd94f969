Friend NotInheritable Class BottomLowerSurfaceReader
    ''' <summary>
    ''' Returns the Bottom's OffsetBLT Brep; BottomUpperSurfaceReader reads OffsetBLB, a separate
    ''' member.
    ''' </summary>
    Friend Shared Function Invoke(o As Bottom) As Rhino.Geometry.Brep
        Return o.OffsetBLT
    End Function
End Class
