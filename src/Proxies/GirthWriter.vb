''' <summary>
''' Seven numbered writers each store a Double into one girth property of a Last, matching
''' GirthReader by number, so a value read through reader n can be written back through writer n. No
''' range check happens here: zero, negative or NaN values go straight to the property.
''' </summary>
Friend NotInheritable Class GirthWriter1
    Friend Shared Sub Invoke(o As Last, value As Double)
        o.BallGirth = value
    End Sub
End Class

''' <summary>
''' Index 2 writes the long heel girth.
''' </summary>
Friend NotInheritable Class GirthWriter2
    Friend Shared Sub Invoke(o As Last, value As Double)
        o.LongHeelGirth = value
    End Sub
End Class

''' <summary>
''' Index 3 writes the short heel girth.
''' </summary>
Friend NotInheritable Class GirthWriter3
    Friend Shared Sub Invoke(o As Last, value As Double)
        o.ShortHeelGirth = value
    End Sub
End Class

''' <summary>
''' Index 4 writes the arch girth.
''' </summary>
Friend NotInheritable Class GirthWriter4
    Friend Shared Sub Invoke(o As Last, value As Double)
        o.ArchGirth = value
    End Sub
End Class

''' <summary>
''' Index 5 writes the instep girth.
''' </summary>
Friend NotInheritable Class GirthWriter5
    Friend Shared Sub Invoke(o As Last, value As Double)
        o.InstepGirth = value
    End Sub
End Class

''' <summary>
''' Index 6 writes the first waist girth.
''' </summary>
Friend NotInheritable Class GirthWriter6
    Friend Shared Sub Invoke(o As Last, value As Double)
        o.WaistGirth = value
    End Sub
End Class

''' <summary>
''' Index 7 writes the second waist girth.
''' </summary>
Friend NotInheritable Class GirthWriter7
    Friend Shared Sub Invoke(o As Last, value As Double)
        o.Waist2Girth = value
    End Sub
End Class
