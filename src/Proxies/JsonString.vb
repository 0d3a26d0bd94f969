''' <summary>
''' Stores text into string properties of Last, Bottom, Insert and Foot objects, one class per
''' property, each with a single shared SetValue that assigns value unchanged. JsonString01 to 59
''' target Last, 60 to 80 target Bottom, 81 to 94 target Insert, and 95 and 96 target Foot. The
''' number in a class name identifies the class but does not encode the property. No class parses or
''' checks its text: a Nothing value is assigned as it is, and a Nothing target throws
''' NullReferenceException. The classes share no state, so call order does not matter. JsonString01
''' writes Last.BLVString.
''' </summary>
Friend NotInheritable Class JsonString01
    Friend Shared Sub SetValue(o As Last, value As String)
        o.BLVString = value
    End Sub
End Class
''' <summary>
''' Writes value into Last.BLString, assigned as given.
''' </summary>
Friend NotInheritable Class JsonString02
    Friend Shared Sub SetValue(o As Last, value As String)
        o.BLString = value
    End Sub
End Class
''' <summary>
''' Writes value into Last.BLIAString.
''' </summary>
Friend NotInheritable Class JsonString03
    Friend Shared Sub SetValue(o As Last, value As String)
        o.BLIAString = value
    End Sub
End Class
''' <summary>
''' Writes value into Last.BLTrimmedByOrthoticString.
''' </summary>
Friend NotInheritable Class JsonString04
    Friend Shared Sub SetValue(o As Last, value As String)
        o.BLTrimmedByOrthoticString = value
    End Sub
End Class
''' <summary>
''' Writes value into Last.BLIATrimmedByOrthoticString.
''' </summary>
Friend NotInheritable Class JsonString05
    Friend Shared Sub SetValue(o As Last, value As String)
        o.BLIATrimmedByOrthoticString = value
    End Sub
End Class
''' <summary>
''' Writes Last.BLSubDString. Classes 06 to 09 write the SubD-suffixed counterparts of the
''' properties that 02 to 05 write.
''' </summary>
Friend NotInheritable Class JsonString06
    Friend Shared Sub SetValue(o As Last, value As String)
        o.BLSubDString = value
    End Sub
End Class
''' <summary>
''' Writes value into Last.BLIASubDString.
''' </summary>
Friend NotInheritable Class JsonString07
    Friend Shared Sub SetValue(o As Last, value As String)
        o.BLIASubDString = value
    End Sub
End Class
''' <summary>
''' Writes value into Last.BLTrimmedByOrthoticSubDString.
''' </summary>
Friend NotInheritable Class JsonString08
    Friend Shared Sub SetValue(o As Last, value As String)
        o.BLTrimmedByOrthoticSubDString = value
    End Sub
End Class
''' <summary>
''' Writes value into Last.BLIATrimmedByOrthoticSubDString.
''' </summary>
Friend NotInheritable Class JsonString09
    Friend Shared Sub SetValue(o As Last, value As String)
        o.BLIATrimmedByOrthoticSubDString = value
    End Sub
End Class
''' <summary>
''' Writes value into Last.BLBString.
''' </summary>
Friend NotInheritable Class JsonString10
    Friend Shared Sub SetValue(o As Last, value As String)
        o.BLBString = value
    End Sub
End Class
''' <summary>
''' Writes Last.BLBPatchedString, a separate property from the BLBString that 10 writes.
''' </summary>
Friend NotInheritable Class JsonString11
    Friend Shared Sub SetValue(o As Last, value As String)
        o.BLBPatchedString = value
    End Sub
End Class
''' <summary>
''' Writes value into Last.BLTString.
''' </summary>
Friend NotInheritable Class JsonString12
    Friend Shared Sub SetValue(o As Last, value As String)
        o.BLTString = value
    End Sub
End Class
''' <summary>
''' Writes value into Last.BATString.
''' </summary>
Friend NotInheritable Class JsonString13
    Friend Shared Sub SetValue(o As Last, value As String)
        o.BATString = value
    End Sub
