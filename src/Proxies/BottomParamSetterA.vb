Friend NotInheritable Class BottomParamSetterA
    ''' <summary>
    ''' Writes SupportPlateGap, as BottomSetter01 and BottomValueSetter.Apply also do.
    ''' </summary>
    Friend Shared Sub Apply(ByVal b As Bottom, ByVal value As Double)
        b.SupportPlateGap = value
    End Sub
End Class
