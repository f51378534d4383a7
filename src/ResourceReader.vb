''' <summary>
''' The numbers the program hides behind this reader are not decoded here: every read gives the
''' type's default, 0, and behaviour that hangs on one of them stays as that default makes it.
''' </summary>
Friend NotInheritable Class ResourceReader
    Public Shared Function ReadInt32(ByVal offset As Integer) As Integer
        Return 0
    End Function
End Class
