' Copies Bottom settings between instances and turns them into text entries, using reflection over
' the class's public properties instead of code for each property. Clone makes a memberwise copy,
' Create pulls every property value from another instance, and CollectHeelParameters adds one
' entry per simple-typed property to a caller's list. A new read/write property is picked up by
' both reflective methods without edits here.
Imports System.Math
Imports Rhino
Imports Rhino.Geometry
Imports System.Collections.Generic
Imports Rhino.Collections
Imports System.Reflection


Partial Public Class Bottom

#Region "Properties"
    Public Property BuildBottomBody As Boolean
    Public Property RetainFeatherEdge As Boolean
    Public Property SupportPlateGap As Double
    Public Property SupportPlateThickness As Double
    Public Property SupportPlateBoundaryOffset As Double
    Public Property SnapComponentBodyBottomToSoleBottom As Boolean
    Public Property TrimComponentBodyByInsertSurface As Boolean
    Public Property SubDEdgeLength As Integer
    Public Property MakeSubdD As Boolean
    Public Property WallsFlatteningApproach As String
    Public Property FlattenQuadMeshCount As Integer
    Public Property IsSeed As Boolean
    Public Property DontGradeSupportBase As Boolean
    Public Property IncludeBottom As Boolean
    Public Property Mirrored As Boolean
    Public Property Positioned As Boolean
    Public Property BottomTypeByNumber As Double
    Public Property PlatformScalp As Boolean
    Public Property SharpTransitionalAtScalpQuadrant As Boolean
    Public Property BackEdgeShapeByNumber As Double
    Public Property ComponentBodyBottomFlared As Boolean
    Public Property FlareRatio As Double
    Public Property ComponentBodyBottomFlareAngle As Double
    Public Property ComponentBodyBottomFlareAngleMult As Double
    Public Property HeelTopLength As Double
    Public Property HeelTopLengthMult As Double
    Public Property ExtraSpaceUnderBallFromPlatform As Double
    Public Property ExtraSpaceUnderBallFromPlatformMult As Double
    Public Property ExtraSpaceUnderToeFromPlatform As Double
    Public Property ExtraSpaceUnderToeFromPlatformMult As Double
    Public Property TopPieceThickness As Double
    Public Property WedgeFrontEdgeThickness As Double
    Public Property SoleWallHeightOffset As Double
    Public Property SoleWallHeightOffsetMult As Double
    Public Property SoleWallThicknessOffset As Double
#End Region

    ''' <summary>
    ''' MemberwiseClone copies fields as they are, so any reference-type field would be shared by
    ''' the original and the copy.
    ''' </summary>
    Public Function Clone() As Bottom
        Return CType(Me.MemberwiseClone(), Bottom)
    End Function

    Public Sub Create(ByVal src As Bottom)
        ' Properties come from src's runtime type and are set on Me by name. Each one must be
        ' readable on src and writable here, or CallByName throws at run time.
        Dim properties As PropertyInfo() = src.GetType().GetProperties()
        Dim value As Object
        For Each prop As PropertyInfo In properties
            value = CallByName(src, prop.Name, CallType.Get)
            CallByName(Me, prop.Name, CallType.Let, value)
        Next
    End Sub

    ''' <summary>
    ''' The list must already exist. Entry order follows reflection order, which .NET does not
    ''' guarantee to match declaration order.
    ''' </summary>
    Public Sub CollectHeelParameters(ByRef ParameterOutputList As List(Of String))
        Dim properties As PropertyInfo() = Me.GetType().GetProperties()
        Dim value As Object
        Dim textValue As String
        Dim hasText As Boolean
        Dim intValue As Integer
        Dim doubleValue As Double
        Dim boolValue As Boolean
        For Each prop As PropertyInfo In properties
            value = CallByName(Me, prop.Name, CallType.Get)
            ' TryCast gives Nothing for non-strings and for a String property that holds Nothing,
            ' so such a property adds no text entry.
            textValue = TryCast(value, String)
            CallByName(Me, prop.Name, CallType.Let, value)
            hasText = textValue IsNot Nothing
            If hasText Then ParameterOutputList.Add(prop.Name & "" & textValue)
            ' Only Integer, Double and Boolean values add entries below. Properties of any other
            ' type add nothing.
            If TypeOf value Is Integer Then
                intValue = CInt(value)
                ParameterOutputList.Add(prop.Name & "" & CStr(intValue))
            End If
            If TypeOf value Is Double Then
                doubleValue = CDbl(value)
                ' CStr uses the current culture, so a FlareRatio of 0.5 may appear as 0.5 or 0,5.
                ParameterOutputList.Add(prop.Name & "" & CStr(doubleValue))
            End If
            If TypeOf value Is Boolean Then
                boolValue = CBool(value)
                ParameterOutputList.Add(prop.Name & "" & CStr(boolValue))
            End If
        Next
    End Sub

End Class
