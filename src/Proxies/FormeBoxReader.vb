''' <summary>
''' Returns the Last's ChopToeBox Brep; a Nothing argument raises NullReferenceException.
''' </summary>
Friend NotInheritable Class FormeBoxReader
    Friend Shared Function GetForme(l As Last) As Rhino.Geometry.Brep
        Return l.ChopToeBox
    End Function
End Class
