''' <summary>
''' Returns the DiscWiggleRoom value of the given Last as a Double.
''' </summary>
Friend NotInheritable Class ClipThicknessReader
    Friend Shared Function Read(o As Last) As Double
        Return o.DiscWiggleRoom
    End Function
End Class
