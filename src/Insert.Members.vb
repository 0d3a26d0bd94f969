' Members of Insert that files of the first commit call and that no file declares (DESIGN.md, "Members that exist nowhere").
Imports Rhino
Imports Rhino.Geometry
Imports Rhino.DocObjects

Partial Public Class Insert
    ' Part #41 (orthotics)
    Public Property SolidFoot As Brep
    Public Property SolePlateInsole As Brep
    ' The insole's thickness: the insert's shell.
    Public Function Thickness() As Double
        Return ShellThickness
    End Function
    ' The orthotic feature's size, place and display (AdjustOrthoticFeature), and its channel.
    Public Property InsertWidth As Double
    Public Property InsertLength As Double
    Public Property InsertHeight As Double
    Public Property InsertXDistance As Double
    Public Property InsertZDistance As Double
    Public Property InsertVisible As Boolean
    Public Property ChannelVisible As Boolean
    Public Property LeftFormFactor As Double
    Public Property RightFormFactor As Double
    Public Property ChannelDepth As Double
    Public Property ChannelWidth As Double
    ' The arch's segments (AdjustOrthoticArchHeightAndLength): segment 1 has one length and angle, segments 2 to 8 a
    ' length and angle on each side (A, B) and an offset.
    Public Property Segment1Length As Double
    Public Property Segment1Angle As Double
    Public Property Segment2LengthA As Double
    Public Property Segment2LengthB As Double
    Public Property Segment2AngleA As Double
    Public Property Segment2AngleB As Double
    Public Property Segment2Offset As Double
    Public Property Segment3LengthA As Double
    Public Property Segment3LengthB As Double
    Public Property Segment3AngleA As Double
    Public Property Segment3AngleB As Double
    Public Property Segment3Offset As Double
    Public Property Segment4LengthA As Double
    Public Property Segment4LengthB As Double
    Public Property Segment4AngleA As Double
    Public Property Segment4AngleB As Double
    Public Property Segment4Offset As Double
    Public Property Segment5LengthA As Double
    Public Property Segment5LengthB As Double
    Public Property Segment5AngleA As Double
    Public Property Segment5AngleB As Double
    Public Property Segment5Offset As Double
    Public Property Segment6LengthA As Double
    Public Property Segment6LengthB As Double
    Public Property Segment6AngleA As Double
    Public Property Segment6AngleB As Double
    Public Property Segment6Offset As Double
    Public Property Segment7LengthA As Double
    Public Property Segment7LengthB As Double
    Public Property Segment7AngleA As Double
    Public Property Segment7AngleB As Double
    Public Property Segment7Offset As Double
    Public Property Segment8LengthA As Double
    Public Property Segment8LengthB As Double
    Public Property Segment8AngleA As Double
    Public Property Segment8AngleB As Double
    Public Property Segment8Offset As Double
    Public Function InsertBrep() As Brep
        Return InsertBody
    End Function
    ' The orthotic's build (MakeOrthotic): its scan, side, outline, base and option flags, its
    ' parts.
    Public Property HasScan As Boolean
    Public Property HasSide As Boolean
    Public Property HasOutline As Boolean
    Public Property HasBase As Boolean
    Public Property OptionEnabled As Boolean
    Public Property Parts As Brep()
End Class
