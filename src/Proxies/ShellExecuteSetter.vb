''' <summary>
''' Sets UseShellExecute, which must be False before Process.Start whenever the standard streams are
''' to be redirected.
''' </summary>
Friend NotInheritable Class ShellExecuteSetter
    Friend Shared Sub Apply(ByVal info As ProcessStartInfo, ByVal value As Boolean)
        info.UseShellExecute = value
    End Sub
End Class
