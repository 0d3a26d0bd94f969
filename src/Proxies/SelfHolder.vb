''' <summary>
''' Gives shared, one-line access to members of a Last object, so other code can read, write or run
''' them through static calls or delegates. Many classes come in pairs: a SetValue typed for a
''' concrete LinearDimension, AngularDimension or RadialDimension, and a GetValue that returns the
''' same member as AnnotationBase. Other classes store NURBS curves, curve lists or Brep arrays,
''' return Guid ids or Planes, convert any Curve to NURBS before storing it, round doubles, or
''' forward a RhinoDoc to build and edit methods on Last. No class holds state of its own: each read
''' or write goes straight to the Last passed in, so the effects follow whatever order callers make
''' the calls.
''' </summary>
Friend NotInheritable Class SelfHolder363
    ''' <summary>
    ''' Rhino.Geometry.Plane is a structure, so the caller gets a copy of CLbxyViewingPlane, and
    ''' moving its origin or axes does not change the plane stored on the Last.
    ''' </summary>
    Friend Shared Function GetValue(l As Last) As Rhino.Geometry.Plane
        Return l.CLbxyViewingPlane
    End Function
End Class

''' <summary>
''' Returns DToeWallCurveExitAngleHm typed as AnnotationBase; callers that need dimension-specific
''' members must cast.
''' </summary>
Friend NotInheritable Class SelfHolder001
    Friend Shared Function Resolve(o As Last) As Rhino.Geometry.AnnotationBase
        Return o.DToeWallCurveExitAngleHm
    End Function
End Class

''' <summary>
''' Takes a RadialDimension for DTmaxyArcCurveRad; SelfHolder003 reads it back in wider form.
''' </summary>
Friend NotInheritable Class SelfHolder002
    Friend Shared Sub Assign(o As Last, value As Rhino.Geometry.RadialDimension)
        o.DTmaxyArcCurveRad = value
    End Sub
End Class

''' <summary>
''' Reads DTmaxyArcCurveRad as AnnotationBase; it is the value SelfHolder002 assigns.
''' </summary>
Friend NotInheritable Class SelfHolder003
    Friend Shared Function Resolve(o As Last) As Rhino.Geometry.AnnotationBase
        Return o.DTmaxyArcCurveRad
    End Function
End Class

''' <summary>
''' Write half of DIGClQzRatioC1Cl; the parameter is typed LinearDimension, and SelfHolder005 reads
''' it back.
''' </summary>
Friend NotInheritable Class SelfHolder004
    Friend Shared Sub SetValue(o As Last, value As Rhino.Geometry.LinearDimension)
        o.DIGClQzRatioC1Cl = value
    End Sub
End Class

''' <summary>
''' Returns DIGClQzRatioC1Cl widened to AnnotationBase, pairing with SelfHolder004.
''' </summary>
Friend NotInheritable Class SelfHolder005
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.AnnotationBase
        Return o.DIGClQzRatioC1Cl
    End Function
End Class

''' <summary>
''' Stores a LinearDimension in DIGHeight; SelfHolder007 is the matching reader.
''' </summary>
Friend NotInheritable Class SelfHolder006
    Friend Shared Sub SetValue(o As Last, value As Rhino.Geometry.LinearDimension)
        o.DIGHeight = value
    End Sub
End Class

''' <summary>
''' DIGHeight comes back as AnnotationBase, so linear-only members need a cast.
''' </summary>
Friend NotInheritable Class SelfHolder007
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.AnnotationBase
        Return o.DIGHeight
    End Function
End Class

''' <summary>
''' LinearDimension write for DIGCdmsCPi, read back through SelfHolder009.
''' </summary>
Friend NotInheritable Class SelfHolder008
    Friend Shared Sub SetValue(o As Last, value As Rhino.Geometry.LinearDimension)
        o.DIGCdmsCPi = value
    End Sub
End Class

''' <summary>
''' Reads DIGCdmsCPi as AnnotationBase, the value SelfHolder008 stores.
''' </summary>
Friend NotInheritable Class SelfHolder009
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.AnnotationBase
        Return o.DIGCdmsCPi
    End Function
End Class

''' <summary>
''' Assigns DIGCdmsCPs from a LinearDimension; SelfHolder011 is its reader.
''' </summary>
Friend NotInheritable Class SelfHolder010
    Friend Shared Sub SetValue(o As Last, value As Rhino.Geometry.LinearDimension)
        o.DIGCdmsCPs = value
    End Sub
End Class

''' <summary>
''' Returns DIGCdmsCPs in base annotation form, pairing with SelfHolder010.
''' </summary>
Friend NotInheritable Class SelfHolder011
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.AnnotationBase
        Return o.DIGCdmsCPs
    End Function
End Class

''' <summary>
''' Stores DIGCdmsACPt; SelfHolder013 returns it as AnnotationBase.
''' </summary>
Friend NotInheritable Class SelfHolder012
    Friend Shared Sub SetValue(o As Last, value As Rhino.Geometry.LinearDimension)
        o.DIGCdmsACPt = value
    End Sub
End Class

''' <summary>
''' Reader for DIGCdmsACPt, set through SelfHolder012.
''' </summary>
Friend NotInheritable Class SelfHolder013
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.AnnotationBase
        Return o.DIGCdmsACPt
    End Function
End Class

''' <summary>
''' LinearDimension write for DIGCdmsACPn; SelfHolder015 reads it.
''' </summary>
Friend NotInheritable Class SelfHolder014
    Friend Shared Sub SetValue(o As Last, value As Rhino.Geometry.LinearDimension)
        o.DIGCdmsACPn = value
    End Sub
End Class

''' <summary>
''' Returns DIGCdmsACPn widened to AnnotationBase, matching SelfHolder014.
''' </summary>
Friend NotInheritable Class SelfHolder015
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.AnnotationBase
        Return o.DIGCdmsACPn
    End Function
End Class

''' <summary>
''' Stores a NURBS curve in DCLTCmp3; unlike the Apply helpers further down, it performs no
''' conversion, so the caller must already hold a NurbsCurve.
''' </summary>
Friend NotInheritable Class SelfHolder016
    Friend Shared Sub SetValue(o As Last, value As Rhino.Geometry.NurbsCurve)
        o.DCLTCmp3 = value
    End Sub
End Class

''' <summary>
''' Direct NurbsCurve write into DCLTCma1, sibling of SelfHolder016 and SelfHolder018.
''' </summary>
Friend NotInheritable Class SelfHolder017
    Friend Shared Sub SetValue(o As Last, value As Rhino.Geometry.NurbsCurve)
        o.DCLTCma1 = value
    End Sub
End Class

''' <summary>
''' Assigns DCLTCma2 from an already-NURBS curve, with no conversion step.
''' </summary>
Friend NotInheritable Class SelfHolder018
    Friend Shared Sub SetValue(o As Last, value As Rhino.Geometry.NurbsCurve)
        o.DCLTCma2 = value
    End Sub
End Class

''' <summary>
''' NurbsCurve write into DCLTCma3, the last of the DCLTCma group.
''' </summary>
Friend NotInheritable Class SelfHolder019
    Friend Shared Sub SetValue(o As Last, value As Rhino.Geometry.NurbsCurve)
        o.DCLTCma3 = value
    End Sub
End Class

''' <summary>
''' Typed for LinearDimension; stores DIGCdlsCPi, which SelfHolder021 reads.
''' </summary>
Friend NotInheritable Class SelfHolder020
    Friend Shared Sub SetValue(o As Last, value As Rhino.Geometry.LinearDimension)
        o.DIGCdlsCPi = value
    End Sub
End Class

''' <summary>
''' DIGCdlsCPi comes back as AnnotationBase, so callers cast for linear members.
''' </summary>
Friend NotInheritable Class SelfHolder021
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.AnnotationBase
        Return o.DIGCdlsCPi
    End Function
End Class

''' <summary>
''' Stores a LinearDimension in DIGCdlsCPs; SelfHolder023 is the matching reader.
''' </summary>
Friend NotInheritable Class SelfHolder022
    Friend Shared Sub SetValue(o As Last, value As Rhino.Geometry.LinearDimension)
        o.DIGCdlsCPs = value
    End Sub
End Class

''' <summary>
''' Reads DIGCdlsCPs in base form, pairing with SelfHolder022.
''' </summary>
Friend NotInheritable Class SelfHolder023
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.AnnotationBase
        Return o.DIGCdlsCPs
    End Function
End Class

''' <summary>
''' NurbsCurve write for DCLTClp1; any other Curve type needs converting first.
''' </summary>
Friend NotInheritable Class SelfHolder024
    Friend Shared Sub SetValue(o As Last, value As Rhino.Geometry.NurbsCurve)
        o.DCLTClp1 = value
    End Sub
End Class

''' <summary>
''' Assigns DCLTClp2 from a NURBS curve, next to SelfHolder024 and SelfHolder026.
''' </summary>
Friend NotInheritable Class SelfHolder025
    Friend Shared Sub SetValue(o As Last, value As Rhino.Geometry.NurbsCurve)
        o.DCLTClp2 = value
    End Sub
End Class

''' <summary>
''' Stores DCLTClp3, the third member of the DCLTClp group.
''' </summary>
Friend NotInheritable Class SelfHolder026
    Friend Shared Sub SetValue(o As Last, value As Rhino.Geometry.NurbsCurve)
        o.DCLTClp3 = value
    End Sub
End Class

''' <summary>
''' NurbsCurve write into DCLTCla1; SelfHolder054 and SelfHolder055 cover DCLTCla2 and DCLTCla3.
''' </summary>
Friend NotInheritable Class SelfHolder027
    Friend Shared Sub SetValue(o As Last, value As Rhino.Geometry.NurbsCurve)
        o.DCLTCla1 = value
    End Sub
End Class

''' <summary>
''' LinearDimension write for DIGCdlsACPt, read back by SelfHolder029.
''' </summary>
Friend NotInheritable Class SelfHolder028
    Friend Shared Sub SetValue(o As Last, value As Rhino.Geometry.LinearDimension)
        o.DIGCdlsACPt = value
    End Sub
End Class

''' <summary>
''' Returns DIGCdlsACPt as AnnotationBase, the value SelfHolder028 stores.
''' </summary>
Friend NotInheritable Class SelfHolder029
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.AnnotationBase
        Return o.DIGCdlsACPt
    End Function
End Class

''' <summary>
''' Stores DIGCdlsACPn; SelfHolder031 reads it as AnnotationBase.
''' </summary>
Friend NotInheritable Class SelfHolder030
    Friend Shared Sub SetValue(o As Last, value As Rhino.Geometry.LinearDimension)
        o.DIGCdlsACPn = value
    End Sub
End Class

''' <summary>
''' Reader for DIGCdlsACPn, set through SelfHolder030.
''' </summary>
Friend NotInheritable Class SelfHolder031
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.AnnotationBase
        Return o.DIGCdlsACPn
    End Function
End Class

''' <summary>
''' Assigns DSIm from a LinearDimension; SelfHolder033 is its reader.
''' </summary>
Friend NotInheritable Class SelfHolder032
    Friend Shared Sub SetValue(o As Last, value As Rhino.Geometry.LinearDimension)
        o.DSIm = value
    End Sub
End Class

''' <summary>
''' DSIm returned widened, pairing with SelfHolder032.
''' </summary>
Friend NotInheritable Class SelfHolder033
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.AnnotationBase
        Return o.DSIm
    End Function
End Class

''' <summary>
''' LinearDimension write for DSImC1Cs, read back through SelfHolder035.
''' </summary>
Friend NotInheritable Class SelfHolder034
    Friend Shared Sub SetValue(o As Last, value As Rhino.Geometry.LinearDimension)
        o.DSImC1Cs = value
    End Sub
End Class

''' <summary>
''' Returns DSImC1Cs as AnnotationBase, matching SelfHolder034.
''' </summary>
Friend NotInheritable Class SelfHolder035
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.AnnotationBase
        Return o.DSImC1Cs
    End Function
End Class

''' <summary>
''' Takes an AngularDimension, not a linear one, for DACHmATopMult; SelfHolder037 reads it.
''' </summary>
Friend NotInheritable Class SelfHolder036
    Friend Shared Sub SetValue(o As Last, value As Rhino.Geometry.AngularDimension)
        o.DACHmATopMult = value
    End Sub
End Class

''' <summary>
''' DACHmATopMult comes back as AnnotationBase; angle-specific members need a cast.
''' </summary>
Friend NotInheritable Class SelfHolder037
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.AnnotationBase
        Return o.DACHmATopMult
    End Function
End Class

''' <summary>
''' AngularDimension write for DACHlATopMult, read back by SelfHolder039.
''' </summary>
Friend NotInheritable Class SelfHolder038
    Friend Shared Sub SetValue(o As Last, value As Rhino.Geometry.AngularDimension)
        o.DACHlATopMult = value
    End Sub
End Class

''' <summary>
''' Returns DACHlATopMult in base form, pairing with SelfHolder038.
''' </summary>
Friend NotInheritable Class SelfHolder039
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.AnnotationBase
        Return o.DACHlATopMult
    End Function
End Class

''' <summary>
''' RadialDimension write into DCLTWPointedToeRad; SelfHolder041 is the reader.
''' </summary>
Friend NotInheritable Class SelfHolder040
    Friend Shared Sub SetValue(o As Last, value As Rhino.Geometry.RadialDimension)
        o.DCLTWPointedToeRad = value
    End Sub
End Class

''' <summary>
''' Reads DCLTWPointedToeRad as AnnotationBase; cast to reach radius members.
''' </summary>
Friend NotInheritable Class SelfHolder041
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.AnnotationBase
        Return o.DCLTWPointedToeRad
    End Function
End Class

''' <summary>
''' Stores a LinearDimension in DSIl; SelfHolder043 returns it.
''' </summary>
Friend NotInheritable Class SelfHolder042
    Friend Shared Sub SetValue(o As Last, value As Rhino.Geometry.LinearDimension)
        o.DSIl = value
    End Sub
End Class

''' <summary>
''' Reader for DSIl, set through SelfHolder042.
''' </summary>
Friend NotInheritable Class SelfHolder043
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.AnnotationBase
        Return o.DSIl
    End Function
End Class

''' <summary>
''' LinearDimension write for DSIlC1Cs, read back by SelfHolder045.
''' </summary>
Friend NotInheritable Class SelfHolder044
    Friend Shared Sub SetValue(o As Last, value As Rhino.Geometry.LinearDimension)
        o.DSIlC1Cs = value
    End Sub
End Class

''' <summary>
''' Returns DSIlC1Cs widened to AnnotationBase, matching SelfHolder044.
''' </summary>
Friend NotInheritable Class SelfHolder045
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.AnnotationBase
        Return o.DSIlC1Cs
    End Function
End Class

''' <summary>
''' Assigns DWGCmQzRatio from a LinearDimension; SelfHolder047 reads it.
''' </summary>
Friend NotInheritable Class SelfHolder046
    Friend Shared Sub SetValue(o As Last, value As Rhino.Geometry.LinearDimension)
        o.DWGCmQzRatio = value
    End Sub
End Class

''' <summary>
''' DWGCmQzRatio returned in base form, pairing with SelfHolder046.
''' </summary>
Friend NotInheritable Class SelfHolder047
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.AnnotationBase
        Return o.DWGCmQzRatio
    End Function
End Class

''' <summary>
''' LinearDimension write for DWGCmQzRatioC1Cm, read through SelfHolder049.
''' </summary>
Friend NotInheritable Class SelfHolder048
    Friend Shared Sub SetValue(o As Last, value As Rhino.Geometry.LinearDimension)
        o.DWGCmQzRatioC1Cm = value
    End Sub
End Class

''' <summary>
''' Returns DWGCmQzRatioC1Cm as AnnotationBase, the value SelfHolder048 stores.
''' </summary>
Friend NotInheritable Class SelfHolder049
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.AnnotationBase
        Return o.DWGCmQzRatioC1Cm
    End Function
End Class

''' <summary>
''' Stores DWGClQzRatioC1Cl; SelfHolder051 is the matching reader.
''' </summary>
Friend NotInheritable Class SelfHolder050
    Friend Shared Sub SetValue(o As Last, value As Rhino.Geometry.LinearDimension)
        o.DWGClQzRatioC1Cl = value
    End Sub
End Class

''' <summary>
''' Reader for DWGClQzRatioC1Cl, written through SelfHolder050.
''' </summary>
Friend NotInheritable Class SelfHolder051
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.AnnotationBase
        Return o.DWGClQzRatioC1Cl
    End Function
End Class

