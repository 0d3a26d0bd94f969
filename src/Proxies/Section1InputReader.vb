''' <summary>
''' Returns a Last's AllowanceHeelWidthSpace; Section1InputWriter sets that value.
''' </summary>
Friend NotInheritable Class Section1InputReader
    Friend Shared Function Read(o As Last) As Double
        Return o.AllowanceHeelWidthSpace
    End Function
End Class
