''' <summary>
''' Returns the ThongHoleCylinder Brep held by the given Last object.
''' </summary>
Friend NotInheritable Class SecondCutterReader
    Friend Shared Function Read(ByVal l As Last) As Rhino.Geometry.Brep
        Return l.ThongHoleCylinder
    End Function
End Class
