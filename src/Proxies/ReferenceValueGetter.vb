''' <summary>
''' The two getters read CLTCmpCPa and CLTCmaCPp, whereas ResultWriter010 writes the CAST-prefixed
''' CASTCmaCPp.
''' </summary>
Friend NotInheritable Class ReferenceValueGetter1
    Friend Shared Function Invoke(o As Last) As Double
        Return o.CLTCmpCPa
    End Function
End Class

Friend NotInheritable Class ReferenceValueGetter2
    Friend Shared Function Invoke(o As Last) As Double
        Return o.CLTCmaCPp
    End Function
End Class
