Friend NotInheritable Class BottomIntSetter
    ''' <summary>
    ''' Writes FlattenQuadMeshCount; BottomValueGetter.GetValue reads the same integer back.
    ''' </summary>
    Friend Shared Sub SetValue(ByVal b As Bottom, ByVal value As Integer)
        b.FlattenQuadMeshCount = value
    End Sub
End Class
