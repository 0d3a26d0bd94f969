''' <summary>
''' Eight shared readers, each returning one Double property of a Last unchanged from GetValue(o),
''' with o required to be non-Nothing. Readers 1 to 6 cover three CP pairs (Apxz, Apm, Apl): odd
''' numbers give the CPp member and even numbers the CPa member. Readers 7 and 8 read HmHf and HlHf.
''' </summary>
Friend NotInheritable Class LabelValueReader1
    Friend Shared Function GetValue(o As Last) As Double
        Return o.CApxzCPp
    End Function
End Class

Friend NotInheritable Class LabelValueReader2
    Friend Shared Function GetValue(o As Last) As Double
        Return o.CApxzCPa
    End Function
End Class

Friend NotInheritable Class LabelValueReader3
    Friend Shared Function GetValue(o As Last) As Double
        Return o.CApmCPp
    End Function
End Class

Friend NotInheritable Class LabelValueReader4
    Friend Shared Function GetValue(o As Last) As Double
        Return o.CApmCPa
    End Function
End Class

Friend NotInheritable Class LabelValueReader5
    Friend Shared Function GetValue(o As Last) As Double
        Return o.CAplCPp
    End Function
End Class

Friend NotInheritable Class LabelValueReader6
    Friend Shared Function GetValue(o As Last) As Double
        Return o.CAplCPa
    End Function
End Class

''' <summary>
''' HmHf shares its stem with DHmHf, the LinearDimension fetched by LastGeometrySlot04.
''' </summary>
Friend NotInheritable Class LabelValueReader7
    Friend Shared Function GetValue(o As Last) As Double
        Return o.HmHf
    End Function
End Class

Friend NotInheritable Class LabelValueReader8
    Friend Shared Function GetValue(o As Last) As Double
        Return o.HlHf
    End Function
End Class
