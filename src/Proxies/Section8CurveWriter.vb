Friend NotInheritable Class Section8CurveWriter
    ''' <summary>
    ''' Replaces the Insert's TCS curve with value, read back by Section8CurveReader.
    ''' </summary>
    Friend Shared Sub SetCurve(o As Insert, value As Rhino.Geometry.NurbsCurve)
        o.TCS = value
    End Sub
End Class
