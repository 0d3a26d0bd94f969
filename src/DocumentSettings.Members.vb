' Members of DocumentSettings that files of the first commit call and that no file declares (DESIGN.md, "Members that exist nowhere").
Imports Rhino
Imports Rhino.Geometry
Imports Rhino.DocObjects

Partial Public Class DocumentSettings
    ' Part #40 (feet): the foot's side and posture choices, the 2D foot's placing gaps, and the
    ' panel controls the foot steps switch off while they run (the panel itself, and its preview box).
    Public Property IsLeft As Boolean
    Public Property PostureMode As Double
    Public Property Offset As Double
    Public Property Clearance As Double
    Friend ReadOnly Property FootPanel As System.Windows.Forms.Control
        Get
            Return BrariRex.BrariRexPlugIn.Instance.m_UserControl
        End Get
    End Property
    Friend ReadOnly Property Preview As System.Windows.Forms.Control
        Get
            Return BrariRex.BrariRexPlugIn.Instance.m_UserControl.chkPreviewFlag
        End Get
    End Property
End Class
