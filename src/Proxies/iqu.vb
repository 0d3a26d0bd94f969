''' <summary>
''' Stores the given Double in the Last's FrontalDistanceFromCentralAxisMult property unchanged.
''' </summary>
Friend NotInheritable Class iqu
    Friend Shared Sub amdo(o As Last, value As Double)
        o.FrontalDistanceFromCentralAxisMult = value
    End Sub
End Class
