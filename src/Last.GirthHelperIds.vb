' Holds a large set of Guid values on the Last class as public auto-implemented properties, with
' no logic, validation or change notification attached. Most properties fall into parallel groups
' that repeat one suffix pattern under different prefixes (WG, W2G, HG, A1G, A2G and a shorter CH
' group), so a member is found by its group prefix plus the shared suffix. Every property has a
' public setter, so any caller can replace a value at any time. Nothing here keeps values within a
' group consistent or distinct from each other.
Imports Rhino
Imports System.Windows.Forms
Imports Rhino.Geometry
Imports Rhino.DocObjects
Imports Rhino.Commands
Imports Rhino.Input
Imports Rhino.Input.Custom
Imports RP

Partial Public Class Last
    ''' <summary>
    ''' A stand-alone Guid outside the prefix groups, as are DCHCapHeightID, DHCQRatioID and
    ''' AKcOOpId further down.
    ''' </summary>
    Public Property DAIGlBottomID As Guid
    Public Property DWaistGirthConcaveAngleLateralID As Guid
    ''' <summary>
    ''' The WG group starts here. It lists the two QzRatio entries, then CPi, CPs, ACPt and ACPn for
    ''' the Cdms side and again for the Cdls side.
    ''' </summary>
    Public Property WGCmQzRatioC1CmId As Guid
    Public Property WGClQzRatioC1ClId As Guid
    Public Property WGCdmsCPiId As Guid
    Public Property WGCdmsCPsId As Guid
    Public Property WGCdmsACPtId As Guid
    Public Property WGCdmsACPnId As Guid
    Public Property WGCdlsCPiId As Guid
    Public Property WGCdlsCPsId As Guid
    Public Property WGCdlsACPtId As Guid
    Public Property WGCdlsACPnId As Guid
    ''' <summary>
    ''' The S-prefixed m and l pairs, each with a C1Cs companion, sit between the CP entries and the
    ''' numbered entries in the WG, W2G, A1G and A2G groups.
    ''' </summary>
    Public Property SWmId As Guid
    Public Property SWmC1CsId As Guid
    Public Property SWlId As Guid
    Public Property SWlC1CsId As Guid
    ''' <summary>
    ''' WG carries numbered i entries 1 to 4 on each side, but HG and A1G stop at 3. Code that
    ''' assumes four i entries per group does not hold for every prefix.
    ''' </summary>
    Public Property WGCdmsi1Id As Guid
    Public Property WGCdmsi2Id As Guid
    Public Property WGCdmsi3Id As Guid
    Public Property WGCdmsi4Id As Guid
    Public Property WGCdms1Id As Guid
    Public Property WGCdms2Id As Guid
    Public Property WGCdms3Id As Guid
    Public Property WGCdlsi1Id As Guid
    Public Property WGCdlsi2Id As Guid
    Public Property WGCdlsi3Id As Guid
    Public Property WGCdlsi4Id As Guid
    Public Property WGCdls1Id As Guid
    Public Property WGCdls2Id As Guid
    Public Property WGCdls3Id As Guid
    ''' <summary>
    ''' W2G mirrors WG member for member, with a 2 inserted into each name, including this leading
    ''' DWaist2 entry and the SW2 pairs.
    ''' </summary>
    Public Property DWaist2GirthConcaveAngleLateralID As Guid
    Public Property W2GCmQzRatioC1CmId As Guid
    Public Property W2GClQzRatioC1ClId As Guid
    Public Property W2GCdmsCPiId As Guid
    Public Property W2GCdmsCPsId As Guid
    Public Property W2GCdmsACPtId As Guid
    Public Property W2GCdmsACPnId As Guid
    Public Property W2GCdlsCPiId As Guid
    Public Property W2GCdlsCPsId As Guid
    Public Property W2GCdlsACPtId As Guid
    Public Property W2GCdlsACPnId As Guid
    Public Property SW2mId As Guid
    Public Property SW2mC1CsId As Guid
    Public Property SW2lId As Guid
    Public Property SW2lC1CsId As Guid
    Public Property W2GCdmsi1Id As Guid
    Public Property W2GCdmsi2Id As Guid
    Public Property W2GCdmsi3Id As Guid
    Public Property W2GCdmsi4Id As Guid
    Public Property W2GCdms1Id As Guid
    Public Property W2GCdms2Id As Guid
    Public Property W2GCdms3Id As Guid
    Public Property W2GCdlsi1Id As Guid
    Public Property W2GCdlsi2Id As Guid
    Public Property W2GCdlsi3Id As Guid
    Public Property W2GCdlsi4Id As Guid
    Public Property W2GCdls1Id As Guid
    Public Property W2GCdls2Id As Guid
    Public Property W2GCdls3Id As Guid
    ''' <summary>
    ''' HG departs from the WG layout. It has an extra HGCmQzRatioId without the C1Cm suffix, no
    ''' S-prefixed m or l entries, and only three numbered i entries per side.
    ''' </summary>
    Public Property HGCmQzRatioId As Guid
    Public Property HGCmQzRatioC1CmId As Guid
    Public Property HGClQzRatioC1ClId As Guid
    Public Property HGCdmsCPiId As Guid
    Public Property HGCdmsCPsId As Guid
    Public Property HGCdmsACPtId As Guid
    Public Property HGCdmsACPnId As Guid
    Public Property HGCdlsCPiId As Guid
    Public Property HGCdlsCPsId As Guid
    Public Property HGCdlsACPtId As Guid
    Public Property HGCdlsACPnId As Guid
    Public Property HGCdmsi1Id As Guid
    Public Property HGCdmsi2Id As Guid
    Public Property HGCdmsi3Id As Guid
    Public Property HGCdms1Id As Guid
    Public Property HGCdms2Id As Guid
    Public Property HGCdms3Id As Guid
    Public Property HGCdlsi1Id As Guid
    Public Property HGCdlsi2Id As Guid
    Public Property HGCdlsi3Id As Guid
    Public Property HGCdls1Id As Guid
    Public Property HGCdls2Id As Guid
    Public Property HGCdls3Id As Guid
    Public Property DCHCapHeightID As Guid
    ''' <summary>
    ''' A1G follows the WG layout, including the SA1 pairs, except that each side ends at i3.
    ''' </summary>
    Public Property A1GCmQzRatioC1CmId As Guid
    Public Property A1GClQzRatioC1ClId As Guid
    Public Property A1GCdmsCPiId As Guid
    Public Property A1GCdmsCPsId As Guid
    Public Property A1GCdmsACPtId As Guid
    Public Property A1GCdmsACPnId As Guid
    Public Property A1GCdlsCPiId As Guid
    Public Property A1GCdlsCPsId As Guid
    Public Property A1GCdlsACPtId As Guid
    Public Property A1GCdlsACPnId As Guid
    Public Property SA1mId As Guid
    Public Property SA1mC1CsId As Guid
    Public Property SA1lId As Guid
    Public Property SA1lC1CsId As Guid
    Public Property A1GCdmsi1Id As Guid
    Public Property A1GCdmsi2Id As Guid
    Public Property A1GCdmsi3Id As Guid
    Public Property A1GCdms1Id As Guid
    Public Property A1GCdms2Id As Guid
    Public Property A1GCdms3Id As Guid
    Public Property A1GCdlsi1Id As Guid
    Public Property A1GCdlsi2Id As Guid
    Public Property A1GCdlsi3Id As Guid
    Public Property A1GCdls1Id As Guid
    Public Property A1GCdls2Id As Guid
    Public Property A1GCdls3Id As Guid
    ''' <summary>
    ''' A2G follows the WG layout in full, including i4 on both sides.
    ''' </summary>
    Public Property A2GCmQzRatioC1CmId As Guid
    Public Property A2GClQzRatioC1ClId As Guid
    Public Property A2GCdmsCPiId As Guid
    Public Property A2GCdmsCPsId As Guid
    Public Property A2GCdmsACPtId As Guid
    Public Property A2GCdmsACPnId As Guid
    Public Property A2GCdlsCPiId As Guid
    Public Property A2GCdlsCPsId As Guid
    Public Property A2GCdlsACPtId As Guid
    Public Property A2GCdlsACPnId As Guid
    Public Property SA2mId As Guid
    Public Property SA2mC1CsId As Guid
    Public Property SA2lId As Guid
    Public Property SA2lC1CsId As Guid
    Public Property A2GCdmsi1Id As Guid
    Public Property A2GCdmsi2Id As Guid
    Public Property A2GCdmsi3Id As Guid
    Public Property A2GCdmsi4Id As Guid
    Public Property A2GCdms1Id As Guid
    Public Property A2GCdms2Id As Guid
    Public Property A2GCdms3Id As Guid
    Public Property A2GCdlsi1Id As Guid
    Public Property A2GCdlsi2Id As Guid
    Public Property A2GCdlsi3Id As Guid
    Public Property A2GCdlsi4Id As Guid
    Public Property A2GCdls1Id As Guid
    Public Property A2GCdls2Id As Guid
    Public Property A2GCdls3Id As Guid
    Public Property DHCQRatioID As Guid
    Public Property AKcOOpId As Guid
    ''' <summary>
    ''' The CH group has only a ps side. It holds CPi, CPs and numbered entries 1 to 3, with no
    ''' ACPt, ACPn or i entries, so it cannot be handled like the other groups.
    ''' </summary>
    Public Property CHpsCPiId As Guid
    Public Property CHpsCPsId As Guid
    Public Property CHps1Id As Guid
    Public Property CHps2Id As Guid
    Public Property CHps3Id As Guid

End Class
