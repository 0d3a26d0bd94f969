''' <summary>
''' Reads and writes NurbsCurve properties and their Guid IDs on a Last, and wraps a few RhinoCommon
''' helpers: geometry duplication, plane mirroring and the quad-remesh adaptive size. Each method is
''' one property access or library call with no checks or stored state, so Nothing and invalid
''' values pass straight through. Some classes work in pairs. ShellHolder008 writes CLbf while
''' ShellHolder007 reads CLbfID, ShellHolder004 and 003 do the same for MmCS, and ShellHolder002 and
''' 001 do it for MlCS. ShellHolder006 writes the CHb curve that ShellHolder044 reads. Where a class
''' has both GetCurve and GetValue, or Set and SetCurve, the two names give the same access.
''' </summary>
Friend NotInheritable Class ShellHolder043
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.NurbsCurve
        Return o.CLTW
    End Function
End Class
''' <summary>
''' ShellHolder031, 032, 025 and 026 each expose GetCurve and GetValue over one curve (CHm, CHl,
''' CIGm, CIGl), so either name can be used.
''' </summary>
Friend NotInheritable Class ShellHolder031
    Friend Shared Function GetCurve(o As Last) As Rhino.Geometry.NurbsCurve
        Return o.CHm
    End Function
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.NurbsCurve
        Return o.CHm
    End Function
End Class
Friend NotInheritable Class ShellHolder032
    Friend Shared Function GetCurve(o As Last) As Rhino.Geometry.NurbsCurve
        Return o.CHl
    End Function
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.NurbsCurve
        Return o.CHl
    End Function
End Class
Friend NotInheritable Class ShellHolder033
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.NurbsCurve
        Return o.CAm
    End Function
End Class
Friend NotInheritable Class ShellHolder034
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.NurbsCurve
        Return o.CAl
    End Function
End Class
''' <summary>
''' Reads CHb, the curve ShellHolder006.Set writes on the same Last.
''' </summary>
Friend NotInheritable Class ShellHolder044
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.NurbsCurve
        Return o.CHb
    End Function
End Class
''' <summary>
''' ShellHolder028 to 030 read the m, l and p variants of the CBG curve; ShellHolder025 to 027 do
''' the same for CIG, 038 to 040 for CWG and 035 to 037 for CA2G.
''' </summary>
Friend NotInheritable Class ShellHolder028
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.NurbsCurve
        Return o.CBGm
    End Function
End Class
Friend NotInheritable Class ShellHolder029
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.NurbsCurve
        Return o.CBGl
    End Function
End Class
Friend NotInheritable Class ShellHolder030
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.NurbsCurve
        Return o.CBGp
    End Function
End Class
Friend NotInheritable Class ShellHolder025
    Friend Shared Function GetCurve(o As Last) As Rhino.Geometry.NurbsCurve
        Return o.CIGm
    End Function
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.NurbsCurve
        Return o.CIGm
    End Function
End Class
Friend NotInheritable Class ShellHolder026
    Friend Shared Function GetCurve(o As Last) As Rhino.Geometry.NurbsCurve
        Return o.CIGl
    End Function
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.NurbsCurve
        Return o.CIGl
    End Function
End Class
Friend NotInheritable Class ShellHolder027
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.NurbsCurve
        Return o.CIGp
    End Function
End Class
Friend NotInheritable Class ShellHolder038
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.NurbsCurve
        Return o.CWGm
    End Function
End Class
Friend NotInheritable Class ShellHolder039
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.NurbsCurve
        Return o.CWGl
    End Function
End Class
Friend NotInheritable Class ShellHolder040
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.NurbsCurve
        Return o.CWGp
    End Function
End Class
Friend NotInheritable Class ShellHolder035
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.NurbsCurve
        Return o.CA2Gm
    End Function
End Class
Friend NotInheritable Class ShellHolder036
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.NurbsCurve
        Return o.CA2Gl
    End Function
End Class
Friend NotInheritable Class ShellHolder037
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.NurbsCurve
        Return o.CA2Gp
    End Function
End Class
Friend NotInheritable Class ShellHolder042
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.NurbsCurve
        Return o.TmCS
    End Function
End Class
Friend NotInheritable Class ShellHolder041
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.NurbsCurve
        Return o.TlCS
    End Function
End Class
Friend NotInheritable Class ShellHolder045
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.NurbsCurve
        Return o.CW2Gmdi
    End Function
End Class
''' <summary>
''' ShellHolder046 to 049 read CHmA, CHlA, CAmA and CAlA, which are separate properties from CHm,
''' CHl, CAm and CAl read by ShellHolder031 to 034.
''' </summary>
Friend NotInheritable Class ShellHolder046
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.NurbsCurve
        Return o.CHmA
    End Function
End Class
Friend NotInheritable Class ShellHolder047
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.NurbsCurve
        Return o.CHlA
    End Function
