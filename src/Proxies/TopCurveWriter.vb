''' <summary>
''' Assigns the curve to the bottom's TopUCurve, which TopCurveReader.Get reads back.
''' </summary>
Friend NotInheritable Class TopCurveWriter
    Friend Shared Sub [Set](b As Bottom, value As Rhino.Geometry.NurbsCurve)
        b.TopUCurve = value
    End Sub
End Class
