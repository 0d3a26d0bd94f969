Friend NotInheritable Class BottomParamSetterB
    ''' <summary>
    ''' Writes SupportPlateThickness, as BottomSetter02 also does; BottomGetter02 reads it.
    ''' </summary>
    Friend Shared Sub Apply(ByVal b As Bottom, ByVal value As Double)
        b.SupportPlateThickness = value
    End Sub
End Class
