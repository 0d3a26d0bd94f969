' Members of Insert that files of the first commit call and that no file declares (DESIGN.md, "Members that exist nowhere").
Imports Rhino
Imports Rhino.Geometry
Imports Rhino.DocObjects

Partial Public Class Insert
    ' Part #36 (new build)
    ''' <summary>
    ''' Brings back the insert's values from the copy the plug-in keeps (InsertActiveBackup, cloned when
    ''' a new build starts) unless keepCurrent: RunBrariRexBuild reloads the stored data of a part it
    ''' rebuilds when the caller does not keep the values.
    ''' </summary>
    Friend Sub LoadStoredData(keepCurrent As Boolean)
        If Not keepCurrent Then Create(BrariRex.BrariRexPlugIn.Instance.InsertActiveBackup)
    End Sub
    ' Part #38 (commands that change the last)
    ' ChangeInsertStyle: its two insert options are ChangeInsertParameterization's first two.
    Public Property StyleOption1 As Boolean
        Get
            Return IncludeInsert
        End Get
        Set(value As Boolean)
            IncludeInsert = value
        End Set
    End Property
    Public Property StyleOption2 As Boolean
        Get
            Return ArchHeightAsRatioOfArchLength
        End Get
        Set(value As Boolean)
            ArchHeightAsRatioOfArchLength = value
        End Set
    End Property

    ' GradeFootwearForm: the insole is the insert; its brep the insert's body.
    Public Property Brep As Brep
        Get
            Return InsertBody
        End Get
        Set(value As Brep)
            InsertBody = value
        End Set
    End Property
    ' Part #39 (morph): AdjustFootbedDepth's insert, valid while included, and its depths at heel, mid and toe.
    Friend ReadOnly Property IsValid As Boolean
        Get
            Return IncludeInsert
        End Get
    End Property
    Friend Property RearDepth As Double
        Get
            Return InsertDepthAtHeel
        End Get
        Set(value As Double)
            InsertDepthAtHeel = value
        End Set
    End Property
    Friend Property MidDepth As Double
        Get
            Return InsertDepth
        End Get
        Set(value As Double)
            InsertDepth = value
        End Set
    End Property
    Friend Property FrontDepth As Double
        Get
            Return InsertDepthAtToe
        End Get
        Set(value As Double)
            InsertDepthAtToe = value
        End Set
    End Property
    ' Part #40 (feet): what lies under the 3D foot when it is placed on the insert (Foot.8).
    Public Property Enabled As Boolean
    Public Property HasShell As Boolean
    Public Property ShellCurve As Curve
    Public Property Thickness As Double
End Class
