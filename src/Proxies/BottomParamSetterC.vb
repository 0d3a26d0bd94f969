Friend NotInheritable Class BottomParamSetterC
    ''' <summary>
    ''' Writes SupportPlateBoundaryOffset, as BottomSetter03 also does; BottomGetter03 reads it.
    ''' </summary>
    Friend Shared Sub Apply(ByVal b As Bottom, ByVal value As Double)
        b.SupportPlateBoundaryOffset = value
    End Sub
End Class
