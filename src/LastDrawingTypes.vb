' The drawing-type settings that SetDefaultLastGeneralStyleParameters (Last.SetDefaultGeneralStyleParameters.vb) reads and writes on
' the last, which no file declares: each enumeration holds the values the code names, its first the
' unset state.
Public Enum enumVerticalTextPosition
    NULL
    MIDDLE
End Enum

Public Enum enumCADTitle
    NONE
    HOUSING
    ARCH
End Enum

Public Enum eEnumWorksLandSuitChange
    NULL
    主に図種選択
End Enum

Public Enum eEnumSuitChangeSubTypeDRCType
    NULL
    DRAW_図種選択
End Enum

Public Enum eEnumSlipType_3Dview
    NULL
    DRAW
End Enum

Public Enum eEnumSlipType_3DviewStyle
    NULL
    DRAW_横4面図
End Enum

Public Enum eEnumNotatedComment
    NULL
    総
End Enum

Public Enum eEnumSlipType_ShowInputDimension
    Off
    [On]
End Enum

Public Enum eEnumSlipType_NotatedShowDefault
    Off
    [On]
End Enum

Public Enum eEnumSlipType_NotatedShowSecond
    Off
    [On]
End Enum

Public Enum eEnumSlipType_NotatedUnit
    NULL
    mmcm
End Enum

' One part of the sketch that Last.BakeGeometry (Last.BakeGeometry.vb) adds: its triangle
' stretcher curve, and the id the document gives it.
<Serializable>
Public Class LastSketchPartCurves
    Public Property Chair_Tri_Str_G As Rhino.Geometry.Curve
End Class

<Serializable>
Public Class LastSketchPartIds
    Public Property Chair_Tri_Str_G As Guid
End Class
