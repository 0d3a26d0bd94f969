' Members of BrariRexPanel that files of the first commit call and that no file declares (DESIGN.md, "Members that exist nowhere").
Imports Rhino
Imports Rhino.Geometry
Imports Rhino.DocObjects

Partial Public Class BrariRexPanel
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
