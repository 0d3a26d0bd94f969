Friend NotInheritable Class fyj
    ''' <summary>
    ''' Returns the InsertBlock Brep stored on the given Insert object.
    ''' </summary>
    Friend Shared Function agsy(o As Insert) As Rhino.Geometry.Brep
        Return o.InsertBlock
    End Function
End Class
