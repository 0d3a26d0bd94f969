Friend NotInheritable Class JoinSourceHolder
    ''' <summary>
    ''' Returns the ChopToeBox Brep held by the given Last, unchanged.
    ''' </summary>
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.Brep
        Return o.ChopToeBox
    End Function
End Class
