Friend NotInheritable Class bcy
    ''' <summary>
    ''' Returns the Foot object's AverageMalleolusHeight value as a Double, with no conversion.
    ''' </summary>
    Friend Shared Function xci(foot As Foot) As Double
        Return foot.AverageMalleolusHeight
    End Function
End Class
