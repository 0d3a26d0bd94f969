''' <summary>
''' LastValueSetter writes SubDEdgeLength through either Apply or SetValue. LastValueSetter01 to 38
''' each expose one Assign that stores a Double into a single Last property, with no checks. The
''' numbered classes mirror LastSetter01 to LastSetter38 property for property and differ only in
''' the method name. When one family's target property changes, the matching class in the other
''' family needs the same change.
''' </summary>
Friend NotInheritable Class LastValueSetter
    Friend Shared Sub Apply(ByVal l As Last, ByVal value As Double)
        l.SubDEdgeLength = value
    End Sub
    ''' <summary>
    ''' Same write as Apply; kept under a second name for callers using SetValue.
    ''' </summary>
    Friend Shared Sub SetValue(o As Last, value As Double)
        o.SubDEdgeLength = value
    End Sub
End Class
''' <summary>
''' Assigns ThymbolDiameter, like LastSetter01 and LastParamSetterA.
''' </summary>
Friend NotInheritable Class LastValueSetter01
    Friend Shared Sub Assign(ByVal l As Last, ByVal value As Double)
        l.ThymbolDiameter = value
    End Sub
End Class
''' <summary>
''' Assigns ThymbolDepth, like LastSetter02 and LastParamSetterB.
''' </summary>
Friend NotInheritable Class LastValueSetter02
    Friend Shared Sub Assign(ByVal l As Last, ByVal value As Double)
        l.ThymbolDepth = value
    End Sub
End Class
''' <summary>
''' Assigns ThymbolHeadDiameter, like LastSetter03 and LastParamSetterC.
''' </summary>
Friend NotInheritable Class LastValueSetter03
    Friend Shared Sub Assign(ByVal l As Last, ByVal value As Double)
        l.ThymbolHeadDiameter = value
    End Sub
End Class
''' <summary>
''' Assigns ThymbolHeadDepth, like LastSetter04 and LastParamSetterD.
''' </summary>
Friend NotInheritable Class LastValueSetter04
    Friend Shared Sub Assign(ByVal l As Last, ByVal value As Double)
        l.ThymbolHeadDepth = value
    End Sub
End Class
''' <summary>
''' Assigns ThymbolFixingScrewHoleDiameter, like LastSetter05 and LastParamSetterE.
''' </summary>
Friend NotInheritable Class LastValueSetter05
    Friend Shared Sub Assign(ByVal l As Last, ByVal value As Double)
        l.ThymbolFixingScrewHoleDiameter = value
    End Sub
End Class
''' <summary>
''' Assigns ThymbolFixingScrewHoleDepth, like LastSetter06 and LastParamSetterF.
''' </summary>
Friend NotInheritable Class LastValueSetter06
    Friend Shared Sub Assign(ByVal l As Last, ByVal value As Double)
        l.ThymbolFixingScrewHoleDepth = value
    End Sub
End Class
''' <summary>
''' Assigns PercentDistanceFromBackOfLast, like LastSetter07.
''' </summary>
Friend NotInheritable Class LastValueSetter07
    Friend Shared Sub Assign(ByVal l As Last, ByVal value As Double)
        l.PercentDistanceFromBackOfLast = value
    End Sub
End Class
''' <summary>
''' Assigns RailGuideEdgeLengthCommonForAllSizes, like LastSetter08.
''' </summary>
Friend NotInheritable Class LastValueSetter08
    Friend Shared Sub Assign(ByVal l As Last, ByVal value As Double)
        l.RailGuideEdgeLengthCommonForAllSizes = value
    End Sub
End Class
''' <summary>
''' Assigns UpperWasherCavityRadius, like LastSetter09.
''' </summary>
Friend NotInheritable Class LastValueSetter09
    Friend Shared Sub Assign(ByVal l As Last, ByVal value As Double)
        l.UpperWasherCavityRadius = value
    End Sub
End Class
''' <summary>
''' Assigns UpperWasherCavityHeight, like LastSetter10.
''' </summary>
Friend NotInheritable Class LastValueSetter10
    Friend Shared Sub Assign(ByVal l As Last, ByVal value As Double)
        l.UpperWasherCavityHeight = value
    End Sub
