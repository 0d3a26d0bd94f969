''' <summary>
''' Each of these fourteen classes exposes one Insert property through a single shared GetValue
''' method, so a caller chooses which value to read by choosing the class. Most return a Double, but
''' InsertGetter03 and InsertGetter09 return Strings, so callers must not treat those two as
''' numbers. None of them changes the insert.
''' </summary>
Friend NotInheritable Class InsertGetter01
    Friend Shared Function GetValue(ByVal s As Insert) As Double
        Return s.PatchingUSpans
    End Function
End Class
''' <summary>
''' Reads the same InsertDepth that InsertDepthReader.GetDepth returns.
''' </summary>
Friend NotInheritable Class InsertGetter02
    Friend Shared Function GetValue(ByVal s As Insert) As Double
        Return s.InsertDepth
    End Function
End Class
''' <summary>
''' Orientation comes back as a String, so it cannot be used in arithmetic without parsing.
''' </summary>
Friend NotInheritable Class InsertGetter03
    Friend Shared Function GetValue(ByVal s As Insert) As String
        Return s.Orientation
    End Function
End Class
''' <summary>
''' Returns PrintPrepOrthoticTiltAngle as stored, with no unit conversion here.
''' </summary>
Friend NotInheritable Class InsertGetter04
    Friend Shared Function GetValue(ByVal s As Insert) As Double
        Return s.PrintPrepOrthoticTiltAngle
    End Function
End Class
''' <summary>
''' InsertDepthAtHeel is a property separate from the InsertDepth that InsertGetter02 reads.
''' </summary>
Friend NotInheritable Class InsertGetter05
    Friend Shared Function GetValue(ByVal s As Insert) As Double
        Return s.InsertDepthAtHeel
    End Function
End Class
''' <summary>
''' InsertDepthAtToe is likewise read on its own, apart from InsertDepth and InsertDepthAtHeel.
''' </summary>
Friend NotInheritable Class InsertGetter06
    Friend Shared Function GetValue(ByVal s As Insert) As Double
        Return s.InsertDepthAtToe
    End Function
End Class
Friend NotInheritable Class InsertGetter07
    Friend Shared Function GetValue(ByVal s As Insert) As Double
        Return s.ShellThickness
    End Function
End Class
Friend NotInheritable Class InsertGetter08
    Friend Shared Function GetValue(ByVal s As Insert) As Double
        Return s.WallOffset
    End Function
End Class
''' <summary>
''' InsertSurfaceHeight is typed as a String, so it is returned without any numeric conversion.
''' </summary>
Friend NotInheritable Class InsertGetter09
    Friend Shared Function GetValue(ByVal s As Insert) As String
        Return s.InsertSurfaceHeight
    End Function
End Class
Friend NotInheritable Class InsertGetter10
    Friend Shared Function GetValue(ByVal s As Insert) As Double
        Return s.TopCoverThickness
    End Function
End Class
Friend NotInheritable Class InsertGetter11
    Friend Shared Function GetValue(ByVal s As Insert) As Double
        Return s.PerimeterThickness
    End Function
End Class
Friend NotInheritable Class InsertGetter12
    Friend Shared Function GetValue(ByVal s As Insert) As Double
        Return s.FrontEdgeThickness
    End Function
End Class
Friend NotInheritable Class InsertGetter13
    Friend Shared Function GetValue(ByVal s As Insert) As Double
        Return s.FrontEdgeBevelDistance
    End Function
End Class
Friend NotInheritable Class InsertGetter14
    Friend Shared Function GetValue(ByVal s As Insert) As Double
        Return s.SupportThickness
    End Function
End Class
