''' <summary>
''' GetBottomBrep and GetBrep both return the BodyMain Brep of a Bottom, the Brep that
''' BottomBrepWriter replaces.
''' </summary>
Friend NotInheritable Class BottomBrepReader
    Friend Shared Function GetBottomBrep(o As Bottom) As Rhino.Geometry.Brep
        Return o.BodyMain
    End Function
    Friend Shared Function GetBrep(o As Bottom) As Rhino.Geometry.Brep
        Return o.BodyMain
    End Function
End Class
