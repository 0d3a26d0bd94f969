Partial Public Class Last
    ''' <summary>
    ''' This is the only member that holds a dimension object rather than an identifier. It is
    ''' marked NonSerialized, so a formatter that honors the attribute skips it, and after such a
    ''' round trip the field is Nothing. The angle then has to be rebuilt, or found again in the
    ''' document.
    ''' </summary>
    <NonSerialized> Private _DA1CAnteriorLateraly As Rhino.Geometry.AngularDimension
    ''' <summary>
    ''' No access modifier is given, and a property in a class defaults to Public. AngularDimension
    ''' is a class, so the getter hands out the stored instance itself. Edits made through that
    ''' reference change what this Last holds, and no setter call follows.
    ''' </summary>
    Property DA1CAnteriorLateraly() As Rhino.Geometry.AngularDimension
        Get
            Return _DA1CAnteriorLateraly
        End Get
        Set(value As Rhino.Geometry.AngularDimension)
            ' The setter keeps the caller's reference as given and accepts Nothing. From here on
            ' the caller and this Last share one angle object, so a later change made through
            ' either reference shows up in both.
            _DA1CAnteriorLateraly = value
        End Set
    End Property
    'Length 「0100
    Private _DFunctionalLengthID As Guid
    ''' <summary>
    ''' Each Guid property from here on only records which annotation on the model carries this
    ''' measurement. Setting it checks neither that such an object exists nor that it has the
    ''' expected dimension type.
    ''' The dimension ids are plain Guids that stay as stored. Deleting or replacing a dimension
    ''' object does not clear its id here.
    ''' </summary>
    Public Property DFunctionalLengthID() As Guid
        Get
            ' Guid is a structure, so the getter returns a copy. Changing that copy leaves the
            ' stored identifier as it was. This differs from DA1CAnteriorLateraly above, whose
            ' getter hands out the live object.
            Return Me._DFunctionalLengthID
        End Get
        Set(ByVal value As Guid)
            ' Any value is accepted, including one another property here already holds, so nothing
            ' keeps the identifiers unique across the set. Reassigning replaces only the stored
            ' value. The annotation the old identifier pointed to is neither removed nor updated
            ' here.
            Me._DFunctionalLengthID = value
        End Set
    End Property
    'Size ratio 「0101
    Private _DSizeIndexID As Guid
    ''' <summary>
    ''' The name says Index, but this is a Guid like its neighbours. It identifies the annotation
    ''' only, and no ratio number is kept in this property.
    ''' </summary>
    Public Property DSizeIndexID() As Guid
        Get
            ' The getter only reads the field. There is no lookup in the document, so the call
            ' cannot fail and costs one field read.
            Return Me._DSizeIndexID
        End Get
        Set(ByVal value As Guid)
            ' This write does not touch DFunctionalLengthID or DWidthIndexID, even though their
            ' labels 0100 to 0102 sit together. When more than one of them changes, assign each
            ' one separately.
            Me._DSizeIndexID = value
        End Set
    End Property
    'Width ratio 「0102
    Private _DWidthIndexID As Guid
    ''' <summary>
    ''' This is the width ratio entry. Like DSizeIndexID, it names a ratio but stores only the Guid
    ''' of an annotation.
    ''' </summary>
    Public Property DWidthIndexID() As Guid
        Get
            Return Me._DWidthIndexID
        End Get
        Set(ByVal value As Guid)
            ' Unlike _DA1CAnteriorLateraly, this field carries no NonSerialized attribute, so a
            ' formatter that honors that attribute does not skip it. The same holds for every Guid
            ' field after it.
            Me._DWidthIndexID = value
        End Set
    End Property
    '足長A 「0103
    Private _DLengthID As Guid
    ''' <summary>
    ''' DLengthID and DFunctionalLengthID are separate Guid fields. Setting one never copies its
    ''' value into the other.
    ''' </summary>
    Public Property DLengthID() As Guid
        Get
            Return Me._DLengthID
        End Get
        Set(ByVal value As Guid)
            Me._DLengthID = value
        End Set
    End Property
    '足囲 「0104
    Private _DBallGirthID As Guid
    ''' <summary>
    ''' The girth identifiers run from here to DArchGirthID, each in its own field. No order among
    ''' them is enforced, and any one can be set first.
    ''' </summary>
    Public Property DBallGirthID() As Guid
        Get
            Return Me._DBallGirthID
        End Get
        Set(ByVal value As Guid)
            Me._DBallGirthID = value
        End Set
    End Property
    '甲囲1 「0105
    Private _DInstepGirthID As Guid
    ''' <summary>
    ''' Only one instep girth identifier is in this group. The lateral and medial instep concave
    ''' angles further down are separate fields, not parts of this one.
    ''' </summary>
    Public Property DInstepGirthID() As Guid
        Get
            Return Me._DInstepGirthID
        End Get
        Set(ByVal value As Guid)
            Me._DInstepGirthID = value
        End Set
    End Property
    '中足囲 「0106
    Private _DWaistGirthID As Guid
    ''' <summary>
    ''' Reassigning this is a plain field write that raises no event. Code that cached the old Guid
    ''' has to read the property again to see the new one.
    ''' </summary>
    Public Property DWaistGirthID() As Guid
        Get
            Return Me._DWaistGirthID
        End Get
        Set(ByVal value As Guid)
            Me._DWaistGirthID = value
        End Set
    End Property
    '土踏まず囲 「0107
    Private _DArchGirthID As Guid
    ''' <summary>
    ''' This ends the run of four girths. DAnkleTopGirthID and DLastTopGirthID, declared later, are
    ''' kept apart from this block.
    ''' </summary>
    Public Property DArchGirthID() As Guid
        Get
            Return Me._DArchGirthID
        End Get
        Set(ByVal value As Guid)
            Me._DArchGirthID = value
        End Set
    End Property
    'かかと幅Ad 「0108
    Private _DHeelWidthID As Guid
    ''' <summary>
    ''' This is the heel width entry. DHeelSeatlengthID and DHeelSeatDropID, later in the class, are
    ''' separate members and are not derived from it.
    ''' </summary>
    Public Property DHeelWidthID() As Guid
        Get
            Return Me._DHeelWidthID
        End Get
        Set(ByVal value As Guid)
            Me._DHeelWidthID = value
        End Set
    End Property
    '外側ｶｯﾄ長さＬ 「0109
    Private _DCAStLengthID As Guid
    ''' <summary>
    ''' The stem here is CASt in mixed case, while the later CAST block uses capitals. Visual Basic
    ''' ignores the difference, but a case-sensitive string lookup such as Type.GetProperty by name
    ''' does not, so a search must try both spellings.
    ''' </summary>
    Public Property DCAStLengthID() As Guid
        Get
            Return Me._DCAStLengthID
        End Get
        Set(ByVal value As Guid)
            Me._DCAStLengthID = value
        End Set
    End Property
    '外側ｶｯﾄ幅Ｗ 「0110
    Private _DCAStWidthID As Guid
    ''' <summary>
    ''' This is the second of the CASt length, width and height trio. Each of the three is written
    ''' independently, so all three can be set to the same Guid.
    ''' </summary>
    Public Property DCAStWidthID() As Guid
        Get
            Return Me._DCAStWidthID
        End Get
        Set(ByVal value As Guid)
            Me._DCAStWidthID = value
        End Set
    End Property
    '外側ｶｯﾄ高さＨ 「0111
    Private _DCAStHeightID As Guid
    ''' <summary>
    ''' This is the height entry of the CASt trio. It is not linked to DHeelHeightID or DIGHeightID,
    ''' which are different fields of the same type.
    ''' </summary>
    Public Property DCAStHeightID() As Guid
        Get
            Return Me._DCAStHeightID
        End Get
        Set(ByVal value As Guid)
            Me._DCAStHeightID = value
        End Set
    End Property
    '外側ｶｯﾄのカーブの内外への寄せ 「0112
    Private _DCAStForwardOffsetID As Guid
    ''' <summary>
    ''' The forward offset here and the medial offset next are two separate Guids. Changing the
    ''' forward one leaves the medial one as it was.
    ''' </summary>
    Public Property DCAStForwardOffsetID() As Guid
        Get
            Return Me._DCAStForwardOffsetID
        End Get
        Set(ByVal value As Guid)
            Me._DCAStForwardOffsetID = value
        End Set
    End Property
    '外側ｶｯﾄのカーブの足裏面内外へのシフト 「0113
    Private _DCAStMedialOffsetID As Guid
    ''' <summary>
    ''' This is the medial counterpart of DCAStForwardOffsetID. With it, the CASt entries labeled
    ''' 0109 to 0113 end.
    ''' </summary>
    Public Property DCAStMedialOffsetID() As Guid
        Get
            Return Me._DCAStMedialOffsetID
        End Get
        Set(ByVal value As Guid)
            Me._DCAStMedialOffsetID = value
        End Set
    End Property
    '足首上囲 「0114
    Private _DAnkleTopGirthID As Guid
    ''' <summary>
    ''' The ankle top girth and the last top girth that follows are separate fields. Nothing forces
    ''' them to name distinct annotations.
    ''' </summary>
    Public Property DAnkleTopGirthID() As Guid
        Get
            Return Me._DAnkleTopGirthID
        End Get
        Set(ByVal value As Guid)
            Me._DAnkleTopGirthID = value
        End Set
    End Property
    'ラスト上囲 「0115
    Private _DLastTopGirthID As Guid
    ''' <summary>
    ''' The DLastTop stem appears again in the swing angle, length, offset, width, transition ratio
    ''' and lateral offset members further down. A search by that stem finds all of them as well as
    ''' this girth.
    ''' </summary>
    Public Property DLastTopGirthID() As Guid
        Get
            Return Me._DLastTopGirthID
        End Get
        Set(ByVal value As Guid)
            Me._DLastTopGirthID = value
        End Set
    End Property
    '足接地長 「0116
    Private _DChopToeDistanceID As Guid
    ''' <summary>
    ''' The chop toe distance and the angle after it are two separate Guids. Because both fields
    ''' have the same type, the setter cannot tell a distance identifier from an angle identifier.
    ''' </summary>
    Public Property DChopToeDistanceID() As Guid
        Get
            Return Me._DChopToeDistanceID
        End Get
        Set(ByVal value As Guid)
            Me._DChopToeDistanceID = value
        End Set
    End Property
    '足接地角度 「0117
    Private _DChopToeAngleID As Guid
    ''' <summary>
    ''' This refers to an angle measurement, but its type is still Guid. DA1CAnteriorLateraly is the
    ''' only member in this class that holds an actual angle object.
    ''' </summary>
    Public Property DChopToeAngleID() As Guid
        Get
            Return Me._DChopToeAngleID
        End Get
        Set(ByVal value As Guid)
            Me._DChopToeAngleID = value
        End Set
    End Property
    'かかと高さ 「0118
    Private _DHeelHeightID As Guid
    ''' <summary>
    ''' This is the heel height entry. DHeelSeatDropID and DIGHeightID are different fields and are
    ''' not updated from this one.
    ''' </summary>
    Public Property DHeelHeightID() As Guid
        Get
            Return Me._DHeelHeightID
        End Get
        Set(ByVal value As Guid)
            Me._DHeelHeightID = value
        End Set
    End Property
    '返しの幅 0「119
    Private _DThongGrooveWidthID As Guid
    ''' <summary>
    ''' The comment writes the code as 0「119, with the mark shifted. This is still the member
    ''' numbered 0119 in the first run.
    ''' </summary>
    Public Property DThongGrooveWidthID() As Guid
        Get
            Return Me._DThongGrooveWidthID
        End Get
        Set(ByVal value As Guid)
            Me._DThongGrooveWidthID = value
        End Set
    End Property
    '横距離 Xd 「0120
    Private _DFrontalDistanceFromCentralAxisID As Guid
    ''' <summary>
    ''' The label gives Xd. The sagittal distance Yd follows in its own Guid, so recording an x,y
    ''' pair here takes two independent writes.
    ''' </summary>
    Public Property DFrontalDistanceFromCentralAxisID() As Guid
        Get
            Return Me._DFrontalDistanceFromCentralAxisID
        End Get
        Set(ByVal value As Guid)
            Me._DFrontalDistanceFromCentralAxisID = value
        End Set
    End Property
    '縦距離 Yd 「0121
    Private _DSagittalDistanceFromMPJ1SID As Guid
    ''' <summary>
    ''' The first numbered run ends here at 0121. The next member carries 1024 rather than 0122.
    ''' </summary>
    Public Property DSagittalDistanceFromMPJ1SID() As Guid
        Get
            Return Me._DSagittalDistanceFromMPJ1SID
        End Get
        Set(ByVal value As Guid)
            Me._DSagittalDistanceFromMPJ1SID = value
        End Set
    End Property
    'エッヂスペース 「1024
    Private _DAllowanceLengthStyleID As Guid
    ''' <summary>
    ''' DAllowanceLengthStyleID is a Guid with no dimension property of the same stem in this class.
    ''' Its value comes only from whatever sets it.
    ''' </summary>
    Public Property DAllowanceLengthStyleID() As Guid
        Get
            Return Me._DAllowanceLengthStyleID
        End Get
        Set(ByVal value As Guid)
            ' The label 1024 lies outside the 01xx range around it. A table keyed on those numbers
            ' has to place this entry by hand.
            Me._DAllowanceLengthStyleID = value
        End Set
    End Property
    '楔角 「0100
    Private _DWedgeAngleID As Guid
    ''' <summary>
    ''' The code numbers in these comments start again at 0100 from this property on, so 0100
    ''' through 0121 each label two properties (0100 is also DFunctionalLengthID). Find a property
    ''' by its name, not by its number.
    ''' </summary>
    Public Property DWedgeAngleID() As Guid
        Get
            ' The wedge angle opens the second run of labels. It is stored exactly like the other
            ' Guid members: one field and no checks.
            Return Me._DWedgeAngleID
        End Get
        Set(ByVal value As Guid)
            Me._DWedgeAngleID = value
        End Set
    End Property
    'HeelSeat長t 「0101
    Private _DHeelSeatlengthID As Guid
    ''' <summary>
    ''' The name spells Seatlength with a lowercase l. Visual Basic resolves names without regard to
    ''' case, but reflection and any serializer matching exact names see DHeelSeatlengthID as
    ''' written.
    ''' </summary>
    Public Property DHeelSeatlengthID() As Guid
        Get
            Return Me._DHeelSeatlengthID
        End Get
        Set(ByVal value As Guid)
            Me._DHeelSeatlengthID = value
        End Set
    End Property
    'トウスプリング 「0102
    Private _DToeSpringID As Guid
    ''' <summary>
    ''' This is the toe spring entry. Nothing ties it to the heel height or heel seat entries around
    ''' it.
    ''' </summary>
    Public Property DToeSpringID() As Guid
        Get
            Return Me._DToeSpringID
        End Get
        Set(ByVal value As Guid)
            Me._DToeSpringID = value
        End Set
    End Property
    '接地原点1側面Oφc 「0103
    Private _DOHcID As Guid
    ''' <summary>
    ''' DOHcID, DOTcID and DOIcID form three origin entries, whose labels say side, top and bottom
    ''' views. Each one is assigned on its own.
    ''' </summary>
    Public Property DOHcID() As Guid
        Get
            Return Me._DOHcID
        End Get
        Set(ByVal value As Guid)
            Me._DOHcID = value
        End Set
    End Property
    '接地原点1上面ひc +θst 「0104
    Private _DOTcID As Guid
    ''' <summary>
    ''' Its label adds +θst next to the top-view name. The field still stores only a Guid, and no
    ''' angle value is kept here.
    ''' </summary>
    Public Property DOTcID() As Guid
        Get
            Return Me._DOTcID
        End Get
        Set(ByVal value As Guid)
            Me._DOTcID = value
        End Set
    End Property
    '接地原点1底面Θc 0「105
    Private _DOIcID As Guid
    ''' <summary>
    ''' This is the bottom-view member of the three origin entries. Its label shifts the code mark
    ''' to 0「105.
    ''' </summary>
    Public Property DOIcID() As Guid
        Get
            Return Me._DOIcID
        End Get
        Set(ByVal value As Guid)
            Me._DOIcID = value
        End Set
    End Property
    '土踏まず長L 「0106
    Private _DArchLengthID As Guid
    ''' <summary>
    ''' This is the arch length entry. DArchGirthID is a different field, and the two are not kept
    ''' in step.
    ''' </summary>
    Public Property DArchLengthID() As Guid
        Get
            Return Me._DArchLengthID
        End Get
        Set(ByVal value As Guid)
            Me._DArchLengthID = value
        End Set
    End Property
    '甲長l 「0107
    Private _DInstepLengthID As Guid
    ''' <summary>
    ''' This is the instep length. It is separate from DInstepGirthID above and from the instep
    ''' concave angles further down.
    ''' </summary>
    Public Property DInstepLengthID() As Guid
        Get
            Return Me._DInstepLengthID
        End Get
        Set(ByVal value As Guid)
            Me._DInstepLengthID = value
        End Set
    End Property
    'HeelSeat段差Ht1 「0108
    Private _DHeelSeatDropID As Guid
    ''' <summary>
    ''' The heel seat drop and DHeelSeatlengthID both concern the heel seat, but each Guid is
    ''' written on its own. Setting one leaves the other unchanged.
    ''' </summary>
    Public Property DHeelSeatDropID() As Guid
        Get
            Return Me._DHeelSeatDropID
        End Get
        Set(ByVal value As Guid)
            Me._DHeelSeatDropID = value
        End Set
    End Property
    'Ahc' 1「109
    Private _DCApxzCPpID As Guid
    ''' <summary>
    ''' This is the first of a CPp/CPa pair followed by a numbered triple, a layout repeated for
    ''' several prefixes below. Each member is a separate identifier and can be set without the
    ''' others. Nothing here keeps a family complete or consistent.
    ''' </summary>
    Public Property DCApxzCPpID() As Guid
        Get
            Return Me._DCApxzCPpID
        End Get
        Set(ByVal value As Guid)
            Me._DCApxzCPpID = value
        End Set
    End Property
    'Ahc" 「0110
    Private _DCApxzCPaID As Guid
    ''' <summary>
    ''' This is the a-side of the DCApxz pair. Its label reads Ahc" against Ahc' on the p-side, so
    ''' use the CPa and CPp in the names to tell the two apart.
    ''' </summary>
    Public Property DCApxzCPaID() As Guid
        Get
            Return Me._DCApxzCPaID
        End Get
        Set(ByVal value As Guid)
            Me._DCApxzCPaID = value
        End Set
    End Property
    'Amc' 「0111
    Private _DCApmCPpID As Guid
    ''' <summary>
    ''' The DCApm pair starts here. The stems xz, m and l each get a CPp/CPa pair here and a
    ''' numbered triple further down.
    ''' </summary>
    Public Property DCApmCPpID() As Guid
        Get
            Return Me._DCApmCPpID
        End Get
        Set(ByVal value As Guid)
            Me._DCApmCPpID = value
        End Set
    End Property
    'Amc" 「0112
    Private _DCApmCPaID As Guid
    ''' <summary>
    ''' This is the a-side of the DCApm pair. Its triple comes later as DCApm1ID to DCApm3ID.
    ''' </summary>
    Public Property DCApmCPaID() As Guid
        Get
            Return Me._DCApmCPaID
        End Get
        Set(ByVal value As Guid)
            Me._DCApmCPaID = value
        End Set
    End Property
    'Alc' 「0113
    Private _DCAplCPpID As Guid
    ''' <summary>
    ''' This is the p-side of the DCApl pair. The pairs are declared in the order xz, m, l, while
    ''' the triples below run xz, l, m.
    ''' </summary>
    Public Property DCAplCPpID() As Guid
        Get
            Return Me._DCAplCPpID
        End Get
        Set(ByVal value As Guid)
            Me._DCAplCPpID = value
        End Set
    End Property
    'Alc" 「0114
    Private _DCAplCPaID As Guid
    ''' <summary>
    ''' This is the a-side of the DCApl pair and the last of the six pair entries before the triples
    ''' start.
    ''' </summary>
    Public Property DCAplCPaID() As Guid
        Get
            Return Me._DCAplCPaID
        End Get
        Set(ByVal value As Guid)
            Me._DCAplCPaID = value
        End Set
    End Property
    'Aｷ 「0115
    Private _DCApxz1ID As Guid
    ''' <summary>
    ''' The Aｷ, Bｷ and Cｷ labels repeat for the DCApxz, DCApl and DCApm triples. The prefix and
    ''' digit in the name are what identify each entry.
    ''' </summary>
    Public Property DCApxz1ID() As Guid
        Get
            Return Me._DCApxz1ID
        End Get
        Set(ByVal value As Guid)
            Me._DCApxz1ID = value
        End Set
    End Property
    'Bｷ 「0116
    Private _DCApxz2ID As Guid
    ''' <summary>
    ''' This is the second member of the DCApxz triple. Each digit is its own field, so filling
    ''' digit 2 does not require digit 1.
    ''' </summary>
    Public Property DCApxz2ID() As Guid
        Get
            Return Me._DCApxz2ID
        End Get
        Set(ByVal value As Guid)
            Me._DCApxz2ID = value
        End Set
    End Property
    'Cｷ 「0117
    Private _DCApxz3ID As Guid
    ''' <summary>
    ''' This closes the DCApxz triple. The DCApl triple follows, not the DCApm one.
    ''' </summary>
    Public Property DCApxz3ID() As Guid
        Get
            Return Me._DCApxz3ID
        End Get
        Set(ByVal value As Guid)
            Me._DCApxz3ID = value
        End Set
    End Property
    'Aｷ 「0118
    Private _DCApl1ID As Guid
    ''' <summary>
    ''' This starts the DCApl triple. Its labels repeat those of the DCApxz triple above.
    ''' </summary>
    Public Property DCApl1ID() As Guid
        Get
            Return Me._DCApl1ID
        End Get
        Set(ByVal value As Guid)
            Me._DCApl1ID = value
        End Set
    End Property
    'Bｷ 「0119
    Private _DCApl2ID As Guid
    ''' <summary>
    ''' This is the middle of the DCApl triple. Its label Bｷ is the same text used for DCApxz2ID.
    ''' </summary>
    Public Property DCApl2ID() As Guid
        Get
            Return Me._DCApl2ID
        End Get
        Set(ByVal value As Guid)
            Me._DCApl2ID = value
        End Set
    End Property
    'Cｷ 「0120
    Private _DCApl3ID As Guid
    ''' <summary>
    ''' This closes the DCApl triple. The DCApm triple that follows ends with a different label.
    ''' </summary>
    Public Property DCApl3ID() As Guid
        Get
            Return Me._DCApl3ID
        End Get
        Set(ByVal value As Guid)
            Me._DCApl3ID = value
        End Set
    End Property
    'Aｷ 「0121
    Private _DCApm1ID As Guid
    ''' <summary>
    ''' This starts the DCApm triple. The labels repeat here too, and DCApm2ID below also reads Aｷ.
    ''' </summary>
    Public Property DCApm1ID() As Guid
        Get
            Return Me._DCApm1ID
        End Get
        Set(ByVal value As Guid)
            Me._DCApm1ID = value
        End Set
    End Property
    'Aｷ 「0122
    Private _DCApm2ID As Guid
    Public Property DCApm2ID() As Guid
        Get
            Return Me._DCApm2ID
        End Get
        Set(ByVal value As Guid)
            Me._DCApm2ID = value
        End Set
    End Property
    'C'ｷ 「0123
    Private _DCApm3ID As Guid
    ''' <summary>
    ''' This closes the DCApm triple. Its label reads C'ｷ with a prime, unlike the Cｷ that closes
    ''' the other two triples.
    ''' </summary>
    Public Property DCApm3ID() As Guid
        Get
            Return Me._DCApm3ID
        End Get
        Set(ByVal value As Guid)
            Me._DCApm3ID = value
        End Set
    End Property
    'Hm1Hf1「 0124
    Private _DHmHfID As Guid
    ''' <summary>
    ''' DHmHfID and DHlHfID share Hf and differ in their middle letter. The labels carry a digit 1
    ''' that the names drop.
    ''' </summary>
    Public Property DHmHfID() As Guid
        Get
            Return Me._DHmHfID
        End Get
        Set(ByVal value As Guid)
            Me._DHmHfID = value
        End Set
    End Property
    'Hl1Hf1「 0125
    Private _DHlHfID As Guid
    ''' <summary>
    ''' This is the l-named partner of DHmHfID. It is a separate field, and nothing couples the two.
    ''' </summary>
    Public Property DHlHfID() As Guid
        Get
            Return Me._DHlHfID
        End Get
        Set(ByVal value As Guid)
            Me._DHlHfID = value
        End Set
    End Property
    'MlMlc 「0126
    Private _DMlMlcID As Guid
    ''' <summary>
    ''' From here to DImIcID the labels come in l and m pairs. Ml comes before Mm, Tl before Tm, and
    ''' Il before Im, with DBallWidthID placed between the M and T pairs.
    ''' </summary>
    Public Property DMlMlcID() As Guid
        Get
            Return Me._DMlMlcID
        End Get
        Set(ByVal value As Guid)
            Me._DMlMlcID = value
        End Set
    End Property
    'Mmmmc 「0127
    Private _DMmMmcID As Guid
    ''' <summary>
    ''' This is the m partner of DMlMlcID. The setter ignores the l-side value entirely.
    ''' </summary>
    Public Property DMmMmcID() As Guid
        Get
            Return Me._DMmMmcID
        End Get
        Set(ByVal value As Guid)
            Me._DMmMmcID = value
        End Set
    End Property
    '足幅 Bm1Bc1 「0128
    Private _DBallWidthID As Guid
    ''' <summary>
    ''' This sits between the M and T pairs. Its label cites Bm1Bc1, which the name does not carry,
    ''' so a name search by those letters will not find it.
    ''' </summary>
    Public Property DBallWidthID() As Guid
        Get
            Return Me._DBallWidthID
        End Get
        Set(ByVal value As Guid)
            Me._DBallWidthID = value
        End Set
    End Property
    'TlTlc 「0129
    Private _DTlTlcID As Guid
    ''' <summary>
    ''' The Tl/Tm pair starts here. The Tm and Tl corner and fillet entries later in the class are
    ''' separate fields.
    ''' </summary>
    Public Property DTlTlcID() As Guid
        Get
            Return Me._DTlTlcID
        End Get
        Set(ByVal value As Guid)
            Me._DTlTlcID = value
        End Set
    End Property
    'Tmtmc 「0130
    Private _DTmTmcID As Guid
    ''' <summary>
    ''' This is the m partner of DTlTlcID. Its label is written Tmtmc with a lowercase t, while the
    ''' name uses DTmTmcID.
    ''' </summary>
    Public Property DTmTmcID() As Guid
        Get
            Return Me._DTmTmcID
        End Get
        Set(ByVal value As Guid)
            Me._DTmTmcID = value
        End Set
    End Property
    'IlIlc 「0131
    Private _DIlIcID As Guid
    ''' <summary>
    ''' The name is DIlIcID while its label reads IlIlc, so the name drops a letter. Look this
    ''' member up or generate code for it by the declared name.
    ''' </summary>
    Public Property DIlIcID() As Guid
        Get
            Return Me._DIlIcID
        End Get
        Set(ByVal value As Guid)
            Me._DIlIcID = value
        End Set
    End Property
    'ImImc 「0132
    Private _DImIcID As Guid
    ''' <summary>
    ''' This has the same shortening as DIlIcID: the label reads ImImc and the name is DImIcID.
    ''' </summary>
    Public Property DImIcID() As Guid
        Get
            Return Me._DImIcID
        End Get
        Set(ByVal value As Guid)
            Me._DImIcID = value
        End Set
    End Property
    'AP McMm 「0133
    Private _DAPMcMmID As Guid
    ''' <summary>
    ''' The AP entries start here. DAPMcMmID, DAPOMfID and DAPTcTmID share the AP prefix, and
    ''' DHcHfID is declared between the second and third of them.
    ''' </summary>
    Public Property DAPMcMmID() As Guid
        Get
            Return Me._DAPMcMmID
        End Get
        Set(ByVal value As Guid)
            Me._DAPMcMmID = value
        End Set
    End Property
    'AP OMｆ 「0134
    Private _DAPOMfID As Guid
    ''' <summary>
    ''' The label uses a full-width ｆ in OMｆ, while the name uses an ASCII f. A search by label text
    ''' and a search by name give different results.
    ''' </summary>
    Public Property DAPOMfID() As Guid
        Get
            Return Me._DAPOMfID
        End Get
        Set(ByVal value As Guid)
            Me._DAPOMfID = value
        End Set
    End Property
    'Hcハｆ 「0135
    Private _DHcHfID As Guid
    ''' <summary>
    ''' This is stored apart from DHmHfID and DHlHfID, although all three names end in Hf.
    ''' </summary>
    Public Property DHcHfID() As Guid
        Get
            Return Me._DHcHfID
        End Get
        Set(ByVal value As Guid)
            Me._DHcHfID = value
        End Set
    End Property
    'APっｍ 「0136
    Private _DAPTcTmID As Guid
    ''' <summary>
    ''' The label text does not spell out the name. DAPTcTmID is the identifier to use in code.
    ''' </summary>
    Public Property DAPTcTmID() As Guid
        Get
            Return Me._DAPTcTmID
        End Get
        Set(ByVal value As Guid)
            Me._DAPTcTmID = value
        End Set
    End Property
    'Padd-1 「0137
    Private _DPoffsetID As Guid
    ''' <summary>
    ''' The label reads Padd-1 but the name is DPoffsetID. The two do not match, so rely on the
    ''' name.
    ''' </summary>
    Public Property DPoffsetID() As Guid
        Get
            Return Me._DPoffsetID
        End Get
        Set(ByVal value As Guid)
            Me._DPoffsetID = value
        End Set
    End Property
    'AHm 「0138
    Private _DAHmID As Guid
    ''' <summary>
    ''' This opens a run of ten A-prefixed entries, DAHmID to DAQmID. They come in m and l pairs for
    ''' H, I, M, T and Q.
    ''' </summary>
    Public Property DAHmID() As Guid
        Get
            Return Me._DAHmID
        End Get
        Set(ByVal value As Guid)
            Me._DAHmID = value
        End Set
    End Property
    'AHl 「0139
    Private _DAHlID As Guid
    ''' <summary>
    ''' This is the l partner of DAHmID. Each entry of the run is set separately.
    ''' </summary>
    Public Property DAHlID() As Guid
        Get
            Return Me._DAHlID
        End Get
        Set(ByVal value As Guid)
            Me._DAHlID = value
        End Set
    End Property
    'AIm 「0140
    Private _DAImID As Guid
    Public Property DAImID() As Guid
        Get
            Return Me._DAImID
        End Get
        Set(ByVal value As Guid)
            Me._DAImID = value
        End Set
    End Property
    'AIl 「0141
    Private _DAIlID As Guid
    Public Property DAIlID() As Guid
        Get
            Return Me._DAIlID
        End Get
        Set(ByVal value As Guid)
            Me._DAIlID = value
        End Set
    End Property
    'AMm 「0142
    Private _DAMmID As Guid
    ''' <summary>
    ''' This is DAMmID. DAMm2ID, labeled 0204 further down, is a separate second field with the same
    ''' stem and is not derived from this one.
    ''' </summary>
    Public Property DAMmID() As Guid
        Get
            Return Me._DAMmID
        End Get
        Set(ByVal value As Guid)
            Me._DAMmID = value
        End Set
    End Property
    'AMl 「0143
    Private _DAMlID As Guid
    ''' <summary>
    ''' This is DAMlID. Its second entry, DAMl2ID, is labeled 0208 and is likewise a field of its
    ''' own.
    ''' </summary>
    Public Property DAMlID() As Guid
        Get
            Return Me._DAMlID
        End Get
        Set(ByVal value As Guid)
            Me._DAMlID = value
        End Set
    End Property
    'ATm 「0144
    Private _DATmID As Guid
    ''' <summary>
    ''' This is DATmID. The separate end field DATmEndID is labeled 0205.
    ''' </summary>
    Public Property DATmID() As Guid
        Get
            Return Me._DATmID
        End Get
        Set(ByVal value As Guid)
            Me._DATmID = value
        End Set
    End Property
    'ATl 「0145
    Private _DATlID As Guid
    ''' <summary>
    ''' This is DATlID. Its end field DATlEndID is labeled 0209, and the two are set separately.
    ''' </summary>
    Public Property DATlID() As Guid
        Get
            Return Me._DATlID
        End Get
        Set(ByVal value As Guid)
            Me._DATlID = value
        End Set
    End Property
    'AQl 「0146
    Private _DAQlID As Guid
    ''' <summary>
    ''' The Q pair reverses the order: l is declared before m here, unlike the H, I, M and T pairs.
    ''' </summary>
    Public Property DAQlID() As Guid
        Get
            Return Me._DAQlID
        End Get
        Set(ByVal value As Guid)
            Me._DAQlID = value
        End Set
    End Property
    'AQm 「0147
    Private _DAQmID As Guid
    Public Property DAQmID() As Guid
        Get
            Return Me._DAQmID
        End Get
        Set(ByVal value As Guid)
            Me._DAQmID = value
        End Set
    End Property
    'HCp x,y 「0148
    Private _DCHMxyCPpID As Guid
    ''' <summary>
    ''' This starts the CPp/CPa pairs for the xy families. The numbered triples for the same
    ''' prefixes follow further down, from DCHMxy1ID on.
    ''' </summary>
    Public Property DCHMxyCPpID() As Guid
        Get
            Return Me._DCHMxyCPpID
        End Get
        Set(ByVal value As Guid)
            Me._DCHMxyCPpID = value
        End Set
    End Property
    'HCa x,y 「0149
    Private _DCHMxyCPaID As Guid
    ''' <summary>
    ''' This is the a-side of the HM pair. The triple for the same stem is DCHMxy1ID to DCHMxy3ID.
    ''' </summary>
    Public Property DCHMxyCPaID() As Guid
        Get
            Return Me._DCHMxyCPaID
        End Get
        Set(ByVal value As Guid)
            Me._DCHMxyCPaID = value
        End Set
    End Property
    '足幅 HcCp x,y 「0150
    Private _DCHlxyCPpID As Guid
    ''' <summary>
    ''' The stem is Hl in lowercase here, but the triple is spelled DCHLxy1ID to DCHLxy3ID. A
    ''' case-sensitive name search must use each spelling as declared.
    ''' </summary>
    Public Property DCHlxyCPpID() As Guid
        Get
            Return Me._DCHlxyCPpID
        End Get
        Set(ByVal value As Guid)
            Me._DCHlxyCPpID = value
        End Set
    End Property
    '足幅 HcCa x,y 「0151
    Private _DCHlxyCPaID As Guid
    ''' <summary>
    ''' This is the a-side of the Hl pair. Its label repeats the 足幅 prefix of the p-side entry.
    ''' </summary>
    Public Property DCHlxyCPaID() As Guid
        Get
            Return Me._DCHlxyCPaID
        End Get
        Set(ByVal value As Guid)
            Me._DCHlxyCPaID = value
        End Set
    End Property
    'AICp x,y 「0152
    Private _DCAmpxyCPpID As Guid
    ''' <summary>
    ''' The Amp stem starts here. Its label reads AICp, whose letters do not match the name.
    ''' </summary>
    Public Property DCAmpxyCPpID() As Guid
        Get
            Return Me._DCAmpxyCPpID
        End Get
        Set(ByVal value As Guid)
            Me._DCAmpxyCPpID = value
        End Set
    End Property
    'AICa x,y 「0153
    Private _DCAmpxyCPaID As Guid
    ''' <summary>
    ''' This is the a-side of the Amp pair. Its triple is DCAmpxy1ID to DCAmpxy3ID.
    ''' </summary>
    Public Property DCAmpxyCPaID() As Guid
        Get
            Return Me._DCAmpxyCPaID
        End Get
        Set(ByVal value As Guid)
            Me._DCAmpxyCPaID = value
        End Set
    End Property
    'AMcP x,y 「0154
    Private _DCAmaxyCPpID As Guid
    ''' <summary>
    ''' The Ama stem starts here, with the p-side entry.
    ''' </summary>
    Public Property DCAmaxyCPpID() As Guid
        Get
            Return Me._DCAmaxyCPpID
        End Get
        Set(ByVal value As Guid)
            Me._DCAmaxyCPpID = value
        End Set
    End Property
    'AMcCa x,y 「0155
    Private _DCAmaxyCpaID As Guid
    ''' <summary>
    ''' This is spelled DCAmaxyCpaID with a lowercase pa, unlike DCAmpxyCPaID. Visual Basic ignores
    ''' the case, but reflection by exact name or a serializer keyed on names must use Cpa.
    ''' </summary>
    Public Property DCAmaxyCpaID() As Guid
        Get
            Return Me._DCAmaxyCpaID
        End Get
        Set(ByVal value As Guid)
            Me._DCAmaxyCpaID = value
        End Set
    End Property
    'ATcp x,y 「0156
    Private _DCAlpxyCPpID As Guid
    ''' <summary>
    ''' The Alp stem starts here. The label begins ATcp, not Al.
    ''' </summary>
    Public Property DCAlpxyCPpID() As Guid
        Get
            Return Me._DCAlpxyCPpID
        End Get
        Set(ByVal value As Guid)
            Me._DCAlpxyCPpID = value
        End Set
    End Property
    'ATca x,y 「0157
    Private _DCAlpxyCPaID As Guid
    ''' <summary>
    ''' This is the a-side of the Alp pair, spelled CPa in capitals.
    ''' </summary>
    Public Property DCAlpxyCPaID() As Guid
        Get
            Return Me._DCAlpxyCPaID
        End Get
        Set(ByVal value As Guid)
            Me._DCAlpxyCPaID = value
        End Set
    End Property
    'ATlp x,y 「0158
    Private _DCAlaxyCPpID As Guid
    ''' <summary>
    ''' The Ala stem starts here with its p-side entry.
    ''' </summary>
    Public Property DCAlaxyCPpID() As Guid
        Get
            Return Me._DCAlaxyCPpID
        End Get
        Set(ByVal value As Guid)
            Me._DCAlaxyCPpID = value
        End Set
    End Property
    'ATlCa x,y 「0159
    Private _DCAlaxyCpaID As Guid
    ''' <summary>
    ''' This is also spelled Cpa in lowercase, like DCAmaxyCpaID. The other a-side entries in this
    ''' block use CPa.
    ''' </summary>
    Public Property DCAlaxyCpaID() As Guid
        Get
            Return Me._DCAlaxyCpaID
        End Get
        Set(ByVal value As Guid)
            Me._DCAlaxyCpaID = value
        End Set
    End Property
    'TmCp x,y 「0160
    Private _DCTmxyCPpID As Guid
    ''' <summary>
    ''' This is the Tm pair. Its triple is DCTmxy1ID to DCTmxy3ID.
    ''' </summary>
    Public Property DCTmxyCPpID() As Guid
        Get
            Return Me._DCTmxyCPpID
        End Get
        Set(ByVal value As Guid)
            Me._DCTmxyCPpID = value
        End Set
    End Property
    'TmCa x,y 「0161
    Private _DCTmxyCPaID As Guid
    Public Property DCTmxyCPaID() As Guid
        Get
            Return Me._DCTmxyCPaID
        End Get
        Set(ByVal value As Guid)
            Me._DCTmxyCPaID = value
        End Set
    End Property
    'TlCp x,y 「0162
    Private _DCTlxyCPpID As Guid
    ''' <summary>
    ''' This is the Tl pair, declared after Tm. The triples below keep that order.
    ''' </summary>
    Public Property DCTlxyCPpID() As Guid
        Get
            Return Me._DCTlxyCPpID
        End Get
        Set(ByVal value As Guid)
            Me._DCTlxyCPpID = value
        End Set
    End Property
    'TlCa x,y 「0163
    Private _DCTlxyCPaID As Guid
    Public Property DCTlxyCPaID() As Guid
        Get
            Return Me._DCTlxyCPaID
        End Get
        Set(ByVal value As Guid)
            Me._DCTlxyCPaID = value
        End Set
    End Property
    'TMcp 「0164
    Private _DCTmaxyCPpID As Guid
    ''' <summary>
    ''' The Tma stem's label TMcp drops the x,y suffix that the earlier labels carry, although the
    ''' name keeps xy.
    ''' </summary>
    Public Property DCTmaxyCPpID() As Guid
        Get
            Return Me._DCTmaxyCPpID
        End Get
        Set(ByVal value As Guid)
            Me._DCTmaxyCPpID = value
        End Set
    End Property
    'TMca 「0165
    Private _DCTmaxyCPaID As Guid
    Public Property DCTmaxyCPaID() As Guid
        Get
            Return Me._DCTmaxyCPaID
        End Get
        Set(ByVal value As Guid)
            Me._DCTmaxyCPaID = value
        End Set
    End Property
    'TLcp 「0166
    Private _DCTlaxyCPpID As Guid
    ''' <summary>
    ''' The Tla stem is the last pair before the triples begin.
    ''' </summary>
    Public Property DCTlaxyCPpID() As Guid
        Get
            Return Me._DCTlaxyCPpID
        End Get
        Set(ByVal value As Guid)
            Me._DCTlaxyCPpID = value
        End Set
    End Property
    'TLca 「0167
    Private _DCTlaxyCPaID As Guid
    Public Property DCTlaxyCPaID() As Guid
        Get
            Return Me._DCTlaxyCPaID
        End Get
        Set(ByVal value As Guid)
            Me._DCTlaxyCPaID = value
        End Set
    End Property
    'Hcxy1 「0168
    Private _DCHMxy1ID As Guid
    ''' <summary>
    ''' This starts the numbered triples that go with the CPp/CPa pairs above. A family is split
    ''' across two places in the file, so look for its members by prefix.
    ''' </summary>
    Public Property DCHMxy1ID() As Guid
        Get
            Return Me._DCHMxy1ID
        End Get
        Set(ByVal value As Guid)
            Me._DCHMxy1ID = value
        End Set
    End Property
    'Hcxy2 「0169
    Private _DCHMxy2ID As Guid
    ''' <summary>
    ''' This is the second member of the HM triple. It is set independently of DCHMxyCPpID and
    ''' DCHMxyCPaID.
    ''' </summary>
    Public Property DCHMxy2ID() As Guid
        Get
            Return Me._DCHMxy2ID
        End Get
        Set(ByVal value As Guid)
            Me._DCHMxy2ID = value
        End Set
    End Property
    'Hcxy3 「0170
    Private _DCHMxy3ID As Guid
    Public Property DCHMxy3ID() As Guid
        Get
            Return Me._DCHMxy3ID
        End Get
        Set(ByVal value As Guid)
            Me._DCHMxy3ID = value
        End Set
    End Property
    'HcCpxy1 「0171
    Private _DCHLxy1ID As Guid
    ''' <summary>
    ''' This triple spells its stem HL in capitals and matches the pair DCHlxyCPpID only when case
    ''' is ignored.
    ''' </summary>
    Public Property DCHLxy1ID() As Guid
        Get
            Return Me._DCHLxy1ID
        End Get
        Set(ByVal value As Guid)
            Me._DCHLxy1ID = value
        End Set
    End Property
    'HcCpxy2 「0172
    Private _DCHLxy2ID As Guid
    Public Property DCHLxy2ID() As Guid
        Get
            Return Me._DCHLxy2ID
        End Get
        Set(ByVal value As Guid)
            Me._DCHLxy2ID = value
        End Set
    End Property
    'HcCpxy3 「0173
    Private _DCHLxy3ID As Guid
    Public Property DCHLxy3ID() As Guid
        Get
            Return Me._DCHLxy3ID
        End Get
        Set(ByVal value As Guid)
            Me._DCHLxy3ID = value
        End Set
    End Property
    'AICpxy1 「0174
    Private _DCAmpxy1ID As Guid
    ''' <summary>
    ''' The Amp triple starts here. Its labels keep the AICp text of the pair.
    ''' </summary>
    Public Property DCAmpxy1ID() As Guid
        Get
            Return Me._DCAmpxy1ID
        End Get
        Set(ByVal value As Guid)
            Me._DCAmpxy1ID = value
        End Set
    End Property
    'AICpxy2 「0175
    Private _DCAmpxy2ID As Guid
    Public Property DCAmpxy2ID() As Guid
        Get
            Return Me._DCAmpxy2ID
        End Get
        Set(ByVal value As Guid)
            Me._DCAmpxy2ID = value
        End Set
    End Property
    'AICpxy3 「0176
    Private _DCAmpxy3ID As Guid
    Public Property DCAmpxy3ID() As Guid
        Get
            Return Me._DCAmpxy3ID
        End Get
        Set(ByVal value As Guid)
            Me._DCAmpxy3ID = value
        End Set
    End Property
    'AMcPxy1 「0177
    Private _DCAmaxy1ID As Guid
    ''' <summary>
    ''' The Ama triple starts here, in the same stem order as the pairs above: HM, Hl, Amp, Ama,
    ''' Alp, Ala, Tm, Tl, Tma, Tla.
    ''' </summary>
    Public Property DCAmaxy1ID() As Guid
        Get
            Return Me._DCAmaxy1ID
        End Get
        Set(ByVal value As Guid)
            Me._DCAmaxy1ID = value
        End Set
    End Property
    'AMcPxy2 「0178
    Private _DCAmaxy2ID As Guid
    Public Property DCAmaxy2ID() As Guid
        Get
            Return Me._DCAmaxy2ID
        End Get
        Set(ByVal value As Guid)
            Me._DCAmaxy2ID = value
        End Set
    End Property
    'AMcPxy3 「0179
    Private _DCAmaxy3ID As Guid
    Public Property DCAmaxy3ID() As Guid
        Get
            Return Me._DCAmaxy3ID
        End Get
        Set(ByVal value As Guid)
            Me._DCAmaxy3ID = value
        End Set
    End Property
    'ATcpxy1 「0180
    Private _DCAlpxy1ID As Guid
    ''' <summary>
    ''' The Alp triple starts here. Its labels read ATcpxy with digits 1 to 3.
    ''' </summary>
    Public Property DCAlpxy1ID() As Guid
        Get
            Return Me._DCAlpxy1ID
        End Get
        Set(ByVal value As Guid)
            Me._DCAlpxy1ID = value
        End Set
    End Property
    'ATcpxy2 「0181
    Private _DCAlpxy2ID As Guid
    Public Property DCAlpxy2ID() As Guid
        Get
            Return Me._DCAlpxy2ID
        End Get
        Set(ByVal value As Guid)
            Me._DCAlpxy2ID = value
        End Set
    End Property
    'ATcpxy3 「0182
    Private _DCAlpxy3ID As Guid
    Public Property DCAlpxy3ID() As Guid
        Get
            Return Me._DCAlpxy3ID
        End Get
        Set(ByVal value As Guid)
            Me._DCAlpxy3ID = value
        End Set
    End Property
    'ATlcpxy1 「0183
    Private _DCAlaxy1ID As Guid
    ''' <summary>
    ''' The comment text ATlcpxy1 repeats on the next two properties. The digit 1, 2 or 3 in the
    ''' name is what distinguishes the three.
    ''' </summary>
    Public Property DCAlaxy1ID() As Guid
        Get
            Return Me._DCAlaxy1ID
        End Get
        Set(ByVal value As Guid)
            Me._DCAlaxy1ID = value
        End Set
    End Property
    'ATlcpxy1 「0184
    Private _DCAlaxy2ID As Guid
    ''' <summary>
    ''' The label repeats ATlcpxy1 even though this is the second member. The name carries 2.
    ''' </summary>
    Public Property DCAlaxy2ID() As Guid
        Get
            Return Me._DCAlaxy2ID
        End Get
        Set(ByVal value As Guid)
            Me._DCAlaxy2ID = value
        End Set
    End Property
    'ATlcpxy1 「0185
    Private _DCAlaxy3ID As Guid
    Public Property DCAlaxy3ID() As Guid
        Get
            Return Me._DCAlaxy3ID
        End Get
        Set(ByVal value As Guid)
            Me._DCAlaxy3ID = value
        End Set
    End Property
    'Tmxy1 「0186
    Private _DCTmxy1ID As Guid
    ''' <summary>
    ''' The Tm triple starts here. Its names use Tm without the a found in the Tma triple further
    ''' on.
    ''' </summary>
    Public Property DCTmxy1ID() As Guid
        Get
            Return Me._DCTmxy1ID
        End Get
        Set(ByVal value As Guid)
            Me._DCTmxy1ID = value
        End Set
    End Property
    'Tmxy2 「0187
    Private _DCTmxy2ID As Guid
    Public Property DCTmxy2ID() As Guid
        Get
            Return Me._DCTmxy2ID
        End Get
        Set(ByVal value As Guid)
            Me._DCTmxy2ID = value
        End Set
    End Property
    'Tmxy3 「0188
    Private _DCTmxy3ID As Guid
    Public Property DCTmxy3ID() As Guid
        Get
            Return Me._DCTmxy3ID
        End Get
        Set(ByVal value As Guid)
            Me._DCTmxy3ID = value
        End Set
    End Property
    'Tlxy1 「0189
    Private _DCTlxy1ID As Guid
    ''' <summary>
    ''' The Tl triple starts here, followed by the Tma and Tla triples.
    ''' </summary>
    Public Property DCTlxy1ID() As Guid
        Get
            Return Me._DCTlxy1ID
        End Get
        Set(ByVal value As Guid)
            Me._DCTlxy1ID = value
        End Set
    End Property
    'Tlxy2 「0190
    Private _DCTlxy2ID As Guid
    Public Property DCTlxy2ID() As Guid
        Get
            Return Me._DCTlxy2ID
        End Get
        Set(ByVal value As Guid)
            Me._DCTlxy2ID = value
        End Set
    End Property
    'Tlxy3 「0191
    Private _DCTlxy3ID As Guid
    Public Property DCTlxy3ID() As Guid
        Get
            Return Me._DCTlxy3ID
        End Get
        Set(ByVal value As Guid)
            Me._DCTlxy3ID = value
        End Set
    End Property
    'TMcpxy1 「0192
    Private _DCTmaxy1ID As Guid
    ''' <summary>
    ''' The Tma triple starts here. DCTmaxy1ID and DCTmxy1ID differ by one letter, so a typo can
    ''' silently pick the other field.
    ''' </summary>
    Public Property DCTmaxy1ID() As Guid
        Get
            Return Me._DCTmaxy1ID
        End Get
        Set(ByVal value As Guid)
            Me._DCTmaxy1ID = value
        End Set
    End Property
    'TMcpxy2 「0193
    Private _DCTmaxy2ID As Guid
    Public Property DCTmaxy2ID() As Guid
        Get
            Return Me._DCTmaxy2ID
        End Get
        Set(ByVal value As Guid)
            Me._DCTmaxy2ID = value
        End Set
    End Property
    'TMcpxy3 「0194
    Private _DCTmaxy3ID As Guid
    Public Property DCTmaxy3ID() As Guid
        Get
            Return Me._DCTmaxy3ID
        End Get
        Set(ByVal value As Guid)
            Me._DCTmaxy3ID = value
        End Set
    End Property
    'TLcpxy1 「0195
    Private _DCTlaxy1ID As Guid
    ''' <summary>
    ''' The Tla triple is the last of the ten. DCTlaxy3ID closes the stem-by-stem block.
    ''' </summary>
    Public Property DCTlaxy1ID() As Guid
        Get
            Return Me._DCTlaxy1ID
        End Get
        Set(ByVal value As Guid)
            Me._DCTlaxy1ID = value
        End Set
    End Property
    'TLcpxy2 「0196
    Private _DCTlaxy2ID As Guid
    Public Property DCTlaxy2ID() As Guid
        Get
            Return Me._DCTlaxy2ID
        End Get
        Set(ByVal value As Guid)
            Me._DCTlaxy2ID = value
        End Set
    End Property
    'TLcpxy3 「0197
    Private _DCTlaxy3ID As Guid
    Public Property DCTlaxy3ID() As Guid
        Get
            Return Me._DCTlaxy3ID
        End Get
        Set(ByVal value As Guid)
            Me._DCTlaxy3ID = value
        End Set
    End Property

    'つま先前側コーナーX(フレア時)「0198
    Private _DTmxyCornerXID As Guid
    ''' <summary>
    ''' The X and Y corners are stored as two separate identifiers, so moving one does not touch the
    ''' other.
    ''' </summary>
    Public Property DTmxyCornerXID() As Guid
        Get
            Return Me._DTmxyCornerXID
        End Get
        Set(ByVal value As Guid)
            Me._DTmxyCornerXID = value
        End Set
    End Property
    'つま先前側コーナーY(フレア時)「0199
    Private _DTmxyCornerYID As Guid
    ''' <summary>
    ''' This is the Y partner of DTmxyCornerXID. Both labels mark the flare case.
    ''' </summary>
    Public Property DTmxyCornerYID() As Guid
        Get
            Return Me._DTmxyCornerYID
        End Get
        Set(ByVal value As Guid)
            Me._DTmxyCornerYID = value
        End Set
    End Property
    'つま先後側コーナーX「0200
    Private _DTlxyCornerXID As Guid
    ''' <summary>
    ''' These are separate X and Y identifiers, like the front corner pair above.
    ''' </summary>
    Public Property DTlxyCornerXID() As Guid
        Get
            Return Me._DTlxyCornerXID
        End Get
        Set(ByVal value As Guid)
            Me._DTlxyCornerXID = value
        End Set
    End Property
    'つま先後側コーナーY「0201
    Private _DTlxyCornerYID As Guid
    ''' <summary>
    ''' This is the Y of the rear corner pair. Its label has no flare note, unlike the front pair.
    ''' </summary>
    Public Property DTlxyCornerYID() As Guid
        Get
            Return Me._DTlxyCornerYID
        End Get
        Set(ByVal value As Guid)
            Me._DTlxyCornerYID = value
        End Set
    End Property
    '内側コーナーでの円弧半径「0202
    Private _DMmxyArcRadID As Guid
    ''' <summary>
    ''' Labels 0202 to 0205 and 0206 to 0209 mirror each other: an arc radius, a corner fillet
    ''' radius, a second A entry and an end entry. This inner arc radius pairs with DMlxyArcRadID,
    ''' four members later.
    ''' </summary>
    Public Property DMmxyArcRadID() As Guid
        Get
            Return Me._DMmxyArcRadID
        End Get
        Set(ByVal value As Guid)
            Me._DMmxyArcRadID = value
        End Set
    End Property
    'つま先前側コーナーでの角丸半径(フレア時)「0203
    Private _DTmxyCornerFilletRadID As Guid
    ''' <summary>
    ''' This is the front corner fillet radius for the flare case. The rear one,
    ''' DTlxyCornerFilletRadID, sits at the same place in the mirrored group.
    ''' </summary>
    Public Property DTmxyCornerFilletRadID() As Guid
        Get
            Return Me._DTmxyCornerFilletRadID
        End Get
        Set(ByVal value As Guid)
            Me._DTmxyCornerFilletRadID = value
        End Set
    End Property
    'Am-2 「0204
    Private _DAMm2ID As Guid
    ''' <summary>
    ''' The label reads Am-2 and the name is DAMm2ID. It is a second entry of the DAMmID stem and is
    ''' independent of it.
    ''' </summary>
    Public Property DAMm2ID() As Guid
        Get
            Return Me._DAMm2ID
        End Get
        Set(ByVal value As Guid)
            Me._DAMm2ID = value
        End Set
    End Property
    'ATm-End「0205
    Private _DATmEndID As Guid
    ''' <summary>
    ''' This is the end entry for ATm. It is independent of DATmID and set on its own.
    ''' </summary>
    Public Property DATmEndID() As Guid
        Get
            Return Me._DATmEndID
        End Get
        Set(ByVal value As Guid)
            Me._DATmEndID = value
        End Set
    End Property
    '外側コーナーでの円弧半径「0206
    Private _DMlxyArcRadID As Guid
    ''' <summary>
    ''' This opens the mirrored outer group. It is the counterpart of DMmxyArcRadID.
    ''' </summary>
    Public Property DMlxyArcRadID() As Guid
        Get
            Return Me._DMlxyArcRadID
        End Get
        Set(ByVal value As Guid)
            Me._DMlxyArcRadID = value
        End Set
    End Property
    'つま先後側コーナーでの角丸半径「0207
    Private _DTlxyCornerFilletRadID As Guid
    ''' <summary>
    ''' This is the rear corner fillet radius. It sits in the same slot as DTmxyCornerFilletRadID in
    ''' the other group.
    ''' </summary>
    Public Property DTlxyCornerFilletRadID() As Guid
        Get
            Return Me._DTlxyCornerFilletRadID
        End Get
        Set(ByVal value As Guid)
            Me._DTlxyCornerFilletRadID = value
        End Set
    End Property
    '「0208 Al-2
    Private _DAMl2ID As Guid
    ''' <summary>
    ''' The label puts the code before the text, as 「0208 Al-2, and the name is DAMl2ID.
    ''' </summary>
    Public Property DAMl2ID() As Guid
        Get
            Return Me._DAMl2ID
        End Get
        Set(ByVal value As Guid)
            Me._DAMl2ID = value
        End Set
    End Property
    'ATl-End「0209
    Private _DATlEndID As Guid
    ''' <summary>
    ''' This closes the mirrored group. It is the end entry for ATl, separate from DATlID.
    ''' </summary>
    Public Property DATlEndID() As Guid
        Get
            Return Me._DATlEndID
        End Get
        Set(ByVal value As Guid)
            Me._DATlEndID = value
        End Set
    End Property
    'CLTWmCornerX 「0210
    Private _DCLTWmCornerXID As Guid
    ''' <summary>
    ''' The CLTW corners are stored as separate X and Y identifiers for each side, four in all.
    ''' </summary>
    Public Property DCLTWmCornerXID() As Guid
        Get
            Return Me._DCLTWmCornerXID
        End Get
        Set(ByVal value As Guid)
            Me._DCLTWmCornerXID = value
        End Set
    End Property
    'CLTWmCornerY 「0211
    Private _DCLTWmCornerYID As Guid
    ''' <summary>
    ''' This is the Y of the m-side CLTW corner. It is written independently of the X entry.
    ''' </summary>
    Public Property DCLTWmCornerYID() As Guid
        Get
            Return Me._DCLTWmCornerYID
        End Get
        Set(ByVal value As Guid)
            Me._DCLTWmCornerYID = value
        End Set
    End Property
    'CLTWlCornerX 「0212
    Private _DCLTWlCornerXID As Guid
    ''' <summary>
    ''' The l-side CLTW corner starts here with its X entry.
    ''' </summary>
    Public Property DCLTWlCornerXID() As Guid
        Get
            Return Me._DCLTWlCornerXID
        End Get
        Set(ByVal value As Guid)
            Me._DCLTWlCornerXID = value
        End Set
    End Property
    'CLTWlCornerY 「0213
    Private _DCLTWlCornerYID As Guid
    Public Property DCLTWlCornerYID() As Guid
        Get
            Return Me._DCLTWlCornerYID
        End Get
        Set(ByVal value As Guid)
            Me._DCLTWlCornerYID = value
        End Set
    End Property
    '「0214
    Private _DTmaxyArcCurveRadID As Guid
    ''' <summary>
    ''' The label holds only the code 0214, with no text. The name DTmaxyArcCurveRadID is the only
    ''' description.
    ''' </summary>
    Public Property DTmaxyArcCurveRadID() As Guid
        Get
            Return Me._DTmaxyArcCurveRadID
        End Get
        Set(ByVal value As Guid)
            Me._DTmaxyArcCurveRadID = value
        End Set
    End Property
    'CLTWPointedToeRad 「0215
    Private _DCLTWPointedToeRadID As Guid
    ''' <summary>
    ''' This is the pointed toe radius, one of three CLTW radius entries along with the square toe
    ''' medial and lateral ones. Nothing here picks one of the three over the others.
    ''' </summary>
    Public Property DCLTWPointedToeRadID() As Guid
        Get
            Return Me._DCLTWPointedToeRadID
        End Get
        Set(ByVal value As Guid)
            Me._DCLTWPointedToeRadID = value
        End Set
    End Property
    'CLTWSquareToeMedialRadID 「0216
    Private _DCLTWSquareToeMedialRadID As Guid
    ''' <summary>
    ''' Its label includes the ID suffix in the text, unlike most labels in this class.
    ''' </summary>
    Public Property DCLTWSquareToeMedialRadID() As Guid
        Get
            Return Me._DCLTWSquareToeMedialRadID
        End Get
        Set(ByVal value As Guid)
            Me._DCLTWSquareToeMedialRadID = value
        End Set
    End Property
    'CLTWSquareToeLateralRad 「0217
    Private _DCLTWSquareToeLateralRadID As Guid
    ''' <summary>
    ''' This is the lateral square toe radius. It is set separately from the medial one.
    ''' </summary>
    Public Property DCLTWSquareToeLateralRadID() As Guid
        Get
            Return Me._DCLTWSquareToeLateralRadID
        End Get
        Set(ByVal value As Guid)
            Me._DCLTWSquareToeLateralRadID = value
        End Set
    End Property
    'ラスト上面スイング角度（トップライン曲線にて）「0218
    Private _DLastTopSwingAngleID As Guid
    ''' <summary>
    ''' This is the swing angle of the last top, taken at the topline curve per its label. It is an
    ''' angle entry stored as a Guid.
    ''' </summary>
    Public Property DLastTopSwingAngleID() As Guid
        Get
            Return Me._DLastTopSwingAngleID
        End Get
        Set(ByVal value As Guid)
            Me._DLastTopSwingAngleID = value
        End Set
    End Property
    'ラスト上面長さ 「0219
    Private _DLastTopLengthID As Guid
    ''' <summary>
    ''' This is the last top length. DLastTopGirthID and DLastTopWidthID are separate fields.
    ''' </summary>
    Public Property DLastTopLengthID() As Guid
        Get
            Return Me._DLastTopLengthID
        End Get
        Set(ByVal value As Guid)
            Me._DLastTopLengthID = value
        End Set
    End Property
    'IP側面背屈角「0220
    Private _DDorsalAngleAtIPID As Guid
    ''' <summary>
    ''' This is the dorsal angle at IP according to its label. It stands alone in this class.
    ''' </summary>
    Public Property DDorsalAngleAtIPID() As Guid
        Get
            Return Me._DDorsalAngleAtIPID
        End Get
        Set(ByVal value As Guid)
            Me._DDorsalAngleAtIPID = value
        End Set
    End Property
    '外側トウウォール出口の下部角度「0221
    Private _DToeWallCurveExitAngleVlID As Guid
    ''' <summary>
    ''' The four toe-wall exit angles (lateral and medial, each lower and horizontal) are
    ''' independent fields. Nothing here links one side to the other.
    ''' </summary>
    Public Property DToeWallCurveExitAngleVlID() As Guid
        Get
            Return Me._DToeWallCurveExitAngleVlID
        End Get
        Set(ByVal value As Guid)
            Me._DToeWallCurveExitAngleVlID = value
        End Set
    End Property
    '外側トウウォール出口の水平角度「0222
    Private _DToeWallCurveExitAngleHlID As Guid
    ''' <summary>
    ''' This is the horizontal angle on the lateral side. It pairs by label with the lower angle
    ''' above.
    ''' </summary>
    Public Property DToeWallCurveExitAngleHlID() As Guid
        Get
            Return Me._DToeWallCurveExitAngleHlID
        End Get
        Set(ByVal value As Guid)
            Me._DToeWallCurveExitAngleHlID = value
        End Set
    End Property
    '内側トウウォール出口の下部角度「0223
    Private _DToeWallCurveExitAngleVmID As Guid
    ''' <summary>
    ''' The medial pair starts here with the lower angle. It mirrors the lateral entries in order.
    ''' </summary>
    Public Property DToeWallCurveExitAngleVmID() As Guid
        Get
            Return Me._DToeWallCurveExitAngleVmID
        End Get
        Set(ByVal value As Guid)
            Me._DToeWallCurveExitAngleVmID = value
        End Set
    End Property
    '内側トウウォール出口の水平角度「0224
    Private _DToeWallCurveExitAngleHmID As Guid
    Public Property DToeWallCurveExitAngleHmID() As Guid
        Get
            Return Me._DToeWallCurveExitAngleHmID
        End Get
        Set(ByVal value As Guid)
            Me._DToeWallCurveExitAngleHmID = value
        End Set
    End Property
    'LastTopOffset 「0225
    Private _DLastTopOffsetID As Guid
    ''' <summary>
    ''' The LastTop offset group starts here. The three members after it have labels with a code but
    ''' no text.
    ''' </summary>
    Public Property DLastTopOffsetID() As Guid
        Get
            Return Me._DLastTopOffsetID
        End Get
        Set(ByVal value As Guid)
            Me._DLastTopOffsetID = value
        End Set
    End Property
    '「0226
    Private _DLastTopWidthID As Guid
    ''' <summary>
    ''' The label gives only 0226. The name is the only description of this entry.
    ''' </summary>
    Public Property DLastTopWidthID() As Guid
        Get
            Return Me._DLastTopWidthID
        End Get
        Set(ByVal value As Guid)
            Me._DLastTopWidthID = value
        End Set
    End Property
    '「0227
    Private _DLastTopTransitionRatioID As Guid
    ''' <summary>
    ''' The label gives only 0227. The stored value is the identifier of an annotation, not a ratio
    ''' value.
    ''' </summary>
    Public Property DLastTopTransitionRatioID() As Guid
        Get
            Return Me._DLastTopTransitionRatioID
        End Get
        Set(ByVal value As Guid)
            Me._DLastTopTransitionRatioID = value
        End Set
    End Property
    '「0228
    Private _DLastTopLateralOffsetID As Guid
    ''' <summary>
    ''' The label gives only 0228. It is separate from DLastTopOffsetID despite the shared stem.
    ''' </summary>
    Public Property DLastTopLateralOffsetID() As Guid
        Get
            Return Me._DLastTopLateralOffsetID
        End Get
        Set(ByVal value As Guid)
            Me._DLastTopLateralOffsetID = value
        End Set
    End Property
    'CLTCmpCPp 「0229
    Private _DCLTCmpCPpID As Guid
    ''' <summary>
    ''' The CLTC set has the same pair-then-triple layout as the CAST set. Both have m and l sides,
    ''' each with p and a variants.
    ''' </summary>
    Public Property DCLTCmpCPpID() As Guid
        Get
            Return Me._DCLTCmpCPpID
        End Get
        Set(ByVal value As Guid)
            Me._DCLTCmpCPpID = value
        End Set
    End Property
    'CLTCmpCPa 「0230
    Private _DCLTCmpCPaID As Guid
    ''' <summary>
    ''' This is the a-side of the CLTC mp pair. The pairs run mp, ma, lp, la.
    ''' </summary>
    Public Property DCLTCmpCPaID() As Guid
        Get
            Return Me._DCLTCmpCPaID
        End Get
        Set(ByVal value As Guid)
            Me._DCLTCmpCPaID = value
        End Set
    End Property
    'CLTCmaCPp 「0231
    Private _DCLTCmaCPpID As Guid
    Public Property DCLTCmaCPpID() As Guid
        Get
            Return Me._DCLTCmaCPpID
        End Get
        Set(ByVal value As Guid)
            Me._DCLTCmaCPpID = value
        End Set
    End Property
    'CLTCmaCPa 「0232
    Private _DCLTCmaCPaID As Guid
    Public Property DCLTCmaCPaID() As Guid
        Get
            Return Me._DCLTCmaCPaID
        End Get
        Set(ByVal value As Guid)
            Me._DCLTCmaCPaID = value
        End Set
    End Property
    'CLTClpCPp 「0233
    Private _DCLTClpCPpID As Guid
    ''' <summary>
    ''' The CLTC l side starts here, after both m pairs.
    ''' </summary>
    Public Property DCLTClpCPpID() As Guid
        Get
            Return Me._DCLTClpCPpID
        End Get
        Set(ByVal value As Guid)
            Me._DCLTClpCPpID = value
        End Set
    End Property
    'CLTClpCPa 「0234
    Private _DCLTClpCPaID As Guid
    Public Property DCLTClpCPaID() As Guid
        Get
            Return Me._DCLTClpCPaID
        End Get
        Set(ByVal value As Guid)
            Me._DCLTClpCPaID = value
        End Set
    End Property
    'CLTClaCPp 「0235
    Private _DCLTClaCPpID As Guid
    Public Property DCLTClaCPpID() As Guid
        Get
            Return Me._DCLTClaCPpID
        End Get
        Set(ByVal value As Guid)
            Me._DCLTClaCPpID = value
        End Set
    End Property
    'CLTClaCPa 「0236
    Private _DCLTClaCPaID As Guid
    Public Property DCLTClaCPaID() As Guid
        Get
            Return Me._DCLTClaCPaID
        End Get
        Set(ByVal value As Guid)
            Me._DCLTClaCPaID = value
        End Set
    End Property
    'CLTCmp1 「0237
    Private _DCLTCmp1ID As Guid
    ''' <summary>
    ''' The numbered members follow the same mp, ma, lp, la order as the pairs above, three each and
    ''' twelve in all.
    ''' </summary>
    Public Property DCLTCmp1ID() As Guid
        Get
            Return Me._DCLTCmp1ID
        End Get
        Set(ByVal value As Guid)
            Me._DCLTCmp1ID = value
        End Set
    End Property
    'CLTCmp2 「0238
    Private _DCLTCmp2ID As Guid
    Public Property DCLTCmp2ID() As Guid
        Get
            Return Me._DCLTCmp2ID
        End Get
        Set(ByVal value As Guid)
            Me._DCLTCmp2ID = value
        End Set
    End Property
    'CLTCmp3 「0239
    Private _DCLTCmp3ID As Guid
    Public Property DCLTCmp3ID() As Guid
        Get
            Return Me._DCLTCmp3ID
        End Get
        Set(ByVal value As Guid)
            Me._DCLTCmp3ID = value
        End Set
    End Property
    'CLTCma1 「0240
    Private _DCLTCma1ID As Guid
    Public Property DCLTCma1ID() As Guid
        Get
            Return Me._DCLTCma1ID
        End Get
        Set(ByVal value As Guid)
            Me._DCLTCma1ID = value
        End Set
    End Property
    'CLTCma2 「0241
    Private _DCLTCma2ID As Guid
    Public Property DCLTCma2ID() As Guid
        Get
            Return Me._DCLTCma2ID
        End Get
        Set(ByVal value As Guid)
            Me._DCLTCma2ID = value
        End Set
    End Property
    'CLTCma3 「0242
    Private _DCLTCma3ID As Guid
    Public Property DCLTCma3ID() As Guid
        Get
            Return Me._DCLTCma3ID
        End Get
        Set(ByVal value As Guid)
            Me._DCLTCma3ID = value
        End Set
    End Property
    'CLTClp1 「0243
    Private _DCLTClp1ID As Guid
    ''' <summary>
    ''' The lp triple starts here and mirrors DCLTCmp1ID to DCLTCmp3ID on the l side.
    ''' </summary>
    Public Property DCLTClp1ID() As Guid
        Get
            Return Me._DCLTClp1ID
        End Get
        Set(ByVal value As Guid)
            Me._DCLTClp1ID = value
        End Set
    End Property
    'CLTClp2 「0244
    Private _DCLTClp2ID As Guid
    Public Property DCLTClp2ID() As Guid
        Get
            Return Me._DCLTClp2ID
        End Get
        Set(ByVal value As Guid)
            Me._DCLTClp2ID = value
        End Set
    End Property
    'CLTClp3 「0245
    Private _DCLTClp3ID As Guid
    Public Property DCLTClp3ID() As Guid
        Get
            Return Me._DCLTClp3ID
        End Get
        Set(ByVal value As Guid)
            Me._DCLTClp3ID = value
        End Set
    End Property
    'CLTCla1 「0246
    Private _DCLTCla1ID As Guid
    ''' <summary>
    ''' The la triple starts here and closes the CLTC block with DCLTCla3ID.
    ''' </summary>
    Public Property DCLTCla1ID() As Guid
        Get
            Return Me._DCLTCla1ID
        End Get
        Set(ByVal value As Guid)
            Me._DCLTCla1ID = value
        End Set
    End Property
    'CLTCla2 「0247
    Private _DCLTCla2ID As Guid
    Public Property DCLTCla2ID() As Guid
        Get
            Return Me._DCLTCla2ID
        End Get
        Set(ByVal value As Guid)
            Me._DCLTCla2ID = value
        End Set
    End Property
    'CLTCla3 「0248
    Private _DCLTCla3ID As Guid
    Public Property DCLTCla3ID() As Guid
        Get
            Return Me._DCLTCla3ID
        End Get
        Set(ByVal value As Guid)
            Me._DCLTCla3ID = value
        End Set
    End Property

    'CASTCmpCPp 「0249
    Private _DCASTCmpCPpID As Guid
    ''' <summary>
    ''' The CAST set mirrors the CLTC set member for member, from CPp/CPa through the numbered
    ''' triples. Changes to one layout usually need the same change in the other.
    ''' </summary>
    Public Property DCASTCmpCPpID() As Guid
        Get
            Return Me._DCASTCmpCPpID
        End Get
        Set(ByVal value As Guid)
            Me._DCASTCmpCPpID = value
        End Set
    End Property
    'CASTCmpCPa 「0250
    Private _DCASTCmpCPaID As Guid
    ''' <summary>
    ''' This is the CAST mp a-side. Its label 0250 is 0230 for the CLTC mp a-side plus 20, and that
    ''' offset holds for every member of the two sets.
    ''' </summary>
    Public Property DCASTCmpCPaID() As Guid
        Get
            Return Me._DCASTCmpCPaID
        End Get
        Set(ByVal value As Guid)
            Me._DCASTCmpCPaID = value
        End Set
    End Property
    'CASTCmaCPp 「0251
    Private _DCASTCmaCPpID As Guid
    Public Property DCASTCmaCPpID() As Guid
        Get
            Return Me._DCASTCmaCPpID
        End Get
        Set(ByVal value As Guid)
            Me._DCASTCmaCPpID = value
        End Set
    End Property
    'CASTCmaCPa 「0252
    Private _DCASTCmaCPaID As Guid
    Public Property DCASTCmaCPaID() As Guid
        Get
            Return Me._DCASTCmaCPaID
        End Get
        Set(ByVal value As Guid)
            Me._DCASTCmaCPaID = value
        End Set
    End Property
    'CASTClpCPp 「0253
    Private _DCASTClpCPpID As Guid
    Public Property DCASTClpCPpID() As Guid
        Get
            Return Me._DCASTClpCPpID
        End Get
        Set(ByVal value As Guid)
            Me._DCASTClpCPpID = value
        End Set
    End Property
    'CASTClpCPa 「0254
    Private _DCASTClpCPaID As Guid
    Public Property DCASTClpCPaID() As Guid
        Get
            Return Me._DCASTClpCPaID
        End Get
        Set(ByVal value As Guid)
            Me._DCASTClpCPaID = value
        End Set
    End Property
    'CASTClaCPp 「0255
    Private _DCASTClaCPpID As Guid
    Public Property DCASTClaCPpID() As Guid
        Get
            Return Me._DCASTClaCPpID
        End Get
        Set(ByVal value As Guid)
            Me._DCASTClaCPpID = value
        End Set
    End Property
    'CASTClaCPa 「0256
    Private _DCASTClaCPaID As Guid
    Public Property DCASTClaCPaID() As Guid
        Get
            Return Me._DCASTClaCPaID
        End Get
        Set(ByVal value As Guid)
            Me._DCASTClaCPaID = value
        End Set
    End Property
    'CASTCmp1 「0257
    Private _DCASTCmp1ID As Guid
    ''' <summary>
    ''' The CAST triples start here in mp, ma, lp, la order. For example, DCLTCmp1ID is 0237 and
    ''' this entry is 0257, 20 higher.
    ''' </summary>
    Public Property DCASTCmp1ID() As Guid
        Get
            Return Me._DCASTCmp1ID
        End Get
        Set(ByVal value As Guid)
            Me._DCASTCmp1ID = value
        End Set
    End Property
    'CASTCmp2 「0258
    Private _DCASTCmp2ID As Guid
    Public Property DCASTCmp2ID() As Guid
        Get
            Return Me._DCASTCmp2ID
        End Get
        Set(ByVal value As Guid)
            Me._DCASTCmp2ID = value
        End Set
    End Property
    'CASTCmp3 「0259
    Private _DCASTCmp3ID As Guid
    Public Property DCASTCmp3ID() As Guid
        Get
            Return Me._DCASTCmp3ID
        End Get
        Set(ByVal value As Guid)
            Me._DCASTCmp3ID = value
        End Set
    End Property
    'CASTCma1 「0260
    Private _DCASTCma1ID As Guid
    Public Property DCASTCma1ID() As Guid
        Get
            Return Me._DCASTCma1ID
        End Get
        Set(ByVal value As Guid)
            Me._DCASTCma1ID = value
        End Set
    End Property
    'CASTCma2 「0261
    Private _DCASTCma2ID As Guid
    Public Property DCASTCma2ID() As Guid
        Get
            Return Me._DCASTCma2ID
        End Get
        Set(ByVal value As Guid)
            Me._DCASTCma2ID = value
        End Set
    End Property
    'CASTCma3 「0262
    Private _DCASTCma3ID As Guid
    Public Property DCASTCma3ID() As Guid
        Get
            Return Me._DCASTCma3ID
        End Get
        Set(ByVal value As Guid)
            Me._DCASTCma3ID = value
        End Set
    End Property
    'CASTClp1 「0263
    Private _DCASTClp1ID As Guid
    Public Property DCASTClp1ID() As Guid
        Get
            Return Me._DCASTClp1ID
        End Get
        Set(ByVal value As Guid)
            Me._DCASTClp1ID = value
        End Set
    End Property
    'CASTClp2 「0264
    Private _DCASTClp2ID As Guid
    Public Property DCASTClp2ID() As Guid
        Get
            Return Me._DCASTClp2ID
        End Get
        Set(ByVal value As Guid)
            Me._DCASTClp2ID = value
        End Set
    End Property
    'CASTClp3 「0265
    Private _DCASTClp3ID As Guid
    Public Property DCASTClp3ID() As Guid
        Get
            Return Me._DCASTClp3ID
        End Get
        Set(ByVal value As Guid)
            Me._DCASTClp3ID = value
        End Set
    End Property
    'CASTCla1 「0266
    Private _DCASTCla1ID As Guid
    Public Property DCASTCla1ID() As Guid
        Get
            Return Me._DCASTCla1ID
        End Get
        Set(ByVal value As Guid)
            Me._DCASTCla1ID = value
        End Set
    End Property
    'CASTCla2 「0267
    Private _DCASTCla2ID As Guid
    Public Property DCASTCla2ID() As Guid
        Get
            Return Me._DCASTCla2ID
        End Get
        Set(ByVal value As Guid)
            Me._DCASTCla2ID = value
        End Set
    End Property
    'CASTCla3 「0268
    Private _DCASTCla3ID As Guid
    ''' <summary>
    ''' This closes the CAST set at 0268, the counterpart of DCLTCla3ID at 0248.
    ''' </summary>
    Public Property DCASTCla3ID() As Guid
        Get
            Return Me._DCASTCla3ID
        End Get
        Set(ByVal value As Guid)
            Me._DCASTCla3ID = value
        End Set
    End Property
    'MmRollHeight 「0269
    Private _DMmRollHeightID As Guid
    ''' <summary>
    ''' This is the medial roll height. The lateral one follows in its own field.
    ''' </summary>
    Public Property DMmRollHeightID() As Guid
        Get
            Return Me._DMmRollHeightID
        End Get
        Set(ByVal value As Guid)
            Me._DMmRollHeightID = value
        End Set
    End Property
    'MlRollHeight 「0270
    Private _DMlRollHeightID As Guid
    Public Property DMlRollHeightID() As Guid
        Get
            Return Me._DMlRollHeightID
        End Get
        Set(ByVal value As Guid)
            Me._DMlRollHeightID = value
        End Set
    End Property
    'BgCdms-CPi 「0271
    Private _DBGCdmsCPiID As Guid
    ''' <summary>
    ''' The BgCd set has both sides, ms and ls, each with CPi and CPs entries and then C1 to C3.
    ''' </summary>
    Public Property DBGCdmsCPiID() As Guid
        Get
            Return Me._DBGCdmsCPiID
        End Get
        Set(ByVal value As Guid)
            Me._DBGCdmsCPiID = value
        End Set
    End Property
    'BgCdms-CPs 「0272
    Private _DBGCdmsCPsID As Guid
    ''' <summary>
    ''' This is the CPs entry of the ms side. The ls side repeats CPi and CPs.
    ''' </summary>
    Public Property DBGCdmsCPsID() As Guid
        Get
            Return Me._DBGCdmsCPsID
        End Get
        Set(ByVal value As Guid)
            Me._DBGCdmsCPsID = value
        End Set
    End Property
    'BgCdls-CPi 「0273
    Private _DBGCdlsCPiID As Guid
    Public Property DBGCdlsCPiID() As Guid
        Get
            Return Me._DBGCdlsCPiID
        End Get
        Set(ByVal value As Guid)
            Me._DBGCdlsCPiID = value
        End Set
    End Property
    'BgCdls-CPs 「0274
    Private _DBGCdlsCPsID As Guid
    Public Property DBGCdlsCPsID() As Guid
        Get
            Return Me._DBGCdlsCPsID
        End Get
        Set(ByVal value As Guid)
            Me._DBGCdlsCPsID = value
        End Set
    End Property
    'BgCdms-C1 「0275
    Private _DBGCdms1ID As Guid
    ''' <summary>
    ''' The numbered BgCd entries run ms then ls, three each, in the same side order as the CPi and
    ''' CPs entries above.
    ''' </summary>
    Public Property DBGCdms1ID() As Guid
        Get
            Return Me._DBGCdms1ID
        End Get
        Set(ByVal value As Guid)
            Me._DBGCdms1ID = value
        End Set
    End Property
    'BgCdms-C2 「0276
    Private _DBGCdms2ID As Guid
    Public Property DBGCdms2ID() As Guid
        Get
            Return Me._DBGCdms2ID
        End Get
        Set(ByVal value As Guid)
            Me._DBGCdms2ID = value
        End Set
    End Property
    'BgCdms-C3 「0277
    Private _DBGCdms3ID As Guid
    Public Property DBGCdms3ID() As Guid
        Get
            Return Me._DBGCdms3ID
        End Get
        Set(ByVal value As Guid)
            Me._DBGCdms3ID = value
        End Set
    End Property
    'BgCdls-C1 「0278
    Private _DBGCdls1ID As Guid
    ''' <summary>
    ''' The ls numbered entries start here. The name spells BG in capitals, while the labels use Bg.
    ''' </summary>
    Public Property DBGCdls1ID() As Guid
        Get
            Return Me._DBGCdls1ID
        End Get
        Set(ByVal value As Guid)
            Me._DBGCdls1ID = value
        End Set
    End Property
    'BgCdls-C2 「0279
    Private _DBGCdls2ID As Guid
    Public Property DBGCdls2ID() As Guid
        Get
            Return Me._DBGCdls2ID
        End Get
        Set(ByVal value As Guid)
            Me._DBGCdls2ID = value
        End Set
    End Property
    'BgCdls-C3 「0280
    Private _DBGCdls3ID As Guid
    Public Property DBGCdls3ID() As Guid
        Get
            Return Me._DBGCdls3ID
        End Get
        Set(ByVal value As Guid)
            Me._DBGCdls3ID = value
        End Set
    End Property
    '甲囲外側凹み角度「0281
    Private _DInstepGirthConcaveAngleLateralID As Guid
    ''' <summary>
    ''' This is the lateral angle, and the medial one below is its own field. Neither setter looks
    ''' at the other.
    ''' </summary>
    Public Property DInstepGirthConcaveAngleLateralID() As Guid
        Get
            Return Me._DInstepGirthConcaveAngleLateralID
        End Get
        Set(ByVal value As Guid)
            Me._DInstepGirthConcaveAngleLateralID = value
        End Set
    End Property
    '甲囲内側凹み角度「0282
    Private _DInstepGirthConcaveAngleMedialID As Guid
    Public Property DInstepGirthConcaveAngleMedialID() As Guid
        Get
            Return Me._DInstepGirthConcaveAngleMedialID
        End Get
        Set(ByVal value As Guid)
            Me._DInstepGirthConcaveAngleMedialID = value
        End Set
    End Property
    '甲囲ラウンド度「0283
    Private _DAW3cIcIpID As Guid
    ''' <summary>
    ''' The label speaks of instep girth roundness, and the name DAW3cIcIpID carries none of those
    ''' words. Find it by name.
    ''' </summary>
    Public Property DAW3cIcIpID() As Guid
        Get
            Return Me._DAW3cIcIpID
        End Get
        Set(ByVal value As Guid)
            Me._DAW3cIcIpID = value
        End Set
    End Property
    '外側四角の屈曲部での縦の寸法に対する幅の比率「0284
    Private _DIGCmQzRatioID As Guid
    ''' <summary>
    ''' The comment text is the same as for 0286. The Cm in this name and the Cl in DIGClQzRatioID
    ''' are what tell the two ratios apart.
    ''' </summary>
    Public Property DIGCmQzRatioID() As Guid
        Get
            Return Me._DIGCmQzRatioID
        End Get
        Set(ByVal value As Guid)
            Me._DIGCmQzRatioID = value
        End Set
    End Property
    '外側四角の屈曲部での凹み開始端面の縦の寸法との比率「0285
    Private _DIGCmQzRatioC1CmID As Guid
    ''' <summary>
    ''' This is the ratio at the C1 Cm end face. Its label says vertical, where DIGClQzRatioC1ClID's
    ''' label says horizontal.
    ''' </summary>
    Public Property DIGCmQzRatioC1CmID() As Guid
        Get
            Return Me._DIGCmQzRatioC1CmID
        End Get
        Set(ByVal value As Guid)
            Me._DIGCmQzRatioC1CmID = value
        End Set
    End Property
    '外側四角の屈曲部での縦の寸法に対する幅の比率「0286
    Private _DIGClQzRatioID As Guid
    ''' <summary>
    ''' Same comment text as 0284. This is the Cl-named ratio, and it is stored and set
    ''' independently of DIGCmQzRatioID.
    ''' </summary>
    Public Property DIGClQzRatioID() As Guid
        Get
            Return Me._DIGClQzRatioID
        End Get
        Set(ByVal value As Guid)
            Me._DIGClQzRatioID = value
        End Set
    End Property

    '外側四角の屈曲部での凹み開始端面の横の寸法との比率「0287
    Private _DIGClQzRatioC1ClID As Guid
    ''' <summary>
    ''' This is the l-side counterpart of DIGCmQzRatioC1CmID, and its label names the horizontal
    ''' dimension.
    ''' </summary>
    Public Property DIGClQzRatioC1ClID() As Guid
        Get
            Return Me._DIGClQzRatioC1ClID
        End Get
        Set(ByVal value As Guid)
            Me._DIGClQzRatioC1ClID = value
        End Set
    End Property
    '外側四角の高さ「0288
    Private _DIGHeightID As Guid
    ''' <summary>
    ''' This is the height of the outer square per its label. It is separate from DHeelHeightID and
    ''' DCAStHeightID.
    ''' </summary>
    Public Property DIGHeightID() As Guid
        Get
            Return Me._DIGHeightID
        End Get
        Set(ByVal value As Guid)
            Me._DIGHeightID = value
        End Set
    End Property
    'IGCdms-CPi 「0289
    Private _DIGCdmsCPiID As Guid
    ''' <summary>
    ''' This set is not shaped like the BgCd set. Each side has ACPt and ACPn entries and runs from
    ''' C1 to C4, where BgCd stops at C3. Code that walks both sets in one loop must not assume one
    ''' layout.
    ''' </summary>
    Public Property DIGCdmsCPiID() As Guid
        Get
            Return Me._DIGCdmsCPiID
        End Get
        Set(ByVal value As Guid)
            Me._DIGCdmsCPiID = value
        End Set
    End Property
    'IGCdms-CPs 0「290
    Private _DIGCdmsCPsID As Guid
    ''' <summary>
    ''' The code mark is shifted to 0「290 in the label.
    ''' </summary>
    Public Property DIGCdmsCPsID() As Guid
        Get
            Return Me._DIGCdmsCPsID
        End Get
        Set(ByVal value As Guid)
            Me._DIGCdmsCPsID = value
        End Set
    End Property
    'IGCdms-ACPt0「291
    Private _DIGCdmsACPtID As Guid
    ''' <summary>
    ''' The label runs the code into the text, as ACPt0「291.
    ''' </summary>
    Public Property DIGCdmsACPtID() As Guid
        Get
            Return Me._DIGCdmsACPtID
        End Get
        Set(ByVal value As Guid)
            Me._DIGCdmsACPtID = value
        End Set
    End Property
    'IGCdms-ACPn 「0292
    Private _DIGCdmsACPnID As Guid
    Public Property DIGCdmsACPnID() As Guid
        Get
            Return Me._DIGCdmsACPnID
        End Get
        Set(ByVal value As Guid)
            Me._DIGCdmsACPnID = value
        End Set
    End Property
    'IGCdls-CPi 「0293
    Private _DIGCdlsCPiID As Guid
    ''' <summary>
    ''' The ls side starts here with the same four entries as ms: CPi, CPs, ACPt, ACPn.
    ''' </summary>
    Public Property DIGCdlsCPiID() As Guid
        Get
            Return Me._DIGCdlsCPiID
        End Get
        Set(ByVal value As Guid)
            Me._DIGCdlsCPiID = value
        End Set
    End Property
    'IGCdls-CPs 「0294
    Private _DIGCdlsCPsID As Guid
    Public Property DIGCdlsCPsID() As Guid
        Get
            Return Me._DIGCdlsCPsID
        End Get
        Set(ByVal value As Guid)
            Me._DIGCdlsCPsID = value
        End Set
    End Property
    'IGCdls-ACPt 「0295
    Private _DIGCdlsACPtID As Guid
    Public Property DIGCdlsACPtID() As Guid
        Get
            Return Me._DIGCdlsACPtID
        End Get
        Set(ByVal value As Guid)
            Me._DIGCdlsACPtID = value
        End Set
    End Property
    'IGCdls-ACPn 「0296
    Private _DIGCdlsACPnID As Guid
    Public Property DIGCdlsACPnID() As Guid
        Get
            Return Me._DIGCdlsACPnID
        End Get
        Set(ByVal value As Guid)
            Me._DIGCdlsACPnID = value
        End Set
    End Property
    'IGSml 「0297
    Private _DSImID As Guid
    ''' <summary>
    ''' The comment reads IGSml here and on DSIlID below. The m and l in the two property names are
    ''' what separate them.
    ''' </summary>
    Public Property DSImID() As Guid
        Get
            Return Me._DSImID
        End Get
        Set(ByVal value As Guid)
            Me._DSImID = value
        End Set
    End Property
    '高さの種類「0298
    Private _DSImC1CsID As Guid
    ''' <summary>
    ''' Shares its comment text with DSIlC1CsID. The name tells the two apart.
    ''' </summary>
    Public Property DSImC1CsID() As Guid
        Get
            Return Me._DSImC1CsID
        End Get
        Set(ByVal value As Guid)
            Me._DSImC1CsID = value
        End Set
    End Property
    'IGSml 「0299
    Private _DSIlID As Guid
    ''' <summary>
    ''' Same comment text as DSImID above. This is the l-named member.
    ''' </summary>
    Public Property DSIlID() As Guid
        Get
            Return Me._DSIlID
        End Get
        Set(ByVal value As Guid)
            Me._DSIlID = value
        End Set
    End Property
    '高さの種類「0300
    Private _DSIlC1CsID As Guid
    ''' <summary>
    ''' Same comment text as DSImC1CsID. This is the l-named member.
    ''' </summary>
    Public Property DSIlC1CsID() As Guid
        Get
            Return Me._DSIlC1CsID
        End Get
        Set(ByVal value As Guid)
            Me._DSIlC1CsID = value
        End Set
    End Property
    'IGCdms-C1 「0301
    Private _DIGCdms1ID As Guid
    ''' <summary>
    ''' This set has a fourth member, C4, that BgCdms lacks. A loop over C1 to C3 would skip it.
    ''' </summary>
    Public Property DIGCdms1ID() As Guid
        Get
            Return Me._DIGCdms1ID
        End Get
        Set(ByVal value As Guid)
            Me._DIGCdms1ID = value
        End Set
    End Property
    'IGCdms-C2 「0302
    Private _DIGCdms2ID As Guid
    ''' <summary>
    ''' This is the second ms entry, and it is set independently of C1.
    ''' </summary>
    Public Property DIGCdms2ID() As Guid
        Get
            Return Me._DIGCdms2ID
        End Get
        Set(ByVal value As Guid)
            Me._DIGCdms2ID = value
        End Set
    End Property
    'IGCdms-C3 「0303
    Private _DIGCdms3ID As Guid
    Public Property DIGCdms3ID() As Guid
        Get
            Return Me._DIGCdms3ID
        End Get
        Set(ByVal value As Guid)
            Me._DIGCdms3ID = value
        End Set
    End Property
    'IGCdms-C4 「0304
    Private _DIGCdms4ID As Guid
    ''' <summary>
    ''' This is C4 for ms. A routine that fills C1 to C3 leaves it at its earlier value.
    ''' </summary>
    Public Property DIGCdms4ID() As Guid
        Get
            Return Me._DIGCdms4ID
        End Get
        Set(ByVal value As Guid)
            Me._DIGCdms4ID = value
        End Set
    End Property
    'IGCdls-C1 「0305
    Private _DIGCdls1ID As Guid
    ''' <summary>
    ''' The ls numbered entries start here and also run to C4.
    ''' </summary>
    Public Property DIGCdls1ID() As Guid
        Get
            Return Me._DIGCdls1ID
        End Get
        Set(ByVal value As Guid)
            Me._DIGCdls1ID = value
        End Set
    End Property
    'IGCdls-C2 「0306
    Private _DIGCdls2ID As Guid
    Public Property DIGCdls2ID() As Guid
        Get
            Return Me._DIGCdls2ID
        End Get
        Set(ByVal value As Guid)
            Me._DIGCdls2ID = value
        End Set
    End Property
    'IGCdls-C3 「0307
    Private _DIGCdls3ID As Guid
    Public Property DIGCdls3ID() As Guid
        Get
            Return Me._DIGCdls3ID
        End Get
        Set(ByVal value As Guid)
            Me._DIGCdls3ID = value
        End Set
    End Property
    'IGCdls-C4 「0308
    Private _DIGCdls4ID As Guid
    ''' <summary>
    ''' This is C4 for ls, matching DIGCdms4ID on the other side.
    ''' </summary>
    Public Property DIGCdls4ID() As Guid
        Get
            Return Me._DIGCdls4ID
        End Get
        Set(ByVal value As Guid)
            Me._DIGCdls4ID = value
        End Set
    End Property
    'IGコンケーブオフセット外側 「0309
    Private _DIGConcaveOffsetLateralID As Guid
    ''' <summary>
    ''' The concave offset entries come in lateral and medial pairs for the offset, vertical
    ''' position and line. Each of the six is set on its own.
    ''' </summary>
    Public Property DIGConcaveOffsetLateralID() As Guid
        Get
            Return Me._DIGConcaveOffsetLateralID
        End Get
        Set(ByVal value As Guid)
            Me._DIGConcaveOffsetLateralID = value
        End Set
    End Property
    'IGコンケーブオフセット内側 「0310
    Private _DIGConcaveOffsetMedialID As Guid
    ''' <summary>
    ''' This is the medial offset. It is set independently of the lateral one above.
    ''' </summary>
    Public Property DIGConcaveOffsetMedialID() As Guid
        Get
            Return Me._DIGConcaveOffsetMedialID
        End Get
        Set(ByVal value As Guid)
            Me._DIGConcaveOffsetMedialID = value
        End Set
    End Property
    'IGコンケーブオフセット外側垂直位置 「0312
    Private _DIGConcaveOffsetLateralVerticalID As Guid
    ''' <summary>
    ''' The code numbers run 0312 for this lateral entry and 0311 for the medial one below. The same
    ''' happens with 0314 and 0313 for the line entries. Map each number to its property by name,
    ''' not by position in the file.
    ''' </summary>
    Public Property DIGConcaveOffsetLateralVerticalID() As Guid
        Get
            Return Me._DIGConcaveOffsetLateralVerticalID
        End Get
        Set(ByVal value As Guid)
            Me._DIGConcaveOffsetLateralVerticalID = value
        End Set
    End Property
    'IGコンケーブオフセット内側垂直位置 「0311
    Private _DIGConcaveOffsetMedialVerticalID As Guid
    ''' <summary>
    ''' This is the medial vertical position. Its label code 0311 is lower than its lateral
    ''' partner's.
    ''' </summary>
    Public Property DIGConcaveOffsetMedialVerticalID() As Guid
        Get
            Return Me._DIGConcaveOffsetMedialVerticalID
        End Get
        Set(ByVal value As Guid)
            Me._DIGConcaveOffsetMedialVerticalID = value
        End Set
    End Property
    'IGコンケーブオフセット外側直線部 「0314
    Private _DIGConcaveOffsetLateralLineID As Guid
    ''' <summary>
    ''' The lateral entry here carries 0314 and the medial one below carries 0313. The order of
    ''' declaration does not follow the numbers.
    ''' </summary>
    Public Property DIGConcaveOffsetLateralLineID() As Guid
        Get
            Return Me._DIGConcaveOffsetLateralLineID
        End Get
        Set(ByVal value As Guid)
            Me._DIGConcaveOffsetLateralLineID = value
        End Set
    End Property
    'IGコンケーブオフセット内側直線部 「0313
    Private _DIGConcaveOffsetMedialLineID As Guid
    ''' <summary>
    ''' This is the medial line entry. Its label code 0313 comes after 0314 in declaration order.
    ''' </summary>
    Public Property DIGConcaveOffsetMedialLineID() As Guid
        Get
            Return Me._DIGConcaveOffsetMedialLineID
        End Get
        Set(ByVal value As Guid)
            Me._DIGConcaveOffsetMedialLineID = value
        End Set
    End Property

    'IGコンケーブオフセット底 「0315
    Private _DAIGmBottomID As Guid
    ''' <summary>
    ''' Only a single bottom entry follows the lateral and medial pairs. Its name carries m but has
    ''' no l counterpart here.
    ''' </summary>
    Public Property DAIGmBottomID() As Guid
        Get
            Return Me._DAIGmBottomID
        End Get
        Set(ByVal value As Guid)
            Me._DAIGmBottomID = value
        End Set
    End Property
End Class
