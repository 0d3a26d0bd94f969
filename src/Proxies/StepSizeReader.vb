''' <summary>
''' Returns the RGSFBackOff value of a Last through method wso.
''' </summary>
Friend NotInheritable Class StepSizeReader
    Friend Shared Function wso(o As Last) As Double
        Return o.RGSFBackOff
    End Function
End Class