''' <summary>
''' LinearDimension write for DWGCdmsCPi, read back by SelfHolder053.
''' </summary>
Friend NotInheritable Class SelfHolder052
    Friend Shared Sub SetValue(o As Last, value As Rhino.Geometry.LinearDimension)
        o.DWGCdmsCPi = value
    End Sub
End Class

''' <summary>
''' Returns DWGCdmsCPi widened, pairing with SelfHolder052.
''' </summary>
Friend NotInheritable Class SelfHolder053
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.AnnotationBase
        Return o.DWGCdmsCPi
    End Function
End Class

''' <summary>
''' NurbsCurve write into DCLTCla2, continuing the group begun by SelfHolder027.
''' </summary>
Friend NotInheritable Class SelfHolder054
    Friend Shared Sub SetValue(o As Last, value As Rhino.Geometry.NurbsCurve)
        o.DCLTCla2 = value
    End Sub
End Class

''' <summary>
''' Assigns DCLTCla3, completing the DCLTCla curve trio.
''' </summary>
Friend NotInheritable Class SelfHolder055
    Friend Shared Sub SetValue(o As Last, value As Rhino.Geometry.NurbsCurve)
        o.DCLTCla3 = value
    End Sub
End Class

''' <summary>
''' Stores a NURBS curve in DCASTCmp1; no conversion takes place here.
''' </summary>
Friend NotInheritable Class SelfHolder056
    Friend Shared Sub SetValue(o As Last, value As Rhino.Geometry.NurbsCurve)
        o.DCASTCmp1 = value
    End Sub
End Class

''' <summary>
''' NurbsCurve write for DCASTCmp2, between SelfHolder056 and SelfHolder062.
''' </summary>
Friend NotInheritable Class SelfHolder057
    Friend Shared Sub SetValue(o As Last, value As Rhino.Geometry.NurbsCurve)
        o.DCASTCmp2 = value
    End Sub
End Class

''' <summary>
''' LinearDimension write for DWGCdmsCPs; SelfHolder059 reads it.
''' </summary>
Friend NotInheritable Class SelfHolder058
    Friend Shared Sub SetValue(o As Last, value As Rhino.Geometry.LinearDimension)
        o.DWGCdmsCPs = value
    End Sub
End Class

''' <summary>
''' Returns DWGCdmsCPs as AnnotationBase, matching SelfHolder058.
''' </summary>
Friend NotInheritable Class SelfHolder059
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.AnnotationBase
        Return o.DWGCdmsCPs
    End Function
End Class

''' <summary>
''' Stores DWGCdmsACPt from a LinearDimension; SelfHolder061 is its reader.
''' </summary>
Friend NotInheritable Class SelfHolder060
    Friend Shared Sub SetValue(o As Last, value As Rhino.Geometry.LinearDimension)
        o.DWGCdmsACPt = value
    End Sub
End Class

''' <summary>
''' Reader for DWGCdmsACPt, set through SelfHolder060.
''' </summary>
Friend NotInheritable Class SelfHolder061
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.AnnotationBase
        Return o.DWGCdmsACPt
    End Function
End Class

''' <summary>
''' NurbsCurve write into DCASTCmp3, the last of the DCASTCmp trio.
''' </summary>
Friend NotInheritable Class SelfHolder062
    Friend Shared Sub SetValue(o As Last, value As Rhino.Geometry.NurbsCurve)
        o.DCASTCmp3 = value
    End Sub
End Class

''' <summary>
''' Assigns DCASTCma1 from an already-NURBS curve.
''' </summary>
Friend NotInheritable Class SelfHolder063
    Friend Shared Sub SetValue(o As Last, value As Rhino.Geometry.NurbsCurve)
        o.DCASTCma1 = value
    End Sub
End Class

''' <summary>
''' NurbsCurve write for DCASTCma2, sibling of SelfHolder063 and SelfHolder065.
''' </summary>
Friend NotInheritable Class SelfHolder064
    Friend Shared Sub SetValue(o As Last, value As Rhino.Geometry.NurbsCurve)
        o.DCASTCma2 = value
    End Sub
End Class

''' <summary>
''' Stores DCASTCma3, completing the DCASTCma group.
''' </summary>
Friend NotInheritable Class SelfHolder065
    Friend Shared Sub SetValue(o As Last, value As Rhino.Geometry.NurbsCurve)
        o.DCASTCma3 = value
    End Sub
End Class

''' <summary>
''' LinearDimension write for DWGCdmsACPn, read back by SelfHolder067.
''' </summary>
Friend NotInheritable Class SelfHolder066
    Friend Shared Sub SetValue(o As Last, value As Rhino.Geometry.LinearDimension)
        o.DWGCdmsACPn = value
    End Sub
End Class

''' <summary>
''' Returns DWGCdmsACPn widened to AnnotationBase, pairing with SelfHolder066.
''' </summary>
Friend NotInheritable Class SelfHolder067
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.AnnotationBase
        Return o.DWGCdmsACPn
    End Function
End Class

''' <summary>
''' Assigns DWGCdlsCPi; SelfHolder069 returns it in base form.
''' </summary>
Friend NotInheritable Class SelfHolder068
    Friend Shared Sub SetValue(o As Last, value As Rhino.Geometry.LinearDimension)
        o.DWGCdlsCPi = value
    End Sub
End Class

''' <summary>
''' Reader for DWGCdlsCPi, written through SelfHolder068.
''' </summary>
Friend NotInheritable Class SelfHolder069
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.AnnotationBase
        Return o.DWGCdlsCPi
    End Function
End Class

''' <summary>
''' LinearDimension write for DWGCdlsCPs, read by SelfHolder071.
''' </summary>
Friend NotInheritable Class SelfHolder070
    Friend Shared Sub SetValue(o As Last, value As Rhino.Geometry.LinearDimension)
        o.DWGCdlsCPs = value
    End Sub
End Class

''' <summary>
''' Returns DWGCdlsCPs as AnnotationBase, matching SelfHolder070.
''' </summary>
Friend NotInheritable Class SelfHolder071
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.AnnotationBase
        Return o.DWGCdlsCPs
    End Function
End Class

''' <summary>
''' Stores DWGCdlsACPt; SelfHolder073 is the matching reader.
''' </summary>
Friend NotInheritable Class SelfHolder072
    Friend Shared Sub SetValue(o As Last, value As Rhino.Geometry.LinearDimension)
        o.DWGCdlsACPt = value
    End Sub
End Class

''' <summary>
''' Reader for DWGCdlsACPt, set through SelfHolder072.
''' </summary>
Friend NotInheritable Class SelfHolder073
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.AnnotationBase
        Return o.DWGCdlsACPt
    End Function
End Class

''' <summary>
''' AngularDimension write for DACAmATopMult; SelfHolder075 reads it back.
''' </summary>
Friend NotInheritable Class SelfHolder074
    Friend Shared Sub SetValue(o As Last, value As Rhino.Geometry.AngularDimension)
        o.DACAmATopMult = value
    End Sub
End Class

''' <summary>
''' Returns DACAmATopMult in base form; cast for angle-specific members.
''' </summary>
Friend NotInheritable Class SelfHolder075
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.AnnotationBase
        Return o.DACAmATopMult
    End Function
End Class

''' <summary>
''' Takes an AngularDimension for DACAlATopMult, read by SelfHolder077.
''' </summary>
Friend NotInheritable Class SelfHolder076
    Friend Shared Sub SetValue(o As Last, value As Rhino.Geometry.AngularDimension)
        o.DACAlATopMult = value
    End Sub
End Class

''' <summary>
''' Reader for DACAlATopMult, pairing with SelfHolder076.
''' </summary>
Friend NotInheritable Class SelfHolder077
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.AnnotationBase
        Return o.DACAlATopMult
    End Function
End Class

''' <summary>
''' LinearDimension write for DWGCdlsACPn; SelfHolder079 returns it.
''' </summary>
Friend NotInheritable Class SelfHolder078
    Friend Shared Sub SetValue(o As Last, value As Rhino.Geometry.LinearDimension)
        o.DWGCdlsACPn = value
    End Sub
End Class

''' <summary>
''' Returns DWGCdlsACPn widened, matching SelfHolder078.
''' </summary>
Friend NotInheritable Class SelfHolder079
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.AnnotationBase
        Return o.DWGCdlsACPn
    End Function
End Class

''' <summary>
''' Assigns DSWm from a LinearDimension; SelfHolder081 is the reader.
''' </summary>
Friend NotInheritable Class SelfHolder080
    Friend Shared Sub SetValue(o As Last, value As Rhino.Geometry.LinearDimension)
        o.DSWm = value
    End Sub
End Class

''' <summary>
''' DSWm comes back as AnnotationBase, pairing with SelfHolder080.
''' </summary>
Friend NotInheritable Class SelfHolder081
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.AnnotationBase
        Return o.DSWm
    End Function
End Class

''' <summary>
''' NurbsCurve write into DCASTClp1, the start of the DCASTClp group.
''' </summary>
Friend NotInheritable Class SelfHolder082
    Friend Shared Sub SetValue(o As Last, value As Rhino.Geometry.NurbsCurve)
        o.DCASTClp1 = value
    End Sub
End Class

''' <summary>
''' Stores DCASTClp2 from an already-NURBS curve.
''' </summary>
Friend NotInheritable Class SelfHolder083
    Friend Shared Sub SetValue(o As Last, value As Rhino.Geometry.NurbsCurve)
        o.DCASTClp2 = value
    End Sub
End Class

''' <summary>
''' NurbsCurve write for DCASTClp3, completing the DCASTClp trio.
''' </summary>
Friend NotInheritable Class SelfHolder084
    Friend Shared Sub SetValue(o As Last, value As Rhino.Geometry.NurbsCurve)
        o.DCASTClp3 = value
    End Sub
End Class

''' <summary>
''' Assigns DCASTCla1; SelfHolder090 and SelfHolder091 cover the other two.
''' </summary>
Friend NotInheritable Class SelfHolder085
    Friend Shared Sub SetValue(o As Last, value As Rhino.Geometry.NurbsCurve)
        o.DCASTCla1 = value
    End Sub
End Class

''' <summary>
''' LinearDimension write for DSWmC1Cs, read back by SelfHolder087.
''' </summary>
Friend NotInheritable Class SelfHolder086
    Friend Shared Sub SetValue(o As Last, value As Rhino.Geometry.LinearDimension)
        o.DSWmC1Cs = value
    End Sub
End Class

''' <summary>
''' Returns DSWmC1Cs as AnnotationBase, the value SelfHolder086 stores.
''' </summary>
Friend NotInheritable Class SelfHolder087
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.AnnotationBase
        Return o.DSWmC1Cs
    End Function
End Class

''' <summary>
''' Stores DSWl; SelfHolder089 is the matching reader.
''' </summary>
Friend NotInheritable Class SelfHolder088
    Friend Shared Sub SetValue(o As Last, value As Rhino.Geometry.LinearDimension)
        o.DSWl = value
    End Sub
End Class

''' <summary>
''' Reader for DSWl, written through SelfHolder088.
''' </summary>
Friend NotInheritable Class SelfHolder089
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.AnnotationBase
        Return o.DSWl
    End Function
End Class

''' <summary>
''' NurbsCurve write into DCASTCla2, following SelfHolder085.
''' </summary>
Friend NotInheritable Class SelfHolder090
    Friend Shared Sub SetValue(o As Last, value As Rhino.Geometry.NurbsCurve)
        o.DCASTCla2 = value
    End Sub
End Class

''' <summary>
''' Assigns DCASTCla3, closing the DCASTCla group.
''' </summary>
Friend NotInheritable Class SelfHolder091
    Friend Shared Sub SetValue(o As Last, value As Rhino.Geometry.NurbsCurve)
        o.DCASTCla3 = value
    End Sub
End Class

''' <summary>
''' Stores a NURBS curve in DBGCdms1, the start of the DBGCdms trio.
''' </summary>
Friend NotInheritable Class SelfHolder092
    Friend Shared Sub SetValue(o As Last, value As Rhino.Geometry.NurbsCurve)
        o.DBGCdms1 = value
    End Sub
End Class

''' <summary>
''' NurbsCurve write for DBGCdms2; SelfHolder112 supplies DBGCdms3.
''' </summary>
Friend NotInheritable Class SelfHolder093
    Friend Shared Sub SetValue(o As Last, value As Rhino.Geometry.NurbsCurve)
        o.DBGCdms2 = value
    End Sub
End Class

''' <summary>
''' LinearDimension write for DSWlC1Cs, read by SelfHolder095.
''' </summary>
Friend NotInheritable Class SelfHolder094
    Friend Shared Sub SetValue(o As Last, value As Rhino.Geometry.LinearDimension)
        o.DSWlC1Cs = value
    End Sub
End Class

''' <summary>
''' Returns DSWlC1Cs widened, pairing with SelfHolder094.
''' </summary>
Friend NotInheritable Class SelfHolder095
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.AnnotationBase
        Return o.DSWlC1Cs
    End Function
End Class

''' <summary>
''' Assigns DW2GCmQzRatioC1Cm; SelfHolder097 reads it back.
''' </summary>
Friend NotInheritable Class SelfHolder096
    Friend Shared Sub SetValue(o As Last, value As Rhino.Geometry.LinearDimension)
        o.DW2GCmQzRatioC1Cm = value
    End Sub
End Class

''' <summary>
''' Reader for DW2GCmQzRatioC1Cm, set through SelfHolder096.
''' </summary>
Friend NotInheritable Class SelfHolder097
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.AnnotationBase
        Return o.DW2GCmQzRatioC1Cm
    End Function
End Class

''' <summary>
''' LinearDimension write for DW2GClQzRatioC1Cl, read by SelfHolder099.
''' </summary>
Friend NotInheritable Class SelfHolder098
    Friend Shared Sub SetValue(o As Last, value As Rhino.Geometry.LinearDimension)
        o.DW2GClQzRatioC1Cl = value
    End Sub
End Class

''' <summary>
''' Returns DW2GClQzRatioC1Cl as AnnotationBase, matching SelfHolder098.
''' </summary>
Friend NotInheritable Class SelfHolder099
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.AnnotationBase
        Return o.DW2GClQzRatioC1Cl
    End Function
End Class

''' <summary>
''' Stores DW2GCdmsCPi; SelfHolder101 is the matching reader.
''' </summary>
Friend NotInheritable Class SelfHolder100
    Friend Shared Sub SetValue(o As Last, value As Rhino.Geometry.LinearDimension)
        o.DW2GCdmsCPi = value
    End Sub
End Class

''' <summary>
''' Reader for DW2GCdmsCPi, written through SelfHolder100.
''' </summary>
Friend NotInheritable Class SelfHolder101
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.AnnotationBase
        Return o.DW2GCdmsCPi
    End Function
End Class

''' <summary>
''' RadialDimension write for DCLTWSquareToeMedialRad; SelfHolder103 reads it.
''' </summary>
Friend NotInheritable Class SelfHolder102
    Friend Shared Sub SetValue(o As Last, value As Rhino.Geometry.RadialDimension)
        o.DCLTWSquareToeMedialRad = value
    End Sub
End Class

''' <summary>
''' Returns DCLTWSquareToeMedialRad in base form; cast for radius members.
''' </summary>
Friend NotInheritable Class SelfHolder103
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.AnnotationBase
        Return o.DCLTWSquareToeMedialRad
    End Function
End Class

''' <summary>
''' LinearDimension write for DW2GCdmsCPs, read back by SelfHolder105.
''' </summary>
Friend NotInheritable Class SelfHolder104
    Friend Shared Sub SetValue(o As Last, value As Rhino.Geometry.LinearDimension)
        o.DW2GCdmsCPs = value
    End Sub
End Class

''' <summary>
''' Returns DW2GCdmsCPs widened, pairing with SelfHolder104.
''' </summary>
Friend NotInheritable Class SelfHolder105
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.AnnotationBase
        Return o.DW2GCdmsCPs
    End Function
End Class

''' <summary>
''' Assigns DW2GCdmsACPt; SelfHolder107 returns it.
''' </summary>
Friend NotInheritable Class SelfHolder106
    Friend Shared Sub SetValue(o As Last, value As Rhino.Geometry.LinearDimension)
        o.DW2GCdmsACPt = value
    End Sub
End Class

''' <summary>
''' Reader for DW2GCdmsACPt, set through SelfHolder106.
''' </summary>
Friend NotInheritable Class SelfHolder107
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.AnnotationBase
        Return o.DW2GCdmsACPt
    End Function
End Class

