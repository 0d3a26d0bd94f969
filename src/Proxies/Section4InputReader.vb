''' <summary>
''' Returns a Last's AllowanceBallGirthSpace; Section4InputWriter sets that value.
''' </summary>
Friend NotInheritable Class Section4InputReader
    Friend Shared Function Read(o As Last) As Double
        Return o.AllowanceBallGirthSpace
    End Function
End Class
