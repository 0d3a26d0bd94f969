' Runs geometry operations on Rhino breps and one SubD by adding the inputs to the document as
' named objects, running a scripted command through RunScript, and taking the newest document
' object as the result. Each function follows the same sequence: turn off view redraw, add the
' inputs, run the script, read the result's geometry, delete the result and the inputs, then turn
' redraw back on only if it was on. The order matters: the inputs must be in the document before
' RunScript runs, and the result's geometry must be read before its object is deleted. The two
' trim functions also reject a result that is really one of the inputs, and can compare bounding
' boxes against the original brep.
Partial Module BrepOperations

    ''' <summary>
    ''' Adds b and blocks to the document under names, runs a scripted command on them and returns
    ''' the newest object as a Brep. Returns b instead when the script adds no Brep, or when a
    ''' bound check is requested and fails.
    ''' </summary>
    Public Function TrimBrepByBounds(rhdoc As Rhino.RhinoDoc, b As Rhino.Geometry.Brep, blocks As Rhino.Geometry.Brep, extend As Boolean, shortcurve As Boolean) As Rhino.Geometry.Brep
        Dim redraw As Boolean = True
        ' Redraw is turned back on at the end only if it was on at entry, so a caller that had
        ' already turned it off keeps it off.
        Dim redrawOff As Boolean = Not rhdoc.Views.RedrawEnabled
        If redrawOff Then redraw = False
        rhdoc.Views.RedrawEnabled = False

        Dim settings As New Rhino.DocObjects.ObjectAttributes()
        settings.Name = StringTable.sus(65662)
        Dim brepID As Guid = rhdoc.Objects.AddBrep(b, settings)
        settings.Name = StringTable.sus(73668)
        Dim blocksID As Guid = rhdoc.Objects.AddBrep(blocks, settings)
        ' The second argument echoes the script on the command line here; the other functions pass
        ' False.
        Rhino.RhinoApp.RunScript(StringTable.sus(73632), True)
        ' The result is found by recency, not by an ID the script hands back, so whatever object
        ' the script adds last is taken.
        Dim resultID As Guid = rhdoc.Objects.MostRecentObject().Id
        ' If the script added nothing, the newest object is one of the two inputs; clearing
        ' resultID stops an input from being returned or deleted twice.
        If resultID = brepID OrElse resultID = blocksID Then resultID = Guid.Empty
        Dim bottombrep As Rhino.Geometry.Brep = Nothing
        ' TryCast yields Nothing when the newest object's geometry is not a Brep.
        If resultID <> Guid.Empty Then bottombrep = TryCast(rhdoc.Objects.FindId(resultID).Geometry, Rhino.Geometry.Brep)
        If resultID <> Guid.Empty Then rhdoc.Objects.Delete(resultID, True)
        rhdoc.Objects.Delete(brepID, True)
        rhdoc.Objects.Delete(blocksID, True)
        If redraw Then rhdoc.Views.RedrawEnabled = True
        ' When the script adds nothing or the newest object is not a Brep, b is returned as it
        ' is, as when a bound check fails.
        If bottombrep Is Nothing Then Return b

        If extend Then
            Dim addbrepsize As Rhino.Geometry.BoundingBox = b.GetBoundingBox(True)
            Dim bottombrepsize As Rhino.Geometry.BoundingBox = bottombrep.GetBoundingBox(True)
            ' maxChanged is true only when none of the three Max coordinates match exactly.
            ' Example: b Max (10,5,3) and result Max (8,5,2) share Y, so the result is kept; with
            ' result Max (8,4,2) nothing matches, so b is returned. The comparison uses no
            ' tolerance.
            Dim maxChanged As Boolean = Not (bottombrepsize.Max.X = addbrepsize.Max.X Or bottombrepsize.Max.Y = addbrepsize.Max.Y Or bottombrepsize.Max.Z = addbrepsize.Max.Z)
            If maxChanged Then Return b
        End If

        If shortcurve Then
            Dim addbrepsize As Rhino.Geometry.BoundingBox = b.GetBoundingBox(True)
            Dim bottombrepsize As Rhino.Geometry.BoundingBox = bottombrep.GetBoundingBox(True)
            ' The same test applies to the Min corner: one exactly matching Min coordinate keeps
            ' the result. When extend and shortcurve are both set, both corners must pass.
            Dim minChanged As Boolean = Not (bottombrepsize.Min.X = addbrepsize.Min.X Or bottombrepsize.Min.Y = addbrepsize.Min.Y Or bottombrepsize.Min.Z = addbrepsize.Min.Z)
            If minChanged Then Return b
        End If

        Return bottombrep
    End Function

    Public Function TrimBrepByBrepList(rhdoc As Rhino.RhinoDoc, b As Rhino.Geometry.Brep, _blocks As List(Of Rhino.Geometry.Brep), extend As Boolean, shortcurve As Boolean) As Rhino.Geometry.Brep
        Dim redraw As Boolean = True
        Dim redrawOff As Boolean = Not rhdoc.Views.RedrawEnabled
        If redrawOff Then redraw = False
        rhdoc.Views.RedrawEnabled = False

        Dim blocksettings As New Rhino.DocObjects.ObjectAttributes()
        blocksettings.Name = StringTable.sus(73162)
        Dim brepID As Guid = rhdoc.Objects.AddBrep(b, blocksettings)
        Dim blockids As New List(Of Guid)
        ' With an empty list lastBlock is -1, neither loop runs, and blockNames stays empty.
        Dim lastBlock As Integer = _blocks.Count - 1
        Dim blockNames As String = ""
        For i As Integer = 0 To lastBlock
            ' Each block gets the same base name with its index appended, so names differ within
            ' one call.
            blocksettings.Name = StringTable.sus(73176) & i
            blockids.Add(rhdoc.Objects.AddBrep(_blocks(i), blocksettings))
            ' Each name is appended after a separator string, so the script line built below names
            ' every block.
            blockNames = blockNames & StringTable.sus(73003) & blocksettings.Name
        Next

        ' The command text is a fixed prefix, then the block name list, then a fixed suffix.
        Rhino.RhinoApp.RunScript(StringTable.sus(72999) & blockNames & StringTable.sus(72981), False)
        Dim resultID As Guid = rhdoc.Objects.MostRecentObject().Id
        ' Contains checks every block ID, so a script that adds nothing is caught whichever input
        ' ended up newest.
        If resultID = brepID OrElse blockids.Contains(resultID) Then resultID = Guid.Empty
        Dim bottombrep As Rhino.Geometry.Brep = Nothing
        If resultID <> Guid.Empty Then bottombrep = TryCast(rhdoc.Objects.FindId(resultID).Geometry, Rhino.Geometry.Brep)
        If resultID <> Guid.Empty Then rhdoc.Objects.Delete(resultID, True)
        rhdoc.Objects.Delete(brepID, True)
        Dim lastID As Integer = _blocks.Count - 1
        ' blockids holds one entry per block, in the same order as _blocks, so j indexes it safely
        ' up to _blocks.Count - 1.
        For j As Integer = 0 To lastID
            rhdoc.Objects.Delete(blockids(j), True)
        Next
        If redraw Then rhdoc.Views.RedrawEnabled = True
        If bottombrep Is Nothing Then Return b

        If extend Then
            Dim addbrepsize As Rhino.Geometry.BoundingBox = b.GetBoundingBox(True)
            Dim bottombrepsize As Rhino.Geometry.BoundingBox = bottombrep.GetBoundingBox(True)
            Dim maxChanged As Boolean = Not (bottombrepsize.Max.X = addbrepsize.Max.X Or bottombrepsize.Max.Y = addbrepsize.Max.Y Or bottombrepsize.Max.Z = addbrepsize.Max.Z)
            If maxChanged Then Return b
        End If

        If shortcurve Then
            Dim addbrepsize As Rhino.Geometry.BoundingBox = b.GetBoundingBox(True)
            Dim bottombrepsize As Rhino.Geometry.BoundingBox = bottombrep.GetBoundingBox(True)
            Dim minChanged As Boolean = Not (bottombrepsize.Min.X = addbrepsize.Min.X Or bottombrepsize.Min.Y = addbrepsize.Min.Y Or bottombrepsize.Min.Z = addbrepsize.Min.Z)
            If minChanged Then Return b
        End If

        Return bottombrep
    End Function

    Public Function ApplyBrepOperation(rhdoc As Rhino.RhinoDoc, b As Rhino.Geometry.Brep, block As Rhino.Geometry.Brep) As Rhino.Geometry.Brep
        Dim redraw As Boolean = True
        Dim redrawOff As Boolean = Not rhdoc.Views.RedrawEnabled
        If redrawOff Then redraw = False
        rhdoc.Views.RedrawEnabled = False

        Dim settings As New Rhino.DocObjects.ObjectAttributes()
        settings.Name = StringTable.sus(72695)
        Dim brepID As Guid = rhdoc.Objects.AddBrep(b, settings)
        settings.Name = StringTable.sus(72701)
        Dim blockID As Guid = rhdoc.Objects.AddBrep(block, settings)
        Rhino.RhinoApp.RunScript(StringTable.sus(72789), False)
        Dim resultID As Guid = rhdoc.Objects.MostRecentObject().Id
        ' The newest object is taken without comparing it to the inputs; the cast gives Nothing
        ' for a non-Brep result, and that Nothing is returned to the caller.
        Dim result As Rhino.Geometry.Brep = TryCast(rhdoc.Objects.FindId(resultID).Geometry, Rhino.Geometry.Brep)
        rhdoc.Objects.Delete(resultID, True)
        rhdoc.Objects.Delete(brepID, True)
        rhdoc.Objects.Delete(blockID, True)
        If redraw Then rhdoc.Views.RedrawEnabled = True

        Return result
    End Function

    Public Function ApplySubDOperation(rhdoc As Rhino.RhinoDoc, b As Rhino.Geometry.SubD, block As Rhino.Geometry.Brep) As Rhino.Geometry.Brep
        Dim redraw As Boolean = True
        Dim redrawOff As Boolean = Not rhdoc.Views.RedrawEnabled
        If redrawOff Then redraw = False
        rhdoc.Views.RedrawEnabled = False

        Dim settings As New Rhino.DocObjects.ObjectAttributes()
        settings.Name = StringTable.sus(72410)
        ' The input is added as a SubD, but the result is still read as a Brep, so a non-Brep
        ' result comes back as Nothing.
        Dim subdID As Guid = rhdoc.Objects.AddSubD(b, settings)
        settings.Name = StringTable.sus(72376)
        Dim blockID As Guid = rhdoc.Objects.AddBrep(block, settings)
        Rhino.RhinoApp.RunScript(StringTable.sus(72329), False)
        Dim resultID As Guid = rhdoc.Objects.MostRecentObject().Id
        Dim result As Rhino.Geometry.Brep = TryCast(rhdoc.Objects.FindId(resultID).Geometry, Rhino.Geometry.Brep)
        rhdoc.Objects.Delete(resultID, True)
        rhdoc.Objects.Delete(subdID, True)
        rhdoc.Objects.Delete(blockID, True)
        If redraw Then rhdoc.Views.RedrawEnabled = True

        Return result
    End Function

    Public Function ApplyBrepOperationAlternate(rhdoc As Rhino.RhinoDoc, b As Rhino.Geometry.Brep, block As Rhino.Geometry.Brep) As Rhino.Geometry.Brep
        Dim redraw As Boolean = True
        Dim redrawOff As Boolean = Not rhdoc.Views.RedrawEnabled
        If redrawOff Then redraw = False
        rhdoc.Views.RedrawEnabled = False

        Dim settings As New Rhino.DocObjects.ObjectAttributes()
        settings.Name = StringTable.sus(72014)
        Dim brepID As Guid = rhdoc.Objects.AddBrep(b, settings)
        settings.Name = StringTable.sus(72149)
        Dim blockID As Guid = rhdoc.Objects.AddBrep(block, settings)
        ' The steps are the same as in ApplyBrepOperation; only the object names and the script
        ' text passed to RunScript differ.
        Rhino.RhinoApp.RunScript(StringTable.sus(72100), False)
        Dim resultID As Guid = rhdoc.Objects.MostRecentObject().Id
        Dim result As Rhino.Geometry.Brep = TryCast(rhdoc.Objects.FindId(resultID).Geometry, Rhino.Geometry.Brep)
        rhdoc.Objects.Delete(resultID, True)
        rhdoc.Objects.Delete(brepID, True)
        rhdoc.Objects.Delete(blockID, True)
        If redraw Then rhdoc.Views.RedrawEnabled = True

        Return result
    End Function

End Module
