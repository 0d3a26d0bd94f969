Friend NotInheritable Class BottomValueGetter
    ''' <summary>
    ''' Returns FlattenQuadMeshCount, the integer that BottomIntSetter.SetValue writes.
    ''' </summary>
    Friend Shared Function GetValue(ByVal b As Bottom) As Integer
        Return b.FlattenQuadMeshCount
    End Function
End Class
