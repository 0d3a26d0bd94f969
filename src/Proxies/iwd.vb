''' <summary>
''' Returns the Last's ChopToeDistance Double; ipn writes the related ChopToeDistanceMult.
''' </summary>
Friend NotInheritable Class iwd
    Friend Shared Function amog(o As Last) As Double
        Return o.ChopToeDistance
    End Function
End Class
