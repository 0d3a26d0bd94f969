''' <summary>
''' Returns a foot's Length; all five methods here are identical, so any of the names gives the same
''' result.
''' </summary>
Friend NotInheritable Class ScaleCalculator
    Friend Shared Function Calculate(foot As Foot) As Double
        Return foot.Length
    End Function
    Friend Shared Function GetLength(foot As Foot) As Double
        Return foot.Length
    End Function
    Friend Shared Function GetScale(foot As Foot) As Double
        Return foot.Length
    End Function
    Friend Shared Function GetValue(foot As Foot) As Double
        Return foot.Length
    End Function
    ''' <summary>
    ''' uyh returns foot.Length, just like its four siblings.
    ''' </summary>
    Friend Shared Function uyh(foot As Foot) As Double
        Return foot.Length
    End Function
End Class

''' <summary>
''' A second set of six identical methods, each returning the Length of a Last instead of a Foot, so
''' callers may use any of them.
''' </summary>
Friend NotInheritable Class ScaleCalculator2
    Friend Shared Function GetScale(o As Last) As Double
        Return o.Length
    End Function
    Friend Shared Function Calculate(o As Last) As Double
        Return o.Length
    End Function
    Friend Shared Function GetValue(o As Last) As Double
        Return o.Length
    End Function
    ''' <summary>
    ''' alqk matches the others here and returns o.Length unchanged.
    ''' </summary>
    Friend Shared Function alqk(o As Last) As Double
        Return o.Length
    End Function
    Friend Shared Function Compute(o As Last) As Double
        Return o.Length
    End Function
    Friend Shared Function GetFactor(o As Last) As Double
        Return o.Length
    End Function
End Class
