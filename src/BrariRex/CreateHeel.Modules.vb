' The functions CreateHeel calls unqualified, from the modules it imports (Insole, Info,
' Geometries), which no file declares (DESIGN.md "Members that exist nowhere"). They read the
' plug-in as the preamble of the other commands does (CreateShoeTree: the licence check and its
' refusal, the command gate, the suspension, the panel, the document lock), and the active last
' as the foot shape and the shoe.
Imports Rhino.Geometry

''' <summary>The plug-in, its insole state and the command's gate.</summary>
Friend Module Insole
    Friend Function ObjInsoleRead() As BrariRex.BrariRexPlugIn
        Return BrariRex.BrariRexPlugIn.Instance
    End Function
    Friend Function InsoleExist(p As BrariRex.BrariRexPlugIn) As Boolean
        Return p.CheckLicense()
    End Function
    Friend Sub ObjInsoleClear(p As BrariRex.BrariRexPlugIn)
        p.Preview()
    End Sub
    Friend Function ObjFSTable(p As BrariRex.BrariRexPlugIn) As BrariRex.CommandGate
        Return p.CommandGate
    End Function
    Friend Function ObjFSExist(gate As BrariRex.CommandGate, script As String, echo As Boolean) As Integer
        Return gate.Check(script, echo)
    End Function
    Friend Sub SetEnableInsole(p As BrariRex.BrariRexPlugIn, value As Boolean)
        p.IsSuspended = value
    End Sub
    Friend Function RibbonOf(panel As BrariRexPanel) As System.Windows.Forms.Control
        Return panel.Parent
    End Function
    Friend Sub UseInsole(ribbon As System.Windows.Forms.Control, value As Boolean)
        ribbon.Enabled = value
    End Sub
    Friend Function ObjFSRead(p As BrariRex.BrariRexPlugIn) As DocumentSettings
        Return p.CurrentDocumentSettings
    End Function
    ''' <summary>The foot shape: the active last.</summary>
    Friend Function FS(p As BrariRex.BrariRexPlugIn) As Last
        Return p.LastActive
    End Function
    ''' <summary>The shoe: the active last.</summary>
    Friend Function Shoe(p As BrariRex.BrariRexPlugIn) As Last
        Return p.LastActive
    End Function
End Module

''' <summary>What the heel reads of the document and of the last.</summary>
Friend Module Info
    ''' <summary>The document is locked while it is being edited.</summary>
    Friend Function TimeOut(settings As DocumentSettings) As Boolean
        Return settings.CurrentlyEditing
    End Function
    Friend Function ShoeLength(l As Last) As Double
        Return l.Length
    End Function
    Friend Function ShoeWidth(l As Last) As Double
        Return l.BallWidth
    End Function
    ''' <summary>The last's turn in plan, about Z.</summary>
    Friend Function FSRotation(l As Last) As Double
        Return l.LastTopSwingAngle
    End Function
    Friend Function HeelAngle(l As Last) As Double
        Return l.HeelAxisAngle
    End Function
    Friend Function FSCenterLine(l As Last) As Curve
        Return l.CCL
    End Function
    Friend Function FSOutline(l As Last) As Curve
        Return l.CLb
    End Function
    Friend Function HeelBrep(l As Last) As Brep
        Return l.BLH
    End Function
    Friend Function ShoeBrep(l As Last) As Brep
        Return l.BL
    End Function
End Module

''' <summary>The curves the heel is built of.</summary>
Friend Module Geometries
    Friend Function CreateBlendCurve(startPoint As Point3d, endPoint As Point3d, startDirection As Vector3d, endDirection As Vector3d, startWeight As Double, endWeight As Double) As NurbsCurve
        Return BrepOperations.BuildNurbsCurve(startPoint, endPoint, startDirection, endDirection, startWeight, endWeight)
    End Function
End Module
