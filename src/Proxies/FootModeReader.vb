''' <summary>
''' Returns the Foot's ArchType as a Double, the value FootSideReader also returns.
''' </summary>
Friend NotInheritable Class FootModeReader
    Friend Shared Function Read(o As Foot) As Double
        Return o.ArchType
    End Function
End Class
