Imports Rhino.Geometry

Partial Public Class Last


	''' -------------------------------------------------
	''' <summary>
	''' Modified distance between ground and last DC
	''' </summary>
	Public Property DHCQRatioC1Cl As LinearDimension

	''' -------------------------------------------------
	''' <summary>
	''' Last Back Height
	''' </summary>
	Public Property DLastBackHeight As LinearDimension

	''' -------------------------------------------------
	''' <summary>
	''' Screw offset from flange center
	''' </summary>
	Public Property SoleOffset As LinearDimension

	''' -------------------------------------------------
	''' <summary>
	''' Screw offset from flange center modified
	''' </summary>
	Public Property DSOC1Cs As LinearDimension

	''' -------------------------------------------------
	''' <summary>
	''' Symmetric screw angle from Kc to Op where Kc is toward medial and O is center of flange
	''' </summary>
	Public Property KnuckleOpeningAngle As AngularDimension

	''' -------------------------------------------------
	''' <summary>
	''' Top back heel angle
	''' </summary>
	Public Property DAHeelBackTop As AngularDimension

	''' -------------------------------------------------
	''' <summary>
	''' Bottom back heel angle
	''' </summary>
	Public Property DAHeelBackBottom As AngularDimension

	''' -------------------------------------------------
	''' <summary>
	''' Height of inside curve of posterior heel
	''' </summary>
	Public Property HeelPsideCenterPointInner As LinearDimension

	''' -------------------------------------------------
	''' <summary>
	''' Height of outside curve of posterior heel
	''' </summary>
	Public Property HeelPsideCenterPointSide As LinearDimension

	''' -------------------------------------------------
	''' <summary>
	''' The medial-lateral (ML) direction curve connecting the highest points of the inside and outside curves on the posterior heel
	''' </summary>
	Public Property HeelPsideCurve1 As Curve

	''' -------------------------------------------------
	''' <summary>
	''' The medial-lateral (ML) direction curve connecting the mid point between the highest points of the inside and outside curves on the posterior heel
	''' </summary>
	Public Property HeelPsideCurve2 As Curve

	''' -------------------------------------------------
	''' <summary>
	''' The medial-lateral (ML) direction curve connecting the lowest points of the inside and outside curves on the posterior heel
	''' </summary>
	Public Property HeelPsideCurve3 As Curve

	''' -------------------------------------------------
	''' <summary>
	''' Toe thickness
	''' </summary>
	Public Property DToeThickness As LinearDimension

	''' -------------------------------------------------
	''' <summary>
	''' Angle formed between the plane perpendicular to the toe spring arc and the exit plane
	''' </summary>
	Public Property DAToeSpringExit As AngularDimension

	''' -------------------------------------------------
	''' <summary>
	''' Indicates the angular location of ball break line on the Last
	''' </summary>
	Public Property DBallBreakPointAngle As AngularDimension

	''' -------------------------------------------------
	''' <summary>
	''' Toe expansion angle
	''' </summary>
	Public Property DToeExpansionAngle As AngularDimension

	''' -------------------------------------------------
	''' <summary>
	''' Larger toe filleting radius
	''' </summary>
	Public Property DToeFilletRad As RadialDimension

	''' -------------------------------------------------
	''' <summary>
	''' Fine tuning angle for the front toe region of the last
	''' </summary>
	Public Property DToeFrontAdditionalAngle As AngularDimension

	''' -------------------------------------------------
	''' <summary>
	''' The front toe spring region main plane tilt distance
	''' </summary>
	Public Property SolePoint As LinearDimension

	''' -------------------------------------------------
	''' <summary>
	''' Height of last center at Vamp Center setup to which vamp inside and outside curve heights refer to
	''' </summary>
	Public Property CurvedVampPointP As LinearDimension

	''' -------------------------------------------------
	''' <summary>
	''' Height of last center at Vamp Center setup to which vamp inside and outside curve heights refer to
	''' </summary>
	Public Property CurvedVampPointA As LinearDimension

	''' -------------------------------------------------
	''' <summary>
	''' Height difference between the vamp inside and outside curves; to indicate the foot roll
	''' </summary>
	Public Property CurvedVampCurve1 As Curve

	''' -------------------------------------------------
	''' <summary>
	''' The ML direction curve connecting the highest points of the inside and outside curves on the 
	''' </summary>
	Public Property CurvedVampCurve2 As Curve

	''' -------------------------------------------------
	''' <summary>
	''' The ML direction curve connecting the mid point between the highest points of the inside and outside curves near the vamp
	''' </summary>
	Public Property CurvedVampCurve3 As Curve

	''' -------------------------------------------------
	''' <summary>
	''' The height of medial side of the top cap curve or toe spring height at the back, which is measured as a ratio between Qm height and higher support point Qz.(for cylindrical medial toe type)
	''' </summary>
	Public Property DHQmQzRatio As LinearDimension

	''' -------------------------------------------------
	''' <summary>
	''' The modified height of medial side of the top cap curve or toe spring height at the back, which is measured as a ratio between Qm height and higher support point Qz.(for cylindrical medial toe type)
	''' </summary>
	Public Property DHQmQzRatioC1Cm As LinearDimension

	''' -------------------------------------------------
	''' <summary>
	''' The height of lateral side of the top cap curve or toe spring height at the back, which is measured as a ratio between Ql height and higher support point Qz.(for cylindrical lateral toe type)
	''' </summary>
	Public Property DHQlQzRatio As LinearDimension

	''' -------------------------------------------------
	''' <summary>
	''' The modified height of lateral side of the top cap curve or toe spring height at the back, which is measured as a ratio between Ql height and higher support point Qz.(for cylindrical lateral toe type)
	''' </summary>
	Public Property DHQlQzRatioC1Cl As LinearDimension

	''' -------------------------------------------------
	''' <summary>
	''' Angle Hm-C-(higher support point Qz) where Hm is a point on the heel medial height curve at back
	''' </summary>
	Public Property DAHmCTop As AngularDimension

	''' -------------------------------------------------
	''' <summary>
	''' Angle Hm-C-(higher support point Qz) where Hm is a point on the heel medial height curve at back
	''' </summary>
	Public Property DAHmCBottom As AngularDimension

	''' -------------------------------------------------
	''' <summary>
	''' Angle Hl-C-(higher support point Qz) where Hl is a point on the heel lateral height curve at back
	''' </summary>
	Public Property DAHlCTop As AngularDimension

	''' -------------------------------------------------
	''' <summary>
	''' Angle Hl-C-(higher support point Qz) where Hl is a point on the heel lateral height curve at back
	''' </summary>
	Public Property DAHlCBottom As AngularDimension

	''' -------------------------------------------------
	''' <summary>
	''' Height of the inside curve on the medial side near the heel
	''' </summary>
	Public Property HeelMedialSideCenterPointInner As LinearDimension

	''' -------------------------------------------------
	''' <summary>
	''' Height of the outside curve on the medial side near the heel
	''' </summary>
	Public Property HeelMedialSideCenterPointSide As LinearDimension

	''' -------------------------------------------------
	''' <summary>
	''' Height of the inside curve on the lateral side near the heel
	''' </summary>
	Public Property HeelLateralSideCenterPointInner As LinearDimension

	''' -------------------------------------------------
	''' <summary>
	''' Height of the outside curve on the lateral side near the heel
	''' </summary>
	Public Property HeelLateralSideCenterPointSide As LinearDimension


	''' -------------------------------------------------
	''' <summary>
	''' Height of the outside curve on the medial side near the toe
	''' </summary>
	Public Property DCHmCapCPS As LinearDimension

	''' -------------------------------------------------
	''' <summary>
	''' Height of the inside curve on the lateral side near the heel
	''' </summary>
	Public Property DCHlCapCPi As LinearDimension

	''' -------------------------------------------------
	''' <summary>
	''' Height of the outside curve on the lateral side near the heel
	''' </summary>
	Public Property DCHlCapCPs As LinearDimension

	''' -------------------------------------------------
	''' <summary>
	''' The ideal upper edge of the sole on the medial side as contour curves near the heel according to HeelMedialSideCurve1, HeelMedialSideCurve2, and HeelMedialSideCurve3.
	''' </summary>
	Public Property SideHeelMedial As LinearDimension

	''' -------------------------------------------------
	''' <summary>
	''' The modified ideal upper edge of the sole on the medial side as contour curves near the heel.
	''' </summary>
	Public Property SideHeelMedialToCenter As LinearDimension

	''' -------------------------------------------------
	''' <summary>
	''' The ideal upper edge of the sole on the lateral side as contour curves near the heel according to HeelLateralSideCurve1, HeelLateralSideCurve2, and HeelLateralSideCurve3.
	''' </summary>
	Public Property SideHeelLateral As LinearDimension

	''' -------------------------------------------------
	''' <summary>
	''' The modified ideal upper edge of the sole on the lateral side as contour curves near the heel.
	''' </summary>
	Public Property SideHeelLateralToCenter As LinearDimension

	''' -------------------------------------------------
	''' <summary>
	''' Height curve of the medial side upper edge near toe
	''' </summary>
	Public Property DCHmCap1 As Curve

	''' -------------------------------------------------
	''' <summary>
	''' The modified height curve of the medial side upper edge near toe
	''' </summary>
	Public Property DCHmCap2 As Curve

	''' -------------------------------------------------
	''' <summary>
	''' The final modified height curve of the medial side upper edge near toe
	''' </summary>
	Public Property DCHmCap3 As Curve

	''' -------------------------------------------------
	''' <summary>
	''' Height curve of the lateral side upper edge near toe
	''' </summary>
	Public Property DCHlCap1 As Curve

	''' -------------------------------------------------
	''' <summary>
	''' The modified height curve of the lateral side upper edge near toe
	''' </summary>
	Public Property DCHlCap2 As Curve

	''' -------------------------------------------------
	''' <summary>
	''' The final modified height curve of the lateral side upper edge near toe
	''' </summary>
	Public Property DCHlCap3 As Curve

	''' -------------------------------------------------
	''' <summary>
	''' Ideal height of the medial side upper edge near the heel
	''' </summary>
	Public Property HeelMedialSideCurve1 As Curve

	''' -------------------------------------------------
	''' <summary>
	''' The ideal height of the medial side upper edge modified considering the curve at medial toe maximum height point
	''' </summary>
	Public Property HeelMedialSideCurve2 As Curve

	''' -------------------------------------------------
	''' <summary>
	''' The ideal height of the medial side upper edge modified considering the curve at medial toe maximum height point
	''' </summary>
	Public Property HeelMedialSideCurve3 As Curve

	''' -------------------------------------------------
	''' <summary>
	''' Ideal height of the lateral side upper edge near the heel
	''' </summary>
	Public Property HeelLateralSideCurve1 As Curve

	''' -------------------------------------------------
	''' <summary>
	''' The ideal height of the lateral side upper edge modified considering the curve at lateral toe maximum height point
	''' </summary>
	Public Property HeelLateralSideCurve2 As Curve

	''' -------------------------------------------------
	''' <summary>
	''' The ideal height of the lateral side upper edge modified considering the curve at lateral toe maximum height point
	''' </summary>
	Public Property HeelLateralSideCurve3 As Curve

	''' -------------------------------------------------
	''' <summary>
	''' The ideal cap height from maximum height side to minimum height side
	''' </summary>
	Public Property DCHCapHeight As LinearDimension

	''' -------------------------------------------------
	''' <summary>
	''' Height of inside curve on medial side near toe
	''' </summary>
	Public Property HeelMedialArchCenterPointInner As LinearDimension

	''' -------------------------------------------------
	''' <summary>
	''' Height of outside curve on medial side near toe
	''' </summary>
	Public Property HeelMedialArchCenterPointSide As LinearDimension

	''' -------------------------------------------------
	''' <summary>
	''' Height of inside curve on lateral side near toe
	''' </summary>
	Public Property HeelLateralArchCenterPointInner As LinearDimension

	''' -------------------------------------------------
	''' <summary>
	''' Height of inside curve on lateral side near toe
	''' </summary>
	Public Property HeelLateralArchCenterPointSide As LinearDimension

	''' -------------------------------------------------
	''' <summary>
	''' Height of inside curve on medial cap only
	''' </summary>
	Public Property ArchMedialCenterPointInner As LinearDimension

	''' -------------------------------------------------
	''' <summary>
	''' Height of outside curve on medial cap only
	''' </summary>
	Public Property ArchMedialCenterPointSide As LinearDimension

	''' -------------------------------------------------
	''' <summary>
	''' Height of inside curve on lateral cap only
	''' </summary>
	Public Property ArchLateralCenterPointInner As LinearDimension

	''' -------------------------------------------------
	''' <summary>
	''' Height of outside curve on lateral cap only
	''' </summary>
	Public Property ArchLateralCenterPointSide As LinearDimension

	''' -------------------------------------------------
	''' <summary>
	''' Height of inside curve on medial side near toe around 1-2 toes
	''' </summary>
	Public Property DCDpExtensionCPi As LinearDimension

	''' -------------------------------------------------
	''' <summary>
	''' Height of outside curve on medial side near toe
	''' </summary>
	Public Property DCDpExtensionCPs As LinearDimension

	''' -------------------------------------------------
	''' <summary>
	''' Height of inside curve on lateral side near toe around 5th toe
	''' </summary>
	Public Property DCHpExtensionCPi As LinearDimension

	''' -------------------------------------------------
	''' <summary>
	''' Height of outside curve on lateral side near toe
	''' </summary>
	Public Property DCHpExtensionCPs As LinearDimension

	''' -------------------------------------------------
	''' <summary>
	''' Height curve at the upper edge on the medial cap only
	''' </summary>
	Public Property HeelMedialArcCurve1 As Curve

	''' -------------------------------------------------
	''' <summary>
	''' Modified height curve at the upper edge on the medial cap only
	''' </summary>
	Public Property HeelMedialArcCurve2 As Curve

	''' -------------------------------------------------
	''' <summary>
	''' Final modified height curve at the upper edge on the medial cap only
	''' </summary>
	Public Property HeelMedialArcCurve3 As Curve

	''' -------------------------------------------------
	''' <summary>
	''' Height curve at the upper edge on the lateral cap only
	''' </summary>
	Public Property HeelLateralArcCurve1 As Curve

	''' -------------------------------------------------
	''' <summary>
	''' Modified height curve at the upper edge on the lateral cap only
	''' </summary>
	Public Property HeelLateralArcCurve2 As Curve

	''' -------------------------------------------------
	''' <summary>
	''' Final modified height curve at the upper edge on the lateral cap only
	''' </summary>
	Public Property HeelLateralArcCurve3 As Curve

	''' -------------------------------------------------
	''' <summary>
	''' Height curve at the upper edge on the medial cap only
	''' </summary>
	Public Property ArchMedialArcCurve1 As Curve

	''' -------------------------------------------------
	''' <summary>
	''' Modified height curve at the upper edge on the medial cap only
	''' </summary>
	Public Property ArchMedialArcCurve2 As Curve

	''' -------------------------------------------------
	''' <summary>
	''' Final modified height curve at the upper edge on the medial cap only
	''' </summary>
	Public Property ArchMedialArcCurve3 As Curve

	''' -------------------------------------------------
	''' <summary>
	''' Height curve at the upper edge on the lateral cap only
	''' </summary>
	Public Property ArchLateralArcCurve1 As Curve

	''' -------------------------------------------------
	''' <summary>
	''' Modified height curve at the upper edge on the lateral cap only
	''' </summary>
	Public Property ArchLateralArcCurve2 As Curve

	''' -------------------------------------------------
	''' <summary>
	''' Final modified height curve at the upper edge on the lateral cap only
	''' </summary>
	Public Property ArchLateralArcCurve3 As Curve

	''' -------------------------------------------------
	''' <summary>
	''' Height curve at the upper edge on the medial side around 1-2 toes
	''' </summary>
	Public Property DCDpExtension1 As Curve

	''' -------------------------------------------------
	''' <summary>
	''' Modified height curve at the upper edge on the medial side around 1-2 toes
	''' </summary>
	Public Property DCDpExtension2 As Curve

	''' -------------------------------------------------
	''' <summary>
	''' Final modified height curve at the upper edge on the medial side around 1-2 toes
	''' </summary>
	Public Property DCDpExtension3 As Curve

	''' -------------------------------------------------
	''' <summary>
	''' Height curve at the upper edge on the lateral side around 5th toe
	''' </summary>
	Public Property DCHpExtension1 As Curve

	''' -------------------------------------------------
	''' <summary>
	''' Modified height curve at the upper edge on the lateral side around 5th toe
	''' </summary>
	Public Property DCHpExtension2 As Curve

	''' -------------------------------------------------
	''' <summary>
	''' Final modified height curve at the upper edge on the lateral side around 5th toe
	''' </summary>
	Public Property DCHpExtension3 As Curve

	''' -------------------------------------------------
	''' <summary>
	''' Not used anymore
	''' </summary>
	Public Property DACHmATop As AngularDimension

	''' -------------------------------------------------
	''' <summary>
	''' Not used anymore
	''' </summary>
	Public Property DACHlATop As AngularDimension

	''' -------------------------------------------------
	''' <summary>
	''' Not used anymore
	''' </summary>
	Public Property DACAmATop As AngularDimension

	''' -------------------------------------------------
	''' <summary>
	''' Not used anymore
	''' </summary>
	Public Property DACAlATop As AngularDimension

	''' -------------------------------------------------
	''' <summary>
	''' Not used anymore
	''' </summary>
	Public Property DACDpExtensionTop As AngularDimension

	''' -------------------------------------------------
	''' <summary>
	''' Not used anymore
	''' </summary>
	Public Property DACHpExtensionTop As AngularDimension

	''' -------------------------------------------------
	''' <summary>
	''' The Qm side Anterior support point is set as a ratio between Q height and higher support point Qz
	''' </summary>
	Public Property DAQmQzRatio As LinearDimension

	''' -------------------------------------------------
	''' <summary>
	''' The Modified the Qm side Anterior support point is set as a ratio between Q height and higher support point Qz
	''' </summary>
	Public Property DAQmQzRatioC1Cm As LinearDimension

	''' -------------------------------------------------
	''' <summary>
	''' The Ql side Anterior support point is set as a ratio between Q height and higher support point Qz
	''' </summary>
	Public Property DAQlQzRatio As LinearDimension

	''' -------------------------------------------------
	''' <summary>
	''' The Modified Ql side Anterior support point is set as a ratio between Q height and higher support point Qz
	''' </summary>
	Public Property DAQlQzRatioC1Cl As LinearDimension

	''' -------------------------------------------------
	''' <summary>
	''' Angle Am-C-(higher support point Qz) where Am is a point on the anterior medial height curve 
	''' </summary>
	Public Property DAAmCTop As AngularDimension

	''' -------------------------------------------------
	''' <summary>
	''' Angle Am-C-(higher support point Qz) where Am is a point on the anterior medial height curve
	''' </summary>
	Public Property DAAmCBottom As AngularDimension

	''' -------------------------------------------------
	''' <summary>
	''' Angle Al-C-(higher support point Qz) where Al is a point on the anterior lateral height curve 
	''' </summary>
	Public Property DAAlCTop As AngularDimension

	''' -------------------------------------------------
	''' <summary>
	''' Angle Al-C-(higher support point Qz) where Al is a point on the anterior lateral height curve
	''' </summary>
	Public Property DAAlCBottom As AngularDimension

	''' -------------------------------------------------
	''' <summary>
	''' Height of the inside curve on the Anterior medial side
	''' </summary>
	Public Property ArchMedialSideCenterPointInner As LinearDimension

	''' -------------------------------------------------
	''' <summary>
	''' Height of the outside curve on the Anterior medial side
	''' </summary>
	Public Property ArchMedialSideCenterPointSide As LinearDimension

	''' -------------------------------------------------
	''' <summary>
	''' Height of the inside curve on the Anterior lateral side
	''' </summary>
	Public Property ArchLateralSideCenterPointInner As LinearDimension

	''' -------------------------------------------------
	''' <summary>
	''' Height of the outside curve on the Anterior lateral side
	''' </summary>
	Public Property ArchLateralSideCenterPointSide As LinearDimension

	''' -------------------------------------------------
	''' <summary>
	''' Height of the inside curve on the Anterior medial toe
	''' </summary>
	Public Property DCAmCapCPi As LinearDimension

	''' -------------------------------------------------
	''' <summary>
	''' Height of the outside curve on the Anterior medial toe
	''' </summary>
	Public Property DCAmCapCPS As LinearDimension

	''' -------------------------------------------------
	''' <summary>
	''' Height of the inside curve on the Anterior lateral toe
	''' </summary>
	Public Property DCAlCapCPi As LinearDimension

	''' -------------------------------------------------
	''' <summary>
	''' Height of the outside curve on the Anterior lateral toe
	''' </summary>
	Public Property DCAlCapCPs As LinearDimension

	''' -------------------------------------------------
	''' <summary>
	''' The ideal upper edge of the sole on the Anterior medial side as contour curves near the heel according to HeelMedialSideCurve1, HeelMedialSideCurve2, and HeelMedialSideCurve3.
	''' </summary>
	Public Property SideArchMedial As LinearDimension

	''' -------------------------------------------------
	''' <summary>
	''' The modified ideal upper edge of the sole on the Anterior medial side as contour curves near the heel.
	''' </summary>
	Public Property SideArchMedialToCenter As LinearDimension

	''' -------------------------------------------------
	''' <summary>
	''' The ideal upper edge of the sole on the Anterior lateral side as contour curves near the heel according to HeelLateralSideCurve1, HeelLateralSideCurve2, and HeelLateralSideCurve3.
	''' </summary>
	Public Property SideArchLateral As LinearDimension

	''' -------------------------------------------------
	''' <summary>
	''' The modified ideal upper edge of the sole on the Anterior lateral side as contour curves near the heel.
	''' </summary>
	Public Property SideArchLateralToCenter As LinearDimension

	''' -------------------------------------------------
	''' <summary>
	''' Height curve of the  Anterior medial side upper edge near toe
	''' </summary>
	Public Property DCAmCap1 As Curve

	''' -------------------------------------------------
	''' <summary>
	''' The modified height curve of the Anterior medial side upper edge near toe
	''' </summary>
	Public Property DCAmCap2 As Curve

	''' -------------------------------------------------
	''' <summary>
	''' The final modified height curve of the Anterior medial side upper edge near toe
	''' </summary>
	Public Property DCAmCap3 As Curve
	''' -------------------------------------------------
	''' <summary>
	''' Height curve of the  Anterior lateral side upper edge near toe
	''' </summary>
	Public Property DCAlCap1 As Curve

	''' -------------------------------------------------
	''' <summary>
	''' The modified height curve of the Anterior lateral side upper edge near toe
	''' </summary>
	Public Property DCAlCap2 As Curve

	''' -------------------------------------------------
	''' <summary>
	''' The final modified height curve of the Anterior lateral side upper edge near toe
	''' </summary>
	Public Property DCAlCap3 As Curve

	''' -------------------------------------------------
	''' <summary>
	''' Ideal height of the Anterior medial side upper edge near the heel
	''' </summary>
	Public Property ArchMedialSideCurve1 As Curve

	''' -------------------------------------------------
	''' <summary>
	''' The ideal height of the Anterior medial side upper edge modified considering the curve at medial toe maximum height point
	''' </summary>
	Public Property ArchMedialSideCurve2 As Curve

	''' -------------------------------------------------
	''' <summary>
	''' The ideal height of the Anterior medial side upper edge modified considering the curve at medial toe maximum height point
	''' </summary>
	Public Property ArchMedialSideCurve3 As Curve

	''' -------------------------------------------------
	''' <summary>
	''' Ideal height of the Anterior lateral side upper edge near the heel
	''' </summary>
	Public Property ArchLateralSideCurve1 As Curve

	''' -------------------------------------------------
	''' <summary>
	''' The ideal height of the Anterior lateral side upper edge modified considering the curve at lateral toe maximum height point
	''' </summary>
	Public Property ArchLateralSideCurve2 As Curve

	''' -------------------------------------------------
	''' <summary>
	''' The ideal height of the Anterior lateral side upper edge modified considering the curve at lateral toe maximum height point
	''' </summary>
	Public Property ArchLateralSideCurve3 As Curve

	''' -------------------------------------------------
	''' <summary>
	''' The ideal cap height from maximum height side to minimum height side on the anterior cap
	''' </summary>
	Public Property DCACapHeight As LinearDimension


	''' -------------------------------------------------
	''' <summary>
	''' Dimension for corner C1 (blending) radius on the front medial side external edge. To replace original DTmCSTheta if C1 exists.(for cylindrical medial toe type)
	''' </summary>
	Public Property DTmCSThetaC1Cs As RadialDimension

	''' -------------------------------------------------
	''' <summary>
	''' Dimension for 계산된 단면 시작 점들에 median plane이 지나는 정도[mm]
	''' </summary>
	Public Property ToeMedialCrossSectionRadius As LinearDimension

	''' -------------------------------------------------
	''' <summary>
	''' Dimension for 계산된 단면 시작 점들에 median plane이 지나는 정도[mm]
	''' </summary>
	Public Property ToeMedialCrossSectionRadiusToCenterMedial As LinearDimension

	''' -------------------------------------------------
	''' <summary>
	''' Dimension for angle of the surface for Ts and frontTop(medial) or Ta and frontTop(lateral)
	''' </summary>
	Public Property DTmCSsLineAngle As AngularDimension

	''' -------------------------------------------------
	''' <summary>
	''' Dimension for fillet radius of Ts and frontTop(medial) or Ta and frontTop(lateral)
	''' </summary>
	Public Property DTmFilletRadLabel As RadialDimension


	''' <summary>
	''' 사용되는 법랑질의 두께 중간값 [mm]
	''' </summary>
	Public Property DTmCSRadius As RadialDimension

	''' <summary>
	''' Dimension for exit angle
	''' </summary>
	Public Property DTmCSExitAngle As AngularDimension

	''' -------------------------------------------------
	''' <summary>
	''' Medial측 법랑질시작 최대높이점
	''' </summary>
	Public Property SideToeMedial As LinearDimension

	''' -------------------------------------------------
	''' <summary>
	''' Dimension for 계산된 단면 시작 점들과 항상 최대높이점들을 잇는 곡선에 이루는 각[Degree]
	''' </summary>
	Public Property DTlCSTheta As AngularDimension

	''' -------------------------------------------------
	''' <summary>
	''' To replace original DTmCSTheta if C1 exists.(for cylindrical lateral toe type)
	''' </summary>
	Public Property DTlCSThetaC1Cs As RadialDimension

	''' -------------------------------------------------
	''' <summary>
	''' Dimension for 계산된 단면 시작 점들에 median plane이 지나는 정도[mm]
	''' </summary>
	Public Property ToeLateralCrossSectionRadius As LinearDimension

	''' -------------------------------------------------
	''' <summary>
	''' Dimension for 계산된 단면 시작 점들에 median plane이 지나는 정도[mm]
	''' </summary>
	Public Property ToeLateralCrossSectionRadiusToCenterLateral As LinearDimension

	''' -------------------------------------------------
	''' <summary>
	''' Dimension for angle of the surface for Ts and frontTop(medial) or Ta and frontTop(lateral)
	''' </summary>
	Public Property DTlCSsLineAngle As AngularDimension

	''' -------------------------------------------------
	''' <summary>
	''' Dimension for fillet radius of Ts and frontTop(medial) or Ta and frontTop(lateral)
	''' </summary>
	Public Property DTlFilletRadLabel As RadialDimension

	''' <summary>
	''' 사용되는 법랑질의 두께 중간값 [mm]
	''' </summary>
	Public Property DTlCSRadius As RadialDimension

	''' <summary>
	''' Dimension for exit angle
	''' </summary>
	Public Property DTlCSExitAngle As AngularDimension


	''' -------------------------------------------------
	''' <summary>
	''' Lateral측 법랑질시작 최대높이점
	''' </summary>
	Public Property SideToeLateral As LinearDimension

	''' -------------------------------------------------
	''' <summary>
	''' Dimension for 계산된 단면 시작 점들과 항상 최대높이점들을 잇는 곡선에 이루는 각[Degree]
	''' </summary>
	Public Property DTaCSTheta As AngularDimension

	''' -------------------------------------------------
	''' <summary>
	''' To replace original DTaCSTheta if C1 exists. (for cylindrical anterior toe type)
	''' </summary>
	Public Property DTaCSThetaC1Cs As RadialDimension

	''' -------------------------------------------------
	''' <summary>
	''' Dimension for 계산된 단면시작 점들까지의 법랑질 두께[mm]
	''' </summary>
	Public Property ToeArchCrossSectionRadius As LinearDimension

	''' -------------------------------------------------
	''' <summary>
	''' Dimension for 계산된 단면시작 점들까지의 법랑질 두께[mm]
	''' </summary>
	Public Property ToeArchCrossSectionRadiusToCenterMedial As LinearDimension


	''' -------------------------------------------------
	''' <summary>
	''' Dimension for 계산된 단면시작 점들까지의 법랑질 두께[mm]
	''' </summary>
	Public Property ToeArchCrossSectionRadiusToCenterLateral As LinearDimension

	''' -------------------------------------------------
	''' <summary>
	''' Dimension for angle of the surface for Ts and frontTop(medial) or Ta and frontTop(lateral)
	''' </summary>
	Public Property DTaCSsLineAngle As AngularDimension

	''' -------------------------------------------------
	''' <summary>
	''' Dimension for fillet radius of Ts and frontTop(medial) or Ta and frontTop(lateral)
	''' </summary>
	Public Property DTaFilletRadLabel As RadialDimension

	''' <summary>
	''' 사용되는 법랑질의 두께 중간값 [mm]
	''' </summary>
	Public Property DTaCSRadius As RadialDimension

	''' -------------------------------------------------
	''' <summary>
	''' Anterior측 법랑질시작 최대높이점
	''' </summary>
	Public Property SideToeArch As LinearDimension

	''' <summary>
	''' Dimension for height of the inside curve on the medial-front-side upper or lower edge near the toe
	''' </summary>
	Public Property ToeCrossSectionFlexMedialCenterPointInner As LinearDimension

	''' <summary>
	''' Dimension for height of the outside curve on the medial-front-side upper or lower edge near the toe
	''' </summary>
	Public Property ToeCrossSectionFlexMedialCenterPointSide As LinearDimension

	''' <summary>
	''' Dimension for height of the inside curve on the lateral-front-side upper or lower edge near the toe
	''' </summary>
	Public Property ToeCrossSectionFlexLateralCenterPointInner As LinearDimension

	''' <summary>
	''' Dimension for height of the outside curve on the lateral-front-side upper or lower edge near the toe
	''' </summary>
	Public Property ToeCrossSectionFlexLateralCenterPointSide As LinearDimension

	''' <summary>
	''' Dimension for angular location of the inside and outside height points (ToeCrossSectionFlexMedialCenterPointInner, ToeCrossSectionFlexMedialCenterPointSide) of the front side of medial cap.
	''' </summary>
	Public Property ArchToeCrossSectionFlexMedial As AngularDimension

	''' <summary>
	''' Dimension for angular location of the inside and outside height points (ToeCrossSectionFlexLateralCenterPointInner, ToeCrossSectionFlexLateralCenterPointSide) of the front side of lateral cap.
	''' </summary>
	Public Property ArchToeCrossSectionFlexLateral As AngularDimension

	''' <summary>
	''' Dimension for height curve of the medial side upper edge near toe
	''' </summary>
	Public Property ToeCrossSectionFlexMedialCurve1 As Curve

	''' <summary>
	''' Dimension for modified height curve of the medial side upper edge near toe
	''' </summary>
	Public Property ToeCrossSectionFlexMedialCurve2 As Curve

	''' <summary>
	''' Dimension for final modified height curve of the medial side upper edge near toe
	''' </summary>
	Public Property ToeCrossSectionFlexMedialCurve3 As Curve

	''' <summary>
	''' Dimension for height curve of the lateral side upper edge near toe
	''' </summary>
	Public Property ToeCrossSectionFlexLateralCurve1 As Curve

	''' <summary>
	''' Dimension for modified height curve of the lateral side upper edge near toe
	''' </summary>
	Public Property ToeCrossSectionFlexLateralCurve2 As Curve

	''' <summary>
	''' Dimension for final modified height curve of the lateral side upper edge near toe
	''' </summary>
	Public Property ToeCrossSectionFlexLateralCurve3 As Curve

	''' <summary>
	''' Ideal minimum height of toe segment at medial side
	''' </summary>
	Public Property SideMidfootMedial As LinearDimension

	''' <summary>
	''' Ideal minimum height of toe segment at lateral side
	''' </summary>
	Public Property SideMidfootLateral As LinearDimension

	''' <summary>
	''' Modified ideal minimum height of toe segment at medial side
	''' </summary>
	Public Property SideMidfootMedialToCenter As LinearDimension

	''' <summary>
	''' Modified ideal minimum height of toe segment at lateral side
	''' </summary>
	Public Property SideMidfootLateralToCenter As LinearDimension

	''' <summary>
	''' Dimension for 최대굴곡내회전 각도
	''' </summary>
	Public Property DMmCSTheta As AngularDimension

	''' <summary>
	''' Dimension for corner C1 (blending) radius on the front medial side extrior edge
	''' </summary>
	Public Property DMmCSThetaC1Cs As RadialDimension

	''' <summary>
	''' Dimension for 계산된 단면 시작 점들에 median plane이 지나는 정도[mm]
	''' </summary>
	Public Property MidfootMedialCrossSectionRadius As LinearDimension

	''' <summary>
	''' Dimension for 계산된 단면 시작 점들에 median plane이 지나는 정도[mm]
	''' </summary>
	Public Property MidfootMedialCrossSectionRadiusToCenterMedial As LinearDimension

	''' <summary>
	''' Dimension for the starting angle of the medial toe for blended corners 
	''' </summary>
	Public Property DMmCSstartAngle As AngularDimension

	''' <summary>
	''' Dimension for the end angle of the medial toe for blended corners 
	''' </summary>
	Public Property DMmCSendAngle As AngularDimension

	''' <summary>
	''' Dimension for 최대굴곡내회전 각도
	''' </summary>
	Public Property DMlCSTheta As AngularDimension

	''' <summary>
	''' Dimension for corner C1 (blending) radius on the front medial side extrior edge
	''' </summary>
	Public Property DMlCSThetaC1Cs As RadialDimension

	''' <summary>
	''' Dimension for 계산된 단면 시작 점들에 median plane이 지나는 정도[mm]
	''' </summary>
	Public Property MidfootLateralCrossSectionRadius As LinearDimension

	''' <summary>
	''' Dimension for 계산된 단면 시작 점들에 median plane이 지나는 정도[mm]
	''' </summary>
	Public Property MidfootLateralCrossSectionRadiusToCenterLateral As LinearDimension

	''' <summary>
	''' Dimension for the main reg plane of the front outside toe of the LTW_LastToe_Pointed type
	''' </summary>
	Public Property C1CompressionMedialPointP As LinearDimension

	''' <summary>
	''' Dimension for the auxilary reg plane of the front outside toe of the LTW_LastToe_Pointed type
	''' </summary>
	Public Property C1CompressionMedialPointA As LinearDimension

	''' <summary>
	''' Dimension for the main reg plane of the front outside toe of the LTW_LastToe_Pointed type
	''' </summary>
	Public Property C1CompressionLateralPointP As LinearDimension

	''' <summary>
	''' Dimension for the auxilary reg plane of the front outside toe of the LTW_LastToe_Pointed type
	''' </summary>
	Public Property C1CompressionLateralPointA As LinearDimension

	''' <summary>
	''' Dimension for the main reg plane of the front inside toe of the LTW_LastToe_Pointed type
	''' </summary>
	Public Property C1CompressionMedialArchPointP As LinearDimension

	''' <summary>
	''' Dimension for the auxilary reg plane of the front inside toe of the LTW_LastToe_Pointed type
	''' </summary>
	Public Property C1CompressionMedialArchPointA As LinearDimension

	''' <summary>
	''' Dimension for the main reg plane of the front inside toe of the LTW_LastToe_Pointed type
	''' </summary>
	Public Property C1CompressionLateralArchPointP As LinearDimension

	''' <summary>
	''' Dimension for the auxilary reg plane of the front inside toe of the LTW_LastToe_Pointed type
	''' </summary>
	Public Property C1CompressionLateralArchPointA As LinearDimension
	''' <summary>
	''' Dimension for C1-Cmp1 contour
	''' </summary>
	Public Property C1CompressionMedialCurve1 As Curve
	''' <summary>
	''' Dimension for modified C1-Cmp1 contour
	''' </summary>
	Public Property C1CompressionMedialCurve2 As Curve
	''' <summary>
	''' Dimension for final C1-Cmp1 contour
	''' </summary>
	Public Property C1CompressionMedialCurve3 As Curve
	''' <summary>
	''' Dimension for C1-Clp contour
	''' </summary>
	Public Property C1CompressionLateralCurve1 As Curve
	''' <summary>
	''' Dimension for modified C1-Clp contour
	''' </summary>
	Public Property C1CompressionLateralCurve2 As Curve
	''' <summary>
	''' Dimension for final C1-Clp contour
	''' </summary>
	Public Property C1CompressionLateralCurve3 As Curve
	''' <summary>
	''' Dimension for C1-Cma contour
	''' </summary>
	Public Property C1CompressionMedialArchCurve1 As Curve
	''' <summary>
	''' Dimension for modified C1-Cma contour
	''' </summary>
	Public Property C1CompressionMedialArchCurve2 As Curve
	''' <summary>
	''' Dimension for final C1-Cma contour
	''' </summary>
	Public Property C1CompressionMedialArchCurve3 As Curve
	''' <summary>
	''' Dimension for C1-Cla contour
	''' </summary>
	Public Property C1CompressionLateralArchCurve1 As Curve
	''' <summary>
	''' Dimension for modified C1-Cla contour
	''' </summary>
	Public Property C1CompressionLateralArchCurve2 As Curve
	''' <summary>
	''' Dimension for final C1-Cla contour
	''' </summary>
	Public Property C1CompressionLateralArchCurve3 As Curve

	''' <summary>
	''' Exit angle at anteromedial location in degrees
	''' </summary>
	Public Property DCLTWPointedToeMedialExitAngle As AngularDimension

	''' <summary>
	''' Exit angle at anterolateral location in degrees
	''' </summary>
	Public Property DCLTWPointedToeLateralExitAngle As AngularDimension

	''' <summary>
	''' Tilt angle for the ellipsoid plane at the anterolateral location in degrees
	''' </summary>
	Public Property DCLTWPointedToeArcPlaneTiltAngleLateral As AngularDimension

	''' <summary>
	''' Tilt angle for the ellipsoid plane at the anteromedial location in degrees
	''' </summary>
	Public Property DCLTWPointedToeArcPlaneTiltAngleMedial As AngularDimension

	''' <summary>
	''' Starting yaw angle of a spline curve at the anterolateral location in degrees
	''' </summary>
	Public Property DCLTWPointedToeLateralStartYawAngle As AngularDimension

	''' <summary>
	''' Starting pitch angle of a spline curve at the anterolateral location in degrees
	''' </summary>
	Public Property DCLTWPointedToeLateralStartPitchAngle As AngularDimension

	''' <summary>
	''' Starting yaw angle of a spline curve at the anteromedial location in degrees
	''' </summary>
	Public Property DCLTWPointedToeMedialStartYawAngle As AngularDimension

	''' <summary>
	''' Starting pitch angle of a spline curve at the anteromedial location in degrees
	''' </summary>
	Public Property DCLTWPointedToeMedialStartPitchAngle As AngularDimension


	''' <summary>
	''' Tilt angle for the ellipsoid plane at the anterolateral location of the LTW_RoundToes_CappedEllipsoids in degrees
	''' </summary>
	Public Property DCLTWRound2ToeArcPlaneTiltAngleLateral As AngularDimension

	''' <summary>
	''' Tilt angle for the ellipsoid plane at the anteromedial location of the LTW_RoundToes_CappedEllipsoids in degrees
	''' </summary>
	Public Property DCLTWRound2ToeArcPlaneTiltAngleMedial As AngularDimension

	''' <summary>
	''' Tilt angle for the ellipsoid plane at the anteromedial location in degrees
	''' </summary>
	Public Property DA1CAnteriorMedialz As AngularDimension

	''' <summary>
	''' Tilt angle for the ellipsoid plane at the anteromedial location in degrees
	''' </summary>
	Public Property DA1CAnteriorMedialy As AngularDimension

	''' <summary>
	''' Tilt angle for the ellipsoid plane at the anterolateral location in degrees
	''' </summary>
	Public Property DA1CAnteriorLateralz As AngularDimension

End Class
