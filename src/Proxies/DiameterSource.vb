''' <summary>
''' DiameterSource1 reads PoffsetMult and DiameterSource2 reads AHm, matching the two DiameterSetter
''' classes.
''' </summary>
Friend NotInheritable Class DiameterSource1
    Friend Shared Function GetValue(o As Last) As Double
        Return o.PoffsetMult
    End Function
End Class

Friend NotInheritable Class DiameterSource2
    Friend Shared Function GetValue(o As Last) As Double
        Return o.AHm
    End Function
End Class
