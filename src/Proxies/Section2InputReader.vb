''' <summary>
''' Returns a Last's AllowanceBallWidthSpace; Section2InputWriter sets that value.
''' </summary>
Friend NotInheritable Class Section2InputReader
    Friend Shared Function Read(o As Last) As Double
        Return o.AllowanceBallWidthSpace
    End Function
End Class
