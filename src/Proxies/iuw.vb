''' <summary>
''' Returns the Last's WedgeAngleMult Double with no conversion step.
''' </summary>
Friend NotInheritable Class iuw
    Friend Shared Function amls(o As Last) As Double
        Return o.WedgeAngleMult
    End Function
End Class
