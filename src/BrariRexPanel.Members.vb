' Members of BrariRexPanel that files of the first commit call and that no file declares (DESIGN.md, "Members that exist nowhere").
Imports Rhino
Imports Rhino.Geometry
Imports Rhino.DocObjects

Partial Public Class BrariRexPanel
    ' Part #42 (CreateMetPad)
    Public ReadOnly Property EditButton As Control
        Get
            Return Parent
        End Get
    End Property
    ' Part #38 (commands that change the last)
    ' The panel's host window, which a command enables or shows after its licence check.
    Public ReadOnly Property MirrorButton As Control
        Get
            Return Parent
        End Get
    End Property
    Public ReadOnly Property MainPanel As Control
        Get
            Return Parent
        End Get
    End Property
    Public ReadOnly Property ToolPanel As Control
        Get
            Return Parent
        End Get
    End Property
    Public ReadOnly Property LastPanel As Control
        Get
            Return Parent
        End Get
    End Property
    ' Part #39 (morph): the host of the panel, which the commands enable (SingletonHolder474/475).
    ' Part #41 (orthotics): the panel that commands lock and free (CommandEvents), as the other
    ' commands enable the panel's window.
    Public ReadOnly Property CommandPanel As BrariRexPanel
        Get
            Return Me
        End Get
    End Property
    Public Sub CommandLock(enabled As Boolean)
        Parent.Enabled = enabled
    End Sub
End Class
