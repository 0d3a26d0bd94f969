' Members of BrariRexPanel that files of the first commit call and that no file declares (DESIGN.md, "Members that exist nowhere").
Imports Rhino
Imports Rhino.Geometry
Imports Rhino.DocObjects

Partial Public Class BrariRexPanel
    ' The fit commands: the button they switch off while they run, the panel's window.
    Public ReadOnly Property CheckableButton3 As Control
        Get
            Return Parent
        End Get
    End Property
    ' Commands that change the last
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
    ' Morph: the host of the panel, which the commands enable (SingletonHolder474/475).
    ' Orthotics: the panel that commands lock and free (CommandEvents), as the other
    ' commands enable the panel's window.
    Public ReadOnly Property CommandPanel As BrariRexPanel
        Get
            Return Me
        End Get
    End Property
    Public Sub CommandLock(enabled As Boolean)
        Parent.Enabled = enabled
    End Sub
    ''' <summary>The panel is installed when it stands in its window.</summary>
    Public ReadOnly Property isMenuInstalled As Boolean
        Get
            Return Parent IsNot Nothing
        End Get
    End Property
    ''' <summary>Makes a form of the type and shows it, modal or not, on top or not.</summary>
    Public Sub AddNewForm(formType As Type, modal As Boolean, topMost As Boolean)
        Dim form As Form = CType(Activator.CreateInstance(formType), Form)
        form.TopMost = topMost
        If modal Then form.ShowDialog() Else form.Show()
    End Sub
    ' The shoe measures, the check distance, the last placed foot and insert and their depths of the placement.
    Public Property widthSchuh As Double
    Public Property lenghtSchuh As Double
    Public Property heelschuh As Double
    Public Property checkMinimumDistance As Double
    Public Property lastFoot As BrariRex.docObj.Foot
    Public Property lastInsert As BrariRex.docObj.Insert
    Public Property latestAbsoluteDepth As Double
    Public Property insertHeight As Double
    ' Feet: the panel's foot measure boxes under the import form's names.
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
    ' CreateMetPad
    Public ReadOnly Property EditButton As Control
        Get
            Return Parent
        End Get
    End Property
    ' VacuumForm: the boxes the vacuum form writes the last's measures 1-12 to, the
    ' designer's ValueBox29-40; its outline and section boxes are the designer's by their names.
    Friend ReadOnly Property txtMeasure1 As TextBox
        Get
            Return ValueBox29
        End Get
    End Property
    Friend ReadOnly Property txtMeasure2 As TextBox
        Get
            Return ValueBox30
        End Get
    End Property
    Friend ReadOnly Property txtMeasure3 As TextBox
        Get
            Return ValueBox31
        End Get
    End Property
    Friend ReadOnly Property txtMeasure4 As TextBox
        Get
            Return ValueBox32
        End Get
    End Property
    Friend ReadOnly Property txtMeasure5 As TextBox
        Get
            Return ValueBox33
        End Get
    End Property
    Friend ReadOnly Property txtMeasure6 As TextBox
        Get
            Return ValueBox34
        End Get
    End Property
    Friend ReadOnly Property txtMeasure7 As TextBox
        Get
            Return ValueBox35
        End Get
    End Property
    Friend ReadOnly Property txtMeasure8 As TextBox
        Get
            Return ValueBox36
        End Get
    End Property
    Friend ReadOnly Property txtMeasure9 As TextBox
        Get
            Return ValueBox37
        End Get
    End Property
    Friend ReadOnly Property txtMeasure10 As TextBox
        Get
            Return ValueBox38
        End Get
    End Property
    Friend ReadOnly Property txtMeasure11 As TextBox
        Get
            Return ValueBox39
        End Get
    End Property
    Friend ReadOnly Property txtMeasure12 As TextBox
        Get
            Return ValueBox40
        End Get
    End Property
End Class
