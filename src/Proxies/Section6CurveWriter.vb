Friend NotInheritable Class Section6CurveWriter
    ''' <summary>
    ''' Replaces the Insert's MlCS curve with value, read back by Section6CurveReader.
    ''' </summary>
    Friend Shared Sub SetCurve(o As Insert, value As Rhino.Geometry.NurbsCurve)
        o.MlCS = value
    End Sub
End Class
