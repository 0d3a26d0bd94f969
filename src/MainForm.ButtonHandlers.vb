' Button handlers of the form that all work on one shared object from
' SingletonHolder455.Instance(), from which the foot, last and insert models are read. The grid
' handler builds two tables of values. For each row and column in a range read from the form's
' controls, it pushes one position and offset into the last, runs the selection, refresh and write
' steps, and collects the resulting breps. The breps are added to the document only after every
' cell is done. The snap handler compares the owner's and parent's edges against the active
' object's width, and the script handlers each show a message, pass a string with the last to
' ClipboardWriter, and set a flag on the shared object.
Partial Friend NotInheritable Class MainForm
    Inherits Form

    Private Sub ApplyGridButton_Click(sender As Object, e As EventArgs)
        Dim footModel As Global.BrariRex.Foot = SingletonHolder479.GetFoot(SingletonHolder455.Instance())
        Dim shoeLast As Global.BrariRex.Last = SingletonHolder456.GetLast(SingletonHolder455.Instance())
        Dim insertModel As Global.BrariRex.Insert = SingletonHolder457.GetInsert(SingletonHolder455.Instance())
        ' positionRows and offsetRows get one inner list per row, with bounds and step taken from
        ' DataTables; they must cover every row and column a user can enter below, because
        ' positionRows(row) throws ArgumentOutOfRangeException for a row outside the built list.
        Dim offsetRows As List(Of List(Of Double)) = MatrixFactory.Create()
        Dim positionRows As List(Of List(Of Double)) = MatrixFactory.Create()

        For row As Integer = DataTables.GetInt(0) To DataTables.GetInt(59) Step DataTables.GetInt(2)
            Dim positions As List(Of Double) = DoubleListFactory.Create()
            Dim offsets As List(Of Double) = DoubleListFactory.Create()
            For col As Integer = DataTables.GetInt(0) To DataTables.GetInt(8) Step DataTables.GetInt(2)
                ' Position depends only on row (a base plus a slope times row), so every column of
                ' a row gets the same position.
                Dim position As Double = DataTables.GetDouble(122) + DataTables.GetDouble(123) * row
                VectorAppender.Append(positions, position)
                Dim offset As Double
                ' The first column's offset is linear in row; each later column adds a fixed
                ' increment to the offset already stored in this row at index col minus the step.
                ' With base b, slope s and increment d, row r gives b + s*r, then b + s*r + d,
                ' then b + s*r + 2d, if the step moves one entry at a time.
                If col = DataTables.GetInt(0) Then
                    offset = DataTables.GetDouble(124) + DataTables.GetDouble(125) * row
                Else
                    offset = ListItemReader.GetItem(offsets, col - DataTables.GetInt(2)) + DataTables.GetDouble(126)
                End If
                VectorAppender.Append(offsets, offset)
            Next
            positionRows.Add(positions)
            offsetRows.Add(offsets)
        Next

        ' The row and column range and a length scale come from form controls; both ranges include
        ' their end values.
        Dim firstRow As Integer = IntegerConverter.ToInteger(ControlValueReader.GetValue(FormControlLocator.GetControl(Me)))
        Dim lastRow As Integer = IntegerConverter.ToInteger(ControlValueReader.GetValue(FormAreaLookup.GetControl(Me)))
        Dim firstColumn As Integer = IntegerConverter.ToInteger(ControlValueReader.GetValue(FormIntLookup.GetControl(Me)))
        Dim lastColumn As Integer = IntegerConverter.ToInteger(ControlValueReader.GetValue(ViewFormLookup.GetControl(Me)))
        Dim scale As Double = ValueConverter2.ToDouble(ControlValueReader.GetValue(FormDoubleLookup.GetControl(Me)))
        Dim breps As List(Of Rhino.Geometry.Brep) = BrepListFactory.Create()

        For row As Integer = firstRow To lastRow Step DataTables.GetInt(2)
            For col As Integer = firstColumn To lastColumn Step DataTables.GetInt(2)
                ' Order matters here: the last receives this cell's position, offset and scaled
                ' length before selection and refresh run on it. The remove, hide, mark and apply
                ' calls then act on that modified last before sections and curves are written.
                ' AddLength adds the current length times scale, so a length of 250 with scale
                ' 0.02 adds 5.
                PointAdder2.AddPoint(shoeLast, ListItemReader.GetItem(positionRows(row), col))
                SingletonHolder503.SetValue(shoeLast, ListItemReader.GetItem(offsetRows(row), col))
                LengthAdder.AddLength(shoeLast, SingletonHolder468.GetLength(shoeLast) * scale)
                CurveSelectionHelper.Select(footModel, shoeLast, insertModel)
                ViewRefresher.Refresh()
                EntityRemover.Remove(shoeLast)
                EntityHider.Hide(shoeLast)
                EntityMarker.Mark(shoeLast)
                SingletonHolder504.Apply(shoeLast)
                ' The insert and value are re-read from the shared instance on each cell instead
                ' of reusing insertModel.
                SectionWriter.Write(SingletonHolder457.GetInsert(SingletonHolder455.Instance()))
                CurveWriter2.Write(SingletonHolder535.GetValue(SingletonHolder455.Instance()))
                CurveBuilder.Build(ShapeLookup.GetShape(SingletonHolder455.Instance()), DataTables.GetInt(0) <> 0, DataTables.GetInt(2) <> 0, DataTables.GetInt(2) <> 0, DataTables.GetInt(2) <> 0, DataTables.GetInt(2) <> 0, DataTables.GetInt(2) <> 0, DataTables.GetInt(2) <> 0, DataTables.GetInt(0) <> 0, DataTables.GetInt(0) <> 0, DataTables.GetInt(0) <> 0)
                ' Each cell's breps are only collected here; nothing is added to the document
                ' until both loops finish.
                BrepListAdder.AddRange(breps, BrepArrayConverter.ToBreps(shoeLast))
            Next
        Next

        ' Every collected brep is added by index to the document of the shape looked up from the
        ' shared instance, and then completion runs on the active object.
        Dim lastIndex As Integer = BrepCounter.Count(breps) - DataTables.GetInt(2)
        For index As Integer = DataTables.GetInt(0) To lastIndex Step DataTables.GetInt(2)
            BrepAdder.Add(DocumentAccess2.GetDocument(ShapeLookup.GetShape(SingletonHolder455.Instance())), BrepItemPicker.GetItem(breps, index))
        Next
        ExitHandler.Complete(ActiveDocumentProvider.GetActive())
    End Sub

    ''' <summary>
    ''' Each edge is an x position plus a width times a table factor. The handler takes the absolute
    ''' distance of each edge from the active object's width and writes the edge of the farther one
    ''' back. For example, with width 1000, owner edge 980 and parent edge 700, the distances are 20
    ''' and 300, so the owner is closer and 700 is written.
    ''' </summary>
    Private Sub SnapWidthButton_Click(sender As Object, e As EventArgs)
        Dim location As Point = PointFactory.GetLocation(FormHandleProvider.GetOwner(Me))
        Dim ownerEdge As Integer = PointOffsetReader.GetX(location) + ScalarConverter.GetWidth(FormHandleProvider.GetOwner(Me)) * DataTables.GetInt(1)
        location = PointFactory.GetLocation(ParentHandleProvider.GetParent(Me))
        Dim parentEdge As Integer = PointOffsetReader.GetX(location) + ScalarConverter.GetWidth(ParentHandleProvider.GetParent(Me)) * DataTables.GetInt(1)
        Dim ownerDistance As Integer = SingletonHolder57.Absolute(ScalarConverter.GetWidth(ActiveDocumentProvider.GetActive()) - ownerEdge)
        Dim parentDistance As Integer = SingletonHolder57.Absolute(ScalarConverter.GetWidth(ActiveDocumentProvider.GetActive()) - parentEdge)
        Dim ownerIsCloser As Boolean = ownerDistance < parentDistance
        If ownerIsCloser Then
            DocumentAccessor.SetValue(ActiveDocumentProvider.GetActive(), parentEdge)
            MessageBoxer.Show(FormHandleProvider.GetOwner(Me), StringTable.GetString(77343))
        Else
            DocumentAccessor.SetValue(ActiveDocumentProvider.GetActive(), ownerEdge)
            MessageBoxer.Show(FormHandleProvider.GetOwner(Me), StringTable.GetString(77437))
        End If
    End Sub

    ''' <summary>
    ''' Forwards the title, the handle, a table entry and the handle's width to
    ''' SingletonHolder58.Apply.
    ''' </summary>
    Private Sub AlignButton_Click(sender As Object, e As EventArgs)
        SingletonHolder58.Apply(FormTitleProvider.GetTitle(Me), FormHandleProvider2.GetHandle(Me), DataTables.GetInt(0), ScalarConverter.GetWidth(FormHandleProvider2.GetHandle(Me)))
    End Sub

    ''' <summary>
    ''' The five script handlers differ only in their two string table entries: each shows a message
    ''' owned by the form's handle, passes the last and a string to ClipboardWriter, then sets the
    ''' shared instance's flag from a table comparison.
    ''' </summary>
    Private Sub ScriptButton1_Click(sender As Object, e As EventArgs)
        MessageBoxer.Show(FormHandleProvider2.GetHandle(Me), StringTable.GetString(77241))
        ClipboardWriter.Write(SingletonHolder456.GetLast(SingletonHolder455.Instance()), StringTable.GetString(77191))
        SingletonHolder534.SetFlag(SingletonHolder455.Instance(), DataTables.GetInt(2) <> 0)
    End Sub

    Private Sub ScriptButton2_Click(sender As Object, e As EventArgs)
        MessageBoxer.Show(FormHandleProvider2.GetHandle(Me), StringTable.GetString(77261))
        ClipboardWriter.Write(SingletonHolder456.GetLast(SingletonHolder455.Instance()), StringTable.GetString(77311))
        SingletonHolder534.SetFlag(SingletonHolder455.Instance(), DataTables.GetInt(2) <> 0)
    End Sub

    Private Sub ScriptButton3_Click(sender As Object, e As EventArgs)
        MessageBoxer.Show(FormHandleProvider2.GetHandle(Me), StringTable.GetString(77116))
        ClipboardWriter.Write(SingletonHolder456.GetLast(SingletonHolder455.Instance()), StringTable.GetString(77086))
        SingletonHolder534.SetFlag(SingletonHolder455.Instance(), DataTables.GetInt(2) <> 0)
    End Sub

    Private Sub ScriptButton4_Click(sender As Object, e As EventArgs)
        MessageBoxer.Show(FormHandleProvider2.GetHandle(Me), StringTable.GetString(77148))
        ClipboardWriter.Write(SingletonHolder456.GetLast(SingletonHolder455.Instance()), StringTable.GetString(77171))
        SingletonHolder534.SetFlag(SingletonHolder455.Instance(), DataTables.GetInt(2) <> 0)
    End Sub

    Private Sub ScriptButton5_Click(sender As Object, e As EventArgs)
        MessageBoxer.Show(FormHandleProvider2.GetHandle(Me), StringTable.GetString(76932))
        ClipboardWriter.Write(SingletonHolder456.GetLast(SingletonHolder455.Instance()), StringTable.GetString(76834))
        SingletonHolder534.SetFlag(SingletonHolder455.Instance(), DataTables.GetInt(2) <> 0)
    End Sub
End Class
