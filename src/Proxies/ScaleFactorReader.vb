''' <summary>
''' Returns the Last's ScaleFactor number through the wqy method.
''' </summary>
Friend NotInheritable Class ScaleFactorReader
    Friend Shared Function wqy(o As Last) As Double
        Return o.ScaleFactor
    End Function
End Class
