''' <summary>
''' Write the three support-plate values, one class each, matching BottomGetter01 through 03.
''' </summary>
Friend NotInheritable Class BottomSetter01
    Friend Shared Sub SetValue(ByVal b As Bottom, ByVal value As Double)
        b.SupportPlateGap = value
    End Sub
End Class
''' <summary>
''' Thickness, also written by BottomParamSetterB.
''' </summary>
Friend NotInheritable Class BottomSetter02
    Friend Shared Sub SetValue(ByVal b As Bottom, ByVal value As Double)
        b.SupportPlateThickness = value
    End Sub
End Class
''' <summary>
''' Boundary offset, also written by BottomParamSetterC.
''' </summary>
Friend NotInheritable Class BottomSetter03
    Friend Shared Sub SetValue(ByVal b As Bottom, ByVal value As Double)
        b.SupportPlateBoundaryOffset = value
    End Sub
End Class
