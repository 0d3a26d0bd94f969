' Declares the Insert class's state as auto-implemented public properties with no logic: SubD and
' Brep geometry, document object IDs, local planes, and dimension and curve objects grouped by
' name prefix. No method appears here, so these declarations impose no order of calls, and any
' caller can read or set every property at any time. Reference-typed members (SubD, Brep, Curve,
' the dimension types and the list) start as Nothing, while Guid and Plane members start at their
' structure defaults until assigned. Each dimension group repeats a layout: one AngularDimension,
' LinearDimensions named Height, Length and CP-something, then numbered curves. The number of
' members varies from group to group.
Imports Rhino
Imports Rhino.Collections
Imports Rhino.DocObjects
Imports Rhino.Commands
Imports Rhino.Geometry
Imports Rhino.Input
Imports Rhino.UI
Imports Newtonsoft.Json

Partial Public Class Insert

    ''' <summary>
    ''' The auto-property stores the reference as given, without copying or checking it, so edits
    ''' made to the SubD object elsewhere show through this property.
    ''' </summary>
    Public Property InsertTopSubD As SubD

    ''' <summary>
    ''' This string is declared separately from InsertTopSubD, and nothing in these declarations
    ''' keeps the two in step, so code that changes one has to update the other itself.
    ''' </summary>
    Public Property InsertTopSubDString As String

    Public Property InsertBodyBack As Brep

    Public Property InsertBodyFront As Brep

    ''' <summary>
    ''' Guid is a structure, so this and the other ID properties read as the default Guid before
    ''' assignment rather than Nothing, and a check for an unset ID has to compare against that
    ''' default instead of testing for Nothing.
    ''' </summary>
    Public Property SandalBodyID As Guid

    Public Property InsertBodyID As Guid

    Public Property InsertTopID As Guid

    Public Property InsertTopSubDID As Guid

    ''' <summary>
    ''' The property does not create the list, so it is Nothing until a caller assigns one, and
    ''' adding IDs before then throws a NullReferenceException.
    ''' </summary>
    Public Property InsertBodyModifiersIDs As List(Of Guid)

    ''' <summary>
    ''' Plane is a structure, so each read returns a copy. Changing the origin or axes of that copy
    ''' leaves the stored plane untouched, and the modified plane must be assigned back. The same
    ''' holds for every LocalPlane property below.
    ''' </summary>
    Public Property HProfileLocalPlane As Plane

    Public Property HContactLocalPlane As Plane

    Public Property HLocalPlane As Plane

    Public Property A1LocalPlane As Plane

    Public Property A2LocalPlane As Plane

    Public Property A3LocalPlane As Plane

    Public Property MlLocalPlane As Plane

    Public Property MmLocalPlane As Plane

    Public Property TLocalPlane As Plane

    ''' <summary>
    ''' LinearDimension, like the other annotation types here, is a class, so this property holds
    ''' Nothing until set and shares whatever instance it is given.
    ''' </summary>
    Public Property DArchLength As LinearDimension

    Public Property DInstepLength As LinearDimension

    ''' <summary>
    ''' This and the five following twist and three-quarter properties are declared as
    ''' RadialDimension, unlike the Depth properties after them, which are LinearDimension.
    ''' </summary>
    Public Property DForeFootTwistAngle As RadialDimension

    Public Property DForeFootTwistLengthAsPercentLastLength As RadialDimension

    Public Property DRearFootTwistAngle As RadialDimension

    Public Property DRearFootTwistLengthAsPercentLastLength As RadialDimension

    Public Property DThreeQuarterOrthoticRotationFromBallLine As RadialDimension

    Public Property DThreeQuarterOrthoticPercentDistanceBehindBallLine As RadialDimension

    ''' <summary>
    ''' Each Depth property from here through DTAnteriorDepth is a LinearDimension. H has Posterior,
    ''' Contact and plain variants, while T has plain and Anterior variants.
    ''' </summary>
    Public Property DHPosteriorDepth As LinearDimension

    Public Property DHContactDepth As LinearDimension

    Public Property DHDepth As LinearDimension

    Public Property DA1Depth As LinearDimension

    Public Property DA2Depth As LinearDimension

    Public Property DA3Depth As LinearDimension

    Public Property DMlDepth As LinearDimension

    Public Property DMmDepth As LinearDimension

    Public Property DTDepth As LinearDimension

    Public Property DTAnteriorDepth As LinearDimension

    ''' <summary>
    ''' Starts the first cross-section group: one AngularDimension, LinearDimensions for Height and
    ''' Length, two CP dimensions, then three numbered curves. This group names its CP pair
    ''' Posterior and Anterior, whereas every other group uses Inner and Outer.
    ''' </summary>
    Public Property DTProfileCSAngle As AngularDimension

    Public Property DTProfileCSHeight As LinearDimension

    Public Property DTProfileCSLength As LinearDimension

    Public Property DTProfileCSCPPosterior As LinearDimension

    Public Property DTProfileCSCPAnterior As LinearDimension

    ''' <summary>
    ''' The numbered curves are independent Curve references, and nothing here requires 1, 2 and 3
    ''' to be set together.
    ''' </summary>
    Public Property DTProfileCS1 As Curve

    Public Property DTProfileCS2 As Curve

    Public Property DTProfileCS3 As Curve

    ''' <summary>
    ''' Same five-dimension, three-curve layout as the DTProfileCS group, with Inner and Outer in
    ''' place of Posterior and Anterior.
    ''' </summary>
    Public Property DHProfileCSAngle As AngularDimension

    Public Property DHProfileCSHeight As LinearDimension

    Public Property DHProfileCSLength As LinearDimension

    Public Property DHProfileCSCPInner As LinearDimension

    Public Property DHProfileCSCPOuter As LinearDimension

    Public Property DHProfileCS1 As Curve

    Public Property DHProfileCS2 As Curve

    Public Property DHProfileCS3 As Curve

    ''' <summary>
    ''' The m and l suffix pairs begin here and repeat in each later group. Within DHContact, both
    ''' sides have identical member sets.
    ''' </summary>
    Public Property DHContactCSmAngle As AngularDimension

    Public Property DHContactCSmHeight As LinearDimension

    Public Property DHContactCSmLength As LinearDimension

    Public Property DHContactCSmCPInner As LinearDimension

    Public Property DHContactCSmCPOuter As LinearDimension

    Public Property DHContactCSm1 As Curve

    Public Property DHContactCSm2 As Curve

    Public Property DHContactCSm3 As Curve

    Public Property DHContactCSlAngle As AngularDimension

    Public Property DHContactCSlHeight As LinearDimension

    Public Property DHContactCSlLength As LinearDimension

    Public Property DHContactCSlCPInner As LinearDimension

    Public Property DHContactCSlCPOuter As LinearDimension

    Public Property DHContactCSl1 As Curve

    Public Property DHContactCSl2 As Curve

    Public Property DHContactCSl3 As Curve

    ''' <summary>
    ''' DHCSm and DHCSl mirror the DHContact pair exactly, each with five dimensions and three
    ''' curves.
    ''' </summary>
    Public Property DHCSmAngle As AngularDimension

    Public Property DHCSmHeight As LinearDimension

    Public Property DHCSmLength As LinearDimension

    Public Property DHCSmCPInner As LinearDimension

    Public Property DHCSmCPOuter As LinearDimension

    Public Property DHCSm1 As Curve

    Public Property DHCSm2 As Curve

    Public Property DHCSm3 As Curve

    Public Property DHCSlAngle As AngularDimension

    Public Property DHCSlHeight As LinearDimension

    Public Property DHCSlLength As LinearDimension

    Public Property DHCSlCPInner As LinearDimension

    Public Property DHCSlCPOuter As LinearDimension

    Public Property DHCSl1 As Curve

    Public Property DHCSl2 As Curve

    Public Property DHCSl3 As Curve

    ''' <summary>
    ''' DA1CSm is the first group with CPNormal and CPTangent dimensions and with five curves
    ''' instead of three, so code that walks a group's curves must not assume a fixed count of
    ''' three.
    ''' </summary>
    Public Property DA1CSmAngle As AngularDimension

    Public Property DA1CSmHeight As LinearDimension

    Public Property DA1CSmLength As LinearDimension

    Public Property DA1CSmCPInner As LinearDimension

    Public Property DA1CSmCPOuter As LinearDimension

    Public Property DA1CSmCPNormal As LinearDimension

    Public Property DA1CSmCPTangent As LinearDimension

    Public Property DA1CSm1 As Curve

    Public Property DA1CSm2 As Curve

    Public Property DA1CSm3 As Curve

    Public Property DA1CSm4 As Curve

    Public Property DA1CSm5 As Curve

    ''' <summary>
    ''' Unlike its m counterpart, DA1CSl has neither CPNormal nor CPTangent and only three curves,
    ''' so the two sides of a group need not match.
    ''' </summary>
    Public Property DA1CSlAngle As AngularDimension

    Public Property DA1CSlHeight As LinearDimension

    Public Property DA1CSlLength As LinearDimension

    Public Property DA1CSlCPInner As LinearDimension

    Public Property DA1CSlCPOuter As LinearDimension

    Public Property DA1CSl1 As Curve

    Public Property DA1CSl2 As Curve

    Public Property DA1CSl3 As Curve

    Public Property DA2CSmAngle As AngularDimension

    Public Property DA2CSmHeight As LinearDimension

    Public Property DA2CSmLength As LinearDimension

    Public Property DA2CSmCPInner As LinearDimension

    Public Property DA2CSmCPOuter As LinearDimension

    Public Property DA2CSmCPNormal As LinearDimension

    Public Property DA2CSmCPTangent As LinearDimension

    Public Property DA2CSm1 As Curve

    Public Property DA2CSm2 As Curve

    Public Property DA2CSm3 As Curve

    Public Property DA2CSm4 As Curve

    Public Property DA2CSm5 As Curve

    ''' <summary>
    ''' DA2CSl keeps CPNormal and CPTangent but has four curves, one fewer than DA2CSm.
    ''' </summary>
    Public Property DA2CSlAngle As AngularDimension

    Public Property DA2CSlHeight As LinearDimension

    Public Property DA2CSlLength As LinearDimension

    Public Property DA2CSlCPInner As LinearDimension

    Public Property DA2CSlCPOuter As LinearDimension

    Public Property DA2CSlCPNormal As LinearDimension

    Public Property DA2CSlCPTangent As LinearDimension

    Public Property DA2CSl1 As Curve

    Public Property DA2CSl2 As Curve

    Public Property DA2CSl3 As Curve

    Public Property DA2CSl4 As Curve

    ''' <summary>
    ''' DA3CSm adds a third CP dimension, CPMiddle, found in no other group, alongside five curves.
    ''' </summary>
    Public Property DA3CSmAngle As AngularDimension

    Public Property DA3CSmHeight As LinearDimension

    Public Property DA3CSmLength As LinearDimension

    Public Property DA3CSmCPInner As LinearDimension

    Public Property DA3CSmCPOuter As LinearDimension

    Public Property DA3CSmCPMiddle As LinearDimension

    Public Property DA3CSmCPNormal As LinearDimension

    Public Property DA3CSmCPTangent As LinearDimension

    Public Property DA3CSm1 As Curve

    Public Property DA3CSm2 As Curve

    Public Property DA3CSm3 As Curve

    Public Property DA3CSm4 As Curve

    Public Property DA3CSm5 As Curve

    ''' <summary>
    ''' DA3CSl has the same seven dimensions as DA2CSl, without CPMiddle, and four curves.
    ''' </summary>
    Public Property DA3CSlAngle As AngularDimension

    Public Property DA3CSlHeight As LinearDimension

    Public Property DA3CSlLength As LinearDimension

    Public Property DA3CSlCPInner As LinearDimension

    Public Property DA3CSlCPOuter As LinearDimension

    Public Property DA3CSlCPNormal As LinearDimension

    Public Property DA3CSlCPTangent As LinearDimension

    Public Property DA3CSl1 As Curve

    Public Property DA3CSl2 As Curve

    Public Property DA3CSl3 As Curve

    Public Property DA3CSl4 As Curve

    ''' <summary>
    ''' In the DMl and DMm groups, both the m and l sides carry CPNormal and CPTangent with four
    ''' curves each, so all four of these groups share one layout of seven dimensions and four
    ''' curves.
    ''' </summary>
    Public Property DMlCSmAngle As AngularDimension

    Public Property DMlCSmHeight As LinearDimension

    Public Property DMlCSmLength As LinearDimension

    Public Property DMlCSmCPInner As LinearDimension

    Public Property DMlCSmCPOuter As LinearDimension

    Public Property DMlCSmCPNormal As LinearDimension

    Public Property DMlCSmCPTangent As LinearDimension

    Public Property DMlCSm1 As Curve

    Public Property DMlCSm2 As Curve

    Public Property DMlCSm3 As Curve

    Public Property DMlCSm4 As Curve

    Public Property DMlCSlAngle As AngularDimension

    Public Property DMlCSlHeight As LinearDimension

    Public Property DMlCSlLength As LinearDimension

    Public Property DMlCSlCPInner As LinearDimension

    Public Property DMlCSlCPOuter As LinearDimension

    Public Property DMlCSlCPNormal As LinearDimension

    Public Property DMlCSlCPTangent As LinearDimension

    Public Property DMlCSl1 As Curve

    Public Property DMlCSl2 As Curve

    Public Property DMlCSl3 As Curve

    Public Property DMlCSl4 As Curve

    Public Property DMmCSmAngle As AngularDimension

    Public Property DMmCSmHeight As LinearDimension

    Public Property DMmCSmLength As LinearDimension

    Public Property DMmCSmCPInner As LinearDimension

    Public Property DMmCSmCPOuter As LinearDimension

    Public Property DMmCSmCPNormal As LinearDimension

    Public Property DMmCSmCPTangent As LinearDimension

    Public Property DMmCSm1 As Curve

    Public Property DMmCSm2 As Curve

    Public Property DMmCSm3 As Curve

    Public Property DMmCSm4 As Curve

    Public Property DMmCSlAngle As AngularDimension

    Public Property DMmCSlHeight As LinearDimension

    Public Property DMmCSlLength As LinearDimension

    Public Property DMmCSlCPInner As LinearDimension

    Public Property DMmCSlCPOuter As LinearDimension

    Public Property DMmCSlCPNormal As LinearDimension

    Public Property DMmCSlCPTangent As LinearDimension

    Public Property DMmCSl1 As Curve

    Public Property DMmCSl2 As Curve

    Public Property DMmCSl3 As Curve

    Public Property DMmCSl4 As Curve

    ''' <summary>
    ''' The DT groups return to the plain layout of five dimensions and three curves, matching the
    ''' DH groups.
    ''' </summary>
    Public Property DTCSmAngle As AngularDimension

    Public Property DTCSmHeight As LinearDimension

    Public Property DTCSmLength As LinearDimension

    Public Property DTCSmCPInner As LinearDimension

    Public Property DTCSmCPOuter As LinearDimension

    Public Property DTCSm1 As Curve

    Public Property DTCSm2 As Curve

    Public Property DTCSm3 As Curve

    Public Property DTCSlAngle As AngularDimension

    Public Property DTCSlHeight As LinearDimension

    Public Property DTCSlLength As LinearDimension

    Public Property DTCSlCPInner As LinearDimension

    Public Property DTCSlCPOuter As LinearDimension

    Public Property DTCSl1 As Curve

    Public Property DTCSl2 As Curve

    ''' <summary>
    ''' This is the last property of the class. Like every member here, it is an auto-property with
    ''' a public setter, so any holder of an Insert can replace it.
    ''' </summary>
    Public Property DTCSl3 As Curve

End Class
