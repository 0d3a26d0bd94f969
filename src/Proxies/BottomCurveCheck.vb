''' <summary>
''' Returns the BuildBottomBody flag of a Bottom as a Boolean.
''' </summary>
Friend NotInheritable Class BottomCurveCheck
    Friend Shared Function Invoke(o As Bottom) As Boolean
        Return o.BuildBottomBody
    End Function
End Class
