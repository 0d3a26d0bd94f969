''' <summary>
''' Seven numbered readers each return one girth of a Last as a Double, with no conversion.
''' GirthWriter uses the same numbers, so reader n and writer n always touch the same property.
''' </summary>
Friend NotInheritable Class GirthReader1
    Friend Shared Function Invoke(o As Last) As Double
        Return o.BallGirth
    End Function
End Class

''' <summary>
''' Index 2 reads the long heel girth.
''' </summary>
Friend NotInheritable Class GirthReader2
    Friend Shared Function Invoke(o As Last) As Double
        Return o.LongHeelGirth
    End Function
End Class

''' <summary>
''' Index 3 reads the short heel girth.
''' </summary>
Friend NotInheritable Class GirthReader3
    Friend Shared Function Invoke(o As Last) As Double
        Return o.ShortHeelGirth
    End Function
End Class

''' <summary>
''' Index 4 reads the arch girth.
''' </summary>
Friend NotInheritable Class GirthReader4
    Friend Shared Function Invoke(o As Last) As Double
        Return o.ArchGirth
    End Function
End Class

''' <summary>
''' Index 5 reads the instep girth.
''' </summary>
Friend NotInheritable Class GirthReader5
    Friend Shared Function Invoke(o As Last) As Double
        Return o.InstepGirth
    End Function
End Class

''' <summary>
''' Index 6 reads the first of the two waist girths.
''' </summary>
Friend NotInheritable Class GirthReader6
    Friend Shared Function Invoke(o As Last) As Double
        Return o.WaistGirth
    End Function
End Class

''' <summary>
''' Index 7 reads the second waist girth.
''' </summary>
Friend NotInheritable Class GirthReader7
    Friend Shared Function Invoke(o As Last) As Double
        Return o.Waist2Girth
    End Function
End Class