End Class
''' <summary>
''' Assigns RailGuideLengthReduction, like LastSetter11.
''' </summary>
Friend NotInheritable Class LastValueSetter11
    Friend Shared Sub Assign(ByVal l As Last, ByVal value As Double)
        l.RailGuideLengthReduction = value
    End Sub
End Class
''' <summary>
''' Assigns PercentAlongDorsalProfileOfCutPosition, like LastSetter12.
''' </summary>
Friend NotInheritable Class LastValueSetter12
    Friend Shared Sub Assign(ByVal l As Last, ByVal value As Double)
        l.PercentAlongDorsalProfileOfCutPosition = value
    End Sub
End Class
''' <summary>
''' Assigns PercentAlongLastBottomWidthOfCutPosition, like LastSetter13.
''' </summary>
Friend NotInheritable Class LastValueSetter13
    Friend Shared Sub Assign(ByVal l As Last, ByVal value As Double)
        l.PercentAlongLastBottomWidthOfCutPosition = value
    End Sub
End Class
''' <summary>
''' Assigns TiltOfCutFromInstepGirthPlane, like LastSetter14.
''' </summary>
Friend NotInheritable Class LastValueSetter14
    Friend Shared Sub Assign(ByVal l As Last, ByVal value As Double)
        l.TiltOfCutFromInstepGirthPlane = value
    End Sub
End Class
''' <summary>
''' Assigns RailGuideClearance, like LastSetter15.
''' </summary>
Friend NotInheritable Class LastValueSetter15
    Friend Shared Sub Assign(ByVal l As Last, ByVal value As Double)
        l.RailGuideClearance = value
    End Sub
End Class
''' <summary>
''' Assigns MovingScrewHoleRadius, like LastSetter16.
''' </summary>
Friend NotInheritable Class LastValueSetter16
    Friend Shared Sub Assign(ByVal l As Last, ByVal value As Double)
        l.MovingScrewHoleRadius = value
    End Sub
End Class
''' <summary>
''' Assigns StationaryScrewHoleRadius, like LastSetter17.
''' </summary>
Friend NotInheritable Class LastValueSetter17
    Friend Shared Sub Assign(ByVal l As Last, ByVal value As Double)
        l.StationaryScrewHoleRadius = value
    End Sub
End Class
''' <summary>
''' Assigns ThicknessAboveFasteners, like LastSetter18.
''' </summary>
Friend NotInheritable Class LastValueSetter18
    Friend Shared Sub Assign(ByVal l As Last, ByVal value As Double)
        l.ThicknessAboveFasteners = value
    End Sub
End Class
''' <summary>
''' Assigns ExtraGrooveDepthForScrewCavities, like LastSetter19.
''' </summary>
Friend NotInheritable Class LastValueSetter19
    Friend Shared Sub Assign(ByVal l As Last, ByVal value As Double)
        l.ExtraGrooveDepthForScrewCavities = value
    End Sub
End Class
''' <summary>
''' Assigns ExtraGrooveDepthForSquareWasher, like LastSetter20.
''' </summary>
Friend NotInheritable Class LastValueSetter20
    Friend Shared Sub Assign(ByVal l As Last, ByVal value As Double)
        l.ExtraGrooveDepthForSquareWasher = value
    End Sub
End Class
''' <summary>
''' Assigns LowerWasherCavityWidth, like LastSetter21.
''' </summary>
Friend NotInheritable Class LastValueSetter21
    Friend Shared Sub Assign(ByVal l As Last, ByVal value As Double)
        l.LowerWasherCavityWidth = value
    End Sub
End Class
''' <summary>
''' Assigns LowerWasherCavityHeight, like LastSetter22.
''' </summary>
Friend NotInheritable Class LastValueSetter22
    Friend Shared Sub Assign(ByVal l As Last, ByVal value As Double)
        l.LowerWasherCavityHeight = value
    End Sub
End Class
''' <summary>
''' Assigns NutCavityWidth, like LastSetter23.
''' </summary>
Friend NotInheritable Class LastValueSetter23
    Friend Shared Sub Assign(ByVal l As Last, ByVal value As Double)
        l.NutCavityWidth = value
    End Sub
End Class
''' <summary>
''' Assigns MovingScrewHoleSetBack, like LastSetter24.
''' </summary>
Friend NotInheritable Class LastValueSetter24
    Friend Shared Sub Assign(ByVal l As Last, ByVal value As Double)
        l.MovingScrewHoleSetBack = value
    End Sub
