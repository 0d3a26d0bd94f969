''' <summary>
''' Seven numbered readers each return one NurbsCurve property of a Last, unchanged. The numbering
''' lines up with GirthReader, so reader 1 here shares its number with the BallGirth reader there.
''' </summary>
Friend NotInheritable Class GirthCurveReader1
    Friend Shared Function Invoke(o As Last) As Rhino.Geometry.NurbsCurve
        Return o.CBG
    End Function
End Class

''' <summary>
''' Index 2 shares its number with the LongHeelGirth reader.
''' </summary>
Friend NotInheritable Class GirthCurveReader2
    Friend Shared Function Invoke(o As Last) As Rhino.Geometry.NurbsCurve
        Return o.CLHG
    End Function
End Class

''' <summary>
''' Index 3 shares its number with the ShortHeelGirth reader.
''' </summary>
Friend NotInheritable Class GirthCurveReader3
    Friend Shared Function Invoke(o As Last) As Rhino.Geometry.NurbsCurve
        Return o.CSHG
    End Function
End Class

''' <summary>
''' Index 4 shares its number with the ArchGirth reader.
''' </summary>
Friend NotInheritable Class GirthCurveReader4
    Friend Shared Function Invoke(o As Last) As Rhino.Geometry.NurbsCurve
        Return o.CAG
    End Function
End Class

''' <summary>
''' Index 5 shares its number with the InstepGirth reader; GuideCurveReader.wre also reads CIG.
''' </summary>
Friend NotInheritable Class GirthCurveReader5
    Friend Shared Function Invoke(o As Last) As Rhino.Geometry.NurbsCurve
        Return o.CIG
    End Function
End Class

''' <summary>
''' Index 6 shares its number with the WaistGirth reader.
''' </summary>
Friend NotInheritable Class GirthCurveReader6
    Friend Shared Function Invoke(o As Last) As Rhino.Geometry.NurbsCurve
        Return o.CWG
    End Function
End Class

''' <summary>
''' Index 7 shares its number with the Waist2Girth reader.
''' </summary>
Friend NotInheritable Class GirthCurveReader7
    Friend Shared Function Invoke(o As Last) As Rhino.Geometry.NurbsCurve
        Return o.CW2G
    End Function
End Class
