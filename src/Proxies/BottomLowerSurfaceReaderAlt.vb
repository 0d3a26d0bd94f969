Friend NotInheritable Class BottomLowerSurfaceReaderAlt
    ''' <summary>
    ''' Returns the Bottom's OffsetBAT Brep, the alternative to OffsetBLT read by
    ''' BottomLowerSurfaceReader.
    ''' </summary>
    Friend Shared Function Invoke(o As Bottom) As Rhino.Geometry.Brep
        Return o.OffsetBAT
    End Function
End Class