End Class
''' <summary>
''' Writes value into Last.CLbString.
''' </summary>
Friend NotInheritable Class JsonString14
    Friend Shared Sub SetValue(o As Last, value As String)
        o.CLbString = value
    End Sub
End Class
''' <summary>
''' Writes value into Last.CLbfString.
''' </summary>
Friend NotInheritable Class JsonString15
    Friend Shared Sub SetValue(o As Last, value As String)
        o.CLbfString = value
    End Sub
End Class
''' <summary>
''' Writes value into Last.CLTWString.
''' </summary>
Friend NotInheritable Class JsonString16
    Friend Shared Sub SetValue(o As Last, value As String)
        o.CLTWString = value
    End Sub
End Class
''' <summary>
''' Writes value into Last.CLBWString.
''' </summary>
Friend NotInheritable Class JsonString17
    Friend Shared Sub SetValue(o As Last, value As String)
        o.CLBWString = value
    End Sub
End Class
''' <summary>
''' Writes value into Last.CLtString; the case of the letters separates it from CLTWString.
''' </summary>
Friend NotInheritable Class JsonString18
    Friend Shared Sub SetValue(o As Last, value As String)
        o.CLtString = value
    End Sub
End Class
''' <summary>
''' Writes value into Last.CDpString.
''' </summary>
Friend NotInheritable Class JsonString19
    Friend Shared Sub SetValue(o As Last, value As String)
        o.CDpString = value
    End Sub
End Class
''' <summary>
''' Writes Last.CDpExtendedString, which is distinct from the CDpExtensionString that JsonString59
''' writes.
''' </summary>
Friend NotInheritable Class JsonString20
    Friend Shared Sub SetValue(o As Last, value As String)
        o.CDpExtendedString = value
    End Sub
End Class
''' <summary>
''' Writes value into Last.CHpString.
''' </summary>
Friend NotInheritable Class JsonString21
    Friend Shared Sub SetValue(o As Last, value As String)
        o.CHpString = value
    End Sub
End Class
''' <summary>
''' Writes value into Last.CHmString.
''' </summary>
Friend NotInheritable Class JsonString22
    Friend Shared Sub SetValue(o As Last, value As String)
        o.CHmString = value
    End Sub
End Class
''' <summary>
''' Writes value into Last.CHlString.
''' </summary>
Friend NotInheritable Class JsonString23
    Friend Shared Sub SetValue(o As Last, value As String)
        o.CHlString = value
    End Sub
End Class
''' <summary>
''' Writes value into Last.CAmString.
''' </summary>
Friend NotInheritable Class JsonString24
    Friend Shared Sub SetValue(o As Last, value As String)
        o.CAmString = value
    End Sub
End Class
''' <summary>
''' Writes value into Last.CAlString.
''' </summary>
Friend NotInheritable Class JsonString25
    Friend Shared Sub SetValue(o As Last, value As String)
        o.CAlString = value
    End Sub
End Class
''' <summary>
''' Writes Last.CHmExtensionString. Classes 26 to 29 write the Extension forms of the properties
''' that 22 to 25 write.
''' </summary>
Friend NotInheritable Class JsonString26
    Friend Shared Sub SetValue(o As Last, value As String)
        o.CHmExtensionString = value
    End Sub
End Class
''' <summary>
''' Writes value into Last.CHlExtensionString.
''' </summary>
Friend NotInheritable Class JsonString27
    Friend Shared Sub SetValue(o As Last, value As String)
        o.CHlExtensionString = value
    End Sub
End Class
''' <summary>
''' Writes value into Last.CAmExtensionString.
''' </summary>
Friend NotInheritable Class JsonString28
    Friend Shared Sub SetValue(o As Last, value As String)
        o.CAmExtensionString = value
    End Sub
End Class
''' <summary>
''' Writes value into Last.CAlExtensionString.
''' </summary>
Friend NotInheritable Class JsonString29
    Friend Shared Sub SetValue(o As Last, value As String)
        o.CAlExtensionString = value
    End Sub
End Class
''' <summary>
''' Writes value into Last.CHbString.
''' </summary>
Friend NotInheritable Class JsonString30
    Friend Shared Sub SetValue(o As Last, value As String)
        o.CHbString = value
    End Sub
End Class
''' <summary>
''' Writes value into Last.CBGmString.
''' </summary>
Friend NotInheritable Class JsonString31
    Friend Shared Sub SetValue(o As Last, value As String)
        o.CBGmString = value
    End Sub
