''' <summary>
''' Each ValueSetterNN class assigns one Double to one property of a last through a Shared Invoke,
''' so a caller picks its target by class rather than by property name. Several classes come in
''' pairs, with one writing a base property and the next writing its Mult counterpart. No value is
''' checked, clamped or converted here; whatever number is passed is written as it stands. This
''' class writes LastTopWidth.
''' </summary>
Friend NotInheritable Class ValueSetter01
    Friend Shared Sub Invoke(o As Last, value As Double)
        o.LastTopWidth = value
    End Sub
End Class

''' <summary>
''' Writes LastTopWidthMult, the Mult counterpart of ValueSetter01's LastTopWidth.
''' </summary>
Friend NotInheritable Class ValueSetter02
    Friend Shared Sub Invoke(o As Last, value As Double)
        o.LastTopWidthMult = value
    End Sub
End Class

''' <summary>
''' Writes LastTopLateralOffsetMult, which has no base-property setter here.
''' </summary>
Friend NotInheritable Class ValueSetter03
    Friend Shared Sub Invoke(o As Last, value As Double)
        o.LastTopLateralOffsetMult = value
    End Sub
End Class

''' <summary>
''' Writes CLTCmpCPp; TotalSetter writes the neighbouring CLTClaCPp.
''' </summary>
Friend NotInheritable Class ValueSetter04
    Friend Shared Sub Invoke(o As Last, value As Double)
        o.CLTCmpCPp = value
    End Sub
End Class

''' <summary>
''' Writes CASTCmaCPa, the value that UpperSideLengthReader returns.
''' </summary>
Friend NotInheritable Class ValueSetter08
    Friend Shared Sub Invoke(o As Last, value As Double)
        o.CASTCmaCPa = value
    End Sub
End Class

''' <summary>
''' Writes CASTClpCPa, a sibling of the CASTCmaCPa that ValueSetter08 writes.
''' </summary>
Friend NotInheritable Class ValueSetter09
    Friend Shared Sub Invoke(o As Last, value As Double)
        o.CASTClpCPa = value
    End Sub
End Class

''' <summary>
''' Writes CASTClaCPp, the CPp partner of ValueSetter11's CASTClaCPa.
''' </summary>
Friend NotInheritable Class ValueSetter10
    Friend Shared Sub Invoke(o As Last, value As Double)
        o.CASTClaCPp = value
    End Sub
End Class

''' <summary>
''' Writes CASTClaCPa, the CPa partner of ValueSetter10's CASTClaCPp.
''' </summary>
Friend NotInheritable Class ValueSetter11
    Friend Shared Sub Invoke(o As Last, value As Double)
        o.CASTClaCPa = value
    End Sub
End Class

''' <summary>
''' Writes MPJ1sQzRatio, a sibling of ValueSetter13's MPJ5sQzRatio.
''' </summary>
Friend NotInheritable Class ValueSetter12
    Friend Shared Sub Invoke(o As Last, value As Double)
        o.MPJ1sQzRatio = value
    End Sub
End Class

''' <summary>
''' Writes MPJ5sQzRatio, a sibling of ValueSetter12's MPJ1sQzRatio.
''' </summary>
Friend NotInheritable Class ValueSetter13
    Friend Shared Sub Invoke(o As Last, value As Double)
        o.MPJ5sQzRatio = value
    End Sub
End Class

''' <summary>
''' Writes MmRollHeight, whose Mult counterpart ValueSetter15 writes.
''' </summary>
Friend NotInheritable Class ValueSetter14
    Friend Shared Sub Invoke(o As Last, value As Double)
        o.MmRollHeight = value
    End Sub
End Class

''' <summary>
''' Writes MmRollHeightMult, the Mult counterpart of ValueSetter14.
''' </summary>
Friend NotInheritable Class ValueSetter15
    Friend Shared Sub Invoke(o As Last, value As Double)
        o.MmRollHeightMult = value
    End Sub
End Class

