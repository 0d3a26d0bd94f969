''' <summary>
''' Seven one-line setters, each assigning value to a different NurbsCurve property of a Last; this
''' first one writes CBG. None checks value, so Nothing is stored as given.
''' </summary>
Friend NotInheritable Class SectionCurveWriter1
    Friend Shared Sub Invoke(o As Last, value As Rhino.Geometry.NurbsCurve)
        o.CBG = value
    End Sub
End Class

''' <summary>
''' Assigns value to the Last's CLHG curve property.
''' </summary>
Friend NotInheritable Class SectionCurveWriter2
    Friend Shared Sub Invoke(o As Last, value As Rhino.Geometry.NurbsCurve)
        o.CLHG = value
    End Sub
End Class

''' <summary>
''' Assigns value to the Last's CSHG curve property.
''' </summary>
Friend NotInheritable Class SectionCurveWriter3
    Friend Shared Sub Invoke(o As Last, value As Rhino.Geometry.NurbsCurve)
        o.CSHG = value
    End Sub
End Class

''' <summary>
''' Assigns value to the Last's CAG curve property.
''' </summary>
Friend NotInheritable Class SectionCurveWriter4
    Friend Shared Sub Invoke(o As Last, value As Rhino.Geometry.NurbsCurve)
        o.CAG = value
    End Sub
End Class

''' <summary>
''' Assigns value to CIG, the same property SectionCurveReader.Invoke reads, so the two act as a
''' pair.
''' </summary>
Friend NotInheritable Class SectionCurveWriter5
    Friend Shared Sub Invoke(o As Last, value As Rhino.Geometry.NurbsCurve)
        o.CIG = value
    End Sub
End Class

''' <summary>
''' Assigns value to the Last's CWG curve property.
''' </summary>
Friend NotInheritable Class SectionCurveWriter6
    Friend Shared Sub Invoke(o As Last, value As Rhino.Geometry.NurbsCurve)
        o.CWG = value
    End Sub
End Class

''' <summary>
''' Assigns value to the Last's CW2G curve property, which differs from CWG above.
''' </summary>
Friend NotInheritable Class SectionCurveWriter7
    Friend Shared Sub Invoke(o As Last, value As Rhino.Geometry.NurbsCurve)
        o.CW2G = value
    End Sub
End Class