End Class
''' <summary>
''' Writes value into Last.CBGlString.
''' </summary>
Friend NotInheritable Class JsonString32
    Friend Shared Sub SetValue(o As Last, value As String)
        o.CBGlString = value
    End Sub
End Class
''' <summary>
''' Writes value into Last.CBGpString.
''' </summary>
Friend NotInheritable Class JsonString33
    Friend Shared Sub SetValue(o As Last, value As String)
        o.CBGpString = value
    End Sub
End Class
''' <summary>
''' Writes value into Last.CLHGString.
''' </summary>
Friend NotInheritable Class JsonString34
    Friend Shared Sub SetValue(o As Last, value As String)
        o.CLHGString = value
    End Sub
End Class
''' <summary>
''' Writes value into Last.CSHGString.
''' </summary>
Friend NotInheritable Class JsonString35
    Friend Shared Sub SetValue(o As Last, value As String)
        o.CSHGString = value
    End Sub
End Class
''' <summary>
''' Writes value into Last.CIGmString.
''' </summary>
Friend NotInheritable Class JsonString36
    Friend Shared Sub SetValue(o As Last, value As String)
        o.CIGmString = value
    End Sub
End Class
''' <summary>
''' Writes value into Last.CIGlString.
''' </summary>
Friend NotInheritable Class JsonString37
    Friend Shared Sub SetValue(o As Last, value As String)
        o.CIGlString = value
    End Sub
End Class
''' <summary>
''' Writes value into Last.CIGpString.
''' </summary>
Friend NotInheritable Class JsonString38
    Friend Shared Sub SetValue(o As Last, value As String)
        o.CIGpString = value
    End Sub
End Class
''' <summary>
''' Writes value into Last.CWGmString.
''' </summary>
Friend NotInheritable Class JsonString39
    Friend Shared Sub SetValue(o As Last, value As String)
        o.CWGmString = value
    End Sub
End Class
''' <summary>
''' Writes value into Last.CWGlString.
''' </summary>
Friend NotInheritable Class JsonString40
    Friend Shared Sub SetValue(o As Last, value As String)
        o.CWGlString = value
    End Sub
End Class
''' <summary>
''' Writes value into Last.CWGpString.
''' </summary>
Friend NotInheritable Class JsonString41
    Friend Shared Sub SetValue(o As Last, value As String)
        o.CWGpString = value
    End Sub
End Class
''' <summary>
''' Writes value into Last.CW2GString.
''' </summary>
Friend NotInheritable Class JsonString42
    Friend Shared Sub SetValue(o As Last, value As String)
        o.CW2GString = value
    End Sub
End Class
''' <summary>
''' Writes value into Last.CA2GmString.
''' </summary>
Friend NotInheritable Class JsonString43
    Friend Shared Sub SetValue(o As Last, value As String)
        o.CA2GmString = value
    End Sub
End Class
''' <summary>
''' Writes value into Last.CA2GlString.
''' </summary>
Friend NotInheritable Class JsonString44
    Friend Shared Sub SetValue(o As Last, value As String)
        o.CA2GlString = value
    End Sub
End Class
''' <summary>
''' Writes value into Last.CA2GpString.
''' </summary>
Friend NotInheritable Class JsonString45
    Friend Shared Sub SetValue(o As Last, value As String)
        o.CA2GpString = value
    End Sub
End Class
''' <summary>
''' Writes Last.MmCSString; JsonString92 writes the same-named property on Insert instead.
''' </summary>
Friend NotInheritable Class JsonString46
    Friend Shared Sub SetValue(o As Last, value As String)
        o.MmCSString = value
    End Sub
End Class
''' <summary>
''' Writes Last.MlCSString; JsonString91 writes Insert's property of that name.
''' </summary>
Friend NotInheritable Class JsonString47
    Friend Shared Sub SetValue(o As Last, value As String)
        o.MlCSString = value
    End Sub
End Class
''' <summary>
''' Writes value into Last.TmCSString.
''' </summary>
Friend NotInheritable Class JsonString48
    Friend Shared Sub SetValue(o As Last, value As String)
        o.TmCSString = value
    End Sub
End Class
''' <summary>
''' Writes value into Last.TlCSString.
''' </summary>
Friend NotInheritable Class JsonString49
    Friend Shared Sub SetValue(o As Last, value As String)
        o.TlCSString = value
    End Sub