''' <summary>
''' LinearDimension write for DW2GCdmsACPn, read by SelfHolder109.
''' </summary>
Friend NotInheritable Class SelfHolder108
    Friend Shared Sub SetValue(o As Last, value As Rhino.Geometry.LinearDimension)
        o.DW2GCdmsACPn = value
    End Sub
End Class

''' <summary>
''' Returns DW2GCdmsACPn as AnnotationBase, matching SelfHolder108.
''' </summary>
Friend NotInheritable Class SelfHolder109
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.AnnotationBase
        Return o.DW2GCdmsACPn
    End Function
End Class

''' <summary>
''' Stores DW2GCdlsCPi; SelfHolder111 is its reader.
''' </summary>
Friend NotInheritable Class SelfHolder110
    Friend Shared Sub SetValue(o As Last, value As Rhino.Geometry.LinearDimension)
        o.DW2GCdlsCPi = value
    End Sub
End Class

''' <summary>
''' Reader for DW2GCdlsCPi, written through SelfHolder110.
''' </summary>
Friend NotInheritable Class SelfHolder111
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.AnnotationBase
        Return o.DW2GCdlsCPi
    End Function
End Class

''' <summary>
''' NurbsCurve write into DBGCdms3, completing the DBGCdms trio.
''' </summary>
Friend NotInheritable Class SelfHolder112
    Friend Shared Sub SetValue(o As Last, value As Rhino.Geometry.NurbsCurve)
        o.DBGCdms3 = value
    End Sub
End Class

''' <summary>
''' Assigns DBGCdls1, the first of the DBGCdls curves.
''' </summary>
Friend NotInheritable Class SelfHolder113
    Friend Shared Sub SetValue(o As Last, value As Rhino.Geometry.NurbsCurve)
        o.DBGCdls1 = value
    End Sub
End Class

''' <summary>
''' NurbsCurve write for DBGCdls2; SelfHolder119 supplies DBGCdls3.
''' </summary>
Friend NotInheritable Class SelfHolder114
    Friend Shared Sub SetValue(o As Last, value As Rhino.Geometry.NurbsCurve)
        o.DBGCdls2 = value
    End Sub
End Class

''' <summary>
''' LinearDimension write for DW2GCdlsCPs, read by SelfHolder116.
''' </summary>
Friend NotInheritable Class SelfHolder115
    Friend Shared Sub SetValue(o As Last, value As Rhino.Geometry.LinearDimension)
        o.DW2GCdlsCPs = value
    End Sub
End Class

''' <summary>
''' Returns DW2GCdlsCPs widened, pairing with SelfHolder115.
''' </summary>
Friend NotInheritable Class SelfHolder116
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.AnnotationBase
        Return o.DW2GCdlsCPs
    End Function
End Class

''' <summary>
''' Stores DW2GCdlsACPt; SelfHolder118 reads it back.
''' </summary>
Friend NotInheritable Class SelfHolder117
    Friend Shared Sub SetValue(o As Last, value As Rhino.Geometry.LinearDimension)
        o.DW2GCdlsACPt = value
    End Sub
End Class

''' <summary>
''' Reader for DW2GCdlsACPt, set through SelfHolder117.
''' </summary>
Friend NotInheritable Class SelfHolder118
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.AnnotationBase
        Return o.DW2GCdlsACPt
    End Function
End Class

''' <summary>
''' NurbsCurve write into DBGCdls3, closing the DBGCdls group.
''' </summary>
Friend NotInheritable Class SelfHolder119
    Friend Shared Sub SetValue(o As Last, value As Rhino.Geometry.NurbsCurve)
        o.DBGCdls3 = value
    End Sub
End Class

''' <summary>
''' Assigns DIGCdms1, the first of four DIGCdms curves.
''' </summary>
Friend NotInheritable Class SelfHolder120
    Friend Shared Sub SetValue(o As Last, value As Rhino.Geometry.NurbsCurve)
        o.DIGCdms1 = value
    End Sub
End Class

''' <summary>
''' Stores DIGCdms2; SelfHolder124 and SelfHolder125 cover the third and fourth.
''' </summary>
Friend NotInheritable Class SelfHolder121
    Friend Shared Sub SetValue(o As Last, value As Rhino.Geometry.NurbsCurve)
        o.DIGCdms2 = value
    End Sub
End Class

''' <summary>
''' LinearDimension write for DW2GCdlsACPn, read by SelfHolder123.
''' </summary>
Friend NotInheritable Class SelfHolder122
    Friend Shared Sub SetValue(o As Last, value As Rhino.Geometry.LinearDimension)
        o.DW2GCdlsACPn = value
    End Sub
End Class

''' <summary>
''' Returns DW2GCdlsACPn as AnnotationBase, matching SelfHolder122.
''' </summary>
Friend NotInheritable Class SelfHolder123
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.AnnotationBase
        Return o.DW2GCdlsACPn
    End Function
End Class

''' <summary>
''' NurbsCurve write into DIGCdms3.
''' </summary>
Friend NotInheritable Class SelfHolder124
    Friend Shared Sub SetValue(o As Last, value As Rhino.Geometry.NurbsCurve)
        o.DIGCdms3 = value
    End Sub
End Class

''' <summary>
''' Assigns DIGCdms4, the last of the DIGCdms curves.
''' </summary>
Friend NotInheritable Class SelfHolder125
    Friend Shared Sub SetValue(o As Last, value As Rhino.Geometry.NurbsCurve)
        o.DIGCdms4 = value
    End Sub
End Class

''' <summary>
''' LinearDimension write for DSW2m; SelfHolder127 is the reader.
''' </summary>
Friend NotInheritable Class SelfHolder126
    Friend Shared Sub SetValue(o As Last, value As Rhino.Geometry.LinearDimension)
        o.DSW2m = value
    End Sub
End Class

''' <summary>
''' Returns DSW2m in base form, pairing with SelfHolder126.
''' </summary>
Friend NotInheritable Class SelfHolder127
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.AnnotationBase
        Return o.DSW2m
    End Function
End Class

''' <summary>
''' NurbsCurve write into DIGCdls1, the first of four DIGCdls curves.
''' </summary>
Friend NotInheritable Class SelfHolder128
    Friend Shared Sub SetValue(o As Last, value As Rhino.Geometry.NurbsCurve)
        o.DIGCdls1 = value
    End Sub
End Class

''' <summary>
''' Stores DIGCdls2; SelfHolder147 and SelfHolder148 supply the rest.
''' </summary>
Friend NotInheritable Class SelfHolder129
    Friend Shared Sub SetValue(o As Last, value As Rhino.Geometry.NurbsCurve)
        o.DIGCdls2 = value
    End Sub
End Class

''' <summary>
''' RadialDimension write for DCLTWSquareToeLateralRad, read by SelfHolder131.
''' </summary>
Friend NotInheritable Class SelfHolder130
    Friend Shared Sub SetValue(o As Last, value As Rhino.Geometry.RadialDimension)
        o.DCLTWSquareToeLateralRad = value
    End Sub
End Class

''' <summary>
''' Returns DCLTWSquareToeLateralRad as AnnotationBase, the lateral counterpart of SelfHolder103.
''' </summary>
Friend NotInheritable Class SelfHolder131
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.AnnotationBase
        Return o.DCLTWSquareToeLateralRad
    End Function
End Class

''' <summary>
''' Sets CHCrossSections with a whole list of NURBS curves in one assignment rather than curve by
''' curve.
''' </summary>
Friend NotInheritable Class SelfHolder132
    Friend Shared Sub SetValue(o As Last, value As List(Of Rhino.Geometry.NurbsCurve))
        o.CHCrossSections = value
    End Sub
End Class

''' <summary>
''' LinearDimension write for DSW2mC1Cs, read back by SelfHolder134.
''' </summary>
Friend NotInheritable Class SelfHolder133
    Friend Shared Sub SetValue(o As Last, value As Rhino.Geometry.LinearDimension)
        o.DSW2mC1Cs = value
    End Sub
End Class

''' <summary>
''' Returns DSW2mC1Cs widened, pairing with SelfHolder133.
''' </summary>
Friend NotInheritable Class SelfHolder134
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.AnnotationBase
        Return o.DSW2mC1Cs
    End Function
End Class

''' <summary>
''' Stores DSW2l; SelfHolder136 is the matching reader.
''' </summary>
Friend NotInheritable Class SelfHolder135
    Friend Shared Sub SetValue(o As Last, value As Rhino.Geometry.LinearDimension)
        o.DSW2l = value
    End Sub
End Class

''' <summary>
''' Reader for DSW2l, written through SelfHolder135.
''' </summary>
Friend NotInheritable Class SelfHolder136
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.AnnotationBase
        Return o.DSW2l
    End Function
End Class

''' <summary>
''' LinearDimension write for DSW2lC1Cs, read by SelfHolder138.
''' </summary>
Friend NotInheritable Class SelfHolder137
    Friend Shared Sub SetValue(o As Last, value As Rhino.Geometry.LinearDimension)
        o.DSW2lC1Cs = value
    End Sub
End Class

''' <summary>
''' Returns DSW2lC1Cs as AnnotationBase, matching SelfHolder137.
''' </summary>
Friend NotInheritable Class SelfHolder138
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.AnnotationBase
        Return o.DSW2lC1Cs
    End Function
End Class

''' <summary>
''' Assigns DHGCmQzRatio; SelfHolder140 returns it.
''' </summary>
Friend NotInheritable Class SelfHolder139
    Friend Shared Sub SetValue(o As Last, value As Rhino.Geometry.LinearDimension)
        o.DHGCmQzRatio = value
    End Sub
End Class

''' <summary>
''' Reader for DHGCmQzRatio, set through SelfHolder139.
''' </summary>
Friend NotInheritable Class SelfHolder140
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.AnnotationBase
        Return o.DHGCmQzRatio
    End Function
End Class

''' <summary>
''' LinearDimension write for DHGCmQzRatioC1Cm, read by SelfHolder142.
''' </summary>
Friend NotInheritable Class SelfHolder141
    Friend Shared Sub SetValue(o As Last, value As Rhino.Geometry.LinearDimension)
        o.DHGCmQzRatioC1Cm = value
    End Sub
End Class

''' <summary>
''' Returns DHGCmQzRatioC1Cm widened, pairing with SelfHolder141.
''' </summary>
Friend NotInheritable Class SelfHolder142
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.AnnotationBase
        Return o.DHGCmQzRatioC1Cm
    End Function
End Class

''' <summary>
''' Stores DHGClQzRatio; SelfHolder144 reads it back.
''' </summary>
Friend NotInheritable Class SelfHolder143
    Friend Shared Sub SetValue(o As Last, value As Rhino.Geometry.LinearDimension)
        o.DHGClQzRatio = value
    End Sub
End Class

''' <summary>
''' Reader for DHGClQzRatio, written through SelfHolder143.
''' </summary>
Friend NotInheritable Class SelfHolder144
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.AnnotationBase
        Return o.DHGClQzRatio
    End Function
End Class

''' <summary>
''' LinearDimension write for DHGClQzRatioC1Cl, read by SelfHolder146.
''' </summary>
Friend NotInheritable Class SelfHolder145
    Friend Shared Sub SetValue(o As Last, value As Rhino.Geometry.LinearDimension)
        o.DHGClQzRatioC1Cl = value
    End Sub
End Class

''' <summary>
''' Returns DHGClQzRatioC1Cl as AnnotationBase, matching SelfHolder145.
''' </summary>
Friend NotInheritable Class SelfHolder146
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.AnnotationBase
        Return o.DHGClQzRatioC1Cl
    End Function
End Class

''' <summary>
''' NurbsCurve write into DIGCdls3.
''' </summary>
Friend NotInheritable Class SelfHolder147
    Friend Shared Sub SetValue(o As Last, value As Rhino.Geometry.NurbsCurve)
        o.DIGCdls3 = value
    End Sub
End Class

''' <summary>
''' Assigns DIGCdls4, closing the DIGCdls group.
''' </summary>
Friend NotInheritable Class SelfHolder148
    Friend Shared Sub SetValue(o As Last, value As Rhino.Geometry.NurbsCurve)
        o.DIGCdls4 = value
    End Sub
End Class

''' <summary>
''' Stores DWGCdms1, the first of four DWGCdms curves.
''' </summary>
Friend NotInheritable Class SelfHolder149
    Friend Shared Sub SetValue(o As Last, value As Rhino.Geometry.NurbsCurve)
        o.DWGCdms1 = value
    End Sub
End Class

''' <summary>
''' LinearDimension write for DHGCdmsCPi, read back by SelfHolder151.
''' </summary>
Friend NotInheritable Class SelfHolder150
    Friend Shared Sub SetValue(o As Last, value As Rhino.Geometry.LinearDimension)
        o.DHGCdmsCPi = value
    End Sub
End Class

''' <summary>
''' Returns DHGCdmsCPi in base form, pairing with SelfHolder150.
''' </summary>
Friend NotInheritable Class SelfHolder151
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.AnnotationBase
        Return o.DHGCdmsCPi
    End Function
End Class

''' <summary>
''' Assigns DHGCdmsCPs; SelfHolder153 is its reader.
''' </summary>
Friend NotInheritable Class SelfHolder152
    Friend Shared Sub SetValue(o As Last, value As Rhino.Geometry.LinearDimension)
        o.DHGCdmsCPs = value
    End Sub
End Class

''' <summary>
''' Reader for DHGCdmsCPs, set through SelfHolder152.
''' </summary>
Friend NotInheritable Class SelfHolder153
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.AnnotationBase
        Return o.DHGCdmsCPs
    End Function
End Class

''' <summary>
''' LinearDimension write for DHGCdmsACPt, read by SelfHolder155.
''' </summary>
Friend NotInheritable Class SelfHolder154
    Friend Shared Sub SetValue(o As Last, value As Rhino.Geometry.LinearDimension)
        o.DHGCdmsACPt = value
    End Sub
End Class

''' <summary>
''' Returns DHGCdmsACPt widened, matching SelfHolder154.
''' </summary>
Friend NotInheritable Class SelfHolder155
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.AnnotationBase
        Return o.DHGCdmsACPt
    End Function
End Class

''' <summary>
''' Stores DHGCdmsACPn; SelfHolder157 reads it back.
''' </summary>
Friend NotInheritable Class SelfHolder156
    Friend Shared Sub SetValue(o As Last, value As Rhino.Geometry.LinearDimension)
        o.DHGCdmsACPn = value
    End Sub
End Class

''' <summary>
''' Reader for DHGCdmsACPn, written through SelfHolder156.
''' </summary>
Friend NotInheritable Class SelfHolder157
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.AnnotationBase
        Return o.DHGCdmsACPn
    End Function
End Class

''' <summary>
''' NurbsCurve write into DWGCdms2, following SelfHolder149.
''' </summary>
Friend NotInheritable Class SelfHolder158
    Friend Shared Sub SetValue(o As Last, value As Rhino.Geometry.NurbsCurve)
        o.DWGCdms2 = value
    End Sub
End Class

''' <summary>
''' Assigns DWGCdms3.
''' </summary>
Friend NotInheritable Class SelfHolder159
    Friend Shared Sub SetValue(o As Last, value As Rhino.Geometry.NurbsCurve)
        o.DWGCdms3 = value
    End Sub
End Class

''' <summary>
''' Stores DWGCdms4, the last of the DWGCdms curves.
''' </summary>
Friend NotInheritable Class SelfHolder160
    Friend Shared Sub SetValue(o As Last, value As Rhino.Geometry.NurbsCurve)
        o.DWGCdms4 = value
    End Sub
End Class

''' <summary>
''' LinearDimension write for DHGCdlsCPi, read by SelfHolder162.
''' </summary>
Friend NotInheritable Class SelfHolder161
    Friend Shared Sub SetValue(o As Last, value As Rhino.Geometry.LinearDimension)
        o.DHGCdlsCPi = value
    End Sub
End Class

''' <summary>
''' Returns DHGCdlsCPi as AnnotationBase, pairing with SelfHolder161.
''' </summary>
Friend NotInheritable Class SelfHolder162
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.AnnotationBase
        Return o.DHGCdlsCPi
    End Function
End Class

''' <summary>
''' Assigns DHGCdlsCPs; SelfHolder164 is the matching reader.
''' </summary>
Friend NotInheritable Class SelfHolder163
    Friend Shared Sub SetValue(o As Last, value As Rhino.Geometry.LinearDimension)
        o.DHGCdlsCPs = value
    End Sub
End Class

''' <summary>
''' Reader for DHGCdlsCPs, set through SelfHolder163.
''' </summary>
Friend NotInheritable Class SelfHolder164
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.AnnotationBase
        Return o.DHGCdlsCPs
    End Function
