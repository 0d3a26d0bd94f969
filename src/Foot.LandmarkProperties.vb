' Holds a foot's landmark data as Rhino Point3d auto-properties, most of them paired with a String
' property and many with an Original counterpart, along with Curve properties and Guid properties.
' Every member is a plain auto-property with no logic, so a value changes only when code assigns
' it, and no member ever updates another. Point3d is a structure, so each read returns a copy of
' the stored point. Curve is a reference type, so those properties store a shared object
' reference.
Imports Rhino.Geometry

Partial Public Class Foot

    ''' <summary>
    ''' Until it is assigned, this holds the default Point3d, which is the origin (0,0,0) and not
    ''' Point3d.Unset, so an unset landmark cannot be told apart from a real point at the origin by
    ''' this value alone.
    ''' </summary>
    Public Property HeelPosteriorOriginal As Point3d

    ''' <summary>
    ''' This text is stored separately from the point above it; assigning HeelPosteriorOriginal
    ''' leaves it unchanged, and it stays Nothing until it is set, so code that needs the text and
    ''' the point to agree must assign both.
    ''' </summary>
    Public Property HeelPosteriorOriginalString As String

    ''' <summary>
    ''' Because Point3d is a structure, a statement like HeelPosteriorxy.X = 1 cannot change the
    ''' stored point in VB. Read the point into a local, change the local, then assign the whole
    ''' point back.
    ''' </summary>
    Public Property HeelPosteriorxy As Point3d

    Public Property HeelPosteriorxyString As String

    ''' <summary>
    ''' The Original and non-Original properties are independent; nothing here copies one into the
    ''' other, so setting either one leaves the other as it was.
    ''' </summary>
    Public Property HeelPosteriorxyOriginal As Point3d

    Public Property HeelPosteriorxyOriginalString As String

    Public Property ToeAnterior As Point3d

    Public Property ToeAnteriorString As String

    Public Property ToeAnteriorOriginal As Point3d

    Public Property ToeAnteriorOriginalString As String

    Public Property ToeAnteriorxy As Point3d

    Public Property ToeAnteriorxyString As String

    Public Property ToeAnteriorxyOriginal As Point3d

    Public Property ToeAnteriorxyOriginalString As String

    ''' <summary>
    ''' The landmark groups from here on use the same point-plus-text layout without any validation,
    ''' so any Point3d is accepted as given, including one with Unset or non-finite coordinates.
    ''' </summary>
    Public Property MPJ1MedialXY As Point3d

    Public Property MPJ1MedialXYString As String

    Public Property MPJ5LateralXY As Point3d

    Public Property MPJ5LateralXYString As String

    Public Property MPJ1PosteriorMedialXY As Point3d

    Public Property MPJ1PosteriorMedialXYString As String


    Public Property MPJ5PosteriorLateralXY As Point3d

    Public Property MPJ5PosteriorLateralXYString As String


    Public Property HeelLateralxy As Point3d

    Public Property HeelLateralxyString As String

    Public Property HeelLateralXYOriginal As Point3d

    Public Property HeelLateralXYOriginalString As String

    Public Property HeelMedialxy As Point3d

    Public Property HeelMedialxyString As String

    Public Property HeelMedialXYOriginal As Point3d

    Public Property HeelMedialXYOriginalString As String

    Public Property HeelPosteriorLateralXY As Point3d

    Public Property HeelPosteriorLateralXYString As String

    Public Property HeelPosteriorMedialXY As Point3d

    Public Property HeelPosteriorMedialXYString As String

    Public Property PosteriorArchLateralXY As Point3d

    Public Property PosteriorArchLateralXYString As String

    Public Property PosteriorArchMedialXY As Point3d

    Public Property PosteriorArchMedialXYString As String


    Public Property ArchLateralXY As Point3d

    Public Property ArchLateralXYString As String

    Public Property ArchMedialXY As Point3d

    Public Property ArchMedialXYString As String

    Public Property AnteriorArchLateralXY As Point3d

    Public Property AnteriorArchLateralXYString As String

    Public Property AnteriorArchMedialXY As Point3d

    Public Property AnteriorArchMedialXYString As String

    Public Property FirstToeMedialXY As Point3d

    Public Property FirstToeMedialXYString As String

    Public Property FifthToeLateralXY As Point3d

    Public Property FifthToeLateralXYString As String

    Public Property MPJ1InferiorXY As Point3d

    Public Property MPJ1InferiorXYString As String

    Public Property MPJ5InferiorXY As Point3d

    Public Property MPJ5InferiorXYString As String

    Public Property HeelInferiorXY As Point3d

    Public Property HeelInferiorXYString As String

    Public Property FirstToeInferiorXY As Point3d

    Public Property FirstToeInferiorXYString As String

    Public Property MaxAnteriorXY As Point3d

    Public Property MaxAnteriorXYString As String

    Public Property FirstToeAnteriorXY As Point3d

    Public Property FirstToeAnteriorXYString As String

    Public Property SecondToeAnteriorXY As Point3d

    Public Property SecondToeAnteriorXYString As String

    Public Property ToeSpringContactXY As Point3d

    Public Property ToeSpringContactXYString As String

    ''' <summary>
    ''' SecondToeBase has four point variants, each with its own text. All eight values are stored
    ''' independently of one another.
    ''' </summary>
    Public Property SecondToeBase As Point3d

    Public Property SecondToeBaseString As String

    Public Property SecondToeBaseOriginal As Point3d

    Public Property SecondToeBaseOriginalString As String

    Public Property SecondToeBasexy As Point3d

    Public Property SecondToeBasexyString As String

    Public Property SecondToeBasexyOriginal As Point3d

    Public Property SecondToeBasexyOriginalString As String


    Public Property BallLinePoint As Point3d

    Public Property BallLinePointString As String

    Public Property BallLinePointOriginal As Point3d

    Public Property BallLinePointOriginalString As String


    Public Property HeelPosteriorContactXY As Point3d

    Public Property HeelPosteriorContactXYString As String

    Public Property TrochleaLateralAnterior As Point3d

    Public Property TrochleaLateralAnteriorString As String

    Public Property Cun1xz As Point3d

    Public Property Cun1xzString As String

    Public Property Cun1xzOriginal As Point3d

    Public Property Cun1xzOriginalString As String

    Public Property AnkleJointxz As Point3d

    Public Property AnkleJointxzString As String

    Public Property AnkleJointxzOriginal As Point3d

    Public Property AnkleJointxzOriginalString As String

    ''' <summary>
    ''' These Guid properties have no link to the points beside them, so changing a point leaves its
    ''' ID as it was. VB identifiers are case-insensitive, so spelling differences such as MPJ5sxyID
    ''' and MPJ1SxyID do not matter to callers.
    ''' </summary>
    Public Property MPJ1SxyApparentID As Guid
    Public Property MPJ5SxyApparentID As Guid
    Public Property MPJ1SxyID As Guid
    Public Property MPJ5sxyID As Guid
    Public Property HeelPosteriorXYID As Guid
    Public Property ToeAnteriorxyID As Guid
    Public Property SecondToeBasexyID As Guid
    Public Property BallLinePointID As Guid
    Public Property McxyID As Guid
    Public Property Cun1xzID As Guid
    Public Property AnkleJointxzID As Guid

    ''' <summary>
    ''' Each getter returns the same Curve object that is stored here, so changes made through that
    ''' reference are seen by every holder. These properties stay Nothing until assigned, so callers
    ''' need a null check before use.
    ''' </summary>
    Public Property LongHeelGirthCurve As Curve

    Public Property ShortHeelGirthCurve As Curve


    Public Property BallGirthCurve As Curve

    Public Property WaistGirthCurve As Curve

    Public Property InstepGirthCurve As Curve

    ''' <summary>
    ''' The curve IDs are separate from the Curve properties above, so replacing a curve leaves its
    ''' ID unchanged.
    ''' </summary>
    Public Property LongHeelGirthCurveID As Guid

    Public Property ShortHeelGirthCurveID As Guid

    Public Property BallGirthCurveID As Guid

    Public Property WaistGirthCurveID As Guid

    Public Property InstepGirthCurveID As Guid

    ''' <summary>
    ''' MPJ1s and MPJ5s follow the same four-member pattern of point, original point and a text for
    ''' each.
    ''' </summary>
    Public Property MPJ1s As Point3d
    Public Property MPJ1sOriginal As Point3d
    Public Property MPJ1sString As String

    Public Property MPJ1sOriginalString As String
    Public Property MPJ5s As Point3d
    Public Property MPJ5sOriginal As Point3d
    Public Property MPJ5sString As String
    Public Property MPJ5sOriginalString As String

    ''' <summary>
    ''' From here on the points have no String or Original companion and hold only the coordinates
    ''' assigned to them.
    ''' </summary>
    Public Property MPJ1Center As Point3d

    Public Property MPJ5Center As Point3d

    Public Property HeelLateral As Point3d

    Public Property HeelMedial As Point3d

    Public Property PosteriorArchLateral As Point3d

    Public Property PosteriorArchMedial As Point3d

    Public Property MaleolusMedial As Point3d

    Public Property ArchLateral As Point3d

    Public Property ArchMedial As Point3d

    Public Property AnteriorArchLateral As Point3d

    Public Property AnteriorArchMedial As Point3d

    Public Property FirstToeMedial As Point3d

    Public Property FifthToeLateral As Point3d

    Public Property HeelInferior As Point3d

    Public Property FirstToeInferior As Point3d

    Public Property MaxAnterior As Point3d

    Public Property ToeSpringContact As Point3d

    Public Property HeelPosteriorContact As Point3d

    ''' <summary>
    ''' Cun1 is stored separately from Cun1xz and Cun1xzOriginal, so assigning any one of them
    ''' leaves the others unchanged.
    ''' </summary>
    Public Property Cun1 As Point3d

End Class