End Class
''' <summary>
''' Writes Last.TCSFString, which differs from the Insert.TCSString that JsonString93 writes.
''' </summary>
Friend NotInheritable Class JsonString50
    Friend Shared Sub SetValue(o As Last, value As String)
        o.TCSFString = value
    End Sub
End Class
''' <summary>
''' Writes value into Last.CIGldsString.
''' </summary>
Friend NotInheritable Class JsonString51
    Friend Shared Sub SetValue(o As Last, value As String)
        o.CIGldsString = value
    End Sub
End Class
''' <summary>
''' Writes value into Last.CW2GmdiString.
''' </summary>
Friend NotInheritable Class JsonString52
    Friend Shared Sub SetValue(o As Last, value As String)
        o.CW2GmdiString = value
    End Sub
End Class
''' <summary>
''' Writes value into Last.CAStString.
''' </summary>
Friend NotInheritable Class JsonString53
    Friend Shared Sub SetValue(o As Last, value As String)
        o.CAStString = value
    End Sub
End Class
''' <summary>
''' Writes Last.CHmAString. Classes 54 to 57 write the A-suffixed forms of the properties that 22 to
''' 25 write.
''' </summary>
Friend NotInheritable Class JsonString54
    Friend Shared Sub SetValue(o As Last, value As String)
        o.CHmAString = value
    End Sub
End Class
''' <summary>
''' Writes value into Last.CHlAString.
''' </summary>
Friend NotInheritable Class JsonString55
    Friend Shared Sub SetValue(o As Last, value As String)
        o.CHlAString = value
    End Sub
End Class
''' <summary>
''' Writes value into Last.CAmAString.
''' </summary>
Friend NotInheritable Class JsonString56
    Friend Shared Sub SetValue(o As Last, value As String)
        o.CAmAString = value
    End Sub
End Class
''' <summary>
''' Writes value into Last.CAlAString.
''' </summary>
Friend NotInheritable Class JsonString57
    Friend Shared Sub SetValue(o As Last, value As String)
        o.CAlAString = value
    End Sub
End Class
''' <summary>
''' Writes Last.CHpExtensionString, the Extension form of the property that 21 writes.
''' </summary>
Friend NotInheritable Class JsonString58
    Friend Shared Sub SetValue(o As Last, value As String)
        o.CHpExtensionString = value
    End Sub
End Class
''' <summary>
''' Writes Last.CDpExtensionString, the last Last setter; JsonString20 writes the different
''' CDpExtendedString.
''' </summary>
Friend NotInheritable Class JsonString59
    Friend Shared Sub SetValue(o As Last, value As String)
        o.CDpExtensionString = value
    End Sub
End Class
''' <summary>
''' Starts the Bottom setters by writing Bottom.BodyMainString.
''' </summary>
Friend NotInheritable Class JsonString60
    Friend Shared Sub SetValue(o As Bottom, value As String)
        o.BodyMainString = value
    End Sub
End Class
''' <summary>
''' Writes value into Bottom.BodyExtraString.
''' </summary>
Friend NotInheritable Class JsonString61
    Friend Shared Sub SetValue(o As Bottom, value As String)
        o.BodyExtraString = value
    End Sub
End Class
''' <summary>
''' Writes Bottom.OffsetBLTString, a Bottom property separate from Last.BLTString.
''' </summary>
Friend NotInheritable Class JsonString62
    Friend Shared Sub SetValue(o As Bottom, value As String)
        o.OffsetBLTString = value
    End Sub
End Class
''' <summary>
''' Writes Bottom.OffsetBATString, a Bottom property separate from Last.BATString.
''' </summary>
Friend NotInheritable Class JsonString63
    Friend Shared Sub SetValue(o As Bottom, value As String)
        o.OffsetBATString = value
    End Sub
