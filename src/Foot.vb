' Foot stores a scanned foot or sock as public auto-properties: meshes, IDs, measurements and
' points, most with a matching String property. Create and CollectFootParameters both loop over
' the same reflected property list and read values by name with CallByName. Create writes each
' value onto this instance. CollectFootParameters turns strings, integers, doubles and booleans
' into text lines. Option Strict Off lets Tag, typed Object, be passed to ToString, with the
' overload picked at run time.
Option Strict Off
Option Explicit On

Imports Rhino
Imports Rhino.Geometry
Imports Rhino.Collections
Imports Rhino.Commands
Imports Rhino.Input
Imports Rhino.Input.Custom
Imports Rhino.Runtime
Imports Rhino.Display
Imports Newtonsoft.Json
Imports System.Net.Http
Imports System.Text

<Serializable>
Partial Public Class Foot
    '''''''''''''''''''''''Data Members set for scanned foot or sock.

    Public Sub Create(src As Foot) 'copy constructor
        ' The list comes from the run-time type of src, so src must not be Nothing, and every
        ' public property is copied, including Tag.
        Dim PILst1() As System.Reflection.PropertyInfo = src.GetType().GetProperties()
        Dim PropertyValue As Object
        For Each PI As System.Reflection.PropertyInfo In PILst1
            PropertyValue = CallByName(src, PI.Name, CallType.Get)
            ' Point3d values are structures and are copied, while Mesh values are classes, so both
            ' objects end up sharing the same Mesh instances.
            CallByName(Me, PI.Name, CallType.Let, PropertyValue)
        Next
    End Sub
    ''' <summary>
    ''' When set, Tag is the format argument for number and boolean text in CollectFootParameters;
    ''' when Nothing, integers and doubles use plain ToString.
    ''' </summary>
    Public Property Tag As Object
    ''' <summary>
    ''' Lines are appended to the caller's list and nothing is cleared, so the list must exist
    ''' before the call.
    ''' </summary>
    Public Sub CollectFootParameters(ByRef ParameterOutputList As List(Of String))
        Dim PILst1() As System.Reflection.PropertyInfo = Me.GetType.GetProperties
        Dim ParameterValue As Object
        Dim ParameterValueString As String
        Dim IsText As Boolean
        For Each PI As System.Reflection.PropertyInfo In PILst1
            ParameterValue = CallByName(Me, PI.Name, CallType.Get)
            CallByName(Me, PI.Name, CallType.Let, ParameterValue)
            ParameterValueString = TryCast(ParameterValue, String)
            ' TryCast gives Nothing both for non-strings and for String properties left as
            ' Nothing, so unset strings produce no line.
            IsText = ParameterValueString IsNot Nothing
            If IsText Then
                ' Every branch joins the name and value with the same StringTable entry.
                ParameterOutputList.Add(PI.Name & StringTable.GetString(13493) & ParameterValueString)
            End If
            ' Guid, Mesh and Point3d values match none of the four checks and are left out of the
            ' output.
            If TypeOf (ParameterValue) Is Integer Then
                Dim cul As Integer = DirectCast(ParameterValue, Integer)
                ParameterOutputList.Add(PI.Name & StringTable.GetString(13493) & If(Tag Is Nothing, cul.ToString(), cul.ToString(Tag)))
            End If
            If TypeOf (ParameterValue) Is Double Then
                Dim culD As Double = DirectCast(ParameterValue, Double)
                ' For example, Length 245.678 with Tag "F1" yields "Length", the separator, then
                ' "245.7".
                ParameterOutputList.Add(PI.Name & StringTable.GetString(13493) & If(Tag Is Nothing, culD.ToString(), culD.ToString(Tag)))
            End If
            If TypeOf (ParameterValue) Is Boolean Then
                Dim BoolValue As Boolean = DirectCast(ParameterValue, Boolean)
                ParameterOutputList.Add(PI.Name & StringTable.GetString(13493) & BoolValue.ToString(Tag))
            End If
        Next
    End Sub
    ''' <summary>
    ''' The Guid IDs are kept by Create but never listed by CollectFootParameters.
    ''' </summary>
    Public Property FootID As Guid
    ''' <summary>
    ''' The Mesh is skipped in the parameter list; only its String companion, when set, appears
    ''' there.
    ''' </summary>
    Public Property FootMesh As Mesh
    Public Property FootString As String
    Public Property FootOriginal As Mesh
    Public Property FootOriginalString As String
    Public Property Foot2DID As Guid
    Public Property Foot2DOriginalID As Guid
    ''' <summary>
    ''' IsLeft is the one Boolean here, so it is the only property shown that reaches the Boolean
    ''' branch.
    ''' </summary>
    Public Property IsLeft As Boolean
    ''' <summary>
    ''' Each Double from here through A3Offset becomes one output line, even when its value is zero.
    ''' </summary>
    Public Property MinXPosition As Double
    Public Property MinYPosition As Double
    Public Property MinZPosition As Double
    Public Property Length As Double
    Public Property ArchLength As Double
    Public Property ArchType As Double
    Public Property MedialArchLength As Double
    Public Property LateralArchLength As Double
    Public Property Width As Double
    Public Property HeelWidth As Double
    Public Property HeelWidthTemp As Double
    Public Property MedialHeelWidth As Double
    Public Property LateralHeelWidth As Double
    Public Property AverageMalleolusHeight As Double
    Public Property ArchWidth As Double
    Public Property BallWidthPerp As Double
    Public Property BallWidth As Double
    Public Property MedialBallWidthPerp As Double
    Public Property LateralBallWidthPerp As Double
    Public Property BallLineLength As Double
    Public Property HeelHeight As Double
    Public Property RearFootTwistAngle As Double
    Public Property ForeFootTwistAngle As Double
    Public Property ToeSpring As Double
    Public Property MaxItterations As Double
    Public Property OIc As Double
    Public Property BallGirth As Double
    Public Property InstepGirth As Double
    Public Property WaistGirth As Double
    Public Property AnkleGirth As Double
    Public Property ArchGirth As Double
    Public Property ShortHeelGirth As Double
    Public Property CurrentSockThickness As Double
    Public Property LongHeelGirth As Double
    Public Property ForeFootInversion As Double
    Public Property RearFootInversion As Double
    Public Property HeelAxisAngle As Double
    Public Property BallLineAngle As Double
    Public Property BallGirthAngle As Double
    Public Property InstepGirthAngle As Double
    Public Property WaisteGirthAngle As Double
    Public Property BallLineRatio As Double
    Public Property A1Offset As Double
    Public Property A2Offset As Double
    Public Property A3Offset As Double
    ''' <summary>
    ''' Each point below has a String companion, and only the String half is listed by
    ''' CollectFootParameters.
    ''' </summary>
    Public Property Mcxy As Point3d
    Public Property McxyString As String
    Public Property McxyOriginal As Point3d
    Public Property McxyOriginalString As String
    Public Property Mc As Point3d
    Public Property McString As String
    Public Property McOriginal As Point3d
    Public Property McOriginalString As String
    Public Property MPJ5Sxy As Point3d
    Public Property MPJ5SxyString As String
    Public Property MPJ5SxyOriginal As Point3d
    Public Property MPJ5SxyOriginalString As String
    Public Property MPJ1Sxy As Point3d
    Public Property MPJ1SxyString As String
    Public Property MPJ1SxyOriginal As Point3d
    Public Property MPJ1SxyOriginalString As String
    Public Property MaleolusMedialZY As Point3d
    Public Property MaleolusMedialZYString As String
    Public Property MaleolusMedialZYOriginal As Point3d
    Public Property MaleolusMedialZYOriginalString As String
    Public Property HeelPosterior As Point3d
    Public Property HeelPosteriorString As String

End Class
