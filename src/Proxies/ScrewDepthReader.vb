''' <summary>
''' Returns the Last's LockScrewNeckLength through the wtg method.
''' </summary>
Friend NotInheritable Class ScrewDepthReader
    Friend Shared Function wtg(o As Last) As Double
        Return o.LockScrewNeckLength
    End Function
End Class