End Class

''' <summary>
''' NurbsCurve write into DWGCdls1, the first of four DWGCdls curves.
''' </summary>
Friend NotInheritable Class SelfHolder165
    Friend Shared Sub SetValue(o As Last, value As Rhino.Geometry.NurbsCurve)
        o.DWGCdls1 = value
    End Sub
End Class

''' <summary>
''' Stores DWGCdls2.
''' </summary>
Friend NotInheritable Class SelfHolder166
    Friend Shared Sub SetValue(o As Last, value As Rhino.Geometry.NurbsCurve)
        o.DWGCdls2 = value
    End Sub
End Class

''' <summary>
''' Assigns DWGCdls3; SelfHolder172 supplies DWGCdls4.
''' </summary>
Friend NotInheritable Class SelfHolder167
    Friend Shared Sub SetValue(o As Last, value As Rhino.Geometry.NurbsCurve)
        o.DWGCdls3 = value
    End Sub
End Class

''' <summary>
''' LinearDimension write for DHGCdlsACPt, read back by SelfHolder169.
''' </summary>
Friend NotInheritable Class SelfHolder168
    Friend Shared Sub SetValue(o As Last, value As Rhino.Geometry.LinearDimension)
        o.DHGCdlsACPt = value
    End Sub
End Class

''' <summary>
''' Returns DHGCdlsACPt widened, matching SelfHolder168.
''' </summary>
Friend NotInheritable Class SelfHolder169
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.AnnotationBase
        Return o.DHGCdlsACPt
    End Function
End Class

''' <summary>
''' Stores DHGCdlsACPn; SelfHolder171 is its reader.
''' </summary>
Friend NotInheritable Class SelfHolder170
    Friend Shared Sub SetValue(o As Last, value As Rhino.Geometry.LinearDimension)
        o.DHGCdlsACPn = value
    End Sub
End Class

''' <summary>
''' Reader for DHGCdlsACPn, written through SelfHolder170.
''' </summary>
Friend NotInheritable Class SelfHolder171
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.AnnotationBase
        Return o.DHGCdlsACPn
    End Function
End Class

''' <summary>
''' NurbsCurve write into DWGCdls4, closing the DWGCdls group.
''' </summary>
Friend NotInheritable Class SelfHolder172
    Friend Shared Sub SetValue(o As Last, value As Rhino.Geometry.NurbsCurve)
        o.DWGCdls4 = value
    End Sub
End Class

''' <summary>
''' Assigns DW2GCdms1, the first of four DW2GCdms curves.
''' </summary>
Friend NotInheritable Class SelfHolder173
    Friend Shared Sub SetValue(o As Last, value As Rhino.Geometry.NurbsCurve)
        o.DW2GCdms1 = value
    End Sub
End Class

''' <summary>
''' Stores DW2GCdms2; SelfHolder179 and SelfHolder180 cover the rest.
''' </summary>
Friend NotInheritable Class SelfHolder174
    Friend Shared Sub SetValue(o As Last, value As Rhino.Geometry.NurbsCurve)
        o.DW2GCdms2 = value
    End Sub
End Class

''' <summary>
''' LinearDimension write for DA1GCmQzRatioC1Cm, read by SelfHolder176.
''' </summary>
Friend NotInheritable Class SelfHolder175
    Friend Shared Sub SetValue(o As Last, value As Rhino.Geometry.LinearDimension)
        o.DA1GCmQzRatioC1Cm = value
    End Sub
End Class

''' <summary>
''' Returns DA1GCmQzRatioC1Cm as AnnotationBase, pairing with SelfHolder175.
''' </summary>
Friend NotInheritable Class SelfHolder176
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.AnnotationBase
        Return o.DA1GCmQzRatioC1Cm
    End Function
End Class

''' <summary>
''' Assigns DA1GClQzRatioC1Cl; SelfHolder178 reads it back.
''' </summary>
Friend NotInheritable Class SelfHolder177
    Friend Shared Sub SetValue(o As Last, value As Rhino.Geometry.LinearDimension)
        o.DA1GClQzRatioC1Cl = value
    End Sub
End Class

''' <summary>
''' Reader for DA1GClQzRatioC1Cl, set through SelfHolder177.
''' </summary>
Friend NotInheritable Class SelfHolder178
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.AnnotationBase
        Return o.DA1GClQzRatioC1Cl
    End Function
End Class

''' <summary>
''' NurbsCurve write into DW2GCdms3.
''' </summary>
Friend NotInheritable Class SelfHolder179
    Friend Shared Sub SetValue(o As Last, value As Rhino.Geometry.NurbsCurve)
        o.DW2GCdms3 = value
    End Sub
End Class

''' <summary>
''' Stores DW2GCdms4, the last of the DW2GCdms curves.
''' </summary>
Friend NotInheritable Class SelfHolder180
    Friend Shared Sub SetValue(o As Last, value As Rhino.Geometry.NurbsCurve)
        o.DW2GCdms4 = value
    End Sub
End Class

''' <summary>
''' Assigns DW2GCdls1; SelfHolder209 to SelfHolder211 supply DW2GCdls2 to DW2GCdls4.
''' </summary>
Friend NotInheritable Class SelfHolder181
    Friend Shared Sub SetValue(o As Last, value As Rhino.Geometry.NurbsCurve)
        o.DW2GCdls1 = value
    End Sub
End Class

''' <summary>
''' AngularDimension write for DACHpExtensionTopMult, read by SelfHolder183.
''' </summary>
Friend NotInheritable Class SelfHolder182
    Friend Shared Sub SetValue(o As Last, value As Rhino.Geometry.AngularDimension)
        o.DACHpExtensionTopMult = value
    End Sub
End Class

''' <summary>
''' Returns DACHpExtensionTopMult in base form; cast for angle members.
''' </summary>
Friend NotInheritable Class SelfHolder183
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.AnnotationBase
        Return o.DACHpExtensionTopMult
    End Function
End Class

''' <summary>
''' Takes an AngularDimension for DACDpExtensionTopMult; SelfHolder185 reads it.
''' </summary>
Friend NotInheritable Class SelfHolder184
    Friend Shared Sub SetValue(o As Last, value As Rhino.Geometry.AngularDimension)
        o.DACDpExtensionTopMult = value
    End Sub
End Class

''' <summary>
''' Reader for DACDpExtensionTopMult, pairing with SelfHolder184.
''' </summary>
Friend NotInheritable Class SelfHolder185
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.AnnotationBase
        Return o.DACDpExtensionTopMult
    End Function
End Class

''' <summary>
''' AngularDimension write for DInstepGirthConcaveAngleLateral, read by SelfHolder187.
''' </summary>
Friend NotInheritable Class SelfHolder186
    Friend Shared Sub SetValue(o As Last, value As Rhino.Geometry.AngularDimension)
        o.DInstepGirthConcaveAngleLateral = value
    End Sub
End Class

''' <summary>
''' Returns DInstepGirthConcaveAngleLateral as AnnotationBase, matching SelfHolder186.
''' </summary>
Friend NotInheritable Class SelfHolder187
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.AnnotationBase
        Return o.DInstepGirthConcaveAngleLateral
    End Function
End Class

''' <summary>
''' Stores DInstepGirthConcaveAngleMedial from an AngularDimension; SelfHolder189 reads it.
''' </summary>
Friend NotInheritable Class SelfHolder188
    Friend Shared Sub SetValue(o As Last, value As Rhino.Geometry.AngularDimension)
        o.DInstepGirthConcaveAngleMedial = value
    End Sub
End Class

''' <summary>
''' Reader for DInstepGirthConcaveAngleMedial, the medial counterpart of SelfHolder187.
''' </summary>
Friend NotInheritable Class SelfHolder189
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.AnnotationBase
        Return o.DInstepGirthConcaveAngleMedial
    End Function
End Class

''' <summary>
''' AngularDimension write for DAW3cIcIp; SelfHolder191 returns it.
''' </summary>
Friend NotInheritable Class SelfHolder190
    Friend Shared Sub SetValue(o As Last, value As Rhino.Geometry.AngularDimension)
        o.DAW3cIcIp = value
    End Sub
End Class

''' <summary>
''' Returns DAW3cIcIp widened, pairing with SelfHolder190.
''' </summary>
Friend NotInheritable Class SelfHolder191
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.AnnotationBase
        Return o.DAW3cIcIp
    End Function
End Class

''' <summary>
''' Assigns DAKcOOp from an AngularDimension; SelfHolder193 is its reader.
''' </summary>
Friend NotInheritable Class SelfHolder192
    Friend Shared Sub SetValue(o As Last, value As Rhino.Geometry.AngularDimension)
        o.DAKcOOp = value
    End Sub
End Class

''' <summary>
''' Reader for DAKcOOp, set through SelfHolder192.
''' </summary>
Friend NotInheritable Class SelfHolder193
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.AnnotationBase
        Return o.DAKcOOp
    End Function
End Class

''' <summary>
''' Sets CACrossSections with a complete list of NURBS curves, just as SelfHolder132 does for
''' CHCrossSections.
''' </summary>
Friend NotInheritable Class SelfHolder194
    Friend Shared Sub SetValue(o As Last, value As List(Of Rhino.Geometry.NurbsCurve))
        o.CACrossSections = value
    End Sub
End Class

''' <summary>
''' LinearDimension write for DA1GCdmsCPi, read by SelfHolder196.
''' </summary>
Friend NotInheritable Class SelfHolder195
    Friend Shared Sub SetValue(o As Last, value As Rhino.Geometry.LinearDimension)
        o.DA1GCdmsCPi = value
    End Sub
End Class

''' <summary>
''' Returns DA1GCdmsCPi as AnnotationBase, matching SelfHolder195.
''' </summary>
Friend NotInheritable Class SelfHolder196
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.AnnotationBase
        Return o.DA1GCdmsCPi
    End Function
End Class

''' <summary>
''' Stores DA1GCdmsCPs; SelfHolder198 reads it back.
''' </summary>
Friend NotInheritable Class SelfHolder197
    Friend Shared Sub SetValue(o As Last, value As Rhino.Geometry.LinearDimension)
        o.DA1GCdmsCPs = value
    End Sub
End Class

''' <summary>
''' Reader for DA1GCdmsCPs, written through SelfHolder197.
''' </summary>
Friend NotInheritable Class SelfHolder198
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.AnnotationBase
        Return o.DA1GCdmsCPs
    End Function
End Class

''' <summary>
''' LinearDimension write for DA1GCdmsACPt, read by SelfHolder200.
''' </summary>
Friend NotInheritable Class SelfHolder199
    Friend Shared Sub SetValue(o As Last, value As Rhino.Geometry.LinearDimension)
        o.DA1GCdmsACPt = value
    End Sub
End Class

''' <summary>
''' Returns DA1GCdmsACPt widened, pairing with SelfHolder199.
''' </summary>
Friend NotInheritable Class SelfHolder200
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.AnnotationBase
        Return o.DA1GCdmsACPt
    End Function
End Class

''' <summary>
''' Assigns DA1GCdmsACPn; SelfHolder202 is the matching reader.
''' </summary>
Friend NotInheritable Class SelfHolder201
    Friend Shared Sub SetValue(o As Last, value As Rhino.Geometry.LinearDimension)
        o.DA1GCdmsACPn = value
    End Sub
End Class

''' <summary>
''' Reader for DA1GCdmsACPn, set through SelfHolder201.
''' </summary>
Friend NotInheritable Class SelfHolder202
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.AnnotationBase
        Return o.DA1GCdmsACPn
    End Function
End Class

''' <summary>
''' LinearDimension write for DA1GCdlsCPi, read back by SelfHolder204.
''' </summary>
Friend NotInheritable Class SelfHolder203
    Friend Shared Sub SetValue(o As Last, value As Rhino.Geometry.LinearDimension)
        o.DA1GCdlsCPi = value
    End Sub
End Class

''' <summary>
''' Returns DA1GCdlsCPi in base form, matching SelfHolder203.
''' </summary>
Friend NotInheritable Class SelfHolder204
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.AnnotationBase
        Return o.DA1GCdlsCPi
    End Function
End Class

''' <summary>
''' Stores DA1GCdlsCPs; SelfHolder206 is its reader.
''' </summary>
Friend NotInheritable Class SelfHolder205
    Friend Shared Sub SetValue(o As Last, value As Rhino.Geometry.LinearDimension)
        o.DA1GCdlsCPs = value
    End Sub
End Class

''' <summary>
''' Reader for DA1GCdlsCPs, written through SelfHolder205.
''' </summary>
Friend NotInheritable Class SelfHolder206
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.AnnotationBase
        Return o.DA1GCdlsCPs
    End Function
End Class

''' <summary>
''' LinearDimension write for DA1GCdlsACPt, read by SelfHolder208.
''' </summary>
Friend NotInheritable Class SelfHolder207
    Friend Shared Sub SetValue(o As Last, value As Rhino.Geometry.LinearDimension)
        o.DA1GCdlsACPt = value
    End Sub
End Class

''' <summary>
''' Returns DA1GCdlsACPt as AnnotationBase, pairing with SelfHolder207.
''' </summary>
Friend NotInheritable Class SelfHolder208
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.AnnotationBase
        Return o.DA1GCdlsACPt
    End Function
End Class

''' <summary>
''' NurbsCurve write into DW2GCdls2.
''' </summary>
Friend NotInheritable Class SelfHolder209
    Friend Shared Sub SetValue(o As Last, value As Rhino.Geometry.NurbsCurve)
        o.DW2GCdls2 = value
    End Sub
End Class

''' <summary>
''' Assigns DW2GCdls3.
''' </summary>
Friend NotInheritable Class SelfHolder210
    Friend Shared Sub SetValue(o As Last, value As Rhino.Geometry.NurbsCurve)
        o.DW2GCdls3 = value
    End Sub
End Class

''' <summary>
''' Stores DW2GCdls4, closing the DW2GCdls group started in SelfHolder181.
''' </summary>
Friend NotInheritable Class SelfHolder211
    Friend Shared Sub SetValue(o As Last, value As Rhino.Geometry.NurbsCurve)
        o.DW2GCdls4 = value
    End Sub
End Class

''' <summary>
''' LinearDimension write for DA1GCdlsACPn, read by SelfHolder213.
''' </summary>
Friend NotInheritable Class SelfHolder212
    Friend Shared Sub SetValue(o As Last, value As Rhino.Geometry.LinearDimension)
        o.DA1GCdlsACPn = value
    End Sub
End Class

''' <summary>
''' Returns DA1GCdlsACPn widened, matching SelfHolder212.
''' </summary>
Friend NotInheritable Class SelfHolder213
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.AnnotationBase
        Return o.DA1GCdlsACPn
    End Function
End Class

''' <summary>
''' Assigns DSA1m; SelfHolder215 reads it back.
''' </summary>
Friend NotInheritable Class SelfHolder214
    Friend Shared Sub SetValue(o As Last, value As Rhino.Geometry.LinearDimension)
        o.DSA1m = value
    End Sub
End Class

''' <summary>
''' Reader for DSA1m, set through SelfHolder214.
''' </summary>
Friend NotInheritable Class SelfHolder215
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.AnnotationBase
        Return o.DSA1m
    End Function
End Class

''' <summary>
''' NurbsCurve write into DHGCdmsi1, the first of four DHGCdmsi curves.
''' </summary>
Friend NotInheritable Class SelfHolder216
    Friend Shared Sub SetValue(o As Last, value As Rhino.Geometry.NurbsCurve)
        o.DHGCdmsi1 = value
    End Sub
End Class

''' <summary>
''' Stores DHGCdmsi2.
''' </summary>
Friend NotInheritable Class SelfHolder217
    Friend Shared Sub SetValue(o As Last, value As Rhino.Geometry.NurbsCurve)
        o.DHGCdmsi2 = value
    End Sub
End Class

''' <summary>
''' Assigns DHGCdmsi3; SelfHolder223 supplies DHGCdmsi4.
''' </summary>
Friend NotInheritable Class SelfHolder218
    Friend Shared Sub SetValue(o As Last, value As Rhino.Geometry.NurbsCurve)
        o.DHGCdmsi3 = value
    End Sub
End Class

''' <summary>
''' LinearDimension write for DSA1mC1Cs, read by SelfHolder220.
''' </summary>
Friend NotInheritable Class SelfHolder219
    Friend Shared Sub SetValue(o As Last, value As Rhino.Geometry.LinearDimension)
        o.DSA1mC1Cs = value
    End Sub
End Class

