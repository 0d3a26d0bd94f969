''' <summary>
''' Read the three support toe angles, one class each; BottomValueSetter21 through 23 write them.
''' </summary>
Friend NotInheritable Class BottomValueReader01
    Friend Shared Function GetValue(b As Bottom) As Double
        Return b.SupportToeMedialAngle
    End Function
End Class
''' <summary>
''' Anterior angle, written by BottomValueSetter22.
''' </summary>
Friend NotInheritable Class BottomValueReader02
    Friend Shared Function GetValue(b As Bottom) As Double
        Return b.SupportToeAnteriorAngle
    End Function
End Class
''' <summary>
''' Lateral angle, written by BottomValueSetter23.
''' </summary>
Friend NotInheritable Class BottomValueReader03
    Friend Shared Function GetValue(b As Bottom) As Double
        Return b.SupportToeLateralAngle
    End Function
End Class
