''' <summary>
''' FinalValueSetter1 writes a Last's InstepGirthPlaneAngle, and FinalValueSetter2 writes its
''' WaistGirthConcaveAngleLateral; each only assigns the value.
''' </summary>
Friend NotInheritable Class FinalValueSetter1
    Friend Shared Sub Invoke(o As Last, value As Double)
        o.InstepGirthPlaneAngle = value
    End Sub
End Class

Friend NotInheritable Class FinalValueSetter2
    Friend Shared Sub Invoke(o As Last, value As Double)
        o.WaistGirthConcaveAngleLateral = value
    End Sub
End Class
