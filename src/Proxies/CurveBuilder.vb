''' <summary>
''' Starts the main BrariRex build on a Rhino document by forwarding eleven Boolean flags, unchanged
''' and in the same order, to MainForm.RunBrariRexBuild; all three members run that same build.
''' </summary>
Friend NotInheritable Class CurveBuilder
    ''' <summary>
    ''' This sub sets no layer visibility itself; it runs the full build and discards the Boolean
    ''' result.
    ''' </summary>
    Friend Shared Sub SetLayerVisibility(doc As Rhino.RhinoDoc, reuseSettings As Boolean, rebuildLast As Boolean, rebuildFlange As Boolean, rebuildInsert As Boolean, rebuildInsertSide As Boolean, rebuildBottom As Boolean, rebuildBottomEdge As Boolean, keepFlange As Boolean, keepValues As Boolean, insertOption As Boolean)
        MainForm.RunBrariRexBuild(doc, reuseSettings, rebuildLast, rebuildFlange, rebuildInsert, rebuildInsertSide, rebuildBottom, rebuildBottomEdge, keepFlange, keepValues, insertOption)
    End Sub
    ''' <summary>
    ''' Build and Invoke return whatever RunBrariRexBuild reports. All eleven flags share the
    ''' Boolean type, so passing two in the wrong order compiles silently; named arguments guard
    ''' against that.
    ''' </summary>
    Friend Shared Function Build(doc As Rhino.RhinoDoc, reuseSettings As Boolean, rebuildLast As Boolean, rebuildFlange As Boolean, rebuildInsert As Boolean, rebuildInsertSide As Boolean, rebuildBottom As Boolean, rebuildBottomEdge As Boolean, keepFlange As Boolean, keepValues As Boolean, insertOption As Boolean) As Boolean
        Return MainForm.RunBrariRexBuild(doc, reuseSettings, rebuildLast, rebuildFlange, rebuildInsert, rebuildInsertSide, rebuildBottom, rebuildBottomEdge, keepFlange, keepValues, insertOption)
    End Function
    Friend Shared Function Invoke(doc As Rhino.RhinoDoc, reuseSettings As Boolean, rebuildLast As Boolean, rebuildFlange As Boolean, rebuildInsert As Boolean, rebuildInsertSide As Boolean, rebuildBottom As Boolean, rebuildBottomEdge As Boolean, keepFlange As Boolean, keepValues As Boolean, insertOption As Boolean) As Boolean
        Return MainForm.RunBrariRexBuild(doc, reuseSettings, rebuildLast, rebuildFlange, rebuildInsert, rebuildInsertSide, rebuildBottom, rebuildBottomEdge, keepFlange, keepValues, insertOption)
    End Function
End Class
