Friend NotInheritable Class CurveLengthProvider
    Friend Shared Function GetValue(o As Last) As Double
        Return o.HeelAxisAngle
    End Function
    Friend Shared Function GetValue(l As Last) As Double
        Return l.WedgeAngle
    End Function
    ' An angle of the last: MainForm.5 turns a plane by its sine and cosine.
    Friend Shared Function GetCurve(ByVal l As Last) As Double
        Return l.ChopToeAngle
    End Function
    Friend Shared Function GetValue(ByVal l As Last) As Double
        Return l.ChopToeAngle
    End Function
End Class
