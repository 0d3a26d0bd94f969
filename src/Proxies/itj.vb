''' <summary>
''' Reads the Last's HeelSeatDrop Double directly from the instance passed in.
''' </summary>
Friend NotInheritable Class itj
    Friend Shared Function amis(o As Last) As Double
        Return o.HeelSeatDrop
    End Function
End Class
