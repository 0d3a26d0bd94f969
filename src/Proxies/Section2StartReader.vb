''' <summary>
''' Returns a Last's AllowanceBallWidthSock; Section2StartWriter sets that value.
''' </summary>
Friend NotInheritable Class Section2StartReader
    Friend Shared Function Read(o As Last) As Double
        Return o.AllowanceBallWidthSock
    End Function
End Class
