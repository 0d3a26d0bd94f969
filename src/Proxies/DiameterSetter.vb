''' <summary>
''' There are two setters on the last: DiameterSetter1 writes PoffsetMult and DiameterSetter2 writes
''' AHm.
''' </summary>
Friend NotInheritable Class DiameterSetter1
    Friend Shared Sub SetValue(o As Last, value As Double)
        o.PoffsetMult = value
    End Sub
End Class

Friend NotInheritable Class DiameterSetter2
    Friend Shared Sub SetValue(o As Last, value As Double)
        o.AHm = value
    End Sub
End Class