End Class
''' <summary>
''' Assigns FilletRadMultiplier, like LastSetter25.
''' </summary>
Friend NotInheritable Class LastValueSetter25
    Friend Shared Sub Assign(ByVal l As Last, ByVal value As Double)
        l.FilletRadMultiplier = value
    End Sub
End Class
''' <summary>
''' Assigns MaxRGSF, like LastSetter26.
''' </summary>
Friend NotInheritable Class LastValueSetter26
    Friend Shared Sub Assign(ByVal l As Last, ByVal value As Double)
        l.MaxRGSF = value
    End Sub
End Class
''' <summary>
''' Assigns MaxRGLSF, like LastSetter27.
''' </summary>
Friend NotInheritable Class LastValueSetter27
    Friend Shared Sub Assign(ByVal l As Last, ByVal value As Double)
        l.MaxRGLSF = value
    End Sub
End Class
''' <summary>
''' Assigns RGSFBackOff, like LastSetter28.
''' </summary>
Friend NotInheritable Class LastValueSetter28
    Friend Shared Sub Assign(ByVal l As Last, ByVal value As Double)
        l.RGSFBackOff = value
    End Sub
End Class
''' <summary>
''' Assigns LockingScrewSpaceWithoutContact, like LastSetter29.
''' </summary>
Friend NotInheritable Class LastValueSetter29
    Friend Shared Sub Assign(ByVal l As Last, ByVal value As Double)
        l.LockingScrewSpaceWithoutContact = value
    End Sub
End Class
''' <summary>
''' Assigns LockGrooveWidth, like LastSetter30.
''' </summary>
Friend NotInheritable Class LastValueSetter30
    Friend Shared Sub Assign(ByVal l As Last, ByVal value As Double)
        l.LockGrooveWidth = value
    End Sub
End Class
''' <summary>
''' Assigns LockGrooveDepth, like LastSetter31.
''' </summary>
Friend NotInheritable Class LastValueSetter31
    Friend Shared Sub Assign(ByVal l As Last, ByVal value As Double)
        l.LockGrooveDepth = value
    End Sub
End Class
''' <summary>
''' Assigns DistFromArrowCorner, like LastSetter32.
''' </summary>
Friend NotInheritable Class LastValueSetter32
    Friend Shared Sub Assign(ByVal l As Last, ByVal value As Double)
        l.DistFromArrowCorner = value
    End Sub
End Class
''' <summary>
''' Assigns LockScrewHeadHoleDiamter, spelled as the property is, like LastSetter33.
''' </summary>
Friend NotInheritable Class LastValueSetter33
    Friend Shared Sub Assign(ByVal l As Last, ByVal value As Double)
        l.LockScrewHeadHoleDiamter = value
    End Sub
End Class
''' <summary>
''' Assigns LockScrewNeckHoleDiamter, spelled as the property is, like LastSetter34.
''' </summary>
Friend NotInheritable Class LastValueSetter34
    Friend Shared Sub Assign(ByVal l As Last, ByVal value As Double)
        l.LockScrewNeckHoleDiamter = value
    End Sub
End Class
''' <summary>
''' Assigns LockScrewNeckLength, like LastSetter35.
''' </summary>
Friend NotInheritable Class LastValueSetter35
    Friend Shared Sub Assign(ByVal l As Last, ByVal value As Double)
        l.LockScrewNeckLength = value
    End Sub
End Class
''' <summary>
''' Assigns MaterialWidthBeyondLockGrooveStop, like LastSetter36.
''' </summary>
Friend NotInheritable Class LastValueSetter36
    Friend Shared Sub Assign(ByVal l As Last, ByVal value As Double)
        l.MaterialWidthBeyondLockGrooveStop = value
    End Sub
End Class
''' <summary>
''' Assigns MaterialWidthBeyondLockGrooveStart, like LastSetter37.
''' </summary>
Friend NotInheritable Class LastValueSetter37
    Friend Shared Sub Assign(ByVal l As Last, ByVal value As Double)
        l.MaterialWidthBeyondLockGrooveStart = value
    End Sub
End Class
''' <summary>
''' Assigns RailRecess, like LastSetter38; LastSetter39 onward has no Assign twin.
''' </summary>
Friend NotInheritable Class LastValueSetter38
    Friend Shared Sub Assign(ByVal l As Last, ByVal value As Double)
        l.RailRecess = value
    End Sub
End Class
