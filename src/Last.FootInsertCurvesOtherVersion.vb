' Adds to the partial Last class auto-implemented properties that hold NurbsCurve geometry and
' Guid identifiers for foot and insert curves. They carry no logic, so each one returns exactly
' what was last assigned to it.
Imports System.Net.Http
Imports System.Runtime.Serialization.Formatters.Binary
Imports System.Windows.Forms.VisualStyles.VisualStyleElement.Window
Imports Cryptolens.Licensing
Imports Newtonsoft.Json
Imports Rhino
Imports Rhino.Commands
Imports Rhino.DocObjects
Imports Rhino.FileIO
Imports Rhino.Geometry
Imports Rhino.Input
Imports Rhino.Input.Custom
Imports Rhino.PlugIns
Imports Rhino.Render
Imports Rhino.Runtime
Imports Rhino.UI

Partial Public Class Last
    ''' <summary>
    ''' These properties do no validation or copying. A NurbsCurve property is Nothing until it is
    ''' assigned. Because NurbsCurve is a reference type, the getter returns the stored instance
    ''' itself, so changing the returned curve changes the stored one.
    ''' </summary>
    Public Property FootCurveCLTWs As NurbsCurve
    Public Property FootCurveCLBWm As NurbsCurve
    Public Property FootCurveCLBWl As NurbsCurve
    Public Property FootCurveCLBWs As NurbsCurve
    ''' <summary>
    ''' Each InsertCurve property here shares its suffix with an InsertCurve...ID Guid property
    ''' further down. The two are independent properties, so setting the curve does not update its
    ''' ID, and the reverse is also true.
    ''' </summary>
    Public Property InsertCurveCLbxy As NurbsCurve
    Public Property InsertCurveProfile As NurbsCurve
    Public Property InsertCurveC1C As NurbsCurve
    Public Property InsertCurveCLt As NurbsCurve
    Public Property InsertCurveCIG As NurbsCurve
    Public Property InsertCurveCWG As NurbsCurve
    Public Property InsertCurveCW2G As NurbsCurve
    Public Property InsertCurveCHG As NurbsCurve
    Public Property InsertCurveCA1G As NurbsCurve
    Public Property InsertCurveCA2G As NurbsCurve
    Public Property InsertCurveCBG As NurbsCurve
    Public Property InsertCurveCH As NurbsCurve
    Public Property InsertCurveCA As NurbsCurve
    Public Property InsertCurveTmCS As NurbsCurve
    Public Property InsertCurveTlCS As NurbsCurve
    Public Property InsertCurveMmCS As NurbsCurve
    Public Property InsertCurveMlCS As NurbsCurve
    Public Property InsertCurveTCSF As NurbsCurve
    ''' <summary>
    ''' Guid is a value type, so each ID property reads as Guid.Empty until it is assigned.
    ''' Comparing with Guid.Empty separates an unset ID from one that holds a non-empty value.
    ''' </summary>
    Public Property FootCurveCLbxyID As Guid
    Public Property FootCurveProfileID As Guid
    Public Property FootCurveC1CID As Guid
    Public Property FootCurveCLtID As Guid
    Public Property FootCurveCIGID As Guid
    Public Property FootCurveCWGID As Guid
    Public Property FootCurveCW2GID As Guid
    Public Property FootCurveCHGID As Guid
    Public Property FootCurveCA1GID As Guid
    Public Property FootCurveCA2GID As Guid
    Public Property FootCurveCBGID As Guid
    Public Property FootCurveCHID As Guid
    Public Property FootCurveCAID As Guid
    Public Property FootCurveTmCSID As Guid
    Public Property FootCurveTlCSID As Guid
    Public Property FootCurveMmCSID As Guid
    Public Property FootCurveMlCSID As Guid
    Public Property FootCurveTCSFID As Guid
    Public Property FootCurveCLTWlID As Guid
    Public Property FootCurveCLTWmID As Guid
    Public Property FootCurveCLTWsID As Guid
    Public Property FootCurveCLBWmID As Guid
    Public Property FootCurveCLBWlID As Guid
    Public Property FootCurveCLBWsID As Guid
    ''' <summary>
    ''' These IDs use the same suffix order, CLbxy through TCSF, as the FootCurve IDs that begin the
    ''' Guid list above.
    ''' </summary>
    Public Property InsertCurveCLbxyID As Guid
    Public Property InsertCurveProfileID As Guid
    Public Property InsertCurveC1CID As Guid
    Public Property InsertCurveCLtID As Guid
    Public Property InsertCurveCIGID As Guid
    Public Property InsertCurveCWGID As Guid
    Public Property InsertCurveCW2GID As Guid
    Public Property InsertCurveCHGID As Guid
    Public Property InsertCurveCA1GID As Guid
    Public Property InsertCurveCA2GID As Guid
    Public Property InsertCurveCBGID As Guid
    Public Property InsertCurveCHID As Guid
    Public Property InsertCurveCAID As Guid
    Public Property InsertCurveTmCSID As Guid
    Public Property InsertCurveTlCSID As Guid
    Public Property InsertCurveMmCSID As Guid
    Public Property InsertCurveMlCSID As Guid
    Public Property InsertCurveTCSFID As Guid
End Class
