''' <summary>
''' Passes all seven arguments to the Last's UpdateDimensions in the same order. Swapping any two
''' offsets changes which dimension each value adjusts.
''' </summary>
Friend NotInheritable Class ObjectScaler
    Friend Shared Sub Scale(o As Last, topOffset As Double, widthOffset As Double, baseOffset As Double, lengthOffset As Double, middleOffset As Double, depthOffset As Double, adjustAngles As Boolean)
        o.UpdateDimensions(topOffset, widthOffset, baseOffset, lengthOffset, middleOffset, depthOffset, adjustAngles)
    End Sub
End Class
