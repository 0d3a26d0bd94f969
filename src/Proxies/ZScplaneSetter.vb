Friend NotInheritable Class ZScplaneSetter
    ''' <summary>
    ''' Sets the Bottom object's SnapComponentBodyBottomToSoleBottom flag to the given Boolean
    ''' value.
    ''' </summary>
    Friend Shared Sub Apply(ByVal b As Bottom, ByVal value As Boolean)
        b.SnapComponentBodyBottomToSoleBottom = value
    End Sub
End Class
