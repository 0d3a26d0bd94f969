Partial Public Class Insert
    ''' <summary>
    ''' Copies the insert-style settings into the caller's dictionary as one entry per setting, each
    ''' keyed by the exact property name. Callers look values up by these strings, so renaming a
    ''' property does not rename its key; the key literal here has to be changed too. Entries
    ''' already in the dictionary are not cleared here, and what happens when a key is already
    ''' present depends on PcCf.StringDoubleAdd.
    ''' </summary>
    Public Sub CollectInsertStyleParameters(ByRef InsertStyleParameterDictionary As Dictionary(Of String, Double))
        ' Orientation is held as text, so it goes through PcCf.StringToR8 to become a table
        ' number. The stored value therefore depends on how that conversion treats text that is
        ' not a number.
        PcCf.StringDoubleAdd(InsertStyleParameterDictionary, "Orientation", PcCf.StringToR8(Orientation))
        ' Boolean settings pass through PcCf.IsTrue so that every table value is numeric. Anything
        ' reading a flag back out of the table has to use the same convention instead of assuming
        ' its own encoding.
        PcCf.StringDoubleAdd(InsertStyleParameterDictionary, "HasBeenSculpted", PcCf.IsTrue(HasBeenSculpted))
        ' SubDEdgeLength is already a Double, so it is handed over without a helper. The parameter
        ' is ByRef, yet the method never assigns it a new dictionary, so every entry lands in the
        ' same instance the caller passed in.
        PcCf.StringDoubleAdd(InsertStyleParameterDictionary, "SubDEdgeLength", SubDEdgeLength)
        ' A reader's lookup string must match this key literal. Whether a difference in letter
        ' case still matches depends on the comparer the caller gave the dictionary. With the
        ' default string comparer it does not, because that comparison is ordinal and
        ' case-sensitive.
        PcCf.StringDoubleAdd(InsertStyleParameterDictionary, "UseDiagonalBallLine", PcCf.IsTrue(UseDiagonalBallLine))
        ' The key is the full AdjustThreeQuarterShellEdgeToLastBottom name. A reader that shortens
        ' or re-cases it will not find the entry under a default comparer.
        PcCf.StringDoubleAdd(InsertStyleParameterDictionary, "AdjustThreeQuarterShellEdgeToLastBottom", PcCf.IsTrue(AdjustThreeQuarterShellEdgeToLastBottom))
        ' PostShell is written whatever IsShell, added further down, holds. Each flag is stored on
        ' its own, and no check is made that related flags agree.
        PcCf.StringDoubleAdd(InsertStyleParameterDictionary, "PostShell", PcCf.IsTrue(PostShell))
        ' IsSeed and the IsSample flag added later are separate keys, and neither is derived from
        ' the other here.
        PcCf.StringDoubleAdd(InsertStyleParameterDictionary, "IsSeed", PcCf.IsTrue(IsSeed))
        ' Only the flag value is stored for PatchedFootbed. PatchingUSpans is a separate numeric
        ' entry added later, and it is written whether or not this flag is set.
        PcCf.StringDoubleAdd(InsertStyleParameterDictionary, "PatchedFootbed", PcCf.IsTrue(PatchedFootbed))
        ' MetatarsalPadBarType is an Integer, but the table's values are Double, so it is read
        ' back as a floating value: 2 comes back as 2.0. Code that needs the integer type has to
        ' convert it back.
        PcCf.StringDoubleAdd(InsertStyleParameterDictionary, "MetatarsalPadBarType", MetatarsalPadBarType)
        ' From here on, each size or offset is added as its raw value, followed by its Mult as a
        ' separate entry. Nothing is multiplied in this method, so the table holds both halves
        ' unscaled. For example, a length of 20 with a Mult of 1.5 is stored as 20 and 1.5, not
        ' 30.
        PcCf.StringDoubleAdd(InsertStyleParameterDictionary, "MetatarsalPadLength", MetatarsalPadLength)
        ' A Mult of zero is stored as zero too. Nothing here replaces it with 1, so a reader that
        ' multiplies length by Mult would get a zero-length pad from this pair.
        PcCf.StringDoubleAdd(InsertStyleParameterDictionary, "MetatarsalPadLengthMult", MetatarsalPadLengthMult)
        ' Every Mult key in this method is its base key with Mult appended, here
        ' MetatarsalPadWidth and MetatarsalPadWidthMult, so a reader can build the Mult key from
        ' the base key.
        PcCf.StringDoubleAdd(InsertStyleParameterDictionary, "MetatarsalPadWidth", MetatarsalPadWidth)
        PcCf.StringDoubleAdd(InsertStyleParameterDictionary, "MetatarsalPadWidthMult", MetatarsalPadWidthMult)
        ' Height keeps the same base-then-Mult order as length and width. The order of these calls
        ' only sets the order in which entries are added, and lookups by key do not depend on it.
        PcCf.StringDoubleAdd(InsertStyleParameterDictionary, "MetatarsalPadHeight", MetatarsalPadHeight)
        PcCf.StringDoubleAdd(InsertStyleParameterDictionary, "MetatarsalPadHeightMult", MetatarsalPadHeightMult)
        ' The pad center is split into two distances, one behind the ball line and one from the
        ' medial side, each with its own Mult. Placing the pad therefore needs all four entries.
        PcCf.StringDoubleAdd(InsertStyleParameterDictionary, "MetatarsalPadCenterDistanceBehindBallLine", MetatarsalPadCenterDistanceBehindBallLine)
        PcCf.StringDoubleAdd(InsertStyleParameterDictionary, "MetatarsalPadCenterDistanceBehindBallLineMult", MetatarsalPadCenterDistanceBehindBallLineMult)
        ' The medial-side distance and its Mult are stored unscaled, like the behind-ball-line
        ' pair, and neither distance is derived from the other.
        PcCf.StringDoubleAdd(InsertStyleParameterDictionary, "MetatarsalPadCenterDistanceFromMedialSide", MetatarsalPadCenterDistanceFromMedialSide)
        PcCf.StringDoubleAdd(InsertStyleParameterDictionary, "MetatarsalPadCenterDistanceFromMedialSideMult", MetatarsalPadCenterDistanceFromMedialSideMult)
        ' Rotation is the one MetatarsalPad value with no Mult partner. A lookup of
        ' MetatarsalPadRotationMult finds no entry written by this method.
        PcCf.StringDoubleAdd(InsertStyleParameterDictionary, "MetatarsalPadRotation", MetatarsalPadRotation)
        ' The MetPad settings are a separate group from the MetatarsalPad settings above, with
        ' their own properties and their own keys. Filling one group does not fill the other.
        PcCf.StringDoubleAdd(InsertStyleParameterDictionary, "IncludeMetPad", PcCf.IsTrue(IncludeMetPad))
        ' The MetPad sizes are added unconditionally, so a False IncludeMetPad does not stop them
        ' being written. A reader has to check that flag itself before using them.
        PcCf.StringDoubleAdd(InsertStyleParameterDictionary, "MetPadLength", MetPadLength)
        ' MetPadLengthMult is independent of MetatarsalPadLengthMult. Changing one group's
        ' multiplier leaves the other group's entry untouched.
        PcCf.StringDoubleAdd(InsertStyleParameterDictionary, "MetPadLengthMult", MetPadLengthMult)
        PcCf.StringDoubleAdd(InsertStyleParameterDictionary, "MetPadWidth", MetPadWidth)
        ' Width and height follow the same pattern of raw value then Mult, with keys carrying the
        ' short MetPad prefix.
        PcCf.StringDoubleAdd(InsertStyleParameterDictionary, "MetPadWidthMult", MetPadWidthMult)
        PcCf.StringDoubleAdd(InsertStyleParameterDictionary, "MetPadHeight", MetPadHeight)
        PcCf.StringDoubleAdd(InsertStyleParameterDictionary, "MetPadHeightMult", MetPadHeightMult)
        ' This offset belongs to the MetPad group, but its key keeps the property's full
        ' MetatarsalPosteriorOffset name. Lookups must use that spelling, not a MetPad prefix.
        PcCf.StringDoubleAdd(InsertStyleParameterDictionary, "MetatarsalPosteriorOffset", MetatarsalPosteriorOffset)
        ' The Mult key keeps the same full MetatarsalPosterior prefix as its base, in line with
        ' the base-plus-Mult rule.
        PcCf.StringDoubleAdd(InsertStyleParameterDictionary, "MetatarsalPosteriorOffsetMult", MetatarsalPosteriorOffsetMult)
        ' The lateral offset goes back to the MetPad prefix. The MetPad position is therefore
        ' stored as one MetatarsalPosterior pair and one MetPadLateral pair.
        PcCf.StringDoubleAdd(InsertStyleParameterDictionary, "MetPadLateralOffset", MetPadLateralOffset)
        PcCf.StringDoubleAdd(InsertStyleParameterDictionary, "MetPadLateralOffsetMult", MetPadLateralOffsetMult)
        ' Like MetatarsalPadRotation, MetPadRotation gets no Mult entry.
        PcCf.StringDoubleAdd(InsertStyleParameterDictionary, "MetPadRotation", MetPadRotation)
        ' IncludeToeCrest is stored as a flag, and the toe-crest offsets and sizes below are still
        ' written when it is False.
        PcCf.StringDoubleAdd(InsertStyleParameterDictionary, "IncludeToeCrest", PcCf.IsTrue(IncludeToeCrest))
        ' The toe-crest position is kept as a medial and an anterior offset, each followed by its
        ' Mult, both unscaled.
        PcCf.StringDoubleAdd(InsertStyleParameterDictionary, "ToeCrestMedialOffset", ToeCrestMedialOffset)
        PcCf.StringDoubleAdd(InsertStyleParameterDictionary, "ToeCrestMedialOffsetMult", ToeCrestMedialOffsetMult)
        PcCf.StringDoubleAdd(InsertStyleParameterDictionary, "ToeCrestAnteriorOffset", ToeCrestAnteriorOffset)
        PcCf.StringDoubleAdd(InsertStyleParameterDictionary, "ToeCrestAnteriorOffsetMult", ToeCrestAnteriorOffsetMult)
        ' Height and primary diameter complete the toe-crest pairs, again with raw value first and
        ' Mult second.
        PcCf.StringDoubleAdd(InsertStyleParameterDictionary, "ToeCrestHeight", ToeCrestHeight)
        PcCf.StringDoubleAdd(InsertStyleParameterDictionary, "ToeCrestHeightMult", ToeCrestHeightMult)
        PcCf.StringDoubleAdd(InsertStyleParameterDictionary, "ToeCrestPrimaryDiameter", ToeCrestPrimaryDiameter)
        ' ToeCrestPrimaryDiameterMult is the last Mult entry. Every setting added after it stands
        ' alone with no multiplier.
        PcCf.StringDoubleAdd(InsertStyleParameterDictionary, "ToeCrestPrimaryDiameterMult", ToeCrestPrimaryDiameterMult)
        ' Although its name suggests a count, PatchingUSpans goes in as the Double the property
        ' holds. A reader wanting whole spans has to round the value itself.
        PcCf.StringDoubleAdd(InsertStyleParameterDictionary, "PatchingUSpans", PatchingUSpans)
        ' Angles are copied as given, with no conversion between degrees and radians, so the table
        ' uses whatever unit the property holds.
        PcCf.StringDoubleAdd(InsertStyleParameterDictionary, "PrintPrepOrthoticTiltAngle", PrintPrepOrthoticTiltAngle)
        ' MakePositive, FullLength, IsShell and IsSample are independent flags. All of them are
        ' written on every call, and no combination is checked.
        PcCf.StringDoubleAdd(InsertStyleParameterDictionary, "MakePositive", PcCf.IsTrue(MakePositive))
        PcCf.StringDoubleAdd(InsertStyleParameterDictionary, "FullLength", PcCf.IsTrue(FullLength))
        PcCf.StringDoubleAdd(InsertStyleParameterDictionary, "IsShell", PcCf.IsTrue(IsShell))
        PcCf.StringDoubleAdd(InsertStyleParameterDictionary, "IsSample", PcCf.IsTrue(IsSample))
        ' The overall, heel and toe depths are separate entries. InsertDepth is not averaged from
        ' the heel and toe values here, and it does not override them.
        PcCf.StringDoubleAdd(InsertStyleParameterDictionary, "InsertDepth", InsertDepth)
        PcCf.StringDoubleAdd(InsertStyleParameterDictionary, "InsertDepthAtHeel", InsertDepthAtHeel)
        PcCf.StringDoubleAdd(InsertStyleParameterDictionary, "InsertDepthAtToe", InsertDepthAtToe)
        ' ShellThickness and WallOffset are copied raw with no minimum, so a zero or negative
        ' value reaches the table unchanged.
        PcCf.StringDoubleAdd(InsertStyleParameterDictionary, "ShellThickness", ShellThickness)
        PcCf.StringDoubleAdd(InsertStyleParameterDictionary, "WallOffset", WallOffset)
        ' TopCoverThickness is written whatever CutTopCoverFromBody holds. The flag next to it
        ' neither zeroes nor skips the thickness.
        PcCf.StringDoubleAdd(InsertStyleParameterDictionary, "TopCoverThickness", TopCoverThickness)
        PcCf.StringDoubleAdd(InsertStyleParameterDictionary, "CutTopCoverFromBody", PcCf.IsTrue(CutTopCoverFromBody))
        ' The perimeter and front-edge values are stored as separate numbers. The bevel distance
        ' is not limited to the front-edge thickness here.
        PcCf.StringDoubleAdd(InsertStyleParameterDictionary, "PerimeterThickness", PerimeterThickness)
        PcCf.StringDoubleAdd(InsertStyleParameterDictionary, "FrontEdgeThickness", FrontEdgeThickness)
        PcCf.StringDoubleAdd(InsertStyleParameterDictionary, "FrontEdgeBevelDistance", FrontEdgeBevelDistance)
        ' Mirrored and Positioned are copied like the other flags, and no other entry is changed
        ' because of them. For example, mirrored values are not negated.
        PcCf.StringDoubleAdd(InsertStyleParameterDictionary, "Mirrored", PcCf.IsTrue(Mirrored))
        PcCf.StringDoubleAdd(InsertStyleParameterDictionary, "Positioned", PcCf.IsTrue(Positioned))
        ' InsertSurfaceHeight is another text-typed setting, converted with PcCf.StringToR8 like
        ' Orientation.
        PcCf.StringDoubleAdd(InsertStyleParameterDictionary, "InsertSurfaceHeight", PcCf.StringToR8(InsertSurfaceHeight))
        ' The print-support values that follow are plain Doubles copied as held.
        PcCf.StringDoubleAdd(InsertStyleParameterDictionary, "SupportThickness", SupportThickness)
        ' PrintAngle is separate from the PrintPrepOrthoticTiltAngle entry added earlier, and
        ' neither is derived from the other.
        PcCf.StringDoubleAdd(InsertStyleParameterDictionary, "PrintAngle", PrintAngle)
        PcCf.StringDoubleAdd(InsertStyleParameterDictionary, "SupportBaseHeight", SupportBaseHeight)
        ' CasingThickness is the only Object-typed setting collected. Unlike its neighbours, it is
        ' not passed directly but through PcCf.IfNothingReturnNDBL.
        PcCf.StringDoubleAdd(InsertStyleParameterDictionary, "CasingThickness", PcCf.IfNothingReturnNDBL(CasingThickness))
        ' CasingClearance is a plain Double, unlike the Object-typed CasingThickness just above,
        ' so it is passed without a wrapping helper.
        PcCf.StringDoubleAdd(InsertStyleParameterDictionary, "CasingClearance", CasingClearance)
        ' The FlattenToe flag is written as its own entry before the HeelToeFlattening value.
        PcCf.StringDoubleAdd(InsertStyleParameterDictionary, "FlattenToe", PcCf.IsTrue(FlattenToe))
        ' HeelToeFlattening is stored as text and converted here. It is a separate entry from the
        ' FlattenToe flag just above, and neither value is derived from the other.
        PcCf.StringDoubleAdd(InsertStyleParameterDictionary, "HeelToeFlattening", PcCf.StringToR8(HeelToeFlattening))
        ' PositionFor3DPrinting is stored as a flag and changes neither PrintAngle nor any other
        ' value written here.
        PcCf.StringDoubleAdd(InsertStyleParameterDictionary, "PositionFor3DPrinting", PcCf.IsTrue(PositionFor3DPrinting))
        ' SkirtSupport is one of several support flags. The table can hold several of them set at
        ' once, because none is checked against another.
        PcCf.StringDoubleAdd(InsertStyleParameterDictionary, "SkirtSupport", PcCf.IsTrue(SkirtSupport))
        ' SkirtExtent is text and is converted here, while the neighbouring skirt and support
        ' settings are flags or plain numbers.
        PcCf.StringDoubleAdd(InsertStyleParameterDictionary, "SkirtExtent", PcCf.StringToR8(SkirtExtent))
        ' SupportGap, SphereRadius and SphereSpacing are copied raw. No relation between radius
        ' and spacing is checked, so any pair of Doubles is written as held.
        PcCf.StringDoubleAdd(InsertStyleParameterDictionary, "SupportGap", SupportGap)
        PcCf.StringDoubleAdd(InsertStyleParameterDictionary, "SphereRadius", SphereRadius)
        PcCf.StringDoubleAdd(InsertStyleParameterDictionary, "SphereSpacing", SphereSpacing)
        ' FullSkirt, SkirtSupport and SkirtExtent go under three separate keys, and the method
        ' does not combine them into one value.
        PcCf.StringDoubleAdd(InsertStyleParameterDictionary, "FullSkirt", PcCf.IsTrue(FullSkirt))
        ' ShellSupport, ShieldSupport and ToeSupport are each converted on their own, so any mix
        ' of them can appear in the table.
        PcCf.StringDoubleAdd(InsertStyleParameterDictionary, "ShellSupport", PcCf.IsTrue(ShellSupport))
        PcCf.StringDoubleAdd(InsertStyleParameterDictionary, "ShieldSupport", PcCf.IsTrue(ShieldSupport))
        PcCf.StringDoubleAdd(InsertStyleParameterDictionary, "ToeSupport", PcCf.IsTrue(ToeSupport))
        ' ArchLength goes into the table even though the related ArchHeightAsRatioOfArchLength
        ' flag does not.
        PcCf.StringDoubleAdd(InsertStyleParameterDictionary, "ArchLength", ArchLength)
        ' InstepLength is copied raw, independently of ArchLength.
        PcCf.StringDoubleAdd(InsertStyleParameterDictionary, "InstepLength", InstepLength)
        ' The forefoot twist is stored as an angle plus a length expressed against last length.
        ' These are two keys that a reader needs together.
        PcCf.StringDoubleAdd(InsertStyleParameterDictionary, "ForeFootTwistAngle", ForeFootTwistAngle)
        ' Settings named as a percent of last length are stored exactly as held. No
        ' percent-to-fraction conversion happens here, so 25 stays 25 and 0.25 stays 0.25.
        PcCf.StringDoubleAdd(InsertStyleParameterDictionary, "ForeFootTwistLengthAsPercentLastLength", ForeFootTwistLengthAsPercentLastLength)
        ' The rearfoot twist mirrors the forefoot pair: the angle first, then its entry measured
        ' against last length.
        PcCf.StringDoubleAdd(InsertStyleParameterDictionary, "RearFootTwistAngle", RearFootTwistAngle)
        PcCf.StringDoubleAdd(InsertStyleParameterDictionary, "RearFootTwistLengthAsPercentLastLength", RearFootTwistLengthAsPercentLastLength)
        ' The three-quarter orthotic rotation and percent distance are copied unchanged, just like
        ' the twist values above.
        PcCf.StringDoubleAdd(InsertStyleParameterDictionary, "ThreeQuarterOrthoticRotationFromBallLine", ThreeQuarterOrthoticRotationFromBallLine)
        ' This key pairs with ThreeQuarterOrthoticRotationFromBallLine just above. Both are
        ' measured from the ball line, but no position is computed from them here.
        PcCf.StringDoubleAdd(InsertStyleParameterDictionary, "ThreeQuarterOrthoticPercentDistanceBehindBallLine", ThreeQuarterOrthoticPercentDistanceBehindBallLine)
        ' The depth settings follow, each copied unchanged as its own entry.
        PcCf.StringDoubleAdd(InsertStyleParameterDictionary, "HPosteriorDepth", HPosteriorDepth)
        ' HContactDepth and HDepth are separate keys, each holding a plain Double.
        PcCf.StringDoubleAdd(InsertStyleParameterDictionary, "HContactDepth", HContactDepth)
        PcCf.StringDoubleAdd(InsertStyleParameterDictionary, "HDepth", HDepth)
        ' A1Depth, A2Depth and A3Depth differ only in their digit. A wrong digit in a lookup reads
        ' a different stored setting rather than finding nothing.
        PcCf.StringDoubleAdd(InsertStyleParameterDictionary, "A1Depth", A1Depth)
        PcCf.StringDoubleAdd(InsertStyleParameterDictionary, "A2Depth", A2Depth)
        PcCf.StringDoubleAdd(InsertStyleParameterDictionary, "A3Depth", A3Depth)
        ' MlDepth and MmDepth differ in a single letter, and a lookup must match that letter
        ' exactly.
        PcCf.StringDoubleAdd(InsertStyleParameterDictionary, "MlDepth", MlDepth)
        PcCf.StringDoubleAdd(InsertStyleParameterDictionary, "MmDepth", MmDepth)
        ' TDepth and TAnteriorDepth close the run of depth entries.
        PcCf.StringDoubleAdd(InsertStyleParameterDictionary, "TDepth", TDepth)
        PcCf.StringDoubleAdd(InsertStyleParameterDictionary, "TAnteriorDepth", TAnteriorDepth)
        ' From here the cross-section profile values are added one entry per property. The table's
        ' last entry is A1CSmCPNormal.
        PcCf.StringDoubleAdd(InsertStyleParameterDictionary, "TProfileCSCPPosterior", TProfileCSCPPosterior)
        ' The two T-profile CP values and the T-profile angle follow, one key each, with no
        ' multipliers.
        PcCf.StringDoubleAdd(InsertStyleParameterDictionary, "TProfileCSCPAnterior", TProfileCSCPAnterior)
        PcCf.StringDoubleAdd(InsertStyleParameterDictionary, "TProfileCSAngle", TProfileCSAngle)
        ' The HProfile group has five entries: CPInner, CPOuter, Angle, Height and Length.
        ' HProfile is the only cross-section group here with a Length key.
        PcCf.StringDoubleAdd(InsertStyleParameterDictionary, "HProfileCSCPInner", HProfileCSCPInner)
        PcCf.StringDoubleAdd(InsertStyleParameterDictionary, "HProfileCSCPOuter", HProfileCSCPOuter)
        PcCf.StringDoubleAdd(InsertStyleParameterDictionary, "HProfileCSAngle", HProfileCSAngle)
        PcCf.StringDoubleAdd(InsertStyleParameterDictionary, "HProfileCSHeight", HProfileCSHeight)
        PcCf.StringDoubleAdd(InsertStyleParameterDictionary, "HProfileCSLength", HProfileCSLength)
        ' HContactCS entries come in m and l pairs. CPInner, CPOuter, Angle and Height each appear
        ' once with m and once with l, eight keys in all.
        PcCf.StringDoubleAdd(InsertStyleParameterDictionary, "HContactCSmCPInner", HContactCSmCPInner)
        PcCf.StringDoubleAdd(InsertStyleParameterDictionary, "HContactCSmCPOuter", HContactCSmCPOuter)
        PcCf.StringDoubleAdd(InsertStyleParameterDictionary, "HContactCSlCPInner", HContactCSlCPInner)
        PcCf.StringDoubleAdd(InsertStyleParameterDictionary, "HContactCSlCPOuter", HContactCSlCPOuter)
        PcCf.StringDoubleAdd(InsertStyleParameterDictionary, "HContactCSmAngle", HContactCSmAngle)
        PcCf.StringDoubleAdd(InsertStyleParameterDictionary, "HContactCSlAngle", HContactCSlAngle)
        PcCf.StringDoubleAdd(InsertStyleParameterDictionary, "HContactCSmHeight", HContactCSmHeight)
        PcCf.StringDoubleAdd(InsertStyleParameterDictionary, "HContactCSlHeight", HContactCSlHeight)
        ' The HCS group repeats the HContactCS pattern without the Contact part of the name, so
        ' HCSmCPInner and HContactCSmCPInner are separate entries.
        PcCf.StringDoubleAdd(InsertStyleParameterDictionary, "HCSmCPInner", HCSmCPInner)
        PcCf.StringDoubleAdd(InsertStyleParameterDictionary, "HCSmCPOuter", HCSmCPOuter)
        PcCf.StringDoubleAdd(InsertStyleParameterDictionary, "HCSlCPInner", HCSlCPInner)
        PcCf.StringDoubleAdd(InsertStyleParameterDictionary, "HCSlCPOuter", HCSlCPOuter)
        PcCf.StringDoubleAdd(InsertStyleParameterDictionary, "HCSmAngle", HCSmAngle)
        PcCf.StringDoubleAdd(InsertStyleParameterDictionary, "HCSlAngle", HCSlAngle)
        PcCf.StringDoubleAdd(InsertStyleParameterDictionary, "HCSmHeight", HCSmHeight)
        PcCf.StringDoubleAdd(InsertStyleParameterDictionary, "HCSlHeight", HCSlHeight)
        ' The A1CS group has only m entries: CPInner, CPOuter and a CPNormal that no other group
        ' has.
        PcCf.StringDoubleAdd(InsertStyleParameterDictionary, "A1CSmCPInner", A1CSmCPInner)
        PcCf.StringDoubleAdd(InsertStyleParameterDictionary, "A1CSmCPOuter", A1CSmCPOuter)
        ' The method returns nothing. Its results reach the caller only through the entries added
        ' to the dictionary that was passed in.
        PcCf.StringDoubleAdd(InsertStyleParameterDictionary, "A1CSmCPNormal", A1CSmCPNormal)
    End Sub

    ''' <summary>
    ''' This and the properties below are plain backing-field accessors. They perform no range
    ''' checks and raise no change notification, so any value the setter receives is stored as is.
    ''' </summary>
    Public Property HasBeenSculpted As Boolean
        Get
            ' CollectInsertStyleParameters reads this getter, so the table reflects whatever was
            ' last set before the call.
            Return _HasBeenSculpted
        End Get
        Set(value As Boolean)
            ' The table holds a Double made at collection time, so setting this afterwards does
            ' not update a table already built.
            _HasBeenSculpted = value
        End Set
    End Property
    ''' <summary>
    ''' IncludeInsert is not written to the insert-style table by CollectInsertStyleParameters.
    ''' </summary>
    Public Property IncludeInsert As Boolean
        Get
            Return _IncludeInsert
        End Get
        Set(value As Boolean)
            _IncludeInsert = value
        End Set
    End Property
    ''' <summary>
    ''' Collected through PcCf.IsTrue under the UseDiagonalBallLine key.
    ''' </summary>
    Public Property UseDiagonalBallLine As Boolean
        Get
            Return _UseDiagonalBallLine
        End Get
        Set(value As Boolean)
            _UseDiagonalBallLine = value
        End Set
    End Property

    ''' <summary>
    ''' Any Double is accepted here, including zero or a negative value. Nothing in this class
    ''' guards the edge length.
    ''' </summary>
    Public Property SubDEdgeLength As Double
        Get
            ' The stored length is returned unchanged and goes into the table without any helper
            ' conversion.
            Return _SubDEdgeLength
        End Get
        Set(value As Double)
            _SubDEdgeLength = value
        End Set
    End Property

    ''' <summary>
    ''' Collected as a flag, with the full property name as its key.
    ''' </summary>
    Public Property AdjustThreeQuarterShellEdgeToLastBottom As Boolean
        Get
            Return _AdjustThreeQuarterShellEdgeToLastBottom
        End Get
        Set(value As Boolean)
            _AdjustThreeQuarterShellEdgeToLastBottom = value
        End Set
    End Property
    ''' <summary>
    ''' Collected as a flag under PostShell, independently of IsShell.
    ''' </summary>
    Public Property PostShell As Boolean
        Get
            Return _PostShell
        End Get
        Set(value As Boolean)
            _PostShell = value
        End Set
    End Property

    ''' <summary>
    ''' This flag is not part of the table built by CollectInsertStyleParameters.
    ''' </summary>
    Public Property ArchHeightAsRatioOfArchLength As Boolean
        Get
            Return _ArchHeightAsRatioOfArchLength
        End Get
        Set(value As Boolean)
            _ArchHeightAsRatioOfArchLength = value
        End Set
    End Property

    ''' <summary>
    ''' This flag is also left out of the insert-style table.
    ''' </summary>
    Public Property FivePointMedialArchCurves As Boolean
        Get
            Return _FivePointMedialArchCurves
        End Get
        Set(value As Boolean)
            _FivePointMedialArchCurves = value
        End Set
    End Property

    ''' <summary>
    ''' Collected as a flag that is independent of IsSample.
    ''' </summary>
    Public Property IsSeed As Boolean
        Get
            Return _IsSeed
        End Get
        Set(value As Boolean)
            _IsSeed = value
        End Set
    End Property

    Public Property PatchedFootbed As Boolean
        Get
            Return _PatchedFootbed
        End Get
        Set(value As Boolean)
            _PatchedFootbed = value
        End Set
    End Property

    ''' <summary>
    ''' Held as an Integer, unlike the Double-valued pad sizes and offsets around it.
    ''' </summary>
    Public Property MetatarsalPadBarType As Integer
        Get
            ' The Integer is returned as stored. The table receives it as a Double.
            Return _MetatarsalPadBarType
        End Get
        Set(value As Integer)
            ' Any Integer is accepted, zero and negative values included, and no list of allowed
            ' bar types is checked.
            _MetatarsalPadBarType = value
        End Set
    End Property

    ''' <summary>
    ''' The base value of the first base-then-Mult pair the table receives.
    ''' </summary>
    Public Property MetatarsalPadLength As Double
        Get
            Return _MetatarsalPadLength
        End Get
        Set(value As Double)
            _MetatarsalPadLength = value
        End Set
    End Property

    ''' <summary>
    ''' The Mult properties accept any Double, including zero or a negative value. They are stored
    ''' beside their base values rather than applied to them.
    ''' </summary>
    Public Property MetatarsalPadLengthMult As Double
        Get
            Return _MetatarsalPadLengthMult
        End Get
        Set(value As Double)
            _MetatarsalPadLengthMult = value
        End Set
    End Property

    Public Property MetatarsalPadWidth As Double
        Get
            Return _MetatarsalPadWidth
        End Get
        Set(value As Double)
            _MetatarsalPadWidth = value
        End Set
    End Property

    Public Property MetatarsalPadWidthMult As Double
        Get
            Return _MetatarsalPadWidthMult
        End Get
        Set(value As Double)
            _MetatarsalPadWidthMult = value
        End Set
    End Property

    Public Property MetatarsalPadHeight As Double
        Get
            Return _MetatarsalPadHeight
        End Get
        Set(value As Double)
            _MetatarsalPadHeight = value
        End Set
    End Property

    Public Property MetatarsalPadHeightMult As Double
        Get
            Return _MetatarsalPadHeightMult
        End Get
        Set(value As Double)
            _MetatarsalPadHeightMult = value
        End Set
    End Property

    Public Property MetatarsalPadCenterDistanceBehindBallLine As Double
        Get
            Return _MetatarsalPadCenterDistanceBehindBallLine
        End Get
        Set(value As Double)
            _MetatarsalPadCenterDistanceBehindBallLine = value
        End Set
    End Property

    Public Property MetatarsalPadCenterDistanceBehindBallLineMult As Double
        Get
            Return _MetatarsalPadCenterDistanceBehindBallLineMult
        End Get
        Set(value As Double)
            _MetatarsalPadCenterDistanceBehindBallLineMult = value
        End Set
    End Property

    Public Property MetatarsalPadCenterDistanceFromMedialSide As Double
        Get
            Return _MetatarsalPadCenterDistanceFromMedialSide
        End Get
        Set(value As Double)
            _MetatarsalPadCenterDistanceFromMedialSide = value
        End Set
    End Property

    Public Property MetatarsalPadCenterDistanceFromMedialSideMult As Double
        Get
            Return _MetatarsalPadCenterDistanceFromMedialSideMult
        End Get
        Set(value As Double)
            _MetatarsalPadCenterDistanceFromMedialSideMult = value
        End Set
    End Property

    ''' <summary>
    ''' Has no Mult counterpart, unlike the size and distance properties above it.
    ''' </summary>
    Public Property MetatarsalPadRotation As Double
        Get
            Return _MetatarsalPadRotation
        End Get
        Set(value As Double)
            _MetatarsalPadRotation = value
        End Set
    End Property

    ''' <summary>
    ''' Setting this to False does not clear the MetPad sizes, and those sizes are still collected.
    ''' </summary>
    Public Property IncludeMetPad As Boolean
        Get
            Return _IncludeMetPad
        End Get
        Set(value As Boolean)
            _IncludeMetPad = value
        End Set
    End Property

    ''' <summary>
    ''' Part of the MetPad group and independent of MetatarsalPadLength.
    ''' </summary>
    Public Property MetPadLength As Double
        Get
            Return _MetPadLength
        End Get
        Set(value As Double)
            _MetPadLength = value
        End Set
    End Property

    Public Property MetPadLengthMult As Double
        Get
            Return _MetPadLengthMult
        End Get
        Set(value As Double)
            _MetPadLengthMult = value
        End Set
    End Property

    Public Property MetPadWidth As Double
        Get
            Return _MetPadWidth
        End Get
        Set(value As Double)
            _MetPadWidth = value
        End Set
    End Property

    Public Property MetPadWidthMult As Double
        Get
            Return _MetPadWidthMult
        End Get
        Set(value As Double)
            _MetPadWidthMult = value
        End Set
    End Property

    Public Property MetPadHeight As Double
        Get
            Return _MetPadHeight
        End Get
        Set(value As Double)
            _MetPadHeight = value
        End Set
    End Property

    Public Property MetPadHeightMult As Double
        Get
            Return _MetPadHeightMult
        End Get
        Set(value As Double)
            _MetPadHeightMult = value
        End Set
    End Property

    ''' <summary>
    ''' Part of the MetPad group in the table, yet both this property and its key use the
    ''' MetatarsalPosterior prefix.
    ''' </summary>
    Public Property MetatarsalPosteriorOffset As Double
        Get
            Return _MetatarsalPosteriorOffset
        End Get
        Set(value As Double)
            _MetatarsalPosteriorOffset = value
        End Set
    End Property

    Public Property MetatarsalPosteriorOffsetMult As Double
        Get
            Return _MetatarsalPosteriorOffsetMult
        End Get
        Set(value As Double)
            _MetatarsalPosteriorOffsetMult = value
        End Set
    End Property

    Public Property MetPadLateralOffset As Double
        Get
            Return _MetPadLateralOffset
        End Get
        Set(value As Double)
            _MetPadLateralOffset = value
        End Set
    End Property

    Public Property MetPadLateralOffsetMult As Double
        Get
            Return _MetPadLateralOffsetMult
        End Get
        Set(value As Double)
            _MetPadLateralOffsetMult = value
        End Set
    End Property

    Public Property MetPadRotation As Double
        Get
            Return _MetPadRotation
        End Get
        Set(value As Double)
            _MetPadRotation = value
        End Set
    End Property

    ''' <summary>
    ''' The toe-crest sizes are kept and collected whether this flag is True or False.
    ''' </summary>
    Public Property IncludeToeCrest As Boolean
        Get
            Return _IncludeToeCrest
        End Get
        Set(value As Boolean)
            _IncludeToeCrest = value
        End Set
    End Property

    Public Property ToeCrestMedialOffset As Double
        Get
            Return _ToeCrestMedialOffset
        End Get
        Set(value As Double)
            _ToeCrestMedialOffset = value
        End Set
    End Property

    Public Property ToeCrestMedialOffsetMult As Double
        Get
            Return _ToeCrestMedialOffsetMult
        End Get
        Set(value As Double)
            _ToeCrestMedialOffsetMult = value
        End Set
    End Property

    Public Property ToeCrestAnteriorOffset As Double
        Get
            Return _ToeCrestAnteriorOffset
        End Get
        Set(value As Double)
            _ToeCrestAnteriorOffset = value
        End Set
    End Property

    Public Property ToeCrestAnteriorOffsetMult As Double
        Get
            Return _ToeCrestAnteriorOffsetMult
        End Get
        Set(value As Double)
            _ToeCrestAnteriorOffsetMult = value
        End Set
    End Property

    Public Property ToeCrestHeight As Double
        Get
            Return _ToeCrestHeight
        End Get
        Set(value As Double)
            _ToeCrestHeight = value
        End Set
    End Property

    Public Property ToeCrestHeightMult As Double
        Get
            Return _ToeCrestHeightMult
        End Get
        Set(value As Double)
            _ToeCrestHeightMult = value
        End Set
    End Property

    ''' <summary>
    ''' Pairs with ToeCrestPrimaryDiameterMult, the last multiplier the table receives.
    ''' </summary>
    Public Property ToeCrestPrimaryDiameter As Double
        Get
            Return _ToeCrestPrimaryDiameter
        End Get
        Set(value As Double)
            _ToeCrestPrimaryDiameter = value
        End Set
    End Property

    Public Property ToeCrestPrimaryDiameterMult As Double
        Get
            Return _ToeCrestPrimaryDiameterMult
        End Get
        Set(value As Double)
            _ToeCrestPrimaryDiameterMult = value
        End Set
    End Property

    ''' <summary>
    ''' PatchingUSpans is typed Double, so the setter stores fractional values without rounding.
    ''' </summary>
    Public Property PatchingUSpans As Double
        Get
            Return _PatchingUSpans
        End Get
        Set(value As Double)
            _PatchingUSpans = value
        End Set
    End Property

    ''' <summary>
    ''' Copied raw to the table. It is unrelated to PrintAngle, which has its own key.
    ''' </summary>
    Public Property PrintPrepOrthoticTiltAngle As Double
        Get
            Return _PrintPrepOrthoticTiltAngle
        End Get
        Set(value As Double)
            _PrintPrepOrthoticTiltAngle = value
        End Set
    End Property

    ''' <summary>
    ''' One of four adjacent flags that are collected on every call.
    ''' </summary>
    Public Property MakePositive As Boolean
        Get
            Return _MakePositive
        End Get
        Set(value As Boolean)
            _MakePositive = value
        End Set
    End Property
    Public Property FullLength As Boolean
        Get
            Return _FullLength
        End Get
        Set(value As Boolean)
            _FullLength = value
        End Set
    End Property
    Public Property IsShell As Boolean
        Get
            Return _IsShell
        End Get
        Set(value As Boolean)
            _IsShell = value
        End Set
    End Property
    Public Property IsSample As Boolean
        Get
            Return _IsSample
        End Get
        Set(value As Boolean)
            _IsSample = value
        End Set
    End Property
    ''' <summary>
    ''' Orientation is kept as text, but the table stores it through PcCf.StringToR8. Text that is
    ''' not a number therefore affects the collected value, not this property.
    ''' </summary>
    Public Property Orientation As String
        Get
            ' The text is returned as stored, without trimming, so surrounding spaces reach
            ' PcCf.StringToR8 unchanged.
            Return _Orientation
        End Get
        Set(value As String)
            ' Assignment accepts Nothing as well as any text. Conversion is put off until
            ' collection.
            _Orientation = value
        End Set
    End Property
    ''' <summary>
    ''' The overall depth. The heel and toe depths below are not computed from it.
    ''' </summary>
    Public Property InsertDepth As Double
        Get
            Return _InsertDepth
        End Get
        Set(value As Double)
            _InsertDepth = value
        End Set
    End Property
    Public Property InsertDepthAtHeel As Double
        Get
            Return _InsertDepthAtHeel
        End Get
        Set(value As Double)
            _InsertDepthAtHeel = value
        End Set
    End Property
    Public Property InsertDepthAtToe As Double
        Get
            Return _InsertDepthAtToe
        End Get
        Set(value As Double)
            _InsertDepthAtToe = value
        End Set
    End Property
    ''' <summary>
    ''' No minimum thickness is enforced, so zero is stored and collected like any other value.
    ''' </summary>
    Public Property ShellThickness As Double
        Get
            Return _ShellThickness
        End Get
        Set(value As Double)
            _ShellThickness = value
        End Set
    End Property
    Public Property WallOffset As Double
        Get
            Return _WallOffset
        End Get
        Set(value As Double)
            _WallOffset = value
        End Set
    End Property
    Public Property TopCoverThickness As Double
        Get
            Return _TopCoverThickness
        End Get
        Set(value As Double)
            _TopCoverThickness = value
        End Set
    End Property

    ''' <summary>
    ''' Independent of TopCoverThickness, whose value is kept and collected either way.
    ''' </summary>
    Public Property CutTopCoverFromBody As Boolean
        Get
            Return _CutTopCoverFromBody
        End Get
        Set(value As Boolean)
            _CutTopCoverFromBody = value
        End Set
    End Property

    Public Property PerimeterThickness As Double
        Get
            Return _PerimeterThickness
        End Get
        Set(value As Double)
            _PerimeterThickness = value
        End Set
    End Property
    Public Property FrontEdgeThickness As Double
        Get
            Return _FrontEdgeThickness
        End Get
        Set(value As Double)
            _FrontEdgeThickness = value
        End Set
    End Property
    Public Property FrontEdgeBevelDistance As Double
        Get
            Return _FrontEdgeBevelDistance
        End Get
        Set(value As Double)
            _FrontEdgeBevelDistance = value
        End Set
    End Property
    ''' <summary>
    ''' Collected as a flag. Setting it changes no other property.
    ''' </summary>
    Public Property Mirrored As Boolean
        Get
            Return _Mirrored
        End Get
        Set(value As Boolean)
            _Mirrored = value
        End Set
    End Property
    Public Property Positioned As Boolean
        Get
            Return _Positioned
        End Get
        Set(value As Boolean)
            _Positioned = value
        End Set
    End Property
    ''' <summary>
    ''' Held as text, and converted to a number only when the table is collected.
    ''' </summary>
    Public Property InsertSurfaceHeight As String
        Get
            ' The table later receives PcCf.StringToR8 of this text.
            Return _InsertSurfaceHeight
        End Get
        Set(value As String)
            _InsertSurfaceHeight = value
        End Set
    End Property
    Public Property SupportThickness As Double
        Get
            Return _SupportThickness
        End Get
        Set(value As Double)
            _SupportThickness = value
        End Set
    End Property
    Public Property PrintAngle As Double
        Get
            Return _PrintAngle
        End Get
        Set(value As Double)
            _PrintAngle = value
        End Set
    End Property
    Public Property SupportBaseHeight As Double
        Get
            Return _SupportBaseHeight
        End Get
        Set(value As Double)
            _SupportBaseHeight = value
        End Set
    End Property

    ''' <summary>
    ''' Typed Object, so the setter accepts any value, including Nothing. This is the one setting
    ''' whose table value is produced through PcCf.IfNothingReturnNDBL.
    ''' </summary>
    Public Property CasingThickness As Object
        Get
            ' The object is returned as stored, whether it is a boxed Double, a String or Nothing.
            ' The getter converts nothing.
            Return _CasingThickness
        End Get
        Set(value As Object)
            ' No type check runs here, so the caller alone decides what kind of object is stored.
            _CasingThickness = value
        End Set
    End Property
    ''' <summary>
    ''' Typed Double, unlike CasingThickness, so it cannot hold Nothing. Assigning Nothing stores 0.
    ''' </summary>
    Public Property CasingClearance As Double
        Get
            Return _CasingClearance
        End Get
        Set(value As Double)
            _CasingClearance = value
        End Set
    End Property
    ''' <summary>
    ''' A flag separate from the text-valued HeelToeFlattening.
    ''' </summary>
    Public Property FlattenToe As Boolean
        Get
            Return _FlattenToe
        End Get
        Set(value As Boolean)
            _FlattenToe = value
        End Set
    End Property
    ''' <summary>
    ''' Held as text, and converted with PcCf.StringToR8 when the table is collected.
    ''' </summary>
    Public Property HeelToeFlattening As String
        Get
            ' Empty text or Nothing is kept as is here. What the table then receives depends on
            ' PcCf.StringToR8.
            Return _HeelToeFlattening
        End Get
        Set(value As String)
            _HeelToeFlattening = value
        End Set
    End Property
    Public Property PositionFor3DPrinting As Boolean
        Get
            Return _PositionFor3DPrinting
        End Get
        Set(value As Boolean)
            _PositionFor3DPrinting = value
        End Set
    End Property
    Public Property SkirtSupport As Boolean
        Get
            Return _SkirtSupport
        End Get
        Set(value As Boolean)
            _SkirtSupport = value
        End Set
    End Property
    ''' <summary>
    ''' Held as text, and converted with PcCf.StringToR8 when the table is collected.
    ''' </summary>
    Public Property SkirtExtent As String
        Get
            ' The only skirt setting held as text. SkirtSupport and FullSkirt are Booleans.
            Return _SkirtExtent
        End Get
        Set(value As String)
            _SkirtExtent = value
        End Set
    End Property
    Public Property SupportGap As Double
        Get
            Return _SupportGap
        End Get
        Set(value As Double)
            _SupportGap = value
        End Set
    End Property
    ''' <summary>
    ''' Radius and spacing are independent properties, and neither setter adjusts the other.
    ''' </summary>
    Public Property SphereRadius As Double
        Get
            Return _SphereRadius
        End Get
        Set(value As Double)
            _SphereRadius = value
        End Set
    End Property
    Public Property SphereSpacing As Double
        Get
            Return _SphereSpacing
        End Get
        Set(value As Double)
            _SphereSpacing = value
        End Set
    End Property
    ''' <summary>
    ''' One of the support-related flags, each collected separately.
    ''' </summary>
    Public Property FullSkirt As Boolean
        Get
            Return _FullSkirt
        End Get
        Set(value As Boolean)
            _FullSkirt = value
        End Set
    End Property
    Public Property ShellSupport As Boolean
        Get
            Return _ShellSupport
        End Get
        Set(value As Boolean)
            _ShellSupport = value
        End Set
    End Property
    Public Property ShieldSupport As Boolean
        Get
            Return _ShieldSupport
        End Get
        Set(value As Boolean)
            _ShieldSupport = value
        End Set
    End Property
    Public Property ToeSupport As Boolean
        Get
            Return _ToeSupport
        End Get
        Set(value As Boolean)
            _ToeSupport = value
        End Set
    End Property
    ''' <summary>
    ''' Collected raw, while the related ArchHeightAsRatioOfArchLength flag is not collected.
    ''' </summary>
    Public Property ArchLength As Double
        Get
            Return _ArchLength
        End Get
        Set(value As Double)
            _ArchLength = value
        End Set
    End Property

    Public Property InstepLength As Double
        Get
            Return _InstepLength
        End Get
        Set(value As Double)
            _InstepLength = value
        End Set
    End Property
    ''' <summary>
    ''' Pairs with ForeFootTwistLengthAsPercentLastLength in the table.
    ''' </summary>
    Public Property ForeFootTwistAngle As Double
        Get
            Return _ForeFootTwistAngle
        End Get
        Set(value As Double)
            _ForeFootTwistAngle = value
        End Set
    End Property
    ''' <summary>
    ''' The value is stored as given. This class does not check that it lies within any percent
    ''' range.
    ''' </summary>
    Public Property ForeFootTwistLengthAsPercentLastLength As Double
        Get
            Return _ForeFootTwistLengthAsPercentLastLength
        End Get
        Set(value As Double)
            _ForeFootTwistLengthAsPercentLastLength = value
        End Set
    End Property
    ''' <summary>
    ''' Pairs with RearFootTwistLengthAsPercentLastLength. The forefoot and rearfoot values are
    ''' independent.
    ''' </summary>
    Public Property RearFootTwistAngle As Double
        Get
            Return _RearFootTwistAngle
        End Get
        Set(value As Double)
            _RearFootTwistAngle = value
        End Set
    End Property
    Public Property RearFootTwistLengthAsPercentLastLength As Double
        Get
            Return _RearFootTwistLengthAsPercentLastLength
        End Get
        Set(value As Double)
            _RearFootTwistLengthAsPercentLastLength = value
        End Set
    End Property

    ''' <summary>
    ''' Copied raw under its own key, without a Mult.
    ''' </summary>
    Public Property ThreeQuarterOrthoticRotationFromBallLine As Double
        Get
            Return _ThreeQuarterOrthoticRotationFromBallLine
        End Get
        Set(value As Double)
            _ThreeQuarterOrthoticRotationFromBallLine = value
        End Set
    End Property

    ''' <summary>
    ''' The value is stored as given, with no range check on the percent distance.
    ''' </summary>
    Public Property ThreeQuarterOrthoticPercentDistanceBehindBallLine As Double
        Get
            Return _ThreeQuarterOrthoticPercentDistanceBehindBallLine
        End Get
        Set(value As Double)
            _ThreeQuarterOrthoticPercentDistanceBehindBallLine = value
        End Set
    End Property
    ''' <summary>
    ''' The first of the depth properties, each a plain Double copied raw.
    ''' </summary>
    Public Property HPosteriorDepth As Double
        Get
            Return _HPosteriorDepth
        End Get
        Set(value As Double)
            _HPosteriorDepth = value
        End Set
    End Property
    Public Property HContactDepth As Double
        Get
            Return _HContactDepth
        End Get
        Set(value As Double)
            _HContactDepth = value
        End Set
    End Property
    Public Property HDepth As Double
        Get
            Return _HDepth
        End Get
        Set(value As Double)
            _HDepth = value
        End Set
    End Property
    Public Property A1Depth As Double
        Get
            Return _A1Depth
        End Get
        Set(value As Double)
            _A1Depth = value
        End Set
    End Property
    Public Property A2Depth As Double
        Get
            Return _A2Depth
        End Get
        Set(value As Double)
            _A2Depth = value
        End Set
    End Property
    Public Property A3Depth As Double
        Get
            Return _A3Depth
        End Get
        Set(value As Double)
            _A3Depth = value
        End Set
    End Property
    Public Property MlDepth As Double
        Get
            Return _MlDepth
        End Get
        Set(value As Double)
            _MlDepth = value
        End Set
    End Property
    Public Property MmDepth As Double
        Get
            Return _MmDepth
        End Get
        Set(value As Double)
            _MmDepth = value
        End Set
    End Property
    Public Property TDepth As Double
        Get
            Return _TDepth
        End Get
        Set(value As Double)
            _TDepth = value
        End Set
    End Property
    Public Property TAnteriorDepth As Double
        Get
            Return _TAnteriorDepth
        End Get
        Set(value As Double)
            _TAnteriorDepth = value
        End Set
    End Property
    ''' <summary>
    ''' The cross-section properties start here. All are plain Doubles with no range checks.
    ''' </summary>
    Public Property TProfileCSCPPosterior As Double
        Get
            Return _TProfileCSCPPosterior
        End Get
        Set(value As Double)
            _TProfileCSCPPosterior = value
        End Set
    End Property
    Public Property TProfileCSCPAnterior As Double
        Get
            Return _TProfileCSCPAnterior
        End Get
        Set(value As Double)
            _TProfileCSCPAnterior = value
        End Set
    End Property
    Public Property TProfileCSAngle As Double
        Get
            Return _TProfileCSAngle
        End Get
        Set(value As Double)
            _TProfileCSAngle = value
        End Set
    End Property
    Public Property HProfileCSCPInner As Double
        Get
            Return _HProfileCSCPInner
        End Get
        Set(value As Double)
            _HProfileCSCPInner = value
        End Set
    End Property
    Public Property HProfileCSCPOuter As Double
        Get
            Return _HProfileCSCPOuter
        End Get
        Set(value As Double)
            _HProfileCSCPOuter = value
        End Set
    End Property
    Public Property HProfileCSAngle As Double
        Get
            Return _HProfileCSAngle
        End Get
        Set(value As Double)
            _HProfileCSAngle = value
        End Set
    End Property
    Public Property HProfileCSHeight As Double
        Get
            Return _HProfileCSHeight
        End Get
        Set(value As Double)
            _HProfileCSHeight = value
        End Set
    End Property
    Public Property HProfileCSLength As Double
        Get
            Return _HProfileCSLength
        End Get
        Set(value As Double)
            _HProfileCSLength = value
        End Set
    End Property
    Public Property HContactCSmCPInner As Double
        Get
            Return _HContactCSmCPInner
        End Get
        Set(value As Double)
            _HContactCSmCPInner = value
        End Set
    End Property
    Public Property HContactCSmCPOuter As Double
        Get
            Return _HContactCSmCPOuter
        End Get
        Set(value As Double)
            _HContactCSmCPOuter = value
        End Set
    End Property
    Public Property HContactCSlCPInner As Double
        Get
            Return _HContactCSlCPInner
        End Get
        Set(value As Double)
            _HContactCSlCPInner = value
        End Set
    End Property
    Public Property HContactCSlCPOuter As Double
        Get
            Return _HContactCSlCPOuter
        End Get
        Set(value As Double)
            _HContactCSlCPOuter = value
        End Set
    End Property
    Public Property HContactCSmAngle As Double
        Get
            Return _HContactCSmAngle
        End Get
        Set(value As Double)
            _HContactCSmAngle = value
        End Set
    End Property
    Public Property HContactCSlAngle As Double
        Get
            Return _HContactCSlAngle
        End Get
        Set(value As Double)
            _HContactCSlAngle = value
        End Set
    End Property
    Public Property HContactCSmHeight As Double
        Get
            Return _HContactCSmHeight
        End Get
        Set(value As Double)
            _HContactCSmHeight = value
        End Set
    End Property
    Public Property HContactCSlHeight As Double
        Get
            Return _HContactCSlHeight
        End Get
        Set(value As Double)
            _HContactCSlHeight = value
        End Set
    End Property
    ''' <summary>
    ''' The HCS properties parallel the HContact ones but are backed by separate fields.
    ''' </summary>
    Public Property HCSmCPInner As Double
        Get
            Return _HCSmCPInner
        End Get
        Set(value As Double)
            _HCSmCPInner = value
        End Set
    End Property
    Public Property HCSmCPOuter As Double
        Get
            Return _HCSmCPOuter
        End Get
        Set(value As Double)
            _HCSmCPOuter = value
        End Set
    End Property
    Public Property HCSlCPInner As Double
        Get
            Return _HCSlCPInner
        End Get
        Set(value As Double)
            _HCSlCPInner = value
        End Set
    End Property
    Public Property HCSlCPOuter As Double
        Get
            Return _HCSlCPOuter
        End Get
        Set(value As Double)
            _HCSlCPOuter = value
        End Set
    End Property
    Public Property HCSmAngle As Double
        Get
            Return _HCSmAngle
        End Get
        Set(value As Double)
            _HCSmAngle = value
        End Set
    End Property
    Public Property HCSlAngle As Double
        Get
            Return _HCSlAngle
        End Get
        Set(value As Double)
            _HCSlAngle = value
        End Set
    End Property
    Public Property HCSmHeight As Double
        Get
            Return _HCSmHeight
        End Get
        Set(value As Double)
            _HCSmHeight = value
        End Set
    End Property
    Public Property HCSlHeight As Double
        Get
            Return _HCSlHeight
        End Get
        Set(value As Double)
            _HCSlHeight = value
        End Set
    End Property
    Public Property A1CSmCPInner As Double
        Get
            Return _A1CSmCPInner
        End Get
        Set(value As Double)
            _A1CSmCPInner = value
        End Set
    End Property
    Public Property A1CSmCPOuter As Double
        Get
            Return _A1CSmCPOuter
        End Get
        Set(value As Double)
            _A1CSmCPOuter = value
        End Set
    End Property
    ''' <summary>
    ''' The last property collected, and the only CPNormal value.
    ''' </summary>
    Public Property A1CSmCPNormal As Double
        Get
            Return _A1CSmCPNormal
        End Get
        Set(value As Double)
            _A1CSmCPNormal = value
        End Set
    End Property
End Class
