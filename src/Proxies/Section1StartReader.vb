''' <summary>
''' Returns a Last's AllowanceHeelWidthSock; Section1StartWriter sets that value.
''' </summary>
Friend NotInheritable Class Section1StartReader
    Friend Shared Function Read(o As Last) As Double
        Return o.AllowanceHeelWidthSock
    End Function
End Class
