''' <summary>
''' Write stores value into BallWidth, the property that LastWidthSource reads.
''' </summary>
Friend NotInheritable Class LastValueWriterB
    Friend Shared Sub Write(ByVal l As Last, ByVal value As Double)
        l.BallWidth = value
    End Sub
End Class