End Class
''' <summary>
''' Writes value into Bottom.BodyMainSubDString.
''' </summary>
Friend NotInheritable Class JsonString64
    Friend Shared Sub SetValue(o As Bottom, value As String)
        o.BodyMainSubDString = value
    End Sub
End Class
''' <summary>
''' Writes value into Bottom.ProfileString.
''' </summary>
Friend NotInheritable Class JsonString65
    Friend Shared Sub SetValue(o As Bottom, value As String)
        o.ProfileString = value
    End Sub
End Class
''' <summary>
''' Writes value into Bottom.MedialQuadrantCurveString.
''' </summary>
Friend NotInheritable Class JsonString66
    Friend Shared Sub SetValue(o As Bottom, value As String)
        o.MedialQuadrantCurveString = value
    End Sub
End Class
''' <summary>
''' Writes value into Bottom.LateralQuadrantCurveString.
''' </summary>
Friend NotInheritable Class JsonString67
    Friend Shared Sub SetValue(o As Bottom, value As String)
        o.LateralQuadrantCurveString = value
    End Sub
End Class
''' <summary>
''' Writes value into Bottom.QuadrantCurveString.
''' </summary>
Friend NotInheritable Class JsonString68
    Friend Shared Sub SetValue(o As Bottom, value As String)
        o.QuadrantCurveString = value
    End Sub
End Class
''' <summary>
''' Writes value into Bottom.MedialMidwayCurveString.
''' </summary>
Friend NotInheritable Class JsonString69
    Friend Shared Sub SetValue(o As Bottom, value As String)
        o.MedialMidwayCurveString = value
    End Sub
End Class
''' <summary>
''' Writes value into Bottom.LateralMidwayCurveString.
''' </summary>
Friend NotInheritable Class JsonString70
    Friend Shared Sub SetValue(o As Bottom, value As String)
        o.LateralMidwayCurveString = value
    End Sub
End Class
''' <summary>
''' Writes value into Bottom.CSBString.
''' </summary>
Friend NotInheritable Class JsonString71
    Friend Shared Sub SetValue(o As Bottom, value As String)
        o.CSBString = value
    End Sub
End Class
''' <summary>
''' Writes value into Bottom.CSTString.
''' </summary>
Friend NotInheritable Class JsonString72
    Friend Shared Sub SetValue(o As Bottom, value As String)
        o.CSTString = value
    End Sub
End Class
''' <summary>
''' Writes value into Bottom.CSBHeelBackString.
''' </summary>
Friend NotInheritable Class JsonString73
    Friend Shared Sub SetValue(o As Bottom, value As String)
        o.CSBHeelBackString = value
    End Sub
End Class
''' <summary>
''' Writes value into Bottom.CSBHeelString.
''' </summary>
Friend NotInheritable Class JsonString74
    Friend Shared Sub SetValue(o As Bottom, value As String)
        o.CSBHeelString = value
    End Sub
End Class
''' <summary>
''' Writes value into Bottom.CSBArchString.
''' </summary>
Friend NotInheritable Class JsonString75
    Friend Shared Sub SetValue(o As Bottom, value As String)
        o.CSBArchString = value
    End Sub
End Class
''' <summary>
''' Writes value into Bottom.CSBInstepString.
''' </summary>
Friend NotInheritable Class JsonString76
    Friend Shared Sub SetValue(o As Bottom, value As String)
        o.CSBInstepString = value
    End Sub
End Class
''' <summary>
''' Writes value into Bottom.CSBWaistString.
''' </summary>
Friend NotInheritable Class JsonString77
    Friend Shared Sub SetValue(o As Bottom, value As String)
        o.CSBWaistString = value
    End Sub
End Class
''' <summary>
''' Writes value into Bottom.CSBBallString.
''' </summary>
Friend NotInheritable Class JsonString78
    Friend Shared Sub SetValue(o As Bottom, value As String)
        o.CSBBallString = value
    End Sub
End Class
''' <summary>
''' Writes value into Bottom.CSBToeString.
''' </summary>
Friend NotInheritable Class JsonString79
    Friend Shared Sub SetValue(o As Bottom, value As String)
        o.CSBToeString = value
    End Sub
