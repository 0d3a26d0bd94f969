Friend NotInheritable Class eyh
    ''' <summary>
    ''' Writes the given Double into the Foot object's WaistGirth property.
    ''' </summary>
    Friend Shared Sub aesw(foot As Foot, value As Double)
        foot.WaistGirth = value
    End Sub
End Class
