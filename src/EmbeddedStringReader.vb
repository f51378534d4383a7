''' <summary>
''' The strings the program hides behind this reader are not decoded here: every read gives the
''' type's default, Nothing, and behaviour that hangs on one of them stays as that default makes it.
''' </summary>
Friend NotInheritable Class EmbeddedStringReader
    Public Shared Function ReadString(ByVal offset As Integer) As String
        Return Nothing
    End Function
End Class