''' <summary>
''' Returns DSA1mC1Cs as AnnotationBase, pairing with SelfHolder219.
''' </summary>
Friend NotInheritable Class SelfHolder220
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.AnnotationBase
        Return o.DSA1mC1Cs
    End Function
End Class

''' <summary>
''' Stores DSA1l; SelfHolder222 is the matching reader.
''' </summary>
Friend NotInheritable Class SelfHolder221
    Friend Shared Sub SetValue(o As Last, value As Rhino.Geometry.LinearDimension)
        o.DSA1l = value
    End Sub
End Class

''' <summary>
''' Reader for DSA1l, written through SelfHolder221.
''' </summary>
Friend NotInheritable Class SelfHolder222
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.AnnotationBase
        Return o.DSA1l
    End Function
End Class

''' <summary>
''' NurbsCurve write into DHGCdmsi4, closing the DHGCdmsi group.
''' </summary>
Friend NotInheritable Class SelfHolder223
    Friend Shared Sub SetValue(o As Last, value As Rhino.Geometry.NurbsCurve)
        o.DHGCdmsi4 = value
    End Sub
End Class

''' <summary>
''' Assigns DHGCdms1, distinct from the DHGCdmsi curves above.
''' </summary>
Friend NotInheritable Class SelfHolder224
    Friend Shared Sub SetValue(o As Last, value As Rhino.Geometry.NurbsCurve)
        o.DHGCdms1 = value
    End Sub
End Class

''' <summary>
''' Stores DHGCdms2; SelfHolder230 supplies DHGCdms3.
''' </summary>
Friend NotInheritable Class SelfHolder225
    Friend Shared Sub SetValue(o As Last, value As Rhino.Geometry.NurbsCurve)
        o.DHGCdms2 = value
    End Sub
End Class

''' <summary>
''' LinearDimension write for DSA1lC1Cs, read by SelfHolder227.
''' </summary>
Friend NotInheritable Class SelfHolder226
    Friend Shared Sub SetValue(o As Last, value As Rhino.Geometry.LinearDimension)
        o.DSA1lC1Cs = value
    End Sub
End Class

''' <summary>
''' Returns DSA1lC1Cs widened, matching SelfHolder226.
''' </summary>
Friend NotInheritable Class SelfHolder227
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.AnnotationBase
        Return o.DSA1lC1Cs
    End Function
End Class

''' <summary>
''' Assigns DA2GCmQzRatioC1Cm; SelfHolder229 returns it.
''' </summary>
Friend NotInheritable Class SelfHolder228
    Friend Shared Sub SetValue(o As Last, value As Rhino.Geometry.LinearDimension)
        o.DA2GCmQzRatioC1Cm = value
    End Sub
End Class

''' <summary>
''' Reader for DA2GCmQzRatioC1Cm, set through SelfHolder228.
''' </summary>
Friend NotInheritable Class SelfHolder229
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.AnnotationBase
        Return o.DA2GCmQzRatioC1Cm
    End Function
End Class

''' <summary>
''' NurbsCurve write into DHGCdms3, the last of the DHGCdms trio.
''' </summary>
Friend NotInheritable Class SelfHolder230
    Friend Shared Sub SetValue(o As Last, value As Rhino.Geometry.NurbsCurve)
        o.DHGCdms3 = value
    End Sub
End Class

''' <summary>
''' Stores DHGCdlsi1, the first of four DHGCdlsi curves.
''' </summary>
Friend NotInheritable Class SelfHolder231
    Friend Shared Sub SetValue(o As Last, value As Rhino.Geometry.NurbsCurve)
        o.DHGCdlsi1 = value
    End Sub
End Class

''' <summary>
''' Assigns DHGCdlsi2.
''' </summary>
Friend NotInheritable Class SelfHolder232
    Friend Shared Sub SetValue(o As Last, value As Rhino.Geometry.NurbsCurve)
        o.DHGCdlsi2 = value
    End Sub
End Class

''' <summary>
''' LinearDimension write for DA2GClQzRatioC1Cl, read by SelfHolder234.
''' </summary>
Friend NotInheritable Class SelfHolder233
    Friend Shared Sub SetValue(o As Last, value As Rhino.Geometry.LinearDimension)
        o.DA2GClQzRatioC1Cl = value
    End Sub
End Class

''' <summary>
''' Returns DA2GClQzRatioC1Cl as AnnotationBase, pairing with SelfHolder233.
''' </summary>
Friend NotInheritable Class SelfHolder234
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.AnnotationBase
        Return o.DA2GClQzRatioC1Cl
    End Function
End Class

''' <summary>
''' Stores DA2GCdmsCPi; SelfHolder236 reads it back.
''' </summary>
Friend NotInheritable Class SelfHolder235
    Friend Shared Sub SetValue(o As Last, value As Rhino.Geometry.LinearDimension)
        o.DA2GCdmsCPi = value
    End Sub
End Class

''' <summary>
''' Reader for DA2GCdmsCPi, written through SelfHolder235.
''' </summary>
Friend NotInheritable Class SelfHolder236
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.AnnotationBase
        Return o.DA2GCdmsCPi
    End Function
End Class

''' <summary>
''' NurbsCurve write into DHGCdlsi3.
''' </summary>
Friend NotInheritable Class SelfHolder237
    Friend Shared Sub SetValue(o As Last, value As Rhino.Geometry.NurbsCurve)
        o.DHGCdlsi3 = value
    End Sub
End Class

''' <summary>
''' Assigns DHGCdlsi4, closing the DHGCdlsi group.
''' </summary>
Friend NotInheritable Class SelfHolder238
    Friend Shared Sub SetValue(o As Last, value As Rhino.Geometry.NurbsCurve)
        o.DHGCdlsi4 = value
    End Sub
End Class

''' <summary>
''' Stores DHGCdls1; SelfHolder244 and SelfHolder245 cover the next two.
''' </summary>
Friend NotInheritable Class SelfHolder239
    Friend Shared Sub SetValue(o As Last, value As Rhino.Geometry.NurbsCurve)
        o.DHGCdls1 = value
    End Sub
End Class

''' <summary>
''' LinearDimension write for DA2GCdmsCPs, read by SelfHolder241.
''' </summary>
Friend NotInheritable Class SelfHolder240
    Friend Shared Sub SetValue(o As Last, value As Rhino.Geometry.LinearDimension)
        o.DA2GCdmsCPs = value
    End Sub
End Class

''' <summary>
''' Returns DA2GCdmsCPs widened, matching SelfHolder240.
''' </summary>
Friend NotInheritable Class SelfHolder241
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.AnnotationBase
        Return o.DA2GCdmsCPs
    End Function
End Class

''' <summary>
''' Assigns DA2GCdmsACPt; SelfHolder243 is its reader.
''' </summary>
Friend NotInheritable Class SelfHolder242
    Friend Shared Sub SetValue(o As Last, value As Rhino.Geometry.LinearDimension)
        o.DA2GCdmsACPt = value
    End Sub
End Class

''' <summary>
''' Reader for DA2GCdmsACPt, set through SelfHolder242.
''' </summary>
Friend NotInheritable Class SelfHolder243
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.AnnotationBase
        Return o.DA2GCdmsACPt
    End Function
End Class

''' <summary>
''' NurbsCurve write into DHGCdls2.
''' </summary>
Friend NotInheritable Class SelfHolder244
    Friend Shared Sub SetValue(o As Last, value As Rhino.Geometry.NurbsCurve)
        o.DHGCdls2 = value
    End Sub
End Class

''' <summary>
''' Stores DHGCdls3, the last of the DHGCdls trio.
''' </summary>
Friend NotInheritable Class SelfHolder245
    Friend Shared Sub SetValue(o As Last, value As Rhino.Geometry.NurbsCurve)
        o.DHGCdls3 = value
    End Sub
End Class

''' <summary>
''' Assigns DA1GCdmsi1; SelfHolder305 and SelfHolder306 continue the group.
''' </summary>
Friend NotInheritable Class SelfHolder246
    Friend Shared Sub SetValue(o As Last, value As Rhino.Geometry.NurbsCurve)
        o.DA1GCdmsi1 = value
    End Sub
End Class

''' <summary>
''' AngularDimension write for DTmCSTheta, read back by SelfHolder248.
''' </summary>
Friend NotInheritable Class SelfHolder247
    Friend Shared Sub SetValue(o As Last, value As Rhino.Geometry.AngularDimension)
        o.DTmCSTheta = value
    End Sub
End Class

''' <summary>
''' Returns DTmCSTheta in base form; cast for angle-specific members.
''' </summary>
Friend NotInheritable Class SelfHolder248
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.AnnotationBase
        Return o.DTmCSTheta
    End Function
End Class

''' <summary>
''' Takes an AngularDimension for DATCSFms; SelfHolder250 reads it.
''' </summary>
Friend NotInheritable Class SelfHolder249
    Friend Shared Sub SetValue(o As Last, value As Rhino.Geometry.AngularDimension)
        o.DATCSFms = value
    End Sub
End Class

''' <summary>
''' Reader for DATCSFms, pairing with SelfHolder249.
''' </summary>
Friend NotInheritable Class SelfHolder250
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.AnnotationBase
        Return o.DATCSFms
    End Function
End Class

''' <summary>
''' AngularDimension write for DATCSFls, read by SelfHolder252.
''' </summary>
Friend NotInheritable Class SelfHolder251
    Friend Shared Sub SetValue(o As Last, value As Rhino.Geometry.AngularDimension)
        o.DATCSFls = value
    End Sub
End Class

''' <summary>
''' Returns DATCSFls as AnnotationBase, matching SelfHolder251.
''' </summary>
Friend NotInheritable Class SelfHolder252
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.AnnotationBase
        Return o.DATCSFls
    End Function
End Class

''' <summary>
''' Stores KnuckleOpeningAngle from an AngularDimension; SelfHolder254 reads it.
''' </summary>
Friend NotInheritable Class SelfHolder253
    Friend Shared Sub SetValue(o As Last, value As Rhino.Geometry.AngularDimension)
        o.KnuckleOpeningAngle = value
    End Sub
End Class

''' <summary>
''' Reader for KnuckleOpeningAngle, set through SelfHolder253.
''' </summary>
Friend NotInheritable Class SelfHolder254
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.AnnotationBase
        Return o.KnuckleOpeningAngle
    End Function
End Class

''' <summary>
''' AngularDimension write for DAHeelBackTop, read back by SelfHolder256.
''' </summary>
Friend NotInheritable Class SelfHolder255
    Friend Shared Sub SetValue(o As Last, value As Rhino.Geometry.AngularDimension)
        o.DAHeelBackTop = value
    End Sub
End Class

''' <summary>
''' Returns DAHeelBackTop widened, pairing with SelfHolder255.
''' </summary>
Friend NotInheritable Class SelfHolder256
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.AnnotationBase
        Return o.DAHeelBackTop
    End Function
End Class

''' <summary>
''' Assigns DAHeelBackBottom; SelfHolder258 is its reader.
''' </summary>
Friend NotInheritable Class SelfHolder257
    Friend Shared Sub SetValue(o As Last, value As Rhino.Geometry.AngularDimension)
        o.DAHeelBackBottom = value
    End Sub
End Class

''' <summary>
''' Reader for DAHeelBackBottom, the bottom counterpart of SelfHolder256.
''' </summary>
Friend NotInheritable Class SelfHolder258
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.AnnotationBase
        Return o.DAHeelBackBottom
    End Function
End Class

''' <summary>
''' Sets TmCSCrossSections with one full list of NURBS curves.
''' </summary>
Friend NotInheritable Class SelfHolder259
    Friend Shared Sub SetValue(o As Last, value As List(Of Rhino.Geometry.NurbsCurve))
        o.TmCSCrossSections = value
    End Sub
End Class

''' <summary>
''' LinearDimension write for DA2GCdmsACPn, read by SelfHolder261.
''' </summary>
Friend NotInheritable Class SelfHolder260
    Friend Shared Sub SetValue(o As Last, value As Rhino.Geometry.LinearDimension)
        o.DA2GCdmsACPn = value
    End Sub
End Class

''' <summary>
''' Returns DA2GCdmsACPn as AnnotationBase, matching SelfHolder260.
''' </summary>
Friend NotInheritable Class SelfHolder261
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.AnnotationBase
        Return o.DA2GCdmsACPn
    End Function
End Class

''' <summary>
''' Stores DA2GCdlsCPi; SelfHolder263 reads it back.
''' </summary>
Friend NotInheritable Class SelfHolder262
    Friend Shared Sub SetValue(o As Last, value As Rhino.Geometry.LinearDimension)
        o.DA2GCdlsCPi = value
    End Sub
End Class

''' <summary>
''' Reader for DA2GCdlsCPi, written through SelfHolder262.
''' </summary>
Friend NotInheritable Class SelfHolder263
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.AnnotationBase
        Return o.DA2GCdlsCPi
    End Function
End Class

''' <summary>
''' AngularDimension write for DAToeSpringExit, read by SelfHolder265.
''' </summary>
Friend NotInheritable Class SelfHolder264
    Friend Shared Sub SetValue(o As Last, value As Rhino.Geometry.AngularDimension)
        o.DAToeSpringExit = value
    End Sub
End Class

''' <summary>
''' Returns DAToeSpringExit in base form, pairing with SelfHolder264.
''' </summary>
Friend NotInheritable Class SelfHolder265
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.AnnotationBase
        Return o.DAToeSpringExit
    End Function
End Class

''' <summary>
''' Assigns DBallBreakPointAngle from an AngularDimension; SelfHolder267 reads it.
''' </summary>
Friend NotInheritable Class SelfHolder266
    Friend Shared Sub SetValue(o As Last, value As Rhino.Geometry.AngularDimension)
        o.DBallBreakPointAngle = value
    End Sub
End Class

''' <summary>
''' Reader for DBallBreakPointAngle, set through SelfHolder266.
''' </summary>
Friend NotInheritable Class SelfHolder267
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.AnnotationBase
        Return o.DBallBreakPointAngle
    End Function
End Class

''' <summary>
''' AngularDimension write for DToeExpansionAngle, read by SelfHolder269.
''' </summary>
Friend NotInheritable Class SelfHolder268
    Friend Shared Sub SetValue(o As Last, value As Rhino.Geometry.AngularDimension)
        o.DToeExpansionAngle = value
    End Sub
End Class

''' <summary>
''' Returns DToeExpansionAngle widened, matching SelfHolder268.
''' </summary>
Friend NotInheritable Class SelfHolder269
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.AnnotationBase
        Return o.DToeExpansionAngle
    End Function
End Class

''' <summary>
''' RadialDimension write for DToeFilletRad; SelfHolder271 is its reader.
''' </summary>
Friend NotInheritable Class SelfHolder270
    Friend Shared Sub SetValue(o As Last, value As Rhino.Geometry.RadialDimension)
        o.DToeFilletRad = value
    End Sub
End Class

''' <summary>
''' Returns DToeFilletRad as AnnotationBase; cast for radius members.
''' </summary>
Friend NotInheritable Class SelfHolder271
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.AnnotationBase
        Return o.DToeFilletRad
    End Function
End Class

''' <summary>
''' Sets TlCSCrossSections from a whole curve list, alongside SelfHolder259.
''' </summary>
Friend NotInheritable Class SelfHolder272
    Friend Shared Sub SetValue(o As Last, value As List(Of Rhino.Geometry.NurbsCurve))
        o.TlCSCrossSections = value
    End Sub
End Class

''' <summary>
''' LinearDimension write for DA2GCdlsCPs, read by SelfHolder274.
''' </summary>
Friend NotInheritable Class SelfHolder273
    Friend Shared Sub SetValue(o As Last, value As Rhino.Geometry.LinearDimension)
        o.DA2GCdlsCPs = value
    End Sub
End Class

''' <summary>
''' Returns DA2GCdlsCPs widened, pairing with SelfHolder273.
''' </summary>
Friend NotInheritable Class SelfHolder274
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.AnnotationBase
        Return o.DA2GCdlsCPs
    End Function
End Class

''' <summary>
''' Stores DA2GCdlsACPt; SelfHolder276 reads it back.
''' </summary>
Friend NotInheritable Class SelfHolder275
    Friend Shared Sub SetValue(o As Last, value As Rhino.Geometry.LinearDimension)
        o.DA2GCdlsACPt = value
    End Sub
End Class

''' <summary>
''' Reader for DA2GCdlsACPt, written through SelfHolder275.
''' </summary>
Friend NotInheritable Class SelfHolder276
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.AnnotationBase
        Return o.DA2GCdlsACPt
    End Function
End Class

''' <summary>
''' AngularDimension write for DToeFrontAdditionalAngle, read by SelfHolder278.
''' </summary>
Friend NotInheritable Class SelfHolder277
    Friend Shared Sub SetValue(o As Last, value As Rhino.Geometry.AngularDimension)
        o.DToeFrontAdditionalAngle = value
    End Sub