''' <summary>
''' Writes IGCmQz, whose Mult counterpart ValueSetter29 writes.
''' </summary>
Friend NotInheritable Class ValueSetter28
    Friend Shared Sub Invoke(o As Last, value As Double)
        o.IGCmQz = value
    End Sub
End Class

''' <summary>
''' Writes IGCmQzMult, the Mult counterpart of ValueSetter28.
''' </summary>
Friend NotInheritable Class ValueSetter29
    Friend Shared Sub Invoke(o As Last, value As Double)
        o.IGCmQzMult = value
    End Sub
End Class

''' <summary>
''' Writes IGClQz, whose Mult counterpart ValueSetter31 writes.
''' </summary>
Friend NotInheritable Class ValueSetter30
    Friend Shared Sub Invoke(o As Last, value As Double)
        o.IGClQz = value
    End Sub
End Class

''' <summary>
''' Writes IGClQzMult, the Mult counterpart of ValueSetter30.
''' </summary>
Friend NotInheritable Class ValueSetter31
    Friend Shared Sub Invoke(o As Last, value As Double)
        o.IGClQzMult = value
    End Sub
End Class

''' <summary>
''' Writes IGCdmsCPi, not the BGCdmsCPi that ValueCountWriter sets.
''' </summary>
Friend NotInheritable Class ValueSetter32
    Friend Shared Sub Invoke(o As Last, value As Double)
        o.IGCdmsCPi = value
    End Sub
End Class

''' <summary>
''' Writes IGCdmsCPs, the next of the four IGCdms values.
''' </summary>
Friend NotInheritable Class ValueSetter33
    Friend Shared Sub Invoke(o As Last, value As Double)
        o.IGCdmsCPs = value
    End Sub
End Class

''' <summary>
''' Writes IGCdmsACPt, the third of the four IGCdms values.
''' </summary>
Friend NotInheritable Class ValueSetter34
    Friend Shared Sub Invoke(o As Last, value As Double)
        o.IGCdmsACPt = value
    End Sub
End Class

''' <summary>
''' Writes IGCdmsACPn, the last of the four IGCdms values.
''' </summary>
Friend NotInheritable Class ValueSetter35
    Friend Shared Sub Invoke(o As Last, value As Double)
        o.IGCdmsACPn = value
    End Sub
End Class

''' <summary>
''' Writes IGCdlsCPi, the first of the four IGCdls values.
''' </summary>
Friend NotInheritable Class ValueSetter36
    Friend Shared Sub Invoke(o As Last, value As Double)
        o.IGCdlsCPi = value
    End Sub
End Class

''' <summary>
''' Writes IGCdlsCPs, the second of the four IGCdls values.
''' </summary>
Friend NotInheritable Class ValueSetter37
    Friend Shared Sub Invoke(o As Last, value As Double)
        o.IGCdlsCPs = value
    End Sub
End Class

''' <summary>
''' Writes IGCdlsACPt, the third of the four IGCdls values.
''' </summary>
Friend NotInheritable Class ValueSetter38
    Friend Shared Sub Invoke(o As Last, value As Double)
        o.IGCdlsACPt = value
    End Sub
End Class

''' <summary>
''' Writes IGCdlsACPn, the last of the four IGCdls values.
''' </summary>
Friend NotInheritable Class ValueSetter39
    Friend Shared Sub Invoke(o As Last, value As Double)
        o.IGCdlsACPn = value
    End Sub
End Class

''' <summary>
''' Writes SIm, whose Mult counterpart ValueSetter41 writes.
''' </summary>
Friend NotInheritable Class ValueSetter40
    Friend Shared Sub Invoke(o As Last, value As Double)
        o.SIm = value
    End Sub
End Class

''' <summary>
''' Writes SImMult, the Mult counterpart of ValueSetter40.
''' </summary>
Friend NotInheritable Class ValueSetter41
    Friend Shared Sub Invoke(o As Last, value As Double)
        o.SImMult = value
    End Sub
End Class

