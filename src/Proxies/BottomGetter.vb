''' <summary>
''' Reads the Bottom's three support-plate values, one class each: gap, thickness and boundary
''' offset.
''' </summary>
Friend NotInheritable Class BottomGetter01
    Friend Shared Function GetValue(ByVal b As Bottom) As Double
        Return b.SupportPlateGap
    End Function
End Class
''' <summary>
''' Reads the thickness that BottomSetter02 and BottomParamSetterB write.
''' </summary>
Friend NotInheritable Class BottomGetter02
    Friend Shared Function GetValue(ByVal b As Bottom) As Double
        Return b.SupportPlateThickness
    End Function
End Class
''' <summary>
''' Reads the boundary offset that BottomSetter03 and BottomParamSetterC write.
''' </summary>
Friend NotInheritable Class BottomGetter03
    Friend Shared Function GetValue(ByVal b As Bottom) As Double
        Return b.SupportPlateBoundaryOffset
    End Function
End Class
