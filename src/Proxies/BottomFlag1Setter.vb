Friend NotInheritable Class BottomFlag1Setter
    ''' <summary>
    ''' Sets BuildBottomBody on a Bottom; BottomFlagWriter.SetFlag writes the same member under
    ''' another name.
    ''' </summary>
    Friend Shared Sub Apply(ByVal b As Bottom, ByVal value As Boolean)
        b.BuildBottomBody = value
    End Sub
End Class
