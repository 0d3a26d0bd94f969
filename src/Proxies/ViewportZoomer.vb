''' <summary>
''' Builds the zoom rectangle with corner1 as left-top and corner2 as right-bottom. For example,
''' corners (10,20) and (110,80) give width 100 and height 60.
''' </summary>
Friend NotInheritable Class ViewportZoomer
    Friend Shared Function ZoomWindow(viewport As Rhino.Display.RhinoViewport, corner1 As System.Drawing.Point, corner2 As System.Drawing.Point) As Boolean
        Return viewport.ZoomWindow(System.Drawing.Rectangle.FromLTRB(corner1.X, corner1.Y, corner2.X, corner2.Y))
    End Function
End Class
