''' <summary>
''' These static readers copy single Double values out of a Last or a Bottom and change nothing.
''' MeasureReader01 to 04 return the Tmxy and Tlxy corner X and Y values of a Last. MeasureReader0
''' to 8 use Read to take Bottom properties, and numbers 1 to 4 also carry a GetValue that reads a
''' Last property instead. The leading zero separates the two sets, so MeasureReader01 and
''' MeasureReader1 are different classes that read different objects.
''' </summary>
Friend NotInheritable Class MeasureReader01
    Friend Shared Function Read(l As Last) As Double
        Return l.TmxyCornerX
    End Function
End Class
Friend NotInheritable Class MeasureReader02
    Friend Shared Function Read(l As Last) As Double
        Return l.TmxyCornerY
    End Function
End Class
''' <summary>
''' Readers 03 and 04 take the Tlxy corner, matching the Tmxy pair in 01 and 02.
''' </summary>
Friend NotInheritable Class MeasureReader03
    Friend Shared Function Read(l As Last) As Double
        Return l.TlxyCornerX
    End Function
End Class
Friend NotInheritable Class MeasureReader04
    Friend Shared Function Read(l As Last) As Double
        Return l.TlxyCornerY
    End Function
End Class
''' <summary>
''' The single-digit series starts here, and its Read takes a Bottom, not a Last.
''' </summary>
Friend NotInheritable Class MeasureReader0
    Friend Shared Function Read(b As Bottom) As Double
        Return b.HeelBottomWidth
    End Function
End Class
Friend NotInheritable Class MeasureReader1
    Friend Shared Function Read(b As Bottom) As Double
        Return b.MedialQuadrantCurveCPi
    End Function
    ''' <summary>
    ''' This GetValue is unrelated to Read above: it takes a Last and reads
    ''' WaistGirthConcaveAngleLateralMult.
    ''' </summary>
    Friend Shared Function GetValue(o As Last) As Double
        Return o.WaistGirthConcaveAngleLateralMult
    End Function
End Class
Friend NotInheritable Class MeasureReader2
    Friend Shared Function Read(b As Bottom) As Double
        Return b.MedialQuadrantCurveCPs
    End Function
    Friend Shared Function GetValue(o As Last) As Double
        ' Reads the medial angle, and MeasureReader3.GetValue reads its Mult partner.
        Return o.WaistGirthConcaveAngleMedial
    End Function
End Class
Friend NotInheritable Class MeasureReader3
    Friend Shared Function Read(b As Bottom) As Double
        Return b.LateralQuadrantCurveCPi
    End Function
    Friend Shared Function GetValue(o As Last) As Double
        Return o.WaistGirthConcaveAngleMedialMult
    End Function
End Class
Friend NotInheritable Class MeasureReader4
    Friend Shared Function Read(b As Bottom) As Double
        Return b.LateralQuadrantCurveCPs
    End Function
    Friend Shared Function GetValue(o As Last) As Double
        ' Returns WGCmQz exactly as stored.
        Return o.WGCmQz
    End Function
End Class
''' <summary>
''' From 5 on, the classes read only Bottom midway curve values and have no Last member.
''' </summary>
Friend NotInheritable Class MeasureReader5
    Friend Shared Function Read(b As Bottom) As Double
        Return b.MedialMidwayCurveCPi
    End Function
End Class
Friend NotInheritable Class MeasureReader6
    Friend Shared Function Read(b As Bottom) As Double
        Return b.MedialMidwayCurveCPs
    End Function
End Class
Friend NotInheritable Class MeasureReader7
    Friend Shared Function Read(b As Bottom) As Double
        Return b.LateralMidwayCurveCPi
    End Function
End Class
Friend NotInheritable Class MeasureReader8
    Friend Shared Function Read(b As Bottom) As Double
        Return b.LateralMidwayCurveCPs
    End Function
End Class
