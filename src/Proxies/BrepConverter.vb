''' <summary>
''' Gets a Brep from either an Insert or a SubD. The six Insert overloads all read InsertTop, while
''' the SubD overload converts the subdivision object with SubD.ToBrep.
''' </summary>
Friend NotInheritable Class BrepConverter
    Friend Shared Function Convert(o As Insert) As Rhino.Geometry.Brep
        Return o.InsertTop
    End Function
    Friend Shared Function GetBrep(o As Insert) As Rhino.Geometry.Brep
        Return o.InsertTop
    End Function
    Friend Shared Function GetInsertBrep(o As Insert) As Rhino.Geometry.Brep
        Return o.InsertTop
    End Function
    Friend Shared Function Invoke(o As Insert) As Rhino.Geometry.Brep
        Return o.InsertTop
    End Function
    Friend Shared Function ToBrep(o As Insert) As Rhino.Geometry.Brep
        Return o.InsertTop
    End Function
    Friend Shared Function ukn(o As Insert) As Rhino.Geometry.Brep
        Return o.InsertTop
    End Function
    ''' <summary>
    ''' Overload resolution picks this method only for a SubD argument. An Insert argument goes to
    ''' the InsertTop readers above, so ToBrep can mean either depending on what is passed.
    ''' </summary>
    Friend Shared Function ToBrep(subd As Rhino.Geometry.SubD) As Rhino.Geometry.Brep
        Return subd.ToBrep()
    End Function
End Class
