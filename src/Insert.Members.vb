' Members of Insert that files of the first commit call and that no file declares (DESIGN.md, "Members that exist nowhere").
Imports Rhino
Imports Rhino.Geometry
Imports Rhino.DocObjects

Partial Public Class Insert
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
End Class
