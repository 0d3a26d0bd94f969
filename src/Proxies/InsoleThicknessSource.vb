''' <summary>
''' Returns a Last's InsertDepth, a property of Last that is separate from Insert.InsertDepth.
''' </summary>
Friend NotInheritable Class InsoleThicknessSource
    Friend Shared Function GetThickness(o As Last) As Double
        Return o.InsertDepth
    End Function
End Class
