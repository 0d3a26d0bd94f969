''' <summary>
''' Write stores value directly into the Last's Length, with no conversion.
''' </summary>
Friend NotInheritable Class LastValueWriterA
    Friend Shared Sub Write(ByVal l As Last, ByVal value As Double)
        l.Length = value
    End Sub
End Class
