''' <summary>
''' Returns a Last's AllowanceLengthSock; Section3StartWriter sets that value.
''' </summary>
Friend NotInheritable Class Section3StartReader
    Friend Shared Function Read(o As Last) As Double
        Return o.AllowanceLengthSock
    End Function
End Class
