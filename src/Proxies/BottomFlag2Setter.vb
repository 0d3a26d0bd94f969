Friend NotInheritable Class BottomFlag2Setter
    ''' <summary>
    ''' Sets TrimComponentBodyByInsertSurface on a Bottom; BottomFlatCheck.Invoke reads the same
    ''' member back.
    ''' </summary>
    Friend Shared Sub Apply(ByVal b As Bottom, ByVal value As Boolean)
        b.TrimComponentBodyByInsertSurface = value
    End Sub
End Class