End Class
''' <summary>
''' Writes Bottom.CSBToeFrontString, the last Bottom setter.
''' </summary>
Friend NotInheritable Class JsonString80
    Friend Shared Sub SetValue(o As Bottom, value As String)
        o.CSBToeFrontString = value
    End Sub
End Class
''' <summary>
''' Starts the Insert setters by writing Insert.InsertTopString.
''' </summary>
Friend NotInheritable Class JsonString81
    Friend Shared Sub SetValue(o As Insert, value As String)
        o.InsertTopString = value
    End Sub
End Class
''' <summary>
''' Writes value into Insert.InsertTopSurfaceNetworkedString.
''' </summary>
Friend NotInheritable Class JsonString82
    Friend Shared Sub SetValue(o As Insert, value As String)
        o.InsertTopSurfaceNetworkedString = value
    End Sub
End Class
''' <summary>
''' Writes value into Insert.InsertTopSubDString.
''' </summary>
Friend NotInheritable Class JsonString83
    Friend Shared Sub SetValue(o As Insert, value As String)
        o.InsertTopSubDString = value
    End Sub
End Class
''' <summary>
''' Writes value into Insert.TopEdgeString.
''' </summary>
Friend NotInheritable Class JsonString84
    Friend Shared Sub SetValue(o As Insert, value As String)
        o.TopEdgeString = value
    End Sub
End Class
''' <summary>
''' Writes value into Insert.HProfileCSString.
''' </summary>
Friend NotInheritable Class JsonString85
    Friend Shared Sub SetValue(o As Insert, value As String)
        o.HProfileCSString = value
    End Sub
End Class
''' <summary>
''' Writes value into Insert.HContactCSString.
''' </summary>
Friend NotInheritable Class JsonString86
    Friend Shared Sub SetValue(o As Insert, value As String)
        o.HContactCSString = value
    End Sub
End Class
''' <summary>
''' Writes value into Insert.HCSString.
''' </summary>
Friend NotInheritable Class JsonString87
    Friend Shared Sub SetValue(o As Insert, value As String)
        o.HCSString = value
    End Sub
End Class
''' <summary>
''' Writes value into Insert.A1CSString.
''' </summary>
Friend NotInheritable Class JsonString88
    Friend Shared Sub SetValue(o As Insert, value As String)
        o.A1CSString = value
    End Sub
End Class
''' <summary>
''' Writes value into Insert.A2CSString.
''' </summary>
Friend NotInheritable Class JsonString89
    Friend Shared Sub SetValue(o As Insert, value As String)
        o.A2CSString = value
    End Sub
End Class
''' <summary>
''' Writes value into Insert.A3CSString.
''' </summary>
Friend NotInheritable Class JsonString90
    Friend Shared Sub SetValue(o As Insert, value As String)
        o.A3CSString = value
    End Sub
End Class
''' <summary>
''' Writes Insert.MlCSString, not Last's. Here Ml comes before Mm, the reverse of the order in 46
''' and 47.
''' </summary>
Friend NotInheritable Class JsonString91
    Friend Shared Sub SetValue(o As Insert, value As String)
        o.MlCSString = value
    End Sub
End Class
''' <summary>
''' Writes Insert.MmCSString, not the Last property that JsonString46 writes.
''' </summary>
Friend NotInheritable Class JsonString92
    Friend Shared Sub SetValue(o As Insert, value As String)
        o.MmCSString = value
    End Sub
End Class
''' <summary>
''' Writes value into Insert.TCSString.
''' </summary>
Friend NotInheritable Class JsonString93
    Friend Shared Sub SetValue(o As Insert, value As String)
        o.TCSString = value
    End Sub
End Class
''' <summary>
''' Writes Insert.SpineAnteriorString, the last Insert setter.
''' </summary>
Friend NotInheritable Class JsonString94
    Friend Shared Sub SetValue(o As Insert, value As String)
        o.SpineAnteriorString = value
    End Sub
End Class
''' <summary>
''' First of the two Foot setters: writes Foot.FootString.
''' </summary>
Friend NotInheritable Class JsonString95
    Friend Shared Sub SetValue(o As Foot, value As String)
        o.FootString = value
    End Sub
End Class
''' <summary>
''' Writes Foot.FootOriginalString, a property separate from the FootString that 95 writes.
''' </summary>
Friend NotInheritable Class JsonString96
    Friend Shared Sub SetValue(o As Foot, value As String)
        o.FootOriginalString = value
    End Sub
End Class