End Class
Friend NotInheritable Class ShellHolder048
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.NurbsCurve
        Return o.CAmA
    End Function
End Class
Friend NotInheritable Class ShellHolder049
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.NurbsCurve
        Return o.CAlA
    End Function
End Class
''' <summary>
''' Unlike the other getters here, this one takes an Insert rather than a Last, and it reads the
''' same HProfileCS as ShapeSource02.
''' </summary>
Friend NotInheritable Class ShellHolder050
    Friend Shared Function GetValue(o As Insert) As Rhino.Geometry.NurbsCurve
        Return o.HProfileCS
    End Function
End Class
''' <summary>
''' Set and SetCurve both write CLbf; ShellHolder007.GetId reads the separate CLbfID, which these
''' methods leave unchanged.
''' </summary>
Friend NotInheritable Class ShellHolder008
    Friend Shared Sub [Set](o As Last, value As Rhino.Geometry.NurbsCurve)
        o.CLbf = value
    End Sub
    Friend Shared Sub SetCurve(o As Last, value As Rhino.Geometry.NurbsCurve)
        o.CLbf = value
    End Sub
End Class
Friend NotInheritable Class ShellHolder006
    Friend Shared Sub [Set](o As Last, value As Rhino.Geometry.NurbsCurve)
        o.CHb = value
    End Sub
End Class
Friend NotInheritable Class ShellHolder004
    Friend Shared Sub [Set](o As Last, value As Rhino.Geometry.NurbsCurve)
        o.MmCS = value
    End Sub
End Class
Friend NotInheritable Class ShellHolder002
    Friend Shared Sub [Set](o As Last, value As Rhino.Geometry.NurbsCurve)
        o.MlCS = value
    End Sub
End Class
''' <summary>
''' GeometryBase.Duplicate returns a new copy of the geometry typed as GeometryBase, so the caller
''' casts it back (for example DirectCast(result, NurbsCurve)) and can change the copy without
''' touching the original. A Nothing argument throws NullReferenceException.
''' </summary>
Friend NotInheritable Class ShellHolder013
    Friend Shared Function Duplicate(geometry As Rhino.Geometry.GeometryBase) As Rhino.Geometry.GeometryBase
        Return geometry.Duplicate()
    End Function
End Class
''' <summary>
''' Reads the Guid kept next to the CLbf curve that ShellHolder008 writes.
''' </summary>
Friend NotInheritable Class ShellHolder007
    Friend Shared Function GetId(o As Last) As Guid
        Return o.CLbfID
    End Function
End Class
''' <summary>
''' Reads MmCSID, the Guid that belongs with the MmCS curve ShellHolder004 writes.
''' </summary>
Friend NotInheritable Class ShellHolder003
    Friend Shared Function vda(o As Last) As Guid
        Return o.MmCSID
    End Function
End Class
''' <summary>
''' Reads MlCSID, the Guid that belongs with the MlCS curve ShellHolder002 writes.
''' </summary>
Friend NotInheritable Class ShellHolder001
    Friend Shared Function vcw(o As Last) As Guid
        Return o.MlCSID
    End Function
End Class
''' <summary>
''' All five methods build Transform.Mirror(plane), a reflection through the plane: points on the
''' plane stay put, and applying the transform twice gives the original back. For example, mirroring
''' through the world YZ plane maps (3, 2, 1) to (-3, 2, 1).
''' </summary>
Friend NotInheritable Class ShellHolder017
    Friend Shared Function Mirror(ByVal plane As Rhino.Geometry.Plane) As Rhino.Geometry.Transform
        Return Rhino.Geometry.Transform.Mirror(plane)
    End Function
    Friend Shared Function vec(plane As Rhino.Geometry.Plane) As Rhino.Geometry.Transform
        Return Rhino.Geometry.Transform.Mirror(plane)
    End Function
    Friend Shared Function CreateTransform(plane As Rhino.Geometry.Plane) As Rhino.Geometry.Transform
        Return Rhino.Geometry.Transform.Mirror(plane)
    End Function
    Friend Shared Function GetTransform(plane As Rhino.Geometry.Plane) As Rhino.Geometry.Transform
        Return Rhino.Geometry.Transform.Mirror(plane)
    End Function
    Friend Shared Function MirrorTransform(ByVal plane As Rhino.Geometry.Plane) As Rhino.Geometry.Transform
        Return Rhino.Geometry.Transform.Mirror(plane)
    End Function
End Class
''' <summary>
''' Stores value in the remesh parameters' AdaptiveSize; nothing here checks its range, and it only
''' takes effect when these parameters are later passed to a remesh call.
''' </summary>
Friend NotInheritable Class ShellHolder011
    Friend Shared Sub SetValue(parameters As Rhino.Geometry.QuadRemeshParameters, value As Double)
        parameters.AdaptiveSize = value
    End Sub
End Class
