''' <summary>
''' Returns a Last's AllowanceBallGirthSock; Section4StartWriter sets that value.
''' </summary>
Friend NotInheritable Class Section4StartReader
    Friend Shared Function Read(o As Last) As Double
        Return o.AllowanceBallGirthSock
    End Function
End Class
