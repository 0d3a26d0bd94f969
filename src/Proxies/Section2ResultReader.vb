''' <summary>
''' Returns a Last's AllowanceBallWidthPerp value; Section2TotalWriter sets it.
''' </summary>
Friend NotInheritable Class Section2ResultReader
    Friend Shared Function Read(o As Last) As Double
        Return o.AllowanceBallWidthPerp
    End Function
End Class
