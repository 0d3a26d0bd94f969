Friend NotInheritable Class Parameter29Writer
    Friend Shared Sub Write(o As Last, value As Double)
        o.WaistGirthMult = value
    End Sub
End Class
