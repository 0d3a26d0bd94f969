''' <summary>
''' Writes FivePointMedialArchCurves on an Insert; InsertOptionReaderC reads it back.
''' </summary>
Friend NotInheritable Class InsertOptionWriterC
    Friend Shared Sub SetValue(o As Insert, value As Boolean)
        o.FivePointMedialArchCurves = value
    End Sub
End Class
