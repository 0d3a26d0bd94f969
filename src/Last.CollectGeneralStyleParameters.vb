' Copies the current style settings of a `Last` into a caller-supplied dictionary, keyed by its
' short key members and stored as `Double`. All the work is done by the single method below, which
' only appends: it never reads, clears or replaces entries already in the dictionary. The callee
' and caller share the same dictionary instance, so every added entry is visible to the caller
' once the method returns. Because it uses `Add`, the dictionary must not already hold any of
' these keys, and the method should run at most once per dictionary.
Imports BrariRex.Parametric
Imports Rhino
Imports Rhino.FileIO
Imports Rhino.Geometry
Imports System.Runtime.Serialization.Formatters.Binary

Partial Public Class Last
    ''' <summary>
    ''' Fills the supplied dictionary one field at a time by calling `Add`, in the order written. A
    ''' `Nothing` dictionary fails on the first `Add`. A key already present, or two key members
    ''' holding the same string, raise `ArgumentException` at that call. Entries added before the
    ''' failure stay in the dictionary, so a caller that catches the error gets a partly filled
    ''' dictionary.
    ''' </summary>
    Public Sub CollectLastGeneralStyleParameters(ByRef LastStyleParameterDictionary As Dictionary(Of String, Double))

        'General Image 
        LastStyleParameterDictionary.Add(a_m_b_o, LastSectionAxisMultiplier)
        ' The key members are used as they stand, and their values are not checked here. A key
        ' whose value is `Nothing` makes `Add` throw `ArgumentNullException` instead of being
        ' skipped.
        LastStyleParameterDictionary.Add(f_o_g_v, LastSectionVerticalAxisOffset)
        LastStyleParameterDictionary.Add(b_c_s_h, LastSectionShowBorderCurve)
        LastStyleParameterDictionary.Add(a_m_s_a, LastSectionShowAxis)
        LastStyleParameterDictionary.Add(l_a_m_h, LastSectionAutoGroupIntoLayerName)
        LastStyleParameterDictionary.Add(l_w_a_c, LastSectionShowLayerNameWatermarks)
        LastStyleParameterDictionary.Add(l_t_m_z, LastSectionShowSectionTitle)
        LastStyleParameterDictionary.Add(t_r_p_d, LastSectionShowSmallMapMarker)
        LastStyleParameterDictionary.Add(r_h_t_o, LastSectionAutoHatchContour)
        LastStyleParameterDictionary.Add(e_a_s_d, LastSectionMarkerWidthMultiplier)
        ' Each value is converted to `Double` by an implicit conversion at the call. If the field
        ' is Boolean, VB stores `True` as -1 and `False` as 0, so a reader comparing against 1
        ' would miss it.
        LastStyleParameterDictionary.Add(a_t_y_p, LastSectionGapMarksPerProductionLine)

        'Application specific Images
        LastStyleParameterDictionary.Add(f_g_d_n, LastSectionMainSectionMarginNorthMultiplier)
        ' Entries are written in the same order in every call, but readers should look values up
        ' by key. Enumeration order of a `Dictionary` is not a contract to rely on.
        LastStyleParameterDictionary.Add(f_t_l_r, LastSectionCutbackHorizontalInverse)
        LastStyleParameterDictionary.Add(h_s_c_c, LastSectionShowSketchCutbackContour)
        LastStyleParameterDictionary.Add(i_b_s_c, LastSectionInvertSketchCutbackContour)
        LastStyleParameterDictionary.Add(b_s_c_d, LastSectionInvertSketchCutbackDirection)
        LastStyleParameterDictionary.Add(h_b_o_n, LastSectionCutbackPullCrvsAsDiv)
        LastStyleParameterDictionary.Add(b_s_t_d, LastSectionUseOuterContour)

        ' Values are copied as they are at the moment of the call. Changing the field afterwards
        ' does not update the dictionary entry.
        LastStyleParameterDictionary.Add(s_y_o_n, LastSectionCouterMaskAnchorPointMultiplier)
        LastStyleParameterDictionary.Add(s_g_o_n, LastSectionCouterMaskPeakPointMultiplier)
        LastStyleParameterDictionary.Add(x_g_t_t, LastSectionCutbackMaskTolerance)
        LastStyleParameterDictionary.Add(x_g_t_u, LastSectionCutbackMaskToleranceControl)
        LastStyleParameterDictionary.Add(s_g_r_p, LastSectionIsSectionContourGroup)
        LastStyleParameterDictionary.Add(s_g_r_l, LastSectionIsSectionGroupLocked)
        LastStyleParameterDictionary.Add(s_g_r_c, LastSectionSectionGroupSelect)
        LastStyleParameterDictionary.Add(s_c_c_g, LastSectionLineGenerateStartGroupID)
        ' Adding a new setting needs one more `Add` line with a key member not used anywhere else
        ' in this method. Reusing an existing key fails at run time, not at compile time.
        LastStyleParameterDictionary.Add(s_c_a_i, LastSectionCalculateReferenceHatch)
        LastStyleParameterDictionary.Add(i_s_c_h, LastSectionUseReferenceHatch)
        LastStyleParameterDictionary.Add(p_f_t_g, LastSectionPullCrvsAsDiv)

        'Anchor Point
        LastStyleParameterDictionary.Add(s_a_u_w, LastSectionAnchorPointUIsWVertWEast)
        ' This line and the one above form a U/V pair written next to each other. Removing only
        ' one of them leaves a reader of the dictionary with half of the pair.
        LastStyleParameterDictionary.Add(v_a_u_w, LastSectionAnchorPointVIsWPluNWMinu)

        'Parent Point
        LastStyleParameterDictionary.Add(s_p_u_w, LastSectionParentPointUIsWVertWEast)
        ' Same pairing as the anchor lines above, using separate key members, so the two pairs
        ' never collide in the dictionary.
        LastStyleParameterDictionary.Add(v_p_u_w, LastSectionParentPointVIsWPluNWMinu)

        ' A value of 0 is stored as an ordinary entry like any other. Absence of a key therefore
        ' means the setting was never collected, not that it was zero.
        LastStyleParameterDictionary.Add(o_f_p_s, LastSectionOffParamStart)
        LastStyleParameterDictionary.Add(s_o_d_i, LastSectionOffsetInvert)
        LastStyleParameterDictionary.Add(e_c_w_i, LastSectionEndCrvsWidthInvert)
        LastStyleParameterDictionary.Add(s_e_c_i, LastSectionEndCrvsWidenIsInvert)
        LastStyleParameterDictionary.Add(m_a_s_o, LastSectionMoveAttachmentSideOffset)
        LastStyleParameterDictionary.Add(e_l_w_s, LastSectionExtendLinesWithAttachment)
        LastStyleParameterDictionary.Add(s_s_w_t, LastSectionShiftStartWarpPreservingTangents)
        LastStyleParameterDictionary.Add(d_l_g_o, LastSectionDivisionLineDirectionOpposite)
        LastStyleParameterDictionary.Add(d_l_p_t, LastSectionDivisionLinesPreTransformOpen)
        LastStyleParameterDictionary.Add(e_s_b_i, LastSectionExtendSketchBackgroundIgnoreOGBorders)

        ' New STOR
        LastStyleParameterDictionary.Add(s_z_o_i, LastSectionIsSectionOptimizeZ)
        ' The comment headings in this method only group lines for reading. They create no nesting
        ' or prefix in the keys, so all entries share one flat key space.
        LastStyleParameterDictionary.Add(s_b_m_e, LastSectionBlockEntities)

        ' New BRUM
        LastStyleParameterDictionary.Add(c_f_c_s, LastSectionConnectorFoldoutCurvesEnabled)
        LastStyleParameterDictionary.Add(c_f_a_i, LastSectionConnectorFoldoutArcIndex)
        LastStyleParameterDictionary.Add(c_f_l_s, LastSectionConnectorFoldoutLineStart)
        LastStyleParameterDictionary.Add(c_f_l_e, LastSectionConnectorFoldoutLineEnd)
        LastStyleParameterDictionary.Add(c_f_p_s, LastSectionConnectorFoldoutFlipStart)
        LastStyleParameterDictionary.Add(c_s_l_r, LastSectionConnectorStartLineRoll)
        ' These connector entries are independent keys. Order within the group has no effect on
        ' the result, provided each key is distinct.
        LastStyleParameterDictionary.Add(c_e_l_r, LastSectionConnectorEndLineRoll)

        ' New FOLD
        LastStyleParameterDictionary.Add(c_f_t_r, LastSectionConnectorFoldoutToolsRotate)
        ' Rotate and translate values are each stored alone. Any combination of them happens
        ' wherever the dictionary is read.
        LastStyleParameterDictionary.Add(c_f_t_t, LastSectionConnectorFoldoutToolsTranslate)

        ' New PUWR
        LastStyleParameterDictionary.Add(c_p_l_o, LastSectionConnectorPatternCurveLengthOffset)

        ' New Corset Blocks
        LastStyleParameterDictionary.Add(c_c_l_d, LastSectionCorsetCrvsLengthDirectionIsHorizWidth)
        LastStyleParameterDictionary.Add(c_c_u_w, LastSectionCorsetCrvsWidthDirectionIsUVertsWEast)
        LastStyleParameterDictionary.Add(c_c_l_u, LastSectionCorsetCrvsLengthDirectionIsUVertsWEast)
        ' The four direction entries above are added unconditionally, whatever their values. Any
        ' exclusivity among them is not enforced here.
        LastStyleParameterDictionary.Add(c_c_w_d, LastSectionCorsetCrvsWidthDirectionIsHorizWidth)

        LastStyleParameterDictionary.Add(c_c_o_l, LastSectionCorsetCrvsOffsetLength)
        LastStyleParameterDictionary.Add(c_c_l_s, LastSectionCorsetCrvsLengthScale)
        LastStyleParameterDictionary.Add(c_c_w_s, LastSectionCorsetCrvsWidthScale)
        LastStyleParameterDictionary.Add(c_c_o_w, LastSectionCorsetCrvsOffsetWidth)
        LastStyleParameterDictionary.Add(c_c_r_n, LastSectionCorsetCrvsRotationNorth)
        LastStyleParameterDictionary.Add(c_c_s_f, LastSectionCorsetCurrentSection)
        LastStyleParameterDictionary.Add(c_c_s_t, LastSectionCorsetCrvsStartCorsetChanges)
        ' Each corset setting gets its own key, including the start and end change entries, which
        ' are not merged into a single value.
        LastStyleParameterDictionary.Add(c_c_e_t, LastSectionCorsetCrvsEndCorsetChanges)

        ' New Line-Line-Fitter
        LastStyleParameterDictionary.Add(s_f_p_o, LastSectionFullPanelsCrvsOffset)

        ' Button-Contour
        LastStyleParameterDictionary.Add(b_t_c_w, LastSectionButtonContourCrvsWidth)
        LastStyleParameterDictionary.Add(c_t_s_p, LastSectionHoleRingSnapPeakDistance)
        LastStyleParameterDictionary.Add(s_y_c_u, LastSectionCouterMaskAnchorPointUIsColReplace)
        ' Any key member shared with an earlier line would make this `Add` throw, so new lines
        ' must use fresh keys.
        LastStyleParameterDictionary.Add(v_g_c_u, LastSectionCouterMaskPeakPointUIsColReplace)

        ' New ButtonCutback
        LastStyleParameterDictionary.Add(s_c_b_u, LastSectionCutbackMaskAnchorPointUIsColReplace)
        LastStyleParameterDictionary.Add(v_c_b_u, LastSectionCutbackMaskPeakPointUIsColReplace)

        LastStyleParameterDictionary.Add(d_p_a_u, LastSectionPlaneAnchorPointUIsColReplace)
        LastStyleParameterDictionary.Add(v_o_u_f, LastSectionVerticalOutlineUseFill)
        LastStyleParameterDictionary.Add(p_a_c_o, LastSectionPositionOnCenterYorNOffset)
        LastStyleParameterDictionary.Add(r_a_r_u, LastSectionRotationAnchorPointUIsWVertWEast)
        LastStyleParameterDictionary.Add(r_a_r_v, LastSectionRotationAnchorPointVIsWPluNWMinu)
        ' Rotation anchor U/V entries use key members distinct from the anchor and parent pairs
        ' above.
        LastStyleParameterDictionary.Add(r_a_m_u, LastSectionRotationAnchorPointUIsColReplace)

        ' New MPUW
        LastStyleParameterDictionary.Add(d_w_l_s, LastSectionDrawWithLineStop)
        LastStyleParameterDictionary.Add(d_w_l_c, LastSectionDrawWithLineShiftStart)
        LastStyleParameterDictionary.Add(d_w_l_g, LastSectionDrawWithLineGrowProtrusions)
        LastStyleParameterDictionary.Add(d_w_l_u, LastSectionDrawWithLineUseLines)
        LastStyleParameterDictionary.Add(d_w_l_d, LastSectionDrawWithLineDirection)
        ' A large numeric value is stored unchanged. No clamping or range check happens here.
        LastStyleParameterDictionary.Add(e_l_p_g, LastSectionExtendLinePointToGrid)

        LastStyleParameterDictionary.Add(m_s_l_t, LastSectionMSDrawWithLineToggleLine)
        LastStyleParameterDictionary.Add(m_s_l_s, LastSectionMSDrawWithLineSurpressHeadline)
        LastStyleParameterDictionary.Add(p_u_f_w, LastSectionPullANDWidenFlipHorizontal)

        LastStyleParameterDictionary.Add(w_d_v_m, LastSectionDevIsMaster)
        LastStyleParameterDictionary.Add(w_d_v_s, LastSectionDevIsSlave)

        LastStyleParameterDictionary.Add(w_d_s_m, LastSectionDevSplitMaster)
        ' Master, slave, split and peak entries are stored separately. No consistency between them
        ' is checked.
        LastStyleParameterDictionary.Add(w_d_m_p, LastSectionDevMarkPeakPoint)

        LastStyleParameterDictionary.Add(s_c_k_v, LastSectionCuttingKnivesNumberV)
        LastStyleParameterDictionary.Add(s_c_k_h, LastSectionCuttingKnivesNumberH)
        LastStyleParameterDictionary.Add(s_c_t_d, LastSectionCuttingTypeDual)
        LastStyleParameterDictionary.Add(s_c_t_i, LastSectionCuttingTypeInverted)
        ' This is the only value converted explicitly with `CDbl` before `Add`. `CDbl` throws
        ' `InvalidCastException` or `OverflowException` if the field's value cannot be represented
        ' as a `Double`.
        Dim dblValue As Double = CDbl(LastSectionCuttingTypeAngle)
        ' The last entry added. If it throws, every earlier entry is already in the dictionary.
        LastStyleParameterDictionary.Add(s_c_t_a, dblValue)

    End Sub

End Class
