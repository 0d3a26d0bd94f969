Friend NotInheritable Class JointWidthReader
    ''' <summary>
    ''' Returns the given Last's NutCavityWidth value through the method wrq.
    ''' </summary>
    Friend Shared Function wrq(o As Last) As Double
        Return o.NutCavityWidth
    End Function
End Class
