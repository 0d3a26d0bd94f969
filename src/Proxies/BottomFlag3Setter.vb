Friend NotInheritable Class BottomFlag3Setter
    ''' <summary>
    ''' Sets the Bottom's MakeSubdD flag; BottomSubDCheck.IsSubD reads the same member back.
    ''' </summary>
    Friend Shared Sub Apply(ByVal b As Bottom, ByVal value As Boolean)
        b.MakeSubdD = value
    End Sub
End Class