End Class

''' <summary>
''' Returns DToeFrontAdditionalAngle as AnnotationBase, matching SelfHolder277.
''' </summary>
Friend NotInheritable Class SelfHolder278
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.AnnotationBase
        Return o.DToeFrontAdditionalAngle
    End Function
End Class

''' <summary>
''' Assigns DAHmCTop from an AngularDimension; SelfHolder280 is the reader.
''' </summary>
Friend NotInheritable Class SelfHolder279
    Friend Shared Sub SetValue(o As Last, value As Rhino.Geometry.AngularDimension)
        o.DAHmCTop = value
    End Sub
End Class

''' <summary>
''' Reader for DAHmCTop, set through SelfHolder279.
''' </summary>
Friend NotInheritable Class SelfHolder280
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.AnnotationBase
        Return o.DAHmCTop
    End Function
End Class

''' <summary>
''' AngularDimension write for DAHmCBottom, read by SelfHolder282.
''' </summary>
Friend NotInheritable Class SelfHolder281
    Friend Shared Sub SetValue(o As Last, value As Rhino.Geometry.AngularDimension)
        o.DAHmCBottom = value
    End Sub
End Class

''' <summary>
''' Returns DAHmCBottom in base form, pairing with SelfHolder281.
''' </summary>
Friend NotInheritable Class SelfHolder282
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.AnnotationBase
        Return o.DAHmCBottom
    End Function
End Class

''' <summary>
''' Takes a RadialDimension for DTmCSThetaC1Cs, unlike the AngularDimension that SelfHolder247 takes
''' for DTmCSTheta.
''' </summary>
Friend NotInheritable Class SelfHolder283
    Friend Shared Sub SetValue(o As Last, value As Rhino.Geometry.RadialDimension)
        o.DTmCSThetaC1Cs = value
    End Sub
End Class

''' <summary>
''' Reader for DTmCSThetaC1Cs; a cast to RadialDimension recovers the written type.
''' </summary>
Friend NotInheritable Class SelfHolder284
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.AnnotationBase
        Return o.DTmCSThetaC1Cs
    End Function
End Class

''' <summary>
''' Sets MmCSCrossSections from a full list of NURBS curves.
''' </summary>
Friend NotInheritable Class SelfHolder285
    Friend Shared Sub SetValue(o As Last, value As List(Of Rhino.Geometry.NurbsCurve))
        o.MmCSCrossSections = value
    End Sub
End Class

''' <summary>
''' LinearDimension write for DA2GCdlsACPn, read by SelfHolder287.
''' </summary>
Friend NotInheritable Class SelfHolder286
    Friend Shared Sub SetValue(o As Last, value As Rhino.Geometry.LinearDimension)
        o.DA2GCdlsACPn = value
    End Sub
End Class

''' <summary>
''' Returns DA2GCdlsACPn widened, matching SelfHolder286.
''' </summary>
Friend NotInheritable Class SelfHolder287
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.AnnotationBase
        Return o.DA2GCdlsACPn
    End Function
End Class

''' <summary>
''' Assigns DSA2m; SelfHolder289 reads it back.
''' </summary>
Friend NotInheritable Class SelfHolder288
    Friend Shared Sub SetValue(o As Last, value As Rhino.Geometry.LinearDimension)
        o.DSA2m = value
    End Sub
End Class

''' <summary>
''' Reader for DSA2m, written through SelfHolder288.
''' </summary>
Friend NotInheritable Class SelfHolder289
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.AnnotationBase
        Return o.DSA2m
    End Function
End Class

''' <summary>
''' AngularDimension write for DAHlCTop, read by SelfHolder291.
''' </summary>
Friend NotInheritable Class SelfHolder290
    Friend Shared Sub SetValue(o As Last, value As Rhino.Geometry.AngularDimension)
        o.DAHlCTop = value
    End Sub
End Class

''' <summary>
''' Returns DAHlCTop as AnnotationBase, pairing with SelfHolder290.
''' </summary>
Friend NotInheritable Class SelfHolder291
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.AnnotationBase
        Return o.DAHlCTop
    End Function
End Class

''' <summary>
''' Stores a whole Brep array in JoinedCurveFeatureBreps in one assignment.
''' </summary>
Friend NotInheritable Class SelfHolder292
    Friend Shared Sub SetValue(o As Last, value As Rhino.Geometry.Brep())
        o.JoinedCurveFeatureBreps = value
    End Sub
End Class

''' <summary>
''' LinearDimension write for DSA2mC1Cs, read by SelfHolder294.
''' </summary>
Friend NotInheritable Class SelfHolder293
    Friend Shared Sub SetValue(o As Last, value As Rhino.Geometry.LinearDimension)
        o.DSA2mC1Cs = value
    End Sub
End Class

''' <summary>
''' Returns DSA2mC1Cs widened, matching SelfHolder293.
''' </summary>
Friend NotInheritable Class SelfHolder294
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.AnnotationBase
        Return o.DSA2mC1Cs
    End Function
End Class

''' <summary>
''' Stores DSA2l; SelfHolder296 is its reader.
''' </summary>
Friend NotInheritable Class SelfHolder295
    Friend Shared Sub SetValue(o As Last, value As Rhino.Geometry.LinearDimension)
        o.DSA2l = value
    End Sub
End Class

''' <summary>
''' Reader for DSA2l, set through SelfHolder295.
''' </summary>
Friend NotInheritable Class SelfHolder296
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.AnnotationBase
        Return o.DSA2l
    End Function
End Class

''' <summary>
''' AngularDimension write for DAHlCBottom, read back by SelfHolder298.
''' </summary>
Friend NotInheritable Class SelfHolder297
    Friend Shared Sub SetValue(o As Last, value As Rhino.Geometry.AngularDimension)
        o.DAHlCBottom = value
    End Sub
End Class

''' <summary>
''' Returns DAHlCBottom in base form, the bottom counterpart of SelfHolder291.
''' </summary>
Friend NotInheritable Class SelfHolder298
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.AnnotationBase
        Return o.DAHlCBottom
    End Function
End Class

''' <summary>
''' Returns CLtLocalPlane by value, since Plane is a structure, so edits to the result do not reach
''' the Last.
''' </summary>
Friend NotInheritable Class SelfHolder299
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.Plane
        Return o.CLtLocalPlane
    End Function
End Class

''' <summary>
''' Sets JoinedPlanarFeatureBreps from a Brep array, as SelfHolder292 does for curve features.
''' </summary>
Friend NotInheritable Class SelfHolder300
    Friend Shared Sub SetValue(o As Last, value As Rhino.Geometry.Brep())
        o.JoinedPlanarFeatureBreps = value
    End Sub
End Class

''' <summary>
''' LinearDimension write for DSA2lC1Cs, read by SelfHolder302.
''' </summary>
Friend NotInheritable Class SelfHolder301
    Friend Shared Sub SetValue(o As Last, value As Rhino.Geometry.LinearDimension)
        o.DSA2lC1Cs = value
    End Sub
End Class

''' <summary>
''' Returns DSA2lC1Cs as AnnotationBase, pairing with SelfHolder301.
''' </summary>
Friend NotInheritable Class SelfHolder302
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.AnnotationBase
        Return o.DSA2lC1Cs
    End Function
End Class

''' <summary>
''' Assigns DSO; SelfHolder304 reads it back.
''' </summary>
Friend NotInheritable Class SelfHolder303
    Friend Shared Sub SetValue(o As Last, value As Rhino.Geometry.LinearDimension)
        o.DSO = value
    End Sub
End Class

''' <summary>
''' Reader for DSO, written through SelfHolder303.
''' </summary>
Friend NotInheritable Class SelfHolder304
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.AnnotationBase
        Return o.DSO
    End Function
End Class

''' <summary>
''' NurbsCurve write into DA1GCdmsi2, after SelfHolder246.
''' </summary>
Friend NotInheritable Class SelfHolder305
    Friend Shared Sub SetValue(o As Last, value As Rhino.Geometry.NurbsCurve)
        o.DA1GCdmsi2 = value
    End Sub
End Class

''' <summary>
''' Stores DA1GCdmsi3, the last of the DA1GCdmsi curves.
''' </summary>
Friend NotInheritable Class SelfHolder306
    Friend Shared Sub SetValue(o As Last, value As Rhino.Geometry.NurbsCurve)
        o.DA1GCdmsi3 = value
    End Sub
End Class

''' <summary>
''' Assigns DA1GCdms1; SelfHolder312 and SelfHolder313 continue the group.
''' </summary>
Friend NotInheritable Class SelfHolder307
    Friend Shared Sub SetValue(o As Last, value As Rhino.Geometry.NurbsCurve)
        o.DA1GCdms1 = value
    End Sub
End Class

''' <summary>
''' LinearDimension write for DCHpsCPi, read by SelfHolder309.
''' </summary>
Friend NotInheritable Class SelfHolder308
    Friend Shared Sub SetValue(o As Last, value As Rhino.Geometry.LinearDimension)
        o.DCHpsCPi = value
    End Sub
End Class

''' <summary>
''' Returns DCHpsCPi widened, matching SelfHolder308.
''' </summary>
Friend NotInheritable Class SelfHolder309
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.AnnotationBase
        Return o.DCHpsCPi
    End Function
End Class

''' <summary>
''' Stores DCHpsCPs; SelfHolder311 is its reader.
''' </summary>
Friend NotInheritable Class SelfHolder310
    Friend Shared Sub SetValue(o As Last, value As Rhino.Geometry.LinearDimension)
        o.DCHpsCPs = value
    End Sub
End Class

''' <summary>
''' Reader for DCHpsCPs, set through SelfHolder310.
''' </summary>
Friend NotInheritable Class SelfHolder311
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.AnnotationBase
        Return o.DCHpsCPs
    End Function
End Class

''' <summary>
''' NurbsCurve write into DA1GCdms2.
''' </summary>
Friend NotInheritable Class SelfHolder312
    Friend Shared Sub SetValue(o As Last, value As Rhino.Geometry.NurbsCurve)
        o.DA1GCdms2 = value
    End Sub
End Class

''' <summary>
''' Assigns DA1GCdms3, closing the DA1GCdms trio.
''' </summary>
Friend NotInheritable Class SelfHolder313
    Friend Shared Sub SetValue(o As Last, value As Rhino.Geometry.NurbsCurve)
        o.DA1GCdms3 = value
    End Sub
End Class

''' <summary>
''' Stores DA1GCdlsi1; SelfHolder328 and SelfHolder329 supply the rest.
''' </summary>
Friend NotInheritable Class SelfHolder314
    Friend Shared Sub SetValue(o As Last, value As Rhino.Geometry.NurbsCurve)
        o.DA1GCdlsi1 = value
    End Sub
End Class

''' <summary>
''' Named GetPlane rather than GetValue; returns a copy of LongHeelGirthPlane because Plane is a
''' structure.
''' </summary>
Friend NotInheritable Class SelfHolder315
    Friend Shared Function GetPlane(o As Last) As Rhino.Geometry.Plane
        Return o.LongHeelGirthPlane
    End Function
End Class

''' <summary>
''' LinearDimension write for DSP, read back by SelfHolder317.
''' </summary>
Friend NotInheritable Class SelfHolder316
    Friend Shared Sub SetValue(o As Last, value As Rhino.Geometry.LinearDimension)
        o.DSP = value
    End Sub
End Class

''' <summary>
''' Returns DSP as AnnotationBase, pairing with SelfHolder316.
''' </summary>
Friend NotInheritable Class SelfHolder317
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.AnnotationBase
        Return o.DSP
    End Function
End Class

''' <summary>
''' Assigns DCVCPp; SelfHolder319 reads it.
''' </summary>
Friend NotInheritable Class SelfHolder318
    Friend Shared Sub SetValue(o As Last, value As Rhino.Geometry.LinearDimension)
        o.DCVCPp = value
    End Sub
End Class

''' <summary>
''' Reader for DCVCPp, written through SelfHolder318.
''' </summary>
Friend NotInheritable Class SelfHolder319
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.AnnotationBase
        Return o.DCVCPp
    End Function
End Class

''' <summary>
''' LinearDimension write for DCVCPa, read by SelfHolder321.
''' </summary>
Friend NotInheritable Class SelfHolder320
    Friend Shared Sub SetValue(o As Last, value As Rhino.Geometry.LinearDimension)
        o.DCVCPa = value
    End Sub
End Class

''' <summary>
''' Returns DCVCPa widened, matching SelfHolder320.
''' </summary>
Friend NotInheritable Class SelfHolder321
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.AnnotationBase
        Return o.DCVCPa
    End Function
End Class

''' <summary>
''' Stores DCHmsCPI, with capital I, unlike DCHpsCPi; SelfHolder323 reads it.
''' </summary>
Friend NotInheritable Class SelfHolder322
    Friend Shared Sub SetValue(o As Last, value As Rhino.Geometry.LinearDimension)
        o.DCHmsCPI = value
    End Sub
End Class

''' <summary>
''' Reader for DCHmsCPI, set through SelfHolder322.
''' </summary>
Friend NotInheritable Class SelfHolder323
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.AnnotationBase
        Return o.DCHmsCPI
    End Function
End Class

''' <summary>
''' LinearDimension write for DCHmsCPS, read back by SelfHolder325.
''' </summary>
Friend NotInheritable Class SelfHolder324
    Friend Shared Sub SetValue(o As Last, value As Rhino.Geometry.LinearDimension)
        o.DCHmsCPS = value
    End Sub
End Class

''' <summary>
''' Returns DCHmsCPS in base form, pairing with SelfHolder324.
''' </summary>
Friend NotInheritable Class SelfHolder325
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.AnnotationBase
        Return o.DCHmsCPS
    End Function
End Class

''' <summary>
''' Assigns DCHlsCPI; SelfHolder327 is its reader.
''' </summary>
Friend NotInheritable Class SelfHolder326
    Friend Shared Sub SetValue(o As Last, value As Rhino.Geometry.LinearDimension)
        o.DCHlsCPI = value
    End Sub
End Class

''' <summary>
''' Reader for DCHlsCPI, written through SelfHolder326.
''' </summary>
Friend NotInheritable Class SelfHolder327
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.AnnotationBase
        Return o.DCHlsCPI
    End Function
End Class

''' <summary>
''' NurbsCurve write into DA1GCdlsi2.
''' </summary>
Friend NotInheritable Class SelfHolder328
    Friend Shared Sub SetValue(o As Last, value As Rhino.Geometry.NurbsCurve)
        o.DA1GCdlsi2 = value
    End Sub
End Class

''' <summary>
''' Stores DA1GCdlsi3, the last of the DA1GCdlsi curves.
''' </summary>
Friend NotInheritable Class SelfHolder329
    Friend Shared Sub SetValue(o As Last, value As Rhino.Geometry.NurbsCurve)
        o.DA1GCdlsi3 = value
    End Sub
End Class

''' <summary>
''' Assigns DA1GCdls1; SelfHolder335 and SelfHolder336 supply the rest.
''' </summary>
Friend NotInheritable Class SelfHolder330
    Friend Shared Sub SetValue(o As Last, value As Rhino.Geometry.NurbsCurve)
        o.DA1GCdls1 = value
    End Sub
End Class

''' <summary>
''' LinearDimension write for DCHlsCPS, read by SelfHolder332.
''' </summary>
Friend NotInheritable Class SelfHolder331
    Friend Shared Sub SetValue(o As Last, value As Rhino.Geometry.LinearDimension)
        o.DCHlsCPS = value
    End Sub
End Class

''' <summary>
''' Returns DCHlsCPS as AnnotationBase, matching SelfHolder331.
''' </summary>
Friend NotInheritable Class SelfHolder332
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.AnnotationBase
        Return o.DCHlsCPS
    End Function
End Class

''' <summary>
''' Stores DCHmCapCPi; SelfHolder334 reads it back.
''' </summary>
Friend NotInheritable Class SelfHolder333
    Friend Shared Sub SetValue(o As Last, value As Rhino.Geometry.LinearDimension)
        o.DCHmCapCPi = value
    End Sub
End Class

''' <summary>
''' Reader for DCHmCapCPi, set through SelfHolder333.
''' </summary>
Friend NotInheritable Class SelfHolder334
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.AnnotationBase
        Return o.DCHmCapCPi
    End Function
End Class

