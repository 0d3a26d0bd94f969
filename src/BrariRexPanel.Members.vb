' Members of BrariRexPanel that files of the first commit call and that no file declares (DESIGN.md, "Members that exist nowhere").
Imports Rhino
Imports Rhino.Geometry
Imports Rhino.DocObjects

Partial Public Class BrariRexPanel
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
    ' Part #40 (feet): the panel's foot measure boxes under the import form's names.
    Friend ReadOnly Property Measurement1Label As TextBox
        Get
            Return ValueBox15
        End Get
    End Property
    Friend ReadOnly Property Measurement19Label As TextBox
        Get
            Return ValueBox16
        End Get
    End Property
    Friend ReadOnly Property Measurement2Label As TextBox
        Get
            Return ValueBox17
        End Get
    End Property
    Friend ReadOnly Property Measurement20Label As TextBox
        Get
            Return ValueBox18
        End Get
    End Property
    Friend ReadOnly Property Measurement13Label As TextBox
        Get
            Return ValueBox19
        End Get
    End Property
    Friend ReadOnly Property Measurement14Label As TextBox
        Get
            Return ValueBox20
        End Get
    End Property
    Friend ReadOnly Property Measurement6Label As TextBox
        Get
            Return ValueBox21
        End Get
    End Property
    Friend ReadOnly Property Measurement7Label As TextBox
        Get
            Return ValueBox22
        End Get
    End Property
    Friend ReadOnly Property Measurement8Label As TextBox
        Get
            Return ValueBox23
        End Get
    End Property
    Friend ReadOnly Property Measurement9Label As TextBox
        Get
            Return ValueBox24
        End Get
    End Property
    Friend ReadOnly Property Measurement12Label As TextBox
        Get
            Return ValueBox25
        End Get
    End Property
    Friend ReadOnly Property Measurement11Label As TextBox
        Get
            Return ValueBox26
        End Get
    End Property
End Class
