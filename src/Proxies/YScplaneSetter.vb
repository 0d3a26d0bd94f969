Friend NotInheritable Class YScplaneSetter
    ''' <summary>
    ''' Sets the Bottom object's RetainFeatherEdge flag to the given Boolean value.
    ''' </summary>
    Friend Shared Sub Apply(ByVal b As Bottom, ByVal value As Boolean)
        b.RetainFeatherEdge = value
    End Sub
End Class
