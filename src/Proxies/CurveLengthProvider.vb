''' <summary>
''' Reads the HeelAxisAngle of a last. All six methods return that same angle whatever their names
''' say. So GetCurve, GetLength and GetVector give a Double angle, not a curve, a length or a
''' vector.
''' </summary>
Friend NotInheritable Class CurveLengthProvider
    Friend Shared Function GetAngle(last As Last) As Double
        Return last.HeelAxisAngle
    End Function
    ' An angle of the last: MainForm.ApplyPodSettings turns a plane by its sine and cosine.
    Friend Shared Function GetValue(o As Last) As Double
        Return o.HeelAxisAngle
    End Function
    Friend Shared Function GetCurve(ByVal l As Last) As Double
        Return l.HeelAxisAngle
    End Function
    Friend Shared Function tkg(ByVal l As Last) As Double
        Return l.HeelAxisAngle
    End Function
    ''' <summary>
    ''' Nothing here computes a value; each method only reads the stored property.
    ''' </summary>
    Friend Shared Function GetLength(o As Last) As Double
        Return o.HeelAxisAngle
    End Function
    Friend Shared Function GetVector(last As Last) As Double
        Return last.HeelAxisAngle
    End Function
End Class
