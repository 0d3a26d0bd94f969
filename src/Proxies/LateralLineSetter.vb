''' <summary>
''' Stores the Line in the plug-in's FrontLine, which LateralLineGetter reads.
''' </summary>
Friend NotInheritable Class LateralLineSetter
    Friend Shared Sub SetLine(p As BrariRex.BrariRexPlugIn, value As Rhino.Geometry.Line)
        p.FrontLine = value
    End Sub
End Class
