Friend NotInheritable Class BottomStatusReader
    ''' <summary>
    ''' Returns the Bottom's IsSeed flag; BottomStatusWriter.SetValue writes it.
    ''' </summary>
    Friend Shared Function GetValue(o As Bottom) As Boolean
        Return o.IsSeed
    End Function
End Class
