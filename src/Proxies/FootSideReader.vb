''' <summary>
''' Returns the Foot's ArchType as a Double, the value FootModeReader.Read also returns.
''' </summary>
Friend NotInheritable Class FootSideReader
    Friend Shared Function GetSide(foot As Foot) As Double
        Return foot.ArchType
    End Function
End Class
