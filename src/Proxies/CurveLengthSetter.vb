''' <summary>
''' Writes FrontalDistanceFromCentralAxis itself, not the Mult value that CurveLengthReader reads.
''' </summary>
Friend NotInheritable Class CurveLengthSetter
    Friend Shared Sub whe(l As Last, value As Double)
        l.FrontalDistanceFromCentralAxis = value
    End Sub
End Class
