Friend NotInheritable Class Section7CurveWriter
    ''' <summary>
    ''' Replaces the Insert's MmCS curve with value, read back by Section7CurveReader.
    ''' </summary>
    Friend Shared Sub SetCurve(o As Insert, value As Rhino.Geometry.NurbsCurve)
        o.MmCS = value
    End Sub
End Class
