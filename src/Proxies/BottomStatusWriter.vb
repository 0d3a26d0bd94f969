Friend NotInheritable Class BottomStatusWriter
    ''' <summary>
    ''' Writes the Bottom's IsSeed flag; BottomStatusReader.GetValue reads it back.
    ''' </summary>
    Friend Shared Sub SetValue(o As Bottom, value As Boolean)
        o.IsSeed = value
    End Sub
End Class
