''' <summary>
''' FactorGetter1 returns the Last's CASTCmpCPp and FactorGetter2 returns its CASTCmaCPp, both as
''' Double.
''' </summary>
Friend NotInheritable Class FactorGetter1
    Friend Shared Function Invoke(o As Last) As Double
        Return o.CASTCmpCPp
    End Function
End Class

Friend NotInheritable Class FactorGetter2
    Friend Shared Function Invoke(o As Last) As Double
        Return o.CASTCmaCPp
    End Function
End Class
