''' <summary>
''' Invoke assigns ApexHeight, the member that ApexHeightGetter.Invoke reads.
''' </summary>
Friend NotInheritable Class ApexHeightSetter
    Friend Shared Sub Invoke(o As Insert, value As Double)
        o.ApexHeight = value
    End Sub
End Class
