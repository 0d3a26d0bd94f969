''' <summary>
''' Thirteen methods, whatever their names, each return the Last's TrimLastByInsertSurface flag
''' unchanged. Names such as GetRemoveLiftTop, IsMirrored, IsOrthotropic or IsTruncated do not
''' select a different property; every one reads the same flag, so callers get identical results
''' from any of them.
''' </summary>
Friend NotInheritable Class FlagSettingsReader
    Friend Shared Function Check(o As Last) As Boolean
        Return o.TrimLastByInsertSurface
    End Function
    Friend Shared Function GetFlag(o As Last) As Boolean
        Return o.TrimLastByInsertSurface
    End Function
    ''' <summary>
    ''' Reads TrimLastByInsertSurface, exactly like the other twelve methods in this class.
    ''' </summary>
    Friend Shared Function GetRemoveLiftTop(o As Last) As Boolean
        Return o.TrimLastByInsertSurface
    End Function
    Friend Shared Function GetValue(o As Last) As Boolean
        Return o.TrimLastByInsertSurface
    End Function
    Friend Shared Function Invoke(o As Last) As Boolean
        Return o.TrimLastByInsertSurface
    End Function
    Friend Shared Function IsEnabled(o As Last) As Boolean
        Return o.TrimLastByInsertSurface
    End Function
    Friend Shared Function IsMirrored(o As Last) As Boolean
        Return o.TrimLastByInsertSurface
    End Function
    Friend Shared Function IsOrthotropic(o As Last) As Boolean
        Return o.TrimLastByInsertSurface
    End Function
    Friend Shared Function IsSet(o As Last) As Boolean
        Return o.TrimLastByInsertSurface
    End Function
    Friend Shared Function IsTruncated(o As Last) As Boolean
        Return o.TrimLastByInsertSurface
    End Function
    Friend Shared Function Read(o As Last) As Boolean
        Return o.TrimLastByInsertSurface
    End Function
    Friend Shared Function ReadFlag(o As Last) As Boolean
        Return o.TrimLastByInsertSurface
    End Function
    ''' <summary>
    ''' tkq is one more alias of the same read; changing its body alone would break that
    ''' equivalence.
    ''' </summary>
    Friend Shared Function tkq(o As Last) As Boolean
        Return o.TrimLastByInsertSurface
    End Function
End Class
