' Members of BrariRexPanel that files of the first commit call and that no file declares (DESIGN.md, "Members that exist nowhere").
Imports Rhino
Imports Rhino.Geometry
Imports Rhino.DocObjects

Partial Public Class BrariRexPanel
    ' Part #39 (morph): the host of the panel, which the commands enable (SingletonHolder474/475).
    Public ReadOnly Property MainPanel As System.Windows.Forms.Control
        Get
            Return Parent
        End Get
    End Property
End Class
