Friend NotInheritable Class BottomUpperSurfaceReader
    ''' <summary>
    ''' Returns OffsetBLB, a separate Brep from the OffsetBLT and OffsetBAT read elsewhere.
    ''' </summary>
    Friend Shared Function Invoke(o As Bottom) As Rhino.Geometry.Brep
        Return o.OffsetBLB
    End Function
End Class