''' <summary>
''' Writes SIl, whose Mult counterpart ValueSetter43 writes.
''' </summary>
Friend NotInheritable Class ValueSetter42
    Friend Shared Sub Invoke(o As Last, value As Double)
        o.SIl = value
    End Sub
End Class

''' <summary>
''' Writes SIlMult, the Mult counterpart of ValueSetter42.
''' </summary>
Friend NotInheritable Class ValueSetter43
    Friend Shared Sub Invoke(o As Last, value As Double)
        o.SIlMult = value
    End Sub
End Class

''' <summary>
''' Writes IGConcaveOffsetLateral, whose Mult counterpart ValueSetter46 writes.
''' </summary>
Friend NotInheritable Class ValueSetter44
    Friend Shared Sub Invoke(o As Last, value As Double)
        o.IGConcaveOffsetLateral = value
    End Sub
End Class

''' <summary>
''' Writes IGConcaveOffsetMedial, whose Mult counterpart ValueSetter47 writes.
''' </summary>
Friend NotInheritable Class ValueSetter45
    Friend Shared Sub Invoke(o As Last, value As Double)
        o.IGConcaveOffsetMedial = value
    End Sub
End Class

''' <summary>
''' Writes IGConcaveOffsetLateralMult, the Mult counterpart of ValueSetter44.
''' </summary>
Friend NotInheritable Class ValueSetter46
    Friend Shared Sub Invoke(o As Last, value As Double)
        o.IGConcaveOffsetLateralMult = value
    End Sub
End Class

''' <summary>
''' Writes IGConcaveOffsetMedialMult, the Mult counterpart of ValueSetter45.
''' </summary>
Friend NotInheritable Class ValueSetter47
    Friend Shared Sub Invoke(o As Last, value As Double)
        o.IGConcaveOffsetMedialMult = value
    End Sub
End Class

''' <summary>
''' Writes IGConcaveOffsetLateralVertical, whose Mult counterpart ValueSetter50 writes.
''' </summary>
Friend NotInheritable Class ValueSetter48
    Friend Shared Sub Invoke(o As Last, value As Double)
        o.IGConcaveOffsetLateralVertical = value
    End Sub
End Class

''' <summary>
''' Writes IGConcaveOffsetMedialVertical, whose Mult counterpart ValueSetter51 writes.
''' </summary>
Friend NotInheritable Class ValueSetter49
    Friend Shared Sub Invoke(o As Last, value As Double)
        o.IGConcaveOffsetMedialVertical = value
    End Sub
End Class

''' <summary>
''' Writes IGConcaveOffsetLateralVerticalMult, the Mult counterpart of ValueSetter48.
''' </summary>
Friend NotInheritable Class ValueSetter50
    Friend Shared Sub Invoke(o As Last, value As Double)
        o.IGConcaveOffsetLateralVerticalMult = value
    End Sub
End Class

''' <summary>
''' Writes IGConcaveOffsetMedialVerticalMult, the Mult counterpart of ValueSetter49.
''' </summary>
Friend NotInheritable Class ValueSetter51
    Friend Shared Sub Invoke(o As Last, value As Double)
        o.IGConcaveOffsetMedialVerticalMult = value
    End Sub
End Class

''' <summary>
''' Writes AIGmBottom, whose Mult counterpart ValueSetter53 writes.
''' </summary>
Friend NotInheritable Class ValueSetter52
    Friend Shared Sub Invoke(o As Last, value As Double)
        o.AIGmBottom = value
    End Sub
End Class

''' <summary>
''' Writes AIGmBottomMult, the Mult counterpart of ValueSetter52.
''' </summary>
Friend NotInheritable Class ValueSetter53
    Friend Shared Sub Invoke(o As Last, value As Double)
        o.AIGmBottomMult = value
    End Sub
End Class

''' <summary>
''' Writes AIGlBottom, the lateral sibling of ValueSetter52's AIGmBottom.
''' </summary>
Friend NotInheritable Class ValueSetter54
    Friend Shared Sub Invoke(o As Last, value As Double)
        o.AIGlBottom = value
    End Sub
End Class
