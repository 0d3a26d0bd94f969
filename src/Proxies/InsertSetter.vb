''' <summary>
''' Twelve write proxies, one for each Insert property, each taking the type its property needs:
''' Double for most dimensions, String for Orientation and InsertSurfaceHeight, and Integer for
''' MetatarsalPadBarType. Every setter assigns directly, with no range check and no rebuild, so any
''' limit on these values must be enforced by the caller. Several have matching readers in other
''' proxy classes, noted below.
''' </summary>
Friend NotInheritable Class InsertSetter01
    Friend Shared Sub SetValue(ByVal s As Insert, ByVal value As Double)
        s.PatchingUSpans = value
    End Sub
End Class
''' <summary>
''' Orientation is a String; InsertStringReader reads it back.
''' </summary>
Friend NotInheritable Class InsertSetter02
    Friend Shared Sub SetValue(ByVal s As Insert, ByVal value As String)
        s.Orientation = value
    End Sub
End Class
''' <summary>
''' InsertTiltReader and InsertValueReaderD read PrintPrepOrthoticTiltAngle back.
''' </summary>
Friend NotInheritable Class InsertSetter03
    Friend Shared Sub SetValue(ByVal s As Insert, ByVal value As Double)
        s.PrintPrepOrthoticTiltAngle = value
    End Sub
End Class
''' <summary>
''' The only setter in this group that takes an Integer.
''' </summary>
Friend NotInheritable Class InsertSetter04
    Friend Shared Sub SetValue(ByVal s As Insert, ByVal value As Integer)
        s.MetatarsalPadBarType = value
    End Sub
End Class
''' <summary>
''' InsertValueReaderC reads InsertDepth back.
''' </summary>
Friend NotInheritable Class InsertSetter05
    Friend Shared Sub SetValue(ByVal s As Insert, ByVal value As Double)
        s.InsertDepth = value
    End Sub
End Class
''' <summary>
''' InsertValueReaderE reads InsertDepthAtHeel back.
''' </summary>
Friend NotInheritable Class InsertSetter06
    Friend Shared Sub SetValue(ByVal s As Insert, ByVal value As Double)
        s.InsertDepthAtHeel = value
    End Sub
End Class
Friend NotInheritable Class InsertSetter07
    Friend Shared Sub SetValue(ByVal s As Insert, ByVal value As Double)
        s.InsertDepthAtToe = value
    End Sub
End Class
''' <summary>
''' InsertSurfaceHeight takes a String here, not a Double.
''' </summary>
Friend NotInheritable Class InsertSetter08
    Friend Shared Sub SetValue(ByVal s As Insert, ByVal value As String)
        s.InsertSurfaceHeight = value
    End Sub
End Class
''' <summary>
''' ShellThickness is read by InsertShellThicknessReader, InsertValueReader and InsertValueReaderA.
''' </summary>
Friend NotInheritable Class InsertSetter09
    Friend Shared Sub SetValue(ByVal s As Insert, ByVal value As Double)
        s.ShellThickness = value
    End Sub
End Class
''' <summary>
''' WallOffset is read by InsertOffsetReader and InsertValueReaderB.
''' </summary>
Friend NotInheritable Class InsertSetter10
    Friend Shared Sub SetValue(ByVal s As Insert, ByVal value As Double)
        s.WallOffset = value
    End Sub
End Class
Friend NotInheritable Class InsertSetter11
    Friend Shared Sub SetValue(ByVal s As Insert, ByVal value As Double)
        s.TopCoverThickness = value
    End Sub
End Class
''' <summary>
''' InsertThicknessReader reads PerimeterThickness back.
''' </summary>
Friend NotInheritable Class InsertSetter12
    Friend Shared Sub SetValue(ByVal s As Insert, ByVal value As Double)
        s.PerimeterThickness = value
    End Sub
End Class