''' <summary>
''' NurbsCurve write into DA1GCdls2.
''' </summary>
Friend NotInheritable Class SelfHolder335
    Friend Shared Sub SetValue(o As Last, value As Rhino.Geometry.NurbsCurve)
        o.DA1GCdls2 = value
    End Sub
End Class

''' <summary>
''' Assigns DA1GCdls3, closing the DA1GCdls trio.
''' </summary>
Friend NotInheritable Class SelfHolder336
    Friend Shared Sub SetValue(o As Last, value As Rhino.Geometry.NurbsCurve)
        o.DA1GCdls3 = value
    End Sub
End Class

''' <summary>
''' Stores DA2GCdms1, the first of four DA2GCdms curves.
''' </summary>
Friend NotInheritable Class SelfHolder337
    Friend Shared Sub SetValue(o As Last, value As Rhino.Geometry.NurbsCurve)
        o.DA2GCdms1 = value
    End Sub
End Class

''' <summary>
''' LinearDimension write for DSHm, read by SelfHolder339.
''' </summary>
Friend NotInheritable Class SelfHolder338
    Friend Shared Sub SetValue(o As Last, value As Rhino.Geometry.LinearDimension)
        o.DSHm = value
    End Sub
End Class

''' <summary>
''' Returns DSHm widened, pairing with SelfHolder338.
''' </summary>
Friend NotInheritable Class SelfHolder339
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.AnnotationBase
        Return o.DSHm
    End Function
End Class

''' <summary>
''' Assigns DSHmC1Cs; SelfHolder341 is its reader.
''' </summary>
Friend NotInheritable Class SelfHolder340
    Friend Shared Sub SetValue(o As Last, value As Rhino.Geometry.LinearDimension)
        o.DSHmC1Cs = value
    End Sub
End Class

''' <summary>
''' Reader for DSHmC1Cs, written through SelfHolder340.
''' </summary>
Friend NotInheritable Class SelfHolder341
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.AnnotationBase
        Return o.DSHmC1Cs
    End Function
End Class

''' <summary>
''' NurbsCurve write into DA2GCdms2.
''' </summary>
Friend NotInheritable Class SelfHolder342
    Friend Shared Sub SetValue(o As Last, value As Rhino.Geometry.NurbsCurve)
        o.DA2GCdms2 = value
    End Sub
End Class

''' <summary>
''' Stores DA2GCdms3.
''' </summary>
Friend NotInheritable Class SelfHolder343
    Friend Shared Sub SetValue(o As Last, value As Rhino.Geometry.NurbsCurve)
        o.DA2GCdms3 = value
    End Sub
End Class

''' <summary>
''' Assigns DA2GCdms4, the last of the DA2GCdms curves.
''' </summary>
Friend NotInheritable Class SelfHolder344
    Friend Shared Sub SetValue(o As Last, value As Rhino.Geometry.NurbsCurve)
        o.DA2GCdms4 = value
    End Sub
End Class

''' <summary>
''' LinearDimension write for DSHl, read back by SelfHolder346.
''' </summary>
Friend NotInheritable Class SelfHolder345
    Friend Shared Sub SetValue(o As Last, value As Rhino.Geometry.LinearDimension)
        o.DSHl = value
    End Sub
End Class

''' <summary>
''' Returns DSHl as AnnotationBase, matching SelfHolder345.
''' </summary>
Friend NotInheritable Class SelfHolder346
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.AnnotationBase
        Return o.DSHl
    End Function
End Class

''' <summary>
''' Stores DSHlC1Cs; SelfHolder348 reads it.
''' </summary>
Friend NotInheritable Class SelfHolder347
    Friend Shared Sub SetValue(o As Last, value As Rhino.Geometry.LinearDimension)
        o.DSHlC1Cs = value
    End Sub
End Class

''' <summary>
''' Reader for DSHlC1Cs, set through SelfHolder347.
''' </summary>
Friend NotInheritable Class SelfHolder348
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.AnnotationBase
        Return o.DSHlC1Cs
    End Function
End Class

''' <summary>
''' NurbsCurve write into DA2GCdls1, the first of the DA2GCdls trio.
''' </summary>
Friend NotInheritable Class SelfHolder349
    Friend Shared Sub SetValue(o As Last, value As Rhino.Geometry.NurbsCurve)
        o.DA2GCdls1 = value
    End Sub
End Class

''' <summary>
''' Assigns DA2GCdls2.
''' </summary>
Friend NotInheritable Class SelfHolder350
    Friend Shared Sub SetValue(o As Last, value As Rhino.Geometry.NurbsCurve)
        o.DA2GCdls2 = value
    End Sub
End Class

''' <summary>
''' Stores DA2GCdls3, closing the DA2GCdls group.
''' </summary>
Friend NotInheritable Class SelfHolder351
    Friend Shared Sub SetValue(o As Last, value As Rhino.Geometry.NurbsCurve)
        o.DA2GCdls3 = value
    End Sub
End Class

''' <summary>
''' RadialDimension write for DTmFilletRadLabel, read by SelfHolder353.
''' </summary>
Friend NotInheritable Class SelfHolder352
    Friend Shared Sub SetValue(o As Last, value As Rhino.Geometry.RadialDimension)
        o.DTmFilletRadLabel = value
    End Sub
End Class

''' <summary>
''' Returns DTmFilletRadLabel in base form; cast to reach radius members.
''' </summary>
Friend NotInheritable Class SelfHolder353
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.AnnotationBase
        Return o.DTmFilletRadLabel
    End Function
End Class

''' <summary>
''' Returns the CAStID Guid; because Invoke takes a Last and returns a Guid, it binds to a Func(Of
''' Last, Guid) with AddressOf, like every Guid reader below.
''' </summary>
Friend NotInheritable Class SelfHolder416
    Friend Shared Function Invoke(o As Last) As Guid
        Return o.CAStID
    End Function
End Class

''' <summary>
''' Reads CHmAID; SelfHolder423 and SelfHolder434 read the CHmExtensionID and CHmID ids.
''' </summary>
Friend NotInheritable Class SelfHolder417
    Friend Shared Function Invoke(o As Last) As Guid
        Return o.CHmAID
    End Function
End Class

''' <summary>
''' Reads CHlAID, the lateral twin of SelfHolder417.
''' </summary>
Friend NotInheritable Class SelfHolder418
    Friend Shared Function Invoke(o As Last) As Guid
        Return o.CHlAID
    End Function
End Class

''' <summary>
''' Returns CAmAID; SelfHolder425 and SelfHolder439 cover the other CAm ids.
''' </summary>
Friend NotInheritable Class SelfHolder419
    Friend Shared Function Invoke(o As Last) As Guid
        Return o.CAmAID
    End Function
End Class

''' <summary>
''' Returns CAlAID, the lateral twin of SelfHolder419.
''' </summary>
Friend NotInheritable Class SelfHolder420
    Friend Shared Function Invoke(o As Last) As Guid
        Return o.CAlAID
    End Function
End Class

''' <summary>
''' Reads CHpExtensionID; SelfHolder433 returns CHpID.
''' </summary>
Friend NotInheritable Class SelfHolder421
    Friend Shared Function Invoke(o As Last) As Guid
        Return o.CHpExtensionID
    End Function
End Class

''' <summary>
''' Reads CDpExtensionID; SelfHolder432 returns CDpID.
''' </summary>
Friend NotInheritable Class SelfHolder422
    Friend Shared Function Invoke(o As Last) As Guid
        Return o.CDpExtensionID
    End Function
End Class

''' <summary>
''' Returns CHmExtensionID, between SelfHolder417 and SelfHolder434.
''' </summary>
Friend NotInheritable Class SelfHolder423
    Friend Shared Function Invoke(o As Last) As Guid
        Return o.CHmExtensionID
    End Function
End Class

''' <summary>
''' Returns CHlExtensionID, the lateral twin of SelfHolder423.
''' </summary>
Friend NotInheritable Class SelfHolder424
    Friend Shared Function Invoke(o As Last) As Guid
        Return o.CHlExtensionID
    End Function
End Class

''' <summary>
''' Reads CAmExtensionID, in the CAm group with SelfHolder419.
''' </summary>
Friend NotInheritable Class SelfHolder425
    Friend Shared Function Invoke(o As Last) As Guid
        Return o.CAmExtensionID
    End Function
End Class

''' <summary>
''' Reads CAlExtensionID, the lateral twin of SelfHolder425.
''' </summary>
Friend NotInheritable Class SelfHolder426
    Friend Shared Function Invoke(o As Last) As Guid
        Return o.CAlExtensionID
    End Function
End Class

''' <summary>
''' Returns CLbID; SelfHolder428 to SelfHolder430 read the CLbm, CLbl and CLbf ids.
''' </summary>
Friend NotInheritable Class SelfHolder427
    Friend Shared Function Invoke(o As Last) As Guid
        Return o.CLbID
    End Function
End Class

''' <summary>
''' Reads CLbmID from the CLb group.
''' </summary>
Friend NotInheritable Class SelfHolder428
    Friend Shared Function Invoke(o As Last) As Guid
        Return o.CLbmID
    End Function
End Class

''' <summary>
''' Reads CLblID from the CLb group.
''' </summary>
Friend NotInheritable Class SelfHolder429
    Friend Shared Function Invoke(o As Last) As Guid
        Return o.CLblID
    End Function
End Class

''' <summary>
''' Returns CLbfID, the last of the CLb ids.
''' </summary>
Friend NotInheritable Class SelfHolder430
    Friend Shared Function Invoke(o As Last) As Guid
        Return o.CLbfID
    End Function
End Class

''' <summary>
''' Returns CLtID as a Guid value.
''' </summary>
Friend NotInheritable Class SelfHolder431
    Friend Shared Function Invoke(o As Last) As Guid
        Return o.CLtID
    End Function
End Class

''' <summary>
''' Reads CDpID, companion to CDpExtensionID in SelfHolder422.
''' </summary>
Friend NotInheritable Class SelfHolder432
    Friend Shared Function Invoke(o As Last) As Guid
        Return o.CDpID
    End Function
End Class

''' <summary>
''' Reads CHpID, companion to CHpExtensionID in SelfHolder421.
''' </summary>
Friend NotInheritable Class SelfHolder433
    Friend Shared Function Invoke(o As Last) As Guid
        Return o.CHpID
    End Function
End Class

''' <summary>
''' Returns CHmID, the third CHm id beside SelfHolder417 and SelfHolder423.
''' </summary>
Friend NotInheritable Class SelfHolder434
    Friend Shared Function Invoke(o As Last) As Guid
        Return o.CHmID
    End Function
End Class

''' <summary>
''' Returns CHlID, the lateral counterpart of SelfHolder434.
''' </summary>
Friend NotInheritable Class SelfHolder435
    Friend Shared Function Invoke(o As Last) As Guid
        Return o.CHlID
    End Function
End Class

''' <summary>
''' Reads CHJoinedID, distinct from CHID in SelfHolder437.
''' </summary>
Friend NotInheritable Class SelfHolder436
    Friend Shared Function Invoke(o As Last) As Guid
        Return o.CHJoinedID
    End Function
End Class

''' <summary>
''' Reads CHID; SelfHolder438 returns CHbID.
''' </summary>
Friend NotInheritable Class SelfHolder437
    Friend Shared Function Invoke(o As Last) As Guid
        Return o.CHID
    End Function
End Class

''' <summary>
''' Returns CHbID, the last of the CH ids here.
''' </summary>
Friend NotInheritable Class SelfHolder438
    Friend Shared Function Invoke(o As Last) As Guid
        Return o.CHbID
    End Function
End Class

''' <summary>
''' Reads CAmID, the third CAm id with SelfHolder419 and SelfHolder425.
''' </summary>
Friend NotInheritable Class SelfHolder439
    Friend Shared Function Invoke(o As Last) As Guid
        Return o.CAmID
    End Function
End Class

''' <summary>
''' Reads CAlID, the lateral counterpart of SelfHolder439.
''' </summary>
Friend NotInheritable Class SelfHolder440
    Friend Shared Function Invoke(o As Last) As Guid
        Return o.CAlID
    End Function
End Class

''' <summary>
''' Returns CAJoinedID, distinct from CAID in SelfHolder442.
''' </summary>
Friend NotInheritable Class SelfHolder441
    Friend Shared Function Invoke(o As Last) As Guid
        Return o.CAJoinedID
    End Function
End Class

''' <summary>
''' Returns CAID as a Guid value.
''' </summary>
Friend NotInheritable Class SelfHolder442
    Friend Shared Function Invoke(o As Last) As Guid
        Return o.CAID
    End Function
End Class

''' <summary>
''' Reads CBGID; SelfHolder444 to SelfHolder446 read the m, l and p variants.
''' </summary>
Friend NotInheritable Class SelfHolder443
    Friend Shared Function Invoke(o As Last) As Guid
        Return o.CBGID
    End Function
End Class

''' <summary>
''' Returns CBGmID from the CBG group.
''' </summary>
Friend NotInheritable Class SelfHolder444
    Friend Shared Function Invoke(o As Last) As Guid
        Return o.CBGmID
    End Function
End Class

''' <summary>
''' Returns CBGlID from the CBG group.
''' </summary>
Friend NotInheritable Class SelfHolder445
    Friend Shared Function Invoke(o As Last) As Guid
        Return o.CBGlID
    End Function
End Class

''' <summary>
''' Reads CBGpID, the last of the CBG ids.
''' </summary>
Friend NotInheritable Class SelfHolder446
    Friend Shared Function Invoke(o As Last) As Guid
        Return o.CBGpID
    End Function
End Class

''' <summary>
''' Returns CLHGID; SelfHolder448 reads the similarly named CSHGID.
''' </summary>
Friend NotInheritable Class SelfHolder447
    Friend Shared Function Invoke(o As Last) As Guid
        Return o.CLHGID
    End Function
End Class

''' <summary>
''' Returns CSHGID as a Guid value.
''' </summary>
Friend NotInheritable Class SelfHolder448
    Friend Shared Function Invoke(o As Last) As Guid
        Return o.CSHGID
    End Function
End Class

''' <summary>
''' Reads CAGID; SelfHolder450 to SelfHolder452 cover the m, l and p variants.
''' </summary>
Friend NotInheritable Class SelfHolder449
    Friend Shared Function Invoke(o As Last) As Guid
        Return o.CAGID
    End Function
End Class

''' <summary>
''' Returns CAGmID from the CAG group.
''' </summary>
Friend NotInheritable Class SelfHolder450
    Friend Shared Function Invoke(o As Last) As Guid
        Return o.CAGmID
    End Function
End Class

''' <summary>
''' Returns CAGlID from the CAG group.
''' </summary>
Friend NotInheritable Class SelfHolder451
    Friend Shared Function Invoke(o As Last) As Guid
        Return o.CAGlID
    End Function
End Class

''' <summary>
''' Reads CAGpID, the last of the CAG ids.
''' </summary>
Friend NotInheritable Class SelfHolder452
    Friend Shared Function Invoke(o As Last) As Guid
        Return o.CAGpID
    End Function
End Class

''' <summary>
''' Returns CIGID; SelfHolder454 to SelfHolder456 follow the same m, l and p pattern.
''' </summary>
Friend NotInheritable Class SelfHolder453
    Friend Shared Function Invoke(o As Last) As Guid
        Return o.CIGID
    End Function
End Class

''' <summary>
''' Reads CIGmID from the CIG group.
''' </summary>
Friend NotInheritable Class SelfHolder454
    Friend Shared Function Invoke(o As Last) As Guid
        Return o.CIGmID
    End Function
End Class

''' <summary>
''' Reads CIGlID from the CIG group.
''' </summary>
Friend NotInheritable Class SelfHolder455
    Friend Shared Function Invoke(o As Last) As Guid
        Return o.CIGlID
    End Function
End Class

''' <summary>
''' Returns CIGpID, the last of the CIG ids.
''' </summary>
Friend NotInheritable Class SelfHolder456
    Friend Shared Function Invoke(o As Last) As Guid
        Return o.CIGpID
    End Function
End Class

''' <summary>
''' Returns CWGID; SelfHolder458 to SelfHolder460 read its m, l and p variants.
''' </summary>
Friend NotInheritable Class SelfHolder457
    Friend Shared Function Invoke(o As Last) As Guid
        Return o.CWGID
    End Function
End Class

''' <summary>
''' Reads CWGmID from the CWG group.
''' </summary>
Friend NotInheritable Class SelfHolder458
    Friend Shared Function Invoke(o As Last) As Guid
        Return o.CWGmID
    End Function
End Class

''' <summary>
''' Reads CWGlID from the CWG group.
''' </summary>
Friend NotInheritable Class SelfHolder459
    Friend Shared Function Invoke(o As Last) As Guid
        Return o.CWGlID
    End Function
