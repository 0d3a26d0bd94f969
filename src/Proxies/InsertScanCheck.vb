''' <summary>
''' Returns the Insert's own HasScan value.
''' </summary>
Friend NotInheritable Class InsertScanCheck
    Friend Shared Function HasScan(o As Insert) As Boolean
        Return o.HasScan
    End Function
End Class
