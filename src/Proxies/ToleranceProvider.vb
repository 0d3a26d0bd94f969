''' <summary>
''' ToleranceProvider returns the document's model angle tolerance in radians, and
''' ToleranceProvider2 below returns the absolute model distance tolerance instead.
''' </summary>
Friend NotInheritable Class ToleranceProvider
    Friend Shared Function GetTolerance(doc As Rhino.RhinoDoc) As Double
        Return doc.ModelAngleToleranceRadians
    End Function
End Class
Friend NotInheritable Class ToleranceProvider2
    Friend Shared Function GetTolerance(doc As Rhino.RhinoDoc) As Double
        Return doc.ModelAbsoluteTolerance
    End Function
End Class