End Class

''' <summary>
''' Returns CWGpID, the last of the CWG ids.
''' </summary>
Friend NotInheritable Class SelfHolder460
    Friend Shared Function Invoke(o As Last) As Guid
        Return o.CWGpID
    End Function
End Class

''' <summary>
''' Returns CW2GID; SelfHolder462 to SelfHolder464 complete the CW2G group.
''' </summary>
Friend NotInheritable Class SelfHolder461
    Friend Shared Function Invoke(o As Last) As Guid
        Return o.CW2GID
    End Function
End Class

''' <summary>
''' Reads CW2GmID from the CW2G group.
''' </summary>
Friend NotInheritable Class SelfHolder462
    Friend Shared Function Invoke(o As Last) As Guid
        Return o.CW2GmID
    End Function
End Class

''' <summary>
''' Reads CW2GlID from the CW2G group.
''' </summary>
Friend NotInheritable Class SelfHolder463
    Friend Shared Function Invoke(o As Last) As Guid
        Return o.CW2GlID
    End Function
End Class

''' <summary>
''' Returns CW2GpID, the last of the CW2G ids.
''' </summary>
Friend NotInheritable Class SelfHolder464
    Friend Shared Function Invoke(o As Last) As Guid
        Return o.CW2GpID
    End Function
End Class

''' <summary>
''' Returns CHGID; SelfHolder466 reads the matching p variant.
''' </summary>
Friend NotInheritable Class SelfHolder465
    Friend Shared Function Invoke(o As Last) As Guid
        Return o.CHGID
    End Function
End Class

''' <summary>
''' Reads CHGpID, paired with SelfHolder465.
''' </summary>
Friend NotInheritable Class SelfHolder466
    Friend Shared Function Invoke(o As Last) As Guid
        Return o.CHGpID
    End Function
End Class

''' <summary>
''' Returns CA1GID; SelfHolder468 reads CA1GpID.
''' </summary>
Friend NotInheritable Class SelfHolder467
    Friend Shared Function Invoke(o As Last) As Guid
        Return o.CA1GID
    End Function
End Class

''' <summary>
''' Reads CA1GpID, paired with SelfHolder467.
''' </summary>
Friend NotInheritable Class SelfHolder468
    Friend Shared Function Invoke(o As Last) As Guid
        Return o.CA1GpID
    End Function
End Class

''' <summary>
''' Returns CA2GID, the final Guid reader in this group.
''' </summary>
Friend NotInheritable Class SelfHolder469
    Friend Shared Function Invoke(o As Last) As Guid
        Return o.CA2GID
    End Function
End Class

''' <summary>
''' Rounds to a whole number using Math.Round's default midpoint rule, which sends exact halves to
''' the even neighbour: 2.5 gives 2, 3.5 gives 4 and -2.5 gives -2, while 2.6 gives 3. The result
''' stays a Double, so values far beyond the Int32 range, such as 1e20, come back unchanged and
''' never overflow.
''' </summary>
Friend NotInheritable Class SelfHolder512
    Friend Shared Function GetValue(value As Double) As Double
        Return Math.Round(value)
    End Function
End Class

''' <summary>
''' Same rounding as SelfHolder512, so 0.5 becomes 0 and 1.5 becomes 2; NaN and infinities pass
''' through as they are.
''' </summary>
Friend NotInheritable Class SelfHolder516
    Friend Shared Function GetValue(value As Double) As Double
        Return Math.Round(value)
    End Function
End Class

''' <summary>
''' Converts any Curve subtype, such as a LineCurve or PolyCurve, to NURBS before storing it in
''' FootCurveCLbxy.
''' </summary>
Friend NotInheritable Class SelfHolder379
    Friend Shared Sub Apply(o As Last, curve As Rhino.Geometry.Curve)
        ' The If operator evaluates only the chosen branch, so ToNurbsCurve is never called on
        ' Nothing; a Nothing curve stores Nothing instead of raising a NullReferenceException.
        o.FootCurveCLbxy = If(curve Is Nothing, Nothing, curve.ToNurbsCurve())
    End Sub
End Class

''' <summary>
''' Same null-guarded NURBS conversion as SelfHolder379, aimed at FootCurveProfile.
''' </summary>
Friend NotInheritable Class SelfHolder380
    Friend Shared Sub Apply(o As Last, curve As Rhino.Geometry.Curve)
        o.FootCurveProfile = If(curve Is Nothing, Nothing, curve.ToNurbsCurve())
    End Sub
End Class

''' <summary>
''' Null-guarded NURBS conversion into FootCurveMmCS; Nothing in means Nothing stored.
''' </summary>
Friend NotInheritable Class SelfHolder381
    Friend Shared Sub Apply(o As Last, curve As Rhino.Geometry.Curve)
        o.FootCurveMmCS = If(curve Is Nothing, Nothing, curve.ToNurbsCurve())
    End Sub
End Class

''' <summary>
''' Stores FootCurveCLt in NURBS form, or Nothing when no curve is given.
''' </summary>
Friend NotInheritable Class SelfHolder382
    Friend Shared Sub Apply(o As Last, curve As Rhino.Geometry.Curve)
        o.FootCurveCLt = If(curve Is Nothing, Nothing, curve.ToNurbsCurve())
    End Sub
End Class

''' <summary>
''' Same guarded conversion, targeting FootCurveMlCS.
''' </summary>
Friend NotInheritable Class SelfHolder383
    Friend Shared Sub Apply(o As Last, curve As Rhino.Geometry.Curve)
        o.FootCurveMlCS = If(curve Is Nothing, Nothing, curve.ToNurbsCurve())
    End Sub
End Class

''' <summary>
''' Converts the curve to NURBS for FootCurveCH; a Nothing argument clears the value instead of
''' throwing.
''' </summary>
Friend NotInheritable Class SelfHolder384
    Friend Shared Sub Apply(o As Last, curve As Rhino.Geometry.Curve)
        o.FootCurveCH = If(curve Is Nothing, Nothing, curve.ToNurbsCurve())
    End Sub
End Class

''' <summary>
''' Null-guarded NURBS conversion into FootCurveCA1G.
''' </summary>
Friend NotInheritable Class SelfHolder385
    Friend Shared Sub Apply(o As Last, curve As Rhino.Geometry.Curve)
        o.FootCurveCA1G = If(curve Is Nothing, Nothing, curve.ToNurbsCurve())
    End Sub
End Class

''' <summary>
''' Stores FootCurveCA2G as NURBS, with Nothing passed through.
''' </summary>
Friend NotInheritable Class SelfHolder386
    Friend Shared Sub Apply(o As Last, curve As Rhino.Geometry.Curve)
        o.FootCurveCA2G = If(curve Is Nothing, Nothing, curve.ToNurbsCurve())
    End Sub
End Class

''' <summary>
''' Same conversion pattern, targeting FootCurveCHG.
''' </summary>
Friend NotInheritable Class SelfHolder387
    Friend Shared Sub Apply(o As Last, curve As Rhino.Geometry.Curve)
        o.FootCurveCHG = If(curve Is Nothing, Nothing, curve.ToNurbsCurve())
    End Sub
End Class

''' <summary>
''' Converts the curve to NURBS for FootCurveCWG, tolerating Nothing.
''' </summary>
Friend NotInheritable Class SelfHolder388
    Friend Shared Sub Apply(o As Last, curve As Rhino.Geometry.Curve)
        o.FootCurveCWG = If(curve Is Nothing, Nothing, curve.ToNurbsCurve())
    End Sub
End Class

''' <summary>
''' Null-guarded NURBS conversion into FootCurveCIG.
''' </summary>
Friend NotInheritable Class SelfHolder389
    Friend Shared Sub Apply(o As Last, curve As Rhino.Geometry.Curve)
        o.FootCurveCIG = If(curve Is Nothing, Nothing, curve.ToNurbsCurve())
    End Sub
End Class

''' <summary>
''' Stores FootCurveCW2G in NURBS form, or Nothing.
''' </summary>
Friend NotInheritable Class SelfHolder390
    Friend Shared Sub Apply(o As Last, curve As Rhino.Geometry.Curve)
        o.FootCurveCW2G = If(curve Is Nothing, Nothing, curve.ToNurbsCurve())
    End Sub
End Class

''' <summary>
''' Same guarded conversion, targeting FootCurveCBG.
''' </summary>
Friend NotInheritable Class SelfHolder391
    Friend Shared Sub Apply(o As Last, curve As Rhino.Geometry.Curve)
        o.FootCurveCBG = If(curve Is Nothing, Nothing, curve.ToNurbsCurve())
    End Sub
End Class

''' <summary>
''' Converts the curve to NURBS for FootCurveTmCS; Nothing stays Nothing.
''' </summary>
Friend NotInheritable Class SelfHolder392
    Friend Shared Sub Apply(o As Last, curve As Rhino.Geometry.Curve)
        o.FootCurveTmCS = If(curve Is Nothing, Nothing, curve.ToNurbsCurve())
    End Sub
End Class

''' <summary>
''' Null-guarded NURBS conversion into FootCurveTlCS.
''' </summary>
Friend NotInheritable Class SelfHolder393
    Friend Shared Sub Apply(o As Last, curve As Rhino.Geometry.Curve)
        o.FootCurveTlCS = If(curve Is Nothing, Nothing, curve.ToNurbsCurve())
    End Sub
End Class

''' <summary>
''' Stores FootCurveCA as NURBS, the last of the FootCurve Apply helpers.
''' </summary>
Friend NotInheritable Class SelfHolder394
    Friend Shared Sub Apply(o As Last, curve As Rhino.Geometry.Curve)
        o.FootCurveCA = If(curve Is Nothing, Nothing, curve.ToNurbsCurve())
    End Sub
End Class

''' <summary>
''' Forwards the document to Last.CreateDrawing; taking the Last first and the RhinoDoc second gives
''' every Apply forwarder below the shape of an Action(Of Last, Rhino.RhinoDoc).
''' </summary>
Friend NotInheritable Class SelfHolder395
    Friend Shared Sub Apply(o As Last, doc As Rhino.RhinoDoc)
        o.CreateDrawing(doc)
    End Sub
End Class

''' <summary>
''' Routes the document to ApplyPrimaryEdits; SelfHolder397 reaches ApplySecondaryEdits.
''' </summary>
Friend NotInheritable Class SelfHolder396
    Friend Shared Sub Apply(o As Last, doc As Rhino.RhinoDoc)
        o.ApplyPrimaryEdits(doc)
    End Sub
End Class

''' <summary>
''' Routes the document to ApplySecondaryEdits on the given Last.
''' </summary>
Friend NotInheritable Class SelfHolder397
    Friend Shared Sub Apply(o As Last, doc As Rhino.RhinoDoc)
        o.ApplySecondaryEdits(doc)
    End Sub
End Class

''' <summary>
''' Calls CreateDimensions; SelfHolder401 and SelfHolder412 reach CreateDimensions2 and
''' CreateDimensions3.
''' </summary>
Friend NotInheritable Class SelfHolder398
    Friend Shared Sub Apply(o As Last, doc As Rhino.RhinoDoc)
        o.CreateDimensions(doc)
    End Sub
End Class

''' <summary>
''' Forwards the document to BuildAnnotation, which is separate from CreateAnnotations in
''' SelfHolder400.
''' </summary>
Friend NotInheritable Class SelfHolder399
    Friend Shared Sub Apply(o As Last, doc As Rhino.RhinoDoc)
        o.BuildAnnotation(doc)
    End Sub
End Class

''' <summary>
''' Routes the document to CreateAnnotations on the Last.
''' </summary>
Friend NotInheritable Class SelfHolder400
    Friend Shared Sub Apply(o As Last, doc As Rhino.RhinoDoc)
        o.CreateAnnotations(doc)
    End Sub
End Class

''' <summary>
''' Calls CreateDimensions2 with the same Action-compatible shape.
''' </summary>
Friend NotInheritable Class SelfHolder401
    Friend Shared Sub Apply(o As Last, doc As Rhino.RhinoDoc)
        o.CreateDimensions2(doc)
    End Sub
End Class

''' <summary>
''' Forwards the document to BuildLowerGeometry; SelfHolder403 reaches BuildUpperGeometry.
''' </summary>
Friend NotInheritable Class SelfHolder402
    Friend Shared Sub Apply(o As Last, doc As Rhino.RhinoDoc)
        o.BuildLowerGeometry(doc)
    End Sub
End Class

''' <summary>
''' Routes the document to BuildUpperGeometry.
''' </summary>
Friend NotInheritable Class SelfHolder403
    Friend Shared Sub Apply(o As Last, doc As Rhino.RhinoDoc)
        o.BuildUpperGeometry(doc)
    End Sub
End Class

''' <summary>
''' Calls AddDimensions on the Last with the given document.
''' </summary>
Friend NotInheritable Class SelfHolder404
    Friend Shared Sub Apply(o As Last, doc As Rhino.RhinoDoc)
        o.AddDimensions(doc)
    End Sub
End Class

''' <summary>
''' Forwards the document to BuildGeometry; SelfHolder406 reaches BuildGeometry2.
''' </summary>
Friend NotInheritable Class SelfHolder405
    Friend Shared Sub Apply(o As Last, doc As Rhino.RhinoDoc)
        o.BuildGeometry(doc)
    End Sub
End Class

''' <summary>
''' Routes the document to BuildGeometry2.
''' </summary>
Friend NotInheritable Class SelfHolder406
    Friend Shared Sub Apply(o As Last, doc As Rhino.RhinoDoc)
        o.BuildGeometry2(doc)
    End Sub
End Class

''' <summary>
''' Calls CreateTopDimensions; SelfHolder408 and SelfHolder409 cover bottom and corner dimensions.
''' </summary>
Friend NotInheritable Class SelfHolder407
    Friend Shared Sub Apply(o As Last, doc As Rhino.RhinoDoc)
        o.CreateTopDimensions(doc)
    End Sub
End Class

''' <summary>
''' Forwards the document to CreateBottomDimensions.
''' </summary>
Friend NotInheritable Class SelfHolder408
    Friend Shared Sub Apply(o As Last, doc As Rhino.RhinoDoc)
        o.CreateBottomDimensions(doc)
    End Sub
End Class

''' <summary>
''' Routes the document to CreateCornerDimensions.
''' </summary>
Friend NotInheritable Class SelfHolder409
    Friend Shared Sub Apply(o As Last, doc As Rhino.RhinoDoc)
        o.CreateCornerDimensions(doc)
    End Sub
End Class

''' <summary>
''' Calls BuildCurveFeatures; SelfHolder292 stores the JoinedCurveFeatureBreps array, though the
''' link between them is not visible in this code.
''' </summary>
Friend NotInheritable Class SelfHolder410
    Friend Shared Sub Apply(o As Last, doc As Rhino.RhinoDoc)
        o.BuildCurveFeatures(doc)
    End Sub
End Class

''' <summary>
''' Forwards the document to BuildPlanarFeatures, the planar counterpart of SelfHolder410.
''' </summary>
Friend NotInheritable Class SelfHolder411
    Friend Shared Sub Apply(o As Last, doc As Rhino.RhinoDoc)
        o.BuildPlanarFeatures(doc)
    End Sub
End Class

''' <summary>
''' Routes the document to CreateDimensions3.
''' </summary>
Friend NotInheritable Class SelfHolder412
    Friend Shared Sub Apply(o As Last, doc As Rhino.RhinoDoc)
        o.CreateDimensions3(doc)
    End Sub
End Class

''' <summary>
''' Calls LoadDimensions on the Last with the given document.
''' </summary>
Friend NotInheritable Class SelfHolder413
    Friend Shared Sub Apply(o As Last, doc As Rhino.RhinoDoc)
        o.LoadDimensions(doc)
    End Sub
End Class

''' <summary>
''' Forwards the document to ApplyLinearDimensions; SelfHolder415 reaches the Alt variant.
''' </summary>
Friend NotInheritable Class SelfHolder414
    Friend Shared Sub Apply(o As Last, doc As Rhino.RhinoDoc)
        o.ApplyLinearDimensions(doc)
    End Sub
End Class

''' <summary>
''' Routes the document to ApplyLinearDimensionsAlt, the last of the Apply forwarders.
''' </summary>
Friend NotInheritable Class SelfHolder415
    Friend Shared Sub Apply(o As Last, doc As Rhino.RhinoDoc)
        o.ApplyLinearDimensionsAlt(doc)
    End Sub
End Class
